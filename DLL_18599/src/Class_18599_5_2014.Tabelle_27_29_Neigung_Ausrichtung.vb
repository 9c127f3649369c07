' Three coefficient lookups on this partial class, none of which reads or writes shared state, so
' they can be called in any order. Function_Tabelle_27 and Function_Tabelle_29 use the same
' pattern. One Select Case finds the grid bracket for the first key and loads the table values at
' its lower and upper rows. A second Select Case picks the two columns around the other key. The
' code then interpolates linearly twice. Inputs above the top grid point are clamped to the last
' row or column, while inputs below the lowest grid point match no case and yield 0.
' Function_Neigung_Ausrichtung_HZ does no interpolation and returns a value only when both keys
' match exactly.
Partial Public Class Class_18599_5_2014

#Region "Tabelle 27 Linearer Beiwert küj definition"
    ''' <summary>
    ''' Returns küj by bilinear interpolation. The grid has slr points from 0.00025 to 0.005 and
    ''' f_K_w_a columns 0.1, 0.2, 0.3 and 0.5. It first interpolates along f_K_w_a on both
    ''' bracketing slr rows, then along slr between those two results. Example: slr 0.0006 and
    ''' f_K_w_a 0.25 give rows 0.0005/0.00075 and columns 0.2/0.3. That yields küju = 1.466 +
    ''' 0.168/0.1·0.05 = 1.55 and küjo = 1.3 + 0.146/0.1·0.05 = 1.373. The result is 1.55 + (1.373 −
    ''' 1.55)/0.00025·0.0001 ≈ 1.479.
    ''' </summary>
    Public Function Function_Tabelle_27(ByVal slr As Single, ByVal f_K_w_a As Single) As Single
        'küj f_K_w_a = 0,10..0,50

        Dim slru1 As Single
        Dim slro1 As Single

        ' Table values at the lower slr row (slru) and the upper slr row (slro). The suffix names
        ' the f_K_w_a column: _01, _02, _03 and _05 are used for 0.1, 0.2, 0.3 and 0.5 in the
        ' second Select Case.
        Dim küj_slru_01 As Single
        Dim küj_slru_02 As Single
        Dim küj_slru_03 As Single
        Dim küj_slru_05 As Single
        Dim küj_slro_01 As Single
        Dim küj_slro_02 As Single
        Dim küj_slro_03 As Single
        Dim küj_slro_05 As Single

        ' f_K_w_au is the lower f_K_w_a grid point that the offset is measured from. x is the
        ' bracket width used as the divisor, and it is 0 only in the clamped case above 0.5.
        Dim f_K_w_au As Single
        Dim f_K_w_ao As Single
        Dim x As Single

        ' The four corners of the grid cell around the input: lower and upper f_K_w_a column
        ' (w_au, w_ao), each at the lower and upper slr row.
        Dim küj_w_au_slru As Single
        Dim küj_w_ao_slru As Single
        Dim küj_w_au_slro As Single
        Dim küj_w_ao_slro As Single

        ' küju and küjo hold the result of the first interpolation on the lower and upper slr row.
        ' y is the slr bracket width for the second interpolation.
        Dim küju As Single
        Dim küjo As Single
        Dim y As Single

        'bestimmung des unt. und obereren Zwischenwert slr

        Select Case slr

            ' Select Case takes the first matching range, so a value on a shared boundary such as
            ' 0.0005 falls into the earlier bracket as its upper end. The interpolation then
            ' returns exactly the grid row there. Each bracket's upper row is repeated as the next
            ' bracket's lower row, which keeps the result continuous across brackets.
            Case 0.00025F To 0.0005F
                slru1 = 0.00025
                slro1 = 0.0005
                küj_slru_01 = 1.569
                küj_slru_02 = 1.751
                küj_slru_03 = 1.957
                küj_slru_05 = 2.213
                küj_slro_01 = 1.312
                küj_slro_02 = 1.466
                küj_slro_03 = 1.634
                küj_slro_05 = 1.852

            Case 0.0005F To 0.00075F
                slru1 = 0.0005
                slro1 = 0.00075
                küj_slru_01 = 1.312
                küj_slru_02 = 1.466
                küj_slru_03 = 1.634
                küj_slru_05 = 1.852
                küj_slro_01 = 1.162
                küj_slro_02 = 1.3
                küj_slro_03 = 1.446
                küj_slro_05 = 1.642

            Case 0.00075F To 0.001F
                slru1 = 0.00075
                slro1 = 0.001
                küj_slru_01 = 1.162
                küj_slru_02 = 1.3
                küj_slru_03 = 1.446
                küj_slru_05 = 1.642
                küj_slro_01 = 1.056
                küj_slro_02 = 1.182
                küj_slro_03 = 1.312
                küj_slro_05 = 1.492

            Case 0.001F To 0.00125F
                slru1 = 0.001
                slro1 = 0.00125
                küj_slru_01 = 1.056
                küj_slru_02 = 1.182
                küj_slru_03 = 1.312
                küj_slru_05 = 1.492
                küj_slro_01 = 0.973
                küj_slro_02 = 1.091
                küj_slro_03 = 1.208
                küj_slro_05 = 1.376

            Case 0.00125F To 0.0015F
                slru1 = 0.00125
                slro1 = 0.0015
                küj_slru_01 = 0.973
                küj_slru_02 = 1.091
                küj_slru_03 = 1.208
                küj_slru_05 = 1.376
                küj_slro_01 = 0.906
                küj_slro_02 = 1.016
                küj_slro_03 = 1.124
                küj_slro_05 = 1.281

            Case 0.0015F To 0.00175F
                slru1 = 0.0015
                slro1 = 0.00175
                küj_slru_01 = 0.906
                küj_slru_02 = 1.016
                küj_slru_03 = 1.124
                küj_slru_05 = 1.281
                küj_slro_01 = 0.849
                küj_slro_02 = 0.953
                küj_slro_03 = 1.052
                küj_slro_05 = 1.201

            Case 0.00175F To 0.002F
                slru1 = 0.00175
                slro1 = 0.002
                küj_slru_01 = 0.849
                küj_slru_02 = 0.953
                küj_slru_03 = 1.052
                küj_slru_05 = 1.201
                küj_slro_01 = 0.799
                küj_slro_02 = 0.898
                küj_slro_03 = 0.99
                küj_slro_05 = 1.132

            Case 0.002F To 0.0025F
                slru1 = 0.002
                slro1 = 0.0025
                küj_slru_01 = 0.799
                küj_slru_02 = 0.898
                küj_slru_03 = 0.99
                küj_slru_05 = 1.132
                küj_slro_01 = 0.717
                küj_slro_02 = 0.807
                küj_slro_03 = 0.886
                küj_slro_05 = 1.016

            Case 0.0025F To 0.003F
                slru1 = 0.0025
                slro1 = 0.003
                küj_slru_01 = 0.717
                küj_slru_02 = 0.807
                küj_slru_03 = 0.886
                küj_slru_05 = 1.016
                küj_slro_01 = 0.649
                küj_slro_02 = 0.732
                küj_slro_03 = 0.801
                küj_slro_05 = 0.921

            Case 0.003F To 0.0035F
                slru1 = 0.003
                slro1 = 0.0035
                küj_slru_01 = 0.649
                küj_slru_02 = 0.732
                küj_slru_03 = 0.801
                küj_slru_05 = 0.921
                küj_slro_01 = 0.592
                küj_slro_02 = 0.669
                küj_slro_03 = 0.73
                küj_slro_05 = 0.841

            Case 0.0035F To 0.004F
                slru1 = 0.0035
                slro1 = 0.004
                küj_slru_01 = 0.592
                küj_slru_02 = 0.669
                küj_slru_03 = 0.73
                küj_slru_05 = 0.841
                küj_slro_01 = 0.543
                küj_slro_02 = 0.614
                küj_slro_03 = 0.667
                küj_slro_05 = 0.771

            Case 0.004F To 0.0045F
                slru1 = 0.004
                slro1 = 0.0045
                küj_slru_01 = 0.543
                küj_slru_02 = 0.614
                küj_slru_03 = 0.667
                küj_slru_05 = 0.771
                küj_slro_01 = 0.499
                küj_slro_02 = 0.566
                küj_slro_03 = 0.613
                küj_slro_05 = 0.71

            Case 0.0045F To 0.005F
                slru1 = 0.0045
                slro1 = 0.005
                küj_slru_01 = 0.499
                küj_slru_02 = 0.566
                küj_slru_03 = 0.613
                küj_slru_05 = 0.71
                küj_slro_01 = 0.46
                küj_slro_02 = 0.522
                küj_slro_03 = 0.564
                küj_slro_05 = 0.655

            ' Above 0.005 both bounds are 0.005 and both rows are identical, so y becomes 0. The
            ' result is then the 0.005 row whatever slr is. Below 0.00025, including zero and
            ' negative input, no case matches: every value stays 0, and the function returns 0.
            Case Is > 0.005F
                slru1 = 0.005
                slro1 = 0.005
                küj_slru_01 = 0.46
                küj_slru_02 = 0.522
                küj_slru_03 = 0.564
                küj_slru_05 = 0.655
                küj_slro_01 = 0.46
                küj_slro_02 = 0.522
                küj_slro_03 = 0.564
                küj_slro_05 = 0.655

        End Select

        'bestimmung des unt. und obereren Zwischenwert f_K_w_a

        Select Case f_K_w_a

            ' A boundary value of exactly 0.2 lands here as the upper end. With f_K_w_au 0.1 and x
            ' 0.1 it returns the 0.2 column unchanged. x is written out, not computed, so it must
            ' match the bracket width if bounds are changed.
            Case 0.1F To 0.2F
                f_K_w_au = 0.1
                f_K_w_ao = 0.2
                x = 0.1

                küj_w_au_slru = küj_slru_01
                küj_w_ao_slru = küj_slru_02
                küj_w_au_slro = küj_slro_01
                küj_w_ao_slro = küj_slro_02

            Case 0.2F To 0.3F
                f_K_w_au = 0.2
                f_K_w_ao = 0.3
                x = 0.1

                küj_w_au_slru = küj_slru_02
                küj_w_ao_slru = küj_slru_03
                küj_w_au_slro = küj_slro_02
                küj_w_ao_slro = küj_slro_03

            ' There is no 0.4 column, so this bracket is twice as wide and x is 0.2. Example:
            ' f_K_w_a 0.4 takes the midpoint of the 0.3 and 0.5 columns.
            Case 0.3F To 0.5F
                f_K_w_au = 0.3
                f_K_w_ao = 0.5
                x = 0.2

                küj_w_au_slru = küj_slru_03
                küj_w_ao_slru = küj_slru_05
                küj_w_au_slro = küj_slro_03
                küj_w_ao_slro = küj_slro_05

            ' Above 0.5 the 0.5 column is used with x = 0, so no slope is applied. Below 0.1 no
            ' case matches: the corner values and x stay 0, so küju and küjo are 0, and the result
            ' is 0 even for a valid slr.
            Case Is > 0.5F
                f_K_w_au = 0.5
                f_K_w_ao = 0.5
                x = 0

                küj_w_au_slru = küj_slru_05
                küj_w_ao_slru = küj_slru_05
                küj_w_au_slro = küj_slro_05
                küj_w_ao_slro = küj_slro_05

        End Select

        ' The If guard avoids dividing by zero in the clamped and unmatched cases. In Single
        ' arithmetic, 0/0 yields NaN rather than an exception, and that NaN would carry through to
        ' the result.
        küju = küj_w_au_slru + If(x = 0, 0F, (küj_w_ao_slru - küj_w_au_slru) / x * (f_K_w_a - f_K_w_au))
        ' The same interpolation along f_K_w_a, applied to the upper slr row with the same offset
        ' and width.
        küjo = küj_w_au_slro + If(x = 0, 0F, (küj_w_ao_slro - küj_w_au_slro) / x * (f_K_w_a - f_K_w_au))
        y = slro1 - slru1

        ' Second interpolation, along slr between the two row results. y is 0 when slr is clamped
        ' above 0.005 or matched no case, and then küju is returned as is.
        Function_Tabelle_27 = küju + If(y = 0, 0F, (küjo - küju) / y * (slr - slru1))

    End Function

#End Region

#Region "Tabelle 29 Linearer Beiwert küh definition"
    ''' <summary>
    ''' Returns küh by bilinear interpolation. The grid has v_h rows 20 to 80 in steps of 10 and slr
    ''' columns 0.00025, 0.00035, 0.0006, 0.001, 0.004 and 0.006. Here the order is reversed from
    ''' Function_Tabelle_27: it interpolates along slr on both v_h rows first, then along v_h.
    ''' Example: v_h 45 and slr 0.002 give rows 40/50 and columns 0.001/0.004. kühu = 1 and küho =
    ''' 0.962 − 0.007/0.003·0.001 ≈ 0.95967. The result is 1 + (0.95967 − 1)/10·5 ≈ 0.9798.
    ''' </summary>
    Public Function Function_Tabelle_29(ByVal slr As Single, v_h As Single) As Single
        'küh slr = 0.00025..0.006

        Dim v_hu As Single
        Dim v_ho As Single

        ' Six slr columns at the lower v_h row (v_hu) and the upper v_h row (v_ho). Suffixes 1 to
        ' 6 index the slr grid points in ascending order, as the second Select Case maps them.
        Dim küh_v_hu_slr1 As Single
        Dim küh_v_hu_slr2 As Single
        Dim küh_v_hu_slr3 As Single
        Dim küh_v_hu_slr4 As Single
        Dim küh_v_hu_slr5 As Single
        Dim küh_v_hu_slr6 As Single
        Dim küh_v_ho_slr1 As Single
        Dim küh_v_ho_slr2 As Single
        Dim küh_v_ho_slr3 As Single
        Dim küh_v_ho_slr4 As Single
        Dim küh_v_ho_slr5 As Single
        Dim küh_v_ho_slr6 As Single

        Dim slru1 As Single
        Dim slro1 As Single
        Dim x As Single

        ' Corners of the selected cell: lower and upper v_h row, each at the lower and upper slr
        ' column.
        Dim küh_v_hu_slru As Single
        Dim küh_v_hu_slro As Single
        Dim küh_v_ho_slru As Single
        Dim küh_v_ho_slro As Single

        Dim kühu As Single
        Dim küho As Single
        Dim y As Single

        'bestimmung des unt. und obereren Zwischenwert v_h

        Select Case v_h

            ' Integer bounds are compared against the Single input, and the first matching range
            ' wins. So v_h 30 falls into this bracket as its upper end and returns the 30 row
            ' exactly.
            Case 20 To 30
                v_hu = 20
                v_ho = 30

                küh_v_hu_slr1 = 1.028
                küh_v_hu_slr2 = 1.034
                küh_v_hu_slr3 = 1.05
                küh_v_hu_slr4 = 1.076
                küh_v_hu_slr5 = 1.09
                küh_v_hu_slr6 = 1.104

                küh_v_ho_slr1 = 1.014
                küh_v_ho_slr2 = 1.017
                küh_v_ho_slr3 = 1.025
                küh_v_ho_slr4 = 1.038
                küh_v_ho_slr5 = 1.045
                küh_v_ho_slr6 = 1.052

            ' The upper row here and the lower row of the next bracket are all 1. So for any slr
            ' within the grid, v_h exactly 40 gives 1.
            Case 30 To 40
                v_hu = 30
                v_ho = 40

                küh_v_hu_slr1 = 1.014
                küh_v_hu_slr2 = 1.017
                küh_v_hu_slr3 = 1.025
                küh_v_hu_slr4 = 1.038
                küh_v_hu_slr5 = 1.045
                küh_v_hu_slr6 = 1.052

                küh_v_ho_slr1 = 1
                küh_v_ho_slr2 = 1
                küh_v_ho_slr3 = 1
                küh_v_ho_slr4 = 1
                küh_v_ho_slr5 = 1
                küh_v_ho_slr6 = 1

            Case 40 To 50
                v_hu = 40
                v_ho = 50

                küh_v_hu_slr1 = 1
                küh_v_hu_slr2 = 1
                küh_v_hu_slr3 = 1
                küh_v_hu_slr4 = 1
                küh_v_hu_slr5 = 1
                küh_v_hu_slr6 = 1

                küh_v_ho_slr1 = 0.986
                küh_v_ho_slr2 = 0.983
                küh_v_ho_slr3 = 0.975
                küh_v_ho_slr4 = 0.962
                küh_v_ho_slr5 = 0.955
                küh_v_ho_slr6 = 0.948

            Case 50 To 60
                v_hu = 50
                v_ho = 60

                küh_v_hu_slr1 = 0.986
                küh_v_hu_slr2 = 0.983
                küh_v_hu_slr3 = 0.975
                küh_v_hu_slr4 = 0.962
                küh_v_hu_slr5 = 0.955
                küh_v_hu_slr6 = 0.948

                küh_v_ho_slr1 = 0.972
                küh_v_ho_slr2 = 0.966
                küh_v_ho_slr3 = 0.95
                küh_v_ho_slr4 = 0.924
                küh_v_ho_slr5 = 0.91
                küh_v_ho_slr6 = 0.896

            Case 60 To 70
                v_hu = 60
                v_ho = 70

                küh_v_hu_slr1 = 0.972
                küh_v_hu_slr2 = 0.966
                küh_v_hu_slr3 = 0.95
                küh_v_hu_slr4 = 0.924
                küh_v_hu_slr5 = 0.91
                küh_v_hu_slr6 = 0.896

                küh_v_ho_slr1 = 0.959
                küh_v_ho_slr2 = 0.949
                küh_v_ho_slr3 = 0.925
                küh_v_ho_slr4 = 0.886
                küh_v_ho_slr5 = 0.865
                küh_v_ho_slr6 = 0.844

            Case 70 To 80
                v_hu = 70
                v_ho = 80

                küh_v_hu_slr1 = 0.959
                küh_v_hu_slr2 = 0.949
                küh_v_hu_slr3 = 0.925
                küh_v_hu_slr4 = 0.886
                küh_v_hu_slr5 = 0.865
                küh_v_hu_slr6 = 0.844

                küh_v_ho_slr1 = 0.945
                küh_v_ho_slr2 = 0.932
                küh_v_ho_slr3 = 0.9
                küh_v_ho_slr4 = 0.848
                küh_v_ho_slr5 = 0.82
                küh_v_ho_slr6 = 0.792

            ' Above 80 both rows are the 80 row and y becomes 0, so v_h is clamped. Below 20 no
            ' case matches: all table values and both bounds stay 0, and the function returns 0.
            Case Is > 80
                v_hu = 80
                v_ho = 80

                küh_v_hu_slr1 = 0.945
                küh_v_hu_slr2 = 0.932
                küh_v_hu_slr3 = 0.9
                küh_v_hu_slr4 = 0.848
                küh_v_hu_slr5 = 0.82
                küh_v_hu_slr6 = 0.792

                küh_v_ho_slr1 = 0.945
                küh_v_ho_slr2 = 0.932
                küh_v_ho_slr3 = 0.9
                küh_v_ho_slr4 = 0.848
                küh_v_ho_slr5 = 0.82
                küh_v_ho_slr6 = 0.792

        End Select

        'bestimmung des unt. und obereren Zwischenwert slr

        Select Case slr

            ' Unlike Function_Tabelle_27, x is computed from the bounds, because the slr brackets
            ' have unequal widths. Here it is 0.0001, and the widest bracket is 0.003.
            Case 0.00025F To 0.00035F
                slru1 = 0.00025
                slro1 = 0.00035
                x = slro1 - slru1
                küh_v_hu_slru = küh_v_hu_slr1
                küh_v_hu_slro = küh_v_hu_slr2
                küh_v_ho_slru = küh_v_ho_slr1
                küh_v_ho_slro = küh_v_ho_slr2

            Case 0.00035F To 0.0006F
                slru1 = 0.00035
                slro1 = 0.0006
                x = slro1 - slru1
                küh_v_hu_slru = küh_v_hu_slr2
                küh_v_hu_slro = küh_v_hu_slr3
                küh_v_ho_slru = küh_v_ho_slr2
                küh_v_ho_slro = küh_v_ho_slr3

            Case 0.0006F To 0.001F
                slru1 = 0.0006
                slro1 = 0.001
                x = slro1 - slru1
                küh_v_hu_slru = küh_v_hu_slr3
                küh_v_hu_slro = küh_v_hu_slr4
                küh_v_ho_slru = küh_v_ho_slr3
                küh_v_ho_slro = küh_v_ho_slr4

            ' The widest slr bracket, 0.001 to 0.004. A value such as 0.0025 lies halfway between
            ' columns 4 and 5.
            Case 0.001F To 0.004F
                slru1 = 0.001
                slro1 = 0.004
                x = slro1 - slru1
                küh_v_hu_slru = küh_v_hu_slr4
                küh_v_hu_slro = küh_v_hu_slr5
                küh_v_ho_slru = küh_v_ho_slr4
                küh_v_ho_slro = küh_v_ho_slr5

            Case 0.004F To 0.006F
                slru1 = 0.004
                slro1 = 0.006
                x = slro1 - slru1
                küh_v_hu_slru = küh_v_hu_slr5
                küh_v_hu_slro = küh_v_hu_slr6
                küh_v_ho_slru = küh_v_ho_slr5
                küh_v_ho_slro = küh_v_ho_slr6

            ' Above 0.006 both bounds are equal, so x is 0 and column 6 is used as is. Below
            ' 0.00025 no case matches: x, slru1 and the corner values stay 0. kühu and küho are
            ' then 0, so the result is 0 even for a valid v_h.
            Case Is > 0.006F
                slru1 = 0.006
                slro1 = 0.006
                x = slro1 - slru1
                küh_v_hu_slru = küh_v_hu_slr6
                küh_v_hu_slro = küh_v_hu_slr6
                küh_v_ho_slru = küh_v_ho_slr6
                küh_v_ho_slro = küh_v_ho_slr6

        End Select

        ' Interpolation along slr on the lower v_h row. The guard returns the lower corner when x
        ' is 0, so a NaN from 0/0 never reaches the result.
        kühu = küh_v_hu_slru + If(x = 0, 0F, (küh_v_hu_slro - küh_v_hu_slru) / x * (slr - slru1))
        ' The same slr interpolation on the upper v_h row.
        küho = küh_v_ho_slru + If(x = 0, 0F, (küh_v_ho_slro - küh_v_ho_slru) / x * (slr - slru1))
        ' The v_h bracket width is 10 inside the grid and 0 when v_h is clamped above 80 or
        ' matched no case.
        y = v_ho - v_hu

        ' Final interpolation along v_h. Example: v_h 35 takes the midpoint between the 30 row and
        ' the 40 row, which is all 1.
        Function_Tabelle_29 = kühu + If(y = 0, 0F, (küho - kühu) / y * (v_h - v_hu))

    End Function


#End Region
#Region "Neigung Ausrichtung HZ"
    ''' <summary>
    ''' Returns a factor by exact lookup, with no interpolation. Ausrichtung must equal one of 15
    ''' values from −90 to 90, and Neigung must equal one of 10 values from 0 to 90. Any other pair
    ''' leaves the function result unassigned, so it returns the Single default 0. Every Ausrichtung
    ''' row gives 0.66 for Neigung 0.
    ''' </summary>
    Public Function Function_Neigung_Ausrichtung_HZ(ByVal Neigung As Single, Ausrichtung As Single) As Single


        ' Matching is by exact Single equality. −67.5, −22.5, 22.5 and 67.5 are exactly
        ' representable in binary, so they match when passed as such. A near value such as 22.4,
        ' or 10, or anything beyond ±90, falls through and yields 0.
        Select Case Ausrichtung

            Case -90
                ' Inner match on Neigung, using the same ten values in every row. A value between
                ' them, such as 35, yields 0 rather than an interpolated factor.
                Select Case Neigung
                    Case 0 : Function_Neigung_Ausrichtung_HZ = 0.66
                    Case 15 : Function_Neigung_Ausrichtung_HZ = 0.66
                    Case 25 : Function_Neigung_Ausrichtung_HZ = 0.653
                    Case 30 : Function_Neigung_Ausrichtung_HZ = 0.65
                    Case 40 : Function_Neigung_Ausrichtung_HZ = 0.643
                    Case 45 : Function_Neigung_Ausrichtung_HZ = 0.64
                    Case 50 : Function_Neigung_Ausrichtung_HZ = 0.633
                    Case 60 : Function_Neigung_Ausrichtung_HZ = 0.62
                    Case 75 : Function_Neigung_Ausrichtung_HZ = 0.56
                    Case 90 : Function_Neigung_Ausrichtung_HZ = 0.49
                End Select

            Case -67.5
                Select Case Neigung
                    Case 0 : Function_Neigung_Ausrichtung_HZ = 0.66
                    Case 15 : Function_Neigung_Ausrichtung_HZ = 0.713
                    Case 25 : Function_Neigung_Ausrichtung_HZ = 0.736
                    Case 30 : Function_Neigung_Ausrichtung_HZ = 0.748
                    Case 40 : Function_Neigung_Ausrichtung_HZ = 0.761
                    Case 45 : Function_Neigung_Ausrichtung_HZ = 0.768
                    Case 50 : Function_Neigung_Ausrichtung_HZ = 0.763
                    Case 60 : Function_Neigung_Ausrichtung_HZ = 0.755
                    Case 75 : Function_Neigung_Ausrichtung_HZ = 0.71
                    Case 90 : Function_Neigung_Ausrichtung_HZ = 0.625
                End Select

            Case -60
                Select Case Neigung
                    Case 0 : Function_Neigung_Ausrichtung_HZ = 0.66
                    Case 15 : Function_Neigung_Ausrichtung_HZ = 0.73
                    Case 25 : Function_Neigung_Ausrichtung_HZ = 0.763
                    Case 30 : Function_Neigung_Ausrichtung_HZ = 0.78
                    Case 40 : Function_Neigung_Ausrichtung_HZ = 0.8
                    Case 45 : Function_Neigung_Ausrichtung_HZ = 0.81
                    Case 50 : Function_Neigung_Ausrichtung_HZ = 0.807
                    Case 60 : Function_Neigung_Ausrichtung_HZ = 0.8
                    Case 75 : Function_Neigung_Ausrichtung_HZ = 0.76
                    Case 90 : Function_Neigung_Ausrichtung_HZ = 0.67
                End Select

            Case -45
                Select Case Neigung
                    Case 0 : Function_Neigung_Ausrichtung_HZ = 0.66
                    Case 15 : Function_Neigung_Ausrichtung_HZ = 0.753
                    Case 25 : Function_Neigung_Ausrichtung_HZ = 0.806
                    Case 30 : Function_Neigung_Ausrichtung_HZ = 0.833
                    Case 40 : Function_Neigung_Ausrichtung_HZ = 0.863
                    Case 45 : Function_Neigung_Ausrichtung_HZ = 0.878
                    Case 50 : Function_Neigung_Ausrichtung_HZ = 0.879
                    Case 60 : Function_Neigung_Ausrichtung_HZ = 0.883
                    Case 75 : Function_Neigung_Ausrichtung_HZ = 0.843
                    Case 90 : Function_Neigung_Ausrichtung_HZ = 0.738
                End Select

            Case -40
                Select Case Neigung
                    Case 0 : Function_Neigung_Ausrichtung_HZ = 0.66
                    Case 15 : Function_Neigung_Ausrichtung_HZ = 0.76
                    Case 25 : Function_Neigung_Ausrichtung_HZ = 0.82
                    Case 30 : Function_Neigung_Ausrichtung_HZ = 0.85
                    Case 40 : Function_Neigung_Ausrichtung_HZ = 0.883
                    Case 45 : Function_Neigung_Ausrichtung_HZ = 0.9
                    Case 50 : Function_Neigung_Ausrichtung_HZ = 0.903
                    Case 60 : Function_Neigung_Ausrichtung_HZ = 0.91
                    Case 75 : Function_Neigung_Ausrichtung_HZ = 0.87
                    Case 90 : Function_Neigung_Ausrichtung_HZ = 0.76
                End Select

            Case -22.5
                Select Case Neigung
                    Case 0 : Function_Neigung_Ausrichtung_HZ = 0.66
                    Case 15 : Function_Neigung_Ausrichtung_HZ = 0.786
                    Case 25 : Function_Neigung_Ausrichtung_HZ = 0.858
                    Case 30 : Function_Neigung_Ausrichtung_HZ = 0.894
                    Case 40 : Function_Neigung_Ausrichtung_HZ = 0.939
                    Case 45 : Function_Neigung_Ausrichtung_HZ = 0.961
                    Case 50 : Function_Neigung_Ausrichtung_HZ = 0.968
                    Case 60 : Function_Neigung_Ausrichtung_HZ = 0.98
                    Case 75 : Function_Neigung_Ausrichtung_HZ = 0.94
                    Case 90 : Function_Neigung_Ausrichtung_HZ = 0.821
                End Select

            Case -20
                Select Case Neigung
                    Case 0 : Function_Neigung_Ausrichtung_HZ = 0.66
                    Case 15 : Function_Neigung_Ausrichtung_HZ = 0.79
                    Case 25 : Function_Neigung_Ausrichtung_HZ = 0.863
                    Case 30 : Function_Neigung_Ausrichtung_HZ = 0.9
                    Case 40 : Function_Neigung_Ausrichtung_HZ = 0.947
                    Case 45 : Function_Neigung_Ausrichtung_HZ = 0.97
                    Case 50 : Function_Neigung_Ausrichtung_HZ = 0.977
                    Case 60 : Function_Neigung_Ausrichtung_HZ = 0.99
                    Case 75 : Function_Neigung_Ausrichtung_HZ = 0.95
                    Case 90 : Function_Neigung_Ausrichtung_HZ = 0.83
                End Select

            ' The only row that reaches 1 or more. Example: Neigung 45 gives 1, 60 gives 1.02, and
            ' the value drops to 0.86 at 90.
            Case 0
                Select Case Neigung
                    Case 0 : Function_Neigung_Ausrichtung_HZ = 0.66
                    Case 15 : Function_Neigung_Ausrichtung_HZ = 0.81
                    Case 25 : Function_Neigung_Ausrichtung_HZ = 0.89
                    Case 30 : Function_Neigung_Ausrichtung_HZ = 0.93
                    Case 40 : Function_Neigung_Ausrichtung_HZ = 0.977
                    Case 45 : Function_Neigung_Ausrichtung_HZ = 1
                    Case 50 : Function_Neigung_Ausrichtung_HZ = 1.007
                    Case 60 : Function_Neigung_Ausrichtung_HZ = 1.02
                    Case 75 : Function_Neigung_Ausrichtung_HZ = 0.99
                    Case 90 : Function_Neigung_Ausrichtung_HZ = 0.86
                End Select

            Case 20
                Select Case Neigung
                    Case 0 : Function_Neigung_Ausrichtung_HZ = 0.66
                    Case 15 : Function_Neigung_Ausrichtung_HZ = 0.8
                    Case 25 : Function_Neigung_Ausrichtung_HZ = 0.88
                    Case 30 : Function_Neigung_Ausrichtung_HZ = 0.92
                    Case 40 : Function_Neigung_Ausrichtung_HZ = 0.96
                    Case 45 : Function_Neigung_Ausrichtung_HZ = 0.98
                    Case 50 : Function_Neigung_Ausrichtung_HZ = 0.99
                    Case 60 : Function_Neigung_Ausrichtung_HZ = 1.01
                    Case 75 : Function_Neigung_Ausrichtung_HZ = 0.98
                    Case 90 : Function_Neigung_Ausrichtung_HZ = 0.86
                End Select

            Case 22.5
                Select Case Neigung
                    Case 0 : Function_Neigung_Ausrichtung_HZ = 0.66
                    Case 15 : Function_Neigung_Ausrichtung_HZ = 0.798
                    Case 25 : Function_Neigung_Ausrichtung_HZ = 0.876
                    Case 30 : Function_Neigung_Ausrichtung_HZ = 0.915
                    Case 40 : Function_Neigung_Ausrichtung_HZ = 0.955
                    Case 45 : Function_Neigung_Ausrichtung_HZ = 0.975
                    Case 50 : Function_Neigung_Ausrichtung_HZ = 0.984
                    Case 60 : Function_Neigung_Ausrichtung_HZ = 1.003
                    Case 75 : Function_Neigung_Ausrichtung_HZ = 0.973
                    Case 90 : Function_Neigung_Ausrichtung_HZ = 0.855
                End Select

            Case 40
                Select Case Neigung
                    Case 0 : Function_Neigung_Ausrichtung_HZ = 0.66
                    Case 15 : Function_Neigung_Ausrichtung_HZ = 0.78
                    Case 25 : Function_Neigung_Ausrichtung_HZ = 0.847
                    Case 30 : Function_Neigung_Ausrichtung_HZ = 0.88
                    Case 40 : Function_Neigung_Ausrichtung_HZ = 0.92
                    Case 45 : Function_Neigung_Ausrichtung_HZ = 0.94
                    Case 50 : Function_Neigung_Ausrichtung_HZ = 0.943
                    Case 60 : Function_Neigung_Ausrichtung_HZ = 0.95
                    Case 75 : Function_Neigung_Ausrichtung_HZ = 0.92
                    Case 90 : Function_Neigung_Ausrichtung_HZ = 0.82
                End Select

            Case 45
                Select Case Neigung
                    Case 0 : Function_Neigung_Ausrichtung_HZ = 0.66
                    Case 15 : Function_Neigung_Ausrichtung_HZ = 0.773
                    Case 25 : Function_Neigung_Ausrichtung_HZ = 0.834
                    Case 30 : Function_Neigung_Ausrichtung_HZ = 0.865
                    Case 40 : Function_Neigung_Ausrichtung_HZ = 0.902
                    Case 45 : Function_Neigung_Ausrichtung_HZ = 0.92
                    Case 50 : Function_Neigung_Ausrichtung_HZ = 0.923
                    Case 60 : Function_Neigung_Ausrichtung_HZ = 0.928
                    Case 75 : Function_Neigung_Ausrichtung_HZ = 0.895
                    Case 90 : Function_Neigung_Ausrichtung_HZ = 0.803
                End Select

            Case 60
                Select Case Neigung
                    Case 0 : Function_Neigung_Ausrichtung_HZ = 0.66
                    Case 15 : Function_Neigung_Ausrichtung_HZ = 0.75
                    Case 25 : Function_Neigung_Ausrichtung_HZ = 0.797
                    Case 30 : Function_Neigung_Ausrichtung_HZ = 0.82
                    Case 40 : Function_Neigung_Ausrichtung_HZ = 0.847
                    Case 45 : Function_Neigung_Ausrichtung_HZ = 0.86
                    Case 50 : Function_Neigung_Ausrichtung_HZ = 0.86
                    Case 60 : Function_Neigung_Ausrichtung_HZ = 0.86
                    Case 75 : Function_Neigung_Ausrichtung_HZ = 0.82
                    Case 90 : Function_Neigung_Ausrichtung_HZ = 0.75
                End Select

            Case 67.5
                Select Case Neigung
                    Case 0 : Function_Neigung_Ausrichtung_HZ = 0.66
                    Case 15 : Function_Neigung_Ausrichtung_HZ = 0.733
                    Case 25 : Function_Neigung_Ausrichtung_HZ = 0.771
                    Case 30 : Function_Neigung_Ausrichtung_HZ = 0.79
                    Case 40 : Function_Neigung_Ausrichtung_HZ = 0.81
                    Case 45 : Function_Neigung_Ausrichtung_HZ = 0.82
                    Case 50 : Function_Neigung_Ausrichtung_HZ = 0.818
                    Case 60 : Function_Neigung_Ausrichtung_HZ = 0.815
                    Case 75 : Function_Neigung_Ausrichtung_HZ = 0.775
                    Case 90 : Function_Neigung_Ausrichtung_HZ = 0.705
                End Select

            ' Last row. At Ausrichtung 90 the factors stay between 0.57 and 0.7 across all Neigung
            ' values.
            Case 90
                Select Case Neigung
                    Case 0 : Function_Neigung_Ausrichtung_HZ = 0.66
                    Case 15 : Function_Neigung_Ausrichtung_HZ = 0.68
                    Case 25 : Function_Neigung_Ausrichtung_HZ = 0.693
                    Case 30 : Function_Neigung_Ausrichtung_HZ = 0.7
                    Case 40 : Function_Neigung_Ausrichtung_HZ = 0.7
                    Case 45 : Function_Neigung_Ausrichtung_HZ = 0.7
                    Case 50 : Function_Neigung_Ausrichtung_HZ = 0.693
                    Case 60 : Function_Neigung_Ausrichtung_HZ = 0.68
                    Case 75 : Function_Neigung_Ausrichtung_HZ = 0.64
                    Case 90 : Function_Neigung_Ausrichtung_HZ = 0.57
                End Select

        End Select


    End Function

#End Region


End Class
