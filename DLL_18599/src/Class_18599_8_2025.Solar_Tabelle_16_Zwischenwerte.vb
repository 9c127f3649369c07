' Computes a Single value for a given month, orientation and tilt from Function_Solar_Tabelle_16.
' That function is only ever called here at orientations 0, ±45, ±90, ±135 and 180 and at tilts 0,
' 30, 45, 60 and 90. When both angles lie on that grid, the table value is returned directly. When
' only the tilt lies between grid rows, the two neighbouring rows are blended linearly. When the
' orientation lies off the grid, each of the two neighbouring orientation columns is first blended
' over tilt, and the two results are then blended over orientation, which is bilinear
' interpolation. The month is passed to every lookup unchanged, and nothing is kept between calls.
Imports System.Math
Imports DLL_18599.Class_Temperatur_Zone_18599
Imports DLL_18599.Class_Monatswerte_Bilanzierung
Imports DLL_18599.Class_Verluste
Imports DLL_18599.Class_Bereich_der_Luftheizung
Imports DLL_18599.Class_Lüftungsanlage
Imports DLL_18599.Class_Verluste_HTL_Verteilnetz
Imports DLL_18599.Class_Wärmequellen
Imports DLL_18599.Class_Hilfsenergie
Imports DLL_18599.Class_Solartabelle
Imports DLL_18599.Class_TWE
Imports DLL_18599.Class_Verluste_Trinkwasser
Imports DLL_18599.Class_Verluste_TWE

