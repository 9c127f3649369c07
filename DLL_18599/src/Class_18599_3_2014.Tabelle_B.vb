' Maps a row number to ten fixed coefficients taken from a hard-coded table and returns them
' together in one VarTabelle_B_Teil3 value. The method holds no state and calls nothing else: a
' Select Case on the number picks one block of assignments, that block fills all ten fields of the
' local TB, and TB is returned. The fields form five pairs (H, St, C, WRG and VB), each with an
' _r_14 and an _r_22 member, and every row sets all ten. Row 0 and rows 47 to 50 give all zeros,
' and rows 51 to 54 repeat rows 1 to 4 exactly. A number outside 0 to 54, or one with a fractional
' part, matches no row.
Imports System.Math
Partial Public Class Class_18599_3_2014
    ''' <summary>
    ''' Nummer is a Single, but every Case is a whole number, so a row is found only when Nummer
    ''' equals that number exactly: 7 and 7.0 select row 7, while 7.5, -1 and 55 select none. Every
    ''' value the table assigns lies between 0 and 1. In each row t_H_r_22 is at least t_H_r_14,
    ''' t_WRG_r_22 is at least t_WRG_r_14 and t_C_r_14 is at least t_C_r_22, and the St and VB pairs
    ''' hold the same value under both suffixes.
    ''' </summary>
    Function Tabelle_B(ByVal Nummer As Single) As DLL_Structure.Class_Structure.VarTabelle_B_Teil3
        ' TB is declared without New and filled one field at a time below; when Nummer matches no
        ' Case, none of the assignments run and TB is returned exactly as declared.
        Dim TB As DLL_Structure.Class_Structure.VarTabelle_B_Teil3
        ' Rows come in runs that open with a row whose WRG pair is 0 (rows 1, 5, 12, 19, 26, 33,
        ' 40 and 51), followed by rows with a nonzero WRG pair. The St pair is nonzero only in
        ' rows 19 to 25 (0.56) and 40 to 46 (0.74), and the VB pair only in rows 6 to 18 (0.57)
        ' and 26 to 39 (0.75).
        Select Case Nummer
            ' Row 0 sets every field to 0, the same result that rows 47 to 50 give.
            Case 0
                TB.t_H_r_14 = 0
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0
                TB.t_WRG_r_14 = 0
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0
                TB.t_WRG_r_22 = 0
                TB.t_VB_r_22 = 0
            ' Rows 1 to 4 keep t_C_r_14 at 0.37 or 0.38, and their t_H pair falls as the row
            ' number rises: t_H_r_14 runs 0.58, 0.25, 0.04, 0 and t_H_r_22 runs 0.83, 0.76, 0.71,
            ' 0.59. Row 1 has a zero WRG pair, and rows 2 to 4 use 0.63 and 0.89.
            Case 1
                TB.t_H_r_14 = 0.58
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.38
                TB.t_WRG_r_14 = 0
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.83
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.15
                TB.t_WRG_r_22 = 0
                TB.t_VB_r_22 = 0
            Case 2
                TB.t_H_r_14 = 0.25
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.37
                TB.t_WRG_r_14 = 0.63
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.76
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.13
                TB.t_WRG_r_22 = 0.89
                TB.t_VB_r_22 = 0
            Case 3
                TB.t_H_r_14 = 0.04
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.37
                TB.t_WRG_r_14 = 0.63
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.71
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.13
                TB.t_WRG_r_22 = 0.89
                TB.t_VB_r_22 = 0
            Case 4
                TB.t_H_r_14 = 0
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.38
                TB.t_WRG_r_14 = 0.63
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.59
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.13
                TB.t_WRG_r_22 = 0.89
                TB.t_VB_r_22 = 0
            ' Row 5 has zero WRG and VB pairs like row 1, but larger t_C values: 0.43 and 0.25
            ' against 0.38 and 0.15.
            Case 5
                TB.t_H_r_14 = 0.64
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.43
                TB.t_WRG_r_14 = 0
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.86
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.25
                TB.t_WRG_r_22 = 0
                TB.t_VB_r_22 = 0
            ' Rows 6 to 11 share the same _r_14 values except t_C_r_14, which is 0.42 in rows 6
            ' and 7 and 0.43 in rows 8 to 11. They differ mainly in the _r_22 members: t_H_r_22
            ' runs 0.87, 0.84, 0.75, 0.81, 0.76, 0.67, and t_WRG_r_22 steps from 0.65 in rows 6 to
            ' 8 to 0.79 in rows 9 to 11.
            Case 6
                TB.t_H_r_14 = 0.57
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.42
                TB.t_WRG_r_14 = 0.56
                TB.t_VB_r_14 = 0.57
                TB.t_H_r_22 = 0.87
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.24
                TB.t_WRG_r_22 = 0.65
                TB.t_VB_r_22 = 0.57
            Case 7
                TB.t_H_r_14 = 0.57
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.42
                TB.t_WRG_r_14 = 0.56
                TB.t_VB_r_14 = 0.57
                TB.t_H_r_22 = 0.84
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.22
                TB.t_WRG_r_22 = 0.65
                TB.t_VB_r_22 = 0.57
            ' Row 8 has the lowest t_H_r_22 of rows 6 to 8 (0.75), and it raises t_C_r_14 to 0.43,
            ' the value that holds through row 11.
            Case 8
                TB.t_H_r_14 = 0.57
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.43
                TB.t_WRG_r_14 = 0.56
                TB.t_VB_r_14 = 0.57
                TB.t_H_r_22 = 0.75
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.24
                TB.t_WRG_r_22 = 0.65
                TB.t_VB_r_22 = 0.57
            Case 9
                TB.t_H_r_14 = 0.57
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.43
                TB.t_WRG_r_14 = 0.56
                TB.t_VB_r_14 = 0.57
                TB.t_H_r_22 = 0.81
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.25
                TB.t_WRG_r_22 = 0.79
                TB.t_VB_r_22 = 0.57
            Case 10
                TB.t_H_r_14 = 0.57
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.43
                TB.t_WRG_r_14 = 0.56
                TB.t_VB_r_14 = 0.57
                TB.t_H_r_22 = 0.76
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.24
                TB.t_WRG_r_22 = 0.79
                TB.t_VB_r_22 = 0.57
            Case 11
                TB.t_H_r_14 = 0.57
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.43
                TB.t_WRG_r_14 = 0.56
                TB.t_VB_r_14 = 0.57
                TB.t_H_r_22 = 0.67
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.25
                TB.t_WRG_r_22 = 0.79
                TB.t_VB_r_22 = 0.57
            ' Rows 12 to 18 carry the VB pair at 0.57 with t_C_r_14 fixed at 0.36, and t_C_r_22 is
            ' 0.15 in row 12 and 0.14 from row 13 on. Row 12 has no WRG, rows 13 to 15 use 0.64
            ' and 0.87, and rows 16 to 18 use 0.66 and 0.89.
            Case 12
                TB.t_H_r_14 = 0.59
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.36
                TB.t_WRG_r_14 = 0
                TB.t_VB_r_14 = 0.57
                TB.t_H_r_22 = 0.86
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.15
                TB.t_WRG_r_22 = 0
                TB.t_VB_r_22 = 0.57
            ' Within rows 13 to 15, and again within rows 16 to 18, every pair except H stays the
            ' same. t_H_r_14 falls 0.42, 0.34, 0.21 and then 0.38, 0.17, 0.01, while t_H_r_22 runs
            ' 0.8, 0.74, 0.64 in both groups, so the H pair alone separates neighbouring rows
            ' there.
            Case 13
                TB.t_H_r_14 = 0.42
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.36
                TB.t_WRG_r_14 = 0.64
                TB.t_VB_r_14 = 0.57
                TB.t_H_r_22 = 0.8
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.14
                TB.t_WRG_r_22 = 0.87
                TB.t_VB_r_22 = 0.57
            Case 14
                TB.t_H_r_14 = 0.34
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.36
                TB.t_WRG_r_14 = 0.64
                TB.t_VB_r_14 = 0.57
                TB.t_H_r_22 = 0.74
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.14
                TB.t_WRG_r_22 = 0.87
                TB.t_VB_r_22 = 0.57
            Case 15
                TB.t_H_r_14 = 0.21
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.36
                TB.t_WRG_r_14 = 0.64
                TB.t_VB_r_14 = 0.57
                TB.t_H_r_22 = 0.64
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.14
                TB.t_WRG_r_22 = 0.87
                TB.t_VB_r_22 = 0.57
            Case 16
                TB.t_H_r_14 = 0.38
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.36
                TB.t_WRG_r_14 = 0.66
                TB.t_VB_r_14 = 0.57
                TB.t_H_r_22 = 0.8
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.14
                TB.t_WRG_r_22 = 0.89
                TB.t_VB_r_22 = 0.57
            Case 17
                TB.t_H_r_14 = 0.17
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.36
                TB.t_WRG_r_14 = 0.66
                TB.t_VB_r_14 = 0.57
                TB.t_H_r_22 = 0.74
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.14
                TB.t_WRG_r_22 = 0.89
                TB.t_VB_r_22 = 0.57
            Case 18
                TB.t_H_r_14 = 0.01
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.36
                TB.t_WRG_r_14 = 0.66
                TB.t_VB_r_14 = 0.57
                TB.t_H_r_22 = 0.64
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.14
                TB.t_WRG_r_22 = 0.89
                TB.t_VB_r_22 = 0.57
            ' Rows 19 to 25 are the first run with a nonzero St pair, 0.56 under both suffixes,
            ' together with a zero VB pair; t_C_r_14 is 0.38 throughout.
            Case 19
                TB.t_H_r_14 = 0.57
                TB.t_St_r_14 = 0.56
                TB.t_C_r_14 = 0.38
                TB.t_WRG_r_14 = 0
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.86
                TB.t_St_r_22 = 0.56
                TB.t_C_r_22 = 0.16
                TB.t_WRG_r_22 = 0
                TB.t_VB_r_22 = 0
            ' Rows 20 to 22 and rows 23 to 25 share WRG values of 0.62 and 0.86 and repeat a
            ' similar falling H pattern. t_H_r_14 is 0.26, 0.06, 0.04 and then 0.27, 0.07, 0.03,
            ' and t_H_r_22 is 0.79, 0.74, 0.62 in both groups.
            Case 20
                TB.t_H_r_14 = 0.26
                TB.t_St_r_14 = 0.56
                TB.t_C_r_14 = 0.38
                TB.t_WRG_r_14 = 0.62
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.79
                TB.t_St_r_22 = 0.56
                TB.t_C_r_22 = 0.14
                TB.t_WRG_r_22 = 0.86
                TB.t_VB_r_22 = 0
            Case 21
                TB.t_H_r_14 = 0.06
                TB.t_St_r_14 = 0.56
                TB.t_C_r_14 = 0.38
                TB.t_WRG_r_14 = 0.62
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.74
                TB.t_St_r_22 = 0.56
                TB.t_C_r_22 = 0.14
                TB.t_WRG_r_22 = 0.86
                TB.t_VB_r_22 = 0
            Case 22
                TB.t_H_r_14 = 0.04
                TB.t_St_r_14 = 0.56
                TB.t_C_r_14 = 0.38
                TB.t_WRG_r_14 = 0.62
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.62
                TB.t_St_r_22 = 0.56
                TB.t_C_r_22 = 0.15
                TB.t_WRG_r_22 = 0.86
                TB.t_VB_r_22 = 0
            Case 23
                TB.t_H_r_14 = 0.27
                TB.t_St_r_14 = 0.56
                TB.t_C_r_14 = 0.38
                TB.t_WRG_r_14 = 0.62
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.79
                TB.t_St_r_22 = 0.56
                TB.t_C_r_22 = 0.15
                TB.t_WRG_r_22 = 0.86
                TB.t_VB_r_22 = 0
            Case 24
                TB.t_H_r_14 = 0.07
                TB.t_St_r_14 = 0.56
                TB.t_C_r_14 = 0.38
                TB.t_WRG_r_14 = 0.62
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.74
                TB.t_St_r_22 = 0.56
                TB.t_C_r_22 = 0.15
                TB.t_WRG_r_22 = 0.86
                TB.t_VB_r_22 = 0
            Case 25
                TB.t_H_r_14 = 0.03
                TB.t_St_r_14 = 0.56
                TB.t_C_r_14 = 0.38
                TB.t_WRG_r_14 = 0.62
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.62
                TB.t_St_r_22 = 0.56
                TB.t_C_r_22 = 0.15
                TB.t_WRG_r_22 = 0.86
                TB.t_VB_r_22 = 0
            ' Rows 26 to 32 hold the highest H values in the table: t_H_r_22 is 1 in each of them
            ' and t_H_r_14 is 1 from row 27 on, with the VB pair at 0.75.
            Case 26
                TB.t_H_r_14 = 0.75
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.34
                TB.t_WRG_r_14 = 0
                TB.t_VB_r_14 = 0.75
                TB.t_H_r_22 = 1
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.34
                TB.t_WRG_r_22 = 0
                TB.t_VB_r_22 = 0.75
            ' Rows 27, 28 and 29 assign identical values to all ten fields, so any of the three
            ' numbers gives the same result; the same holds for rows 30 and 31.
            Case 27
                TB.t_H_r_14 = 1
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.34
                TB.t_WRG_r_14 = 0.66
                TB.t_VB_r_14 = 0.75
                TB.t_H_r_22 = 1
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.34
                TB.t_WRG_r_22 = 0.66
                TB.t_VB_r_22 = 0.75
            Case 28
                TB.t_H_r_14 = 1
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.34
                TB.t_WRG_r_14 = 0.66
                TB.t_VB_r_14 = 0.75
                TB.t_H_r_22 = 1
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.34
                TB.t_WRG_r_22 = 0.66
                TB.t_VB_r_22 = 0.75
            Case 29
                TB.t_H_r_14 = 1
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.34
                TB.t_WRG_r_14 = 0.66
                TB.t_VB_r_14 = 0.75
                TB.t_H_r_22 = 1
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.34
                TB.t_WRG_r_22 = 0.66
                TB.t_VB_r_22 = 0.75
            Case 30
                TB.t_H_r_14 = 1
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.35
                TB.t_WRG_r_14 = 0.78
                TB.t_VB_r_14 = 0.75
                TB.t_H_r_22 = 1
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.35
                TB.t_WRG_r_22 = 0.78
                TB.t_VB_r_22 = 0.75
            Case 31
                TB.t_H_r_14 = 1
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.35
                TB.t_WRG_r_14 = 0.78
                TB.t_VB_r_14 = 0.75
                TB.t_H_r_22 = 1
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.35
                TB.t_WRG_r_22 = 0.78
                TB.t_VB_r_22 = 0.75
            ' Row 32 matches rows 30 and 31 except for t_C_r_22, which is 0.34 here instead of
            ' 0.35. That makes it the only row in 26 to 32 whose C pair differs between suffixes.
            Case 32
                TB.t_H_r_14 = 1
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.35
                TB.t_WRG_r_14 = 0.78
                TB.t_VB_r_14 = 0.75
                TB.t_H_r_22 = 1
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.34
                TB.t_WRG_r_22 = 0.78
                TB.t_VB_r_22 = 0.75
            ' Rows 33 to 39 keep the VB pair at 0.75 and t_C_r_14 at 0.31 or 0.32. Row 33 has no
            ' WRG, rows 34 to 36 use 0.69 and 0.75, and rows 37 to 39 use 0.81 and 0.87. In each
            ' of these two groups t_H_r_14 falls, running 0.81, 0.76, 0.69 and then 0.73, 0.57,
            ' 0.27.
            Case 33
                TB.t_H_r_14 = 0.64
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.31
                TB.t_WRG_r_14 = 0
                TB.t_VB_r_14 = 0.75
                TB.t_H_r_22 = 0.98
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.26
                TB.t_WRG_r_22 = 0
                TB.t_VB_r_22 = 0.75
            Case 34
                TB.t_H_r_14 = 0.81
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.32
                TB.t_WRG_r_14 = 0.69
                TB.t_VB_r_14 = 0.75
                TB.t_H_r_22 = 0.97
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.26
                TB.t_WRG_r_22 = 0.75
                TB.t_VB_r_22 = 0.75
            Case 35
                TB.t_H_r_14 = 0.76
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.32
                TB.t_WRG_r_14 = 0.69
                TB.t_VB_r_14 = 0.75
                TB.t_H_r_22 = 0.96
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.26
                TB.t_WRG_r_22 = 0.75
                TB.t_VB_r_22 = 0.75
            Case 36
                TB.t_H_r_14 = 0.69
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.32
                TB.t_WRG_r_14 = 0.69
                TB.t_VB_r_14 = 0.75
                TB.t_H_r_22 = 0.95
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.27
                TB.t_WRG_r_22 = 0.75
                TB.t_VB_r_22 = 0.75
            Case 37
                TB.t_H_r_14 = 0.73
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.32
                TB.t_WRG_r_14 = 0.81
                TB.t_VB_r_14 = 0.75
                TB.t_H_r_22 = 0.96
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.27
                TB.t_WRG_r_22 = 0.87
                TB.t_VB_r_22 = 0.75
            Case 38
                TB.t_H_r_14 = 0.57
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.32
                TB.t_WRG_r_14 = 0.81
                TB.t_VB_r_14 = 0.75
                TB.t_H_r_22 = 0.95
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.27
                TB.t_WRG_r_22 = 0.87
                TB.t_VB_r_22 = 0.75
            Case 39
                TB.t_H_r_14 = 0.27
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.32
                TB.t_WRG_r_14 = 0.81
                TB.t_VB_r_14 = 0.75
                TB.t_H_r_22 = 0.9
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.27
                TB.t_WRG_r_22 = 0.87
                TB.t_VB_r_22 = 0.75
            ' Rows 40 to 46 carry the larger St pair of 0.74 with a zero VB pair and t_C_r_14 at
            ' 0.39 or 0.4. WRG is 0 in row 40, 0.61 and 0.73 in rows 41 to 43, and 0.68 and 0.8 in
            ' rows 44 to 46.
            Case 40
                TB.t_H_r_14 = 0.81
                TB.t_St_r_14 = 0.74
                TB.t_C_r_14 = 0.39
                TB.t_WRG_r_14 = 0
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.95
                TB.t_St_r_22 = 0.74
                TB.t_C_r_22 = 0.28
                TB.t_WRG_r_22 = 0
                TB.t_VB_r_22 = 0
            Case 41
                ' Across rows 41 to 43 only the H pair changes: t_H_r_14 runs 0.44, 0.27, 0.25 and
                ' t_H_r_22 runs 0.92, 0.89, 0.78.
                TB.t_H_r_14 = 0.44
                TB.t_St_r_14 = 0.74
                TB.t_C_r_14 = 0.39
                TB.t_WRG_r_14 = 0.61
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.92
                TB.t_St_r_22 = 0.74
                TB.t_C_r_22 = 0.28
                TB.t_WRG_r_22 = 0.73
                TB.t_VB_r_22 = 0
            Case 42
                TB.t_H_r_14 = 0.27
                TB.t_St_r_14 = 0.74
                TB.t_C_r_14 = 0.39
                TB.t_WRG_r_14 = 0.61
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.89
                TB.t_St_r_22 = 0.74
                TB.t_C_r_22 = 0.28
                TB.t_WRG_r_22 = 0.73
                TB.t_VB_r_22 = 0
            Case 43
                TB.t_H_r_14 = 0.25
                TB.t_St_r_14 = 0.74
                TB.t_C_r_14 = 0.39
                TB.t_WRG_r_14 = 0.61
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.78
                TB.t_St_r_22 = 0.74
                TB.t_C_r_22 = 0.28
                TB.t_WRG_r_22 = 0.73
                TB.t_VB_r_22 = 0
            Case 44
                ' Row 44 opens the second group of this run, where t_C_r_14 rises to 0.4 and
                ' t_H_r_14 falls again across rows 44 to 46: 0.47, 0.28, 0.25.
                TB.t_H_r_14 = 0.47
                TB.t_St_r_14 = 0.74
                TB.t_C_r_14 = 0.4
                TB.t_WRG_r_14 = 0.68
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.92
                TB.t_St_r_22 = 0.74
                TB.t_C_r_22 = 0.28
                TB.t_WRG_r_22 = 0.8
                TB.t_VB_r_22 = 0
            Case 45
                TB.t_H_r_14 = 0.28
                TB.t_St_r_14 = 0.74
                TB.t_C_r_14 = 0.4
                TB.t_WRG_r_14 = 0.68
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.9
                TB.t_St_r_22 = 0.74
                TB.t_C_r_22 = 0.28
                TB.t_WRG_r_22 = 0.8
                TB.t_VB_r_22 = 0
            ' Row 46 is the only row in 40 to 46 whose t_C_r_22 is not 0.28; here it is 0.37.
            Case 46
                TB.t_H_r_14 = 0.25
                TB.t_St_r_14 = 0.74
                TB.t_C_r_14 = 0.4
                TB.t_WRG_r_14 = 0.68
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.81
                TB.t_St_r_22 = 0.74
                TB.t_C_r_22 = 0.37
                TB.t_WRG_r_22 = 0.8
                TB.t_VB_r_22 = 0
            ' Rows 47 to 50 share one all-zero block through a single Case list, so each of these
            ' numbers gives the same result as row 0.
            Case 47, 48, 49, 50
                TB.t_H_r_14 = 0
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0
                TB.t_WRG_r_14 = 0
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0
                TB.t_WRG_r_22 = 0
                TB.t_VB_r_22 = 0
            ' Rows 51 to 54 repeat rows 1 to 4 value for value, so Tabelle_B(52) and Tabelle_B(2)
            ' both return, for example, t_H_r_14 0.25 and t_WRG_r_22 0.89. Editing one of these
            ' rows without its twin makes the two numbers give different results.
            Case 51
                TB.t_H_r_14 = 0.58
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.38
                TB.t_WRG_r_14 = 0
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.83
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.15
                TB.t_WRG_r_22 = 0
                TB.t_VB_r_22 = 0
            Case 52
                TB.t_H_r_14 = 0.25
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.37
                TB.t_WRG_r_14 = 0.63
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.76
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.13
                TB.t_WRG_r_22 = 0.89
                TB.t_VB_r_22 = 0
            Case 53
                TB.t_H_r_14 = 0.04
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.37
                TB.t_WRG_r_14 = 0.63
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.71
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.13
                TB.t_WRG_r_22 = 0.89
                TB.t_VB_r_22 = 0
            ' Row 54 is the highest number that selects a row; it sets t_H_r_14 to 0 while
            ' t_H_r_22 is 0.59.
            Case 54
                TB.t_H_r_14 = 0
                TB.t_St_r_14 = 0
                TB.t_C_r_14 = 0.38
                TB.t_WRG_r_14 = 0.63
                TB.t_VB_r_14 = 0
                TB.t_H_r_22 = 0.59
                TB.t_St_r_22 = 0
                TB.t_C_r_22 = 0.13
                TB.t_WRG_r_22 = 0.89
                TB.t_VB_r_22 = 0
        End Select
        ' Assigning to the function name sets the value returned at End Function. TB carries
        ' whatever the selected row wrote, or stays as declared when no row matched.
        Tabelle_B = TB
    End Function
End Class
