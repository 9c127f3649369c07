' Provides element-wise arithmetic on VarErgebnisse values, which carry twelve monthly fields plus
' an annual field Jahr. It also defines an enum of usage kinds. Addition and Addition_Anteil
' combine four or five inputs month by month, Nullnummer builds a value with one number in every
' field, and Min_Wert takes month-wise minima. Each function fills its own name, which Visual
' Basic returns as the result. None of them keeps shared state, so they can be called in any
' order.
Partial Public Class Class_18599_5_2014


    ''' <summary>
    ''' The two Addition overloads differ only in input count, and the compiler picks one by
    ''' argument count. More inputs can be handled by nesting, for example eight as
    ''' Addition(Addition(a, b, c, d), e, f, g, h).
    ''' </summary>
    Function Addition(Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_3 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_4 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        Addition.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar
        Addition.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar
        Addition.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz
        Addition.April = Wert_1.April + Wert_2.April + Wert_3.April + Wert_4.April
        Addition.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai
        Addition.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni
        Addition.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli
        Addition.August = Wert_1.August + Wert_2.August + Wert_3.August + Wert_4.August
        Addition.September = Wert_1.September + Wert_2.September + Wert_3.September + Wert_4.September
        Addition.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober
        Addition.November = Wert_1.November + Wert_2.November + Wert_3.November + Wert_4.November
        Addition.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember
        ' Jahr is the sum of the inputs' Jahr fields, not recomputed from the months. The result's
        ' Jahr therefore matches its monthly total only when each input's Jahr already matches its
        ' own months.
        Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr
    End Function

    ''' <summary>
    ''' Passing Nullnummer(0) for unused slots lets callers with fewer than five terms use this form
    ''' without changing the sum.
    ''' </summary>
    Function Addition(Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_3 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_4 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_5 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        Addition.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar + Wert_5.Januar
        Addition.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar + Wert_5.Februar
        Addition.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz + Wert_5.Maerz
        Addition.April = Wert_1.April + Wert_2.April + Wert_3.April + Wert_4.April + Wert_5.April
        Addition.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai + Wert_5.Mai
        Addition.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni + Wert_5.Juni
        Addition.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli + Wert_5.Juli
        Addition.August = Wert_1.August + Wert_2.August + Wert_3.August + Wert_4.August + Wert_5.August
        Addition.September = Wert_1.September + Wert_2.September + Wert_3.September + Wert_4.September + Wert_5.September
        Addition.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober + Wert_5.Oktober
        Addition.November = Wert_1.November + Wert_2.November + Wert_3.November + Wert_4.November + Wert_5.November
        Addition.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember + Wert_5.Dezember
        Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr + Wert_5.Jahr
    End Function

    ''' <summary>
    ''' Anteil is read as a percentage of the five-way sum. With a January sum of 40 and Anteil 25,
    ''' the factor is 25 / 100 = 0.25, so Januar becomes 10. Anteil 0 gives all zeros and Anteil 100
    ''' gives the plain sum.
    ''' </summary>
    Function Addition_Anteil(Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_3 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_4 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_5 As DLL_Structure.Class_Structure.VarErgebnisse, Anteil As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        Addition_Anteil.Januar = (Wert_1.Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar + Wert_5.Januar) * (Anteil / 100)
        Addition_Anteil.Februar = (Wert_1.Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar + Wert_5.Februar) * (Anteil / 100)
        Addition_Anteil.Maerz = (Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz + Wert_5.Maerz) * (Anteil / 100)
        Addition_Anteil.April = (Wert_1.April + Wert_2.April + Wert_3.April + Wert_4.April + Wert_5.April) * (Anteil / 100)
        Addition_Anteil.Mai = (Wert_1.Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai + Wert_5.Mai) * (Anteil / 100)
        Addition_Anteil.Juni = (Wert_1.Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni + Wert_5.Juni) * (Anteil / 100)
        Addition_Anteil.Juli = (Wert_1.Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli + Wert_5.Juli) * (Anteil / 100)
        Addition_Anteil.August = (Wert_1.August + Wert_2.August + Wert_3.August + Wert_4.August + Wert_5.August) * (Anteil / 100)
        Addition_Anteil.September = (Wert_1.September + Wert_2.September + Wert_3.September + Wert_4.September + Wert_5.September) * (Anteil / 100)
        Addition_Anteil.Oktober = (Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober + Wert_5.Oktober) * (Anteil / 100)
        Addition_Anteil.November = (Wert_1.November + Wert_2.November + Wert_3.November + Wert_4.November + Wert_5.November) * (Anteil / 100)
        Addition_Anteil.Dezember = (Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember + Wert_5.Dezember) * (Anteil / 100)
        ' Jahr is scaled by the same factor as the months, so an input whose Jahr equals its
        ' monthly total keeps that agreement, up to rounding.
        Addition_Anteil.Jahr = (Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr + Wert_5.Jahr) * (Anteil / 100)
    End Function

    ''' <summary>
    ''' Nullnummer(0) gives a value that leaves any Addition sum unchanged. Jahr receives Wert
    ''' itself rather than twelve times it, so Nullnummer(5) has Jahr 5 while its months add to 60.
    ''' </summary>
    Function Nullnummer(Wert As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        Nullnummer.Januar = Wert
        Nullnummer.Februar = Wert
        Nullnummer.Maerz = Wert
        Nullnummer.April = Wert
        Nullnummer.Mai = Wert
        Nullnummer.Juni = Wert
        Nullnummer.Juli = Wert
        Nullnummer.August = Wert
        Nullnummer.September = Wert
        Nullnummer.Oktober = Wert
        Nullnummer.November = Wert
        Nullnummer.Dezember = Wert
        Nullnummer.Jahr = Wert
    End Function

    ''' <summary>
    ''' Each month is compared on its own, so the result can mix months taken from both inputs.
    ''' Math.Min returns NaN for a month if either value is NaN. Jahr is the sum of the monthly
    ''' minima.
    ''' </summary>
    Function Min_Wert(Wert1 As DLL_Structure.Class_Structure.VarErgebnisse, Wert2 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        Min_Wert.Januar = Math.Min(Wert1.Januar, Wert2.Januar)
        Min_Wert.Februar = Math.Min(Wert1.Februar, Wert2.Februar)
        Min_Wert.Maerz = Math.Min(Wert1.Maerz, Wert2.Maerz)
        Min_Wert.April = Math.Min(Wert1.April, Wert2.April)
        Min_Wert.Mai = Math.Min(Wert1.Mai, Wert2.Mai)
        Min_Wert.Juni = Math.Min(Wert1.Juni, Wert2.Juni)
        Min_Wert.Juli = Math.Min(Wert1.Juli, Wert2.Juli)
        Min_Wert.August = Math.Min(Wert1.August, Wert2.August)
        Min_Wert.September = Math.Min(Wert1.September, Wert2.September)
        Min_Wert.Oktober = Math.Min(Wert1.Oktober, Wert2.Oktober)
        Min_Wert.November = Math.Min(Wert1.November, Wert2.November)
        Min_Wert.Dezember = Math.Min(Wert1.Dezember, Wert2.Dezember)
        ' This line runs after all twelve months are set, so Jahressumme reads the finished minima
        ' from the return variable; placed earlier, it would see months not yet assigned.
        Min_Wert.Jahr = Jahressumme(Min_Wert)
    End Function


    ''' <summary>
    ''' Normal and Nutzung_Normal equal Nutz (1), and Nutzung_WE and Wohneinheiten equal WE (2), so
    ''' comparisons treat aliases as one value. ToString on 1 or 2 may return any of the aliased
    ''' names, so code should not rely on which name comes back.
    ''' </summary>
    Public Enum VarNutzung As Long
        Nutz = 1
        Normal = Nutz
        Nutzung_Normal = Nutz
        WE = 2
        Nutzung_WE = WE
        Wohneinheiten = WE
    End Enum
End Class