Partial Public Class Class_18599_8_2025

    ''' <summary>
    ''' Monat goes to every table lookup untouched, while Orientierung and Neigung select the grid
    ''' cell. Both angles are Integer, so only whole degrees arrive. The code handles Orientierung
    ''' from -180 to 180 and Neigung from 0 to 90. A value outside either range matches none of the
    ''' Case branches below, so Tab_Solar_Strahlung keeps its initial 0 and 0 is returned. Depending
    ''' on the cell, the method makes one, two or four lookups.
    ''' </summary>
    Function Function_Solar_Tabelle_16_Zwischenwerte(Monat As Integer, Orientierung As Integer, Neigung As Integer) As Single

        Function_Solar_Tabelle_16_Zwischenwerte = 0

        ' Holds the result. It is only set inside a matching Case branch, so it stays 0 when no
        ' branch applies, and its final value is what the method returns.
        Dim Tab_Solar_Strahlung As Single = 0
        ' Tab_Solar_Strahlung_1 and _2 are the two tilt rows of the first column, which is the one
        ' nearer 0°. Tab_Solar_Strahlung_3 is their blend at the requested tilt. The
        ' grid-orientation branch uses only _1 and _2 and writes its blend straight into
        ' Tab_Solar_Strahlung.
        Dim Tab_Solar_Strahlung_1 As Single = 0
        Dim Tab_Solar_Strahlung_2 As Single = 0
        Dim Tab_Solar_Strahlung_3 As Single = 0
        ' Tab_Solar_Strahlung_4 to _6 do the same for the second column, the one farther from 0°.
        ' They are only used when the orientation lies between grid columns.
        Dim Tab_Solar_Strahlung_4 As Single = 0
        Dim Tab_Solar_Strahlung_5 As Single = 0
        Dim Tab_Solar_Strahlung_6 As Single = 0

        ' Exact grid orientations take the first Case. Every other orientation falls to Case Else
        ' and is interpolated between two columns 45° apart. -180 is not in the list, so it is
        ' treated as off-grid and reaches the last range, where it resolves to the 180 column.
        Select Case Orientierung

            ' Nine orientations, spaced 45° apart, form the columns that every other orientation
            ' is interpolated between.
            Case 0, -45, 45, -90, 90, -135, 135, 180

                '------------------------------------------------------------------------------------------------------------------------------
                '*** Bereich: Ausrichtung -135 bis 180 (Tabellenwerte)
                Select Case Neigung

                    ' Both angles are on the grid, so one lookup gives the result and no
                    ' arithmetic is done.
                    Case 0, 30, 45, 60, 90
                        ' This is the only path with a single lookup. Every other path combines
                        ' two or four table values.
                        Tab_Solar_Strahlung = Function_Solar_Tabelle_16(Monat, Orientierung, Neigung)

                    ' The tilt lies between grid rows while the orientation is exact. Because the
                    ' grid tilts were already taken by the Case above, the shared endpoints 30, 45
                    ' and 60 never reach the ranges below, so their overlap has no effect in this
                    ' branch.
                    Case Else

                        Select Case Neigung

                            ' Tilts 1 to 29 fall here. Tilts below 0 match no range and leave the
                            ' result at 0.
                            Case 0 To 30

                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, Orientierung, 0) 'Tabellenwert Neigung 0°, Ausrichtung Orientierung
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, Orientierung, 30) 'Tabellenwert Neigung 30°, Ausrichtung Orientierung

                                ' Linear blend between rows 0 and 30: the change per degree,
                                ' (row30 - row0) / 30, is multiplied by the degrees above 0. For
                                ' example, if the table gave 100 at 0° and 130 at 30°, a tilt of
                                ' 10 yields 100 + 30 / 30 * 10 = 110. VB's / is floating-point
                                ' division and the operands are Single, so the Integer angles
                                ' cause no truncation.
                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (30 - 0) * (Neigung - 0)

                            ' Tilts 31 to 44 use rows 30 and 45, a 15° step.
                            Case 30 To 45

                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, Orientierung, 30) 'Tabellenwert Neigung 30°, Ausrichtung Orientierung
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, Orientierung, 45) 'Tabellenwert Neigung 45°, Ausrichtung Orientierung

                                ' Same blend on the 30–45 band. A tilt of 40 is two thirds of the
                                ' step: with 120 at 30° and 135 at 45°, the result is 120 + 15 /
                                ' 15 * 10 = 130.
                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (45 - 30) * (Neigung - 30)

                            ' Tilts 46 to 59 use rows 45 and 60.
                            Case 45 To 60

                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, Orientierung, 45) 'Tabellenwert Neigung 45°, Ausrichtung Orientierung
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, Orientierung, 60) 'Tabellenwert Neigung 60°, Ausrichtung Orientierung

                                ' A tilt of 50 lies one third of the way from the 45 row to the 60
                                ' row, because (50 - 45) / 15 = 1/3.
                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (60 - 45) * (Neigung - 45)

                            ' Tilts 61 to 89 use the widest step, rows 60 and 90.
                            Case 60 To 90

                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, Orientierung, 60) 'Tabellenwert Neigung 60°, Ausrichtung Orientierung
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, Orientierung, 90) 'Tabellenwert Neigung 90°, Ausrichtung Orientierung

                                ' A tilt of 75 gives (75 - 60) / 30 = 0.5, so the result is the
                                ' mean of the 60 and 90 values. Tilts above 90 match no range and
                                ' leave the result at 0.
                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (90 - 60) * (Neigung - 60)

                        End Select

                End Select
                '------------------------------------------------------------------------------------------------------------------------------

            Case Else
                '*** Bereich: Zwischenwerte der Ausrichtung
                Select Case Orientierung

                    ' Orientations 1 to 44 fall here, since 0 and 45 were handled on the grid. The
                    ' two columns are 0 and 45, and the position between them is Orientierung /
                    ' 45.
                    Case 0 To 45
                        ' Within each orientation band, VB picks the first tilt range that
                        ' matches. A boundary tilt such as 30 therefore lands in 0 To 30, where
                        ' the factor is 30 / 30 = 1 and the 30 row is reproduced exactly; the same
                        ' holds at 45 and 60. Grid tilts still give exact row values along each
                        ' column here, but they cost four lookups instead of two.
                        Select Case Neigung

                            Case 0 To 30

                                ' The first column (orientation 0) is read at the two tilt rows
                                ' that bracket Neigung.
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, 0, 0) 'Tabellenwert Neigung 0°, Ausrichtung 0°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, 0, 30) 'Tabellenwert Neigung 30°, Ausrichtung 0°
                                ' Tab_Solar_Strahlung_3 is the 0° column evaluated at the
                                ' requested tilt.
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (30 - 0) * (Neigung - 0)

                                ' The second column (orientation 45) is read at the same two tilt
                                ' rows.
                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, 45, 0) 'Tabellenwert Neigung 0°, Ausrichtung 45°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, 45, 30) 'Tabellenwert Neigung 30°, Ausrichtung 45°
                                ' Uses the same tilt factor as Tab_Solar_Strahlung_3. Both column
                                ' values must be taken at the same tilt so that the next step only
                                ' varies the orientation.
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (30 - 0) * (Neigung - 0)

                                ' Blend across orientation with factor Orientierung / 45. For
                                ' example, with orientation 15 and tilt 20, if _3 came out at 110
                                ' and _6 at 140, the result is 110 + 30 / 45 * 15 = 120.
                                ' Tab_Solar_Strahlung_3 and _6 must both be set before this line.
                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (Orientierung - 0)

                            ' Tilts 31 to 45 in the 0–45 band. A tilt of exactly 30 went to the
                            ' previous range, and 45 stops here because this range comes before 45
                            ' To 60.
                            Case 30 To 45

                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, 0, 30) 'Tabellenwert Neigung 30°, Ausrichtung 0°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, 0, 45) 'Tabellenwert Neigung 45°, Ausrichtung 0°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (45 - 30) * (Neigung - 30)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, 45, 30) 'Tabellenwert Neigung 30°, Ausrichtung 45°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, 45, 45) 'Tabellenwert Neigung 45°, Ausrichtung 45°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (45 - 30) * (Neigung - 30)

                                ' The orientation factor is the same as in the 0 To 30 case; only
                                ' the tilt rows that produced _3 and _6 differ.
                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (Orientierung - 0)

                            ' Tilts 46 to 60 in the 0–45 band use rows 45 and 60 in both columns.
                            Case 45 To 60

                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, 0, 45) 'Tabellenwert Neigung 45°, Ausrichtung 0°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, 0, 60) 'Tabellenwert Neigung 60°, Ausrichtung 0°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (60 - 45) * (Neigung - 45)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, 45, 45) 'Tabellenwert Neigung 45°, Ausrichtung 45°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, 45, 60) 'Tabellenwert Neigung 60°, Ausrichtung 45°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (60 - 45) * (Neigung - 45)

                                ' For example, orientation 30 gives a factor of 30 / 45 = 2/3, so
                                ' the result lies two thirds of the way from the 0° column toward
                                ' the 45° column.
                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (Orientierung - 0)

                            ' Tilts 61 to 90 in the 0–45 band use rows 60 and 90 in both columns.
                            Case 60 To 90

                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, 0, 60) 'Tabellenwert Neigung 60°, Ausrichtung 0°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, 0, 90) 'Tabellenwert Neigung 90°, Ausrichtung 0°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (90 - 60) * (Neigung - 60)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, 45, 60) 'Tabellenwert Neigung 60°, Ausrichtung 45°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, 45, 90) 'Tabellenwert Neigung 90°, Ausrichtung 45°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (90 - 60) * (Neigung - 60)

                                ' At tilt 90 the tilt factor is 1 in both columns, so this reduces
                                ' to a plain orientation blend of the two 90 rows.
                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (Orientierung - 0)
                        End Select

                    ' Orientations 46 to 89 use columns 45 and 90, with factor (Orientierung - 45)
                    ' / 45. For example, 60 gives 15 / 45, one third of the way toward the 90
                    ' column.
                    Case 45 To 90
                        Select Case Neigung

                            Case 0 To 30
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, 45, 0) 'Tabellenwert Neigung 0°, Ausrichtung 45°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, 45, 30) 'Tabellenwert Neigung 30°, Ausrichtung 45°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (30 - 0) * (Neigung - 0)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, 90, 0) 'Tabellenwert Neigung 0°, Ausrichtung 90°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, 90, 30) 'Tabellenwert Neigung 30°, Ausrichtung 90°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (30 - 0) * (Neigung - 0)

                                ' Subtracting the band start of 45 makes the factor run from 0 at
                                ' 45 to 1 at 90. The divisor of 45 is the band width, which is the
                                ' same for every band.
                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (Orientierung - 45)

                            ' The remaining tilt ranges of this band follow the same pattern; only
                            ' the row pair read from each column changes.
                            Case 30 To 45
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, 45, 30) 'Tabellenwert Neigung 30°, Ausrichtung 45°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, 45, 45) 'Tabellenwert Neigung 45°, Ausrichtung 45°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (45 - 30) * (Neigung - 30)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, 90, 30) 'Tabellenwert Neigung 30°, Ausrichtung 90°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, 90, 45) 'Tabellenwert Neigung 45°, Ausrichtung 90°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (45 - 30) * (Neigung - 30)

                                ' For example, orientation 80 with tilt 40 gives an orientation
                                ' factor of 35 / 45 and a tilt factor of 10 / 15 in each column.
                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (Orientierung - 45)

                            ' Tilts 46 to 60 in the 45–90 band.
                            Case 45 To 60
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, 45, 45) 'Tabellenwert Neigung 45°, Ausrichtung 45°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, 45, 60) 'Tabellenwert Neigung 60°, Ausrichtung 45°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (60 - 45) * (Neigung - 45)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, 90, 45) 'Tabellenwert Neigung 45°, Ausrichtung 90°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, 90, 60) 'Tabellenwert Neigung 60°, Ausrichtung 90°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (60 - 45) * (Neigung - 45)

                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (Orientierung - 45)

                            ' Tilts 61 to 90 in the 45–90 band.
                            Case 60 To 90
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, 45, 60) 'Tabellenwert Neigung 60°, Ausrichtung 45°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, 45, 90) 'Tabellenwert Neigung 90°, Ausrichtung 45°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (90 - 60) * (Neigung - 60)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, 90, 60) 'Tabellenwert Neigung 60°, Ausrichtung 90°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, 90, 90) 'Tabellenwert Neigung 90°, Ausrichtung 90°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (90 - 60) * (Neigung - 60)

                                ' Orientation 89 gives 44 / 45, almost the full 90 column.
                                ' Orientation 90 itself never gets here because it is a grid
                                ' value.
                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (Orientierung - 45)

                        End Select

                    ' Orientations 91 to 134 use columns 90 and 135, with factor (Orientierung -
                    ' 90) / 45.
                    Case 90 To 135
                        Select Case Neigung

                            Case 0 To 30
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, 90, 0) 'Tabellenwert Neigung 0°, Ausrichtung 90°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, 90, 30) 'Tabellenwert Neigung 30°, Ausrichtung 90°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (30 - 0) * (Neigung - 0)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, 135, 0) 'Tabellenwert Neigung 0°, Ausrichtung 135°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, 135, 30) 'Tabellenwert Neigung 30°, Ausrichtung 135°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (30 - 0) * (Neigung - 0)

                                ' For example, orientation 120 gives 30 / 45 = 2/3, so the result
                                ' lies two thirds of the way from the 90 column toward the 135
                                ' column at the same tilt.
                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (Orientierung - 90)

                            ' Tilts 31 to 45 in the 90–135 band.
                            Case 30 To 45
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, 90, 30) 'Tabellenwert Neigung 30°, Ausrichtung 90°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, 90, 45) 'Tabellenwert Neigung 45°, Ausrichtung 90°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (45 - 30) * (Neigung - 30)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, 135, 30) 'Tabellenwert Neigung 30°, Ausrichtung 135°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, 135, 45) 'Tabellenwert Neigung 45°, Ausrichtung 135°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (45 - 30) * (Neigung - 30)

                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (Orientierung - 90)

                            ' Tilts 46 to 60 in the 90–135 band.
                            Case 45 To 60
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, 90, 45) 'Tabellenwert Neigung 45°, Ausrichtung 90°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, 90, 60) 'Tabellenwert Neigung 60°, Ausrichtung 90°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (60 - 45) * (Neigung - 45)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, 135, 45) 'Tabellenwert Neigung 45°, Ausrichtung 135°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, 135, 60) 'Tabellenwert Neigung 60°, Ausrichtung 135°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (60 - 45) * (Neigung - 45)

                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (Orientierung - 90)

                            ' Tilts 61 to 90 in the 90–135 band.
                            Case 60 To 90
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, 90, 60) 'Tabellenwert Neigung 60°, Ausrichtung 90°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, 90, 90) 'Tabellenwert Neigung 90°, Ausrichtung 90°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (90 - 60) * (Neigung - 60)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, 135, 60) 'Tabellenwert Neigung 60°, Ausrichtung 135°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, 135, 90) 'Tabellenwert Neigung 90°, Ausrichtung 135°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (90 - 60) * (Neigung - 60)

                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (Orientierung - 90)

                        End Select

                    ' Orientations 136 to 179 use columns 135 and 180, with factor (Orientierung -
                    ' 135) / 45. Orientation 180 itself was handled on the grid.
                    Case 135 To 180
                        Select Case Neigung

                            Case 0 To 30
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, 135, 0) 'Tabellenwert Neigung 0°, Ausrichtung 135°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, 135, 30) 'Tabellenwert Neigung 30°, Ausrichtung 135°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (30 - 0) * (Neigung - 0)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, 180, 0) 'Tabellenwert Neigung 0°, Ausrichtung 180°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, 180, 30) 'Tabellenwert Neigung 30°, Ausrichtung 180°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (30 - 0) * (Neigung - 0)

                                ' For example, orientation 170 gives 35 / 45 of the step from the
                                ' 135 column to the 180 column.
                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (Orientierung - 135)

                            ' Tilts 31 to 45 in the 135–180 band.
                            Case 30 To 45
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, 135, 30) 'Tabellenwert Neigung 30°, Ausrichtung 135°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, 135, 45) 'Tabellenwert Neigung 45°, Ausrichtung 135°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (45 - 30) * (Neigung - 30)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, 180, 30) 'Tabellenwert Neigung 30°, Ausrichtung 180°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, 180, 45) 'Tabellenwert Neigung 45°, Ausrichtung 180°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (45 - 30) * (Neigung - 30)

                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (Orientierung - 135)

                            ' Tilts 46 to 60 in the 135–180 band.
                            Case 45 To 60
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, 135, 45) 'Tabellenwert Neigung 45°, Ausrichtung 135°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, 135, 60) 'Tabellenwert Neigung 60°, Ausrichtung 135°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (60 - 45) * (Neigung - 45)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, 180, 45) 'Tabellenwert Neigung 45°, Ausrichtung 180°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, 180, 60) 'Tabellenwert Neigung 60°, Ausrichtung 180°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (60 - 45) * (Neigung - 45)

                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (Orientierung - 135)

                            ' Tilts 61 to 90 in the 135–180 band.
                            Case 60 To 90
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, 135, 60) 'Tabellenwert Neigung 60°, Ausrichtung 135°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, 135, 90) 'Tabellenwert Neigung 90°, Ausrichtung 135°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (90 - 60) * (Neigung - 60)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, 180, 60) 'Tabellenwert Neigung 60°, Ausrichtung 180°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, 180, 90) 'Tabellenwert Neigung 90°, Ausrichtung 180°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (90 - 60) * (Neigung - 60)

                                ' This is the end of the positive orientation bands. Any
                                ' orientation above 180 matches none of the ranges and leaves the
                                ' result at 0.
                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (Orientierung - 135)

                        End Select

                    ' Negative orientations mirror the positive bands but read their own columns
                    ' at -45, -90 and -135. Columns 0 and 180 are shared with the positive side.
                    ' Orientations -44 to -1 blend column 0 with column -45.
                    Case -45 To 0
                        Select Case Neigung

                            Case 0 To 30
                                ' The column nearer 0° again feeds _1 to _3, so the orientation
                                ' step below starts at column 0.
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, 0, 0) 'Tabellenwert Neigung 0°, Ausrichtung 0°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, 0, 30) 'Tabellenwert Neigung 30°, Ausrichtung 0°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (30 - 0) * (Neigung - 0)

                                ' The far column is read at -45, not 45.
                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, -45, 0) 'Tabellenwert Neigung 0°, Ausrichtung -45°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, -45, 30) 'Tabellenwert Neigung 30°, Ausrichtung -45°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (30 - 0) * (Neigung - 0)

                                ' The factor uses -Orientierung, the magnitude, so it runs from 0
                                ' at column 0 to 1 at column -45. For example, -15 gives 15 / 45,
                                ' one third of the way toward -45. Using Orientierung without the
                                ' sign change would give a negative factor and move the result
                                ' away from the -45 column instead of toward it.
                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (-Orientierung + 0)

                            ' Tilts 31 to 45 in the 0 to -45 band.
                            Case 30 To 45
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, 0, 30) 'Tabellenwert Neigung 30°, Ausrichtung 0°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, 0, 45) 'Tabellenwert Neigung 45°, Ausrichtung 0°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (45 - 30) * (Neigung - 30)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, -45, 30) 'Tabellenwert Neigung 30°, Ausrichtung -45°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, -45, 45) 'Tabellenwert Neigung 45°, Ausrichtung -45°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (45 - 30) * (Neigung - 30)

                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (-Orientierung + 0)

                            ' Tilts 46 to 60 in the 0 to -45 band.
                            Case 45 To 60
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, 0, 45) 'Tabellenwert Neigung 45°, Ausrichtung 0°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, 0, 60) 'Tabellenwert Neigung 60°, Ausrichtung 0°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (60 - 45) * (Neigung - 45)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, -45, 45) 'Tabellenwert Neigung 45°, Ausrichtung -45°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, -45, 60) 'Tabellenwert Neigung 60°, Ausrichtung -45°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (60 - 45) * (Neigung - 45)

                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (-Orientierung + 0)

                            ' Tilts 61 to 90 in the 0 to -45 band.
                            Case 60 To 90
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, 0, 60) 'Tabellenwert Neigung 60°, Ausrichtung 0°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, 0, 90) 'Tabellenwert Neigung 90°, Ausrichtung 0°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (90 - 60) * (Neigung - 60)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, -45, 60) 'Tabellenwert Neigung 60°, Ausrichtung -45°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, -45, 90) 'Tabellenwert Neigung 90°, Ausrichtung -45°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (90 - 60) * (Neigung - 60)

                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (-Orientierung + 0)

                        End Select

                    ' Orientations -89 to -46 use columns -45 and -90, with factor (-Orientierung
                    ' - 45) / 45. For example, -60 gives 15 / 45.
                    Case -90 To -45
                        Select Case Neigung

                            Case 0 To 30
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, -45, 0) 'Tabellenwert Neigung 0°, Ausrichtung -45°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, -45, 30) 'Tabellenwert Neigung 30°, Ausrichtung -45°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (30 - 0) * (Neigung - 0)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, -90, 0) 'Tabellenwert Neigung 0°, Ausrichtung -90°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, -90, 30) 'Tabellenwert Neigung 30°, Ausrichtung -90°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (30 - 0) * (Neigung - 0)

                                ' Negating first and then subtracting the band start of 45 keeps
                                ' the factor between 0 and 1 across the band: 0 at -45 and 1 at
                                ' -90.
                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (-Orientierung - 45)

                            ' Tilts 31 to 45 in the -45 to -90 band.
                            Case 30 To 45
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, -45, 30) 'Tabellenwert Neigung 30°, Ausrichtung -45°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, -45, 45) 'Tabellenwert Neigung 45°, Ausrichtung -45°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (45 - 30) * (Neigung - 30)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, -90, 30) 'Tabellenwert Neigung 30°, Ausrichtung -90°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, -90, 45) 'Tabellenwert Neigung 45°, Ausrichtung -90°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (45 - 30) * (Neigung - 30)

                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (-Orientierung - 45)

                            ' Tilts 46 to 60 in the -45 to -90 band.
                            Case 45 To 60
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, -45, 45) 'Tabellenwert Neigung 45°, Ausrichtung -45°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, -45, 60) 'Tabellenwert Neigung 60°, Ausrichtung -45°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (60 - 45) * (Neigung - 45)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, -90, 45) 'Tabellenwert Neigung 45°, Ausrichtung -90°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, -90, 60) 'Tabellenwert Neigung 60°, Ausrichtung -90°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (60 - 45) * (Neigung - 45)

                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (-Orientierung - 45)

                            ' Tilts 61 to 90 in the -45 to -90 band.
                            Case 60 To 90
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, -45, 60) 'Tabellenwert Neigung 60°, Ausrichtung -45°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, -45, 90) 'Tabellenwert Neigung 90°, Ausrichtung -45°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (90 - 60) * (Neigung - 60)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, -90, 60) 'Tabellenwert Neigung 60°, Ausrichtung -90°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, -90, 90) 'Tabellenwert Neigung 90°, Ausrichtung -90°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (90 - 60) * (Neigung - 60)

                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (-Orientierung - 45)

                        End Select

                    ' Orientations -134 to -91 use columns -90 and -135, with factor
                    ' (-Orientierung - 90) / 45.
                    Case -135 To -90
                        Select Case Neigung

                            Case 0 To 30
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, -90, 0) 'Tabellenwert Neigung 0°, Ausrichtung -90°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, -90, 30) 'Tabellenwert Neigung 30°, Ausrichtung -90°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (30 - 0) * (Neigung - 0)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, -135, 0) 'Tabellenwert Neigung 0°, Ausrichtung -135°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, -135, 30) 'Tabellenwert Neigung 30°, Ausrichtung -135°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (30 - 0) * (Neigung - 0)

                                ' For example, -100 gives (100 - 90) / 45 = 10 / 45 of the way
                                ' from the -90 column toward the -135 column.
                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (-Orientierung - 90)

                            ' Tilts 31 to 45 in the -90 to -135 band.
                            Case 30 To 45
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, -90, 30) 'Tabellenwert Neigung 30°, Ausrichtung -90°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, -90, 45) 'Tabellenwert Neigung 45°, Ausrichtung -90°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (45 - 30) * (Neigung - 30)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, -135, 30) 'Tabellenwert Neigung 30°, Ausrichtung -135°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, -135, 45) 'Tabellenwert Neigung 45°, Ausrichtung -135°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (45 - 30) * (Neigung - 30)

                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (-Orientierung - 90)

                            ' Tilts 46 to 60 in the -90 to -135 band.
                            Case 45 To 60
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, -90, 45) 'Tabellenwert Neigung 45°, Ausrichtung -90°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, -90, 60) 'Tabellenwert Neigung 60°, Ausrichtung -90°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (60 - 45) * (Neigung - 45)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, -135, 45) 'Tabellenwert Neigung 45°, Ausrichtung -135°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, -135, 60) 'Tabellenwert Neigung 60°, Ausrichtung -135°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (60 - 45) * (Neigung - 45)

                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (-Orientierung - 90)

                            ' Tilts 61 to 90 in the -90 to -135 band.
                            Case 60 To 90
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, -90, 60) 'Tabellenwert Neigung 60°, Ausrichtung -90°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, -90, 90) 'Tabellenwert Neigung 90°, Ausrichtung -90°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (90 - 60) * (Neigung - 60)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, -135, 60) 'Tabellenwert Neigung 60°, Ausrichtung -135°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, -135, 90) 'Tabellenwert Neigung 90°, Ausrichtung -135°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (90 - 60) * (Neigung - 60)

                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (-Orientierung - 90)

                        End Select

                    ' Orientations -180 to -136 use columns -135 and 180. Because -180 is not a
                    ' grid value in the first Case, it arrives here as well.
                    Case -180 To -135
                        Select Case Neigung

                            Case 0 To 30
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, -135, 0) 'Tabellenwert Neigung 0°, Ausrichtung -135°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, -135, 30) 'Tabellenwert Neigung 30°, Ausrichtung -135°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (30 - 0) * (Neigung - 0)

                                ' The far column is read at +180 rather than -180. No lookup in
                                ' this method uses -180, so both ends of the circle share the same
                                ' column.
                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, 180, 0) 'Tabellenwert Neigung 0°, Ausrichtung 180°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, 180, 30) 'Tabellenwert Neigung 30°, Ausrichtung 180°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (30 - 0) * (Neigung - 0)

                                ' Factor (-Orientierung - 135) / 45. For example, -150 gives 15 /
                                ' 45. At -180 the factor is 45 / 45 = 1, so _3 drops out and the
                                ' result equals the 180 column at that tilt, the same value that
                                ' +180 yields through the grid branch.
                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (-Orientierung - 135)

                            ' Tilts 31 to 45 in the -135 to -180 band.
                            Case 30 To 45
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, -135, 30) 'Tabellenwert Neigung 30°, Ausrichtung -135°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, -135, 45) 'Tabellenwert Neigung 45°, Ausrichtung -135°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (45 - 30) * (Neigung - 30)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, 180, 30) 'Tabellenwert Neigung 30°, Ausrichtung 180°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, 180, 45) 'Tabellenwert Neigung 45°, Ausrichtung 180°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (45 - 30) * (Neigung - 30)

                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (-Orientierung - 135)

                            ' Tilts 46 to 60 in the -135 to -180 band.
                            Case 45 To 60
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, -135, 45) 'Tabellenwert Neigung 45°, Ausrichtung -135°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, -135, 60) 'Tabellenwert Neigung 60°, Ausrichtung -135°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (60 - 45) * (Neigung - 45)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, 180, 45) 'Tabellenwert Neigung 45°, Ausrichtung 180°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, 180, 60) 'Tabellenwert Neigung 60°, Ausrichtung 180°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (60 - 45) * (Neigung - 45)

                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (-Orientierung - 135)

                            ' Tilts 61 to 90 in the last band. Any Neigung outside 0 to 90 matches
                            ' no tilt range in any band and leaves the result at 0.
                            Case 60 To 90
                                Tab_Solar_Strahlung_1 = Function_Solar_Tabelle_16(Monat, -135, 60) 'Tabellenwert Neigung 60°, Ausrichtung -135°
                                Tab_Solar_Strahlung_2 = Function_Solar_Tabelle_16(Monat, -135, 90) 'Tabellenwert Neigung 90°, Ausrichtung -135°
                                Tab_Solar_Strahlung_3 = Tab_Solar_Strahlung_1 + (Tab_Solar_Strahlung_2 - Tab_Solar_Strahlung_1) / (90 - 60) * (Neigung - 60)

                                Tab_Solar_Strahlung_4 = Function_Solar_Tabelle_16(Monat, 180, 60) 'Tabellenwert Neigung 60°, Ausrichtung 180°
                                Tab_Solar_Strahlung_5 = Function_Solar_Tabelle_16(Monat, 180, 90) 'Tabellenwert Neigung 90°, Ausrichtung 180°
                                Tab_Solar_Strahlung_6 = Tab_Solar_Strahlung_4 + (Tab_Solar_Strahlung_5 - Tab_Solar_Strahlung_4) / (90 - 60) * (Neigung - 60)

                                ' Any orientation below -180 matches no band at all, so the result
                                ' also stays 0.
                                Tab_Solar_Strahlung = Tab_Solar_Strahlung_3 + (Tab_Solar_Strahlung_6 - Tab_Solar_Strahlung_3) / (45 - 0) * (-Orientierung - 135)

                        End Select

                End Select

        End Select

        ' Returns the looked-up or interpolated value, or 0 when no orientation or tilt range
        ' matched.
        Return Tab_Solar_Strahlung

    End Function

End Class
