Imports DLL_Structure
Imports System.Data.SqlClient

Partial Public Class Class_18599_3_2025

    Enum VarNutzung As Long
        Nutz = 1
        ''' <summary>
        ''' The aliases share their value, so a Select Case treats Normal_Wohnen exactly like Nutz.
        ''' </summary>
        Normal_Wohnen = Nutz
        WE = 2
        Wohnen = WE
    End Enum

#Region "Berechnung Nutzungsdauer"

    ''' <summary>
    ''' Hours from Anfang to Ende on a 24-hour clock. If Ende is later than Anfang but above 24, no
    ''' branch matches and the result is 0.
    ''' </summary>
    Function Berechnung_Nutzungsdauer(ByVal Anfang As Single, ByVal Ende As Single) As Single

        ' Equal times mean zero hours, not 24.
        If Anfang = Ende Then Berechnung_Nutzungsdauer = 0
        ' Example: 8 to 17 gives 9 hours.
        If (Ende > Anfang) And (Ende <= 24) Then Berechnung_Nutzungsdauer = Ende - Anfang
        ' Runs past midnight, e.g. 22 to 6 gives 24 - 22 + 6 = 8 hours.
        If Anfang > Ende Then Berechnung_Nutzungsdauer = 24 - Anfang + Ende

    End Function

#End Region

End Class
