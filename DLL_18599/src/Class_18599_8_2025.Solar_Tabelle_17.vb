' Supplies monthly solar radiation values from a fixed table keyed by month (1 to 12) and an
' orientation key. It also fills in orientations between the tabulated keys by linear
' interpolation. Function_Solar_Tabelle_17_Zwischenwerte accepts any integer orientation: it
' passes tabulated keys straight to Function_Solar_Tabelle_17, and for other values it fetches the
' two neighbouring keys 45 apart and blends them. Function_Solar_Tabelle_17 holds the data as
' nested Select Case blocks and keeps no state, so the calls need no particular order. Any month
' or orientation the table does not cover comes back as 0 rather than raising an error.
Option Strict On
Option Explicit On
Imports DLL_18599.HelpFunctions
Partial Public Class Class_18599_8_2025

    'Berechnung der Globalstrahlung aus Tabellenwerte von Tabelle 17 in DIN EN ISO 52016-1
    'diese Funktion weist den Tabellen die Strahlung wert abhängig vom Monat und der Orientierung bzw. Dachneigung zu
    Public Function Function_Solar_Tabelle_17_Zwischenwerte(ByVal Monat As Integer, ByVal Orientierung As Integer) As Single
        'Solar Tabelle_17 Z. B. für eidg. Q_Rad_Dach=> Monat =9, A_Tab_17 = 45, A_Fenster=x
        Dim Q_Rad As Single = 0
        ' x1 always holds the bracketing key nearer 0 and x2 the key one 45-degree step further
        ' out, so each interpolation starts at x1 and reaches x2 after 45 degrees.
        Dim x1 As Single = 0
        Dim x2 As Single = 0

        'aufpassen; es gibt hier nur die tabellarischen Winkel 0,45,90 usw.
        Select Case Orientierung
            ' Keys present in the table are returned exactly as stored. 1000 is matched only here
            ' and has no neighbouring range, so a value such as 500 falls through both selects and
            ' returns 0. -180 is not in this list and is handled by the last range below.
            Case 1000, -135, -90, -45, 0, 45, 90, 135, 180
                Q_Rad = Function_Solar_Tabelle_17(Monat, Orientierung)
            Case Else
                ' Only values between the tabulated keys reach this branch, so the shared
                ' endpoints of neighbouring ranges never apply here. A value above 180 or below -180
                ' matches no case, so Q_Rad stays 0.
                Select Case Orientierung
                    ' Each range spans one 45-degree step, so dividing the difference by 45 gives
                    ' the change per degree. For example, Monat 1, Orientierung 30: x1 = 22.2, x2
                    ' = 19.1, Q_Rad = 22.2 + (-3.1)/45*30 ≈ 20.13. The division is floating-point
                    ' because x1 and x2 are Single.
                    Case 0 To 45
                        x1 = Function_Solar_Tabelle_17(Monat, 0)
                        x2 = Function_Solar_Tabelle_17(Monat, 45)
                        Q_Rad = x1 + (x2 - x1) / 45 * (Orientierung - 0)
                    Case 45 To 90
                        x1 = Function_Solar_Tabelle_17(Monat, 45)
                        x2 = Function_Solar_Tabelle_17(Monat, 90)
                        Q_Rad = x1 + (x2 - x1) / 45 * (Orientierung - 45)
                    Case 90 To 135
                        x1 = Function_Solar_Tabelle_17(Monat, 90)
                        x2 = Function_Solar_Tabelle_17(Monat, 135)
                        Q_Rad = x1 + (x2 - x1) / 45 * (Orientierung - 90)
                    ' Months 1, 2, 11 and 12 store 0 at key 180, so in those months results in
                    ' this range fall linearly to 0. For example, Monat 12, Orientierung 160 gives
                    ' 14.1 + (0 - 14.1)/45*25 ≈ 6.27.
                    Case 135 To 180
                        x1 = Function_Solar_Tabelle_17(Monat, 135)
                        x2 = Function_Solar_Tabelle_17(Monat, 180)
                        Q_Rad = x1 + (x2 - x1) / 45 * (Orientierung - 135)
                    ' Negative ranges mirror the positive ones: x1 is the key nearer 0, and the
                    ' distance is measured on the negated orientation so the step stays positive.
                    ' For example, Monat 1, Orientierung -30: x1 = 22.2 (key 0), x2 = 20.1 (key
                    ' -45), Q_Rad = 22.2 + (-2.1)/45*(30 - 0) = 20.8.
                    Case -45 To 0
                        x1 = Function_Solar_Tabelle_17(Monat, 0)
                        x2 = Function_Solar_Tabelle_17(Monat, -45)
                        Q_Rad = x1 + (x2 - x1) / 45 * (Orientierung * (-1) - 0)
                    Case -90 To -45
                        x1 = Function_Solar_Tabelle_17(Monat, -45)
                        x2 = Function_Solar_Tabelle_17(Monat, -90)
                        Q_Rad = x1 + (x2 - x1) / 45 * (Orientierung * (-1) - 45)
                    Case -135 To -90
                        x1 = Function_Solar_Tabelle_17(Monat, -90)
                        x2 = Function_Solar_Tabelle_17(Monat, -135)
                        Q_Rad = x1 + (x2 - x1) / 45 * (Orientierung * (-1) - 90)
                    ' Key -135 is paired with key 180 because -180 is not a table key.
                    ' Orientierung -180 reaches this case with distance 180 - 135 = 45, so its
                    ' result equals the stored value at 180. For example, Monat 1, Orientierung
                    ' -160 gives 12.7 + (0 - 12.7)/45*25 ≈ 5.64.
                    Case -180 To -135
                        x1 = Function_Solar_Tabelle_17(Monat, -135)
                        x2 = Function_Solar_Tabelle_17(Monat, 180)
                        Q_Rad = x1 + (x2 - x1) / 45 * (Orientierung * (-1) - 135)
                End Select
        End Select

        'Ausgabe
        Function_Solar_Tabelle_17_Zwischenwerte = Q_Rad
    End Function

    ''' <summary>
    ''' Returns one table cell by exact match on month and orientation key, with no interpolation or
    ''' rounding, so callers with arbitrary angles must go through
    ''' Function_Solar_Tabelle_17_Zwischenwerte. Q_Rad has no explicit initial value; as a Single it
    ''' starts at 0. That 0 is the result when Monat is outside 1 to 12 or Orientierung is none of
    ''' the nine keys.
    ''' </summary>
    Public Function Function_Solar_Tabelle_17(ByVal Monat As Integer, ByVal Orientierung As Integer) As Single
        'Solar Tabelle_17 Z. B. für eidg. Q_Rad_Dach=> Monat =9, A_Tab_17 = 45, A_Fenster=x
        Dim Q_Rad As Single

        ' The outer select picks the month. Every month block lists the same nine orientation keys
        ' in the same order: 1000, then 0 to 180 in 45-degree steps, then -135 to -45.
        Select Case Monat
            Case 1
                Select Case Orientierung
                    Case 1000
                        Q_Rad = 27.4
                    Case 0
                        Q_Rad = 22.2
                    Case 45
                        Q_Rad = 19.1
                    Case 90
                        Q_Rad = 13.3
                    Case 135
                        Q_Rad = 17.7
                    Case 180
                        ' January stores 0 at key 180 while keys 135 and -135 stay above 12, so
                        ' interpolated values approaching 180 drop steeply in this month.
                        Q_Rad = 0

                    Case -135
                        Q_Rad = 12.7
                    Case -90
                        Q_Rad = 19.9
                    Case -45
                        Q_Rad = 20.1
                End Select
            Case 2
                Select Case Orientierung
                    Case 1000
                        Q_Rad = 30.6
                    Case 0
                        Q_Rad = 25.1
                    Case 45
                        Q_Rad = 21.6
                    Case 90
                        Q_Rad = 16.3
                    Case 135
                        Q_Rad = 16.1
                    Case 180
                        Q_Rad = 0

                    Case -135
                        Q_Rad = 13.3
                    Case -90
                        Q_Rad = 24.5
                    Case -45
                        Q_Rad = 23.5
                End Select
            Case 3
                Select Case Orientierung
                    Case 1000
                        Q_Rad = 33
                    Case 0
                        Q_Rad = 30.9
                    Case 45
                        Q_Rad = 29.2
                    Case 90
                        Q_Rad = 23.8
                    Case 135
                        Q_Rad = 17.9
                    Case 180
                        ' From March to October key 180 holds a non-zero value, so interpolation
                        ' toward 180 in these months no longer ends at 0.
                        Q_Rad = 14

                    Case -135
                        Q_Rad = 17.5
                    Case -90
                        Q_Rad = 27.4
                    Case -45
                        Q_Rad = 29
                End Select
            Case 4
                Select Case Orientierung
                    Case 1000
                        Q_Rad = 33.4
                    Case 0
                        Q_Rad = 34.8
                    Case 45
                        Q_Rad = 33.3
                    Case 90
                        Q_Rad = 28.6
                    Case 135
                        Q_Rad = 21.3
                    Case 180
                        Q_Rad = 17.4

                    Case -135
                        Q_Rad = 24.4
                    Case -90
                        Q_Rad = 33.6
                    Case -45
                        Q_Rad = 35.4
                End Select
            Case 5
                Select Case Orientierung
                    Case 1000
                        Q_Rad = 35
                    Case 0
                        Q_Rad = 35.8
                    Case 45
                        Q_Rad = 37.2
                    Case 90
                        Q_Rad = 35.9
                    Case 135
                        Q_Rad = 27.1
                    Case 180
                        Q_Rad = 26.7

                    Case -135
                        Q_Rad = 31.7
                    Case -90
                        Q_Rad = 38.9
                    Case -45
                        Q_Rad = 37.7
                End Select
            Case 6
                Select Case Orientierung
                    Case 1000
                        Q_Rad = 34.8
                    Case 0
                        Q_Rad = 35.1
                    Case 45
                        Q_Rad = 37.3
                    Case 90
                        Q_Rad = 37.6
                    Case 135
                        Q_Rad = 30.7
                    Case 180
                        Q_Rad = 30.4

                    Case -135
                        Q_Rad = 32.1
                    Case -90
                        Q_Rad = 35
                    Case -45
                        Q_Rad = 35.8
                End Select

            Case 7
                Select Case Orientierung
                    Case 1000
                        Q_Rad = 34.2
                    Case 0
                        Q_Rad = 33.9
                    Case 45
                        Q_Rad = 35.4
                    Case 90
                        Q_Rad = 35
                    Case 135
                        Q_Rad = 27.9
                    Case 180
                        Q_Rad = 26.8

                    Case -135
                        Q_Rad = 30.2
                    Case -90
                        Q_Rad = 35
                    Case -45
                        Q_Rad = 34.8
                End Select
            Case 8
                Select Case Orientierung
                    Case 1000
                        Q_Rad = 33
                    Case 0
                        Q_Rad = 32.9
                    Case 45
                        Q_Rad = 32.6
                    Case 90
                        Q_Rad = 28.5
                    Case 135
                        Q_Rad = 18.2
                    Case 180
                        Q_Rad = 15.7

                    Case -135
                        Q_Rad = 23.1
                    Case -90
                        Q_Rad = 30.3
                    Case -45
                        Q_Rad = 33.4
                End Select

            Case 9
                Select Case Orientierung
                    Case 1000
                        Q_Rad = 30.3
                    Case 0
                        Q_Rad = 29
                    ' This is the cell named in the example comment at the top of this function:
                    ' Monat 9 with key 45 returns 26.1.
                    Case 45
                        Q_Rad = 26.1
                    Case 90
                        Q_Rad = 18.8
                    Case 135
                        Q_Rad = 10.4
                    Case 180
                        Q_Rad = 7.6

                    Case -135
                        Q_Rad = 12.9
                    Case -90
                        Q_Rad = 24.2
                    Case -45
                        Q_Rad = 28
                End Select
            Case 10
                Select Case Orientierung
                    Case 1000
                        Q_Rad = 25
                    Case 0
                        Q_Rad = 23.2
                    Case 45
                        Q_Rad = 19.1
                    Case 90
                        Q_Rad = 12.1
                    Case 135
                        Q_Rad = 7.5
                    Case 180
                        Q_Rad = 5.1

                    Case -135
                        Q_Rad = 7.6
                    Case -90
                        Q_Rad = 19.4
                    Case -45
                        Q_Rad = 21.1
                End Select
            Case 11
                Select Case Orientierung
                    Case 1000
                        Q_Rad = 24.5
                    Case 0
                        Q_Rad = 18.6
                    Case 45
                        Q_Rad = 16
                    Case 90
                        Q_Rad = 10.6
                    Case 135
                        Q_Rad = 12.5
                    Case 180
                        ' November, like January, February and December, stores 0 at key 180.
                        Q_Rad = 0

                    Case -135
                        Q_Rad = 9.2
                    Case -90
                        Q_Rad = 17.1
                    Case -45
                        Q_Rad = 16.2
                End Select
            Case 12
                Select Case Orientierung
                    Case 1000
                        Q_Rad = 24.4
                    Case 0
                        Q_Rad = 17
                    Case 45
                        Q_Rad = 14.4
                    Case 90
                        Q_Rad = 10.8
                    Case 135
                        Q_Rad = 14.1
                    Case 180
                        Q_Rad = 0

                    Case -135
                        Q_Rad = 9.7
                    Case -90
                        Q_Rad = 17.2
                    Case -45
                        ' Key -45 is the last case in each month. An orientation outside the nine
                        ' keys leaves Q_Rad at its default 0 here, as in every other month block.
                        Q_Rad = 15.6
                End Select
        End Select

        'Ausgabe
        Function_Solar_Tabelle_17 = Q_Rad
    End Function


End Class
