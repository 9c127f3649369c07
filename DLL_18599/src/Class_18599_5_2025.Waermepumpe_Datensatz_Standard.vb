' Fills a VarWP14825 record with fixed table values chosen by three keys: an integer type code, a
' year index and the level string "ntn" or "mtn". Control passes through nested Select Case
' blocks. The first level tests Erzeuger_Typ. The second tests Baujahr_Luft_Wasser (code 125 only)
' or Baujahr_alle_anderen (codes 126, 127, 133, 128 and 134), and the third tests
' Temperaturniveau, while codes 129 to 132 skip both inner levels. No state is shared between
' calls and no call order is needed, since each call builds a new record and returns it. Any key
' combination without a matching branch returns that record with no field assigned.
Partial Public Class Class_18599_5_2025

    Public Function Waermepumpe_Datensatz_Standard(Erzeuger_Typ As Integer, Baujahr_Luft_Wasser As Integer, Baujahr_alle_anderen As Integer, Temperaturniveau As String) As DLL_Structure.Class_Structure.VarWP14825

        ' Created fresh on every call and never stored, so a caller that changes the returned
        ' record cannot affect the result of later calls.
        Dim L_loc_return As New DLL_Structure.Class_Structure.VarWP14825

        ' Each Case either assigns a full set of constants or leaves the record as created. A code
        ' with no Case at all falls straight through to the return with the record unchanged.
        Select Case Erzeuger_Typ
            ' Only this code selects its table by Baujahr_Luft_Wasser, and indexes 0 to 3 are
            ' handled. Any other value skips every assignment.
            Case 125

                ' Baujahr_alle_anderen is never read on this path, so whatever the caller passes
                ' there has no effect for code 125.
                Select Case Baujahr_Luft_Wasser
                    Case 0

                        ' Here the year index only changes the COP values. The Theta_e, Theta_VL
                        ' and rel_Heizlast values are identical across indexes 0 to 3 whenever the
                        ' level string is the same.
                        Select Case Temperaturniveau
                            ' "ntn" and "mtn" share the Theta_e and rel_Heizlast values and differ
                            ' in the Theta_VL and COP values. Any other string, Nothing included,
                            ' matches neither Case and leaves the record at its initial values.
                            Case "ntn"
                                ' For type 125 the A, B and C points sit at Theta_e -7, 2 and 7. F
                                ' repeats A's -7, and E and P_rated are both -10.
                                L_loc_return.PP_A_Theta_e = -7
                                L_loc_return.PP_B_Theta_e = 2
                                L_loc_return.PP_C_Theta_e = 7
                                L_loc_return.PP_E_Theta_e = -10
                                L_loc_return.PP_F_Theta_e = -7
                                L_loc_return.PP_P_rated_Theta_e = -10

                                ' With "ntn" the flow values are 34, 30 and 27 for A, B and C, and
                                ' F repeats A's 34. WTOL is 60 here and in every other branch that
                                ' assigns it.
                                L_loc_return.PP_A_Theta_VL = 34
                                L_loc_return.PP_B_Theta_VL = 30
                                L_loc_return.PP_C_Theta_VL = 27
                                L_loc_return.PP_F_Theta_VL = 34
                                L_loc_return.PP_WTOL_Theta_VL = 60

                                ' These three shares appear unchanged in every populated branch of
                                ' the method. PP_F_rel_Heizlast_Geb is not assigned in any type
                                ' 125 branch, so it keeps its initial value on this path.
                                L_loc_return.PP_A_rel_Heizlast_Geb = 0.8846
                                L_loc_return.PP_B_rel_Heizlast_Geb = 0.5385
                                L_loc_return.PP_C_rel_Heizlast_Geb = 0.3462

                                ' COP rises from A to C as the Theta_e of the point rises, and F
                                ' is given A's value here.
                                L_loc_return.PP_A_COP = 2.5
                                L_loc_return.PP_B_COP = 3.6
                                L_loc_return.PP_C_COP = 5.1
                                L_loc_return.PP_F_COP = 2.5

                                ' Every populated branch writes 0 to all five Heizleistung fields,
                                ' so the record returned by this method never carries a power
                                ' value.
                                L_loc_return.PP_A_Heizleistung = 0
                                L_loc_return.PP_B_Heizleistung = 0
                                L_loc_return.PP_C_Heizleistung = 0
                                L_loc_return.PP_F_Heizleistung = 0
                                L_loc_return.PP_P_Rated_Heizleistung = 0

                            ' Uses the same Theta_e points and load shares as "ntn"; only the flow
                            ' values and COPs change.
                            Case "mtn"
                                L_loc_return.PP_A_Theta_e = -7
                                L_loc_return.PP_B_Theta_e = 2
                                L_loc_return.PP_C_Theta_e = 7
                                L_loc_return.PP_E_Theta_e = -10
                                L_loc_return.PP_F_Theta_e = -7
                                L_loc_return.PP_P_rated_Theta_e = -10

                                ' With "mtn" the flow values rise to 52, 42 and 36. The COPs below
                                ' are lower than the "ntn" ones at every point, for example 1.7
                                ' against 2.5 at A for index 0.
                                L_loc_return.PP_A_Theta_VL = 52
                                L_loc_return.PP_B_Theta_VL = 42
                                L_loc_return.PP_C_Theta_VL = 36
                                L_loc_return.PP_F_Theta_VL = 52
                                L_loc_return.PP_WTOL_Theta_VL = 60

                                L_loc_return.PP_A_rel_Heizlast_Geb = 0.8846
                                L_loc_return.PP_B_rel_Heizlast_Geb = 0.5385
                                L_loc_return.PP_C_rel_Heizlast_Geb = 0.3462

                                ' For "mtn" each step of the year index raises these COPs. A goes
                                ' 1.7, 1.8, 1.9 and 2 for indexes 0 to 3.
                                L_loc_return.PP_A_COP = 1.7
                                L_loc_return.PP_B_COP = 2.6
                                L_loc_return.PP_C_COP = 3.9
                                L_loc_return.PP_F_COP = 1.7

                                L_loc_return.PP_A_Heizleistung = 0
                                L_loc_return.PP_B_Heizleistung = 0
                                L_loc_return.PP_C_Heizleistung = 0
                                L_loc_return.PP_F_Heizleistung = 0
                                L_loc_return.PP_P_Rated_Heizleistung = 0

                        End Select

                    ' Index 1 repeats index 0 except for the COPs, each of which is 0.1 higher.
                    ' For "ntn" A goes from 2.5 to 2.6, and for "mtn" C goes from 3.9 to 4.
                    Case 1
                        Select Case Temperaturniveau
                            Case "ntn"
                                L_loc_return.PP_A_Theta_e = -7
                                L_loc_return.PP_B_Theta_e = 2
                                L_loc_return.PP_C_Theta_e = 7
                                L_loc_return.PP_E_Theta_e = -10
                                L_loc_return.PP_F_Theta_e = -7
                                L_loc_return.PP_P_rated_Theta_e = -10

                                L_loc_return.PP_A_Theta_VL = 34
                                L_loc_return.PP_B_Theta_VL = 30
                                L_loc_return.PP_C_Theta_VL = 27
                                L_loc_return.PP_F_Theta_VL = 34
                                L_loc_return.PP_WTOL_Theta_VL = 60

                                L_loc_return.PP_A_rel_Heizlast_Geb = 0.8846
                                L_loc_return.PP_B_rel_Heizlast_Geb = 0.5385
                                L_loc_return.PP_C_rel_Heizlast_Geb = 0.3462

                                L_loc_return.PP_A_COP = 2.6
                                L_loc_return.PP_B_COP = 3.7
                                L_loc_return.PP_C_COP = 5.2
                                L_loc_return.PP_F_COP = 2.6

                                L_loc_return.PP_A_Heizleistung = 0
                                L_loc_return.PP_B_Heizleistung = 0
                                L_loc_return.PP_C_Heizleistung = 0
                                L_loc_return.PP_F_Heizleistung = 0
                                L_loc_return.PP_P_Rated_Heizleistung = 0
                            Case "mtn"
                                L_loc_return.PP_A_Theta_e = -7
                                L_loc_return.PP_B_Theta_e = 2
                                L_loc_return.PP_C_Theta_e = 7
                                L_loc_return.PP_E_Theta_e = -10
                                L_loc_return.PP_F_Theta_e = -7
                                L_loc_return.PP_P_rated_Theta_e = -10

                                L_loc_return.PP_A_Theta_VL = 52
                                L_loc_return.PP_B_Theta_VL = 42
                                L_loc_return.PP_C_Theta_VL = 36
                                L_loc_return.PP_F_Theta_VL = 52
                                L_loc_return.PP_WTOL_Theta_VL = 60

                                L_loc_return.PP_A_rel_Heizlast_Geb = 0.8846
                                L_loc_return.PP_B_rel_Heizlast_Geb = 0.5385
                                L_loc_return.PP_C_rel_Heizlast_Geb = 0.3462

                                L_loc_return.PP_A_COP = 1.8
                                L_loc_return.PP_B_COP = 2.7
                                L_loc_return.PP_C_COP = 4
                                L_loc_return.PP_F_COP = 1.8

                                L_loc_return.PP_A_Heizleistung = 0
                                L_loc_return.PP_B_Heizleistung = 0
                                L_loc_return.PP_C_Heizleistung = 0
                                L_loc_return.PP_F_Heizleistung = 0
                                L_loc_return.PP_P_Rated_Heizleistung = 0

                        End Select
                    ' Index 2 raises the COPs again, by uneven steps. For "ntn" B moves from 3.7
                    ' to 4.1, while A only moves from 2.6 to 2.7.
                    Case 2
                        Select Case Temperaturniveau
                            Case "ntn"
                                L_loc_return.PP_A_Theta_e = -7
                                L_loc_return.PP_B_Theta_e = 2
                                L_loc_return.PP_C_Theta_e = 7
                                L_loc_return.PP_E_Theta_e = -10
                                L_loc_return.PP_F_Theta_e = -7
                                L_loc_return.PP_P_rated_Theta_e = -10

                                L_loc_return.PP_A_Theta_VL = 34
                                L_loc_return.PP_B_Theta_VL = 30
                                L_loc_return.PP_C_Theta_VL = 27
                                L_loc_return.PP_F_Theta_VL = 34
                                L_loc_return.PP_WTOL_Theta_VL = 60

                                L_loc_return.PP_A_rel_Heizlast_Geb = 0.8846
                                L_loc_return.PP_B_rel_Heizlast_Geb = 0.5385
                                L_loc_return.PP_C_rel_Heizlast_Geb = 0.3462

                                L_loc_return.PP_A_COP = 2.7
                                L_loc_return.PP_B_COP = 4.1
                                L_loc_return.PP_C_COP = 5.7
                                L_loc_return.PP_F_COP = 2.7

                                L_loc_return.PP_A_Heizleistung = 0
                                L_loc_return.PP_B_Heizleistung = 0
                                L_loc_return.PP_C_Heizleistung = 0
                                L_loc_return.PP_F_Heizleistung = 0
                                L_loc_return.PP_P_Rated_Heizleistung = 0
                            Case "mtn"
                                L_loc_return.PP_A_Theta_e = -7
                                L_loc_return.PP_B_Theta_e = 2
                                L_loc_return.PP_C_Theta_e = 7
                                L_loc_return.PP_E_Theta_e = -10
                                L_loc_return.PP_F_Theta_e = -7
                                L_loc_return.PP_P_rated_Theta_e = -10

                                L_loc_return.PP_A_Theta_VL = 52
                                L_loc_return.PP_B_Theta_VL = 42
                                L_loc_return.PP_C_Theta_VL = 36
                                L_loc_return.PP_F_Theta_VL = 52
                                L_loc_return.PP_WTOL_Theta_VL = 60

                                L_loc_return.PP_A_rel_Heizlast_Geb = 0.8846
                                L_loc_return.PP_B_rel_Heizlast_Geb = 0.5385
                                L_loc_return.PP_C_rel_Heizlast_Geb = 0.3462

                                ' Worked case: Erzeuger_Typ 125, Baujahr_Luft_Wasser 2 and
                                ' Temperaturniveau "mtn" return COPs A 1.9, B 3, C 4.3 and F 1.7.
                                ' The flow values are 52, 42, 36 and 52.
                                L_loc_return.PP_A_COP = 1.9
                                L_loc_return.PP_B_COP = 3
                                L_loc_return.PP_C_COP = 4.3
                                ' In the other seven type 125 branches F's COP is a copy of A's,
                                ' but here it is not. Code reading the record therefore cannot
                                ' derive one value from the other.
                                L_loc_return.PP_F_COP = 1.7

                                L_loc_return.PP_A_Heizleistung = 0
                                L_loc_return.PP_B_Heizleistung = 0
                                L_loc_return.PP_C_Heizleistung = 0
                                L_loc_return.PP_F_Heizleistung = 0
                                L_loc_return.PP_P_Rated_Heizleistung = 0

                        End Select
                    ' Index 3 is the highest year index handled for type 125. A value of 4 or
                    ' more, or a negative one, returns the record with no fields set.
                    Case 3
                        Select Case Temperaturniveau
                            Case "ntn"
                                L_loc_return.PP_A_Theta_e = -7
                                L_loc_return.PP_B_Theta_e = 2
                                L_loc_return.PP_C_Theta_e = 7
                                L_loc_return.PP_E_Theta_e = -10
                                L_loc_return.PP_F_Theta_e = -7
                                L_loc_return.PP_P_rated_Theta_e = -10

                                L_loc_return.PP_A_Theta_VL = 34
                                L_loc_return.PP_B_Theta_VL = 30
                                L_loc_return.PP_C_Theta_VL = 27
                                L_loc_return.PP_F_Theta_VL = 34
                                L_loc_return.PP_WTOL_Theta_VL = 60

                                L_loc_return.PP_A_rel_Heizlast_Geb = 0.8846
                                L_loc_return.PP_B_rel_Heizlast_Geb = 0.5385
                                L_loc_return.PP_C_rel_Heizlast_Geb = 0.3462

                                ' These are the highest COPs in the type 125 table: 2.8, 4.3 and
                                ' 5.8 at A, B and C for "ntn".
                                L_loc_return.PP_A_COP = 2.8
                                L_loc_return.PP_B_COP = 4.3
                                L_loc_return.PP_C_COP = 5.8
                                L_loc_return.PP_F_COP = 2.8

                                L_loc_return.PP_A_Heizleistung = 0
                                L_loc_return.PP_B_Heizleistung = 0
                                L_loc_return.PP_C_Heizleistung = 0
                                L_loc_return.PP_F_Heizleistung = 0
                                L_loc_return.PP_P_Rated_Heizleistung = 0

                            Case "mtn"
                                L_loc_return.PP_A_Theta_e = -7
                                L_loc_return.PP_B_Theta_e = 2
                                L_loc_return.PP_C_Theta_e = 7
                                L_loc_return.PP_E_Theta_e = -10
                                L_loc_return.PP_F_Theta_e = -7
                                L_loc_return.PP_P_rated_Theta_e = -10

                                L_loc_return.PP_A_Theta_VL = 52
                                L_loc_return.PP_B_Theta_VL = 42
                                L_loc_return.PP_C_Theta_VL = 36
                                L_loc_return.PP_F_Theta_VL = 52
                                L_loc_return.PP_WTOL_Theta_VL = 60

                                L_loc_return.PP_A_rel_Heizlast_Geb = 0.8846
                                L_loc_return.PP_B_rel_Heizlast_Geb = 0.5385
                                L_loc_return.PP_C_rel_Heizlast_Geb = 0.3462

                                ' For index 3 with "mtn" the COPs are 2, 3.2 and 4.4, with F again
                                ' equal to A.
                                L_loc_return.PP_A_COP = 2
                                L_loc_return.PP_B_COP = 3.2
                                L_loc_return.PP_C_COP = 4.4
                                L_loc_return.PP_F_COP = 2

                                L_loc_return.PP_A_Heizleistung = 0
                                L_loc_return.PP_B_Heizleistung = 0
                                L_loc_return.PP_C_Heizleistung = 0
                                L_loc_return.PP_F_Heizleistung = 0
                                L_loc_return.PP_P_Rated_Heizleistung = 0

                        End Select
                End Select

            ' Three codes share one table. Baujahr_alle_anderen accepts only 0 and 1 here, and
            ' Baujahr_Luft_Wasser is ignored.
            Case 126, 127, 133


                Select Case Baujahr_alle_anderen
                    ' Index 0 and index 1 are the only values that reach an assignment. The same
                    ' index 0 is also accepted for codes 128 and 134 further down.
                    Case 0'Nicht anwendbar

                        Select Case Temperaturniveau
                            Case "ntn"
                                ' Here A, B, C, F and P_rated all sit at Theta_e 0, with only E at
                                ' -10. Unlike type 125, the points are therefore told apart only
                                ' by their flow values, load shares and COPs.
                                L_loc_return.PP_A_Theta_e = 0
                                L_loc_return.PP_B_Theta_e = 0
                                L_loc_return.PP_C_Theta_e = 0
                                L_loc_return.PP_E_Theta_e = -10
                                L_loc_return.PP_F_Theta_e = 0
                                L_loc_return.PP_P_rated_Theta_e = 0

                                L_loc_return.PP_A_Theta_VL = 34
                                L_loc_return.PP_B_Theta_VL = 30
                                L_loc_return.PP_C_Theta_VL = 27
                                L_loc_return.PP_F_Theta_VL = 34
                                L_loc_return.PP_WTOL_Theta_VL = 60

                                L_loc_return.PP_A_rel_Heizlast_Geb = 0.8846
                                L_loc_return.PP_B_rel_Heizlast_Geb = 0.5385
                                L_loc_return.PP_C_rel_Heizlast_Geb = 0.3462
                                ' Both index branches of codes 126, 127 and 133 set this share to
                                ' 1, whereas the type 125 branches leave it unset.
                                L_loc_return.PP_F_rel_Heizlast_Geb = 1

                                ' These COPs are higher and closer together than type 125's at the
                                ' same flow values. "ntn" A is 4.3 here against 2.5 for type 125
                                ' index 0, and C is 5.2 against 5.1.
                                L_loc_return.PP_A_COP = 4.3
                                L_loc_return.PP_B_COP = 4.8
                                L_loc_return.PP_C_COP = 5.2
                                L_loc_return.PP_F_COP = 4.3

                                L_loc_return.PP_A_Heizleistung = 0
                                L_loc_return.PP_B_Heizleistung = 0
                                L_loc_return.PP_C_Heizleistung = 0
                                L_loc_return.PP_F_Heizleistung = 0
                                L_loc_return.PP_P_Rated_Heizleistung = 0


                            Case "mtn"
                                L_loc_return.PP_A_Theta_e = 0
                                L_loc_return.PP_B_Theta_e = 0
                                L_loc_return.PP_C_Theta_e = 0
                                L_loc_return.PP_E_Theta_e = -10
                                L_loc_return.PP_F_Theta_e = 0
                                L_loc_return.PP_P_rated_Theta_e = 0

                                L_loc_return.PP_A_Theta_VL = 52
                                L_loc_return.PP_B_Theta_VL = 42
                                L_loc_return.PP_C_Theta_VL = 36
                                L_loc_return.PP_F_Theta_VL = 52
                                L_loc_return.PP_WTOL_Theta_VL = 60

                                L_loc_return.PP_A_rel_Heizlast_Geb = 0.8846
                                L_loc_return.PP_B_rel_Heizlast_Geb = 0.5385
                                L_loc_return.PP_C_rel_Heizlast_Geb = 0.3462
                                L_loc_return.PP_F_rel_Heizlast_Geb = 1

                                L_loc_return.PP_A_COP = 2.6
                                L_loc_return.PP_B_COP = 3.4
                                L_loc_return.PP_C_COP = 4.1
                                L_loc_return.PP_F_COP = 2.6

                                L_loc_return.PP_A_Heizleistung = 0
                                L_loc_return.PP_B_Heizleistung = 0
                                L_loc_return.PP_C_Heizleistung = 0
                                L_loc_return.PP_F_Heizleistung = 0
                                L_loc_return.PP_P_Rated_Heizleistung = 0


                        End Select
                    ' Index 1 again changes only the COPs, and not uniformly. With "ntn" A moves
                    ' from 4.3 to 4.4 while F stays at 4.3. With "mtn" A moves from 2.6 to 3 while
                    ' C stays at 4.1.
                    Case 1
                        Select Case Temperaturniveau
                            Case "ntn"
                                L_loc_return.PP_A_Theta_e = 0
                                L_loc_return.PP_B_Theta_e = 0
                                L_loc_return.PP_C_Theta_e = 0
                                L_loc_return.PP_E_Theta_e = -10
                                L_loc_return.PP_F_Theta_e = 0
                                L_loc_return.PP_P_rated_Theta_e = 0

                                L_loc_return.PP_A_Theta_VL = 34
                                L_loc_return.PP_B_Theta_VL = 30
                                L_loc_return.PP_C_Theta_VL = 27
                                L_loc_return.PP_F_Theta_VL = 34
                                L_loc_return.PP_WTOL_Theta_VL = 60

                                L_loc_return.PP_A_rel_Heizlast_Geb = 0.8846
                                L_loc_return.PP_B_rel_Heizlast_Geb = 0.5385
                                L_loc_return.PP_C_rel_Heizlast_Geb = 0.3462
                                L_loc_return.PP_F_rel_Heizlast_Geb = 1

                                L_loc_return.PP_A_COP = 4.4
                                L_loc_return.PP_B_COP = 5
                                L_loc_return.PP_C_COP = 5.3
                                L_loc_return.PP_F_COP = 4.3

                                L_loc_return.PP_A_Heizleistung = 0
                                L_loc_return.PP_B_Heizleistung = 0
                                L_loc_return.PP_C_Heizleistung = 0
                                L_loc_return.PP_F_Heizleistung = 0
                                L_loc_return.PP_P_Rated_Heizleistung = 0
                            Case "mtn"
                                L_loc_return.PP_A_Theta_e = 0
                                L_loc_return.PP_B_Theta_e = 0
                                L_loc_return.PP_C_Theta_e = 0
                                L_loc_return.PP_E_Theta_e = -10
                                L_loc_return.PP_F_Theta_e = 0
                                L_loc_return.PP_P_rated_Theta_e = 0

                                L_loc_return.PP_A_Theta_VL = 52
                                L_loc_return.PP_B_Theta_VL = 42
                                L_loc_return.PP_C_Theta_VL = 36
                                L_loc_return.PP_F_Theta_VL = 52
                                L_loc_return.PP_WTOL_Theta_VL = 60

                                L_loc_return.PP_A_rel_Heizlast_Geb = 0.8846
                                L_loc_return.PP_B_rel_Heizlast_Geb = 0.5385
                                L_loc_return.PP_C_rel_Heizlast_Geb = 0.3462
                                L_loc_return.PP_F_rel_Heizlast_Geb = 1

                                L_loc_return.PP_A_COP = 3
                                L_loc_return.PP_B_COP = 3.6
                                L_loc_return.PP_C_COP = 4.1
                                L_loc_return.PP_F_COP = 2.8

                                L_loc_return.PP_A_Heizleistung = 0
                                L_loc_return.PP_B_Heizleistung = 0
                                L_loc_return.PP_C_Heizleistung = 0
                                L_loc_return.PP_F_Heizleistung = 0
                                L_loc_return.PP_P_Rated_Heizleistung = 0
                        End Select


                End Select


            ' Two codes share this table, which is keyed like the 126 group by
            ' Baujahr_alle_anderen 0 or 1. Every Theta_e point except E is 10.
            Case 128, 134
                Select Case Baujahr_alle_anderen
                    Case 0'Nicht anwendbar
                        Select Case Temperaturniveau
                            Case "ntn"
                                ' Because A, B, C, F and P_rated share Theta_e 10, only the flow
                                ' values, load shares and COPs tell the points apart for these
                                ' codes.
                                L_loc_return.PP_A_Theta_e = 10
                                L_loc_return.PP_B_Theta_e = 10
                                L_loc_return.PP_C_Theta_e = 10
                                L_loc_return.PP_E_Theta_e = -10
                                L_loc_return.PP_F_Theta_e = 10
                                L_loc_return.PP_P_rated_Theta_e = 10

                                L_loc_return.PP_A_Theta_VL = 34
                                L_loc_return.PP_B_Theta_VL = 30
                                L_loc_return.PP_C_Theta_VL = 27
                                L_loc_return.PP_F_Theta_VL = 34
                                L_loc_return.PP_WTOL_Theta_VL = 60

                                ' Index 0 of this group does not assign PP_F_rel_Heizlast_Geb,
                                ' while index 1 sets it to 1. For codes 128 and 134 the returned
                                ' value of that field therefore depends on the year index.
                                L_loc_return.PP_A_rel_Heizlast_Geb = 0.8846
                                L_loc_return.PP_B_rel_Heizlast_Geb = 0.5385
                                L_loc_return.PP_C_rel_Heizlast_Geb = 0.3462

                                ' With every point at Theta_e 10, the COPs run from 5.5 at A to
                                ' 7.2 at C for "ntn". For "mtn" they run from 3.4 to 5.5.
                                L_loc_return.PP_A_COP = 5.5
                                L_loc_return.PP_B_COP = 6.5
                                L_loc_return.PP_C_COP = 7.2
                                L_loc_return.PP_F_COP = 5.5

                                L_loc_return.PP_A_Heizleistung = 0
                                L_loc_return.PP_B_Heizleistung = 0
                                L_loc_return.PP_C_Heizleistung = 0
                                L_loc_return.PP_F_Heizleistung = 0
                                L_loc_return.PP_P_Rated_Heizleistung = 0
                            Case "mtn"
                                L_loc_return.PP_A_Theta_e = 10
                                L_loc_return.PP_B_Theta_e = 10
                                L_loc_return.PP_C_Theta_e = 10
                                L_loc_return.PP_E_Theta_e = -10
                                L_loc_return.PP_F_Theta_e = 10
                                L_loc_return.PP_P_rated_Theta_e = 10

                                L_loc_return.PP_A_Theta_VL = 52
                                L_loc_return.PP_B_Theta_VL = 42
                                L_loc_return.PP_C_Theta_VL = 36
                                L_loc_return.PP_F_Theta_VL = 52
                                L_loc_return.PP_WTOL_Theta_VL = 60

                                L_loc_return.PP_A_rel_Heizlast_Geb = 0.8846
                                L_loc_return.PP_B_rel_Heizlast_Geb = 0.5385
                                L_loc_return.PP_C_rel_Heizlast_Geb = 0.3462

                                L_loc_return.PP_A_COP = 3.4
                                L_loc_return.PP_B_COP = 4.5
                                L_loc_return.PP_C_COP = 5.5
                                L_loc_return.PP_F_COP = 3.4

                                L_loc_return.PP_A_Heizleistung = 0
                                L_loc_return.PP_B_Heizleistung = 0
                                L_loc_return.PP_C_Heizleistung = 0
                                L_loc_return.PP_F_Heizleistung = 0
                                L_loc_return.PP_P_Rated_Heizleistung = 0
                        End Select

                    Case 1
                        Select Case Temperaturniveau
                            Case "ntn"
                                L_loc_return.PP_A_Theta_e = 10
                                L_loc_return.PP_B_Theta_e = 10
                                L_loc_return.PP_C_Theta_e = 10
                                L_loc_return.PP_E_Theta_e = -10
                                L_loc_return.PP_F_Theta_e = 10
                                L_loc_return.PP_P_rated_Theta_e = 10

                                L_loc_return.PP_A_Theta_VL = 34
                                L_loc_return.PP_B_Theta_VL = 30
                                L_loc_return.PP_C_Theta_VL = 27
                                L_loc_return.PP_F_Theta_VL = 34
                                L_loc_return.PP_WTOL_Theta_VL = 60

                                L_loc_return.PP_A_rel_Heizlast_Geb = 0.8846
                                L_loc_return.PP_B_rel_Heizlast_Geb = 0.5385
                                L_loc_return.PP_C_rel_Heizlast_Geb = 0.3462
                                L_loc_return.PP_F_rel_Heizlast_Geb = 1

                                ' Index 1 raises A, B and C, but F ends below A. For "ntn" F is
                                ' 5.6 against A's 5.8, and for "mtn" F is 3.5 against A's 3.9.
                                L_loc_return.PP_A_COP = 5.8
                                L_loc_return.PP_B_COP = 6.9
                                L_loc_return.PP_C_COP = 7.4
                                L_loc_return.PP_F_COP = 5.6

                                L_loc_return.PP_A_Heizleistung = 0
                                L_loc_return.PP_B_Heizleistung = 0
                                L_loc_return.PP_C_Heizleistung = 0
                                L_loc_return.PP_F_Heizleistung = 0
                                L_loc_return.PP_P_Rated_Heizleistung = 0

                            Case "mtn"
                                L_loc_return.PP_A_Theta_e = 10
                                L_loc_return.PP_B_Theta_e = 10
                                L_loc_return.PP_C_Theta_e = 10
                                L_loc_return.PP_E_Theta_e = -10
                                L_loc_return.PP_F_Theta_e = 10
                                L_loc_return.PP_P_rated_Theta_e = 10

                                L_loc_return.PP_A_Theta_VL = 52
                                L_loc_return.PP_B_Theta_VL = 42
                                L_loc_return.PP_C_Theta_VL = 36
                                L_loc_return.PP_F_Theta_VL = 52
                                L_loc_return.PP_WTOL_Theta_VL = 60

                                L_loc_return.PP_A_rel_Heizlast_Geb = 0.8846
                                L_loc_return.PP_B_rel_Heizlast_Geb = 0.5385
                                L_loc_return.PP_C_rel_Heizlast_Geb = 0.3462
                                L_loc_return.PP_F_rel_Heizlast_Geb = 1

                                L_loc_return.PP_A_COP = 3.9
                                L_loc_return.PP_B_COP = 5.2
                                L_loc_return.PP_C_COP = 5.9
                                L_loc_return.PP_F_COP = 3.5

                                L_loc_return.PP_A_Heizleistung = 0
                                L_loc_return.PP_B_Heizleistung = 0
                                L_loc_return.PP_C_Heizleistung = 0
                                L_loc_return.PP_F_Heizleistung = 0
                                L_loc_return.PP_P_Rated_Heizleistung = 0

                        End Select
                End Select

            ' Code 129 has one fixed table. It reads neither year index nor Temperaturniveau, so
            ' every call with this code returns the same values.
            Case 129
                L_loc_return.PP_A_Theta_e = -7
                L_loc_return.PP_B_Theta_e = 2
                L_loc_return.PP_C_Theta_e = 7
                L_loc_return.PP_E_Theta_e = -10
                L_loc_return.PP_F_Theta_e = -7
                L_loc_return.PP_P_rated_Theta_e = -10

                ' All four flow values are 20, and PP_WTOL_Theta_VL is not assigned. That field
                ' keeps its initial value for this code and for codes 130 to 132.
                L_loc_return.PP_A_Theta_VL = 20
                L_loc_return.PP_B_Theta_VL = 20
                L_loc_return.PP_C_Theta_VL = 20
                L_loc_return.PP_F_Theta_VL = 20

                L_loc_return.PP_A_rel_Heizlast_Geb = 0.8846
                L_loc_return.PP_B_rel_Heizlast_Geb = 0.5385
                L_loc_return.PP_C_rel_Heizlast_Geb = 0.3462
                ' F's load share is set equal to A's 0.8846 here, not to the 1 used in the 126
                ' group and in index 1 of the 128 group.
                L_loc_return.PP_F_rel_Heizlast_Geb = 0.8846

                L_loc_return.PP_A_COP = 2.2
                L_loc_return.PP_B_COP = 3
                L_loc_return.PP_C_COP = 3.7
                L_loc_return.PP_F_COP = 2.2

                L_loc_return.PP_A_Heizleistung = 0
                L_loc_return.PP_B_Heizleistung = 0
                L_loc_return.PP_C_Heizleistung = 0
                L_loc_return.PP_F_Heizleistung = 0
                L_loc_return.PP_P_Rated_Heizleistung = 0
            ' Codes 130, 131 and 132 share one fixed table. Like code 129's, it ignores both year
            ' indexes and Temperaturniveau.
            Case 130, 131, 132
                L_loc_return.PP_A_Theta_e = -7
                L_loc_return.PP_B_Theta_e = 2
                L_loc_return.PP_C_Theta_e = 7
                L_loc_return.PP_E_Theta_e = -10
                L_loc_return.PP_F_Theta_e = -7
                L_loc_return.PP_P_rated_Theta_e = -10

                L_loc_return.PP_A_Theta_VL = 20
                L_loc_return.PP_B_Theta_VL = 20
                L_loc_return.PP_C_Theta_VL = 20
                L_loc_return.PP_F_Theta_VL = 20

                L_loc_return.PP_A_rel_Heizlast_Geb = 0.8846
                L_loc_return.PP_B_rel_Heizlast_Geb = 0.5385
                L_loc_return.PP_C_rel_Heizlast_Geb = 0.3462
                L_loc_return.PP_F_rel_Heizlast_Geb = 0.8846

                ' Only the COPs differ from code 129: 2.4, 3.5 and 5.4 against 2.2, 3 and 3.7,
                ' with F again equal to A.
                L_loc_return.PP_A_COP = 2.4
                L_loc_return.PP_B_COP = 3.5
                L_loc_return.PP_C_COP = 5.4
                L_loc_return.PP_F_COP = 2.4

                L_loc_return.PP_A_Heizleistung = 0
                L_loc_return.PP_B_Heizleistung = 0
                L_loc_return.PP_C_Heizleistung = 0
                L_loc_return.PP_F_Heizleistung = 0
                L_loc_return.PP_P_Rated_Heizleistung = 0

            ' Codes 135 and 136 are matched but assign nothing. They return the same untouched
            ' record as a code with no Case.
            Case 135

            Case 136

        End Select

        ' The record is returned whether or not a branch matched, and no flag or exception marks
        ' an unmatched key. A caller that needs to detect one has to compare the fields with those
        ' of a new VarWP14825.
        Return L_loc_return

    End Function


End Class
