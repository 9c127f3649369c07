' Helper routines for this partial class. Tabelle_19 looks up a factor in a fixed grid of
' orientation and tilt values. Berechnung_Nutzungsdauer measures a daily span that may run past
' midnight. Tabelle_20_unbeheizt picks 22 or 13 for each month from the shared outside-temperature
' record. The rest is element-wise arithmetic on VarErgebnisse records of twelve months plus Jahr.
' Berechnung_Heizwert, Pruefung_IsNaN and Min_Wert rebuild Jahr from the months through
' Jahressumme, while Multiplizieren, Addition and Addition_Anteil apply the same operation to Jahr
' itself, so Jahr matches the monthly sum afterwards only if it did in the inputs.
Option Strict Off
Option Explicit On

Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_5_2018
#Region "Deklarationen"

#End Region
#Region "Tabelle 19:Tabelle_19"
    ''' <summary>
    ''' Exact-match lookup without interpolation. Ausrichtung must be one of -90, -60, -40, -20, 0,
    ''' 20, 40, 60 or 90, and Neigung one of 0, 15, 30, 45, 60, 75 or 90. Any other value, such as
    ''' Ausrichtung 45, Neigung 10 or 59.999, matches no case and returns the function's default of
    ''' 0. Example: Ausrichtung 0 with Neigung 60 gives 1.02.
    ''' </summary>
    Public Function Tabelle_19(ByVal Ausrichtung As Single, ByVal Neigung As Single) As Single
        ' Each outer case is one Ausrichtung column with seven Neigung rows. Neigung 0 gives 0.66
        ' in every column, so orientation only matters once the surface is tilted.
        Select Case Ausrichtung

            ' The grid is not mirror-symmetric about 0, so a sign flip in Ausrichtung changes the
            ' result. For example, -60 at Neigung 45 gives 0.81, while 60 at Neigung 45 gives
            ' 0.86.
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

            ' This column holds the grid's largest value, 1.02 at Neigung 60. Values fall off on
            ' both sides, down to 0.86 at Neigung 90.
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
                Select Case Neigung    '[Tabelle_19] = Tabelle 19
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
#End Region
#Region "Berechnung Nutzungsdauer"
    ''' <summary>
    ''' Hours between Anfang and Ende on a 24-hour clock, wrapping past midnight. Examples: 7 to 18
    ''' gives 11, 22 to 6 gives 24 - 22 + 6 = 8, and equal values give 0. The three conditions
    ''' exclude each other, so at most one assignment runs; if none does, the result stays 0.
    ''' </summary>
    Public Function Berechnung_Nutzungsdauer(ByVal Anfang As Single, ByVal Ende As Single) As Single
        If Anfang = Ende Then
            Berechnung_Nutzungsdauer = 0
        End If

        ' The upper bound means an Ende above 24 with Ende > Anfang matches no branch. For
        ' example, 8 to 25 returns 0, not 17.
        If Ende > Anfang And Ende <= 24 Then
            Berechnung_Nutzungsdauer = Ende - Anfang
        End If

        ' Wrap-around case, where the span crosses midnight. For example, 20 to 4 counts 4 hours
        ' to midnight plus 4 after, giving 8.
        If Anfang > Ende Then
            Berechnung_Nutzungsdauer = 24 - Anfang + Ende
        End If
    End Function
#End Region
#Region "Vereinfachte Bestimmung von Bi bei unbeheizten Räume nach Tabelle 20"
    ''' <summary>
    ''' For each month, returns 22 if that month's outside temperature is strictly above 15,
    ''' otherwise 13. Exactly 15 therefore gives 13. Jahr is not assigned here, so a caller needing
    ''' a yearly value must build it, for example with Jahressumme.
    ''' </summary>
    Public Function Tabelle_20_unbeheizt() As VarErgebnisse
        ' Reads shared state from Konstante.Klimazone.Aussentemperatur, so the climate zone must
        ' be loaded before this is called. Each result month depends only on the same month of
        ' that record.
        With Konstante.Klimazone.Aussentemperatur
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


            If .Dezember > 15 Then
                Tabelle_20_unbeheizt.Dezember = 22
            Else
                Tabelle_20_unbeheizt.Dezember = 13
            End If

        End With

    End Function
