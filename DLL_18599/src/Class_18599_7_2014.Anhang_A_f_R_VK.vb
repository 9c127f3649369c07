' Looks up one coefficient by walking four nested Select Case levels: table number, then part-load
' control code, then cooling code (0 or 1), then machine-type code, and returns the constant found
' at that leaf. The class part holds no fields or shared state here, so the result depends only on
' the four arguments and calls may come in any order. Each table block from 2 to 15 has the same
' shape of 7 part-load codes × 2 cooling codes × 2 machine groups, so one block fixes 28 leaf
' values. Any argument that matches no branch leaves the preset 0 in place, so 0 is both a real
' table entry and the no-match result.
Partial Public Class Class_18599_7_2014

    ''' <summary>
    ''' All four arguments are Single, yet every Case tests a whole-number code by exact equality,
    ''' so 3.0 selects a branch while 3.5 or NaN matches nothing and the function returns 0. Worked
    ''' trace: table 3, part-load 2, cooling 1, machine 8 goes through Case 3, Case 2, Case 1 and
    ''' then the list 2, 8, 11, and returns 0.73. A caller cannot tell a genuine zero entry from an
    ''' unrecognised code, because both come back as 0.
    ''' </summary>
    Public Function Anhang_A_Tabelle_1_bis_7_f_R_VK(Klimakennwerttabelle As Single, Teillastregelung As Single, Kuehlwassereintritt As Single, Kaeltemaschine_Art As Single) As Single

        ' The preset is what makes every incomplete path end cleanly: when an inner Select Case
        ' finds no match, it ends without assigning, and the function returns whatever its name
        ' already holds. Without this line the result on such paths would still be the default 0
        ' for a Single, but the explicit preset keeps that rule visible to anyone editing the
        ' branches.
        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0

        ' The outer level selects the table block, and only the first matching Case runs. Table
        ' numbers 2 through 15 each have their own block, and anything else falls to Case Else at
        ' the end. Because the numeric test value is compared with integer literals, a negative
        ' zero for any argument still counts as 0, but 2.0000001 does not match Case 2.
        Select Case Klimakennwerttabelle
            ' Every block below repeats this layout, so a change to one leaf must be made in the
            ' block for the intended table only. Table 2's values sit between 0.08 and 0.13 when
            ' air-cooled and between 0.37 and 0.65 when water-cooled, apart from the zero leaves.
            Case 2 'Tabelle 2: Einzelraum-Klimageräte für Luftvolumen ≤ 800 m3/h
                'Fläche: Seite 154 f_R
                Select Case Teillastregelung
                    ' In every table block, part-load code 1 gives nonzero values only for cooling
                    ' 0. Both cooling-1 leaves are 0, the same result an unrecognised cooling code
                    ' would produce, so the caller sees no difference between the two cases here.
                    Case 1 'Laststufen
                        Select Case Kuehlwassereintritt
                            ' Cooling code 0 is handled here and code 1 just below. Any other
                            ' cooling value, for example 2 or 0.5, matches neither branch, so the
                            ' machine-type level is never reached and the result stays 0.
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    ' Codes 1, 7 and 10 share one Case list, so all three always
                                    ' get the same value in every leaf of this function. A machine
                                    ' code outside both lists, such as 3 or 0, matches nothing and
                                    ' returns 0. Trace: table 2, part-load 1, cooling 0, machine 7
                                    ' returns 0.12.
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    ' Codes 2, 8 and 11 form the second group. Trace: table 2,
                                    ' part-load 1, cooling 0, machine 11 returns 0.09, which is
                                    ' 0.03 below the 0.12 of the first group on the same path.
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            ' Both leaves below assign 0, so for part-load 1 with cooling 1, table
                            ' 2 returns 0 whatever the machine code is. The branches still list
                            ' the machine codes so that every table block keeps the same 28-leaf
                            ' shape for editing.
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Continuous control in table 2 gives 0.12 and 0.08 air-cooled but 0.37 and
                    ' 0.63 water-cooled. Switching the cooling code from 0 to 1 therefore raises
                    ' the Luft / Luft value by a factor of about eight (0.63 / 0.08 ≈ 7.9).
                    Case 2 'Stetig 1)
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.08
                                End Select
                            ' Worked example: table 2, part-load 2, cooling 1, machine 1 returns
                            ' 0.37. Because 0.37 is a Double literal assigned to a Single result,
                            ' the stored value is the nearest Single and not exactly 0.37, which
                            ' matters if a caller compares results for equality.
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.37
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.63
                                End Select
                        End Select

                    ' Code 3 carries no label comment. In table 2 it holds the largest
                    ' water-cooled values of the block, 0.4 for machines 1, 7 and 10 and 0.65 for
                    ' 2, 8 and 11, and it ties code 4 for the highest air-cooled Luft / Wasser
                    ' value, 0.13.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.13
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            ' Trace: table 2, part-load 3, cooling 1, machine 10 returns 0.4, and
                            ' machine 2 on the same path returns 0.65, the top water-cooled values
                            ' of this block.
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.4
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.65
                                End Select
                        End Select

                    ' Code 4 follows the same pattern as code 1: the air-cooled leaves carry
                    ' values (0.13 and 0.09 in table 2), while both water-cooled leaves are 0 here
                    ' and in every other table block.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.13
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Code 5 has values for both cooling kinds. In table 2 it gives 0.12 and 0.09
                    ' air-cooled and 0.38 and 0.64 water-cooled.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            ' Trace: table 2, part-load 5, cooling 1, machine 8 returns 0.64, and
                            ' machine 1 returns 0.38. Code 6 below gives the same two numbers.
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.38
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.64
                                End Select
                        End Select

                    ' Code 6 reverses codes 1 and 4: its air-cooled leaves are 0 and only cooling
                    ' 1 yields values. This holds in all fourteen table blocks, so part-load 6
                    ' with cooling 0 always returns 0. Trace: table 2, part-load 6, cooling 0,
                    ' machine 2 returns 0.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                            ' In table 2 these water-cooled values, 0.38 and 0.64, equal those of
                            ' code 5, so codes 5 and 6 differ only on the air-cooled side in this
                            ' block.
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.38
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.64
                                End Select
                        End Select

                    ' Code 7 is the last part-load branch. A part-load value of 0, 8 or more, or a
                    ' fraction matches none of the seven Cases, so the whole block is skipped and
                    ' the result stays 0.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.08
                                End Select
                            ' Table 2, code 7: water-cooled values are 0.37 and 0.64. The Luft /
                            ' Wasser value matches code 2, and the Luft / Luft value matches codes
                            ' 5 and 6.
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.37
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.64
                                End Select
                        End Select

                End Select

            ' Table 3 block: same layout as table 2, only the constants differ. For example,
            ' part-load 1, cooling 0, machine 1 gives 0.13 here against 0.12 in table 2, so a
            ' wrong table number gives a plausible but different result rather than 0.
            Case 3
                Select Case Teillastregelung
                    Case 1 'Laststufen
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.13
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            ' For part-load 1 with cooling 1, table 3 also returns 0 for both
                            ' machine groups. A non-matching machine code returns 0 as well, so
                            ' this branch only shows which codes are recognised.
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Trace: table 3, part-load 2, cooling 1, machine 2 returns 0.73, and machine
                    ' 1 returns 0.41. The air-cooled pair on this code is 0.12 and 0.09.
                    Case 2 'Stetig 1)
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.41
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.73
                                End Select
                        End Select

                    ' Code 3 in table 3 holds the block's largest water-cooled values, 0.44 and
                    ' 0.76. Its air-cooled pair, 0.13 and 0.09, is the same as for code 1.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.13
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.44
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.76
                                End Select
                        End Select

                    ' Code 4 gives 0.14 air-cooled for machines 1, 7 and 10, the highest
                    ' air-cooled Luft / Wasser value in table 3. Its water-cooled leaves are 0, as
                    ' for every code 4.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.14
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Codes 5 and 6 share the water-cooled pair 0.42 and 0.75 in table 3. Trace:
                    ' table 3, part-load 5, cooling 0, machine 11 returns 0.09.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.42
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.75
                                End Select
                        End Select

                    ' Code 6 in table 3 gives 0 air-cooled and 0.42 and 0.75 water-cooled. Trace:
                    ' part-load 6, cooling 1, machine 7 returns 0.42.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.42
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.75
                                End Select
                        End Select

                    ' Code 7 in table 3 gives 0.12 and 0.09 air-cooled and 0.41 and 0.75
                    ' water-cooled. Code 5 differs only in its water-cooled Luft / Wasser value,
                    ' 0.42.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.41
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.75
                                End Select
                        End Select

                End Select

            ' Table 4 block: the air-cooled Luft / Wasser values are only 0.11 or 0.12, and the
            ' air-cooled Luft / Luft value is 0.09 for every part-load code except 6, where it is
            ' 0.
            Case 4
                Select Case Teillastregelung
                    Case 1 'Laststufen
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.11
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            ' Part-load 1 with cooling 1 returns 0 in table 4 as well. Trace:
                            ' table 4, part-load 1, cooling 0, machine 10 returns 0.11, and with
                            ' cooling 1 it returns 0.
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Trace: table 4, part-load 2, cooling 1, machine 10 returns 0.34, while
                    ' machine 8 returns 0.74, more than twice as large. This is the widest gap
                    ' between the two groups in this block.
                    Case 2 'Stetig 1)
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.11
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.34
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.74
                                End Select
                        End Select

                    ' Code 3 in table 4 holds the block's highest water-cooled values, 0.37 and
                    ' 0.76. Its air-cooled pair is 0.12 and 0.09.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.37
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.76
                                End Select
                        End Select

                    ' Code 4 in table 4 gives 0.12 and 0.09 air-cooled. Like every code 4 branch,
                    ' its water-cooled leaves are 0.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' In table 4, codes 5, 6 and 7 all give the water-cooled pair 0.35 and 0.75.
                    ' Code 6 differs from code 5 only on the air-cooled side, where it returns 0.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.11
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.35
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.75
                                End Select
                        End Select

                    ' Trace: table 4, part-load 6, cooling 0, machine 1 returns 0. With cooling 1
                    ' it returns 0.35.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.35
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.75
                                End Select
                        End Select

                    ' In table 4, code 7 returns exactly what code 5 returns for all four leaf
                    ' combinations: 0.11 and 0.09 air-cooled, 0.35 and 0.75 water-cooled.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.11
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.35
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.75
                                End Select
                        End Select

                End Select

            ' Table 5 block: the air-cooled Luft / Luft value is 0.08 for every part-load code
            ' except 6. The air-cooled Luft / Wasser value is 0.11 or 0.12.
            Case 5
                Select Case Teillastregelung
                    Case 1 'Laststufen
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.11
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.08
                                End Select
                            ' Part-load 1 with cooling 1 gives 0 in table 5, matching the rule
                            ' shared by all blocks. The air-cooled values just above are 0.11 and
                            ' 0.08.
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Trace: table 5, part-load 2, cooling 1, machine 11 returns 0.7, and machine
                    ' 7 returns 0.35, exactly half.
                    Case 2 'Stetig 1)
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.11
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.08
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.35
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.7
                                End Select
                        End Select

                    ' Code 3 in table 5 has the block's highest water-cooled values, 0.38 and
                    ' 0.72. It also shares the highest air-cooled Luft / Wasser value, 0.12, with
                    ' code 4.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.08
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.38
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.72
                                End Select
                        End Select

                    ' Code 4 repeats the code 3 air-cooled pair, 0.12 and 0.08, and then assigns 0
                    ' for both water-cooled leaves.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.08
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' In table 5, codes 5, 6 and 7 share the water-cooled pair 0.36 and 0.71.
                    ' Trace: part-load 5, cooling 1, machine 2 returns 0.71.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.11
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.08
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.36
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.71
                                End Select
                        End Select

                    ' Code 6: cooling 0 gives 0 for both machine groups, and cooling 1 gives 0.36
                    ' or 0.71.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.36
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.71
                                End Select
                        End Select

                    ' Code 7 in table 5 matches code 5 in all four leaves: 0.11 and 0.08
                    ' air-cooled, 0.36 and 0.71 water-cooled.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.11
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.08
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.36
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.71
                                End Select
                        End Select

                End Select

            ' Table 6 block: its water-cooled Luft / Luft values, 0.88 and 0.89, are the largest
            ' constants in the whole function. Its air-cooled Luft / Luft values range from 0.1 to
            ' 0.11.
            Case 6
                Select Case Teillastregelung
                    Case 1 'Laststufen
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.1
                                End Select
                            ' In table 6, part-load 1 with cooling 1 also gives 0 for both groups.
                            ' Air-cooled on this code gives 0.12 and 0.1.
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Trace: table 6, part-load 2, cooling 1, machine 2 returns 0.88, exactly
                    ' double the 0.44 returned for machine 1.
                    Case 2 'Stetig 1)
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.11
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.1
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.44
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.88
                                End Select
                        End Select

                    ' Code 3, together with code 4, is where the air-cooled Luft / Luft value in
                    ' table 6 rises to 0.11. Its water-cooled values are 0.47 and 0.89.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.11
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.47
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.89
                                End Select
                        End Select

                    ' Code 4 in table 6 has the block's highest air-cooled Luft / Wasser value,
                    ' 0.13. Its water-cooled leaves are the usual zeros.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.13
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.11
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Code 5 gives water-cooled 0.46 and 0.89, and code 6 below gives 0.45 and
                    ' 0.89. In table 6 those two codes therefore differ by 0.01 on the Luft /
                    ' Wasser side.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.1
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.46
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.89
                                End Select
                        End Select

                    ' For code 6 with cooling 0, table 6 returns 0, as every table block does.
                    ' Trace: part-load 6, cooling 1, machine 10 returns 0.45.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.45
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.89
                                End Select
                        End Select

                    ' Code 7 in table 6 gives 0.11 and 0.1 air-cooled and 0.46 and 0.89
                    ' water-cooled. The water-cooled pair equals that of code 5.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.11
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.1
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.46
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.89
                                End Select
                        End Select

                End Select

            ' Table 7 block: its air-cooled Luft / Wasser values go as low as 0.09 (codes 1, 2, 5
            ' and 7). Its air-cooled Luft / Luft value is 0.08 throughout, except code 6.
            Case 7
                Select Case Teillastregelung
                    Case 1 'Laststufen
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.08
                                End Select
                            ' In table 7, part-load 1 with cooling 1 gives 0. Trace: the same path
                            ' with cooling 0 and machine 1 returns 0.09.
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Trace: table 7, part-load 2, cooling 1, machine 7 returns 0.36, and machine
                    ' 8 returns 0.7.
                    Case 2 'Stetig 1)
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.08
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.36
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.7
                                End Select
                        End Select

                    ' Code 3 in table 7 gives 0.1 and 0.08 air-cooled and 0.38 and 0.72
                    ' water-cooled. Its 0.38 is the highest water-cooled Luft / Wasser value of
                    ' this block.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.1
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.08
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.38
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.72
                                End Select
                        End Select

                    ' Code 4 keeps the code 3 air-cooled pair, 0.1 and 0.08, and gives 0 for
                    ' cooling 1.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.1
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.08
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' In table 7, codes 5 and 6 share the water-cooled pair 0.37 and 0.71, while
                    ' code 7 uses 0.37 and 0.72.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.08
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.37
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.71
                                End Select
                        End Select

                    ' Code 6 in table 7: the air-cooled leaves are 0, and the water-cooled leaves
                    ' are 0.37 and 0.71.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.37
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.71
                                End Select
                        End Select

                    ' Code 7 differs from code 5 only in the water-cooled Luft / Luft leaf, which
                    ' is 0.72 instead of 0.71.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.08
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.37
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.72
                                End Select
                        End Select

                End Select

            ' Table 8 block: its values are close to table 3's but not equal. For example, the
            ' code 2 water-cooled Luft / Wasser value is 0.39 here and 0.41 in table 3, so mixing
            ' up those two table numbers is easy to miss.
            Case 8
                Select Case Teillastregelung
                    Case 1 'Laststufen
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            ' Part-load 1 with cooling 1 returns 0 in table 8. The air-cooled pair
                            ' on this code is 0.12 and 0.09.
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Trace: table 8, part-load 2, cooling 0, machine 10 returns 0.12, and cooling
                    ' 1 with the same machine returns 0.39.
                    Case 2 'Stetig 1)
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.39
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.73
                                End Select
                        End Select

                    ' Code 3 in table 8 holds the block's largest water-cooled values, 0.42 and
                    ' 0.76. Its air-cooled pair is 0.13 and 0.09.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.13
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.42
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.76
                                End Select
                        End Select

                    ' Code 4 in table 8 has the same air-cooled pair as code 3, 0.13 and 0.09, and
                    ' 0 for both water-cooled leaves.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.13
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Codes 5 and 6 share the water-cooled pair 0.41 and 0.75, while code 7 below
                    ' has 0.4 and 0.75.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.41
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.75
                                End Select
                        End Select

                    ' Code 6 in table 8 returns 0 for air cooling in both machine groups.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.41
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.75
                                End Select
                        End Select

                    ' Code 7 in table 8 has the same air-cooled pair as code 5, 0.12 and 0.09. Its
                    ' water-cooled Luft / Wasser value, 0.4, is 0.01 lower.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.4
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.75
                                End Select
                        End Select

                End Select

            ' Table 9 block: the air-cooled Luft / Luft value is 0.09 for every part-load code
            ' except 6, and the air-cooled Luft / Wasser value is 0.11 or 0.12.
            Case 9
                Select Case Teillastregelung
                    Case 1 'Laststufen
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.11
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            ' Part-load 1 with cooling 1 yields 0 in table 9. Trace: cooling 0
                            ' with machine 8 returns 0.09.
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Trace: table 9, part-load 2, cooling 1, machine 2 returns 0.7, and machine 1
                    ' returns 0.37.
                    Case 2 'Stetig 1)
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.11
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.37
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.7
                                End Select
                        End Select

                    ' Code 3 in table 9 gives 0.12 and 0.09 air-cooled and 0.4 and 0.73
                    ' water-cooled. That water-cooled pair is the block's highest.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.4
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.73
                                End Select
                        End Select

                    ' Code 4 has the same air-cooled pair as code 3 and 0 for both water-cooled
                    ' leaves.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' In table 9, codes 5, 6 and 7 share the water-cooled pair 0.38 and 0.72.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.11
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.38
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.72
                                End Select
                        End Select

                    ' Code 6 yields nonzero values only with cooling 1, namely 0.38 or 0.72.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.38
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.72
                                End Select
                        End Select

                    ' Code 7 in table 9 equals code 5 in all four leaves: 0.11 and 0.09
                    ' air-cooled, 0.38 and 0.72 water-cooled.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.11
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.38
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.72
                                End Select
                        End Select

                End Select

            ' Table 10 block: under water cooling the two machine groups are close, for example
            ' 0.4 against 0.43 on code 2, whereas table 2 gives 0.37 against 0.63. Under air
            ' cooling the order is reversed in size, with Luft / Wasser about double Luft / Luft.
            Case 10
                Select Case Teillastregelung
                    ' Code 1 in table 10: the air-cooled Luft / Wasser value, 0.16, is exactly
                    ' twice the Luft / Luft value, 0.08. Cooling 1 gives 0.
                    Case 1 'Laststufen
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.16
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.08
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Trace: table 10, part-load 2, cooling 1, machine 11 returns 0.43, and
                    ' machine 1 returns 0.4.
                    Case 2 'Stetig 1)
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.15
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.08
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.4
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.43
                                End Select
                        End Select

                    ' Code 3 in table 10 gives 0.16 and 0.08 air-cooled and 0.42 and 0.44
                    ' water-cooled.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.16
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.08
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.42
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.44
                                End Select
                        End Select

                    ' Code 4 again gives the air-cooled pair 0.16 and 0.08, and 0 for water
                    ' cooling.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.16
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.08
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Code 5 gives water-cooled 0.41 and 0.43, and code 6 gives 0.41 and 0.44. In
                    ' this table they differ by 0.01 on the Luft / Luft side.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.15
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.08
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.41
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.43
                                End Select
                        End Select

                    ' In table 10 the code 6 air-cooled leaves are 0 too. Trace: part-load 6,
                    ' cooling 1, machine 8 returns 0.44.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.41
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.44
                                End Select
                        End Select

                    ' Code 7 in table 10 gives 0.15 and 0.08 air-cooled and 0.4 and 0.43
                    ' water-cooled, identical to code 2 in all four leaves.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.15
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.08
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.4
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.43
                                End Select
                        End Select

                End Select

            ' Table 11 block: the air-cooled Luft / Luft value is 0.1 for codes 1, 3 and 4 and
            ' 0.09 for codes 2, 5 and 7.
            Case 11
                Select Case Teillastregelung
                    Case 1 'Laststufen
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.13
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.1
                                End Select
                            ' Part-load 1 with cooling 1 gives 0 in table 11. Air-cooled, the same
                            ' code gives 0.13 and 0.1.
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Trace: table 11, part-load 2, cooling 1, machine 8 returns 0.81, about
                    ' double the 0.4 for machine 7.
                    Case 2 'Stetig 1)
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.4
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.81
                                End Select
                        End Select

                    ' Code 3 in table 11 holds the block's top water-cooled pair, 0.43 and 0.83.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.13
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.1
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.43
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.83
                                End Select
                        End Select

                    ' Code 4 gives 0.14 and 0.1 air-cooled. The 0.14 is the highest air-cooled
                    ' Luft / Wasser value in table 11.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.14
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.1
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Codes 5 and 6 share the water-cooled pair 0.42 and 0.82, while code 7 uses
                    ' 0.41 and 0.82.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.42
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.82
                                End Select
                        End Select

                    ' The code 6 air-cooled leaves are 0. Trace: table 11, part-load 6, cooling 1,
                    ' machine 1 returns 0.42.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.42
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.82
                                End Select
                        End Select

                    ' Code 7 in table 11 has the air-cooled pair 0.12 and 0.09, like codes 2 and
                    ' 5.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.41
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.82
                                End Select
                        End Select

                End Select

            ' Table 12 block holds the smallest air-cooled Luft / Luft value in the function,
            ' 0.07. Only code 4 rises to 0.08, and code 6 is 0.
            Case 12
                Select Case Teillastregelung
                    Case 1 'Laststufen
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.1
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.07
                                End Select
                            ' In table 12, part-load 1 with cooling 1 gives 0, and cooling 0 gives
                            ' 0.1 or 0.07.
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Trace: table 12, part-load 2, cooling 1, machine 2 returns 0.63, and machine
                    ' 1 returns 0.32.
                    Case 2 'Stetig 1)
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.1
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.07
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.32
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.63
                                End Select
                        End Select

                    ' Code 3 in table 12 gives 0.1 and 0.07 air-cooled and 0.35 and 0.66
                    ' water-cooled. The 0.35 is the block's highest Luft / Wasser water-cooled
                    ' value.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.1
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.07
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.35
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.66
                                End Select
                        End Select

                    ' Code 4 gives the air-cooled pair 0.11 and 0.08, the only pair in table 12
                    ' above 0.1 and 0.07.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.11
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.08
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Codes 5 and 6 share the water-cooled pair 0.34 and 0.65, while code 7 gives
                    ' 0.33 and 0.66.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.1
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.07
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.34
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.65
                                End Select
                        End Select

                    ' Code 6 in table 12 returns 0 air-cooled for both machine groups.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.34
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.65
                                End Select
                        End Select

                    ' Code 7 has the air-cooled pair 0.1 and 0.07, as codes 1, 2, 3 and 5 do in
                    ' this block.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.1
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.07
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.33
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.66
                                End Select
                        End Select

                End Select

            ' Table 13 block has the largest air-cooled values of all tables: up to 0.17 for Luft
            ' / Wasser and 0.14 for Luft / Luft, both at code 4.
            Case 13
                Select Case Teillastregelung
                    Case 1 'Laststufen
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.16
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.13
                                End Select
                            ' Part-load 1 with cooling 1 yields 0 in table 13. Trace: cooling 0
                            ' with machine 2 returns 0.13.
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Trace: table 13, part-load 2, cooling 1, machine 10 returns 0.47, and
                    ' machine 2 returns 0.85.
                    Case 2 'Stetig 1)
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.15
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.13
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.47
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.85
                                End Select
                        End Select

                    ' Code 3 gives water-cooled 0.49 and 0.86. The 0.49 is the highest
                    ' water-cooled Luft / Wasser value in the function.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.16
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.13
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.49
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.86
                                End Select
                        End Select

                    ' Code 4 gives 0.17 and 0.14 air-cooled and 0 for water cooling.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.17
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.14
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Code 5 gives water-cooled 0.48 and 0.86, code 6 gives 0.48 and 0.85, and
                    ' code 7 gives 0.48 and 0.86.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.15
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.13
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.48
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.86
                                End Select
                        End Select

                    ' The code 6 air-cooled leaves are 0 in table 13.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.48
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.85
                                End Select
                        End Select

                    ' Code 7 equals code 5 in all four leaves of table 13: 0.15 and 0.13
                    ' air-cooled, 0.48 and 0.86 water-cooled.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.15
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.13
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.48
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.86
                                End Select
                        End Select

                End Select

            ' Table 14 block: the air-cooled Luft / Luft value is 0.09 for every code except 6,
            ' and the air-cooled Luft / Wasser value ranges from 0.1 to 0.12.
            Case 14
                Select Case Teillastregelung
                    Case 1 'Laststufen
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.11
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            ' Part-load 1 with cooling 1 gives 0 in table 14. Air-cooled, this
                            ' code gives 0.11 and 0.09.
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Trace: table 14, part-load 2, cooling 1, machine 8 returns 0.68, exactly
                    ' twice machine 7's 0.34.
                    Case 2 'Stetig 1)
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.1
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.34
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.68
                                End Select
                        End Select

                    ' Code 3 in table 14 gives 0.11 and 0.09 air-cooled and 0.37 and 0.7
                    ' water-cooled.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.11
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.37
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.7
                                End Select
                        End Select

                    ' Code 4 gives the air-cooled pair 0.12 and 0.09 and 0 for water cooling.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Codes 5 and 6 share the water-cooled pair 0.35 and 0.69, while code 7 uses
                    ' 0.35 and 0.7.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.11
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.35
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.69
                                End Select
                        End Select

                    ' In table 14, code 6 returns 0 for cooling 0.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.35
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.69
                                End Select
                        End Select

                    ' Code 7 has the air-cooled pair 0.1 and 0.09, the same as code 2.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.1
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.35
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.7
                                End Select
                        End Select

                End Select

            ' Table 15 is the last handled table number; a value of 16 or more goes to Case Else
            ' below. Its values resemble table 11's, for example 0.83 here against 0.81 there for
            ' code 2 water-cooled Luft / Luft.
            Case 15
                Select Case Teillastregelung
                    Case 1 'Laststufen
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            ' Part-load 1 with cooling 1 gives 0 in table 15. Air-cooled, it gives
                            ' 0.12 and 0.09.
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' Trace: table 15, part-load 2, cooling 1, machine 11 returns 0.83, and
                    ' machine 1 returns 0.42.
                    Case 2 'Stetig 1)
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.42
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.83
                                End Select
                        End Select

                    ' Code 3 in table 15 gives 0.13 and 0.1 air-cooled and 0.45 and 0.85
                    ' water-cooled.
                    Case 3
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.13
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.1
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.45
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.85
                                End Select
                        End Select

                    ' Code 4 gives 0.14 and 0.1 air-cooled, the highest air-cooled pair of this
                    ' block, and 0 for water cooling.
                    Case 4
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.14
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.1
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                        End Select

                    ' In table 15, codes 5, 6 and 7 share the water-cooled pair 0.43 and 0.85.
                    Case 5
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.43
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.85
                                End Select
                        End Select

                    ' The code 6 air-cooled leaves are 0, as in every block.
                    Case 6
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.43
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.85
                                End Select
                        End Select

                    ' Code 7 equals code 5 in all four leaves: 0.12 and 0.09 air-cooled, 0.43 and
                    ' 0.85 water-cooled.
                    Case 7
                        Select Case Kuehlwassereintritt
                            Case 0 'Luft gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.12
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.09
                                End Select
                            Case 1 'Wasser gekühlt
                                Select Case Kaeltemaschine_Art
                                    Case 1, 7, 10 'Luft / Wasser
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.43
                                    Case 2, 8, 11 'Luft / Luft
                                        Anhang_A_Tabelle_1_bis_7_f_R_VK = 0.85
                                End Select
                        End Select

                End Select

            ' This branch takes every table number outside 2 to 15, including 1, 0, negatives,
            ' fractions such as 2.5, and NaN. It assigns the same 0 the preset already holds, so
            ' these inputs return 0, just like unmatched codes at the inner levels.
            Case Else
                Anhang_A_Tabelle_1_bis_7_f_R_VK = 0
        End Select

    End Function
End Class
