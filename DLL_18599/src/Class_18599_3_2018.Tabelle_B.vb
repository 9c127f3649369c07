Option Explicit On

Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_3_2018

    ''' <summary>
    ''' Fields are assigned directly on the implicit return variable, which works only if
    ''' VarTabelle_B_Teil3 is a value type. A number that matches no Case therefore raises no error
    ''' and comes back with every field at its default of zero. Every value set here lies between 0
    ''' and 1. The _14 and _22 fields hold the same five fractions for the two reference
    ''' temperatures.
    ''' </summary>
    Function Tabelle_B(ByVal Nummer As Single) As VarTabelle_B_Teil3

        ' Nummer is a Single, and each Case is an exact equality test against a whole number. Only
        ' the whole numbers 0 to 54 select a row. Values such as 3.5, -1 or 55 pass every Case and
        ' return the all-zero default, as does a computed value that lands near an integer but not
        ' exactly on it.
        Select Case Nummer
            ' Type 0 is written out as explicit zeros. It gives the same result as a number that
            ' matches no Case.
            Case 0
                ' Negative zero also selects this Case, because it compares equal to 0. NaN
                ' compares unequal to every Case value, so it falls through to the all-zero
                ' default. Every Case writes all ten fields, so no row relies on the default of a
                ' field it forgets.
                Tabelle_B.t_H_r_14 = 0
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0
                Tabelle_B.t_WRG_r_14 = 0
                Tabelle_B.t_VB_r_14 = 0

                ' Every row sets its fields in the same order at both temperatures: t_H, t_St,
                ' t_C, t_WRG, t_VB. A field added to the structure later would stay zero in every
                ' row until each Case sets it.
                Tabelle_B.t_H_r_22 = 0
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0
                Tabelle_B.t_WRG_r_22 = 0
                Tabelle_B.t_VB_r_22 = 0

            Case 1
                ' Type 1 sets only the heating and cooling fractions; t_St, t_WRG and t_VB stay 0
                ' at both temperatures. Only types 1, 5 and 51 share this pattern, apart from the
                ' all-zero rows.
                Tabelle_B.t_H_r_14 = 0.58
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.38
                Tabelle_B.t_WRG_r_14 = 0
                Tabelle_B.t_VB_r_14 = 0

                ' In every row the _22 heating and heat-recovery fractions are at least their _14
                ' values, and the _22 cooling fraction is at most its _14 value. For example, type
                ' 1 goes from 0.58 to 0.83 for heating and from 0.38 to 0.15 for cooling.
                Tabelle_B.t_H_r_22 = 0.83
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.15
                Tabelle_B.t_WRG_r_22 = 0
                Tabelle_B.t_VB_r_22 = 0

            Case 2
                ' Type 2 is the first row with a non-zero heat-recovery fraction. Across types 2
                ' to 4, t_C_r_14 moves only from 0.37 to 0.38 while t_C_r_22 stays at 0.13.
                Tabelle_B.t_H_r_14 = 0.25
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.37
                ' Within a group of rows, the heat-recovery fraction stays fixed while the heating
                ' fraction changes. For example, cases 2 to 4 all keep t_WRG at 0.63 and 0.89,
                ' while t_H_r_14 falls from 0.25 to 0.04 and then to 0.
                Tabelle_B.t_WRG_r_14 = 0.63
                Tabelle_B.t_VB_r_14 = 0

                ' The heating gain from _14 to _22 differs within this group. Type 2 goes from
                ' 0.25 to 0.76, a gain of 0.51. Type 3 goes from 0.04 to 0.71, a gain of 0.67.
                ' Type 4 goes from 0 to 0.59, a gain of 0.59.
                Tabelle_B.t_H_r_22 = 0.76
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.13
                Tabelle_B.t_WRG_r_22 = 0.89
                Tabelle_B.t_VB_r_22 = 0

            Case 3
                Tabelle_B.t_H_r_14 = 0.04
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.37
                Tabelle_B.t_WRG_r_14 = 0.63
                Tabelle_B.t_VB_r_14 = 0

                Tabelle_B.t_H_r_22 = 0.71
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.13
                Tabelle_B.t_WRG_r_22 = 0.89
                Tabelle_B.t_VB_r_22 = 0

            Case 4
                ' Types 4 and 54 are the only rows where t_H_r_14 is exactly 0 while t_H_r_22 is
                ' positive. A caller that divides by the _14 heating fraction must expect zero
                ' here, not just for the all-zero rows.
                Tabelle_B.t_H_r_14 = 0
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.38
                Tabelle_B.t_WRG_r_14 = 0.63
                Tabelle_B.t_VB_r_14 = 0

                Tabelle_B.t_H_r_22 = 0.59
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.13
                Tabelle_B.t_WRG_r_22 = 0.89
                Tabelle_B.t_VB_r_22 = 0

            Case 5
                ' Type 5 has the same shape as type 1, with no St, heat-recovery or VB part, but
                ' every value is higher. Heating is 0.64 against 0.58 and 0.86 against 0.83.
                ' Cooling is 0.43 against 0.38 and 0.25 against 0.15.
                Tabelle_B.t_H_r_14 = 0.64
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.43
                Tabelle_B.t_WRG_r_14 = 0
                Tabelle_B.t_VB_r_14 = 0

                Tabelle_B.t_H_r_22 = 0.86
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.25
                Tabelle_B.t_WRG_r_22 = 0
                Tabelle_B.t_VB_r_22 = 0

            ' Cases 6 to 18 all set t_VB to 0.57, and cases 26 to 39 set it to 0.75, the same at
            ' both temperatures. Every other row leaves t_VB at 0.
            Case 6
                ' Types 6 and 7 have identical _14 values. They differ only at _22, in heating
                ' (0.87 against 0.84) and cooling (0.24 against 0.22). A caller that reads only
                ' the _14 fields gets the same numbers for both.
                Tabelle_B.t_H_r_14 = 0.57
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.42
                Tabelle_B.t_WRG_r_14 = 0.56
                Tabelle_B.t_VB_r_14 = 0.57

                Tabelle_B.t_H_r_22 = 0.87
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.24
                Tabelle_B.t_WRG_r_22 = 0.65
                Tabelle_B.t_VB_r_22 = 0.57

            Case 7
                Tabelle_B.t_H_r_14 = 0.57
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.42
                Tabelle_B.t_WRG_r_14 = 0.56
                Tabelle_B.t_VB_r_14 = 0.57

                Tabelle_B.t_H_r_22 = 0.84
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.22
                Tabelle_B.t_WRG_r_22 = 0.65
                Tabelle_B.t_VB_r_22 = 0.57

            Case 8
                ' Types 8 to 11 share every _14 value: heating 0.57, cooling 0.43, heat recovery
                ' 0.56 and VB 0.57. Only their _22 fields tell them apart.
                Tabelle_B.t_H_r_14 = 0.57
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.43
                Tabelle_B.t_WRG_r_14 = 0.56
                Tabelle_B.t_VB_r_14 = 0.57

                Tabelle_B.t_H_r_22 = 0.75
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.24
                Tabelle_B.t_WRG_r_22 = 0.65
                Tabelle_B.t_VB_r_22 = 0.57

            Case 9
                Tabelle_B.t_H_r_14 = 0.57
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.43
                Tabelle_B.t_WRG_r_14 = 0.56
                Tabelle_B.t_VB_r_14 = 0.57

                ' Types 6 to 8 use 0.65 for t_WRG_r_22, while types 9 to 11 use 0.79. t_WRG_r_14
                ' stays at 0.56 in all six rows, so the _22 heat-recovery value can change without
                ' any change at _14.
                Tabelle_B.t_H_r_22 = 0.81
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.25
                Tabelle_B.t_WRG_r_22 = 0.79
                Tabelle_B.t_VB_r_22 = 0.57

            Case 10
                Tabelle_B.t_H_r_14 = 0.57
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.43
                Tabelle_B.t_WRG_r_14 = 0.56
                Tabelle_B.t_VB_r_14 = 0.57

                ' The _22 heating fraction falls step by step within each run of three. It goes
                ' 0.87, 0.84, 0.75 for types 6 to 8 and 0.81, 0.76, 0.67 for types 9 to 11, while
                ' cooling at _22 stays between 0.22 and 0.25.
                Tabelle_B.t_H_r_22 = 0.76
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.24
                Tabelle_B.t_WRG_r_22 = 0.79
                Tabelle_B.t_VB_r_22 = 0.57

            Case 11
                Tabelle_B.t_H_r_14 = 0.57
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.43
                Tabelle_B.t_WRG_r_14 = 0.56
                Tabelle_B.t_VB_r_14 = 0.57

                Tabelle_B.t_H_r_22 = 0.67
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.25
                Tabelle_B.t_WRG_r_22 = 0.79
                Tabelle_B.t_VB_r_22 = 0.57

            Case 12
                ' Type 12 is the only row with VB 0.57 whose heat-recovery fraction is 0. Its
                ' heating is the highest of types 12 to 18 at both temperatures: 0.59 at _14 and
                ' 0.86 at _22.
                Tabelle_B.t_H_r_14 = 0.59
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.36
                Tabelle_B.t_WRG_r_14 = 0
                Tabelle_B.t_VB_r_14 = 0.57

                Tabelle_B.t_H_r_22 = 0.86
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.15
                Tabelle_B.t_WRG_r_22 = 0
                Tabelle_B.t_VB_r_22 = 0.57

            Case 13
                ' Types 13 to 15 and types 16 to 18 form two runs of three. They share _22 heating
                ' values of 0.8, 0.74 and 0.64, and cooling of 0.36 at _14 and 0.14 at _22. The
                ' runs differ in heat recovery (0.64/0.87 against 0.66/0.89) and in _14 heating
                ' (0.42, 0.34, 0.21 against 0.38, 0.17, 0.01).
                Tabelle_B.t_H_r_14 = 0.42
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.36
                Tabelle_B.t_WRG_r_14 = 0.64
                Tabelle_B.t_VB_r_14 = 0.57

                Tabelle_B.t_H_r_22 = 0.8
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.14
                Tabelle_B.t_WRG_r_22 = 0.87
                Tabelle_B.t_VB_r_22 = 0.57

            Case 14
                Tabelle_B.t_H_r_14 = 0.34
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.36
                Tabelle_B.t_WRG_r_14 = 0.64
                Tabelle_B.t_VB_r_14 = 0.57

                Tabelle_B.t_H_r_22 = 0.74
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.14
                Tabelle_B.t_WRG_r_22 = 0.87
                Tabelle_B.t_VB_r_22 = 0.57

            Case 15
                Tabelle_B.t_H_r_14 = 0.21
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.36
                Tabelle_B.t_WRG_r_14 = 0.64
                Tabelle_B.t_VB_r_14 = 0.57

                Tabelle_B.t_H_r_22 = 0.64
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.14
                Tabelle_B.t_WRG_r_22 = 0.87
                Tabelle_B.t_VB_r_22 = 0.57

            Case 16
                Tabelle_B.t_H_r_14 = 0.38
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.36
                Tabelle_B.t_WRG_r_14 = 0.66
                Tabelle_B.t_VB_r_14 = 0.57

                Tabelle_B.t_H_r_22 = 0.8
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.14
                Tabelle_B.t_WRG_r_22 = 0.89
                Tabelle_B.t_VB_r_22 = 0.57

            Case 17
                Tabelle_B.t_H_r_14 = 0.17
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.36
                Tabelle_B.t_WRG_r_14 = 0.66
                Tabelle_B.t_VB_r_14 = 0.57

                Tabelle_B.t_H_r_22 = 0.74
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.14
                Tabelle_B.t_WRG_r_22 = 0.89
                Tabelle_B.t_VB_r_22 = 0.57

            Case 18
                ' Type 18 rises from 0.01 to 0.64, a heating gain of 0.63. This is the largest
                ' gain among types 13 to 18; type 13, for comparison, gains 0.38, from 0.42 to
                ' 0.8.
                Tabelle_B.t_H_r_14 = 0.01
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.36
                Tabelle_B.t_WRG_r_14 = 0.66
                Tabelle_B.t_VB_r_14 = 0.57

                Tabelle_B.t_H_r_22 = 0.64
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.14
                Tabelle_B.t_WRG_r_22 = 0.89
                Tabelle_B.t_VB_r_22 = 0.57

            ' Cases 19 to 25 set t_St to 0.56 and cases 40 to 46 set it to 0.74, equal at both
            ' temperatures. These are the only rows where t_St is non-zero.
            Case 19
                ' Type 19 is the only row with St 0.56 that has no heat-recovery part. Its _22
                ' cooling of 0.16 is also higher than the 0.14 or 0.15 used by types 20 to 25.
                Tabelle_B.t_H_r_14 = 0.57
                Tabelle_B.t_St_r_14 = 0.56
                Tabelle_B.t_C_r_14 = 0.38
                Tabelle_B.t_WRG_r_14 = 0
                Tabelle_B.t_VB_r_14 = 0

                Tabelle_B.t_H_r_22 = 0.86
                Tabelle_B.t_St_r_22 = 0.56
                Tabelle_B.t_C_r_22 = 0.16
                Tabelle_B.t_WRG_r_22 = 0
                Tabelle_B.t_VB_r_22 = 0

            Case 20
                ' Types 20 to 22 and types 23 to 25 mirror each other. Both runs use _22 heating
                ' of 0.79, 0.74 and 0.62 and heat recovery of 0.62/0.86. They differ only in _14
                ' heating (0.26, 0.06, 0.04 against 0.27, 0.07, 0.03) and in the _22 cooling of
                ' the first two rows (0.14 against 0.15).
                Tabelle_B.t_H_r_14 = 0.26
                Tabelle_B.t_St_r_14 = 0.56
                Tabelle_B.t_C_r_14 = 0.38
                Tabelle_B.t_WRG_r_14 = 0.62
                Tabelle_B.t_VB_r_14 = 0

                Tabelle_B.t_H_r_22 = 0.79
                Tabelle_B.t_St_r_22 = 0.56
                Tabelle_B.t_C_r_22 = 0.14
                Tabelle_B.t_WRG_r_22 = 0.86
                Tabelle_B.t_VB_r_22 = 0

            Case 21
                Tabelle_B.t_H_r_14 = 0.06
                Tabelle_B.t_St_r_14 = 0.56
                Tabelle_B.t_C_r_14 = 0.38
                Tabelle_B.t_WRG_r_14 = 0.62
                Tabelle_B.t_VB_r_14 = 0

                Tabelle_B.t_H_r_22 = 0.74
                Tabelle_B.t_St_r_22 = 0.56
                Tabelle_B.t_C_r_22 = 0.14
                Tabelle_B.t_WRG_r_22 = 0.86
                Tabelle_B.t_VB_r_22 = 0

            Case 22
                Tabelle_B.t_H_r_14 = 0.04
                Tabelle_B.t_St_r_14 = 0.56
                Tabelle_B.t_C_r_14 = 0.38
                Tabelle_B.t_WRG_r_14 = 0.62
                Tabelle_B.t_VB_r_14 = 0

                Tabelle_B.t_H_r_22 = 0.62
                Tabelle_B.t_St_r_22 = 0.56
                Tabelle_B.t_C_r_22 = 0.15
                Tabelle_B.t_WRG_r_22 = 0.86
                Tabelle_B.t_VB_r_22 = 0

            Case 23
                Tabelle_B.t_H_r_14 = 0.27
                Tabelle_B.t_St_r_14 = 0.56
                Tabelle_B.t_C_r_14 = 0.38
                Tabelle_B.t_WRG_r_14 = 0.62
                Tabelle_B.t_VB_r_14 = 0

                Tabelle_B.t_H_r_22 = 0.79
                Tabelle_B.t_St_r_22 = 0.56
                Tabelle_B.t_C_r_22 = 0.15
                Tabelle_B.t_WRG_r_22 = 0.86
                Tabelle_B.t_VB_r_22 = 0

            Case 24
                Tabelle_B.t_H_r_14 = 0.07
                Tabelle_B.t_St_r_14 = 0.56
                Tabelle_B.t_C_r_14 = 0.38
                Tabelle_B.t_WRG_r_14 = 0.62
                Tabelle_B.t_VB_r_14 = 0

                Tabelle_B.t_H_r_22 = 0.74
                Tabelle_B.t_St_r_22 = 0.56
                Tabelle_B.t_C_r_22 = 0.15
                Tabelle_B.t_WRG_r_22 = 0.86
                Tabelle_B.t_VB_r_22 = 0

            Case 25
                ' Type 25 differs from type 22 only in t_H_r_14, which is 0.03 instead of 0.04. At
                ' _22 the two rows are identical.
                Tabelle_B.t_H_r_14 = 0.03
                Tabelle_B.t_St_r_14 = 0.56
                Tabelle_B.t_C_r_14 = 0.38
                Tabelle_B.t_WRG_r_14 = 0.62
                Tabelle_B.t_VB_r_14 = 0

                Tabelle_B.t_H_r_22 = 0.62
                Tabelle_B.t_St_r_22 = 0.56
                Tabelle_B.t_C_r_22 = 0.15
                Tabelle_B.t_WRG_r_22 = 0.86
                Tabelle_B.t_VB_r_22 = 0

            Case 26
                ' Type 26 is the only row where the _22 heating fraction is 1 while the _14 value
                ' is below 1; it goes from 0.75 to 1. Its cooling stays at 0.34 at both
                ' temperatures, so here the _22 cooling equals the _14 value.
                Tabelle_B.t_H_r_14 = 0.75
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.34
                Tabelle_B.t_WRG_r_14 = 0
                Tabelle_B.t_VB_r_14 = 0.75

                Tabelle_B.t_H_r_22 = 1
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.34
                Tabelle_B.t_WRG_r_22 = 0
                Tabelle_B.t_VB_r_22 = 0.75

            ' Cases 27, 28 and 29 hold identical values, and so do cases 30 and 31. In each of
            ' these rows the _14 and _22 values are equal, so the reference temperature does not
            ' change the result for types 27 to 31.
            Case 27
                ' Types 27 to 32 set the heating fraction to 1 at both temperatures, the top of
                ' the range used in this table. In these rows only heat recovery and cooling vary,
                ' for example 0.66 against 0.78 for heat recovery.
                Tabelle_B.t_H_r_14 = 1
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.34
                Tabelle_B.t_WRG_r_14 = 0.66
                Tabelle_B.t_VB_r_14 = 0.75

                Tabelle_B.t_H_r_22 = 1
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.34
                Tabelle_B.t_WRG_r_22 = 0.66
                Tabelle_B.t_VB_r_22 = 0.75

            Case 28
                Tabelle_B.t_H_r_14 = 1
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.34
                Tabelle_B.t_WRG_r_14 = 0.66
                Tabelle_B.t_VB_r_14 = 0.75

                Tabelle_B.t_H_r_22 = 1
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.34
                Tabelle_B.t_WRG_r_22 = 0.66
                Tabelle_B.t_VB_r_22 = 0.75

            Case 29
                Tabelle_B.t_H_r_14 = 1
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.34
                Tabelle_B.t_WRG_r_14 = 0.66
                Tabelle_B.t_VB_r_14 = 0.75

                Tabelle_B.t_H_r_22 = 1
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.34
                Tabelle_B.t_WRG_r_22 = 0.66
                Tabelle_B.t_VB_r_22 = 0.75

            Case 30
                Tabelle_B.t_H_r_14 = 1
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.35
                Tabelle_B.t_WRG_r_14 = 0.78
                Tabelle_B.t_VB_r_14 = 0.75

                Tabelle_B.t_H_r_22 = 1
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.35
                Tabelle_B.t_WRG_r_22 = 0.78
                Tabelle_B.t_VB_r_22 = 0.75

            Case 31
                Tabelle_B.t_H_r_14 = 1
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.35
                Tabelle_B.t_WRG_r_14 = 0.78
                Tabelle_B.t_VB_r_14 = 0.75

                Tabelle_B.t_H_r_22 = 1
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.35
                Tabelle_B.t_WRG_r_22 = 0.78
                Tabelle_B.t_VB_r_22 = 0.75

            Case 32
                ' Type 32 matches types 30 and 31 in every field except t_C_r_22, which is 0.34
                ' instead of 0.35. It is the only row in types 27 to 32 whose _14 and _22 values
                ' differ.
                Tabelle_B.t_H_r_14 = 1
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.35
                Tabelle_B.t_WRG_r_14 = 0.78
                Tabelle_B.t_VB_r_14 = 0.75

                Tabelle_B.t_H_r_22 = 1
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.34
                Tabelle_B.t_WRG_r_22 = 0.78
                Tabelle_B.t_VB_r_22 = 0.75

            Case 33
                ' Type 33 opens the run of types 33 to 39 and is the only row in it with no
                ' heat-recovery part. Its _22 heating of 0.98 is the highest value below 1 in the
                ' whole table.
                Tabelle_B.t_H_r_14 = 0.64
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.31
                Tabelle_B.t_WRG_r_14 = 0
                Tabelle_B.t_VB_r_14 = 0.75

                Tabelle_B.t_H_r_22 = 0.98
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.26
                Tabelle_B.t_WRG_r_22 = 0
                Tabelle_B.t_VB_r_22 = 0.75

            Case 34
                ' Types 34 to 36 share heat recovery of 0.69/0.75, and types 37 to 39 share
                ' 0.81/0.87. Within each run, _14 heating falls (0.81, 0.76, 0.69 and 0.73, 0.57,
                ' 0.27). The _22 heating stays between 0.9 and 0.97, and _14 cooling is 0.32 in
                ' all six rows.
                Tabelle_B.t_H_r_14 = 0.81
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.32
                Tabelle_B.t_WRG_r_14 = 0.69
                Tabelle_B.t_VB_r_14 = 0.75

                Tabelle_B.t_H_r_22 = 0.97
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.26
                Tabelle_B.t_WRG_r_22 = 0.75
                Tabelle_B.t_VB_r_22 = 0.75

            Case 35
                Tabelle_B.t_H_r_14 = 0.76
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.32
                Tabelle_B.t_WRG_r_14 = 0.69
                Tabelle_B.t_VB_r_14 = 0.75

                Tabelle_B.t_H_r_22 = 0.96
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.26
                Tabelle_B.t_WRG_r_22 = 0.75
                Tabelle_B.t_VB_r_22 = 0.75

            Case 36
                Tabelle_B.t_H_r_14 = 0.69
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.32
                Tabelle_B.t_WRG_r_14 = 0.69
                Tabelle_B.t_VB_r_14 = 0.75

                Tabelle_B.t_H_r_22 = 0.95
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.27
                Tabelle_B.t_WRG_r_22 = 0.75
                Tabelle_B.t_VB_r_22 = 0.75

            Case 37
                Tabelle_B.t_H_r_14 = 0.73
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.32
                Tabelle_B.t_WRG_r_14 = 0.81
                Tabelle_B.t_VB_r_14 = 0.75

                Tabelle_B.t_H_r_22 = 0.96
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.27
                Tabelle_B.t_WRG_r_22 = 0.87
                Tabelle_B.t_VB_r_22 = 0.75

            Case 38
                Tabelle_B.t_H_r_14 = 0.57
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.32
                Tabelle_B.t_WRG_r_14 = 0.81
                Tabelle_B.t_VB_r_14 = 0.75

                Tabelle_B.t_H_r_22 = 0.95
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.27
                Tabelle_B.t_WRG_r_22 = 0.87
                Tabelle_B.t_VB_r_22 = 0.75

            Case 39
                ' Type 39 rises from 0.27 to 0.9, a heating gain of 0.63. This is the largest gain
                ' in types 33 to 39; type 36, by contrast, gains 0.26, from 0.69 to 0.95.
                Tabelle_B.t_H_r_14 = 0.27
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.32
                Tabelle_B.t_WRG_r_14 = 0.81
                Tabelle_B.t_VB_r_14 = 0.75

                Tabelle_B.t_H_r_22 = 0.9
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.27
                Tabelle_B.t_WRG_r_22 = 0.87
                Tabelle_B.t_VB_r_22 = 0.75

            Case 40
                ' Type 40 is the only row with St 0.74 that has no heat-recovery part. Its heating
                ' of 0.81/0.95 is the highest of types 40 to 46 at both temperatures.
                Tabelle_B.t_H_r_14 = 0.81
                Tabelle_B.t_St_r_14 = 0.74
                Tabelle_B.t_C_r_14 = 0.39
                Tabelle_B.t_WRG_r_14 = 0
                Tabelle_B.t_VB_r_14 = 0

                Tabelle_B.t_H_r_22 = 0.95
                Tabelle_B.t_St_r_22 = 0.74
                Tabelle_B.t_C_r_22 = 0.28
                Tabelle_B.t_WRG_r_22 = 0
                Tabelle_B.t_VB_r_22 = 0

            Case 41
                ' Types 41 to 43 share heat recovery of 0.61/0.73 and _14 cooling of 0.39. Types
                ' 44 to 46 share 0.68/0.8 and _14 cooling of 0.4. In both runs the _14 heating
                ' falls from row to row, from 0.44 to 0.25 and from 0.47 to 0.25.
                Tabelle_B.t_H_r_14 = 0.44
                Tabelle_B.t_St_r_14 = 0.74
                Tabelle_B.t_C_r_14 = 0.39
                Tabelle_B.t_WRG_r_14 = 0.61
                Tabelle_B.t_VB_r_14 = 0

                Tabelle_B.t_H_r_22 = 0.92
                Tabelle_B.t_St_r_22 = 0.74
                Tabelle_B.t_C_r_22 = 0.28
                Tabelle_B.t_WRG_r_22 = 0.73
                Tabelle_B.t_VB_r_22 = 0

            Case 42
                Tabelle_B.t_H_r_14 = 0.27
                Tabelle_B.t_St_r_14 = 0.74
                Tabelle_B.t_C_r_14 = 0.39
                Tabelle_B.t_WRG_r_14 = 0.61
                Tabelle_B.t_VB_r_14 = 0

                Tabelle_B.t_H_r_22 = 0.89
                Tabelle_B.t_St_r_22 = 0.74
                Tabelle_B.t_C_r_22 = 0.28
                Tabelle_B.t_WRG_r_22 = 0.73
                Tabelle_B.t_VB_r_22 = 0

            Case 43
                Tabelle_B.t_H_r_14 = 0.25
                Tabelle_B.t_St_r_14 = 0.74
                Tabelle_B.t_C_r_14 = 0.39
                Tabelle_B.t_WRG_r_14 = 0.61
                Tabelle_B.t_VB_r_14 = 0

                Tabelle_B.t_H_r_22 = 0.78
                Tabelle_B.t_St_r_22 = 0.74
                Tabelle_B.t_C_r_22 = 0.28
                Tabelle_B.t_WRG_r_22 = 0.73
                Tabelle_B.t_VB_r_22 = 0

            Case 44
                Tabelle_B.t_H_r_14 = 0.47
                Tabelle_B.t_St_r_14 = 0.74
                Tabelle_B.t_C_r_14 = 0.4
                Tabelle_B.t_WRG_r_14 = 0.68
                Tabelle_B.t_VB_r_14 = 0

                Tabelle_B.t_H_r_22 = 0.92
                Tabelle_B.t_St_r_22 = 0.74
                Tabelle_B.t_C_r_22 = 0.28
                Tabelle_B.t_WRG_r_22 = 0.8
                Tabelle_B.t_VB_r_22 = 0

            Case 45
                ' Type 45 keeps every St, cooling and heat-recovery value of type 44. Only the
                ' heating changes, from 0.47 to 0.28 at _14 and from 0.92 to 0.9 at _22.
                Tabelle_B.t_H_r_14 = 0.28
                Tabelle_B.t_St_r_14 = 0.74
                Tabelle_B.t_C_r_14 = 0.4
                Tabelle_B.t_WRG_r_14 = 0.68
                Tabelle_B.t_VB_r_14 = 0

                Tabelle_B.t_H_r_22 = 0.9
                Tabelle_B.t_St_r_22 = 0.74
                Tabelle_B.t_C_r_22 = 0.28
                Tabelle_B.t_WRG_r_22 = 0.8
                Tabelle_B.t_VB_r_22 = 0

            Case 46
                Tabelle_B.t_H_r_14 = 0.25
                Tabelle_B.t_St_r_14 = 0.74
                Tabelle_B.t_C_r_14 = 0.4
                Tabelle_B.t_WRG_r_14 = 0.68
                Tabelle_B.t_VB_r_14 = 0

                Tabelle_B.t_H_r_22 = 0.81
                Tabelle_B.t_St_r_22 = 0.74
                Tabelle_B.t_C_r_22 = 0.37
                Tabelle_B.t_WRG_r_22 = 0.8
                Tabelle_B.t_VB_r_22 = 0

            ' Types 47 to 50 are matched explicitly but return all zeros. This is the same result
            ' as type 0 or an unmatched number, so a caller cannot tell these cases apart from the
            ' returned values alone.
            Case 47, 48, 49, 50
                ' Listing 47 to 50 in one Case means any of the four numbers runs this single
                ' block. Each number still needs an exact match, so 47.5 falls through to the
                ' default instead.
                Tabelle_B.t_H_r_14 = 0
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0
                Tabelle_B.t_WRG_r_14 = 0
                Tabelle_B.t_VB_r_14 = 0

                Tabelle_B.t_H_r_22 = 0
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0
                Tabelle_B.t_WRG_r_22 = 0
                Tabelle_B.t_VB_r_22 = 0

            ' Cases 51 to 54 repeat cases 1 to 4 field for field. Each group is written out as its
            ' own literals, so editing one row does not change its counterpart in the other group.
            Case 51
                Tabelle_B.t_H_r_14 = 0.58
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.38
                Tabelle_B.t_WRG_r_14 = 0
                Tabelle_B.t_VB_r_14 = 0

                Tabelle_B.t_H_r_22 = 0.83
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.15
                Tabelle_B.t_WRG_r_22 = 0
                Tabelle_B.t_VB_r_22 = 0

            Case 52
                Tabelle_B.t_H_r_14 = 0.25
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.37
                Tabelle_B.t_WRG_r_14 = 0.63
                Tabelle_B.t_VB_r_14 = 0

                Tabelle_B.t_H_r_22 = 0.76
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.13
                Tabelle_B.t_WRG_r_22 = 0.89
                Tabelle_B.t_VB_r_22 = 0

            Case 53
                Tabelle_B.t_H_r_14 = 0.04
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.37
                Tabelle_B.t_WRG_r_14 = 0.63
                Tabelle_B.t_VB_r_14 = 0

                Tabelle_B.t_H_r_22 = 0.71
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.13
                Tabelle_B.t_WRG_r_22 = 0.89
                Tabelle_B.t_VB_r_22 = 0

            Case 54
                ' Cases are tested from top to bottom and the first match wins. Each whole number
                ' from 0 to 54 appears in exactly one Case, so reordering the Cases would not
                ' change any result, but a number added twice would be served only by its first
                ' Case.
                Tabelle_B.t_H_r_14 = 0
                Tabelle_B.t_St_r_14 = 0
                Tabelle_B.t_C_r_14 = 0.38
                Tabelle_B.t_WRG_r_14 = 0.63
                Tabelle_B.t_VB_r_14 = 0

                ' For Nummer = 54 this branch returns heating 0 at _14 and 0.59 at _22, cooling
                ' 0.38 and 0.13, and heat recovery 0.63 and 0.89. St and VB are 0 at both
                ' temperatures. These are the same ten values as type 4.
                Tabelle_B.t_H_r_22 = 0.59
                Tabelle_B.t_St_r_22 = 0
                Tabelle_B.t_C_r_22 = 0.13
                Tabelle_B.t_WRG_r_22 = 0.89
                Tabelle_B.t_VB_r_22 = 0

        End Select

    End Function

End Class