#End Region
#Region "Jahressumme Variablen"
    ''' <summary>
    ''' Sums the twelve monthly fields and ignores Wert.Jahr. Berechnung_Heizwert, Pruefung_IsNaN
    ''' and Min_Wert call it to rebuild Jahr after changing the months. A NaN in any month makes the
    ''' sum NaN.
    ''' </summary>
    Public Function Jahressumme(ByVal Wert As VarErgebnisse) As Single
        With Wert
            Jahressumme = .Januar + .Februar + .Maerz + .April + .Mai + .Juni + .Juli + .August + .September + .Oktober + .November + .Dezember
        End With
    End Function

    ''' <summary>
    ''' Uses array indexes 1 through 12 and never reads index 0. The array needs an upper bound of
    ''' at least 12, or the access to Werte(12) throws IndexOutOfRangeException. For example, Dim
    ''' w(12) As Single fits, with w(0) ignored.
    ''' </summary>
    Public Function Jahressumme_12(ByVal Werte() As Single) As Single
        Jahressumme_12 = Werte(1) + Werte(2) + Werte(3) + Werte(4) + Werte(5) + Werte(6) + Werte(7) + Werte(8) + Werte(9) + Werte(10) + Werte(11) + Werte(12)
    End Function
#End Region
#Region "Multiplizieren"
    ''' <summary>
    ''' Scales every month and Jahr by the same factor. Because multiplication distributes over the
    ''' sum, Jahr stays equal to the monthly sum (up to rounding) whenever it was before. Example:
    ''' months of 2 and Jahr 24, times 1.5, give months of 3 and Jahr 36.
    ''' </summary>
    Public Function Multiplizieren(ByVal Wert_1 As VarErgebnisse, ByVal Multiplikator As Single) As VarErgebnisse
        With Wert_1
            Multiplizieren.Januar = .Januar * Multiplikator
            Multiplizieren.Februar = .Februar * Multiplikator
            Multiplizieren.Maerz = .Maerz * Multiplikator
            Multiplizieren.April = .April * Multiplikator
            Multiplizieren.Mai = .Mai * Multiplikator
            Multiplizieren.Juni = .Juni * Multiplikator
            Multiplizieren.Juli = .Juli * Multiplikator
            Multiplizieren.August = .August * Multiplikator
            Multiplizieren.September = .September * Multiplikator
            Multiplizieren.Oktober = .Oktober * Multiplikator
            Multiplizieren.November = .November * Multiplikator
            Multiplizieren.Dezember = .Dezember * Multiplikator
            Multiplizieren.Jahr = .Jahr * Multiplikator
        End With
    End Function
#End Region
#Region "Addition"
    ''' <summary>
    ''' Field-by-field sum of two records, including Jahr, which is added directly rather than
    ''' rebuilt from the months. The overloads below do the same for three, four and five records.
    ''' Example: Januar 1.5 + 2.5 = 4.
    ''' </summary>
    Public Function Addition(ByVal Wert_1 As VarErgebnisse, ByVal Wert_2 As VarErgebnisse) As VarErgebnisse

        With Wert_1
            Addition.Januar = .Januar + Wert_2.Januar
            Addition.Februar = .Februar + Wert_2.Februar
            Addition.Maerz = .Maerz + Wert_2.Maerz
            Addition.April = .April + Wert_2.April
            Addition.Mai = .Mai + Wert_2.Mai
            Addition.Juni = .Juni + Wert_2.Juni
            Addition.Juli = .Juli + Wert_2.Juli
            Addition.August = .August + Wert_2.August
            Addition.September = .September + Wert_2.September
            Addition.Oktober = .Oktober + Wert_2.Oktober
            Addition.November = .November + Wert_2.November
            Addition.Dezember = .Dezember + Wert_2.Dezember
            Addition.Jahr = .Jahr + Wert_2.Jahr
        End With

    End Function

    ''' <summary>
    ''' Three-input form of the element-wise sum. It gives the same result as nesting two-argument
    ''' calls, apart from floating-point rounding order.
    ''' </summary>
    Public Function Addition(ByVal Wert_1 As VarErgebnisse, ByVal Wert_2 As VarErgebnisse, ByVal Wert_3 As VarErgebnisse) As VarErgebnisse
        With Wert_1
            Addition.Januar = .Januar + Wert_2.Januar + Wert_3.Januar
            Addition.Februar = .Februar + Wert_2.Februar + Wert_3.Februar
            Addition.Maerz = .Maerz + Wert_2.Maerz + Wert_3.Maerz
            Addition.April = .April + Wert_2.April + Wert_3.April
            Addition.Mai = .Mai + Wert_2.Mai + Wert_3.Mai
            Addition.Juni = .Juni + Wert_2.Juni + Wert_3.Juni
            Addition.Juli = .Juli + Wert_2.Juli + Wert_3.Juli
            Addition.August = .August + Wert_2.August + Wert_3.August
            Addition.September = .September + Wert_2.September + Wert_3.September
            Addition.Oktober = .Oktober + Wert_2.Oktober + Wert_3.Oktober
            Addition.November = .November + Wert_2.November + Wert_3.November
            Addition.Dezember = .Dezember + Wert_2.Dezember + Wert_3.Dezember
            Addition.Jahr = .Jahr + Wert_2.Jahr + Wert_3.Jahr
        End With

    End Function

    ''' <summary>
    ''' Four-input form. Jahr is still summed from the inputs' Jahr fields, not from the resulting
    ''' months.
    ''' </summary>
    Public Function Addition(ByVal Wert_1 As VarErgebnisse, ByVal Wert_2 As VarErgebnisse, ByVal Wert_3 As VarErgebnisse, ByVal Wert_4 As VarErgebnisse) As VarErgebnisse

        With Wert_1
            Addition.Januar = .Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar
            Addition.Februar = .Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar
            Addition.Maerz = .Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz
            Addition.April = .April + Wert_2.April + Wert_3.April + Wert_4.April
            Addition.Mai = .Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai
            Addition.Juni = .Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni
            Addition.Juli = .Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli
            Addition.August = .August + Wert_2.August + Wert_3.August + Wert_4.August
            Addition.September = .September + Wert_2.September + Wert_3.September + Wert_4.September
            Addition.Oktober = .Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober
            Addition.November = .November + Wert_2.November + Wert_3.November + Wert_4.November
            Addition.Dezember = .Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember
            Addition.Jahr = .Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr
        End With

    End Function

    ''' <summary>
    ''' Five-input form, the widest overload here. More terms require nesting calls.
    ''' </summary>
    Public Function Addition(ByVal Wert_1 As VarErgebnisse, ByVal Wert_2 As VarErgebnisse, ByVal Wert_3 As VarErgebnisse, ByVal Wert_4 As VarErgebnisse, ByVal Wert_5 As VarErgebnisse) As VarErgebnisse

        With Wert_1
            Addition.Januar = .Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar + Wert_5.Januar
            Addition.Februar = .Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar + Wert_5.Februar
            Addition.Maerz = .Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz + Wert_5.Maerz
            Addition.April = .April + Wert_2.April + Wert_3.April + Wert_4.April + Wert_5.April
            Addition.Mai = .Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai + Wert_5.Mai
            Addition.Juni = .Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni + Wert_5.Juni
            Addition.Juli = .Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli + Wert_5.Juli
            Addition.August = .August + Wert_2.August + Wert_3.August + Wert_4.August + Wert_5.August
            Addition.September = .September + Wert_2.September + Wert_3.September + Wert_4.September + Wert_5.September
            Addition.Oktober = .Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober + Wert_5.Oktober
            Addition.November = .November + Wert_2.November + Wert_3.November + Wert_4.November + Wert_5.November
            Addition.Dezember = .Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember + Wert_5.Dezember
            Addition.Jahr = .Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr + Wert_5.Jahr
        End With

    End Function
#End Region
#Region "Addition Anteile"
    ''' <summary>
    ''' Normal is an alias of Nutz, so both have the value 1. A Select Case on this enum cannot tell
    ''' the two names apart; only WE (2) is a distinct value.
    ''' </summary>
    Public Enum VarNutzung As Long
        Nutz = 1
        Normal = Nutz
        WE = 2
    End Enum

    ''' <summary>
    ''' Sums five records field by field, then scales by Anteil as a percentage. Example: Januar
    ''' values 10, 20, 30, 0 and 40 with Anteil 25 give 100 * 0.25 = 25. Anteil 100 reproduces the
    ''' five-argument Addition, and Anteil 0 gives all zeros. Jahr is scaled from the inputs' Jahr
    ''' fields, not rebuilt from the months.
    ''' </summary>
    Public Function Addition_Anteil(ByVal Wert_1 As VarErgebnisse, ByVal Wert_2 As VarErgebnisse, ByVal Wert_3 As VarErgebnisse, ByVal Wert_4 As VarErgebnisse, ByVal Wert_5 As VarErgebnisse, ByVal Anteil As Single) As VarErgebnisse
        With Addition_Anteil
            .Januar = (Wert_1.Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar + Wert_5.Januar) * (Anteil / 100)
            .Februar = (Wert_1.Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar + Wert_5.Februar) * (Anteil / 100)
            .Maerz = (Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz + Wert_5.Maerz) * (Anteil / 100)
            .April = (Wert_1.April + Wert_2.April + Wert_3.April + Wert_4.April + Wert_5.April) * (Anteil / 100)
            .Mai = (Wert_1.Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai + Wert_5.Mai) * (Anteil / 100)
            .Juni = (Wert_1.Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni + Wert_5.Juni) * (Anteil / 100)
            .Juli = (Wert_1.Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli + Wert_5.Juli) * (Anteil / 100)
            .August = (Wert_1.August + Wert_2.August + Wert_3.August + Wert_4.August + Wert_5.August) * (Anteil / 100)
            .September = (Wert_1.September + Wert_2.September + Wert_3.September + Wert_4.September + Wert_5.September) * (Anteil / 100)
            .Oktober = (Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober + Wert_5.Oktober) * (Anteil / 100)
            .November = (Wert_1.November + Wert_2.November + Wert_3.November + Wert_4.November + Wert_5.November) * (Anteil / 100)
            .Dezember = (Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember + Wert_5.Dezember) * (Anteil / 100)
            .Jahr = (Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr + Wert_5.Jahr) * (Anteil / 100)
        End With
    End Function
    ''' <summary>
    ''' Scalar form of the same formula for single monthly values. Example: 1 + 2 + 3 + 4 + 0 with
    ''' Anteil 50 gives 5.
    ''' </summary>
    Public Function Addition_Anteil_Monat(ByVal Wert_1 As Single, ByVal Wert_2 As Single, ByVal Wert_3 As Single, ByVal Wert_4 As Single, ByVal Wert_5 As Single, ByVal Anteil As Single) As Single
        Addition_Anteil_Monat = (Wert_1 + Wert_2 + Wert_3 + Wert_4 + Wert_5) * (Anteil / 100)
    End Function
#End Region
#Region "Nullnummer"
    ''' <summary>
    ''' Fills every month and Jahr with the same value. Jahr gets Wert itself rather than the
    ''' monthly sum, so Nullnummer(5) has Jahr 5, not 60. Only Wert 0 leaves Jahr consistent with
    ''' the months, which is how Pruefung_IsNaN uses it.
    ''' </summary>
    Public Function Nullnummer(ByVal Wert As Single) As VarErgebnisse
        With Nullnummer
            .Januar = Wert
            .Februar = Wert
            .Maerz = Wert
            .April = Wert
            .Mai = Wert
            .Juni = Wert
            .Juli = Wert
            .August = Wert
            .September = Wert
            .Oktober = Wert
            .November = Wert
            .Dezember = Wert
            .Jahr = Wert
        End With
    End Function
