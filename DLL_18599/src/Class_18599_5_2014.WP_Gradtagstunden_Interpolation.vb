' Computes monthly heat-pump quantities by the bin method of EN 15316-3:2017 from the shared
' 51-row table theta_Anzahl_WP. In that table, column 0 holds each bin's outdoor temperature, the
' column chosen by Wert_Monat holds that month's hours in the bin, and column 13 weights the
' design-load share. The degree-hour functions all weight hours by the gap to the set-point and
' differ only in which bins they admit. Fixed lookup tables, piecewise-linear interpolation
' helpers and element-wise arithmetic on twelve-month VarErgebnisse records sit alongside them. No
' method keeps state between calls, and theta_Anzahl_WP and Konstante.Klimazone are only read, so
' both must hold data before these functions are used.
Option Explicit On

Imports DLL_18599.Class_18599_5_2014
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_5_2014

    ''' <summary>
    ''' EN 15316-3:2017: { Tabelle B13 }
    ''' </summary>
    Public Function Function_beta_h_hp_a(Wert_Q_h_max As Single, Wert_theta_i_h_soll As Single, Wert_theta_e_min As Single, Wert_Q_h_outg As Single) As Single

        ' The load falls linearly from Wert_Q_h_max at Wert_theta_e_min to zero at the set-point
        ' Wert_theta_i_h_soll. Each bin's load is multiplied by its column-13 value and clipped at
        ' zero, and the sum of these products divides the delivered heat Wert_Q_h_outg. Example: a
        ' set-point of 20, a minimum of -12 and a Q_h_max of 10 give a load of (20-4)/32*10 = 5
        ' for the 4 °C bin.
        Dim nd As Integer

        Dim Hilfsvariable_1, Hilfsvariable_2, Hilfsvariable_3 As Single

        Hilfsvariable_1 = 0
        Hilfsvariable_2 = 0
        Hilfsvariable_3 = 0

        ' Bins warmer than the set-point produce a negative load factor, and Math.Max keeps those
        ' negative products out of the sum, so they cannot offset colder bins.
        For nd = 1 To 51
            ' EN 15316-3:2017: { Formel (B4) }
            Hilfsvariable_1 = ((Wert_theta_i_h_soll - theta_Anzahl_WP(nd, 0)) / (Wert_theta_i_h_soll - Wert_theta_e_min)) * Wert_Q_h_max
            ' EN 15316-3:2017: { Formel (B5) }
            Hilfsvariable_2 = Math.Max(0, Hilfsvariable_1 * theta_Anzahl_WP(nd, 13))
            Hilfsvariable_3 += Hilfsvariable_2
        Next

        ' This is Single arithmetic, so a zero sum gives Infinity or NaN instead of an exception.
        ' The same holds when the set-point equals Wert_theta_e_min, because every bin load is
        ' then NaN and Math.Max passes NaN through.
        Function_beta_h_hp_a = Wert_Q_h_outg / Hilfsvariable_3

    End Function

    ''' <summary>
    ''' Computes heating degree hours for one month: each bin at or below the heating limit
    ''' Wert_theta_HG adds its hours times the set-point minus the bin temperature. Example: 30
    ''' hours in the 5 °C bin with a set-point of 20 add 30*15 = 450 Kh. Wert_Monat is used directly
    ''' as the column index, and no clamp is applied, so bins between the set-point and a higher
    ''' limit add negative terms.
    ''' </summary>
    Public Function Function_WP_HDH_t(Wert_Monat As Integer, Wert_theta_i_h_soll As Single, Wert_theta_HG As Single) As Single

        ' Nenner der Haupt-Formeln nach B.17
        ' Rückgabe als Heizgradstunden (Kh)

        Dim nd As Integer

        Dim Hilfsvariable_1, Hilfsvariable_2 As Single

        Hilfsvariable_1 = 0
        Hilfsvariable_2 = 0

        For nd = 1 To 51
            ' EN 15316-3:2017: { Formel (B6) }
            Hilfsvariable_1 = theta_Anzahl_WP(nd, Wert_Monat) * (Wert_theta_i_h_soll - theta_Anzahl_WP(nd, 0))
            ' EN 15316-3:2017: { Formel (B6) } mit Einschränkung nach B.17.1
            If theta_Anzahl_WP(nd, 0) <= Wert_theta_HG Then Hilfsvariable_2 += Hilfsvariable_1
        Next

        Function_WP_HDH_t = Hilfsvariable_2

    End Function

    ''' <summary>
    ''' Computes degree hours limited to bins from Wert_von to Wert_bis that are also at most
    ''' Wert_theta_HG. A bin lying exactly on either bound counts half, so two adjoining ranges that
    ''' share a bound split that bin instead of both counting it in full. Example: von -5 and bis 2
    ''' count the -5 and 2 bins at half weight and every bin between them in full.
    ''' </summary>
    Public Function Function_WP_HDH_upper(Wert_Monat As Integer, Wert_von As Single, Wert_bis As Single, Wert_theta_i_h_soll As Single, Wert_theta_HG As Single) As Single

        Dim nd As Integer

        Dim Hilfsvariable_1, Hilfsvariable_2 As Single

        Hilfsvariable_1 = 0
        Hilfsvariable_2 = 0

        For nd = 1 To 51
            ' EN 15316-3:2017: { Formel (B7) }
            Hilfsvariable_1 = theta_Anzahl_WP(nd, Wert_Monat) * (Wert_theta_i_h_soll - theta_Anzahl_WP(nd, 0))
            ' EN 15316-3:2017: { B.17.2 }
            If theta_Anzahl_WP(nd, 0) = Wert_von Then Hilfsvariable_1 /= 2
            ' The halving runs before the exclusion checks, so a bin outside the range is zeroed
            ' anyway. If Wert_von equals Wert_bis, the single matching bin is halved twice and
            ' counts a quarter.
            If theta_Anzahl_WP(nd, 0) < Wert_von Then Hilfsvariable_1 = 0
            If theta_Anzahl_WP(nd, 0) = Wert_bis Then Hilfsvariable_1 /= 2
            If theta_Anzahl_WP(nd, 0) > Wert_bis Then Hilfsvariable_1 = 0
            ' The heating limit is applied last, so a range that reaches above Wert_theta_HG is
            ' cut off at it without notice.
            If theta_Anzahl_WP(nd, 0) > Wert_theta_HG Then Hilfsvariable_1 = 0
            Hilfsvariable_2 += Hilfsvariable_1
        Next

        Function_WP_HDH_upper = Hilfsvariable_2

    End Function


    ''' <summary>
    ''' The body matches Function_WP_HDH_upper line for line, including the half weights at both
    ''' bounds, so the two return the same value for the same arguments.
    ''' </summary>
    Public Function Function_WP_HDH_lower(Wert_Monat As Integer, Wert_von As Single, Wert_bis As Single, Wert_theta_i_h_soll As Single, Wert_theta_HG As Single) As Single

        Dim nd As Integer

        Dim Hilfsvariable_1, Hilfsvariable_2 As Single

        Hilfsvariable_1 = 0
        Hilfsvariable_2 = 0

        For nd = 1 To 51
            ' EN 15316-3:2017: { Formel (B8) }
            Hilfsvariable_1 = theta_Anzahl_WP(nd, Wert_Monat) * (Wert_theta_i_h_soll - theta_Anzahl_WP(nd, 0))
            ' EN 15316-3:2017: { B.17.2 }
            If theta_Anzahl_WP(nd, 0) = Wert_von Then Hilfsvariable_1 /= 2
            If theta_Anzahl_WP(nd, 0) < Wert_von Then Hilfsvariable_1 = 0
            If theta_Anzahl_WP(nd, 0) = Wert_bis Then Hilfsvariable_1 /= 2
            If theta_Anzahl_WP(nd, 0) > Wert_bis Then Hilfsvariable_1 = 0
            If theta_Anzahl_WP(nd, 0) > Wert_theta_HG Then Hilfsvariable_1 = 0
            Hilfsvariable_2 += Hilfsvariable_1
        Next

        Function_WP_HDH_lower = Hilfsvariable_2

    End Function

    ''' <summary>
    ''' Computes degree hours of the bins at or below both Wert_theta_HG and Wert_theta_bp, which is
    ''' the lower of the two limits. Bins exactly at a limit count in full here, unlike the half
    ''' weighting in the range variants.
    ''' </summary>
    Public Function Function_WP_HDH_theta_bp(Wert_Monat As Integer, Wert_theta_i_h_soll As Single, Wert_theta_HG As Single, Wert_theta_bp As Single) As Single

        Dim nd As Integer

        Dim Hilfsvariable_1, Hilfsvariable_2 As Single

        Hilfsvariable_1 = 0
        Hilfsvariable_2 = 0

        For nd = 1 To 51
            ' EN 15316-3:2017: { Formel (B9) + (B10) }
            Hilfsvariable_1 = theta_Anzahl_WP(nd, Wert_Monat) * (Wert_theta_i_h_soll - theta_Anzahl_WP(nd, 0))
            ' EN 15316-3:2017: { B.17.2 }
            If theta_Anzahl_WP(nd, 0) > Wert_theta_HG Then Hilfsvariable_1 = 0
            If theta_Anzahl_WP(nd, 0) > Wert_theta_bp Then Hilfsvariable_1 = 0
            Hilfsvariable_2 += Hilfsvariable_1
        Next

        Function_WP_HDH_theta_bp = Hilfsvariable_2

    End Function

    ''' <summary>
    ''' Counts the month's hours in bins at or below Wert_theta, with no temperature weighting. A
    ''' Wert_theta below the coldest bin gives 0.
    ''' </summary>
    Public Function Function_WP_n_hours_theta(Wert_Monat As Integer, Wert_theta As Single) As Single

        Dim nd As Integer

        Dim Hilfsvariable_1, Hilfsvariable_2 As Single

        Hilfsvariable_1 = 0
        Hilfsvariable_2 = 0

        For nd = 1 To 51
            Hilfsvariable_1 = theta_Anzahl_WP(nd, Wert_Monat)
            ' Bins exactly at Wert_theta are included, which matches the <= limit used in
            ' Function_WP_HDH_t.
            If theta_Anzahl_WP(nd, 0) > Wert_theta Then Hilfsvariable_1 = 0
            Hilfsvariable_2 += Hilfsvariable_1
        Next

        Function_WP_n_hours_theta = Hilfsvariable_2

    End Function

    ''' <summary>
    ''' Returns fixed hour counts per month. Row 0 holds the month lengths at 24 hours per day, with
    ''' February taken as 28 days (672), and rows 1 to 3 hold further fixed monthly counts. A Zeile
    ''' or Wert_Monat outside the listed cases matches nothing, and the function returns 0, the
    ''' default of a Single result.
    ''' </summary>
    Public Function Function_WP_n_hours(Wert_Monat As Integer, Zeile As Integer) As Single

        Select Case Zeile
            Case 0
                Select Case Wert_Monat
                    Case 1
                        Function_WP_n_hours = 744
                    Case 2
                        Function_WP_n_hours = 672
                    Case 3
                        Function_WP_n_hours = 744
                    Case 4
                        Function_WP_n_hours = 720
                    Case 5
                        Function_WP_n_hours = 744
                    Case 6
                        Function_WP_n_hours = 720
                    Case 7
                        Function_WP_n_hours = 744
                    Case 8
                        Function_WP_n_hours = 744
                    Case 9
                        Function_WP_n_hours = 720
                    Case 10
                        Function_WP_n_hours = 744
                    Case 11
                        Function_WP_n_hours = 720
                    Case 12
                        Function_WP_n_hours = 744
                End Select

            ' Rows 1 to 3 do not add up to row 0 in every month. January gives 178+363+203 = 744,
            ' but February gives 105+391+171 = 667.
            Case 1

                Select Case Wert_Monat
                    Case 1
                        Function_WP_n_hours = 178
                    Case 2
                        Function_WP_n_hours = 105
                    Case 3
                        Function_WP_n_hours = 54
                    Case 4
                        Function_WP_n_hours = 7
                    Case 5
                        Function_WP_n_hours = 0
                    Case 6
                        Function_WP_n_hours = 0
                    Case 7
                        Function_WP_n_hours = 0
                    Case 8
                        Function_WP_n_hours = 0
                    Case 9
                        Function_WP_n_hours = 0
                    Case 10
                        Function_WP_n_hours = 0
                    Case 11
                        Function_WP_n_hours = 48
                    Case 12
                        Function_WP_n_hours = 174
                End Select

            Case 2

                Select Case Wert_Monat
                    Case 1
                        Function_WP_n_hours = 363
                    Case 2
                        Function_WP_n_hours = 391
                    Case 3
                        Function_WP_n_hours = 286
                    Case 4
                        Function_WP_n_hours = 121
                    Case 5
                        Function_WP_n_hours = 10
                    Case 6
                        Function_WP_n_hours = 0
                    Case 7
                        Function_WP_n_hours = 0
                    Case 8
                        Function_WP_n_hours = 0
                    Case 9
                        Function_WP_n_hours = 0
                    Case 10
                        Function_WP_n_hours = 85
                    Case 11
                        Function_WP_n_hours = 284
                    Case 12
                        Function_WP_n_hours = 367
                End Select

            Case 3

                Select Case Wert_Monat
                    Case 1
                        Function_WP_n_hours = 203
                    Case 2
                        Function_WP_n_hours = 171
                    Case 3
                        Function_WP_n_hours = 386
                    Case 4
                        Function_WP_n_hours = 480
                    Case 5
                        Function_WP_n_hours = 428
                    Case 6
                        Function_WP_n_hours = 300
                    Case 7
                        Function_WP_n_hours = 129
                    Case 8
                        Function_WP_n_hours = 144
                    Case 9
                        Function_WP_n_hours = 410
                    Case 10
                        Function_WP_n_hours = 605
                    Case 11
                        Function_WP_n_hours = 388
                    Case 12
                        Function_WP_n_hours = 203
                End Select
        End Select

    End Function

    ''' <summary>
    ''' Interpolates linearly through three points, and beyond the ends it extrapolates with the
    ''' slope of the first or last segment. It assumes x1 &lt; x2 &lt; x3, since equal x values
    ''' leave a zero denominator. A non-positive xValue returns 0 without any interpolation.
    ''' </summary>
    Public Function Function_Interpolieren_3(x1 As Single, x2 As Single, x3 As Single, y1 As Single, y2 As Single, y3 As Single, xValue As Single) As Single

        Try
            ' The arrays are used from index 1, and index 0 stays unused so that the indices line
            ' up with x1 to x3.
            Dim xArray(3) As Single, yArray(3) As Single
            xArray(1) = x1 : xArray(2) = x2 : xArray(3) = x3
            yArray(1) = y1 : yArray(2) = y2 : yArray(3) = y3

            Dim iIndex As Integer, a As Single, b As Single
            Dim lEnd As Integer
            lEnd = 3

            If xValue > 0 Then
                ' Values at or below x1, or at or above x3, take the extrapolation path, and
                ' exactly x1 or x3 still yields y1 or y3 because the line passes through those
                ' points. Example: x = 0.3, 0.6, 0.9 and y = 1, 2, 4 with xValue 0.2 give a slope
                ' of 1/0.3 and an intercept of 2 - 0.6/0.3 = 0, so the result is about 0.667.
                If xValue <= xArray(1) Or xValue >= xArray(lEnd) Then
                    If xValue <= xArray(1) Then
                        a = (yArray(2) - yArray(1)) / (xArray(2) - xArray(1))
                        b = yArray(2) - a * xArray(2)
                    Else
                        a = (yArray(lEnd) - yArray(lEnd - 1)) / (xArray(lEnd) - xArray(lEnd - 1))
                        b = yArray(lEnd) - a * xArray(lEnd)
                    End If
                    Function_Interpolieren_3 = a * xValue + b
                Else
                    ' Strictly inside (x1, x3), the loop stops at the first x that is not below
                    ' xValue, so iIndex is 2 or 3 and marks the upper end of the segment. With the
                    ' data above, xValue 0.75 stops at 3 and gives 2 + 0.15/0.3*2 = 3.
                    For iIndex = 2 To lEnd
                        If xValue <= xArray(iIndex) Then Exit For
                    Next
                    Function_Interpolieren_3 = yArray(iIndex - 1) + (xValue - xArray(iIndex - 1)) / (xArray(iIndex) - xArray(iIndex - 1)) * (yArray(iIndex) - yArray(iIndex - 1))
                End If
            Else
                Function_Interpolieren_3 = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString & " / " & ex.StackTrace.ToString & " / " & ex.InnerException.ToString & " / " & ex.Source.ToString)
        End Try

    End Function


    ''' <summary>
    ''' Interpolates linearly over Betrieb from 3 to 10 in unit steps, with columns only for
    ''' Pruefung 5 and 10. A clamped Pruefung other than exactly 5 or 10 matches no column and
    ''' leaves Wert_1 and Wert_2 at 0, so the result is 0. The segment width is still 1, so this
    ''' never divides by zero.
    ''' </summary>
    Public Function Function_Interpolieren_Tabelle_34(Betrieb As Single, Pruefung As Single) As Single

        ' Abgrenzung
        If Betrieb < 3 Then Betrieb = 3
        ' Clamping keeps Betrieb within 3 to 10, so out-of-range values return the nearest end
        ' value instead of extrapolating.
        If Betrieb > 10 Then Betrieb = 10
        If Pruefung < 5 Then Pruefung = 5
        If Pruefung > 10 Then Pruefung = 10

        ' eingrenzen

        Dim Betrieb_1, Betrieb_2 As Single
        Dim Wert_1, Wert_2 As Single

        ' Select Case takes the first range that matches, so a whole-number Betrieb such as 4
        ' lands in 3 To 4 and returns that segment's end value, which equals the next segment's
        ' start. Example: Betrieb 4.5 with Pruefung 5 gives 0.99 + 0.01/1*0.5 = 0.995.
        Select Case Betrieb
            Case 3 To 4
                Betrieb_1 = 3 : Betrieb_2 = 4
                Select Case Pruefung
                    Case 5
                        Wert_1 = 0.98 : Wert_2 = 0.99
                    Case 10
                        Wert_1 = 0.928 : Wert_2 = 0.939
                End Select
            Case 4 To 5
                Betrieb_1 = 4 : Betrieb_2 = 5
                Select Case Pruefung
                    Case 5
                        Wert_1 = 0.99 : Wert_2 = 1.0
                    Case 10
                        Wert_1 = 0.939 : Wert_2 = 0.949
                End Select
            Case 5 To 6
                Betrieb_1 = 5 : Betrieb_2 = 6
                Select Case Pruefung
                    Case 5
                        Wert_1 = 1.0 : Wert_2 = 1.01
                    Case 10
                        Wert_1 = 0.949 : Wert_2 = 0.959
                End Select
            Case 6 To 7
                Betrieb_1 = 6 : Betrieb_2 = 7
                Select Case Pruefung
                    Case 5
                        Wert_1 = 1.01 : Wert_2 = 1.02
                    Case 10
                        Wert_1 = 0.959 : Wert_2 = 0.969
                End Select
            Case 7 To 8
                Betrieb_1 = 7 : Betrieb_2 = 8
                Select Case Pruefung
                    Case 5
                        Wert_1 = 1.02 : Wert_2 = 1.031
                    Case 10
                        Wert_1 = 0.969 : Wert_2 = 0.98
                End Select
            Case 8 To 9
                Betrieb_1 = 8 : Betrieb_2 = 9
                Select Case Pruefung
                    Case 5
                        Wert_1 = 1.031 : Wert_2 = 1.041
                    Case 10
                        Wert_1 = 0.98 : Wert_2 = 0.99
                End Select
            Case 9 To 10
                Betrieb_1 = 9 : Betrieb_2 = 10
                Select Case Pruefung
                    Case 5
                        Wert_1 = 1.041 : Wert_2 = 1.051
                    Case 10
                        Wert_1 = 0.99 : Wert_2 = 1.0
                End Select
            Case Is > 10
                Betrieb_1 = 10 : Betrieb_2 = 10
                Select Case Pruefung
                    Case 5
                        Wert_1 = 1.051 : Wert_2 = 1.051
                    Case 10
                        Wert_1 = 1.0 : Wert_2 = 1.0
                End Select
        End Select

        Function_Interpolieren_Tabelle_34 = Wert_1 + (Wert_2 - Wert_1) / (Betrieb_2 - Betrieb_1) * (Betrieb - Betrieb_1)

    End Function



    ''' <summary>
    ''' Picks ten table values, for load factors 10 % to 100 %, by distribution type: 1 for
    ''' radiators with water content 5, 10, 15 or 20, or 0 for surface systems of type 0 or 1 with
    ''' pipe spacing 10, 20 or 30. It then interpolates those values at Lastfaktor. Any other
    ''' combination assigns nothing and returns 0, and every row ends at 1 for full load.
    ''' </summary>
    Public Function Function_f_Pint(Lastfaktor As Single, Verteilsystem As Integer, Wassergehalt As Integer, Flaechenheizung_Eigenschaften As Integer, Flaechenheizung_Rohrabstand As Integer) As Single

        Select Case Verteilsystem
            Case 1 ' Heizkörper
                Select Case Wassergehalt
                    Case 5
                        ' In each radiator row, the values for 10 % to 50 % are equal, so any load
                        ' up to 50 % gives that row's lowest factor, for example 0.59 for water
                        ' content 5.
                        Function_f_Pint = Function_Interpolieren_Tabelle_B2_B3(Lastfaktor, 0.59, 0.59, 0.59, 0.59, 0.59, 0.71, 0.8, 0.86, 0.92, 1)
                    Case 10
                        Function_f_Pint = Function_Interpolieren_Tabelle_B2_B3(Lastfaktor, 0.8, 0.8, 0.8, 0.8, 0.8, 0.85, 0.89, 0.92, 0.96, 1)
                    Case 15
                        Function_f_Pint = Function_Interpolieren_Tabelle_B2_B3(Lastfaktor, 0.86, 0.86, 0.86, 0.86, 0.86, 0.92, 0.94, 0.96, 0.98, 1)
                    Case 20
                        Function_f_Pint = Function_Interpolieren_Tabelle_B2_B3(Lastfaktor, 0.89, 0.89, 0.89, 0.89, 0.89, 0.94, 0.96, 0.97, 0.98, 1)
                End Select
            Case 0 ' Flächenheizung / Flächenkühlung
                Select Case Flaechenheizung_Eigenschaften
                    Case 0
                        Select Case Flaechenheizung_Rohrabstand
                            Case 10
                                Function_f_Pint = Function_Interpolieren_Tabelle_B2_B3(Lastfaktor, 0.95, 0.95, 0.96, 0.96, 0.96, 0.96, 0.96, 0.97, 0.98, 1)
                            Case 20
                                Function_f_Pint = Function_Interpolieren_Tabelle_B2_B3(Lastfaktor, 0.97, 0.97, 0.97, 0.97, 0.97, 0.97, 0.98, 0.98, 0.98, 1)
                            Case 30
                                Function_f_Pint = Function_Interpolieren_Tabelle_B2_B3(Lastfaktor, 0.99, 0.99, 0.99, 0.99, 0.99, 0.99, 0.99, 0.99, 0.99, 1)
                        End Select
                    Case 1
                        Select Case Flaechenheizung_Rohrabstand
                            Case 10
                                Function_f_Pint = Function_Interpolieren_Tabelle_B2_B3(Lastfaktor, 0.96, 0.96, 0.96, 0.96, 0.96, 0.97, 0.97, 0.97, 0.98, 1)
                            Case 20
                                Function_f_Pint = Function_Interpolieren_Tabelle_B2_B3(Lastfaktor, 0.98, 0.98, 0.98, 0.98, 0.98, 0.98, 0.98, 0.98, 0.99, 1)
                            Case 30
                                Function_f_Pint = Function_Interpolieren_Tabelle_B2_B3(Lastfaktor, 0.99, 0.99, 0.99, 0.99, 0.99, 0.99, 0.99, 0.99, 0.99, 1)
                        End Select
                End Select
        End Select

    End Function

    ''' <summary>
    ''' Interpolates piecewise-linearly over ten points at 10 % steps; Lastfaktor arrives as a
    ''' fraction and is converted to percent first. Example: 0.65 becomes 65 and falls in 60 To 70,
    ''' giving Wert_60 + (Wert_70 - Wert_60)/10*5, which is 0.755 for the radiator values 0.71 and
    ''' 0.8.
    ''' </summary>
    Public Function Function_Interpolieren_Tabelle_B2_B3(Lastfaktor As Single, Wert_10 As Single, Wert_20 As Single, Wert_30 As Single, Wert_40 As Single, Wert_50 As Single, Wert_60 As Single, Wert_70 As Single, Wert_80 As Single, Wert_90 As Single, Wert_100 As Single) As Single

        Lastfaktor *= 100
        ' Loads between 0 and 10 % take the 10 % value. Exactly 0, negative loads and anything
        ' above 100 match no case and return 0. A shared bound such as 20 goes to the lower
        ' segment, which yields Wert_20 either way.
        If Lastfaktor < 10 And Lastfaktor > 0 Then Lastfaktor = 10

        Select Case Lastfaktor
            Case 10 To 20
                Function_Interpolieren_Tabelle_B2_B3 = Wert_10 + (Wert_20 - Wert_10) / 10 * (Lastfaktor - 10)
            Case 20 To 30
                Function_Interpolieren_Tabelle_B2_B3 = Wert_20 + (Wert_30 - Wert_20) / 10 * (Lastfaktor - 20)
            Case 30 To 40
                Function_Interpolieren_Tabelle_B2_B3 = Wert_30 + (Wert_40 - Wert_30) / 10 * (Lastfaktor - 30)
            Case 40 To 50
                Function_Interpolieren_Tabelle_B2_B3 = Wert_40 + (Wert_50 - Wert_40) / 10 * (Lastfaktor - 40)
            Case 50 To 60
                Function_Interpolieren_Tabelle_B2_B3 = Wert_50 + (Wert_60 - Wert_50) / 10 * (Lastfaktor - 50)
            Case 60 To 70
                Function_Interpolieren_Tabelle_B2_B3 = Wert_60 + (Wert_70 - Wert_60) / 10 * (Lastfaktor - 60)
            Case 70 To 80
                Function_Interpolieren_Tabelle_B2_B3 = Wert_70 + (Wert_80 - Wert_70) / 10 * (Lastfaktor - 70)
            Case 80 To 90
                Function_Interpolieren_Tabelle_B2_B3 = Wert_80 + (Wert_90 - Wert_80) / 10 * (Lastfaktor - 80)
            Case 90 To 100
                Function_Interpolieren_Tabelle_B2_B3 = Wert_90 + (Wert_100 - Wert_90) / 10 * (Lastfaktor - 90)
        End Select

    End Function


    ''' <summary>
    ''' Returns the smallest of three values; with ties, the same value is assigned more than once.
    ''' If any argument is NaN, none of the three conditions holds and the result is 0.
    ''' </summary>
    Public Function Math_Min_3(Wert1 As Single, Wert2 As Single, Wert3 As Single) As Single

        On Error Resume Next

        If Wert1 <= Wert2 And Wert1 <= Wert3 Then Math_Min_3 = Wert1
        If Wert2 <= Wert1 And Wert2 <= Wert3 Then Math_Min_3 = Wert2
        If Wert3 <= Wert1 And Wert3 <= Wert2 Then Math_Min_3 = Wert3

    End Function

    ''' <summary>
    ''' Sums elements 1 to 12 of a plain month array and ignores element 0. An array with fewer than
    ''' 13 elements raises IndexOutOfRangeException.
    ''' </summary>
    Public Function Function_Jahressumme(Wert() As Single) As Single

        Dim i_Januar As Integer

        Dim Hilfsvariable As Single

        Hilfsvariable = 0

        For i_Januar = 1 To 12
            Hilfsvariable += Wert(i_Januar)
        Next

        Function_Jahressumme = Hilfsvariable

    End Function

    ''' <summary>
    ''' Looks up a factor by Ausrichtung, one of the nine listed orientations from -90 to 90, and
    ''' Neigung, in 15° steps from 0 to 90. Only exact table values match, so anything between or
    ''' outside them, such as Neigung 20, returns 0. A Neigung of 0 gives 0.66 for every
    ''' orientation.
    ''' </summary>
    Public Function Tabelle_19(Ausrichtung As Single, Neigung As Single) As Single

        Select Case Ausrichtung
            Case -90
                Select Case Neigung
                    Case 0
                        Tabelle_19 = 0.66
                    Case 15
                        Tabelle_19 = 0.66
                    Case 30
                        Tabelle_19 = 0.65
                    Case 45
                        Tabelle_19 = 0.64
                    Case 60
                        Tabelle_19 = 0.62
                    Case 75
                        Tabelle_19 = 0.56
                    Case 90
                        Tabelle_19 = 0.49
                End Select

            Case -60
                Select Case Neigung
                    Case 0
                        Tabelle_19 = 0.66
                    Case 15
                        Tabelle_19 = 0.73
                    Case 30
                        Tabelle_19 = 0.78
                    Case 45
                        Tabelle_19 = 0.81
                    Case 60
                        Tabelle_19 = 0.8
                    Case 75
                        Tabelle_19 = 0.76
                    Case 90
                        Tabelle_19 = 0.67
                End Select

            Case -40
                Select Case Neigung
                    Case 0
                        Tabelle_19 = 0.66
                    Case 15
                        Tabelle_19 = 0.76
                    Case 30
                        Tabelle_19 = 0.85
                    Case 45
                        Tabelle_19 = 0.9
                    Case 60
                        Tabelle_19 = 0.91
                    Case 75
                        Tabelle_19 = 0.87
                    Case 90
                        Tabelle_19 = 0.76
                End Select

            Case -20
                Select Case Neigung
                    Case 0
                        Tabelle_19 = 0.66
                    Case 15
                        Tabelle_19 = 0.79
                    Case 30
                        Tabelle_19 = 0.9
                    Case 45
                        Tabelle_19 = 0.97
                    Case 60
                        Tabelle_19 = 0.99
                    Case 75
                        Tabelle_19 = 0.95
                    Case 90
                        Tabelle_19 = 0.83
                End Select

            Case 0
                Select Case Neigung
                    Case 0
                        Tabelle_19 = 0.66
                    Case 15
                        Tabelle_19 = 0.81
                    Case 30
                        Tabelle_19 = 0.93
                    Case 45
                        Tabelle_19 = 1.0
                    Case 60
                        Tabelle_19 = 1.02
                    Case 75
                        Tabelle_19 = 0.99
                    Case 90
                        Tabelle_19 = 0.86
                End Select

            Case 20
                Select Case Neigung
                    Case 0
                        Tabelle_19 = 0.66
                    Case 15
                        Tabelle_19 = 0.8
                    Case 30
                        Tabelle_19 = 0.92
                    Case 45
                        Tabelle_19 = 0.98
                    Case 60
                        Tabelle_19 = 1.01
                    Case 75
                        Tabelle_19 = 0.98
                    Case 90
                        Tabelle_19 = 0.86
                End Select

            Case 40
                Select Case Neigung
                    Case 0
                        Tabelle_19 = 0.66
                    Case 15
                        Tabelle_19 = 0.78
                    Case 30
                        Tabelle_19 = 0.88
                    Case 45
                        Tabelle_19 = 0.94
                    Case 60
                        Tabelle_19 = 0.95
                    Case 75
                        Tabelle_19 = 0.92
                    Case 90
                        Tabelle_19 = 0.82
                End Select

            Case 60
                Select Case Neigung
                    Case 0
                        Tabelle_19 = 0.66
                    Case 15
                        Tabelle_19 = 0.75
                    Case 30
                        Tabelle_19 = 0.82
                    Case 45
                        Tabelle_19 = 0.86
                    Case 60
                        Tabelle_19 = 0.86
                    Case 75
                        Tabelle_19 = 0.82
                    Case 90
                        Tabelle_19 = 0.75
                End Select

            Case 90
                Select Case Neigung
                    Case 0
                        Tabelle_19 = 0.66
                    Case 15
                        Tabelle_19 = 0.68
                    Case 30
                        Tabelle_19 = 0.7
                    Case 45
                        Tabelle_19 = 0.7
                    Case 60
                        Tabelle_19 = 0.68
                    Case 75
                        Tabelle_19 = 0.64
                    Case 90
                        Tabelle_19 = 0.57
                End Select
        End Select

    End Function

    ''' <summary>
    ''' Gives the length of a daily usage period in hours on a 24-hour clock, wrapping past midnight
    ''' when Anfang is later than Ende. Example: 22 to 6 gives 24 - 22 + 6 = 8. Equal times give 0,
    ''' not 24. An Ende above 24 that is later than Anfang matches no branch and returns 0.
    ''' </summary>
    Public Function Berechnung_Nutzungsdauer(Anfang As Single, Ende As Single) As Single

        If Anfang = Ende Then Berechnung_Nutzungsdauer = 0
        If Ende > Anfang And Ende <= 24 Then Berechnung_Nutzungsdauer = Ende - Anfang
        If Anfang > Ende Then Berechnung_Nutzungsdauer = 24 - Anfang + Ende

    End Function

    ''' <summary>
    ''' Chooses one of two fixed values for each month from the climate zone's outdoor temperature:
    ''' above 15 gives 22, otherwise 13, so exactly 15 gives 13. Jahr is not assigned here.
    ''' </summary>
    Public Function Tabelle_20_unbeheizt() As VarErgebnisse

        Dim Eingabe As VarErgebnisse
        Dim Ausgabe As VarErgebnisse

        ' Reads the shared Konstante.Klimazone, so its outdoor temperatures must be set before
        ' this call.
        Eingabe = Konstante.Klimazone.Aussentemperatur

        If Eingabe.Januar > 15 Then Ausgabe.Januar = 22 Else Ausgabe.Januar = 13
        If Eingabe.Februar > 15 Then Ausgabe.Februar = 22 Else Ausgabe.Februar = 13
        If Eingabe.Maerz > 15 Then Ausgabe.Maerz = 22 Else Ausgabe.Maerz = 13
        If Eingabe.April > 15 Then Ausgabe.April = 22 Else Ausgabe.April = 13
        If Eingabe.Mai > 15 Then Ausgabe.Mai = 22 Else Ausgabe.Mai = 13
        If Eingabe.Juni > 15 Then Ausgabe.Juni = 22 Else Ausgabe.Juni = 13
        If Eingabe.Juli > 15 Then Ausgabe.Juli = 22 Else Ausgabe.Juli = 13
        If Eingabe.August > 15 Then Ausgabe.August = 22 Else Ausgabe.August = 13
        If Eingabe.September > 15 Then Ausgabe.September = 22 Else Ausgabe.September = 13
        If Eingabe.Oktober > 15 Then Ausgabe.Oktober = 22 Else Ausgabe.Oktober = 13
        If Eingabe.November > 15 Then Ausgabe.November = 22 Else Ausgabe.November = 13
        If Eingabe.Dezember > 15 Then Ausgabe.Dezember = 22 Else Ausgabe.Dezember = 13

        Tabelle_20_unbeheizt = Ausgabe

    End Function


    ''' <summary>
    ''' Adds only the twelve monthly fields and ignores the input's Jahr, which lets
    ''' Berechnung_Heizwert use this function to rebuild Jahr.
    ''' </summary>
    Public Function Jahressumme(Wert As VarErgebnisse) As Single

        Jahressumme = Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember

    End Function

    ''' <summary>
    ''' Divides each month by Faktor and then rebuilds Jahr as the sum of the new months instead of
    ''' dividing the input's Jahr. A Jahr that does not match its months in the input is therefore
    ''' not carried over.
    ''' </summary>
    Public Function Berechnung_Heizwert(Wert As VarErgebnisse, Faktor As Single) As VarErgebnisse

        Dim Ergebnis As VarErgebnisse

        Ergebnis.Januar = Wert.Januar / Faktor
        Ergebnis.Februar = Wert.Februar / Faktor
        Ergebnis.Maerz = Wert.Maerz / Faktor
        Ergebnis.April = Wert.April / Faktor
        Ergebnis.Mai = Wert.Mai / Faktor
        Ergebnis.Juni = Wert.Juni / Faktor
        Ergebnis.Juli = Wert.Juli / Faktor
        Ergebnis.August = Wert.August / Faktor
        Ergebnis.September = Wert.September / Faktor
        Ergebnis.Oktober = Wert.Oktober / Faktor
        Ergebnis.November = Wert.November / Faktor
        Ergebnis.Dezember = Wert.Dezember / Faktor
        Ergebnis.Jahr = Jahressumme(Ergebnis)

        Berechnung_Heizwert = Ergebnis

    End Function


    ''' <summary>
    ''' Scales every month and Jahr by the same factor. Jahr is scaled directly, so it matches the
    ''' sum of the scaled months only if the input's Jahr already equalled its month total.
    ''' </summary>
    Public Function Multiplizieren(Wert_1 As VarErgebnisse, Multiplikator As Single) As VarErgebnisse

        Dim Ergebnis As VarErgebnisse

        Ergebnis.Januar = Wert_1.Januar * Multiplikator
        Ergebnis.Februar = Wert_1.Februar * Multiplikator
        Ergebnis.Maerz = Wert_1.Maerz * Multiplikator
        Ergebnis.April = Wert_1.April * Multiplikator
        Ergebnis.Mai = Wert_1.Mai * Multiplikator
        Ergebnis.Juni = Wert_1.Juni * Multiplikator
        Ergebnis.Juli = Wert_1.Juli * Multiplikator
        Ergebnis.August = Wert_1.August * Multiplikator
        Ergebnis.September = Wert_1.September * Multiplikator
        Ergebnis.Oktober = Wert_1.Oktober * Multiplikator
        Ergebnis.November = Wert_1.November * Multiplikator
        Ergebnis.Dezember = Wert_1.Dezember * Multiplikator
        Ergebnis.Jahr = Wert_1.Jahr * Multiplikator

        Multiplizieren = Ergebnis

    End Function

    ''' <summary>
    ''' Adds two monthly records field by field, including Jahr, which is summed rather than
    ''' recomputed from the months.
    ''' </summary>
    Public Function Addition(Wert_1 As VarErgebnisse, Wert_2 As VarErgebnisse) As VarErgebnisse

        Dim Ergebnis As VarErgebnisse

        Ergebnis.Januar = Wert_1.Januar + Wert_2.Januar
        Ergebnis.Februar = Wert_1.Februar + Wert_2.Februar
        Ergebnis.Maerz = Wert_1.Maerz + Wert_2.Maerz
        Ergebnis.April = Wert_1.April + Wert_2.April
        Ergebnis.Mai = Wert_1.Mai + Wert_2.Mai
        Ergebnis.Juni = Wert_1.Juni + Wert_2.Juni
        Ergebnis.Juli = Wert_1.Juli + Wert_2.Juli
        Ergebnis.August = Wert_1.August + Wert_2.August
        Ergebnis.September = Wert_1.September + Wert_2.September
        Ergebnis.Oktober = Wert_1.Oktober + Wert_2.Oktober
        Ergebnis.November = Wert_1.November + Wert_2.November
        Ergebnis.Dezember = Wert_1.Dezember + Wert_2.Dezember
        Ergebnis.Jahr = Wert_1.Jahr + Wert_2.Jahr

        Addition = Ergebnis

    End Function

    ''' <summary>
    ''' This overload applies the same field-by-field rule to three records, so which overload runs
    ''' depends only on the number of arguments.
    ''' </summary>
    Public Function Addition(Wert_1 As VarErgebnisse, Wert_2 As VarErgebnisse, Wert_3 As VarErgebnisse) As VarErgebnisse

        Dim Ergebnis As VarErgebnisse

        Ergebnis.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar
        Ergebnis.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar
        Ergebnis.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz
        Ergebnis.April = Wert_1.April + Wert_2.April + Wert_3.April
        Ergebnis.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai
        Ergebnis.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni
        Ergebnis.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli
        Ergebnis.August = Wert_1.August + Wert_2.August + Wert_3.August
        Ergebnis.September = Wert_1.September + Wert_2.September + Wert_3.September
        Ergebnis.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober
        Ergebnis.November = Wert_1.November + Wert_2.November + Wert_3.November
        Ergebnis.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember
        Ergebnis.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr

        Addition = Ergebnis

    End Function


End Class
