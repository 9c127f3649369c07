' Helpers for monthly result records of type VarErgebnisse, which hold twelve month values plus an
' annual Jahr value, and for a few scalar calculations. Each record function reads its inputs and
' writes into a newly created VarErgebnisse, leaving the arguments unchanged. Jahr is handled in
' three ways: Berechnung_Heizwert, Pruefung_IsNaN and Min_Wert recompute it from the months
' through Jahressumme; Multiplizieren, the Addition overloads and Addition_Anteil apply the same
' arithmetic to the inputs' Jahr; and Nullnummer sets it equal to the month value.
' Tabelle_20_unbeheizt is the only function here that reads shared state, the Aussentemperatur
' months of Konstante.Klimazone, at the time of the call.
Partial Public Class Class_18599_5_2025


    ''' <summary>
    ''' Writes the same Wert into every month and into Jahr, so Jahr is not twelve times the month
    ''' value. Nullnummer(5) gives 5 in each month and 5 in Jahr, while Jahressumme of that record
    ''' gives 60. Pruefung_IsNaN uses Nullnummer(0) as its blank starting record.
    ''' </summary>
    Public Function Nullnummer(Wert As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        Nullnummer = New DLL_Structure.Class_Structure.VarErgebnisse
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
    ''' Only two distinct values exist. Nutz and Normal_Wohnen are both 1, and WE and Wohnen are
    ''' both 2, so code that tests this type cannot tell the aliases apart.
    ''' </summary>
    Public Enum VarNutzung As Long
        Nutz = 1
        Normal_Wohnen = Nutz
        WE = 2
        Wohnen = WE
    End Enum

    ''' <summary>
    ''' Maps each month's Aussentemperatur to one of two fixed values, 22 or 13. The temperatures
    ''' are read when the function is called, so the result follows whatever Konstante.Klimazone
    ''' holds at that moment. Only the twelve months are written, and Jahr is left as the new object
    ''' holds it. Callers that need an annual figure have to form it, for example with Jahressumme.
    ''' </summary>
    Public Function Tabelle_20_unbeheizt() As DLL_Structure.Class_Structure.VarErgebnisse
        Tabelle_20_unbeheizt = New DLL_Structure.Class_Structure.VarErgebnisse
        With Konstante.Klimazone.Aussentemperatur
            ' The test is strictly greater than 15, so a month at exactly 15 takes the Else branch
            ' and gets 13. A month at 15.1 gets 22.
            If .Januar > 15 Then
                Tabelle_20_unbeheizt.Januar = 22
            Else
                Tabelle_20_unbeheizt.Januar = 13
            End If
            If .Februar > 15 Then
                Tabelle_20_unbeheizt.Februar = 22
            Else
                Tabelle_20_unbeheizt.Februar = 13
            End If
            If .Maerz > 15 Then
                Tabelle_20_unbeheizt.Maerz = 22
            Else
                Tabelle_20_unbeheizt.Maerz = 13
            End If
            If .April > 15 Then
                Tabelle_20_unbeheizt.April = 22
            Else
                Tabelle_20_unbeheizt.April = 13
            End If
            If .Mai > 15 Then
                Tabelle_20_unbeheizt.Mai = 22
            Else
                Tabelle_20_unbeheizt.Mai = 13
            End If
            If .Juni > 15 Then
                Tabelle_20_unbeheizt.Juni = 22
            Else
                Tabelle_20_unbeheizt.Juni = 13
            End If
            If .Juli > 15 Then
                Tabelle_20_unbeheizt.Juli = 22
            Else
                Tabelle_20_unbeheizt.Juli = 13
            End If
            If .August > 15 Then
                Tabelle_20_unbeheizt.August = 22
            Else
                Tabelle_20_unbeheizt.August = 13
            End If
            If .September > 15 Then
                Tabelle_20_unbeheizt.September = 22
            Else
                Tabelle_20_unbeheizt.September = 13
            End If
            If .Oktober > 15 Then
                Tabelle_20_unbeheizt.Oktober = 22
            Else
                Tabelle_20_unbeheizt.Oktober = 13
            End If
            If .November > 15 Then
                Tabelle_20_unbeheizt.November = 22
            Else
                Tabelle_20_unbeheizt.November = 13
            End If
            ' Same threshold as the other months. Because there are no loops, a change to 15, 22
            ' or 13 must be made in all twelve blocks to keep the months consistent.
            If .Dezember > 15 Then
                Tabelle_20_unbeheizt.Dezember = 22
            Else
                Tabelle_20_unbeheizt.Dezember = 13
            End If
        End With
    End Function

    ''' <summary>
    ''' Returns hours of use between a start and an end time on a 24-hour clock, allowing the span
    ''' to cross midnight. The three If blocks do not exclude each other in code, but their
    ''' conditions cannot hold at the same time, so at most one assigns a result.
    ''' </summary>
    Public Function Berechnung_Nutzungsdauer(Anfang As Single, Ende As Single) As Single
        ' Equal start and end counts as zero hours, not as a full day.
        If Anfang = Ende Then
            Berechnung_Nutzungsdauer = 0
        End If
        ' Covers the same-day case. For example, Anfang 7 and Ende 18 give 11. If Ende is above 24
        ' while still greater than Anfang, no branch assigns a result, and the function returns
        ' the Single default of 0.
        If Ende > Anfang And Ende <= 24 Then
            Berechnung_Nutzungsdauer = Ende - Anfang
        End If
        ' Covers the overnight case. For example, Anfang 22 and Ende 6 give 24 - 22 + 6 = 8 hours.
        If Anfang > Ende Then
            Berechnung_Nutzungsdauer = 24 - Anfang + Ende
        End If
    End Function

    ''' <summary>
    ''' Adds the twelve month fields only. Any value already in Wert.Jahr is ignored, which lets
    ''' callers use this to rebuild Jahr from the months.
    ''' </summary>
    Public Function Jahressumme(Wert As DLL_Structure.Class_Structure.VarErgebnisse) As Single
        Jahressumme = Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember
    End Function

    ''' <summary>
    ''' Divides each month by Faktor. With floating-point fields, a Faktor of 0 yields infinite or
    ''' NaN months rather than an error. Pruefung_IsNaN turns the NaN months into 0.
    ''' </summary>
    Public Function Berechnung_Heizwert(Wert As DLL_Structure.Class_Structure.VarErgebnisse, Faktor As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        Berechnung_Heizwert = New DLL_Structure.Class_Structure.VarErgebnisse
        Berechnung_Heizwert.Januar = Wert.Januar / Faktor
        Berechnung_Heizwert.Februar = Wert.Februar / Faktor
        Berechnung_Heizwert.Maerz = Wert.Maerz / Faktor
        Berechnung_Heizwert.April = Wert.April / Faktor
        Berechnung_Heizwert.Mai = Wert.Mai / Faktor
        Berechnung_Heizwert.Juni = Wert.Juni / Faktor
        Berechnung_Heizwert.Juli = Wert.Juli / Faktor
        Berechnung_Heizwert.August = Wert.August / Faktor
        Berechnung_Heizwert.September = Wert.September / Faktor
        Berechnung_Heizwert.Oktober = Wert.Oktober / Faktor
        Berechnung_Heizwert.November = Wert.November / Faktor
        Berechnung_Heizwert.Dezember = Wert.Dezember / Faktor
        ' Jahr is rebuilt from the divided months instead of dividing Wert.Jahr, so it always
        ' matches the monthly results. For example, months of 12 each with Faktor 4 give months of
        ' 3 and a Jahr of 36.
        Berechnung_Heizwert.Jahr = Jahressumme(Berechnung_Heizwert)
    End Function

    ''' <summary>
    ''' Uses indices 1 to 12 and skips index 0. The array therefore needs at least 13 elements,
    ''' otherwise the access to Werte(12) raises an IndexOutOfRangeException.
    ''' </summary>
    Public Function Jahressumme_12(Werte() As Single) As Single
        Jahressumme_12 = Werte(1) + Werte(2) + Werte(3) + Werte(4) + Werte(5) + Werte(6) + Werte(7) + Werte(8) + Werte(9) + Werte(10) + Werte(11) + Werte(12)
    End Function

    ''' <summary>
    ''' Scales every month by Multiplikator.
    ''' </summary>
    Public Function Multiplizieren(Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, Multiplikator As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        Multiplizieren = New DLL_Structure.Class_Structure.VarErgebnisse
        Multiplizieren.Januar = Wert_1.Januar * Multiplikator
        Multiplizieren.Februar = Wert_1.Februar * Multiplikator
        Multiplizieren.Maerz = Wert_1.Maerz * Multiplikator
        Multiplizieren.April = Wert_1.April * Multiplikator
        Multiplizieren.Mai = Wert_1.Mai * Multiplikator
        Multiplizieren.Juni = Wert_1.Juni * Multiplikator
        Multiplizieren.Juli = Wert_1.Juli * Multiplikator
        Multiplizieren.August = Wert_1.August * Multiplikator
        Multiplizieren.September = Wert_1.September * Multiplikator
        Multiplizieren.Oktober = Wert_1.Oktober * Multiplikator
        Multiplizieren.November = Wert_1.November * Multiplikator
        Multiplizieren.Dezember = Wert_1.Dezember * Multiplikator
        ' Jahr is scaled directly rather than recomputed. If the input's Jahr does not equal the
        ' sum of its months, the result keeps that same mismatch, multiplied.
        Multiplizieren.Jahr = Wert_1.Jahr * Multiplikator
    End Function

    ''' <summary>
    ''' Copies the input month by month and replaces NaN values with 0. Infinite values are not NaN
    ''' and pass through unchanged.
    ''' </summary>
    Public Function Pruefung_IsNaN(Eingang As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        Pruefung_IsNaN = Nullnummer(0)
        ' Double.IsNaN is used for each month field. The result starts from Nullnummer(0), so a
        ' month that is not written explicitly would stay 0.
        If Double.IsNaN(Eingang.Januar) Then
            Pruefung_IsNaN.Januar = 0
        Else
            Pruefung_IsNaN.Januar = Eingang.Januar
        End If
        If Double.IsNaN(Eingang.Februar) Then
            Pruefung_IsNaN.Februar = 0
        Else
            Pruefung_IsNaN.Februar = Eingang.Februar
        End If
        If Double.IsNaN(Eingang.Maerz) Then
            Pruefung_IsNaN.Maerz = 0
        Else
            Pruefung_IsNaN.Maerz = Eingang.Maerz
        End If
        If Double.IsNaN(Eingang.April) Then
            Pruefung_IsNaN.April = 0
        Else
            Pruefung_IsNaN.April = Eingang.April
        End If
        If Double.IsNaN(Eingang.Mai) Then
            Pruefung_IsNaN.Mai = 0
        Else
            Pruefung_IsNaN.Mai = Eingang.Mai
        End If
        If Double.IsNaN(Eingang.Juni) Then
            Pruefung_IsNaN.Juni = 0
        Else
            Pruefung_IsNaN.Juni = Eingang.Juni
        End If
        If Double.IsNaN(Eingang.Juli) Then
            Pruefung_IsNaN.Juli = 0
        Else
            Pruefung_IsNaN.Juli = Eingang.Juli
        End If
        If Double.IsNaN(Eingang.August) Then
            Pruefung_IsNaN.August = 0
        Else
            Pruefung_IsNaN.August = Eingang.August
        End If
        If Double.IsNaN(Eingang.September) Then
            Pruefung_IsNaN.September = 0
        Else
            Pruefung_IsNaN.September = Eingang.September
        End If
        If Double.IsNaN(Eingang.Oktober) Then
            Pruefung_IsNaN.Oktober = 0
        Else
            Pruefung_IsNaN.Oktober = Eingang.Oktober
        End If
        If Double.IsNaN(Eingang.November) Then
            Pruefung_IsNaN.November = 0
        Else
            Pruefung_IsNaN.November = Eingang.November
        End If
        If Double.IsNaN(Eingang.Dezember) Then
            Pruefung_IsNaN.Dezember = 0
        Else
            Pruefung_IsNaN.Dezember = Eingang.Dezember
        End If
        ' Jahr is recomputed from the cleaned months, so a NaN in Eingang.Jahr does not carry
        ' over. For example, months of 10, NaN and ten further 10s give a Jahr of 110.
        Pruefung_IsNaN.Jahr = Jahressumme(Pruefung_IsNaN)
    End Function

    ''' <summary>
    ''' Takes the smaller value month by month. Jahr is the sum of the monthly minima. Math.Min
    ''' returns NaN when either value is NaN.
    ''' </summary>
    Public Function Min_Wert(Wert1 As DLL_Structure.Class_Structure.VarErgebnisse, Wert2 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        Min_Wert = New DLL_Structure.Class_Structure.VarErgebnisse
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
        Min_Wert.Jahr = Jahressumme(Min_Wert)
    End Function

    ''' <summary>
    ''' Returns the smallest of three values through three independent If blocks. With ties, more
    ''' than one block matches, but they assign equal values, so the result is the same.
    ''' </summary>
    Public Function Math_Min_3(Wert1 As Single, Wert2 As Single, Wert3 As Single) As Single
        On Error Resume Next
        If Wert1 <= Wert2 And Wert1 <= Wert3 Then
            Math_Min_3 = Wert1
        End If
        If Wert2 <= Wert1 And Wert2 <= Wert3 Then
            Math_Min_3 = Wert2
        End If
        ' If any argument is NaN, every comparison involving it is false and none of the blocks
        ' matches. Math_Min_3(NaN, 1, 2) therefore returns the Single default of 0.
        If Wert3 <= Wert1 And Wert3 <= Wert2 Then
            Math_Min_3 = Wert3
        End If
    End Function

    ''' <summary>
    ''' The result depends on where a NaN sits, because a comparison with NaN is false.
    ''' Math_Min(NaN, 3) returns 3, while Math_Min(3, NaN) returns NaN. This differs from Math.Min,
    ''' which returns NaN in both cases.
    ''' </summary>
    Public Function Math_Min(Wert1 As Single, Wert2 As Single) As Single
        On Error Resume Next
        If Wert1 <= Wert2 Then
            Math_Min = Wert1
        Else
            Math_Min = Wert2
        End If
    End Function

    ''' <summary>
    ''' Works like Math_Min with the comparison reversed. Math_Max(NaN, 3) returns 3, and
    ''' Math_Max(3, NaN) returns NaN. Equal values return Wert1.
    ''' </summary>
    Public Function Math_Max(Wert1 As Single, Wert2 As Single) As Single
        On Error Resume Next
        If Wert1 >= Wert2 Then
            Math_Max = Wert1
        Else
            Math_Max = Wert2
        End If
    End Function

    ''' <summary>
    ''' Adds two records month by month. Like the other Addition overloads, it sums the inputs' Jahr
    ''' values instead of recomputing Jahr from the summed months.
    ''' </summary>
    Public Function Addition(Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        Addition = New DLL_Structure.Class_Structure.VarErgebnisse
        Addition.Januar = Wert_1.Januar + Wert_2.Januar
        Addition.Februar = Wert_1.Februar + Wert_2.Februar
        Addition.Maerz = Wert_1.Maerz + Wert_2.Maerz
        Addition.April = Wert_1.April + Wert_2.April
        Addition.Mai = Wert_1.Mai + Wert_2.Mai
        Addition.Juni = Wert_1.Juni + Wert_2.Juni
        Addition.Juli = Wert_1.Juli + Wert_2.Juli
        Addition.August = Wert_1.August + Wert_2.August
        Addition.September = Wert_1.September + Wert_2.September
        Addition.Oktober = Wert_1.Oktober + Wert_2.Oktober
        Addition.November = Wert_1.November + Wert_2.November
        Addition.Dezember = Wert_1.Dezember + Wert_2.Dezember
        ' For example, Jahr values of 100 and 50 give 150, even if the summed months add up to
        ' something else.
        Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr
    End Function

    ''' <summary>
    ''' Three-record form with the same rule: a plain sum per month and a plain sum of the Jahr
    ''' fields.
    ''' </summary>
    Public Function Addition(Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_3 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        Addition = New DLL_Structure.Class_Structure.VarErgebnisse
        Addition.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar
        Addition.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar
        Addition.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz
        Addition.April = Wert_1.April + Wert_2.April + Wert_3.April
        Addition.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai
        Addition.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni
        Addition.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli
        Addition.August = Wert_1.August + Wert_2.August + Wert_3.August
        Addition.September = Wert_1.September + Wert_2.September + Wert_3.September
        Addition.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober
        Addition.November = Wert_1.November + Wert_2.November + Wert_3.November
        Addition.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember
        Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr
    End Function

    ''' <summary>
    ''' Four-record form, following the same pattern as the other overloads.
    ''' </summary>
    Public Function Addition(Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_3 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_4 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        Addition = New DLL_Structure.Class_Structure.VarErgebnisse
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
        Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr
    End Function

    ''' <summary>
    ''' Five-record form. Addition_Anteil below adds the same five inputs and then applies a
    ''' percentage.
    ''' </summary>
    Public Function Addition(Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_3 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_4 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_5 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        Addition = New DLL_Structure.Class_Structure.VarErgebnisse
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
    ''' Adds five records month by month and takes Anteil percent of each sum. Anteil is divided by
    ''' 100, so 40 means 40 percent, not a factor of 40.
    ''' </summary>
    Public Function Addition_Anteil(Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_3 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_4 As DLL_Structure.Class_Structure.VarErgebnisse, Wert_5 As DLL_Structure.Class_Structure.VarErgebnisse, Anteil As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        Addition_Anteil = New DLL_Structure.Class_Structure.VarErgebnisse
        ' Worked example: monthly inputs summing to 250 with Anteil 40 give 250 * 0.4 = 100 for
        ' January.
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
        ' Jahr is the percentage of the summed input Jahr values, not a sum of the scaled months,
        ' so it stays consistent only if the inputs were consistent.
        Addition_Anteil.Jahr = (Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr + Wert_5.Jahr) * (Anteil / 100)
    End Function

    ''' <summary>
    ''' Single-month version of Addition_Anteil. For example, values 10, 20, 30, 40 and 0 with
    ''' Anteil 50 give 100 * 0.5 = 50.
    ''' </summary>
    Public Function Addition_Anteil_Monat(Wert_1 As Single, Wert_2 As Single, Wert_3 As Single, Wert_4 As Single, Wert_5 As Single, Anteil As Single) As Single
        Addition_Anteil_Monat = (Wert_1 + Wert_2 + Wert_3 + Wert_4 + Wert_5) * (Anteil / 100)
    End Function

End Class