#End Region
#Region "Division Heizwert"
    ''' <summary>
    ''' Divides each month by Faktor and discards Wert.Jahr. With Faktor 0, floating-point division
    ''' yields Infinity, or NaN for 0 / 0, rather than raising an error; Pruefung_IsNaN can then
    ''' reset the NaN months.
    ''' </summary>
    Public Function Berechnung_Heizwert(ByVal Wert As VarErgebnisse, ByVal Faktor As Single) As VarErgebnisse
        With Berechnung_Heizwert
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
            ' Inside this With block the function name refers to the result being built, which
            ' already holds the divided months. Example: twelve months of 12 with Faktor 4 become
            ' months of 3 and Jahr 36.
            .Jahr = Jahressumme(Berechnung_Heizwert)
        End With
    End Function
#End Region
#Region "NaN prüfen"
    ''' <summary>
    ''' Copies each month, replacing NaN with 0. Infinity is not NaN and passes through unchanged.
    ''' Eingang.Jahr is never read, so a NaN there does not reach the result.
    ''' </summary>
    Public Function Pruefung_IsNaN(ByVal Eingang As VarErgebnisse) As VarErgebnisse
        ' Starting from Nullnummer(0) puts every field, Jahr included, at 0. Each month is then
        ' overwritten below, and Jahr is recomputed at the end.
        Pruefung_IsNaN = Nullnummer(0)

        With Pruefung_IsNaN
            If Double.IsNaN(Eingang.Januar) Then
                .Januar = 0
            Else
                .Januar = Eingang.Januar
            End If
            If Double.IsNaN(Eingang.Februar) Then
                .Februar = 0
            Else
                .Februar = Eingang.Februar
            End If
            If Double.IsNaN(Eingang.Maerz) Then
                .Maerz = 0
            Else
                .Maerz = Eingang.Maerz
            End If
            If Double.IsNaN(Eingang.April) Then
                .April = 0
            Else
                .April = Eingang.April
            End If
            If Double.IsNaN(Eingang.Mai) Then
                .Mai = 0
            Else
                .Mai = Eingang.Mai
            End If
            If Double.IsNaN(Eingang.Juni) Then
                .Juni = 0
            Else
                .Juni = Eingang.Juni
            End If
            If Double.IsNaN(Eingang.Juli) Then
                .Juli = 0
            Else
                .Juli = Eingang.Juli
            End If
            If Double.IsNaN(Eingang.August) Then
                .August = 0
            Else
                .August = Eingang.August
            End If
            If Double.IsNaN(Eingang.September) Then
                .September = 0
            Else
                .September = Eingang.September
            End If
            If Double.IsNaN(Eingang.Oktober) Then
                .Oktober = 0
            Else
                .Oktober = Eingang.Oktober
            End If
            If Double.IsNaN(Eingang.November) Then
                .November = 0
            Else
                .November = Eingang.November
            End If
            If Double.IsNaN(Eingang.Dezember) Then
                .Dezember = 0
            Else
                .Dezember = Eingang.Dezember
            End If
            ' Jahr is rebuilt from the cleaned months. It can still be NaN if the months hold
            ' positive and negative Infinity together, since their sum is NaN.
            .Jahr = Jahressumme(Pruefung_IsNaN)
        End With

    End Function
#End Region
#Region "Min Wert einer Variable"
    ''' <summary>
    ''' Takes the smaller value month by month. Jahr is the sum of the monthly minima.
    ''' </summary>
    Public Function Min_Wert(ByVal Wert1 As VarErgebnisse, ByVal Wert2 As VarErgebnisse) As VarErgebnisse
        ' Math.Min returns NaN if either argument is NaN. A NaN month in either input therefore
        ' carries into the result and into Jahr.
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
        ' A sum of minima can be smaller than either input's yearly total. Example: Wert1 with
        ' Januar 5 and Februar 1, and Wert2 with Januar 1 and Februar 5 (other months 0), both
        ' total 6. The result has Januar 1, Februar 1 and Jahr 2.
        Min_Wert.Jahr = Jahressumme(Min_Wert)
    End Function
