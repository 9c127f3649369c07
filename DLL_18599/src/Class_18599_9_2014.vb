' Supplies helper routines for the partial class Class_18599_8_2014 that build and transform
' twelve-month VarErgebnisse records, plus a coefficient lookup keyed by Ausrichtung and Neigung.
' Nullnummer, Tabelle_5_unbeheizt and Tabelle_9_unbeheizt create records. Berechnung_Heizwert
' scales a record month by month and rebuilds its Jahr total through Jahressumme, and
' Berechnung_Nutzungsdauer turns a start and end hour into a span. Konstante is the shared state:
' Tabelle_9_unbeheizt and Anzahl_Tage read through it, so it has to be assigned before they are
' called. A second class, Class_18599_9_2014, holds only its own Konstante field.
Option Strict On
Option Explicit On

Imports System.Math

Partial Public Class Class_18599_8_2014

    ''' <summary>
    ''' Public and filled from outside; it must be assigned before Tabelle_9_unbeheizt or
    ''' Anzahl_Tage is used, since both read their data through it.
    ''' </summary>
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante
    ''' <summary>
    ''' Days of each month, as Konstante holds them.
    ''' </summary>
    Private ReadOnly Property Anzahl_Tage As VarErgebnisse
        Get
            Return Konstante.Anzahl_Tage
        End Get
    End Property

#Region "Variablen Deklaration"

#Region "Enumerationen, LT-Definierungen und Konstanten"
    ''' <summary>
    ''' Nutz and Normal share the value 1, and WE and Wohneinheiten share 2, so each pair are
    ''' aliases that compare equal and code testing a value cannot tell which name was used.
    ''' </summary>
    Public Enum VarNutzung As Long
        Nutz = 1
        Normal = Nutz
        WE = 2
        Wohneinheiten = WE
    End Enum


#End Region

#End Region

#Region "Hilfsfunktionen"
    ''' <summary>
    ''' Copies Wert into all twelve months and also into Jahr, so Jahr is the same single value and
    ''' not the monthly sum; for Wert = 5 every month and Jahr are 5, whereas Jahressumme of that
    ''' record gives 60.
    ''' </summary>
    Public Function Nullnummer(ByVal Wert As Single) As DLL_Structure.Class_Structure.VarErgebnisse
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
    ''' Sets all twelve months to the fixed value 13 and leaves Jahr untouched, so Jahr keeps the
    ''' record's default; a caller needing a year value must compute it, for example with
    ''' Jahressumme.
    ''' </summary>
    Public Function Tabelle_5_unbeheizt() As DLL_Structure.Class_Structure.VarErgebnisse

        Tabelle_5_unbeheizt.Januar = 13
        Tabelle_5_unbeheizt.Februar = 13
        Tabelle_5_unbeheizt.Maerz = 13
        Tabelle_5_unbeheizt.April = 13
        Tabelle_5_unbeheizt.Mai = 13
        Tabelle_5_unbeheizt.Juni = 13
        Tabelle_5_unbeheizt.Juli = 13
        Tabelle_5_unbeheizt.August = 13
        Tabelle_5_unbeheizt.September = 13
        Tabelle_5_unbeheizt.Oktober = 13
        Tabelle_5_unbeheizt.November = 13
        Tabelle_5_unbeheizt.Dezember = 13
    End Function

    ''' <summary>
    ''' Chooses per month from Konstante.Klimazone.Aussentemperatur: a month above 15 gets 22, and
    ''' anything else, including exactly 15, gets 13. For example Juli at 17.2 gives 22 and Maerz at
    ''' 15 gives 13. Jahr is not set.
    ''' </summary>
    Public Function Tabelle_9_unbeheizt() As DLL_Structure.Class_Structure.VarErgebnisse

        With Konstante.Klimazone.Aussentemperatur
            If .Januar > 15 Then Tabelle_9_unbeheizt.Januar = 22 Else Tabelle_9_unbeheizt.Januar = 13
            If .Februar > 15 Then Tabelle_9_unbeheizt.Februar = 22 Else Tabelle_9_unbeheizt.Februar = 13
            If .Maerz > 15 Then Tabelle_9_unbeheizt.Maerz = 22 Else Tabelle_9_unbeheizt.Maerz = 13
            If .April > 15 Then Tabelle_9_unbeheizt.April = 22 Else Tabelle_9_unbeheizt.April = 13
            If .Mai > 15 Then Tabelle_9_unbeheizt.Mai = 22 Else Tabelle_9_unbeheizt.Mai = 13
            If .Juni > 15 Then Tabelle_9_unbeheizt.Juni = 22 Else Tabelle_9_unbeheizt.Juni = 13
            If .Juli > 15 Then Tabelle_9_unbeheizt.Juli = 22 Else Tabelle_9_unbeheizt.Juli = 13
            If .August > 15 Then Tabelle_9_unbeheizt.August = 22 Else Tabelle_9_unbeheizt.August = 13
            If .September > 15 Then Tabelle_9_unbeheizt.September = 22 Else Tabelle_9_unbeheizt.September = 13
            If .Oktober > 15 Then Tabelle_9_unbeheizt.Oktober = 22 Else Tabelle_9_unbeheizt.Oktober = 13
            If .November > 15 Then Tabelle_9_unbeheizt.November = 22 Else Tabelle_9_unbeheizt.November = 13
            If .Dezember > 15 Then Tabelle_9_unbeheizt.Dezember = 22 Else Tabelle_9_unbeheizt.Dezember = 13
        End With


    End Function


    ''' <summary>
    ''' Returns the span from Anfang to Ende on a 24-hour clock: equal values give 0, a later Ende
    ''' up to 24 gives the difference (7 to 18 gives 11), and an Ende earlier than Anfang wraps past
    ''' midnight (22 to 6 gives 24 - 22 + 6 = 8).
    ''' </summary>
    Public Function Berechnung_Nutzungsdauer(ByVal Anfang As Single, ByVal Ende As Single) As Single

        If Anfang = Ende Then Berechnung_Nutzungsdauer = 0
        ' An Ende above 24 that is also greater than Anfang passes none of the three tests, so the
        ' function returns its default value 0.
        If Ende > Anfang And Ende <= 24 Then Berechnung_Nutzungsdauer = Ende - Anfang
        If Anfang > Ende Then Berechnung_Nutzungsdauer = 24 - Anfang + Ende

    End Function

    ''' <summary>
    ''' Adds only the twelve monthly fields and ignores any value already in Wert.Jahr, so a Jahr
    ''' filled by Nullnummer is not counted twice.
    ''' </summary>
    Public Function Jahressumme(ByVal Wert As DLL_Structure.Class_Structure.VarErgebnisse) As Single
        Jahressumme = Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + _
                      Wert.September + Wert.Oktober + Wert.November + Wert.Dezember
    End Function


    ''' <summary>
    ''' Divides each month of Wert by Faktor and then recomputes Jahr as the sum of the divided
    ''' months instead of dividing Wert.Jahr, so the result's Jahr always matches its months; Januar
    ''' 110 with Faktor 1.1 gives 100. Because Faktor is Single, division is floating-point, so a
    ''' Faktor of 0 does not throw but yields infinite or NaN months.
    ''' </summary>
    Public Function Berechnung_Heizwert(ByVal Wert As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Faktor As Single) As DLL_Structure.Class_Structure.VarErgebnisse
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

        ' Has to run after all twelve months are assigned, because Jahressumme reads them from the
        ' partly built result.
        Berechnung_Heizwert.Jahr = Jahressumme(Berechnung_Heizwert)


    End Function

    ''' <summary>
    ''' Looks up a coefficient by exact match of Ausrichtung in -90, -60, -40, -20, 0, 20, 40, 60,
    ''' 90 and Neigung in 0, 15, 25, 30, 40, 45, 50, 60, 75, 90. There is no interpolation: any
    ''' other value, such as Neigung 35 or Ausrichtung 10, matches no Case and returns 0.
    ''' </summary>
    Public Function Tabelle_11(ByVal Ausrichtung As Single, ByVal Neigung As Single) As Single

        ' Single comparisons are exact, so a computed angle such as 44.999 misses the 45 row and
        ' falls through to 0.
        Select Case Ausrichtung
            Case -90
                Select Case Neigung
                    ' Neigung 0 returns 0.81 in every Ausrichtung block, so orientation has no
                    ' effect for that case.
                    Case 0 : Tabelle_11 = 0.81
                    Case 15 : Tabelle_11 = 0.799
                    Case 25 : Tabelle_11 = 0.791
                    Case 30 : Tabelle_11 = 0.787
                    Case 40 : Tabelle_11 = 0.771
                    Case 45 : Tabelle_11 = 0.763
                    Case 50 : Tabelle_11 = 0.748
                    Case 60 : Tabelle_11 = 0.718
                    Case 75 : Tabelle_11 = 0.646
                    Case 90 : Tabelle_11 = 0.542
                End Select

            Case -60
                Select Case Neigung
                    Case 0 : Tabelle_11 = 0.81
                    Case 15 : Tabelle_11 = 0.855
                    Case 25 : Tabelle_11 = 0.872
                    Case 30 : Tabelle_11 = 0.881
                    Case 40 : Tabelle_11 = 0.881
                    Case 45 : Tabelle_11 = 0.881
                    Case 50 : Tabelle_11 = 0.87
                    Case 60 : Tabelle_11 = 0.848
                    Case 75 : Tabelle_11 = 0.777
                    Case 90 : Tabelle_11 = 0.655
                End Select


            Case -40
                Select Case Neigung
                    Case 0 : Tabelle_11 = 0.81
                    Case 15 : Tabelle_11 = 0.883
                    Case 25 : Tabelle_11 = 0.912
                    Case 30 : Tabelle_11 = 0.927
                    Case 40 : Tabelle_11 = 0.936
                    Case 45 : Tabelle_11 = 0.94
                    Case 50 : Tabelle_11 = 0.93
                    Case 60 : Tabelle_11 = 0.909
                    Case 75 : Tabelle_11 = 0.805
                    Case 90 : Tabelle_11 = 0.682
                End Select

            Case -20
                Select Case Neigung
                    Case 0 : Tabelle_11 = 0.81
                    Case 15 : Tabelle_11 = 0.902
                    Case 25 : Tabelle_11 = 0.942
                    Case 30 : Tabelle_11 = 0.962
                    Case 40 : Tabelle_11 = 0.975
                    Case 45 : Tabelle_11 = 0.981
                    Case 50 : Tabelle_11 = 0.972
                    Case 60 : Tabelle_11 = 0.953
                    Case 75 : Tabelle_11 = 0.865
                    Case 90 : Tabelle_11 = 0.692
                End Select

            Case 0
                Select Case Neigung
                    Case 0 : Tabelle_11 = 0.81
                    Case 15 : Tabelle_11 = 0.911
                    Case 25 : Tabelle_11 = 0.954
                    Case 30 : Tabelle_11 = 0.976
                    Case 40 : Tabelle_11 = 0.992
                    ' Ausrichtung 0 with Neigung 45 is the only pair returning exactly 1; every
                    ' other entry in the table is below 1.
                    Case 45 : Tabelle_11 = 1
                    Case 50 : Tabelle_11 = 0.993
                    Case 60 : Tabelle_11 = 0.978
                    Case 75 : Tabelle_11 = 0.887
                    Case 90 : Tabelle_11 = 0.706
                End Select

            Case 20
                Select Case Neigung
                    Case 0 : Tabelle_11 = 0.81
                    Case 15 : Tabelle_11 = 0.909
                    Case 25 : Tabelle_11 = 0.951
                    Case 30 : Tabelle_11 = 0.972
                    Case 40 : Tabelle_11 = 0.989
                    Case 45 : Tabelle_11 = 0.997
                    Case 50 : Tabelle_11 = 0.99
                    Case 60 : Tabelle_11 = 0.977
                    Case 75 : Tabelle_11 = 0.89
                    Case 90 : Tabelle_11 = 0.725
                End Select


            Case 40
                Select Case Neigung
                    Case 0 : Tabelle_11 = 0.81
                    Case 15 : Tabelle_11 = 0.895
                    Case 25 : Tabelle_11 = 0.933
                    Case 30 : Tabelle_11 = 0.952
                    Case 40 : Tabelle_11 = 0.965
                    Case 45 : Tabelle_11 = 0.971
                    Case 50 : Tabelle_11 = 0.965
                    Case 60 : Tabelle_11 = 0.952
                    Case 75 : Tabelle_11 = 0.883
                    Case 90 : Tabelle_11 = 0.749
                End Select

            Case 60
                Select Case Neigung
                    Case 0 : Tabelle_11 = 0.81
                    Case 15 : Tabelle_11 = 0.872
                    Case 25 : Tabelle_11 = 0.899
                    Case 30 : Tabelle_11 = 0.913
                    Case 40 : Tabelle_11 = 0.922
                    Case 45 : Tabelle_11 = 0.926
                    Case 50 : Tabelle_11 = 0.919
                    Case 60 : Tabelle_11 = 0.905
                    Case 75 : Tabelle_11 = 0.846
                    Case 90 : Tabelle_11 = 0.736
                End Select

            ' The table is not symmetric, so the sign of Ausrichtung matters: Neigung 90 gives
            ' 0.631 here but 0.542 under Ausrichtung -90.
            Case 90
                Select Case Neigung
                    Case 0 : Tabelle_11 = 0.81
                    Case 15 : Tabelle_11 = 0.813
                    Case 25 : Tabelle_11 = 0.824
                    Case 30 : Tabelle_11 = 0.83
                    Case 40 : Tabelle_11 = 0.823
                    Case 45 : Tabelle_11 = 0.82
                    Case 50 : Tabelle_11 = 0.809
                    Case 60 : Tabelle_11 = 0.786
                    Case 75 : Tabelle_11 = 0.724
                    Case 90 : Tabelle_11 = 0.631
                End Select
        End Select


    End Function


#End Region

End Class


''' <summary>
''' Declares only a public Konstante field and empty regions, with no methods of its own.
''' </summary>
Public Class Class_18599_9_2014
    ''' <summary>
    ''' Separate from Class_18599_8_2014.Konstante; assigning this field leaves the other class's
    ''' field unchanged, so each must be set on its own.
    ''' </summary>
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante

#Region "Variablen Deklaration"

#Region "Enumerationen, LT-Definierungen und Konstanten"


#End Region


#End Region
End Class
