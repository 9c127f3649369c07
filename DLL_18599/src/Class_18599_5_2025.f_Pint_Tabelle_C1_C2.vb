' Looks up a load-dependent factor by linear interpolation in ten-point tables sampled at 10 %, 20
' % … 100 % load. Two selector functions pick a row of constants, one by distribution-system code
' and one by generator-type code. They pass that row to the shared interpolator, which converts
' the fraction to percent, clamps it and blends the two neighbouring points. No state is shared
' between calls.
Imports DLL_18599.HelpFunctions
Imports DLL_18599.CultureInfoHelpFunctions
Imports DLL_18599.LanguageHelpFunctionsVB
Imports DLL_18599.Class_Zone
Imports DLL_18599.Class_Projection

Partial Public Class Class_18599_5_2025

    ''' <summary>
    ''' Codes other than 0, 1 and 2 match no case, so the result stays at the Single default of 0.
    ''' Example: code 1 at load 0.65 gives 0.71 + (0.80 - 0.71) / 10 × 5 = 0.755.
    ''' </summary>
    Public Function Function_WP14825_f_Pint(Lastfaktor As Single, Verteilsystem As Integer) As Single

        Select Case Verteilsystem
            Case 0
                Function_WP14825_f_Pint = Function_WP14825_Interpolieren_Tabelle_C1_und_C2(Lastfaktor, 0.975, 0.975, 0.975, 0.975, 0.975, 0.975, 0.98, 0.98, 0.985, 1)
            Case 1
                Function_WP14825_f_Pint = Function_WP14825_Interpolieren_Tabelle_C1_und_C2(Lastfaktor, 0.59, 0.59, 0.59, 0.59, 0.59, 0.71, 0.8, 0.86, 0.92, 1)
            Case 2
                Function_WP14825_f_Pint = Function_WP14825_Interpolieren_Tabelle_C1_und_C2(Lastfaktor, 0.86, 0.86, 0.86, 0.86, 0.86, 0.92, 0.94, 0.96, 0.98, 1)
        End Select

    End Function

    ''' <summary>
    ''' Only codes 129 to 132 have a table, and any other code returns 0. Codes 131 and 132 exceed 1
    ''' at mid load and drop to 0.98 at full load.
    ''' </summary>
    Public Function Function_WP14825_f_Pint_C1(Lastfaktor As Single, Erzeugertyp As Integer) As Single

        Select Case Erzeugertyp
            Case 129
                Function_WP14825_f_Pint_C1 = Function_WP14825_Interpolieren_Tabelle_C1_und_C2(Lastfaktor, 0.39, 0.6, 0.7, 0.75, 0.78, 0.82, 0.85, 0.88, 0.93, 1)
            Case 130
                Function_WP14825_f_Pint_C1 = Function_WP14825_Interpolieren_Tabelle_C1_und_C2(Lastfaktor, 0.4, 0.65, 0.75, 0.78, 0.81, 0.85, 0.9, 0.92, 0.95, 1)
            Case 131
                Function_WP14825_f_Pint_C1 = Function_WP14825_Interpolieren_Tabelle_C1_und_C2(Lastfaktor, 0.54, 0.85, 0.94, 0.98, 1.02, 1.02, 1, 1, 0.99, 0.98)
            Case 132
                Function_WP14825_f_Pint_C1 = Function_WP14825_Interpolieren_Tabelle_C1_und_C2(Lastfaktor, 0.65, 1.07, 1.15, 1.15, 1.17, 1.15, 1.1, 1.07, 1.01, 0.98)
        End Select

    End Function

    ''' <param name="Lastfaktor">0-1</param>
    Public Function Function_WP14825_Interpolieren_Tabelle_C1_und_C2(Lastfaktor As Single, Wert_10 As Single, Wert_20 As Single, Wert_30 As Single, Wert_40 As Single, Wert_50 As Single, Wert_60 As Single, Wert_70 As Single, Wert_80 As Single, Wert_90 As Single, Wert_100 As Single) As Single

        ' Lastfaktor is passed ByVal, so this rescaling to percent leaves the caller's value
        ' unchanged.
        Lastfaktor = Lastfaktor * 100

        ' Clamping gives Wert_10 below 10 % and Wert_100 above 100 %, with no extrapolation.
        If Lastfaktor < 10 Then
            Lastfaktor = 10
        End If
        If Lastfaktor > 100 Then
            Lastfaktor = 100
        End If

        ' Neighbouring ranges share end points, and Select Case takes the first match. So 20 lands
        ' in 10 To 20 and yields Wert_20, the same value the next range would give.
        Select Case Lastfaktor
            Case 10 To 20
                Function_WP14825_Interpolieren_Tabelle_C1_und_C2 = Wert_10 + ((Wert_20 - Wert_10) / 10) * (Lastfaktor - 10)
            Case 20 To 30
                Function_WP14825_Interpolieren_Tabelle_C1_und_C2 = Wert_20 + ((Wert_30 - Wert_20) / 10) * (Lastfaktor - 20)
            Case 30 To 40
                Function_WP14825_Interpolieren_Tabelle_C1_und_C2 = Wert_30 + ((Wert_40 - Wert_30) / 10) * (Lastfaktor - 30)
            Case 40 To 50
                Function_WP14825_Interpolieren_Tabelle_C1_und_C2 = Wert_40 + ((Wert_50 - Wert_40) / 10) * (Lastfaktor - 40)
            Case 50 To 60
                Function_WP14825_Interpolieren_Tabelle_C1_und_C2 = Wert_50 + ((Wert_60 - Wert_50) / 10) * (Lastfaktor - 50)
            Case 60 To 70
                Function_WP14825_Interpolieren_Tabelle_C1_und_C2 = Wert_60 + ((Wert_70 - Wert_60) / 10) * (Lastfaktor - 60)
            Case 70 To 80
                Function_WP14825_Interpolieren_Tabelle_C1_und_C2 = Wert_70 + ((Wert_80 - Wert_70) / 10) * (Lastfaktor - 70)
            Case 80 To 90
                Function_WP14825_Interpolieren_Tabelle_C1_und_C2 = Wert_80 + ((Wert_90 - Wert_80) / 10) * (Lastfaktor - 80)
            Case 90 To 100
                Function_WP14825_Interpolieren_Tabelle_C1_und_C2 = Wert_90 + ((Wert_100 - Wert_90) / 10) * (Lastfaktor - 90)
        End Select

    End Function

End Class
