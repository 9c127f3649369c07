' Supplies hard-coded heat pump and fuel cell product data records, and sums hours or degree-hours
' over a table of temperature rows. Waermepumpe_Datensatz_Produktwerte does no calculation: it
' selects a VarWP14825 record by generator type code, a build-year index and the temperature level
' string. The six Function_WP14825_* methods share one pattern. Each walks rows 1 to 51 of
' theta_Anzahl_WP14825, compares column 0 of a row with one or two limits, and reads hours from
' the column chosen by Wert_Monat. These methods only read that table, so it must be filled before
' any of them is called.
Option Strict Off
Option Explicit On

Imports System.Math
Imports DLL_Structure.Class_Structure
Imports Microsoft.VisualBasic

Partial Public Class Class_18599_5_2025

    ''' <summary>
    ''' Builds the record in three nested selections: first generator type, then build-year index,
    ''' then temperature level. Type 125 takes its index from Baujahr_Luft_Wasser (0 to 3). Types
    ''' 126/127/133 and 128/134 take theirs from Baujahr_alle_anderen (0 or 1). The fuel cell types
    ''' ignore both indices and Temperaturniveau. Each filled branch assigns fixed literals, so
    ''' equal inputs always give an equal record.
    ''' </summary>
    Public Function Waermepumpe_Datensatz_Produktwerte(ByVal Erzeuger_Typ As Integer, ByVal Baujahr_Luft_Wasser As Integer, ByVal Baujahr_alle_anderen As Integer, ByVal Temperaturniveau As String) As DLL_Structure.Class_Structure.VarWP14825

        ' Any input combination that no Case below matches returns this initial value unchanged.
        ' This covers type 135 or 136, an unknown type code, a build-year index outside the listed
        ' ones, and a Temperaturniveau other than "ntn" or "mtn".
        Dim WP14825 As DLL_Structure.Class_Structure.VarWP14825 = Nothing

        Select Case Erzeuger_Typ

            ' Only indices 0 to 3 of Baujahr_Luft_Wasser are handled for this type. Any other
            ' index falls through and returns the initial record.
            Case 125 ' 18_Luft/Wasser-Wärmepumpe
                Select Case Baujahr_Luft_Wasser

                    Case 0 ' 1), 2)

                        ' Only the exact strings "ntn" and "mtn" select values. Any other string
                        ' leaves every field of the record as initialized.
                        Select Case Temperaturniveau

                            Case "ntn" ' 1)

                                ' For type 125, all eight records use the same outdoor test
                                ' points: A -7, B 2, C 7, F -7, with -10 for E and for the rated
                                ' point. Only flow temperatures and COPs vary between build-year
                                ' indices and temperature levels.
                                WP14825.PP_A_Theta_e = -7
                                WP14825.PP_B_Theta_e = 2
                                WP14825.PP_C_Theta_e = 7
                                WP14825.PP_E_Theta_e = -10
                                WP14825.PP_F_Theta_e = -7
                                WP14825.PP_P_rated_Theta_e = -10
                                ' In this low temperature level the flow temperatures are 34, 30
                                ' and 27 for A, B and C. F repeats A's 34. WTOL_Theta_VL is 60 in
                                ' every heat pump record of this method.
                                WP14825.PP_A_Theta_VL = 34
                                WP14825.PP_B_Theta_VL = 30
                                WP14825.PP_C_Theta_VL = 27
                                WP14825.PP_F_Theta_VL = 34
                                WP14825.PP_WTOL_Theta_VL = 60
                                ' The three relative load ratios 0.8846, 0.5385 and 0.3462 are
                                ' identical in every record this method fills, whatever type,
                                ' index or level is selected.
                                WP14825.PP_A_rel_Heizlast_Geb = 0.8846
                                WP14825.PP_B_rel_Heizlast_Geb = 0.5385
                                WP14825.PP_C_rel_Heizlast_Geb = 0.3462
                                ' The COPs rise from A to C as the outdoor point rises from -7 to
                                ' 7. F_COP equals A_COP here because F uses the same outdoor point
                                ' as A.
                                WP14825.PP_A_COP = 2.5
                                WP14825.PP_B_COP = 3.6
                                WP14825.PP_C_COP = 5.1
                                WP14825.PP_F_COP = 2.5
                                ' Every Heizleistung field is set to 0 in all records. The record
                                ' therefore carries no capacity values, only temperatures, load
                                ' ratios and COPs.
                                WP14825.PP_A_Heizleistung = 0
                                WP14825.PP_B_Heizleistung = 0
                                WP14825.PP_C_Heizleistung = 0
                                WP14825.PP_F_Heizleistung = 0
                                WP14825.PP_P_Rated_Heizleistung = 0

                            ' The "mtn" record differs from the "ntn" record of the same index
                            ' only in flow temperatures and COPs. Outdoor points and load ratios
                            ' are the same.
                            Case "mtn" ' 2)

                                WP14825.PP_A_Theta_e = -7
                                WP14825.PP_B_Theta_e = 2
                                WP14825.PP_C_Theta_e = 7
                                WP14825.PP_E_Theta_e = -10
                                WP14825.PP_F_Theta_e = -7
                                WP14825.PP_P_rated_Theta_e = -10
                                ' The medium temperature level raises the flow temperatures to 52,
                                ' 42 and 36, with F again equal to A. This is why every COP in
                                ' this record is lower than its "ntn" counterpart (1.7 against 2.5
                                ' at point A).
                                WP14825.PP_A_Theta_VL = 52
                                WP14825.PP_B_Theta_VL = 42
                                WP14825.PP_C_Theta_VL = 36
                                WP14825.PP_F_Theta_VL = 52
                                WP14825.PP_WTOL_Theta_VL = 60
                                WP14825.PP_A_rel_Heizlast_Geb = 0.8846
                                WP14825.PP_B_rel_Heizlast_Geb = 0.5385
                                WP14825.PP_C_rel_Heizlast_Geb = 0.3462
                                WP14825.PP_A_COP = 1.7
                                WP14825.PP_B_COP = 2.6
                                WP14825.PP_C_COP = 3.9
                                WP14825.PP_F_COP = 1.7
                                WP14825.PP_A_Heizleistung = 0
                                WP14825.PP_B_Heizleistung = 0
                                WP14825.PP_C_Heizleistung = 0
                                WP14825.PP_F_Heizleistung = 0
                                WP14825.PP_P_Rated_Heizleistung = 0

                        End Select

                    ' Index 1 repeats the index 0 temperatures and ratios. Each COP is 0.1 higher:
                    ' for example, A goes from 2.5 to 2.6 for "ntn".
                    Case 1 ' 3), 4)

                        Select Case Temperaturniveau

                            Case "ntn" ' 3)

                                WP14825.PP_A_Theta_e = -7
                                WP14825.PP_B_Theta_e = 2
                                WP14825.PP_C_Theta_e = 7
                                WP14825.PP_E_Theta_e = -10
                                WP14825.PP_F_Theta_e = -7
                                WP14825.PP_P_rated_Theta_e = -10
                                WP14825.PP_A_Theta_VL = 34
                                WP14825.PP_B_Theta_VL = 30
                                WP14825.PP_C_Theta_VL = 27
                                WP14825.PP_F_Theta_VL = 34
                                WP14825.PP_WTOL_Theta_VL = 60
                                WP14825.PP_A_rel_Heizlast_Geb = 0.8846
                                WP14825.PP_B_rel_Heizlast_Geb = 0.5385
                                WP14825.PP_C_rel_Heizlast_Geb = 0.3462
                                WP14825.PP_A_COP = 2.6
                                WP14825.PP_B_COP = 3.7
                                WP14825.PP_C_COP = 5.2
                                WP14825.PP_F_COP = 2.6
                                WP14825.PP_A_Heizleistung = 0
                                WP14825.PP_B_Heizleistung = 0
                                WP14825.PP_C_Heizleistung = 0
                                WP14825.PP_F_Heizleistung = 0
                                WP14825.PP_P_Rated_Heizleistung = 0

                            Case "mtn" ' 4)

                                WP14825.PP_A_Theta_e = -7
                                WP14825.PP_B_Theta_e = 2
                                WP14825.PP_C_Theta_e = 7
                                WP14825.PP_E_Theta_e = -10
                                WP14825.PP_F_Theta_e = -7
                                WP14825.PP_P_rated_Theta_e = -10
                                WP14825.PP_A_Theta_VL = 52
                                WP14825.PP_B_Theta_VL = 42
                                WP14825.PP_C_Theta_VL = 36
                                WP14825.PP_F_Theta_VL = 52
                                WP14825.PP_WTOL_Theta_VL = 60
                                WP14825.PP_A_rel_Heizlast_Geb = 0.8846
                                WP14825.PP_B_rel_Heizlast_Geb = 0.5385
                                WP14825.PP_C_rel_Heizlast_Geb = 0.3462
                                WP14825.PP_A_COP = 1.8
                                WP14825.PP_B_COP = 2.7
                                WP14825.PP_C_COP = 4
                                WP14825.PP_F_COP = 1.8
                                WP14825.PP_A_Heizleistung = 0
                                WP14825.PP_B_Heizleistung = 0
                                WP14825.PP_C_Heizleistung = 0
                                WP14825.PP_F_Heizleistung = 0
                                WP14825.PP_P_Rated_Heizleistung = 0

                        End Select

                    ' Index 2 again keeps all temperatures. Its COPs are higher than index 1: for
                    ' "ntn", B is 4.1 against 3.7.
                    Case 2 ' 5), 6)

                        Select Case Temperaturniveau

                            Case "ntn" ' 5)

                                WP14825.PP_A_Theta_e = -7
                                WP14825.PP_B_Theta_e = 2
                                WP14825.PP_C_Theta_e = 7
                                WP14825.PP_E_Theta_e = -10
                                WP14825.PP_F_Theta_e = -7
                                WP14825.PP_P_rated_Theta_e = -10
                                WP14825.PP_A_Theta_VL = 34
                                WP14825.PP_B_Theta_VL = 30
                                WP14825.PP_C_Theta_VL = 27
                                WP14825.PP_F_Theta_VL = 34
                                WP14825.PP_WTOL_Theta_VL = 60
                                WP14825.PP_A_rel_Heizlast_Geb = 0.8846
                                WP14825.PP_B_rel_Heizlast_Geb = 0.5385
                                WP14825.PP_C_rel_Heizlast_Geb = 0.3462
                                WP14825.PP_A_COP = 2.7
                                WP14825.PP_B_COP = 4.1
                                WP14825.PP_C_COP = 5.7
                                WP14825.PP_F_COP = 2.7
                                WP14825.PP_A_Heizleistung = 0
                                WP14825.PP_B_Heizleistung = 0
                                WP14825.PP_C_Heizleistung = 0
                                WP14825.PP_F_Heizleistung = 0
                                WP14825.PP_P_Rated_Heizleistung = 0

                            Case "mtn" ' 6)

                                WP14825.PP_A_Theta_e = -7
                                WP14825.PP_B_Theta_e = 2
                                WP14825.PP_C_Theta_e = 7
                                WP14825.PP_E_Theta_e = -10
                                WP14825.PP_F_Theta_e = -7
                                WP14825.PP_P_rated_Theta_e = -10
                                WP14825.PP_A_Theta_VL = 52
                                WP14825.PP_B_Theta_VL = 42
                                WP14825.PP_C_Theta_VL = 36
                                WP14825.PP_F_Theta_VL = 52
                                WP14825.PP_WTOL_Theta_VL = 60
                                WP14825.PP_A_rel_Heizlast_Geb = 0.8846
                                WP14825.PP_B_rel_Heizlast_Geb = 0.5385
                                WP14825.PP_C_rel_Heizlast_Geb = 0.3462
                                WP14825.PP_A_COP = 1.9
                                WP14825.PP_B_COP = 3
                                WP14825.PP_C_COP = 4.3
                                ' In this record F_COP is 1.7 while A_COP is 1.9, although F and A
                                ' share the outdoor point -7 and flow temperature 52.
                                WP14825.PP_F_COP = 1.7
                                WP14825.PP_A_Heizleistung = 0
                                WP14825.PP_B_Heizleistung = 0
                                WP14825.PP_C_Heizleistung = 0
                                WP14825.PP_F_Heizleistung = 0
                                WP14825.PP_P_Rated_Heizleistung = 0

                        End Select

                    ' Index 3 carries the highest COPs of the type 125 records, for example 5.8 at
                    ' point C for "ntn" and 4.4 for "mtn".
                    Case 3 ' 7), 8)

                        Select Case Temperaturniveau

                            Case "ntn" ' 7)

                                WP14825.PP_A_Theta_e = -7
                                WP14825.PP_B_Theta_e = 2
                                WP14825.PP_C_Theta_e = 7
                                WP14825.PP_E_Theta_e = -10
                                WP14825.PP_F_Theta_e = -7
                                WP14825.PP_P_rated_Theta_e = -10
                                WP14825.PP_A_Theta_VL = 34
                                WP14825.PP_B_Theta_VL = 30
                                WP14825.PP_C_Theta_VL = 27
                                WP14825.PP_F_Theta_VL = 34
                                WP14825.PP_WTOL_Theta_VL = 60
                                WP14825.PP_A_rel_Heizlast_Geb = 0.8846
                                WP14825.PP_B_rel_Heizlast_Geb = 0.5385
                                WP14825.PP_C_rel_Heizlast_Geb = 0.3462
                                WP14825.PP_A_COP = 2.8
                                WP14825.PP_B_COP = 4.3
                                WP14825.PP_C_COP = 5.8
                                WP14825.PP_F_COP = 2.8
                                WP14825.PP_A_Heizleistung = 0
                                WP14825.PP_B_Heizleistung = 0
                                WP14825.PP_C_Heizleistung = 0
                                WP14825.PP_F_Heizleistung = 0
                                WP14825.PP_P_Rated_Heizleistung = 0

                            Case "mtn" ' 8)

                                WP14825.PP_A_Theta_e = -7
                                WP14825.PP_B_Theta_e = 2
                                WP14825.PP_C_Theta_e = 7
                                WP14825.PP_E_Theta_e = -10
                                WP14825.PP_F_Theta_e = -7
                                WP14825.PP_P_rated_Theta_e = -10
                                WP14825.PP_A_Theta_VL = 52
                                WP14825.PP_B_Theta_VL = 42
                                WP14825.PP_C_Theta_VL = 36
                                WP14825.PP_F_Theta_VL = 52
                                WP14825.PP_WTOL_Theta_VL = 60
                                WP14825.PP_A_rel_Heizlast_Geb = 0.8846
                                WP14825.PP_B_rel_Heizlast_Geb = 0.5385
                                WP14825.PP_C_rel_Heizlast_Geb = 0.3462
                                WP14825.PP_A_COP = 2
                                WP14825.PP_B_COP = 3.2
                                WP14825.PP_C_COP = 4.4
                                WP14825.PP_F_COP = 2
                                WP14825.PP_A_Heizleistung = 0
                                WP14825.PP_B_Heizleistung = 0
                                WP14825.PP_C_Heizleistung = 0
                                WP14825.PP_F_Heizleistung = 0
                                WP14825.PP_P_Rated_Heizleistung = 0

                        End Select

                End Select

            ' These three type codes share one set of records, selected by Baujahr_alle_anderen.
            ' Only indices 0 and 1 exist here, so indices 2 and 3 return the initial record for
            ' these types.
            Case 126, 127, 133 ' 19_Luft/Wasser-Wärmepumpe Kompakt-Wärmepumpe, 20_Luft/Wasser-Wärmepumpe Split-Wärmepumpe, 26_Luft/Wasser-Wärmepumpe Wohnungsstation
                Select Case Baujahr_alle_anderen

                    Case 0 ' 9), 10)

                        Select Case Temperaturniveau

                            Case "ntn" ' 9)

                                ' In this group every test point outdoor temperature is 0 except
                                ' E, which stays at -10 as in all filled records.
                                WP14825.PP_A_Theta_e = 0
                                WP14825.PP_B_Theta_e = 0
                                WP14825.PP_C_Theta_e = 0
                                WP14825.PP_E_Theta_e = -10
                                WP14825.PP_F_Theta_e = 0
                                WP14825.PP_P_rated_Theta_e = 0
                                WP14825.PP_A_Theta_VL = 34
                                WP14825.PP_B_Theta_VL = 30
                                WP14825.PP_C_Theta_VL = 27
                                WP14825.PP_F_Theta_VL = 34
                                WP14825.PP_WTOL_Theta_VL = 60
                                WP14825.PP_A_rel_Heizlast_Geb = 0.8846
                                WP14825.PP_B_rel_Heizlast_Geb = 0.5385
                                WP14825.PP_C_rel_Heizlast_Geb = 0.3462
                                ' This group assigns F_rel_Heizlast_Geb = 1. The type 125 records
                                ' do not assign it, so there it keeps its initial value.
                                WP14825.PP_F_rel_Heizlast_Geb = 1
                                WP14825.PP_A_COP = 4.3
                                WP14825.PP_B_COP = 4.8
                                WP14825.PP_C_COP = 5.2
                                WP14825.PP_F_COP = 4.3
                                WP14825.PP_A_Heizleistung = 0
                                WP14825.PP_B_Heizleistung = 0
                                WP14825.PP_C_Heizleistung = 0
                                WP14825.PP_F_Heizleistung = 0
                                WP14825.PP_P_Rated_Heizleistung = 0

                            Case "mtn" ' 10)

                                WP14825.PP_A_Theta_e = 0
                                WP14825.PP_B_Theta_e = 0
                                WP14825.PP_C_Theta_e = 0
                                WP14825.PP_E_Theta_e = -10
                                WP14825.PP_F_Theta_e = 0
                                WP14825.PP_P_rated_Theta_e = 0
                                WP14825.PP_A_Theta_VL = 52
                                WP14825.PP_B_Theta_VL = 42
                                WP14825.PP_C_Theta_VL = 36
                                WP14825.PP_F_Theta_VL = 52
                                WP14825.PP_WTOL_Theta_VL = 60
                                WP14825.PP_A_rel_Heizlast_Geb = 0.8846
                                WP14825.PP_B_rel_Heizlast_Geb = 0.5385
                                WP14825.PP_C_rel_Heizlast_Geb = 0.3462
                                WP14825.PP_F_rel_Heizlast_Geb = 1
                                ' For "mtn" at index 0 the COPs are 2.6, 3.4 and 4.1. They are
                                ' noticeably lower than the "ntn" values 4.3, 4.8 and 5.2 at the
                                ' same outdoor points.
                                WP14825.PP_A_COP = 2.6
                                WP14825.PP_B_COP = 3.4
                                WP14825.PP_C_COP = 4.1
                                WP14825.PP_F_COP = 2.6
                                WP14825.PP_A_Heizleistung = 0
                                WP14825.PP_B_Heizleistung = 0
                                WP14825.PP_C_Heizleistung = 0
                                WP14825.PP_F_Heizleistung = 0
                                WP14825.PP_P_Rated_Heizleistung = 0

                        End Select

                    Case 1 ' 11), 12)

                        Select Case Temperaturniveau

                            Case "ntn" ' 11)

                                WP14825.PP_A_Theta_e = 0
                                WP14825.PP_B_Theta_e = 0
                                WP14825.PP_C_Theta_e = 0
                                WP14825.PP_E_Theta_e = -10
                                WP14825.PP_F_Theta_e = 0
                                WP14825.PP_P_rated_Theta_e = 0
                                WP14825.PP_A_Theta_VL = 34
                                WP14825.PP_B_Theta_VL = 30
                                WP14825.PP_C_Theta_VL = 27
                                WP14825.PP_F_Theta_VL = 34
                                WP14825.PP_WTOL_Theta_VL = 60
                                WP14825.PP_A_rel_Heizlast_Geb = 0.8846
                                WP14825.PP_B_rel_Heizlast_Geb = 0.5385
                                WP14825.PP_C_rel_Heizlast_Geb = 0.3462
                                WP14825.PP_F_rel_Heizlast_Geb = 1
                                WP14825.PP_A_COP = 4.4
                                WP14825.PP_B_COP = 5
                                WP14825.PP_C_COP = 5.3
                                ' Here F_COP is 4.3 while A_COP is 4.4. The two are not equal in
                                ' every record, even where F's temperatures match A's.
                                WP14825.PP_F_COP = 4.3
                                WP14825.PP_A_Heizleistung = 0
                                WP14825.PP_B_Heizleistung = 0
                                WP14825.PP_C_Heizleistung = 0
                                WP14825.PP_F_Heizleistung = 0
                                WP14825.PP_P_Rated_Heizleistung = 0

                            Case "mtn" ' 12)

                                WP14825.PP_A_Theta_e = 0
                                WP14825.PP_B_Theta_e = 0
                                WP14825.PP_C_Theta_e = 0
                                WP14825.PP_E_Theta_e = -10
                                WP14825.PP_F_Theta_e = 0
                                WP14825.PP_P_rated_Theta_e = 0
                                WP14825.PP_A_Theta_VL = 52
                                WP14825.PP_B_Theta_VL = 42
                                WP14825.PP_C_Theta_VL = 36
                                WP14825.PP_F_Theta_VL = 52
                                WP14825.PP_WTOL_Theta_VL = 60
                                WP14825.PP_A_rel_Heizlast_Geb = 0.8846
                                WP14825.PP_B_rel_Heizlast_Geb = 0.5385
                                WP14825.PP_C_rel_Heizlast_Geb = 0.3462
                                WP14825.PP_F_rel_Heizlast_Geb = 1
                                WP14825.PP_A_COP = 3
                                WP14825.PP_B_COP = 3.6
                                WP14825.PP_C_COP = 4.1
                                ' F_COP 2.8 differs from A_COP 3.0 in this record as well.
                                WP14825.PP_F_COP = 2.8
                                WP14825.PP_A_Heizleistung = 0
                                WP14825.PP_B_Heizleistung = 0
                                WP14825.PP_C_Heizleistung = 0
                                WP14825.PP_F_Heizleistung = 0
                                WP14825.PP_P_Rated_Heizleistung = 0

                        End Select

                End Select

            ' These two codes share records keyed by Baujahr_alle_anderen, with only indices 0 and
            ' 1 handled. Every test point outdoor temperature is 10 except E at -10.
            Case 128, 134 ' 21_Luft/Wasser-Wärmepumpe Split-Wärmepumpe (monoenergetisch), 27_Luft/Wasser-Wärmepumpe Wohnungsstation (monoenergetisch)

                Select Case Baujahr_alle_anderen

                    Case 0 ' 13), 14)

                        Select Case Temperaturniveau

                            Case "ntn" ' 13)

                                ' The index 0 records of this group do not assign
                                ' F_rel_Heizlast_Geb. In those records the field keeps its initial
                                ' value, while the index 1 records below set it to 1.
                                WP14825.PP_A_Theta_e = 10
                                WP14825.PP_B_Theta_e = 10
                                WP14825.PP_C_Theta_e = 10
                                WP14825.PP_E_Theta_e = -10
                                WP14825.PP_F_Theta_e = 10
                                WP14825.PP_P_rated_Theta_e = 10
                                WP14825.PP_A_Theta_VL = 34
                                WP14825.PP_B_Theta_VL = 30
                                WP14825.PP_C_Theta_VL = 27
                                WP14825.PP_F_Theta_VL = 34
                                WP14825.PP_WTOL_Theta_VL = 60
                                WP14825.PP_A_rel_Heizlast_Geb = 0.8846
                                WP14825.PP_B_rel_Heizlast_Geb = 0.5385
                                WP14825.PP_C_rel_Heizlast_Geb = 0.3462
                                ' With the outdoor points at 10 these are the highest COPs in the
                                ' method, up to 7.2 at C. Flow temperatures still follow the
                                ' 34/30/27 "ntn" pattern.
                                WP14825.PP_A_COP = 5.5
                                WP14825.PP_B_COP = 6.5
                                WP14825.PP_C_COP = 7.2
                                WP14825.PP_F_COP = 5.5
                                WP14825.PP_A_Heizleistung = 0
                                WP14825.PP_B_Heizleistung = 0
                                WP14825.PP_C_Heizleistung = 0
                                WP14825.PP_F_Heizleistung = 0
                                WP14825.PP_P_Rated_Heizleistung = 0

                            Case "mtn" ' 14)

                                WP14825.PP_A_Theta_e = 10
                                WP14825.PP_B_Theta_e = 10
                                WP14825.PP_C_Theta_e = 10
                                WP14825.PP_E_Theta_e = -10
                                WP14825.PP_F_Theta_e = 10
                                WP14825.PP_P_rated_Theta_e = 10
                                WP14825.PP_A_Theta_VL = 52
                                WP14825.PP_B_Theta_VL = 42
                                WP14825.PP_C_Theta_VL = 36
                                WP14825.PP_F_Theta_VL = 52
                                WP14825.PP_WTOL_Theta_VL = 60
                                WP14825.PP_A_rel_Heizlast_Geb = 0.8846
                                WP14825.PP_B_rel_Heizlast_Geb = 0.5385
                                WP14825.PP_C_rel_Heizlast_Geb = 0.3462
                                WP14825.PP_A_COP = 3.4
                                WP14825.PP_B_COP = 4.5
                                WP14825.PP_C_COP = 5.5
                                WP14825.PP_F_COP = 3.4
                                WP14825.PP_A_Heizleistung = 0
                                WP14825.PP_B_Heizleistung = 0
                                WP14825.PP_C_Heizleistung = 0
                                WP14825.PP_F_Heizleistung = 0
                                WP14825.PP_P_Rated_Heizleistung = 0

                        End Select

                    Case 1 ' 15), 16)

                        Select Case Temperaturniveau

                            Case "ntn" ' 15)

                                WP14825.PP_A_Theta_e = 10
                                WP14825.PP_B_Theta_e = 10
                                WP14825.PP_C_Theta_e = 10
                                WP14825.PP_E_Theta_e = -10
                                WP14825.PP_F_Theta_e = 10
                                WP14825.PP_P_rated_Theta_e = 10
                                WP14825.PP_A_Theta_VL = 34
                                WP14825.PP_B_Theta_VL = 30
                                WP14825.PP_C_Theta_VL = 27
                                WP14825.PP_F_Theta_VL = 34
                                WP14825.PP_WTOL_Theta_VL = 60
                                WP14825.PP_A_rel_Heizlast_Geb = 0.8846
                                WP14825.PP_B_rel_Heizlast_Geb = 0.5385
                                WP14825.PP_C_rel_Heizlast_Geb = 0.3462
                                ' Unlike index 0 of this group, index 1 assigns F_rel_Heizlast_Geb
                                ' = 1 for both temperature levels.
                                WP14825.PP_F_rel_Heizlast_Geb = 1
                                WP14825.PP_A_COP = 5.8
                                WP14825.PP_B_COP = 6.9
                                WP14825.PP_C_COP = 7.4
                                ' F_COP 5.6 here is below A_COP 5.8. In the matching "mtn" record
                                ' the values are 3.5 and 3.9.
                                WP14825.PP_F_COP = 5.6
                                WP14825.PP_A_Heizleistung = 0
                                WP14825.PP_B_Heizleistung = 0
                                WP14825.PP_C_Heizleistung = 0
                                WP14825.PP_F_Heizleistung = 0
                                WP14825.PP_P_Rated_Heizleistung = 0

                            Case "mtn" ' 16)

                                WP14825.PP_A_Theta_e = 10
                                WP14825.PP_B_Theta_e = 10
                                WP14825.PP_C_Theta_e = 10
                                WP14825.PP_E_Theta_e = -10
                                WP14825.PP_F_Theta_e = 10
                                WP14825.PP_P_rated_Theta_e = 10
                                WP14825.PP_A_Theta_VL = 52
                                WP14825.PP_B_Theta_VL = 42
                                WP14825.PP_C_Theta_VL = 36
                                WP14825.PP_F_Theta_VL = 52
                                WP14825.PP_WTOL_Theta_VL = 60
                                WP14825.PP_A_rel_Heizlast_Geb = 0.8846
                                WP14825.PP_B_rel_Heizlast_Geb = 0.5385
                                WP14825.PP_C_rel_Heizlast_Geb = 0.3462
                                WP14825.PP_F_rel_Heizlast_Geb = 1
                                WP14825.PP_A_COP = 3.9
                                WP14825.PP_B_COP = 5.2
                                WP14825.PP_C_COP = 5.9
                                WP14825.PP_F_COP = 3.5
                                WP14825.PP_A_Heizleistung = 0
                                WP14825.PP_B_Heizleistung = 0
                                WP14825.PP_C_Heizleistung = 0
                                WP14825.PP_F_Heizleistung = 0
                                WP14825.PP_P_Rated_Heizleistung = 0

                        End Select

                End Select

            ' The fuel cell codes ignore both build-year indices and Temperaturniveau, so the same
            ' record is returned for any value of those parameters. All flow temperatures are 20.
            ' WTOL_Theta_VL is not assigned and keeps its initial value.
            Case 130, 131, 132 ' 23_Brennstoffzelle Erdgas bzw. LPG, 24_Brennstoffzelle Methanol bzw. Biogas, 25_Brennstoffzelle Wasserstoff (Standardwerte, d. h. kein Baujahr vorhanden), 28, 29, 30

                WP14825.PP_A_Theta_e = -7
                WP14825.PP_B_Theta_e = 2
                WP14825.PP_C_Theta_e = 7
                WP14825.PP_E_Theta_e = -10
                WP14825.PP_F_Theta_e = -7
                WP14825.PP_P_rated_Theta_e = -10
                WP14825.PP_A_Theta_VL = 20
                WP14825.PP_B_Theta_VL = 20
                WP14825.PP_C_Theta_VL = 20 ' Annahme, da nicht in 18599-5:2018 vorgegeben
                WP14825.PP_F_Theta_VL = 20
                WP14825.PP_A_rel_Heizlast_Geb = 0.8846
                WP14825.PP_B_rel_Heizlast_Geb = 0.5385
                WP14825.PP_C_rel_Heizlast_Geb = 0.3462
                ' In the fuel cell records F_rel_Heizlast_Geb equals A's ratio 0.8846. The heat
                ' pump records that set it use 1 instead.
                WP14825.PP_F_rel_Heizlast_Geb = 0.8846
                WP14825.PP_A_COP = 2.4
                WP14825.PP_B_COP = 3.5
                WP14825.PP_C_COP = 5.4
                WP14825.PP_F_COP = 2.4
                WP14825.PP_A_Heizleistung = 0
                WP14825.PP_B_Heizleistung = 0
                WP14825.PP_C_Heizleistung = 0
                WP14825.PP_F_Heizleistung = 0
                WP14825.PP_P_Rated_Heizleistung = 0

            ' Type 129 has the same temperatures and ratios as codes 130 to 132. Only its COPs are
            ' lower: 2.2, 3.0 and 3.7 against 2.4, 3.5 and 5.4.
            Case 129 ' 22_Brennstoffzelle

                WP14825.PP_A_Theta_e = -7
                WP14825.PP_B_Theta_e = 2
                WP14825.PP_C_Theta_e = 7
                WP14825.PP_E_Theta_e = -10
                WP14825.PP_F_Theta_e = -7
                WP14825.PP_P_rated_Theta_e = -10
                WP14825.PP_A_Theta_VL = 20
                WP14825.PP_B_Theta_VL = 20
                WP14825.PP_C_Theta_VL = 20 ' Annahme, da nicht in 18599-5:2018 vorgegeben
                WP14825.PP_F_Theta_VL = 20
                WP14825.PP_A_rel_Heizlast_Geb = 0.8846
                WP14825.PP_B_rel_Heizlast_Geb = 0.5385
                WP14825.PP_C_rel_Heizlast_Geb = 0.3462
                WP14825.PP_F_rel_Heizlast_Geb = 0.8846
                WP14825.PP_A_COP = 2.2
                WP14825.PP_B_COP = 3
                WP14825.PP_C_COP = 3.7
                WP14825.PP_F_COP = 2.2
                WP14825.PP_A_Heizleistung = 0
                WP14825.PP_B_Heizleistung = 0
                WP14825.PP_C_Heizleistung = 0
                WP14825.PP_F_Heizleistung = 0
                WP14825.PP_P_Rated_Heizleistung = 0

            ' Both air-to-air codes have empty branches. They return the record exactly as
            ' initialized, the same as an unknown code.
            Case 135 ' 31_Luft-Luft-Wärmepumpe, monoenergetisch

            Case 136 ' 32_Luft-Luft-Wärmepumpe


        End Select

        ' The record is returned as built. The caller gets only the fields the selected branch
        ' assigned, and every other field keeps the initial value.
        Return WP14825

    End Function

    ''' <summary>
    ''' Sums the hours of all rows whose column 0 temperature is at or below Wert_Grenze. The row
    ''' exactly equal to the limit counts half when Halber_Grenzwert is True. Example: rows -8 (10
    ''' h), -7 (6 h) and -6 (4 h), limit -7, flag True gives 10 + 3 = 13.
    ''' </summary>
    Public Function Function_WP14825_Anzahl_Stunden_bis_Grenzwert(ByVal Wert_Monat As Integer, ByVal Wert_Grenze As Single, ByVal Halber_Grenzwert As Boolean) As Single

        Dim Ergebnis_Rueck As Single = 0
        Dim Anzahl_Zeile As Integer
        Dim Anzahl_Stunden As Single = 0
        ' Without an initializer, a local Single starts at 0 on every call, so the sum never
        ' carries over between calls.
        Dim Ergebnis As Single

        ' Ermittelt im Block Anzahl aller Stunden mit einem maximalen Grenzwert 
        ' Wert_Monat - spezifiziert den Monat bzw. das Jahr wie folgt: 0 = Jahr, 1 bis 12 = Monat 1 = Jan. bis 12 = Dez.
        ' Wert_Grenze = Maximaler Grenzwert der Temperatur in Zeile A - Inklusive oder Exklusiv
        ' Halber_Grenzwert = Wird Grenzwert mit halber Stunde ein oder ausgeschlossen ?

        For Anzahl_Zeile = 1 To 51

            ' The hours are read first and then zeroed or halved by the checks below. Both checks
            ' test the same column 0 value, so at most one of them changes a row.
            Anzahl_Stunden = theta_Anzahl_WP14825(Anzahl_Zeile, Wert_Monat)

            ' Rows warmer than the limit contribute nothing. Rows below the limit contribute their
            ' full hours.
            If theta_Anzahl_WP14825(Anzahl_Zeile, 0) > Wert_Grenze Then Anzahl_Stunden = 0
            ' Halving needs exact Single equality between the row temperature and Wert_Grenze. A
            ' limit lying between two table temperatures halves no row and simply includes every
            ' row below it.
            If theta_Anzahl_WP14825(Anzahl_Zeile, 0) = Wert_Grenze Then If Halber_Grenzwert = True Then Anzahl_Stunden = Anzahl_Stunden / 2

            Ergebnis += Anzahl_Stunden

        Next Anzahl_Zeile

        Ergebnis_Rueck = Ergebnis

        Function_WP14825_Anzahl_Stunden_bis_Grenzwert = Ergebnis_Rueck

    End Function

    ''' <summary>
    ''' Returns the hours of the row whose column 0 temperature equals Wert_Grenze exactly, halved
    ''' when Halber_Grenzwert is True. Example: row -7 with 6 h and flag True gives 3. If no row
    ''' matches, the result is 0.
    ''' </summary>
    Public Function Function_WP14825_Anzahl_Stunden_nur_Grenzwert(ByVal Wert_Monat As Integer, ByVal Wert_Grenze As Single, ByVal Halber_Grenzwert As Boolean) As Single

        Dim Ergebnis_Rueck As Single = 0
        Dim Anzahl_Zeile As Integer
        Dim Anzahl_Stunden As Single = 0

        ' Ermittelt im Block Anzahl aller Stunden mit nur dem Grenzwert 
        ' Wert_Monat - spezifiziert den Monat bzw. das Jahr wie folgt: 0 = Jahr, 1 bis 12 = Monat 1 = Jan. bis 12 = Dez.
        ' Wert_Grenze = Grenzwert der Temperatur in Zeile A 
        ' Halber_Grenzwert = Wird Grenzwert mit halber Stunde einbezogen ?

        For Anzahl_Zeile = 1 To 51

            ' Only an exactly matching row is read, so a limit between table temperatures yields 0
            ' rather than an interpolated value.
            If theta_Anzahl_WP14825(Anzahl_Zeile, 0) = Wert_Grenze Then

                ' Anzahl_Stunden is overwritten rather than added to. If several rows carried the
                ' same temperature, only the last matching row would count.
                Anzahl_Stunden = theta_Anzahl_WP14825(Anzahl_Zeile, Wert_Monat)

                ' The inner test repeats the outer one, and the Else binds to the inner If on the
                ' flag. So False leaves the full hours and True halves them.
                If theta_Anzahl_WP14825(Anzahl_Zeile, 0) = Wert_Grenze Then If Halber_Grenzwert = True Then Anzahl_Stunden = Anzahl_Stunden / 2 Else Anzahl_Stunden = Anzahl_Stunden

            End If

        Next Anzahl_Zeile

        Ergebnis_Rueck = Anzahl_Stunden

        Function_WP14825_Anzahl_Stunden_nur_Grenzwert = Ergebnis_Rueck

    End Function

    ''' <summary>
    ''' Sums the hours of rows whose temperature lies in the closed range Wert_Grenze_1 to
    ''' Wert_Grenze_2. Each boundary row can be halved separately. Example: rows -10 (4 h), -9 (5
    ''' h), -8 (5 h) and -7 (6 h), limits -10 and -7, both flags True gives 2 + 5 + 5 + 3 = 15.
    ''' </summary>
    Public Function Function_WP14825_Anzahl_Stunden_von_Grenze1_bis_Grenze2(ByVal Wert_Monat As Integer, ByVal Wert_Grenze_1 As Single, ByVal Wert_Grenze_2 As Single, ByVal Halber_Wert_Grenze_1 As Boolean, ByVal Halber_Wert_Grenze_2 As Boolean) As Single

        Dim Ergebnis_Rueck As Single = 0
        Dim Anzahl_Zeile As Integer
        Dim Anzahl_Stunden As Single = 0
        Dim Ergebnis As Single = 0

        ' Ermittelt im Block Anzahl aller Stunden zwischen Grenze 1 und 2
        ' Wert_Monat - spezifiziert den Monat bzw. das Jahr wie folgt: 0 = Jahr, 1 bis 12 = Monat 1 = Jan. bis 12 = Dez.
        ' Wert_Grenze_1 = kleinster Wert der Temperatur in Zeile A - Inklusive oder Exklusiv
        ' Wert_Grenze_2 = größter Wert der Temperatur in Zeile A - Inklusive oder Exklusiv 
        ' Halber_Wert_Grenze_1 = Wird Grenze 1 mit halber Stunde einbezogen ?
        ' Halber_Wert_Grenze_2 = Wird Grenze 2 mit halber Stunde einbezogen ?

        For Anzahl_Zeile = 1 To 51

            Anzahl_Stunden = theta_Anzahl_WP14825(Anzahl_Zeile, Wert_Monat)

            ' Rows outside the range are set to 0 before the halving checks. Halving a zeroed row
            ' leaves it 0, so the order cannot bring an excluded row back. If Wert_Grenze_1
            ' exceeds Wert_Grenze_2, every row is excluded and the result is 0.
            If theta_Anzahl_WP14825(Anzahl_Zeile, 0) < Wert_Grenze_1 Or theta_Anzahl_WP14825(Anzahl_Zeile, 0) > Wert_Grenze_2 Then Anzahl_Stunden = 0

            ' As in the single-limit method, the Else belongs to the inner If, so a False flag
            ' keeps the full hours of the boundary row.
            If theta_Anzahl_WP14825(Anzahl_Zeile, 0) = Wert_Grenze_1 Then If Halber_Wert_Grenze_1 = True Then Anzahl_Stunden = Anzahl_Stunden / 2 Else Anzahl_Stunden = Anzahl_Stunden
            ' When both limits are equal and both flags are True, the one matching row is halved
            ' twice, giving a quarter: 6 h becomes 1.5 h.
            If theta_Anzahl_WP14825(Anzahl_Zeile, 0) = Wert_Grenze_2 Then If Halber_Wert_Grenze_2 = True Then Anzahl_Stunden = Anzahl_Stunden / 2 Else Anzahl_Stunden = Anzahl_Stunden

            Ergebnis += Anzahl_Stunden

        Next Anzahl_Zeile

        Ergebnis_Rueck = Ergebnis

        Function_WP14825_Anzahl_Stunden_von_Grenze1_bis_Grenze2 = Ergebnis_Rueck

    End Function

    ''' <summary>
    ''' Sums degree-hours as (Wert_theta_i_soll - row temperature) × hours for every row at or below
    ''' Wert_Grenze. The boundary row is halved when the flag is True. Example: setpoint 20 and row
    ''' -7 with 6 h gives 27 × 6 = 162, or 81 when halved.
    ''' </summary>
    Public Function Function_WP14825_Gradtagstunden_bis_Grenzwert(ByVal Wert_Monat As Integer, ByVal Wert_Grenze As Single, ByVal Wert_theta_i_soll As Single, ByVal Halber_Grenzwert As Boolean) As Single

        Dim Ergebnis_Rueck As Single = 0
        Dim Anzahl_Zeile As Integer
        Dim Gradtagstunden As Single = 0
        Dim Ergebnis As Single = 0

        ' Ermittelt im Block g die Gradtagstunden mit einem maximalen Grenzwert 
        ' Wert_Monat - spezifiziert den Monat bzw. das Jahr wie folgt: 0 = Jahr, 1 bis 12 = Monat 1 = Jan. bis 12 = Dez.
        ' Wert_Grenze = Maximaler Grenzwert der Temperatur in Zeile A - Inklusive oder Exklusiv
        ' Halber_Grenzwert = Wird Grenzwert mit halber Stunde ein oder ausgeschlossen

        For Anzahl_Zeile = 1 To 51

            ' The product is formed for every row before filtering. Nothing here requires the row
            ' temperature to be below the setpoint. If Wert_Grenze is above Wert_theta_i_soll,
            ' rows between the two add negative products to the sum.
            Gradtagstunden = (Wert_theta_i_soll - theta_Anzahl_WP14825(Anzahl_Zeile, 0)) * theta_Anzahl_WP14825(Anzahl_Zeile, Wert_Monat)

            ' Warmer rows are discarded after the product is computed, so the order of these lines
            ' does not affect the result.
            If theta_Anzahl_WP14825(Anzahl_Zeile, 0) > Wert_Grenze Then Gradtagstunden = 0
            ' The Else binds to the inner If, so a False flag keeps the full degree-hours of the
            ' boundary row.
            If theta_Anzahl_WP14825(Anzahl_Zeile, 0) = Wert_Grenze Then If Halber_Grenzwert = True Then Gradtagstunden = Gradtagstunden / 2 Else Gradtagstunden = Gradtagstunden

            Ergebnis += Gradtagstunden

        Next Anzahl_Zeile

        Ergebnis_Rueck = Ergebnis

        Function_WP14825_Gradtagstunden_bis_Grenzwert = Ergebnis_Rueck

    End Function

    ''' <summary>
    ''' Returns the degree-hours of the single row equal to Wert_Grenze, halved when the flag is
    ''' True. Unlike the summing variant, it yields 0 when that row is warmer than the setpoint.
    ''' Example: setpoint 20 and row -7 with 6 h, flag True gives 81.
    ''' </summary>
    Public Function Function_WP14825_Gradtagstunden_nur_Grenzwert(ByVal Wert_Monat As Integer, ByVal Wert_Grenze As Single, ByVal Wert_theta_i_soll As Single, ByVal Halber_Grenzwert As Boolean) As Single

        Dim Ergebnis_Rueck As Single = 0
        Dim Anzahl_Zeile As Integer
        Dim Gradtagstunden As Single = 0

        ' Ermittelt im Block g die Gradtagstunden nur beim Grenzwert 
        ' Wert_Monat - spezifiziert den Monat bzw. das Jahr wie folgt: 0 = Jahr, 1 bis 12 = Monat 1 = Jan. bis 12 = Dez.
        ' Wert_Grenze = Grenzwert der Temperatur in Zeile A
        ' Halber_Grenzwert = Wird Grenzwert mit halber Stunde ein oder ausgeschlossen

        For Anzahl_Zeile = 1 To 51

            ' Both conditions must hold. A limit above Wert_theta_i_soll, or one matching no row
            ' exactly, leaves Gradtagstunden at 0, so the result is never negative.
            If theta_Anzahl_WP14825(Anzahl_Zeile, 0) = Wert_Grenze And theta_Anzahl_WP14825(Anzahl_Zeile, 0) <= Wert_theta_i_soll Then

                ' As in the hours variant, a later matching row would overwrite an earlier one
                ' instead of adding to it.
                Gradtagstunden = (Wert_theta_i_soll - theta_Anzahl_WP14825(Anzahl_Zeile, 0)) * theta_Anzahl_WP14825(Anzahl_Zeile, Wert_Monat)

                If theta_Anzahl_WP14825(Anzahl_Zeile, 0) = Wert_Grenze Then If Halber_Grenzwert = True Then Gradtagstunden = Gradtagstunden / 2 Else Gradtagstunden = Gradtagstunden

            End If

        Next Anzahl_Zeile

        ' Returns the last computed value, or the initial 0 when no row passed the test.
        Ergebnis_Rueck = Gradtagstunden

        Function_WP14825_Gradtagstunden_nur_Grenzwert = Ergebnis_Rueck

    End Function

    ''' <summary>
    ''' Sums degree-hours over rows in the closed range Wert_Grenze_1 to Wert_Grenze_2, each
    ''' boundary halvable on its own. Example: setpoint 20, rows -8 (5 h) and -7 (6 h), limits -8
    ''' and -7 with both flags True gives 28 × 5 / 2 + 27 × 6 / 2 = 70 + 81 = 151.
    ''' </summary>
    Public Function Function_WP14825_Gradtagstunden_von_Grenzwert1_bis_Grenzwert2(ByVal Wert_Monat As Integer, ByVal Wert_Grenze_1 As Single, ByVal Wert_Grenze_2 As Single, ByVal Wert_theta_i_soll As Single, ByVal Halber_Grenzwert_1 As Boolean, ByVal Halber_Grenzwert_2 As Boolean) As Single

        Dim Ergebnis_Rueck As Single = 0
        Dim Anzahl_Zeile As Integer
        Dim Gradtagstunden As Single = 0
        Dim Ergebnis As Single = 0

        ' Ermittelt im Block g die Gradtagstunden mit einem minimalen und maximalen Grenzwert 
        ' Wert_Monat - spezifiziert den Monat bzw. das Jahr wie folgt: 0 = Jahr, 1 bis 12 = Monat 1 = Jan. bis 12 = Dez.
        ' Wert_Grenze_1 = Kleinster Grenzwert in Zeile A - Inklusive oder Exklusiv
        ' Wert_Grenze_2 = Maximaler Grenzwert in Zeile A - Inklusive oder Exklusiv 
        ' Halber_Grenzwert_1 = Wird kleinster Grenzwert mit halber Stunde ein oder ausgeschlossen ?
        ' Halber_Grenzwert_2 = Wird maximaler Grenzwert mit halber Stunde ein oder ausgeschlossen ?

        For Anzahl_Zeile = 1 To 51

            ' As in the single-limit variant, the product is not restricted to rows below the
            ' setpoint. A range reaching above Wert_theta_i_soll adds negative terms.
            Gradtagstunden = (Wert_theta_i_soll - theta_Anzahl_WP14825(Anzahl_Zeile, 0)) * theta_Anzahl_WP14825(Anzahl_Zeile, Wert_Monat)

            ' Here the halving runs only in the Else branch, so excluded rows are simply zeroed.
            ' The result matches the hours variant, which halves already zeroed rows.
            If theta_Anzahl_WP14825(Anzahl_Zeile, 0) < Wert_Grenze_1 Or theta_Anzahl_WP14825(Anzahl_Zeile, 0) > Wert_Grenze_2 Then
                Gradtagstunden = 0
            Else
                ' Both And operands are always evaluated. That is harmless here because both are
                ' plain comparisons with no side effects.
                If theta_Anzahl_WP14825(Anzahl_Zeile, 0) = Wert_Grenze_1 And Halber_Grenzwert_1 = True Then Gradtagstunden = Gradtagstunden / 2
                ' With equal limits and both flags True, the matching row is halved twice and
                ' contributes a quarter of its degree-hours, matching the hours variant.
                If theta_Anzahl_WP14825(Anzahl_Zeile, 0) = Wert_Grenze_2 And Halber_Grenzwert_2 = True Then Gradtagstunden = Gradtagstunden / 2
            End If

            ' Rows are added in table order from 1 to 51. The sum is a Single, so very large
            ' totals keep only about seven significant digits.
            Ergebnis += Gradtagstunden

        Next Anzahl_Zeile

        Ergebnis_Rueck = Ergebnis

        Function_WP14825_Gradtagstunden_von_Grenzwert1_bis_Grenzwert2 = Ergebnis_Rueck

    End Function

End Class