#End Region
#Region "Math Min Max"
    ''' <summary>
    ''' Three independent tests instead of an If/ElseIf chain. On ties several may assign, but
    ''' always the same value. If any argument is NaN, every comparison involving it is false and no
    ''' condition holds, so the function returns 0.
    ''' </summary>
    Public Function Math_Min_3(ByVal Wert1 As Single, ByVal Wert2 As Single, ByVal Wert3 As Single) As Single
        ' Any runtime error skips to the next statement, leaving the result at its last assigned
        ' value or at 0.
        On Error Resume Next
        If Wert1 <= Wert2 And Wert1 <= Wert3 Then
            Math_Min_3 = Wert1
        End If
        If Wert2 <= Wert1 And Wert2 <= Wert3 Then
            Math_Min_3 = Wert2
        End If
        If Wert3 <= Wert1 And Wert3 <= Wert2 Then
            Math_Min_3 = Wert3
        End If
    End Function


    ''' <summary>
    ''' Returns Wert1 on ties. Unlike Math.Min, NaN is not propagated symmetrically: Math_Min(NaN,
    ''' 3) returns 3 because NaN &lt;= 3 is false, while Math_Min(3, NaN) returns NaN.
    ''' </summary>
    Public Function Math_Min(ByVal Wert1 As Single, ByVal Wert2 As Single) As Single
        On Error Resume Next
        If Wert1 <= Wert2 Then
            Math_Min = Wert1
        Else
            Math_Min = Wert2
        End If
    End Function

    ''' <summary>
    ''' Returns Wert1 on ties. With NaN the result depends on argument order: Math_Max(NaN, 3) gives
    ''' 3, while Math_Max(3, NaN) gives NaN.
    ''' </summary>
    Public Function Math_Max(ByVal Wert1 As Single, ByVal Wert2 As Single) As Single

        On Error Resume Next
        If Wert1 >= Wert2 Then
            Math_Max = Wert1
        Else
            Math_Max = Wert2
        End If
    End Function
#End Region
End Class
