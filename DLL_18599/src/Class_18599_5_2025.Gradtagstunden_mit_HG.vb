Option Strict Off
Option Explicit On
Imports System.Math

Partial Public Class Class_18599_5_2025

#Region "connected table"

    Function Function_WP14825_Gradtagstunden_von_Grenzwert1_bis_Grenzwert2_mit_HG(Wert_Monat As Integer, Wert_Grenze_1 As Single, Wert_Grenze_2 As Single, Wert_HG As Single, Wert_theta_i_soll As Single, Halber_Grenzwert_1 As Boolean, Halber_Grenzwert_2 As Boolean) As Single
        Dim i As Integer 'laufvariable i
        'abfang von wert grenze 1 und 2 wird in sub klimakorrekturfaktor vorgenommen
        'Grenze_1 oder 2 ist nur bei (18/20) der halbe Wert zu berücksichtigen, bei (15/20) wegen nominal 0 Tage
        Dim A As Single = 0 '18/20 WP
        Dim AA As Single = 0
        For i = 1 To 51 Step 1
            ' Column 0 holds the class temperature; e.g. set 20, class 5, count 10 gives 150.
            A = (Wert_theta_i_soll - theta_Anzahl_WP14825(i, 0)) * theta_Anzahl_WP14825(i, Wert_Monat)
            ' Both limits are inclusive, but the heating limit is exclusive, so a class exactly at
            ' HG adds nothing.
            If theta_Anzahl_WP14825(i, 0) < Wert_Grenze_1 Or theta_Anzahl_WP14825(i, 0) > Wert_Grenze_2 Or theta_Anzahl_WP14825(i, 0) >= Wert_HG Then
                A = 0
            Else
                ' A class equal to both limits, with both flags set, is quartered.
                If theta_Anzahl_WP14825(i, 0) = Wert_Grenze_1 And Halber_Grenzwert_1 Then A = A / 2
                If theta_Anzahl_WP14825(i, 0) = Wert_Grenze_2 And Halber_Grenzwert_2 Then A = A / 2
            End If
            AA = AA + A
        Next i
        Function_WP14825_Gradtagstunden_von_Grenzwert1_bis_Grenzwert2_mit_HG = AA
    End Function
#End Region


End Class
