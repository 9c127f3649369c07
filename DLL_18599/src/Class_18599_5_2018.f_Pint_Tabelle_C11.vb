' Turns a load factor and a distribution-system case into a factor by linear interpolation over
' ten table values taken at load factors 0.1 to 1.0. Function_f_Pint picks the row of values for
' cases 0, 1 or 2, and Function_Interpolieren_Tabelle_C11 scales, clamps and interpolates it; any
' other case leaves the result at 0.
Option Strict Off
Option Explicit On
Imports DLL_Structure
Partial Public Class Class_18599_5_2018
    'Teil F
    '-----------------------------------------------------------------------------
    Function Function_f_Pint(ByVal Lastfaktor As Single, ByVal Verteilsystem As Integer) As Single
        '-----------------------------------------------------------------------------

        Select Case Verteilsystem
            '0 = TWW ausserhalb thermischer hülle oder TWW ohne Zirkulation
            Case 0
                Function_f_Pint = Function_Interpolieren_Tabelle_C11(Lastfaktor, 0.975, 0.975, 0.975, 0.975, 0.975, 0.975, 0.98, 0.98, 0.985, 1)

                '1 =TWW und Heizung ausserhalb, freie Vorlage, ohne Pumpe in zentralen Anlagen
            Case 1
                ' Example: load factor 0.65 lies between 60 and 70 percent, giving 0.71 + (0.8 -
                ' 0.71) / 10 * 5 = 0.755.
                Function_f_Pint = Function_Interpolieren_Tabelle_C11(Lastfaktor, 0.59, 0.59, 0.59, 0.59, 0.59, 0.71, 0.8, 0.86, 0.92, 1)

                '2 =TWW ausserhalb thermischer/ Heizung innerhalb thermicher Hülle
            Case 2
                Function_f_Pint = Function_Interpolieren_Tabelle_C11(Lastfaktor, 0.86, 0.86, 0.86, 0.86, 0.86, 0.92, 0.94, 0.96, 0.98, 1)

        End Select

    End Function
    Function Function_Interpolieren_Tabelle_C11(ByVal Lastfaktor As Single, ByVal Wert_10 As Single, ByVal Wert_20 As Single, ByVal Wert_30 As Single, ByVal Wert_40 As Single, ByVal Wert_50 As Single, ByVal Wert_60 As Single, ByVal Wert_70 As Single, ByVal Wert_80 As Single, ByVal Wert_90 As Single, ByVal Wert_100 As Single) As Single
        ' Turns the fraction into percent so it matches the 10 to 100 column positions; ByVal
        ' keeps the caller's value unchanged.
        Lastfaktor = Lastfaktor * 100
        'Min und Max 
        If Lastfaktor < 10 Then Lastfaktor = 10
        ' Clamping means inputs below 0.1 return Wert_10 and above 1.0 return Wert_100, with no
        ' extrapolation.
        If Lastfaktor > 100 Then Lastfaktor = 100

        ' The first matching range wins, so a boundary such as 20 uses the lower segment, which
        ' gives Wert_20 there just as the next segment would.
        Select Case Lastfaktor
            Case 10 To 20
                Return Wert_10 + ((Wert_20 - Wert_10) / 10) * (Lastfaktor - 10)
            Case 20 To 30
                Return Wert_20 + ((Wert_30 - Wert_20) / 10) * (Lastfaktor - 20)
            Case 30 To 40
                Return Wert_30 + ((Wert_40 - Wert_30) / 10) * (Lastfaktor - 30)
            Case 40 To 50
                Return Wert_40 + ((Wert_50 - Wert_40) / 10) * (Lastfaktor - 40)
            Case 50 To 60
                Return Wert_50 + ((Wert_60 - Wert_50) / 10) * (Lastfaktor - 50)
            Case 60 To 70
                Return Wert_60 + ((Wert_70 - Wert_60) / 10) * (Lastfaktor - 60)
            Case 70 To 80
                Return Wert_70 + ((Wert_80 - Wert_70) / 10) * (Lastfaktor - 70)
            Case 80 To 90
                Return Wert_80 + ((Wert_90 - Wert_80) / 10) * (Lastfaktor - 80)
            Case 90 To 100
                Return Wert_90 + ((Wert_100 - Wert_90) / 10) * (Lastfaktor - 90)
        End Select
    End Function
End Class
