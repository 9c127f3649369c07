Option Strict Off
Option Explicit On
Imports System.Math

Partial Public Class Class_18599_8_2018

    ''' <summary>
    ''' Returns the table value for a month and a whole-degree orientation, interpolating linearly
    ''' between the two nearest 45-degree columns. Only orientations from -180 through 180 reach a
    ''' branch. Any other orientation, and any month outside 1 to 12, leaves X at 0.
    ''' </summary>
    Public Function Function_Solar_Tabelle_17_Zwischenwerte(ByVal Monat As Integer, ByVal Orientierung As Integer) As Single

        ' X is the only value this function returns. Each branch below assigns it at most once,
        ' and it is handed back unchanged at the end.
        Dim X As Single = 0

        ' Holds the table value at the column nearer 0 degrees, which is where each interpolation
        ' segment starts, on the positive side and on the negative side alike.
        Dim E_Orientierung_minus As Single = 0
        ' Holds the table value at the column farther from 0 degrees. On the negative side that is
        ' the more negative column, and for the last segment it is the 180 column.
        Dim E_Orientierung_plus As Single = 0

        ' Exact table columns are read directly, so the ranges below only ever see values between
        ' the columns. Select Case takes the first match, so the shared endpoints of neighbouring
        ' ranges never reach them.
        Select Case Orientierung
            ' These eight orientations are exactly the columns the table lists. -180 is not among
            ' them, so it falls through to the last negative range below.
            Case 0, -135, -90, -45, 45, 90, 135, 180
                ' A month outside 1 to 12 makes the table return 0 here, so X is 0 as well.
                X = Function_Solar_Tabelle_17(Monat, Orientierung)
            ' Only orientations that lie strictly between two columns reach the inner Select. Each
            ' range below spans exactly 45 degrees, which is why every formula divides by 45.
            Case Else
                Select Case Orientierung
                    ' In practice this range sees 1 to 44, since 0 and 45 were already taken
                    ' above.
                    Case 0 To 45
                        E_Orientierung_minus = Function_Solar_Tabelle_17(Monat, 0)
                        E_Orientierung_plus = Function_Solar_Tabelle_17(Monat, 45)
                        ' For example, January at 30 gives 22.2 + (19.1 - 22.2) / 45 * 30 = 22.2 -
                        ' 2.0667, which is about 20.13. The difference is a Single, so dividing by
                        ' 45 keeps the fraction instead of truncating.
                        X = E_Orientierung_minus + (E_Orientierung_plus - E_Orientierung_minus) / 45 * (Orientierung - 0)
                    ' Example: January at 60 gives 19.1 + (13.3 - 19.1) / 45 * 15 = 19.1 - 1.93,
                    ' which is about 17.17.
                    Case 45 To 90
                        E_Orientierung_minus = Function_Solar_Tabelle_17(Monat, 45)
                        E_Orientierung_plus = Function_Solar_Tabelle_17(Monat, 90)
                        X = E_Orientierung_minus + (E_Orientierung_plus - E_Orientierung_minus) / 45 * (Orientierung - 45)
                    ' The table is not monotonic across orientations. In January the value rises
                    ' again from 13.3 at 90 to 17.7 at 135, so 120 gives 13.3 + 4.4 / 45 * 30,
                    ' about 16.23.
                    Case 90 To 135
                        ' Every segment calls the table twice with the same month, so an invalid
                        ' month gives 0 + (0 - 0) / 45 * d, which is 0.
                        E_Orientierung_minus = Function_Solar_Tabelle_17(Monat, 90)
                        E_Orientierung_plus = Function_Solar_Tabelle_17(Monat, 135)
                        X = E_Orientierung_minus + (E_Orientierung_plus - E_Orientierung_minus) / 45 * (Orientierung - 90)
                    ' Example: February at 170 gives 16.1 + (0 - 16.1) / 45 * 35, which is about
                    ' 3.58.
                    Case 135 To 180
                        E_Orientierung_minus = Function_Solar_Tabelle_17(Monat, 135)
                        E_Orientierung_plus = Function_Solar_Tabelle_17(Monat, 180)
                        X = E_Orientierung_minus + (E_Orientierung_plus - E_Orientierung_minus) / 45 * (Orientierung - 135)

                    ' On the negative side the lower column is the one nearer 0. The distance is
                    ' turned into a positive count of degrees from that column, so the weight runs
                    ' from 0 to 1 just as on the positive side.
                    Case -45 To 0
                        ' The 0 column is again the starting value, so the result is continuous at
                        ' 0 whether the orientation approaches from the positive or the negative
                        ' side.
                        E_Orientierung_minus = Function_Solar_Tabelle_17(Monat, 0)
                        E_Orientierung_plus = Function_Solar_Tabelle_17(Monat, -45)
                        ' For example, January at -20 gives 22.2 + (20.1 - 22.2) / 45 * 20, which
                        ' is about 21.27.
                        X = E_Orientierung_minus + (E_Orientierung_plus - E_Orientierung_minus) / 45 * (Orientierung * -1 - 0)
                    ' Example: March at -60 gives 29 + (27.4 - 29) / 45 * 15, about 28.47. The
                    ' weight is 60 - 45 = 15 degrees past the -45 column.
                    Case -90 To -45
                        E_Orientierung_minus = Function_Solar_Tabelle_17(Monat, -45)
                        E_Orientierung_plus = Function_Solar_Tabelle_17(Monat, -90)
                        X = E_Orientierung_minus + (E_Orientierung_plus - E_Orientierung_minus) / 45 * (Orientierung * -1 - 45)
                    ' Example: June at -100 gives 35 + (32.1 - 35) / 45 * 10, which is about
                    ' 34.36.
                    Case -135 To -90
                        E_Orientierung_minus = Function_Solar_Tabelle_17(Monat, -90)
                        E_Orientierung_plus = Function_Solar_Tabelle_17(Monat, -135)
                        X = E_Orientierung_minus + (E_Orientierung_plus - E_Orientierung_minus) / 45 * (Orientierung * -1 - 90)
                    ' This range covers -179 to -136 and also -180 itself, because -180 was not
                    ' caught as an exact column.
                    Case -180 To -135
                        E_Orientierung_minus = Function_Solar_Tabelle_17(Monat, -135)
                        ' The table has no -180 column, so the 180 column serves as the far end.
                        ' At -180 the weight is 180 - 135 = 45 and the result equals the 180 value
                        ' exactly.
                        E_Orientierung_plus = Function_Solar_Tabelle_17(Monat, 180)
                        ' Example: March at -150 gives 17.5 + (14 - 17.5) / 45 * 15, which is
                        ' about 16.33.
                        X = E_Orientierung_minus + (E_Orientierung_plus - E_Orientierung_minus) / 45 * (Orientierung * -1 - 135)

                End Select
        End Select

        Function_Solar_Tabelle_17_Zwischenwerte = X

    End Function

    ''' <summary>
    ''' Looks up the fixed table by month 1 to 12 and orientation in exact 45-degree steps from -135
    ''' to 180. For any other pair no branch assigns X, so the result is 0. Orientations between the
    ''' steps go through Function_Solar_Tabelle_17_Zwischenwerte.
    ''' </summary>
    Public Function Function_Solar_Tabelle_17(ByVal Monat As Integer, ByVal Orientierung As Integer) As Single

        ' A direct call with -180 gets 0 here. Only Function_Solar_Tabelle_17_Zwischenwerte maps
        ' -180 onto the 180 column.
        Dim X As Single = 0

        ' Every month lists the same eight orientations, so the twelve blocks read as rows of one
        ' table of 12 months by 8 columns.
        Select Case Monat

            Case 1 'Januar
                Select Case Orientierung
                    Case -135
                        X = 12.7
                    Case -90
                        X = 19.9
                    Case -45
                        X = 20.1
                    Case 0
                        X = 22.2
                    Case 45
                        X = 19.1
                    Case 90
                        X = 13.3
                    Case 135
                        X = 17.7
                    Case 180
                        ' The 180 column is 0 in January, February, November and December. Between
                        ' 135 and 180 in those months the result therefore falls linearly to 0.
                        ' For example, January at 160 gives 17.7 - 17.7 / 45 * 25, which is about
                        ' 7.87.
                        X = 0
                End Select
            Case 2 'Februar
                Select Case Orientierung
                    Case -135
                        X = 13.3
                    Case -90
                        X = 24.5
                    Case -45
                        X = 23.5
                    Case 0
                        X = 25.1
                    Case 45
                        X = 21.6
                    Case 90
                        X = 16.3
                    Case 135
                        X = 16.1
                    Case 180
                        X = 0
                End Select
            ' From March to October the 180 column is non-zero, so interpolation toward 180 in
            ' those months ends at a positive value rather than at 0.
            Case 3 'März
                Select Case Orientierung
                    Case -135
                        X = 17.5
                    Case -90
                        X = 27.4
                    Case -45
                        X = 29
                    Case 0
                        X = 30.9
                    Case 45
                        X = 29.2
                    Case 90
                        X = 23.8
                    Case 135
                        X = 17.9
                    Case 180
                        X = 14
                End Select
            Case 4 'April
                Select Case Orientierung
                    Case -135
                        X = 24.4
                    Case -90
                        X = 33.6
                    Case -45
                        X = 35.4
                    Case 0
                        X = 34.8
                    Case 45
                        X = 33.3
                    Case 90
                        X = 28.6
                    Case 135
                        X = 21.3
                    Case 180
                        X = 17.4
                End Select
            Case 5 'Mai
                Select Case Orientierung
                    Case -135
                        X = 31.7
                    Case -90
                        X = 38.9
                    Case -45
                        X = 37.7
                    Case 0
                        X = 35.8
                    Case 45
                        X = 37.2
                    Case 90
                        X = 35.9
                    Case 135
                        X = 27.1
                    Case 180
                        X = 26.7
                End Select
            ' In June the largest value sits in the 90 column at 37.6, not in the 0 column as in
            ' January. The column holding the peak therefore changes from month to month.
            Case 6 'Juni
                Select Case Orientierung
                    Case -135
                        X = 32.1
                    Case -90
                        X = 35
                    Case -45
                        X = 35.8
                    Case 0
                        X = 35.1
                    Case 45
                        X = 37.3
                    Case 90
                        X = 37.6
                    Case 135
                        X = 30.7
                    Case 180
                        X = 30.4
                End Select
            Case 7 'Juli
                Select Case Orientierung
                    Case -135
                        X = 30.2
                    Case -90
                        X = 35
                    Case -45
                        X = 34.8
                    Case 0
                        X = 33.9
                    Case 45
                        X = 35.4
                    Case 90
                        X = 35
                    Case 135
                        X = 27.9
                    Case 180
                        X = 26.8
                End Select
            Case 8 'August
                Select Case Orientierung
                    Case -135
                        X = 23.1
                    Case -90
                        X = 30.3
                    Case -45
                        X = 33.4
                    Case 0
                        X = 32.9
                    Case 45
                        X = 32.6
                    Case 90
                        X = 28.5
                    Case 135
                        X = 18.2
                    Case 180
                        X = 15.7
                End Select
            Case 9 'September
                Select Case Orientierung
                    Case -135
                        X = 12.9
                    Case -90
                        X = 24.2
                    Case -45
                        X = 28
                    Case 0
                        X = 29
                    Case 45
                        X = 26.1
                    Case 90
                        X = 18.8
                    Case 135
                        X = 10.4
                    Case 180
                        X = 7.6
                End Select
            Case 10 'Oktober
                Select Case Orientierung
                    Case -135
                        X = 7.6
                    Case -90
                        X = 19.4
                    Case -45
                        X = 21.1
                    Case 0
                        X = 23.2
                    Case 45
                        X = 19.1
                    Case 90
                        X = 12.1
                    Case 135
                        X = 7.5
                    Case 180
                        X = 5.1
                End Select
            Case 11 'November
                Select Case Orientierung
                    Case -135
                        X = 9.2
                    Case -90
                        X = 17.1
                    Case -45
                        X = 16.2
                    Case 0
                        X = 18.6
                    Case 45
                        X = 16
                    Case 90
                        X = 10.6
                    Case 135
                        X = 12.5
                    Case 180
                        X = 0
                End Select
            Case 12 'Dezember
                Select Case Orientierung
                    Case -135
                        X = 9.7
                    Case -90
                        X = 17.2
                    Case -45
                        X = 15.6
                    Case 0
                        X = 17
                    Case 45
                        X = 14.4
                    Case 90
                        X = 10.8
                    Case 135
                        X = 14.1
                    Case 180
                        X = 0
                End Select
        End Select

        ' The literals are Double and are narrowed to Single when stored in X, which Option Strict
        ' Off allows without a cast.
        Function_Solar_Tabelle_17 = X

    End Function
End Class
