' Returns one monthly value from the table read by Function_Solar_Tabelle_16, for any integer
' orientation from -180 to 180 and any tilt from 0 to 90. The table's grid has orientations in
' 45-degree steps from -135 to 180 and tilts at 0, 30, 45, 60 and 90. A grid point is looked up
' directly, and an off-grid tilt on a grid orientation is interpolated linearly in one dimension.
' An off-grid orientation is interpolated bilinearly: first along the tilt at the two neighbouring
' orientation columns, then between those two results along the orientation. Monat is passed
' unchanged to every lookup, and inputs outside both ranges match no branch and yield 0.
Imports DLL_Structure


Partial Public Class Class_18599_8_2018

    ' --------------------------------------------------------------------------------------
    ' Funktion: Abrufen der Tabellenwerte für das Produkt Einstrahlung x Transmission
    ' --------------------------------------------------------------------------------------

    Public Function Function_Solar_Tabelle_16_Zwischenwerte(Monat As Integer, Orientierung As Integer, Neigung As Integer) As Single


        ' Variablen 
        ' --------------------
        Dim WertA_ As Single = 0    ' X-Wert
        ' W0n_ and W30n_ hold the table values at the lower and upper neighbouring grid tilt for
        ' the orientation column nearer to 0, whatever that tilt pair is. W0u_ and W45u_ hold the
        ' same tilt pair for the other orientation column. W0_ and W45_ are the tilt-interpolated
        ' values at those two columns. All start at 0, and WertA_ keeps that 0 when no branch
        ' assigns it.
        Dim W0n_ As Single = 0      ' Interpol 1. Ordnung
        Dim W30n_ As Single = 0     ' Interpol 1. Ordnung
        Dim W0u_ As Single = 0      ' Interpol 1. Ordnung
        Dim W45u_ As Single = 0     ' Interpol 1. Ordnung
        Dim W0_ As Single = 0       ' Interpol 2. Ordnung
        Dim W45_ As Single = 0      ' Interpol 2. Ordnung


        ' Select Case runs only the first matching branch, so the exact-grid list must stay first.
        ' Boundary orientations such as 45 or -90 also lie inside the ranges below, but they are
        ' handled here as plain grid columns. The ranges therefore only see off-grid values, apart
        ' from -180, which is not in the list and falls through to the last range.
        Select Case Orientierung

            Case 0, 45, 90, 135, 180, -135, -90, -45

                ' The same ordering rule applies to the tilt: the five grid tilts are caught
                ' first, so the ranges in the Case Else only receive tilts strictly between two
                ' grid tilts.
                Select Case Neigung

                    Case 0, 30, 45, 60, 90

                        ' This is the only path that passes Orientierung and Neigung straight to
                        ' the table, with no interpolation.
                        WertA_ = Function_Solar_Tabelle_16(Monat, Orientierung, Neigung)

                    Case Else

                        ' One-dimensional interpolation along the tilt within this fixed
                        ' orientation column. Each range spans two neighbouring grid tilts, and
                        ' the divisor is the width of that span (30 or 15), so the factor (Neigung
                        ' minus the lower tilt) divided by the width runs from 0 to 1. A tilt
                        ' below 0 or above 90 matches no range and leaves WertA_ at 0.
                        Select Case Neigung
                            Case 0 To 30
                                W0n_ = Function_Solar_Tabelle_16(Monat, Orientierung, 0)
                                W30n_ = Function_Solar_Tabelle_16(Monat, Orientierung, 30)
                                ' For Neigung 10 the factor is 10/30, giving one third of the way
                                ' from the 0 value to the 30 value. The difference is a Single, so
                                ' the division is floating point and does not truncate the integer
                                ' angle.
                                WertA_ = W0n_ + (W30n_ - W0n_) / 30 * (Neigung - 0)

                            Case 30 To 45
                                W0n_ = Function_Solar_Tabelle_16(Monat, Orientierung, 30)
                                W30n_ = Function_Solar_Tabelle_16(Monat, Orientierung, 45)
                                ' For Neigung 40 the factor is 10/15, so the 45 value gets two
                                ' thirds of the weight and the 30 value one third.
                                WertA_ = W0n_ + (W30n_ - W0n_) / 15 * (Neigung - 30)

                            Case 45 To 60
                                W0n_ = Function_Solar_Tabelle_16(Monat, Orientierung, 45)
                                W30n_ = Function_Solar_Tabelle_16(Monat, Orientierung, 60)
                                WertA_ = W0n_ + (W30n_ - W0n_) / 15 * (Neigung - 45)

                            Case 60 To 90
                                W0n_ = Function_Solar_Tabelle_16(Monat, Orientierung, 60)
                                W30n_ = Function_Solar_Tabelle_16(Monat, Orientierung, 90)
                                ' For Neigung 75 the factor is 15/30, which gives the midpoint
                                ' between the 60 and 90 values.
                                WertA_ = W0n_ + (W30n_ - W0n_) / 30 * (Neigung - 60)

                        End Select
                End Select


            ' Off-grid orientation between 0 and 45, which in practice is 1 to 44 because the
            ' exact list caught both ends. Both columns use the same tilt bracket, so the final
            ' step mixes values that belong to the same tilt.
            Case 0 To 45

                ' Grid tilts also reach these ranges, for example 30 matches Case 0 To 30. In that
                ' case the tilt factor becomes exactly 1 or 0, and the step reduces to the table
                ' value, so no separate exact-tilt branch is needed.
                Select Case Neigung

                    Case 0 To 30
                        W0n_ = Function_Solar_Tabelle_16(Monat, 0, 0)
                        W30n_ = Function_Solar_Tabelle_16(Monat, 0, 30)
                        ' Tilt interpolation along the 0-degree column.
                        W0_ = W0n_ + (W30n_ - W0n_) / 30 * (Neigung - 0)
                        W0u_ = Function_Solar_Tabelle_16(Monat, 45, 0)
                        W45u_ = Function_Solar_Tabelle_16(Monat, 45, 30)
                        ' Same tilt factor, applied along the 45-degree column.
                        W45_ = W0u_ + (W45u_ - W0u_) / 30 * (Neigung - 0)
                        ' Orientation step across the 45-degree gap, with offset Orientierung - 0.
                        ' For example, Orientierung 20 with Neigung 10 puts 20/45 of the weight on
                        ' the 45-degree value and 25/45 on the 0-degree value, each already taken
                        ' one third of the way from tilt 0 to tilt 30.
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung - 0)

                    Case 30 To 45
                        W0n_ = Function_Solar_Tabelle_16(Monat, 0, 30)
                        W30n_ = Function_Solar_Tabelle_16(Monat, 0, 45)
                        ' The tilt bracket is 30 to 45, so the width is 15. The names W0n_ and
                        ' W30n_ keep their spelling but hold the 30 and 45 values here.
                        W0_ = W0n_ + (W30n_ - W0n_) / 15 * (Neigung - 30)
                        W0u_ = Function_Solar_Tabelle_16(Monat, 45, 30)
                        W45u_ = Function_Solar_Tabelle_16(Monat, 45, 45)
                        W45_ = W0u_ + (W45u_ - W0u_) / 15 * (Neigung - 30)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung - 0)

                    Case 45 To 60
                        W0n_ = Function_Solar_Tabelle_16(Monat, 0, 45)
                        W30n_ = Function_Solar_Tabelle_16(Monat, 0, 60)
                        W0_ = W0n_ + (W30n_ - W0n_) / 15 * (Neigung - 45)
                        W0u_ = Function_Solar_Tabelle_16(Monat, 45, 45)
                        W45u_ = Function_Solar_Tabelle_16(Monat, 45, 60)
                        W45_ = W0u_ + (W45u_ - W0u_) / 15 * (Neigung - 45)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung - 0)

                    Case 60 To 90
                        W0n_ = Function_Solar_Tabelle_16(Monat, 0, 60)
                        W30n_ = Function_Solar_Tabelle_16(Monat, 0, 90)
                        ' Neigung 90 lands in this range as well. Its factor (90 - 60) / 30 = 1
                        ' yields exactly the 90 value in each column before the orientation step.
                        W0_ = W0n_ + (W30n_ - W0n_) / 30 * (Neigung - 60)
                        W0u_ = Function_Solar_Tabelle_16(Monat, 45, 60)
                        W45u_ = Function_Solar_Tabelle_16(Monat, 45, 90)
                        W45_ = W0u_ + (W45u_ - W0u_) / 30 * (Neigung - 60)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung - 0)

                End Select


            ' Offset Orientierung - 45 makes the factor 0 at 45 and 1 at 90. For example, 60 gives
            ' 15/45, one third of the way toward the 90-degree column.
            Case 45 To 90

                Select Case Neigung

                    Case 0 To 30
                        W0n_ = Function_Solar_Tabelle_16(Monat, 45, 0)
                        W30n_ = Function_Solar_Tabelle_16(Monat, 45, 30)
                        W0_ = W0n_ + (W30n_ - W0n_) / 30 * (Neigung - 0)
                        W0u_ = Function_Solar_Tabelle_16(Monat, 90, 0)
                        W45u_ = Function_Solar_Tabelle_16(Monat, 90, 30)
                        W45_ = W0u_ + (W45u_ - W0u_) / 30 * (Neigung - 0)
                        ' Same divisor of 45 as every orientation step, because every pair of
                        ' neighbouring grid columns is 45 degrees apart.
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung - 45)

                    Case 30 To 45
                        W0n_ = Function_Solar_Tabelle_16(Monat, 45, 30)
                        W30n_ = Function_Solar_Tabelle_16(Monat, 45, 45)
                        W0_ = W0n_ + (W30n_ - W0n_) / 15 * (Neigung - 30)
                        W0u_ = Function_Solar_Tabelle_16(Monat, 90, 30)
                        W45u_ = Function_Solar_Tabelle_16(Monat, 90, 45)
                        W45_ = W0u_ + (W45u_ - W0u_) / 15 * (Neigung - 30)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung - 45)

                    Case 45 To 60
                        W0n_ = Function_Solar_Tabelle_16(Monat, 45, 45)
                        W30n_ = Function_Solar_Tabelle_16(Monat, 45, 60)
                        W0_ = W0n_ + (W30n_ - W0n_) / 15 * (Neigung - 45)
                        W0u_ = Function_Solar_Tabelle_16(Monat, 90, 45)
                        W45u_ = Function_Solar_Tabelle_16(Monat, 90, 60)
                        W45_ = W0u_ + (W45u_ - W0u_) / 15 * (Neigung - 45)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung - 45)

                    Case 60 To 90
                        W0n_ = Function_Solar_Tabelle_16(Monat, 45, 60)
                        W30n_ = Function_Solar_Tabelle_16(Monat, 45, 90)
                        W0_ = W0n_ + (W30n_ - W0n_) / 30 * (Neigung - 60)
                        W0u_ = Function_Solar_Tabelle_16(Monat, 90, 60)
                        W45u_ = Function_Solar_Tabelle_16(Monat, 90, 90)
                        W45_ = W0u_ + (W45u_ - W0u_) / 30 * (Neigung - 60)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung - 45)

                End Select


            ' Offset Orientierung - 90. For example, 100 gives 10/45 of the way from the 90 column
            ' toward the 135 column.
            Case 90 To 135

                Select Case Neigung

                    Case 0 To 30
                        W0n_ = Function_Solar_Tabelle_16(Monat, 90, 0)
                        W30n_ = Function_Solar_Tabelle_16(Monat, 90, 30)
                        W0_ = W0n_ + (W30n_ - W0n_) / 30 * (Neigung - 0)
                        W0u_ = Function_Solar_Tabelle_16(Monat, 135, 0)
                        W45u_ = Function_Solar_Tabelle_16(Monat, 135, 30)
                        W45_ = W0u_ + (W45u_ - W0u_) / 30 * (Neigung - 0)
                        ' The factor reaches 1 only at 135, which the exact list already handles.
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung - 90)

                    Case 30 To 45
                        W0n_ = Function_Solar_Tabelle_16(Monat, 90, 30)
                        W30n_ = Function_Solar_Tabelle_16(Monat, 90, 45)
                        W0_ = W0n_ + (W30n_ - W0n_) / 15 * (Neigung - 30)
                        W0u_ = Function_Solar_Tabelle_16(Monat, 135, 30)
                        W45u_ = Function_Solar_Tabelle_16(Monat, 135, 45)
                        W45_ = W0u_ + (W45u_ - W0u_) / 15 * (Neigung - 30)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung - 90)

                    Case 45 To 60
                        W0n_ = Function_Solar_Tabelle_16(Monat, 90, 45)
                        W30n_ = Function_Solar_Tabelle_16(Monat, 90, 60)
                        W0_ = W0n_ + (W30n_ - W0n_) / 15 * (Neigung - 45)
                        W0u_ = Function_Solar_Tabelle_16(Monat, 135, 45)
                        W45u_ = Function_Solar_Tabelle_16(Monat, 135, 60)
                        W45_ = W0u_ + (W45u_ - W0u_) / 15 * (Neigung - 45)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung - 90)

                    Case 60 To 90
                        W0n_ = Function_Solar_Tabelle_16(Monat, 90, 60)
                        W30n_ = Function_Solar_Tabelle_16(Monat, 90, 90)
                        W0_ = W0n_ + (W30n_ - W0n_) / 30 * (Neigung - 60)
                        W0u_ = Function_Solar_Tabelle_16(Monat, 135, 60)
                        W45u_ = Function_Solar_Tabelle_16(Monat, 135, 90)
                        W45_ = W0u_ + (W45u_ - W0u_) / 30 * (Neigung - 60)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung - 90)

                End Select


            ' The 180 column is the last positive grid column. For example, 170 gives 35/45 of the
            ' way from 135 toward 180.
            Case 135 To 180

                Select Case Neigung

                    Case 0 To 30
                        W0n_ = Function_Solar_Tabelle_16(Monat, 135, 0)
                        W30n_ = Function_Solar_Tabelle_16(Monat, 135, 30)
                        W0_ = W0n_ + (W30n_ - W0n_) / 30 * (Neigung - 0)
                        W0u_ = Function_Solar_Tabelle_16(Monat, 180, 0)
                        W45u_ = Function_Solar_Tabelle_16(Monat, 180, 30)
                        W45_ = W0u_ + (W45u_ - W0u_) / 30 * (Neigung - 0)
                        ' Offset Orientierung - 135 keeps the factor between 0 and 1 for 136 to
                        ' 179.
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung - 135)

                    Case 30 To 45
                        W0n_ = Function_Solar_Tabelle_16(Monat, 135, 30)
                        W30n_ = Function_Solar_Tabelle_16(Monat, 135, 45)
                        W0_ = W0n_ + (W30n_ - W0n_) / 15 * (Neigung - 30)
                        W0u_ = Function_Solar_Tabelle_16(Monat, 180, 30)
                        W45u_ = Function_Solar_Tabelle_16(Monat, 180, 45)
                        W45_ = W0u_ + (W45u_ - W0u_) / 15 * (Neigung - 30)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung - 135)

                    Case 45 To 60
                        W0n_ = Function_Solar_Tabelle_16(Monat, 135, 45)
                        W30n_ = Function_Solar_Tabelle_16(Monat, 135, 60)
                        W0_ = W0n_ + (W30n_ - W0n_) / 15 * (Neigung - 45)
                        W0u_ = Function_Solar_Tabelle_16(Monat, 180, 45)
                        W45u_ = Function_Solar_Tabelle_16(Monat, 180, 60)
                        W45_ = W0u_ + (W45u_ - W0u_) / 15 * (Neigung - 45)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung - 135)

                    Case 60 To 90
                        W0n_ = Function_Solar_Tabelle_16(Monat, 135, 60)
                        W30n_ = Function_Solar_Tabelle_16(Monat, 135, 90)
                        W0_ = W0n_ + (W30n_ - W0n_) / 30 * (Neigung - 60)
                        W0u_ = Function_Solar_Tabelle_16(Monat, 180, 60)
                        W45u_ = Function_Solar_Tabelle_16(Monat, 180, 90)
                        W45_ = W0u_ + (W45u_ - W0u_) / 30 * (Neigung - 60)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung - 135)

                End Select


            ' Negative orientations mirror the positive ones. The second column is the more
            ' negative grid column, and the offset is the magnitude of Orientierung minus the
            ' magnitude of the column nearer 0. The factor therefore grows as the angle moves away
            ' from 0.
            Case -45 To 0

                Select Case Neigung

                    Case 0 To 30
                        W0n_ = Function_Solar_Tabelle_16(Monat, 0, 0)
                        W30n_ = Function_Solar_Tabelle_16(Monat, 0, 30)
                        W0_ = W0n_ + (W30n_ - W0n_) / 30 * (Neigung - 0)
                        W0u_ = Function_Solar_Tabelle_16(Monat, -45, 0)
                        W45u_ = Function_Solar_Tabelle_16(Monat, -45, 30)
                        W45_ = W0u_ + (W45u_ - W0u_) / 30 * (Neigung - 0)
                        ' Orientierung * -1 + 0 is the magnitude of the angle. For example, -20
                        ' gives 20/45 of the way from the 0 column toward the -45 column.
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung * -1 + 0)

                    Case 30 To 45
                        W0n_ = Function_Solar_Tabelle_16(Monat, 0, 30)
                        W30n_ = Function_Solar_Tabelle_16(Monat, 0, 45)
                        W0_ = W0n_ + (W30n_ - W0n_) / 15 * (Neigung - 30)
                        W0u_ = Function_Solar_Tabelle_16(Monat, -45, 30)
                        W45u_ = Function_Solar_Tabelle_16(Monat, -45, 45)
                        W45_ = W0u_ + (W45u_ - W0u_) / 15 * (Neigung - 30)
                        ' Tilt handling is identical to the positive side; only the column
                        ' arguments and the sign of the offset differ.
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung * -1 + 0)

                    Case 45 To 60
                        W0n_ = Function_Solar_Tabelle_16(Monat, 0, 45)
                        W30n_ = Function_Solar_Tabelle_16(Monat, 0, 60)
                        W0_ = W0n_ + (W30n_ - W0n_) / 15 * (Neigung - 45)
                        W0u_ = Function_Solar_Tabelle_16(Monat, -45, 45)
                        W45u_ = Function_Solar_Tabelle_16(Monat, -45, 60)
                        W45_ = W0u_ + (W45u_ - W0u_) / 15 * (Neigung - 45)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung * -1 + 0)

                    Case 60 To 90
                        W0n_ = Function_Solar_Tabelle_16(Monat, 0, 60)
                        W30n_ = Function_Solar_Tabelle_16(Monat, 0, 90)
                        W0_ = W0n_ + (W30n_ - W0n_) / 30 * (Neigung - 60)
                        W0u_ = Function_Solar_Tabelle_16(Monat, -45, 60)
                        W45u_ = Function_Solar_Tabelle_16(Monat, -45, 90)
                        W45_ = W0u_ + (W45u_ - W0u_) / 30 * (Neigung - 60)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung * -1 + 0)

                End Select


            ' Offset is the magnitude minus 45. For example, -60 gives 60 - 45 = 15, so 15/45, one
            ' third of the way from -45 toward -90.
            Case -90 To -45

                Select Case Neigung

                    Case 0 To 30
                        W0n_ = Function_Solar_Tabelle_16(Monat, -45, 0)
                        W30n_ = Function_Solar_Tabelle_16(Monat, -45, 30)
                        W0_ = W0n_ + (W30n_ - W0n_) / 30 * (Neigung - 0)
                        W0u_ = Function_Solar_Tabelle_16(Monat, -90, 0)
                        W45u_ = Function_Solar_Tabelle_16(Monat, -90, 30)
                        W45_ = W0u_ + (W45u_ - W0u_) / 30 * (Neigung - 0)
                        ' At -89 the factor is 44/45; -90 itself never arrives here because the
                        ' exact list takes it.
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung * -1 - 45)

                    Case 30 To 45
                        W0n_ = Function_Solar_Tabelle_16(Monat, -45, 30)
                        W30n_ = Function_Solar_Tabelle_16(Monat, -45, 45)
                        W0_ = W0n_ + (W30n_ - W0n_) / 15 * (Neigung - 30)
                        W0u_ = Function_Solar_Tabelle_16(Monat, -90, 30)
                        W45u_ = Function_Solar_Tabelle_16(Monat, -90, 45)
                        W45_ = W0u_ + (W45u_ - W0u_) / 15 * (Neigung - 30)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung * -1 - 45)

                    Case 45 To 60
                        W0n_ = Function_Solar_Tabelle_16(Monat, -45, 45)
                        W30n_ = Function_Solar_Tabelle_16(Monat, -45, 60)
                        W0_ = W0n_ + (W30n_ - W0n_) / 15 * (Neigung - 45)
                        W0u_ = Function_Solar_Tabelle_16(Monat, -90, 45)
                        W45u_ = Function_Solar_Tabelle_16(Monat, -90, 60)
                        W45_ = W0u_ + (W45u_ - W0u_) / 15 * (Neigung - 45)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung * -1 - 45)

                    Case 60 To 90
                        W0n_ = Function_Solar_Tabelle_16(Monat, -45, 60)
                        W30n_ = Function_Solar_Tabelle_16(Monat, -45, 90)
                        W0_ = W0n_ + (W30n_ - W0n_) / 30 * (Neigung - 60)
                        W0u_ = Function_Solar_Tabelle_16(Monat, -90, 60)
                        W45u_ = Function_Solar_Tabelle_16(Monat, -90, 90)
                        W45_ = W0u_ + (W45u_ - W0u_) / 30 * (Neigung - 60)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung * -1 - 45)

                End Select


            ' Offset is the magnitude minus 90. For example, -100 gives 10/45 of the way from -90
            ' toward -135.
            Case -135 To -90

                Select Case Neigung

                    Case 0 To 30
                        W0n_ = Function_Solar_Tabelle_16(Monat, -90, 0)
                        W30n_ = Function_Solar_Tabelle_16(Monat, -90, 30)
                        W0_ = W0n_ + (W30n_ - W0n_) / 30 * (Neigung - 0)
                        W0u_ = Function_Solar_Tabelle_16(Monat, -135, 0)
                        W45u_ = Function_Solar_Tabelle_16(Monat, -135, 30)
                        W45_ = W0u_ + (W45u_ - W0u_) / 30 * (Neigung - 0)
                        ' Same pattern, shifted one 45-degree step further from 0.
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung * -1 - 90)

                    Case 30 To 45
                        W0n_ = Function_Solar_Tabelle_16(Monat, -90, 30)
                        W30n_ = Function_Solar_Tabelle_16(Monat, -90, 45)
                        W0_ = W0n_ + (W30n_ - W0n_) / 15 * (Neigung - 30)
                        W0u_ = Function_Solar_Tabelle_16(Monat, -135, 30)
                        W45u_ = Function_Solar_Tabelle_16(Monat, -135, 45)
                        W45_ = W0u_ + (W45u_ - W0u_) / 15 * (Neigung - 30)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung * -1 - 90)

                    Case 45 To 60
                        W0n_ = Function_Solar_Tabelle_16(Monat, -90, 45)
                        W30n_ = Function_Solar_Tabelle_16(Monat, -90, 60)
                        W0_ = W0n_ + (W30n_ - W0n_) / 15 * (Neigung - 45)
                        W0u_ = Function_Solar_Tabelle_16(Monat, -135, 45)
                        W45u_ = Function_Solar_Tabelle_16(Monat, -135, 60)
                        W45_ = W0u_ + (W45u_ - W0u_) / 15 * (Neigung - 45)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung * -1 - 90)

                    Case 60 To 90
                        W0n_ = Function_Solar_Tabelle_16(Monat, -90, 60)
                        W30n_ = Function_Solar_Tabelle_16(Monat, -90, 90)
                        W0_ = W0n_ + (W30n_ - W0n_) / 30 * (Neigung - 60)
                        W0u_ = Function_Solar_Tabelle_16(Monat, -135, 60)
                        W45u_ = Function_Solar_Tabelle_16(Monat, -135, 90)
                        W45_ = W0u_ + (W45u_ - W0u_) / 30 * (Neigung - 60)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung * -1 - 90)

                End Select


            ' The grid has no -180 column, so the far column used here is 180, the same direction.
            ' Because -180 is not in the exact list, it lands in this range.
            Case -180 To -135

                Select Case Neigung

                    Case 0 To 30
                        W0n_ = Function_Solar_Tabelle_16(Monat, -135, 0)
                        W30n_ = Function_Solar_Tabelle_16(Monat, -135, 30)
                        W0_ = W0n_ + (W30n_ - W0n_) / 30 * (Neigung - 0)
                        ' The positive 180 column is read here in place of a negative one.
                        W0u_ = Function_Solar_Tabelle_16(Monat, 180, 0)
                        W45u_ = Function_Solar_Tabelle_16(Monat, 180, 30)
                        W45_ = W0u_ + (W45u_ - W0u_) / 30 * (Neigung - 0)
                        ' For example, -150 gives 150 - 135 = 15, so one third of the way toward
                        ' the 180 column. For -180 the factor is 45/45 = 1, so the result equals
                        ' the tilt-interpolated 180 value, the same value Orientierung 180
                        ' produces up to Single rounding.
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung * -1 - 135)

                    Case 30 To 45
                        W0n_ = Function_Solar_Tabelle_16(Monat, -135, 30)
                        W30n_ = Function_Solar_Tabelle_16(Monat, -135, 45)
                        W0_ = W0n_ + (W30n_ - W0n_) / 15 * (Neigung - 30)
                        W0u_ = Function_Solar_Tabelle_16(Monat, 180, 30)
                        W45u_ = Function_Solar_Tabelle_16(Monat, 180, 45)
                        W45_ = W0u_ + (W45u_ - W0u_) / 15 * (Neigung - 30)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung * -1 - 135)

                    Case 45 To 60
                        W0n_ = Function_Solar_Tabelle_16(Monat, -135, 45)
                        W30n_ = Function_Solar_Tabelle_16(Monat, -135, 60)
                        W0_ = W0n_ + (W30n_ - W0n_) / 15 * (Neigung - 45)
                        W0u_ = Function_Solar_Tabelle_16(Monat, 180, 45)
                        W45u_ = Function_Solar_Tabelle_16(Monat, 180, 60)
                        W45_ = W0u_ + (W45u_ - W0u_) / 15 * (Neigung - 45)
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung * -1 - 135)

                    Case 60 To 90
                        W0n_ = Function_Solar_Tabelle_16(Monat, -135, 60)
                        W30n_ = Function_Solar_Tabelle_16(Monat, -135, 90)
                        W0_ = W0n_ + (W30n_ - W0n_) / 30 * (Neigung - 60)
                        W0u_ = Function_Solar_Tabelle_16(Monat, 180, 60)
                        W45u_ = Function_Solar_Tabelle_16(Monat, 180, 90)
                        W45_ = W0u_ + (W45u_ - W0u_) / 30 * (Neigung - 60)
                        ' At -180 with Neigung 90 both factors are 1, so the result is the table
                        ' value at orientation 180 and tilt 90.
                        WertA_ = W0_ + (W45_ - W0_) / 45 * (Orientierung * -1 - 135)

                End Select

        End Select

        ' The result is 0 when Orientierung lies outside -180 to 180 or Neigung lies outside 0 to
        ' 90, because no branch assigns WertA_ in those cases.
        Return WertA_


    End Function


End Class
