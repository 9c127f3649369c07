' Provides one two-key lookup of tabulated factors and a set of month-by-month helpers on
' VarErgebnisse values, which hold twelve monthly figures and a Jahr figure. The lookup picks a
' row by Klimakennwerttabelle and a column by Teillastregelung, and it yields 0 for any pair
' outside the table. The helpers build, scale, divide and add these monthly structures, but they
' treat Jahr in different ways. Berechnung_Heizwert recomputes Jahr from the months through
' Jahressumme, while Nullnummer, Prozent and every Addition overload carry the stored Jahr along
' without summing the months again. None of the helpers reads or writes class fields, so they can
' be called in any order. The VarNutzung enum at the end has two values under several alias names,
' and the first Imports line brings its members into scope so they can be named unqualified.
Imports DLL_18599.Class_18599_7_2025.VarNutzung
Imports DLL_Structure
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_7_2025

#Region "Funktionen"

    ''' <summary>
    ''' Anhang A, Tabellen A bis G
    ''' </summary>
    ''' <param name="Klimakennwerttabelle">Auswahl der Klimakennwerttabelle</param>
    ''' <param name="Teillastregelung">Auswahl der Teillastregelung</param>
    ''' <returns>Faktor</returns>
    Public Function Anhang_A_Tabelle_A_bis_G(Klimakennwerttabelle As Single, Teillastregelung As Single) As Single

        ' Both keys are Single and are matched by exact equality against whole numbers. A
        ' fractional value such as 7.5, or any row outside 2 to 15, ends in Case Else and yields
        ' 0. Inside a matched row, a Teillastregelung outside 11 to 17 matches no inner case, so
        ' the function value is never assigned and the default Single 0 is returned. Callers
        ' therefore see 0 for every unknown pair and cannot tell which key was out of range.
        Select Case Klimakennwerttabelle
            ' Rows start at 2, so Klimakennwerttabelle 1 has no row and falls through to 0. Each
            ' row lists seven factors for Teillastregelung 11 to 17 in the same column order, so
            ' an edit to one row must keep that order.
            Case 2
                Select Case Teillastregelung
                    ' Worked lookup: Klimakennwerttabelle 2 with Teillastregelung 11 stops here
                    ' and returns 1.32, and the same column in row 4 gives 1.33.
                    Case 11
                        Anhang_A_Tabelle_A_bis_G = 1.32
                    Case 12
                        Anhang_A_Tabelle_A_bis_G = 1.43
                    Case 13
                        Anhang_A_Tabelle_A_bis_G = 1.14
                    Case 14
                        Anhang_A_Tabelle_A_bis_G = 1.24
                    ' Column 15 is the only column whose factors lie below 1 in every row, ranging
                    ' from 0.81 in row 7 up to 0.93 in row 10. Every other factor in the table is
                    ' at least 1.11.
                    Case 15
                        Anhang_A_Tabelle_A_bis_G = 0.85
                    Case 16
                        Anhang_A_Tabelle_A_bis_G = 1.37
                    Case 17
                        Anhang_A_Tabelle_A_bis_G = 1.33
                End Select
            Case 3
                Select Case Teillastregelung
                    Case 11
                        Anhang_A_Tabelle_A_bis_G = 1.32
                    Case 12
                        Anhang_A_Tabelle_A_bis_G = 1.44
                    Case 13
                        Anhang_A_Tabelle_A_bis_G = 1.14
                    Case 14
                        Anhang_A_Tabelle_A_bis_G = 1.24
                    Case 15
                        Anhang_A_Tabelle_A_bis_G = 0.84
                    Case 16
                        Anhang_A_Tabelle_A_bis_G = 1.38
                    Case 17
                        Anhang_A_Tabelle_A_bis_G = 1.34
                End Select
            Case 4
                Select Case Teillastregelung
                    Case 11
                        Anhang_A_Tabelle_A_bis_G = 1.33
                    Case 12
                        Anhang_A_Tabelle_A_bis_G = 1.45
                    Case 13
                        Anhang_A_Tabelle_A_bis_G = 1.12
                    Case 14
                        Anhang_A_Tabelle_A_bis_G = 1.24
                    Case 15
                        Anhang_A_Tabelle_A_bis_G = 0.83
                    Case 16
                        Anhang_A_Tabelle_A_bis_G = 1.38
                    Case 17
                        Anhang_A_Tabelle_A_bis_G = 1.28
                End Select
            Case 5
                Select Case Teillastregelung
                    Case 11
                        Anhang_A_Tabelle_A_bis_G = 1.33
                    Case 12
                        Anhang_A_Tabelle_A_bis_G = 1.45
                    Case 13
                        Anhang_A_Tabelle_A_bis_G = 1.14
                    Case 14
                        Anhang_A_Tabelle_A_bis_G = 1.25
                    Case 15
                        Anhang_A_Tabelle_A_bis_G = 0.84
                    Case 16
                        Anhang_A_Tabelle_A_bis_G = 1.39
                    Case 17
                        Anhang_A_Tabelle_A_bis_G = 1.33
                End Select
            Case 6
                Select Case Teillastregelung
                    Case 11
                        Anhang_A_Tabelle_A_bis_G = 1.32
                    Case 12
                        Anhang_A_Tabelle_A_bis_G = 1.44
                    Case 13
                        Anhang_A_Tabelle_A_bis_G = 1.11
                    Case 14
                        Anhang_A_Tabelle_A_bis_G = 1.24
                    Case 15
                        Anhang_A_Tabelle_A_bis_G = 0.83
                    Case 16
                        Anhang_A_Tabelle_A_bis_G = 1.37
                    Case 17
                        Anhang_A_Tabelle_A_bis_G = 1.26
                End Select
            ' Row 7 shares the largest factors of columns 11 and 12 (1.36 and 1.49) with row 12.
            ' It also holds the smallest factor of column 15, which is 0.81.
            Case 7
                Select Case Teillastregelung
                    Case 11
                        Anhang_A_Tabelle_A_bis_G = 1.36
                    Case 12
                        Anhang_A_Tabelle_A_bis_G = 1.49
                    Case 13
                        Anhang_A_Tabelle_A_bis_G = 1.11
                    Case 14
                        Anhang_A_Tabelle_A_bis_G = 1.26
                    Case 15
                        Anhang_A_Tabelle_A_bis_G = 0.81
                    Case 16
                        Anhang_A_Tabelle_A_bis_G = 1.42
                    Case 17
                        Anhang_A_Tabelle_A_bis_G = 1.25
                End Select
            Case 8
                Select Case Teillastregelung
                    Case 11
                        Anhang_A_Tabelle_A_bis_G = 1.33
                    Case 12
                        Anhang_A_Tabelle_A_bis_G = 1.46
                    Case 13
                        Anhang_A_Tabelle_A_bis_G = 1.14
                    Case 14
                        Anhang_A_Tabelle_A_bis_G = 1.25
                    Case 15
                        Anhang_A_Tabelle_A_bis_G = 0.84
                    Case 16
                        Anhang_A_Tabelle_A_bis_G = 1.39
                    Case 17
                        Anhang_A_Tabelle_A_bis_G = 1.33
                End Select
            Case 9
                Select Case Teillastregelung
                    Case 11
                        Anhang_A_Tabelle_A_bis_G = 1.34
                    Case 12
                        Anhang_A_Tabelle_A_bis_G = 1.46
                    Case 13
                        Anhang_A_Tabelle_A_bis_G = 1.13
                    Case 14
                        Anhang_A_Tabelle_A_bis_G = 1.25
                    Case 15
                        Anhang_A_Tabelle_A_bis_G = 0.83
                    Case 16
                        Anhang_A_Tabelle_A_bis_G = 1.4
                    Case 17
                        Anhang_A_Tabelle_A_bis_G = 1.31
                End Select
            ' Row 10 has the narrowest spread in the table, from 0.93 in column 15 to 1.31 in
            ' column 17. It is also the only row whose column 17 value is larger than its column
            ' 12 value, 1.31 against 1.29.
            Case 10
                Select Case Teillastregelung
                    Case 11
                        Anhang_A_Tabelle_A_bis_G = 1.22
                    Case 12
                        Anhang_A_Tabelle_A_bis_G = 1.29
                    Case 13
                        Anhang_A_Tabelle_A_bis_G = 1.11
                    Case 14
                        Anhang_A_Tabelle_A_bis_G = 1.15
                    Case 15
                        Anhang_A_Tabelle_A_bis_G = 0.93
                    Case 16
                        Anhang_A_Tabelle_A_bis_G = 1.21
                    Case 17
                        Anhang_A_Tabelle_A_bis_G = 1.31
                End Select
            Case 11
                Select Case Teillastregelung
                    Case 11
                        Anhang_A_Tabelle_A_bis_G = 1.34
                    Case 12
                        Anhang_A_Tabelle_A_bis_G = 1.46
                    Case 13
                        Anhang_A_Tabelle_A_bis_G = 1.15
                    Case 14
                        Anhang_A_Tabelle_A_bis_G = 1.25
                    Case 15
                        Anhang_A_Tabelle_A_bis_G = 0.85
                    Case 16
                        Anhang_A_Tabelle_A_bis_G = 1.4
                    Case 17
                        Anhang_A_Tabelle_A_bis_G = 1.33
                End Select
            Case 12
                Select Case Teillastregelung
                    Case 11
                        Anhang_A_Tabelle_A_bis_G = 1.36
                    Case 12
                        Anhang_A_Tabelle_A_bis_G = 1.49
                    Case 13
                        Anhang_A_Tabelle_A_bis_G = 1.12
                    Case 14
                        Anhang_A_Tabelle_A_bis_G = 1.27
                    Case 15
                        Anhang_A_Tabelle_A_bis_G = 0.83
                    Case 16
                        Anhang_A_Tabelle_A_bis_G = 1.41
                    Case 17
                        Anhang_A_Tabelle_A_bis_G = 1.3
                End Select
            Case 13
                Select Case Teillastregelung
                    Case 11
                        Anhang_A_Tabelle_A_bis_G = 1.29
                    Case 12
                        Anhang_A_Tabelle_A_bis_G = 1.39
                    Case 13
                        Anhang_A_Tabelle_A_bis_G = 1.13
                    Case 14
                        Anhang_A_Tabelle_A_bis_G = 1.21
                    Case 15
                        Anhang_A_Tabelle_A_bis_G = 0.87
                    Case 16
                        Anhang_A_Tabelle_A_bis_G = 1.32
                    Case 17
                        Anhang_A_Tabelle_A_bis_G = 1.28
                End Select
            Case 14
                Select Case Teillastregelung
                    Case 11
                        Anhang_A_Tabelle_A_bis_G = 1.35
                    Case 12
                        Anhang_A_Tabelle_A_bis_G = 1.47
                    Case 13
                        Anhang_A_Tabelle_A_bis_G = 1.14
                    Case 14
                        Anhang_A_Tabelle_A_bis_G = 1.27
                    Case 15
                        Anhang_A_Tabelle_A_bis_G = 0.84
                    Case 16
                        Anhang_A_Tabelle_A_bis_G = 1.41
                    Case 17
                        Anhang_A_Tabelle_A_bis_G = 1.32
                End Select
            Case 15
                Select Case Teillastregelung
                    Case 11
                        Anhang_A_Tabelle_A_bis_G = 1.34
                    Case 12
                        Anhang_A_Tabelle_A_bis_G = 1.47
                    Case 13
                        Anhang_A_Tabelle_A_bis_G = 1.14
                    Case 14
                        Anhang_A_Tabelle_A_bis_G = 1.26
                    Case 15
                        Anhang_A_Tabelle_A_bis_G = 0.84
                    Case 16
                        Anhang_A_Tabelle_A_bis_G = 1.41
                    Case 17
                        Anhang_A_Tabelle_A_bis_G = 1.32
                End Select
            ' Row keys below 2, above 15 or fractional land here. The function returns 0 and
            ' raises no exception, so any product formed with this factor also becomes 0.
            Case Else
                Anhang_A_Tabelle_A_bis_G = 0
        End Select

    End Function

    ''' <summary>
    ''' Erzeugt die Struktur mit demselben Wert für alle Monate und das Jahr
    ''' </summary>
    ''' <param name="Wert">Wert</param>
    ''' <returns>Ergebnisstruktur</returns>
    Public Function Nullnummer(Wert As Single) As VarErgebnisse
        ' Every month gets the same value; for example, Nullnummer(5) puts 5 in January through
        ' December.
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
        ' Jahr is set to Wert itself, not to twelve times Wert. For Nullnummer(5), Jahr is 5 while
        ' Jahressumme of the same result gives 60, so callers comparing Jahr with the month sum
        ' must expect this difference.
        Nullnummer.Jahr = Wert
    End Function

    ''' <summary>
    ''' Summe des Jahres
    ''' </summary>
    ''' <param name="Wert">Monatswerte</param>
    ''' <returns>Jahresergebnis</returns>
    Public Function Jahressumme(Wert As VarErgebnisse) As Single
        ' Only the twelve month fields are added, and the input's Jahr field is ignored, so a Jahr
        ' that disagrees with the months does not affect the result. For example, months holding 1
        ' through 12 sum to 78 whatever Jahr holds. The sum is formed in Single precision.
        Jahressumme = Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember
    End Function

    ''' <summary>
    ''' Berechnung Wert durch Faktor
    ''' </summary>
    ''' <param name="Wert">Variable Ergebnis</param>
    ''' <param name="Faktor">Faktor</param>
    ''' <returns>Ergebnis</returns>
    Public Function Berechnung_Heizwert(Wert As VarErgebnisse, Faktor As Single) As VarErgebnisse
        ' Each month is divided by the same Faktor; with every month at 10 and Faktor 2, every
        ' month becomes 5. Faktor 0 raises no exception under Single arithmetic. Nonzero months
        ' become positive or negative infinity, zero months become NaN, and these values carry
        ' into Jahr.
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
        ' Jahr is rebuilt from the divided months rather than by dividing the input Jahr, so it
        ' always equals the month sum. In the example above it becomes 60 even if the input Jahr
        ' held another value. The months must be filled before this line, because Jahressumme
        ' reads them from the result being built.
        Berechnung_Heizwert.Jahr = Jahressumme(Berechnung_Heizwert)
    End Function

    ''' <summary>
    ''' Prozentausrechnung
    ''' </summary>
    ''' <param name="Wert_1">Wert Variable Ergebnis</param>
    ''' <param name="Prozent_Wert">Prozentfaktor</param>
    ''' <returns>Ergebnis</returns>
    Public Function Prozent(Wert_1 As VarErgebnisse, Prozent_Wert As Single) As VarErgebnisse
        ' Prozent_Wert is used as a plain multiplier, so 25 percent must be passed as 0.25, while
        ' passing 25 multiplies each month by 25. For example, a January of 200 with 0.25 gives
        ' 50.
        Prozent.Januar = Wert_1.Januar * Prozent_Wert
        Prozent.Februar = Wert_1.Februar * Prozent_Wert
        Prozent.Maerz = Wert_1.Maerz * Prozent_Wert
        Prozent.April = Wert_1.April * Prozent_Wert
        Prozent.Mai = Wert_1.Mai * Prozent_Wert
        Prozent.Juni = Wert_1.Juni * Prozent_Wert
        Prozent.Juli = Wert_1.Juli * Prozent_Wert
        Prozent.August = Wert_1.August * Prozent_Wert
        Prozent.September = Wert_1.September * Prozent_Wert
        Prozent.Oktober = Wert_1.Oktober * Prozent_Wert
        Prozent.November = Wert_1.November * Prozent_Wert
        Prozent.Dezember = Wert_1.Dezember * Prozent_Wert
        ' Jahr is scaled from the input Jahr rather than summed from the new months. If the input
        ' Jahr matched its months, the result stays consistent; if it did not, the mismatch is
        ' scaled along with it.
        Prozent.Jahr = Wert_1.Jahr * Prozent_Wert
    End Function

    ''' <summary>
    ''' Addition von 2 Werten
    ''' </summary>
    ''' <param name="Wert_1">Variable Ergebnis</param>
    ''' <param name="Wert_2">Variable Ergebnis</param>
    ''' <returns>Ergebnisse</returns>
    Public Function Addition(Wert_1 As VarErgebnisse, Wert_2 As VarErgebnisse) As VarErgebnisse
        ' Months and Jahr are added field by field; with Januar values of 3 and 4, the result's
        ' Januar is 7.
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
        ' Jahr is the sum of the inputs' Jahr fields, not Jahressumme of the new months. As a
        ' result, inputs built by Nullnummer carry their unsummed Jahr into the total.
        Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr
    End Function

    ''' <summary>
    ''' Addition von 3 Werten
    ''' </summary>
    ''' <param name="Wert_1">Variable Ergebnis</param>
    ''' <param name="Wert_2">Variable Ergebnis</param>
    ''' <param name="Wert_3">Variable Ergebnis</param>
    ''' <returns>Ergebnisse</returns>
    Public Function Addition(Wert_1 As VarErgebnisse, Wert_2 As VarErgebnisse, Wert_3 As VarErgebnisse) As VarErgebnisse
        ' Same field-by-field rule as the two-value overload, with a third addend. Changing the
        ' argument order can only change the result through Single rounding.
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
    ''' Addition von 4 Werten
    ''' </summary>
    ''' <param name="Wert_1">Variable Ergebnis</param>
    ''' <param name="Wert_2">Variable Ergebnis</param>
    ''' <param name="Wert_3">Variable Ergebnis</param>
    ''' <param name="Wert_4">Variable Ergebnis</param>
    ''' <returns>Ergebnisse</returns>
    Public Function Addition(Wert_1 As VarErgebnisse, Wert_2 As VarErgebnisse, Wert_3 As VarErgebnisse, Wert_4 As VarErgebnisse) As VarErgebnisse
        ' Four addends are summed per field from left to right, and Jahr is again the sum of the
        ' four stored Jahr values.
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
    ''' Addition von 5 Werten
    ''' </summary>
    ''' <param name="Wert_1">Variable Ergebnis</param>
    ''' <param name="Wert_2">Variable Ergebnis</param>
    ''' <param name="Wert_3">Variable Ergebnis</param>
    ''' <param name="Wert_4">Variable Ergebnis</param>
    ''' <param name="Wert_5">Variable Ergebnis</param>
    ''' <returns>Ergebnisse</returns>
    Public Function Addition(Wert_1 As VarErgebnisse, Wert_2 As VarErgebnisse, Wert_3 As VarErgebnisse, Wert_4 As VarErgebnisse, Wert_5 As VarErgebnisse) As VarErgebnisse
        ' Five addends follow the same rule. To combine more structures, nest the calls, for
        ' example Addition(Addition(a, b, c, d, e), f).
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

#End Region

    ''' <summary>
    ''' The enum has only two distinct values, 1 and 2, and each is reachable under three names.
    ''' Code that switches on it needs one case per value, not per name; in a Select Case listing
    ''' both Nutz and Normal as separate cases, the second case is never reached.
    ''' </summary>
    Public Enum VarNutzung As Long
        ''' <summary>
        ''' Normal and Normal_Wohnen are aliases of this value, so Nutz = Normal is True.
        ''' </summary>
        Nutz = 1
        Normal = Nutz
        Normal_Wohnen = Nutz
        ''' <summary>
        ''' Wohneinheit and Wohnen are aliases of WE, value 2. Converting 2 back to text may return
        ''' any of the three names, so these names should not be compared as strings.
        ''' </summary>
        WE = 2
        Wohneinheit = WE
        Wohnen = WE
    End Enum

End Class
