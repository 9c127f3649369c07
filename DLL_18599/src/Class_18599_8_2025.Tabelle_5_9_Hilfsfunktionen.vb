' Supplies small monthly helpers for the calculation class. They give fixed or
' temperature-dependent monthly temperature values for unheated spaces, a daily usage duration
' that wraps past midnight, per-month division with an annual total, and two-value minimum and
' maximum. Monthly values travel in the twelve month fields of VarErgebnisse, and Jahressumme
' turns them into the Jahr total. Tabelle_9_unbeheizt reads Konstante, so the climate zone's
' outside temperatures must be filled before it is called.
Imports DLL_Structure

Partial Public Class Class_18599_8_2025

    ''' <summary>
    ''' Returns 13 for every month, and Jahr is left unset.
    ''' </summary>
    Public Function Tabelle_5_unbeheizt() As Class_Structure.VarErgebnisse
        Dim Erg As Class_Structure.VarErgebnisse
        Erg.Januar = 13
        Erg.Februar = 13
        Erg.Maerz = 13
        Erg.April = 13
        Erg.Mai = 13
        Erg.Juni = 13
        Erg.Juli = 13
        Erg.August = 13
        Erg.September = 13
        Erg.Oktober = 13
        Erg.November = 13
        Erg.Dezember = 13
        Return Erg
    End Function

    ''' <summary>
    ''' A month whose outside temperature is strictly above 15 gets 22, otherwise 13, so exactly 15
    ''' yields 13; Jahr is not filled.
    ''' </summary>
    Public Function Tabelle_9_unbeheizt() As Class_Structure.VarErgebnisse
        Dim Erg As Class_Structure.VarErgebnisse

        With Konstante.Klimazone.Aussentemperatur
            'Januar
            If .Januar > 15 Then Erg.Januar = 22 Else Erg.Januar = 13
            'Februar
            If .Februar > 15 Then Erg.Februar = 22 Else Erg.Februar = 13
            'Maerz
            If .Maerz > 15 Then Erg.Maerz = 22 Else Erg.Maerz = 13
            'April
            If .April > 15 Then Erg.April = 22 Else Erg.April = 13
            'Mai
            If .Mai > 15 Then Erg.Mai = 22 Else Erg.Mai = 13
            'Juni
            If .Juni > 15 Then Erg.Juni = 22 Else Erg.Juni = 13
            'Juli
            If .Juli > 15 Then Erg.Juli = 22 Else Erg.Juli = 13
            'August
            If .August > 15 Then Erg.August = 22 Else Erg.August = 13
            'September
            If .September > 15 Then Erg.September = 22 Else Erg.September = 13
            'Oktober
            If .Oktober > 15 Then Erg.Oktober = 22 Else Erg.Oktober = 13
            'November
            If .November > 15 Then Erg.November = 22 Else Erg.November = 13
            'Dezember
            If .Dezember > 15 Then Erg.Dezember = 22 Else Erg.Dezember = 13

            Return Erg

        End With
    End Function

    ''' <summary>
    ''' Nutz and Normal are both 1, and WE and Wohneinheit are both 2, so either name of a pair
    ''' compares equal.
    ''' </summary>
    Public Enum VarNutzung As Long
        Nutz = 1
        Normal = Nutz
        WE = 2
        Wohneinheit = WE
    End Enum

    ''' <summary>
    ''' Counts hours on a 24-hour clock and wraps past midnight: 8 to 17 gives 9, and 22 to 6 gives
    ''' 24 - 22 + 6 = 8. Equal times give 0. An end above 24 that is later than the start matches no
    ''' branch, so it also returns 0.
    ''' </summary>
    Public Function Berechnung_Nutzungsdauer(Anfang As Single, Ende As Single) As Single
        Dim Zeit As Single
        If Anfang = Ende Then Zeit = 0
        If Ende > Anfang And Ende <= 24 Then Zeit = Ende - Anfang
        If Anfang > Ende Then Zeit = 24 - Anfang + Ende
        Return Zeit
    End Function

    ''' <summary>
    ''' Adds only the twelve month fields, so a stale Jahr value is never counted again.
    ''' </summary>
    Public Function Jahressumme(Wert As Class_Structure.VarErgebnisse) As Single
        Return Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember
    End Function

    ''' <summary>
    ''' Divides each month by Faktor, e.g. Januar 110 with Faktor 1.1 gives 100.
    ''' </summary>
    Public Function Berechnung_Heizwert(Wert As Class_Structure.VarErgebnisse, Faktor As Single) As Class_Structure.VarErgebnisse
        Dim Erg As Class_Structure.VarErgebnisse
        With Erg
            .Januar = Wert.Januar / Faktor
            .Februar = Wert.Februar / Faktor
            .Maerz = Wert.Maerz / Faktor
            .April = Wert.April / Faktor
            .Mai = Wert.Mai / Faktor
            .Juni = Wert.Juni / Faktor
            .Juli = Wert.Juli / Faktor
            .August = Wert.August / Faktor
            .September = Wert.September / Faktor
            .Oktober = Wert.Oktober / Faktor
            .November = Wert.November / Faktor
            .Dezember = Wert.Dezember / Faktor
            ' Runs after the months are written into Erg, so the annual total is the sum of the
            ' divided values.
            .Jahr = Jahressumme(Erg)
            Return Erg
        End With
    End Function

    ''' <summary>
    ''' On a tie Wert1 is returned.
    ''' </summary>
    Public Function Math_Min(Wert1 As Single, Wert2 As Single) As Single
        On Error Resume Next
        If Wert1 <= Wert2 Then Return Wert1 Else Return Wert2
    End Function

    ''' <summary>
    ''' On a tie Wert1 is returned.
    ''' </summary>
    Public Function Math_Max(Wert1 As Single, Wert2 As Single) As Single
        On Error Resume Next
        If Wert1 >= Wert2 Then Return Wert1 Else Return Wert2
    End Function

End Class
