' Looks up a part-load coefficient by climate table number and control code, and provides
' arithmetic helpers for monthly result records that hold twelve month fields plus a year field
' (Jahr). Each helper builds a new record and only reads its inputs. The helpers treat Jahr
' differently: Berechnung_Heizwert rebuilds it from the months through Jahressumme, while
' Nullnummer, Prozent and the Addition overloads carry it through the same arithmetic as the
' months. A record whose Jahr does not match its month sum therefore stays inconsistent after
' Prozent or Addition, but not after Berechnung_Heizwert.
Imports DLL_Structure

Partial Public Class Class_18599_7_2018
#Region "Sonstiges allgemein"
    ''' <summary>
    ''' Usage kinds stored as Long values.
    ''' </summary>
    Enum VarNutzung As Long
        Nutz = 1
        ''' <summary>
        ''' Normal is an alias with the same value 1 as Nutz, so code that compares values cannot
        ''' tell Normal and Nutz apart.
        ''' </summary>
        Normal = Nutz
        WE = 2
    End Enum

    ''' <summary>
    ''' Returns a fixed coefficient from a two-level table: the outer Select picks the row by table
    ''' number 2 to 15, and the inner Select picks the column by control code 11 to 17. A table
    ''' number outside 2 to 15 returns 0 through Case Else. A valid table number with a control code
    ''' outside 11 to 17 finds no inner case and leaves the function without a Return, which yields
    ''' the default Single value 0. Callers therefore get 0 for both kinds of miss.
    ''' </summary>
    Public Function Anhang_A_Tabelle_A_bis_G(Klimakennwerttabelle As Single, Teillastregelung As Single) As Single
        ' Both parameters are Single but are compared for exact equality with whole numbers, so a
        ' fractional input such as 2.5 or 11.0001 matches no case and gives 0.
        Select Case Klimakennwerttabelle
            Case 2
                ' Every row uses the same seven control codes, and only the returned numbers
                ' differ between rows.
                Select Case Teillastregelung
                    Case 11 : Return 1.32
                    Case 12 : Return 1.43
                    Case 13 : Return 1.14
                    Case 14 : Return 1.24
                    Case 15 : Return 0.85
                    Case 16 : Return 1.37
                    Case 17 : Return 1.33
                End Select
            Case 3
                Select Case Teillastregelung
                    Case 11 : Return 1.32
                    Case 12 : Return 1.44
                    Case 13 : Return 1.14
                    Case 14 : Return 1.24
                    Case 15 : Return 0.84
                    Case 16 : Return 1.38
                    Case 17 : Return 1.34
                End Select
            Case 4
                Select Case Teillastregelung
                    Case 11 : Return 1.33
                    Case 12 : Return 1.45
                    Case 13 : Return 1.12
                    Case 14 : Return 1.24
                    Case 15 : Return 0.83
                    Case 16 : Return 1.38
                    Case 17 : Return 1.28
                End Select
            Case 5
                Select Case Teillastregelung
                    Case 11 : Return 1.33
                    Case 12 : Return 1.45
                    Case 13 : Return 1.14
                    Case 14 : Return 1.25
                    Case 15 : Return 0.84
                    Case 16 : Return 1.39
                    Case 17 : Return 1.33
                End Select
            Case 6
                Select Case Teillastregelung
                    Case 11 : Return 1.32
                    Case 12 : Return 1.44
                    Case 13 : Return 1.11
                    Case 14 : Return 1.24
                    Case 15 : Return 0.83
                    Case 16 : Return 1.37
                    Case 17 : Return 1.26
                End Select
            ' Worked lookup: table 7 with control code 15 returns 0.81, and table 7 with control
            ' code 12 returns 1.49.
            Case 7
                Select Case Teillastregelung
                    Case 11 : Return 1.36
                    Case 12 : Return 1.49
                    Case 13 : Return 1.11
                    Case 14 : Return 1.26
                    Case 15 : Return 0.81
                    Case 16 : Return 1.42
                    Case 17 : Return 1.25
                End Select
            Case 8
                Select Case Teillastregelung
                    Case 11 : Return 1.33
                    Case 12 : Return 1.46
                    Case 13 : Return 1.14
                    Case 14 : Return 1.25
                    Case 15 : Return 0.84
                    Case 16 : Return 1.39
                    Case 17 : Return 1.33
                End Select
            Case 9
                Select Case Teillastregelung
                    Case 11 : Return 1.34
                    Case 12 : Return 1.46
                    Case 13 : Return 1.13
                    Case 14 : Return 1.25
                    Case 15 : Return 0.83
                    Case 16 : Return 1.4
                    Case 17 : Return 1.31
                End Select
            Case 10
                Select Case Teillastregelung
                    Case 11 : Return 1.22
                    Case 12 : Return 1.29
                    Case 13 : Return 1.11
                    Case 14 : Return 1.15
                    Case 15 : Return 0.93
                    Case 16 : Return 1.21
                    Case 17 : Return 1.31
                End Select
            Case 11
                Select Case Teillastregelung
                    Case 11 : Return 1.34
                    Case 12 : Return 1.46
                    Case 13 : Return 1.15
                    Case 14 : Return 1.25
                    Case 15 : Return 0.85
                    Case 16 : Return 1.4
                    Case 17 : Return 1.33
                End Select
            Case 12
                Select Case Teillastregelung
                    Case 11 : Return 1.36
                    Case 12 : Return 1.49
                    Case 13 : Return 1.12
                    Case 14 : Return 1.27
                    Case 15 : Return 0.83
                    Case 16 : Return 1.41
                    Case 17 : Return 1.3
                End Select
            Case 13
                Select Case Teillastregelung
                    Case 11 : Return 1.29
                    Case 12 : Return 1.39
                    Case 13 : Return 1.13
                    Case 14 : Return 1.21
                    Case 15 : Return 0.87
                    Case 16 : Return 1.32
                    Case 17 : Return 1.28
                End Select
            Case 14
                Select Case Teillastregelung
                    Case 11 : Return 1.35
                    Case 12 : Return 1.47
                    Case 13 : Return 1.14
                    Case 14 : Return 1.27
                    Case 15 : Return 0.84
                    Case 16 : Return 1.41
                    Case 17 : Return 1.32
                End Select
            Case 15
                Select Case Teillastregelung
                    Case 11 : Return 1.34
                    Case 12 : Return 1.47
                    Case 13 : Return 1.14
                    Case 14 : Return 1.26
                    Case 15 : Return 0.84
                    Case 16 : Return 1.41
                    Case 17 : Return 1.32
                End Select
            ' Only the outer Select has an explicit fallback. An unmatched inner code reaches the
            ' end of the function and gives the same 0 result.
            Case Else : Return 0
        End Select

    End Function

    ''' <summary>
    ''' Builds a record in which all twelve months and Jahr hold the same given value. Nullnummer(0)
    ''' gives an all-zero record, which is a neutral start for the Addition overloads.
    ''' </summary>
    Public Function Nullnummer(ByVal Wert As Single) As Class_Structure.VarErgebnisse
        Dim Block As New Class_Structure.VarErgebnisse
        Block.Januar = Wert
        Block.Februar = Wert
        Block.Maerz = Wert
        Block.April = Wert
        Block.Mai = Wert
        Block.Juni = Wert
        Block.Juli = Wert
        Block.August = Wert
        Block.September = Wert
        Block.Oktober = Wert
        Block.November = Wert
        Block.Dezember = Wert
        ' Jahr receives the value itself, not the sum of the months. With Wert = 2, every month is
        ' 2 and Jahr is 2, while Jahressumme of the result would be 24.
        Block.Jahr = Wert
        Return Block
    End Function

    ''' <summary>
    ''' Adds the twelve month fields in Single precision and ignores the record's own Jahr field.
    ''' For example, months of 10 each give 120 no matter what Jahr holds.
    ''' </summary>
    Public Function Jahressumme(ByVal Wert As Class_Structure.VarErgebnisse) As Single
        Return Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai +
            Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember
    End Function

    ''' <summary>
    ''' Divides every month by Faktor and then sets Jahr to the sum of the divided months. The
    ''' incoming Jahr is never read, so the result's Jahr always matches its months, up to Single
    ''' rounding.
    ''' </summary>
    Public Function Berechnung_Heizwert(ByVal Wert As Class_Structure.VarErgebnisse, ByVal Faktor As Single) As Class_Structure.VarErgebnisse
        Dim Block As New Class_Structure.VarErgebnisse
        ' The division uses floating-point "/" on Single values. A Faktor of 0 produces infinity,
        ' or NaN for a zero month, instead of an exception, and that value then spreads into Jahr.
        Block.Januar = Wert.Januar / Faktor
        Block.Februar = Wert.Februar / Faktor
        Block.Maerz = Wert.Maerz / Faktor
        Block.April = Wert.April / Faktor
        Block.Mai = Wert.Mai / Faktor
        Block.Juni = Wert.Juni / Faktor
        Block.Juli = Wert.Juli / Faktor
        Block.August = Wert.August / Faktor
        Block.September = Wert.September / Faktor
        Block.Oktober = Wert.Oktober / Faktor
        Block.November = Wert.November / Faktor
        Block.Dezember = Wert.Dezember / Faktor
        ' Jahressumme must run after all twelve months are assigned, because it reads the new
        ' record. Example: months of 10 each with Faktor 2 give 5 per month and Jahr 60.
        Block.Jahr = Jahressumme(Block)
        Return Block
    End Function

    ''' <summary>
    ''' Multiplies every month and Jahr by Prozent_Wert, which is used as a plain factor, not as a
    ''' percentage. A value of 0.25 gives a quarter (January 40 becomes 10), while a value of 25
    ''' multiplies by 25.
    ''' </summary>
    Public Function Prozent(ByVal Wert_1 As Class_Structure.VarErgebnisse, ByVal Prozent_Wert As Single) As Class_Structure.VarErgebnisse
        Dim Block As New Class_Structure.VarErgebnisse
        Block.Januar = Wert_1.Januar * Prozent_Wert
        Block.Februar = Wert_1.Februar * Prozent_Wert
        Block.Maerz = Wert_1.Maerz * Prozent_Wert
        Block.April = Wert_1.April * Prozent_Wert
        Block.Mai = Wert_1.Mai * Prozent_Wert
        Block.Juni = Wert_1.Juni * Prozent_Wert
        Block.Juli = Wert_1.Juli * Prozent_Wert
        Block.August = Wert_1.August * Prozent_Wert
        Block.September = Wert_1.September * Prozent_Wert
        Block.Oktober = Wert_1.Oktober * Prozent_Wert
        Block.November = Wert_1.November * Prozent_Wert
        Block.Dezember = Wert_1.Dezember * Prozent_Wert
        ' Jahr is scaled from the incoming Jahr rather than rebuilt from the months, so any
        ' mismatch between the input's Jahr and its month sum carries over unchanged in
        ' proportion.
        Block.Jahr = Wert_1.Jahr * Prozent_Wert

        Return Block
    End Function

    ''' <summary>
    ''' Adds two records field by field into a new record. The overloads for three, four and five
    ''' records follow the same pattern, so callers sum up to five records in one call or chain
    ''' calls for more.
    ''' </summary>
    Public Function Addition(ByVal Wert_1 As Class_Structure.VarErgebnisse, ByVal Wert_2 As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        Dim Block As New Class_Structure.VarErgebnisse
        Block.Januar = Wert_1.Januar + Wert_2.Januar
        Block.Februar = Wert_1.Februar + Wert_2.Februar
        Block.Maerz = Wert_1.Maerz + Wert_2.Maerz
        Block.April = Wert_1.April + Wert_2.April
        Block.Mai = Wert_1.Mai + Wert_2.Mai
        Block.Juni = Wert_1.Juni + Wert_2.Juni
        Block.Juli = Wert_1.Juli + Wert_2.Juli
        Block.August = Wert_1.August + Wert_2.August
        Block.September = Wert_1.September + Wert_2.September
        Block.Oktober = Wert_1.Oktober + Wert_2.Oktober
        Block.November = Wert_1.November + Wert_2.November
        Block.Dezember = Wert_1.Dezember + Wert_2.Dezember
        ' Jahr is the sum of the inputs' Jahr fields, not a new month total. It stays equal to the
        ' result's month sum only if each input was consistent, up to Single rounding.
        Block.Jahr = Wert_1.Jahr + Wert_2.Jahr

        Return Block
    End Function

    ''' <summary>
    ''' Three-record form of the field-by-field sum. For example, Januar values of 1, 2 and 3 give
    ''' 6, and Jahr is summed the same way.
    ''' </summary>
    Public Function Addition(ByVal Wert_1 As Class_Structure.VarErgebnisse, ByVal Wert_2 As Class_Structure.VarErgebnisse, ByVal Wert_3 As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        Dim Block As New Class_Structure.VarErgebnisse
        Block.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar
        Block.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar
        Block.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz
        Block.April = Wert_1.April + Wert_2.April + Wert_3.April
        Block.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai
        Block.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni
        Block.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli
        Block.August = Wert_1.August + Wert_2.August + Wert_3.August
        Block.September = Wert_1.September + Wert_2.September + Wert_3.September
        Block.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober
        Block.November = Wert_1.November + Wert_2.November + Wert_3.November
        Block.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember
        Block.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr

        Return Block
    End Function

    ''' <summary>
    ''' Four-record form. Unlike the first three parameters, Wert_4 has no explicit ByVal, but
    ''' Visual Basic passes it ByVal by default, so it behaves the same.
    ''' </summary>
    Public Function Addition(ByVal Wert_1 As Class_Structure.VarErgebnisse, ByVal Wert_2 As Class_Structure.VarErgebnisse, ByVal Wert_3 As Class_Structure.VarErgebnisse, Wert_4 As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        Dim Block As New Class_Structure.VarErgebnisse
        Block.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar
        Block.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar
        Block.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz
        Block.April = Wert_1.April + Wert_2.April + Wert_3.April + Wert_4.April
        Block.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai
        Block.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni
        Block.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli
        Block.August = Wert_1.August + Wert_2.August + Wert_3.August + Wert_4.August
        Block.September = Wert_1.September + Wert_2.September + Wert_3.September + Wert_4.September
        Block.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober
        Block.November = Wert_1.November + Wert_2.November + Wert_3.November + Wert_4.November
        Block.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember
        Block.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr

        Return Block
    End Function

    ''' <summary>
    ''' Five-record form. Wert_4 and Wert_5 are ByVal by default, and all five inputs are only read
    ''' while the sums go into the new record.
    ''' </summary>
    Public Function Addition(ByVal Wert_1 As Class_Structure.VarErgebnisse, ByVal Wert_2 As Class_Structure.VarErgebnisse, ByVal Wert_3 As Class_Structure.VarErgebnisse, Wert_4 As Class_Structure.VarErgebnisse, Wert_5 As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse
        Dim Block As New Class_Structure.VarErgebnisse
        Block.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar + Wert_5.Januar
        Block.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar + Wert_5.Februar
        Block.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz + Wert_5.Maerz
        Block.April = Wert_1.April + Wert_2.April + Wert_3.April + Wert_4.April + Wert_5.April
        Block.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai + Wert_5.Mai
        Block.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni + Wert_5.Juni
        Block.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli + Wert_5.Juli
        Block.August = Wert_1.August + Wert_2.August + Wert_3.August + Wert_4.August + Wert_5.August
        Block.September = Wert_1.September + Wert_2.September + Wert_3.September + Wert_4.September + Wert_5.September
        Block.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober + Wert_5.Oktober
        Block.November = Wert_1.November + Wert_2.November + Wert_3.November + Wert_4.November + Wert_5.November
        Block.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember + Wert_5.Dezember
        Block.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr + Wert_5.Jahr

        Return Block
    End Function


#End Region

End Class
