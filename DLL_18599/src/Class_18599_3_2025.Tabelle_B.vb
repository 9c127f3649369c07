' Looks up one row of a fixed table of ten coefficients, chosen by the number passed in, and
' returns them together as a single VarTabelle_B_Teil3 value. The ten values form two parallel
' sets of five fields, one with the _14 suffix and one with the _22 suffix, and every case assigns
' all ten. No state of the partial class is read or written, so the result depends only on the
' argument, and repeated calls with the same number give the same row. Numbers 0 to 54 are
' covered. Any other value, including a fractional one, falls through the Select Case and leaves
' the return value at its type's default.
Option Explicit On
Imports DLL_Structure
Partial Public Class Class_18599_3_2025


    ''' <summary>
    ''' Nummer is a Single but is only compared for exact equality with whole-number case labels. An
    ''' Integer argument therefore widens without change, while 2.5, or a value such as 2.9999 left
    ''' by arithmetic, matches no row. The implicit return variable named after the function is
    ''' filled field by field and handed back when End Function is reached, without a Return
    ''' statement.
    ''' </summary>
    Function Tabelle_B(Nummer As Single) As Class_Structure.VarTabelle_B_Teil3
        ' There is no Case Else, so an unmatched number raises no error and returns the default of
        ' the return type. A caller that must tell an unknown number apart from a real row has to
        ' check the range before calling. A new case has to assign all ten fields, because any
        ' field it leaves out keeps its default value.
        Select Case Nummer
            ' Row 0 sets every field to zero, the same as rows 47 to 50.
            Case 0
                Tabelle_B.t_H_r_14 = 0.0 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.0 : Tabelle_B.t_WRG_r_14 = 0.0 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.0 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.0 : Tabelle_B.t_WRG_r_22 = 0.0 : Tabelle_B.t_VB_r_22 = 0.0
            ' Rows 1 to 4 reappear unchanged as rows 51 to 54, so an edit made here and not
            ' repeated there would make the twin rows differ.
            Case 1
                Tabelle_B.t_H_r_14 = 0.58 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.38 : Tabelle_B.t_WRG_r_14 = 0.0 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.83 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.15 : Tabelle_B.t_WRG_r_22 = 0.0 : Tabelle_B.t_VB_r_22 = 0.0
            ' Tabelle_B(2) returns t_H_r_14 = 0.25 and t_H_r_22 = 0.76, with the t_WRG pair at
            ' 0.63 and 0.89. Across rows 2 to 4 the t_WRG pair and t_C_r_22 stay fixed, while
            ' t_H_r_14 falls from 0.25 to 0.04 to 0.0.
            Case 2
                Tabelle_B.t_H_r_14 = 0.25 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.37 : Tabelle_B.t_WRG_r_14 = 0.63 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.76 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.13 : Tabelle_B.t_WRG_r_22 = 0.89 : Tabelle_B.t_VB_r_22 = 0.0
            Case 3
                Tabelle_B.t_H_r_14 = 0.04 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.37 : Tabelle_B.t_WRG_r_14 = 0.63 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.71 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.13 : Tabelle_B.t_WRG_r_22 = 0.89 : Tabelle_B.t_VB_r_22 = 0.0
            Case 4
                Tabelle_B.t_H_r_14 = 0.0 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.38 : Tabelle_B.t_WRG_r_14 = 0.63 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.59 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.13 : Tabelle_B.t_WRG_r_22 = 0.89 : Tabelle_B.t_VB_r_22 = 0.0
            ' Both t_WRG fields are zero in rows 1, 5, 12, 19, 26, 33, 40 and 51 as well as in the
            ' all-zero rows, and nonzero in both sets everywhere else. The two fields of that pair
            ' are therefore zero together or nonzero together.
            Case 5
                Tabelle_B.t_H_r_14 = 0.64 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.43 : Tabelle_B.t_WRG_r_14 = 0.0 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.86 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.25 : Tabelle_B.t_WRG_r_22 = 0.0 : Tabelle_B.t_VB_r_22 = 0.0
            ' From row 6 through row 18 both t_VB fields are 0.57. Rows 6 to 11 share t_H_r_14 =
            ' 0.57 and t_WRG_r_14 = 0.56. Rows 6 to 8 use t_WRG_r_22 = 0.65, and rows 9 to 11
            ' raise it to 0.79.
            Case 6
                Tabelle_B.t_H_r_14 = 0.57 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.42 : Tabelle_B.t_WRG_r_14 = 0.56 : Tabelle_B.t_VB_r_14 = 0.57 : Tabelle_B.t_H_r_22 = 0.87 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.24 : Tabelle_B.t_WRG_r_22 = 0.65 : Tabelle_B.t_VB_r_22 = 0.57
            Case 7
                Tabelle_B.t_H_r_14 = 0.57 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.42 : Tabelle_B.t_WRG_r_14 = 0.56 : Tabelle_B.t_VB_r_14 = 0.57 : Tabelle_B.t_H_r_22 = 0.84 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.22 : Tabelle_B.t_WRG_r_22 = 0.65 : Tabelle_B.t_VB_r_22 = 0.57
            Case 8
                Tabelle_B.t_H_r_14 = 0.57 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.43 : Tabelle_B.t_WRG_r_14 = 0.56 : Tabelle_B.t_VB_r_14 = 0.57 : Tabelle_B.t_H_r_22 = 0.75 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.24 : Tabelle_B.t_WRG_r_22 = 0.65 : Tabelle_B.t_VB_r_22 = 0.57
            Case 9
                Tabelle_B.t_H_r_14 = 0.57 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.43 : Tabelle_B.t_WRG_r_14 = 0.56 : Tabelle_B.t_VB_r_14 = 0.57 : Tabelle_B.t_H_r_22 = 0.81 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.25 : Tabelle_B.t_WRG_r_22 = 0.79 : Tabelle_B.t_VB_r_22 = 0.57
            Case 10
                Tabelle_B.t_H_r_14 = 0.57 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.43 : Tabelle_B.t_WRG_r_14 = 0.56 : Tabelle_B.t_VB_r_14 = 0.57 : Tabelle_B.t_H_r_22 = 0.76 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.24 : Tabelle_B.t_WRG_r_22 = 0.79 : Tabelle_B.t_VB_r_22 = 0.57
            Case 11
                Tabelle_B.t_H_r_14 = 0.57 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.43 : Tabelle_B.t_WRG_r_14 = 0.56 : Tabelle_B.t_VB_r_14 = 0.57 : Tabelle_B.t_H_r_22 = 0.67 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.25 : Tabelle_B.t_WRG_r_22 = 0.79 : Tabelle_B.t_VB_r_22 = 0.57
            ' Row 12 combines t_VB of 0.57 with zero t_WRG. The next rows form two groups of
            ' three: rows 13 to 15 use t_WRG 0.64 and 0.87, and rows 16 to 18 use 0.66 and 0.89.
            ' In each group t_H_r_14 falls from row to row: 0.42, 0.34, 0.21, and then 0.38, 0.17,
            ' 0.01.
            Case 12
                Tabelle_B.t_H_r_14 = 0.59 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.36 : Tabelle_B.t_WRG_r_14 = 0.0 : Tabelle_B.t_VB_r_14 = 0.57 : Tabelle_B.t_H_r_22 = 0.86 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.15 : Tabelle_B.t_WRG_r_22 = 0.0 : Tabelle_B.t_VB_r_22 = 0.57
            Case 13
                Tabelle_B.t_H_r_14 = 0.42 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.36 : Tabelle_B.t_WRG_r_14 = 0.64 : Tabelle_B.t_VB_r_14 = 0.57 : Tabelle_B.t_H_r_22 = 0.8 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.14 : Tabelle_B.t_WRG_r_22 = 0.87 : Tabelle_B.t_VB_r_22 = 0.57
            Case 14
                Tabelle_B.t_H_r_14 = 0.34 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.36 : Tabelle_B.t_WRG_r_14 = 0.64 : Tabelle_B.t_VB_r_14 = 0.57 : Tabelle_B.t_H_r_22 = 0.74 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.14 : Tabelle_B.t_WRG_r_22 = 0.87 : Tabelle_B.t_VB_r_22 = 0.57
            Case 15
                Tabelle_B.t_H_r_14 = 0.21 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.36 : Tabelle_B.t_WRG_r_14 = 0.64 : Tabelle_B.t_VB_r_14 = 0.57 : Tabelle_B.t_H_r_22 = 0.64 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.14 : Tabelle_B.t_WRG_r_22 = 0.87 : Tabelle_B.t_VB_r_22 = 0.57
            Case 16
                Tabelle_B.t_H_r_14 = 0.38 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.36 : Tabelle_B.t_WRG_r_14 = 0.66 : Tabelle_B.t_VB_r_14 = 0.57 : Tabelle_B.t_H_r_22 = 0.8 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.14 : Tabelle_B.t_WRG_r_22 = 0.89 : Tabelle_B.t_VB_r_22 = 0.57
            Case 17
                Tabelle_B.t_H_r_14 = 0.17 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.36 : Tabelle_B.t_WRG_r_14 = 0.66 : Tabelle_B.t_VB_r_14 = 0.57 : Tabelle_B.t_H_r_22 = 0.74 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.14 : Tabelle_B.t_WRG_r_22 = 0.89 : Tabelle_B.t_VB_r_22 = 0.57
            Case 18
                Tabelle_B.t_H_r_14 = 0.01 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.36 : Tabelle_B.t_WRG_r_14 = 0.66 : Tabelle_B.t_VB_r_14 = 0.57 : Tabelle_B.t_H_r_22 = 0.64 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.14 : Tabelle_B.t_WRG_r_22 = 0.89 : Tabelle_B.t_VB_r_22 = 0.57
            ' Rows 19 to 25 carry nonzero t_St fields, 0.56 in both sets, and both t_VB fields
            ' stay zero. Across the whole table t_St is nonzero only in rows 19 to 25 and 40 to
            ' 46, and t_VB only in rows 6 to 18 and 26 to 39, so no row has both nonzero.
            Case 19
                Tabelle_B.t_H_r_14 = 0.57 : Tabelle_B.t_St_r_14 = 0.56 : Tabelle_B.t_C_r_14 = 0.38 : Tabelle_B.t_WRG_r_14 = 0.0 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.86 : Tabelle_B.t_St_r_22 = 0.56 : Tabelle_B.t_C_r_22 = 0.16 : Tabelle_B.t_WRG_r_22 = 0.0 : Tabelle_B.t_VB_r_22 = 0.0
            ' Rows 20 to 22 and rows 23 to 25 share t_WRG 0.62 and 0.86. They differ mainly in the
            ' t_H pair, for example 0.26 and 0.79 in row 20 against 0.04 and 0.62 in row 22.
            Case 20
                Tabelle_B.t_H_r_14 = 0.26 : Tabelle_B.t_St_r_14 = 0.56 : Tabelle_B.t_C_r_14 = 0.38 : Tabelle_B.t_WRG_r_14 = 0.62 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.79 : Tabelle_B.t_St_r_22 = 0.56 : Tabelle_B.t_C_r_22 = 0.14 : Tabelle_B.t_WRG_r_22 = 0.86 : Tabelle_B.t_VB_r_22 = 0.0
            Case 21
                Tabelle_B.t_H_r_14 = 0.06 : Tabelle_B.t_St_r_14 = 0.56 : Tabelle_B.t_C_r_14 = 0.38 : Tabelle_B.t_WRG_r_14 = 0.62 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.74 : Tabelle_B.t_St_r_22 = 0.56 : Tabelle_B.t_C_r_22 = 0.14 : Tabelle_B.t_WRG_r_22 = 0.86 : Tabelle_B.t_VB_r_22 = 0.0
            Case 22
                Tabelle_B.t_H_r_14 = 0.04 : Tabelle_B.t_St_r_14 = 0.56 : Tabelle_B.t_C_r_14 = 0.38 : Tabelle_B.t_WRG_r_14 = 0.62 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.62 : Tabelle_B.t_St_r_22 = 0.56 : Tabelle_B.t_C_r_22 = 0.15 : Tabelle_B.t_WRG_r_22 = 0.86 : Tabelle_B.t_VB_r_22 = 0.0
            Case 23
                Tabelle_B.t_H_r_14 = 0.27 : Tabelle_B.t_St_r_14 = 0.56 : Tabelle_B.t_C_r_14 = 0.38 : Tabelle_B.t_WRG_r_14 = 0.62 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.79 : Tabelle_B.t_St_r_22 = 0.56 : Tabelle_B.t_C_r_22 = 0.15 : Tabelle_B.t_WRG_r_22 = 0.86 : Tabelle_B.t_VB_r_22 = 0.0
            Case 24
                Tabelle_B.t_H_r_14 = 0.07 : Tabelle_B.t_St_r_14 = 0.56 : Tabelle_B.t_C_r_14 = 0.38 : Tabelle_B.t_WRG_r_14 = 0.62 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.74 : Tabelle_B.t_St_r_22 = 0.56 : Tabelle_B.t_C_r_22 = 0.15 : Tabelle_B.t_WRG_r_22 = 0.86 : Tabelle_B.t_VB_r_22 = 0.0
            Case 25
                Tabelle_B.t_H_r_14 = 0.03 : Tabelle_B.t_St_r_14 = 0.56 : Tabelle_B.t_C_r_14 = 0.38 : Tabelle_B.t_WRG_r_14 = 0.62 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.62 : Tabelle_B.t_St_r_22 = 0.56 : Tabelle_B.t_C_r_22 = 0.15 : Tabelle_B.t_WRG_r_22 = 0.86 : Tabelle_B.t_VB_r_22 = 0.0
            ' Rows 26 to 39 carry t_VB of 0.75 in both sets. Row 26 is the first row where a field
            ' reaches 1.0, here t_H_r_22. No row exceeds 1.0 and none is negative, so every
            ' returned field lies between 0 and 1. In every row t_H_r_22 is at least t_H_r_14.
            Case 26
                Tabelle_B.t_H_r_14 = 0.75 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.34 : Tabelle_B.t_WRG_r_14 = 0.0 : Tabelle_B.t_VB_r_14 = 0.75 : Tabelle_B.t_H_r_22 = 1.0 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.34 : Tabelle_B.t_WRG_r_22 = 0.0 : Tabelle_B.t_VB_r_22 = 0.75
            ' Rows 27 to 29 are identical. These rows and rows 30 to 32 are the only ones with
            ' both t_H fields at 1.0. In rows 27 to 31 each _14 field equals its _22 partner,
            ' which holds in no other nonzero row.
            Case 27
                Tabelle_B.t_H_r_14 = 1.0 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.34 : Tabelle_B.t_WRG_r_14 = 0.66 : Tabelle_B.t_VB_r_14 = 0.75 : Tabelle_B.t_H_r_22 = 1.0 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.34 : Tabelle_B.t_WRG_r_22 = 0.66 : Tabelle_B.t_VB_r_22 = 0.75
            Case 28
                Tabelle_B.t_H_r_14 = 1.0 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.34 : Tabelle_B.t_WRG_r_14 = 0.66 : Tabelle_B.t_VB_r_14 = 0.75 : Tabelle_B.t_H_r_22 = 1.0 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.34 : Tabelle_B.t_WRG_r_22 = 0.66 : Tabelle_B.t_VB_r_22 = 0.75
            Case 29
                Tabelle_B.t_H_r_14 = 1.0 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.34 : Tabelle_B.t_WRG_r_14 = 0.66 : Tabelle_B.t_VB_r_14 = 0.75 : Tabelle_B.t_H_r_22 = 1.0 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.34 : Tabelle_B.t_WRG_r_22 = 0.66 : Tabelle_B.t_VB_r_22 = 0.75
            ' Rows 30 and 31 are identical. Compared with rows 27 to 29, they raise both t_C
            ' fields from 0.34 to 0.35 and both t_WRG fields from 0.66 to 0.78.
            Case 30
                Tabelle_B.t_H_r_14 = 1.0 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.35 : Tabelle_B.t_WRG_r_14 = 0.78 : Tabelle_B.t_VB_r_14 = 0.75 : Tabelle_B.t_H_r_22 = 1.0 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.35 : Tabelle_B.t_WRG_r_22 = 0.78 : Tabelle_B.t_VB_r_22 = 0.75
            Case 31
                Tabelle_B.t_H_r_14 = 1.0 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.35 : Tabelle_B.t_WRG_r_14 = 0.78 : Tabelle_B.t_VB_r_14 = 0.75 : Tabelle_B.t_H_r_22 = 1.0 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.35 : Tabelle_B.t_WRG_r_22 = 0.78 : Tabelle_B.t_VB_r_22 = 0.75
            ' Row 32 matches rows 30 and 31 except for t_C_r_22, which drops back to 0.34 while
            ' t_C_r_14 stays at 0.35.
            Case 32
                Tabelle_B.t_H_r_14 = 1.0 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.35 : Tabelle_B.t_WRG_r_14 = 0.78 : Tabelle_B.t_VB_r_14 = 0.75 : Tabelle_B.t_H_r_22 = 1.0 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.34 : Tabelle_B.t_WRG_r_22 = 0.78 : Tabelle_B.t_VB_r_22 = 0.75
            ' Row 33 keeps t_VB at 0.75 but zeroes both t_WRG fields. Rows 34 to 36 then use t_WRG
            ' 0.69 and 0.75, and rows 37 to 39 use 0.81 and 0.87. Within each group t_H_r_14
            ' decreases: 0.81, 0.76, 0.69, and then 0.73, 0.57, 0.27.
            Case 33
                Tabelle_B.t_H_r_14 = 0.64 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.31 : Tabelle_B.t_WRG_r_14 = 0.0 : Tabelle_B.t_VB_r_14 = 0.75 : Tabelle_B.t_H_r_22 = 0.98 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.26 : Tabelle_B.t_WRG_r_22 = 0.0 : Tabelle_B.t_VB_r_22 = 0.75
            Case 34
                Tabelle_B.t_H_r_14 = 0.81 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.32 : Tabelle_B.t_WRG_r_14 = 0.69 : Tabelle_B.t_VB_r_14 = 0.75 : Tabelle_B.t_H_r_22 = 0.97 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.26 : Tabelle_B.t_WRG_r_22 = 0.75 : Tabelle_B.t_VB_r_22 = 0.75
            Case 35
                Tabelle_B.t_H_r_14 = 0.76 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.32 : Tabelle_B.t_WRG_r_14 = 0.69 : Tabelle_B.t_VB_r_14 = 0.75 : Tabelle_B.t_H_r_22 = 0.96 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.26 : Tabelle_B.t_WRG_r_22 = 0.75 : Tabelle_B.t_VB_r_22 = 0.75
            Case 36
                Tabelle_B.t_H_r_14 = 0.69 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.32 : Tabelle_B.t_WRG_r_14 = 0.69 : Tabelle_B.t_VB_r_14 = 0.75 : Tabelle_B.t_H_r_22 = 0.95 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.27 : Tabelle_B.t_WRG_r_22 = 0.75 : Tabelle_B.t_VB_r_22 = 0.75
            Case 37
                Tabelle_B.t_H_r_14 = 0.73 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.32 : Tabelle_B.t_WRG_r_14 = 0.81 : Tabelle_B.t_VB_r_14 = 0.75 : Tabelle_B.t_H_r_22 = 0.96 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.27 : Tabelle_B.t_WRG_r_22 = 0.87 : Tabelle_B.t_VB_r_22 = 0.75
            Case 38
                Tabelle_B.t_H_r_14 = 0.57 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.32 : Tabelle_B.t_WRG_r_14 = 0.81 : Tabelle_B.t_VB_r_14 = 0.75 : Tabelle_B.t_H_r_22 = 0.95 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.27 : Tabelle_B.t_WRG_r_22 = 0.87 : Tabelle_B.t_VB_r_22 = 0.75
            Case 39
                Tabelle_B.t_H_r_14 = 0.27 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.32 : Tabelle_B.t_WRG_r_14 = 0.81 : Tabelle_B.t_VB_r_14 = 0.75 : Tabelle_B.t_H_r_22 = 0.9 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.27 : Tabelle_B.t_WRG_r_22 = 0.87 : Tabelle_B.t_VB_r_22 = 0.75
            ' Rows 40 to 46 repeat the t_St pattern with 0.74 in both sets and zero t_VB. Rows 41
            ' to 43 use t_WRG 0.61 and 0.73, and rows 44 to 46 use 0.68 and 0.80.
            Case 40
                Tabelle_B.t_H_r_14 = 0.81 : Tabelle_B.t_St_r_14 = 0.74 : Tabelle_B.t_C_r_14 = 0.39 : Tabelle_B.t_WRG_r_14 = 0.0 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.95 : Tabelle_B.t_St_r_22 = 0.74 : Tabelle_B.t_C_r_22 = 0.28 : Tabelle_B.t_WRG_r_22 = 0.0 : Tabelle_B.t_VB_r_22 = 0.0
            Case 41
                Tabelle_B.t_H_r_14 = 0.44 : Tabelle_B.t_St_r_14 = 0.74 : Tabelle_B.t_C_r_14 = 0.39 : Tabelle_B.t_WRG_r_14 = 0.61 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.92 : Tabelle_B.t_St_r_22 = 0.74 : Tabelle_B.t_C_r_22 = 0.28 : Tabelle_B.t_WRG_r_22 = 0.73 : Tabelle_B.t_VB_r_22 = 0.0
            Case 42
                Tabelle_B.t_H_r_14 = 0.27 : Tabelle_B.t_St_r_14 = 0.74 : Tabelle_B.t_C_r_14 = 0.39 : Tabelle_B.t_WRG_r_14 = 0.61 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.89 : Tabelle_B.t_St_r_22 = 0.74 : Tabelle_B.t_C_r_22 = 0.28 : Tabelle_B.t_WRG_r_22 = 0.73 : Tabelle_B.t_VB_r_22 = 0.0
            Case 43
                Tabelle_B.t_H_r_14 = 0.25 : Tabelle_B.t_St_r_14 = 0.74 : Tabelle_B.t_C_r_14 = 0.39 : Tabelle_B.t_WRG_r_14 = 0.61 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.78 : Tabelle_B.t_St_r_22 = 0.74 : Tabelle_B.t_C_r_22 = 0.28 : Tabelle_B.t_WRG_r_22 = 0.73 : Tabelle_B.t_VB_r_22 = 0.0
            Case 44
                Tabelle_B.t_H_r_14 = 0.47 : Tabelle_B.t_St_r_14 = 0.74 : Tabelle_B.t_C_r_14 = 0.4 : Tabelle_B.t_WRG_r_14 = 0.68 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.92 : Tabelle_B.t_St_r_22 = 0.74 : Tabelle_B.t_C_r_22 = 0.28 : Tabelle_B.t_WRG_r_22 = 0.8 : Tabelle_B.t_VB_r_22 = 0.0
            Case 45
                Tabelle_B.t_H_r_14 = 0.28 : Tabelle_B.t_St_r_14 = 0.74 : Tabelle_B.t_C_r_14 = 0.4 : Tabelle_B.t_WRG_r_14 = 0.68 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.9 : Tabelle_B.t_St_r_22 = 0.74 : Tabelle_B.t_C_r_22 = 0.28 : Tabelle_B.t_WRG_r_22 = 0.8 : Tabelle_B.t_VB_r_22 = 0.0
            ' Row 46 is the only row of the 40 to 46 block whose t_C_r_22 departs from 0.28, at
            ' 0.37.
            Case 46
                Tabelle_B.t_H_r_14 = 0.25 : Tabelle_B.t_St_r_14 = 0.74 : Tabelle_B.t_C_r_14 = 0.4 : Tabelle_B.t_WRG_r_14 = 0.68 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.81 : Tabelle_B.t_St_r_22 = 0.74 : Tabelle_B.t_C_r_22 = 0.37 : Tabelle_B.t_WRG_r_22 = 0.8 : Tabelle_B.t_VB_r_22 = 0.0
            ' Numbers 47 to 50 share one Case line through its comma list and return all zeros
            ' like row 0. Select Case stops at the first Case line that matches, so a number
            ' listed on two Case lines would only ever reach the earlier one.
            Case 47, 48, 49, 50
                Tabelle_B.t_H_r_14 = 0.0 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.0 : Tabelle_B.t_WRG_r_14 = 0.0 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.0 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.0 : Tabelle_B.t_WRG_r_22 = 0.0 : Tabelle_B.t_VB_r_22 = 0.0
            ' Rows 51 to 54 copy rows 1 to 4 field for field. For example, Tabelle_B(53) and
            ' Tabelle_B(3) both return t_H_r_14 = 0.04, t_H_r_22 = 0.71 and the t_WRG pair 0.63
            ' and 0.89.
            Case 51
                Tabelle_B.t_H_r_14 = 0.58 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.38 : Tabelle_B.t_WRG_r_14 = 0.0 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.83 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.15 : Tabelle_B.t_WRG_r_22 = 0.0 : Tabelle_B.t_VB_r_22 = 0.0
            Case 52
                Tabelle_B.t_H_r_14 = 0.25 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.37 : Tabelle_B.t_WRG_r_14 = 0.63 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.76 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.13 : Tabelle_B.t_WRG_r_22 = 0.89 : Tabelle_B.t_VB_r_22 = 0.0
            Case 53
                Tabelle_B.t_H_r_14 = 0.04 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.37 : Tabelle_B.t_WRG_r_14 = 0.63 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.71 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.13 : Tabelle_B.t_WRG_r_22 = 0.89 : Tabelle_B.t_VB_r_22 = 0.0
            ' Row 54, like its twin row 4, is one of only two non-zero rows where t_H_r_14 is
            ' exactly 0.0 while t_H_r_22 stays positive, at 0.59.
            Case 54
                Tabelle_B.t_H_r_14 = 0.0 : Tabelle_B.t_St_r_14 = 0.0 : Tabelle_B.t_C_r_14 = 0.38 : Tabelle_B.t_WRG_r_14 = 0.63 : Tabelle_B.t_VB_r_14 = 0.0 : Tabelle_B.t_H_r_22 = 0.59 : Tabelle_B.t_St_r_22 = 0.0 : Tabelle_B.t_C_r_22 = 0.13 : Tabelle_B.t_WRG_r_22 = 0.89 : Tabelle_B.t_VB_r_22 = 0.0
        End Select
    End Function

End Class
