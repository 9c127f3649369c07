Partial Public Class Class_18599_3_2018
    ''' <summary>
    ''' Gives the daily hours between a start and an end clock time; any pair of inputs matches at
    ''' most one of the three tests below.
    ''' </summary>
    Function Berechnung_Nutzungsdauer(Anfang As Single, Ende As Single) As Single
        If Anfang = Ende Then Berechnung_Nutzungsdauer = 0
        ' An end above 24 with a start below it matches no test and returns the Function's default
        ' of 0.
        If Ende > Anfang And Ende <= 24 Then Berechnung_Nutzungsdauer = Ende - Anfang
        ' Crosses midnight: start 22, end 6 gives 24 - 22 + 6 = 8 hours.
        If Anfang > Ende Then Berechnung_Nutzungsdauer = 24 - Anfang + Ende
    End Function

    Public Enum VarNutzung As Long
        Nutz = 1
        Normal = Nutz
        WE = 2
    End Enum

End Class
