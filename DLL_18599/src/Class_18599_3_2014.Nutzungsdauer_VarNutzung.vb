Option Strict Off
Option Explicit On
#Region "Imports"
Imports DLL_Structure
Imports System.Math
#End Region

Partial Public Class Class_18599_3_2014

#Region "Nutzungsdauer"

    ''' <summary>
    ''' Gives the daily hours between two times of day. Equal times give 0, and an end above 24 that
    ''' lies after the start matches no branch, so the Single default 0 is returned.
    ''' </summary>
    Function Berechnung_Nutzungsdauer(
            ByVal Anfang As Single, ByVal Ende As Single) _
        As Single

        If Anfang = Ende Then Berechnung_Nutzungsdauer = 0
        If Ende > Anfang And Ende <= 24 Then Berechnung_Nutzungsdauer = Ende - Anfang
        ' Start after end runs past midnight, so 22 to 6 gives 24 - 22 + 6 = 8 hours.
        If Anfang > Ende Then Berechnung_Nutzungsdauer = 24 - Anfang + Ende

    End Function

    ''' <summary>
    ''' Each alias shares its value, so Nutzung_Normal and Nutz select the same Case.
    ''' </summary>
    Public Enum VarNutzung As Long
        Nutz = 1
        Nutzung_Normal = Nutz
        WE = 2
        Nutzung_WE = WE
    End Enum
#End Region
End Class
