' Provides month-by-month arithmetic on VarErgebnisse records, which hold twelve month fields plus
' a Jahr field, and a lookup that turns a description of a plant's components into a plant number.
' The arithmetic helpers read their inputs and build a new VarErgebnisse for the result, and
' Berechnung_Heizwert chains into Jahressumme to rebuild the annual value from the months it has
' just divided. The plant lookup stands apart from the helpers: it walks nested Select Case blocks
' over the plant type, humidity requirement, humidifier type, WRG type and Rueckwaermzahl and
' returns 0 when no branch matches. No method keeps state between calls, so they can be called in
' any order.
Option Explicit On
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_3_2018


#Region "Vorbereitung Berechnung"

    ''' <summary>
    ''' Bestimmung Prozentwert Januar - Dezember
    ''' </summary>
    ''' <param name="Wert_1">Eingangswert aus Variable</param>
    ''' <param name="Prozent_Wert">Prozentualer Wert (0, 1)</param>
    ''' <returns>Return in Formelzeichen</returns>
    ''' <remarks>Daten werden aus Formelzeichen-Speicher bezogen</remarks>
    ''' <history>
    ''' 	[19.03.2021]   Created
    ''' </history>
    Public Function Prozent(ByVal Wert_1 As VarErgebnisse,
                            ByVal Prozent_Wert As Single) As VarErgebnisse
        ' The result goes into a new record and Wert_1 is only read, so this method does not write
        ' to the caller's monthly values.
        Dim x As New VarErgebnisse

        ' Each month is scaled on its own by the fraction, so Prozent_Wert is expected between 0
        ' and 1 rather than as a percentage: Januar 200 with Prozent_Wert 0.25 gives 50, while
        ' passing 25 would give 5000.
        x.Januar = Wert_1.Januar * Prozent_Wert
        x.Februar = Wert_1.Februar * Prozent_Wert
        x.Maerz = Wert_1.Maerz * Prozent_Wert
        x.April = Wert_1.April * Prozent_Wert
        x.Mai = Wert_1.Mai * Prozent_Wert
        x.Juni = Wert_1.Juni * Prozent_Wert
        x.Juli = Wert_1.Juli * Prozent_Wert
        x.August = Wert_1.August * Prozent_Wert
        x.September = Wert_1.September * Prozent_Wert
        x.Oktober = Wert_1.Oktober * Prozent_Wert
        x.November = Wert_1.November * Prozent_Wert
        x.Dezember = Wert_1.Dezember * Prozent_Wert
        ' Jahr is scaled from the input's own Jahr rather than re-summed from the scaled months,
        ' so if Wert_1.Jahr did not equal its month sum, the result's Jahr will not either; this
        ' differs from Berechnung_Heizwert, which rebuilds Jahr.
        x.Jahr = Wert_1.Jahr * Prozent_Wert

        Return x
    End Function
    ''' <summary>
    ''' Nullnummerierung der Formelzeichen
    ''' </summary>
    ''' <param name="Wert">Formelzeichen</param>
    ''' <returns>Return in Formelzeichen</returns>
    ''' <remarks>
    ''' Daten werden aus Formelzeichen-Speicher bezogen
    ''' 
    ''' </remarks>
    ''' <history>
    ''' 	[05.03.2021]	Created
    ''' </history>
    Public Function Nullnummer(ByVal Wert As Single) As VarErgebnisse
        ' Builds a record where all thirteen fields, Jahr included, carry the same constant,
        ' typically 0 to start an empty monthly series.
        Dim x As New VarErgebnisse
        x.Januar = Wert
        x.Februar = Wert
        x.Maerz = Wert
        x.April = Wert
        x.Mai = Wert
        x.Juni = Wert
        x.Juli = Wert
        x.August = Wert
        x.September = Wert
        x.Oktober = Wert
        x.November = Wert
        x.Dezember = Wert
        ' Jahr receives the plain value and not twelve times it, so Wert 5 gives 5 in every month
        ' and also Jahr 5, not 60; with Wert 0 the record is all zero and consistent.
        x.Jahr = Wert
        Return x
    End Function

    ''' <summary>
    ''' Berechnung der Jahressumme aus Monatswerten
    ''' </summary>
    ''' <param name="Wert">Formelzeichen</param>
    ''' <returns>Return Jahresmenge eines Eingangswerts</returns>
    ''' <remarks>
    ''' Daten werden aus Formelzeichen-Speicher bezogen
    ''' 
    ''' </remarks>
    ''' <history>
    ''' 	[05.03.2021]	Created
    ''' </history>
    Public Function Jahressumme(ByVal Wert As VarErgebnisse) As Single
        ' Only the twelve month fields are added and any value already in Jahr is ignored, so the
        ' result is a true month total: ten in every month gives 120. The sum is done in Single
        ' precision.
        Return Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni +
               Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember
    End Function

    ''' <summary>
    ''' Berechnung Heizwert fu 
    ''' </summary>
    ''' <param name="Wert">Eingangswert aus Variable</param>
    ''' <param name="Faktor">Energiefaktor</param>
    ''' <returns>Return in Formelzeichen</returns>
    ''' <remarks>Daten werden aus Formelzeichen-Speicher bezogen</remarks>
    ''' <history>
    ''' 	[19.03.2021]   Created
    ''' </history>
    Public Function Berechnung_Heizwert(ByVal Wert As VarErgebnisse,
                                        ByVal Faktor As Single) As VarErgebnisse
        ' Converts each monthly value by dividing by the energy factor; a Faktor of 0 does not
        ' raise an error with Single division but yields Infinity, or NaN for a month that is
        ' itself 0.
        Dim x As New VarErgebnisse
        ' Worked example: Januar 110 with Faktor 1.1 gives about 100, the small deviation coming
        ' from Single rounding.
        x.Januar = Wert.Januar / Faktor
        x.Februar = Wert.Februar / Faktor
        x.Maerz = Wert.Maerz / Faktor
        x.April = Wert.April / Faktor
        x.Mai = Wert.Mai / Faktor
        x.Juni = Wert.Juni / Faktor
        x.Juli = Wert.Juli / Faktor
        x.August = Wert.August / Faktor
        x.September = Wert.September / Faktor
        x.Oktober = Wert.Oktober / Faktor
        x.November = Wert.November / Faktor
        x.Dezember = Wert.Dezember / Faktor
        ' Jahr is rebuilt from the divided months so it always matches their sum; this line must
        ' stay after the twelve month assignments because Jahressumme reads the months of x.
        x.Jahr = Jahressumme(x)
        Return x
    End Function

#End Region

#Region "Anlagennummerierung"
    ''' <summary>
    ''' Bestimmung der Anlagennummer
    ''' </summary>
    ''' <param name="RLT_Anlagentyp"></param>
    ''' <param name="Feuchteanforderung"></param>
    ''' <param name="Befeuchter_Typ"></param>
    ''' <param name="WRG_Typ"></param>
    ''' <param name="Rueckwaermzahl"></param>
    ''' <param name="WRG_vorhanden"></param>
    ''' <param name="Befeuchter_vorhanden"></param>
    ''' <param name="Heizregister_vorhanden"></param>
    ''' <param name="Kuehlregister_vorhanden"></param>
    ''' <returns></returns>
    ''' <history>
    ''' [01.02.2021] Created
    ''' </history>
    Public Function Anlagennummer(ByVal RLT_Anlagentyp As Single,
                                  ByVal Feuchteanforderung As Single,
                                  ByVal Befeuchter_Typ As Single,
                                  ByVal WRG_Typ As Single,
                                  ByVal Rueckwaermzahl As Single,
                                  ByVal WRG_vorhanden As Boolean,
                                  ByVal Befeuchter_vorhanden As Boolean,
                                  ByVal Heizregister_vorhanden As Boolean,
                                  ByVal Kuehlregister_vorhanden As Boolean) As Single
        ' Anlagen_Nr is a Single although only whole numbers from 0 to 54 are assigned, and
        ' callers receive it as Single.
        Dim Anlagen_Nr As Single
        Try
            ' 0 is the fallback result for every combination that no branch below recognises.
            Anlagen_Nr = 0
            ' Select Case on a Single compares exactly, so only 1, 2, 3 and 4 are handled; types 1
            ' and 2 map straight to 47 and 48 and ignore all other arguments, while 3 and 4 share
            ' the detailed rules below.
            Select Case RLT_Anlagentyp
                Case 1 : Anlagen_Nr = 47
                Case 2 : Anlagen_Nr = 48
                Case 3, 4

                    ' gilt für Heiz- und Kühlregister
                    If Heizregister_vorhanden = True And Kuehlregister_vorhanden = True Then

                        ' Only humidity requirements 0, 1 and 2 assign numbers in the block for
                        ' plants with both heating and cooling coils; any other value leaves the
                        ' result at 0.
                        Select Case Feuchteanforderung
                            Case 0
                                ' With no humidity requirement a number is only assigned when no
                                ' humidifier is present; a plant that has a humidifier here keeps
                                ' 0, because none of the later blocks apply when both coils are
                                ' present.
                                If Befeuchter_vorhanden = False Then
                                    If WRG_vorhanden = False Then
                                        Anlagen_Nr = 1
                                    Else
                                        Select Case WRG_Typ
                                            Case 1 ' Rotationswärmeübertrager

                                                ' Rueckwaermzahl is matched exactly against 45, 60
                                                ' and 75, so values such as 50 or 0.45 assign
                                                ' nothing and the result stays 0. Example: no
                                                ' humidifier, WRG_Typ 1 and Rueckwaermzahl 60 give
                                                ' 3.
                                                Select Case Rueckwaermzahl
                                                    Case 45
                                                        Anlagen_Nr = 2
                                                    Case 60
                                                        Anlagen_Nr = 3
                                                    Case 75
                                                        Anlagen_Nr = 4
                                                End Select
                                            Case 2 'Kreislaufverbundsystem


                                        End Select
                                    End If
                                End If

                            ' For humidity requirement 1 a present humidifier is required; without
                            ' one nothing is assigned and the result stays 0.
                            Case 1
                                If Befeuchter_vorhanden = True Then

                                    ' Every humidifier type is numbered in a block of seven: the
                                    ' base number without WRG, then 45, 60 and 75 for the rotary
                                    ' exchanger, then 45, 60 and 75 for the
                                    ' Kreislaufverbundsystem. For the steam humidifier this gives
                                    ' base 5, rotary 6 to 8 and Kreislaufverbundsystem 9 to 11.
                                    Select Case Befeuchter_Typ
                                        Case 1 'Dampfbefeuchter
                                            If WRG_vorhanden = False Then
                                                Anlagen_Nr = 5
                                            Else
                                                Select Case WRG_Typ
                                                    Case 1 ' Rotationswärmeübertrager

                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagen_Nr = 6
                                                            Case 60
                                                                Anlagen_Nr = 7
                                                            Case 75
                                                                Anlagen_Nr = 8
                                                        End Select
                                                    Case 2 'Kreislaufverbundsystem
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagen_Nr = 9
                                                            Case 60
                                                                Anlagen_Nr = 10
                                                            Case 75
                                                                Anlagen_Nr = 11
                                                        End Select
                                                End Select
                                            End If
                                        ' Next block of seven, base 12 = 5 + 7: for example
                                        ' WRG_Typ 2 with Rueckwaermzahl 75 gives 12 + 6 = 18.
                                        Case 2 'Adiabatebefeuchter
                                            If WRG_vorhanden = False Then
                                                Anlagen_Nr = 12
                                            Else
                                                Select Case WRG_Typ
                                                    Case 1 ' Rotationswärmeübertrager
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagen_Nr = 13
                                                            Case 60
                                                                Anlagen_Nr = 14
                                                            Case 75
                                                                Anlagen_Nr = 15
                                                        End Select
                                                    Case 2 'Kreislaufverbundsystem
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagen_Nr = 16
                                                            Case 60
                                                                Anlagen_Nr = 17
                                                            Case 75
                                                                Anlagen_Nr = 18
                                                        End Select
                                                End Select
                                            End If
                                        ' Last block for humidity requirement 1, base 19, reaching
                                        ' 25 for the Kreislaufverbundsystem at 75.
                                        Case 3 ' Adsorbtionsbefeuchter
                                            If WRG_vorhanden = False Then
                                                Anlagen_Nr = 19
                                            Else
                                                Select Case WRG_Typ
                                                    Case 1 ' Rotationswärmeübertrager
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagen_Nr = 20
                                                            Case 60
                                                                Anlagen_Nr = 21
                                                            Case 75
                                                                Anlagen_Nr = 22
                                                        End Select
                                                    Case 2 'Kreislaufverbundsystem
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagen_Nr = 23
                                                            Case 60
                                                                Anlagen_Nr = 24
                                                            Case 75
                                                                Anlagen_Nr = 25
                                                        End Select
                                                End Select
                                            End If
                                    End Select
                                End If

                            ' Humidity requirement 2 repeats the same seven-number layout for the
                            ' three humidifier types, continuing from 26, so the numbers for
                            ' requirements 1 and 2 do not overlap.
                            Case 2 'minimaler Feuchteintrag
                                If Befeuchter_vorhanden = True Then
                                    Select Case Befeuchter_Typ
                                        ' Base 26: steam humidifier with rotary exchanger at 45
                                        ' gives 27, with Kreislaufverbundsystem at 60 gives 26 + 5
                                        ' = 31.
                                        Case 1 'Dampfbefeuchter -> vollabsorbierend
                                            If WRG_vorhanden = False Then
                                                Anlagen_Nr = 26
                                            Else
                                                Select Case WRG_Typ
                                                    Case 1 ' Rotationswärmeübertrager
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagen_Nr = 27
                                                            Case 60
                                                                Anlagen_Nr = 28
                                                            Case 75
                                                                Anlagen_Nr = 29
                                                        End Select
                                                    Case 2 'Kreislaufverbundsystem
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagen_Nr = 30
                                                            Case 60
                                                                Anlagen_Nr = 31
                                                            Case 75
                                                                Anlagen_Nr = 32
                                                        End Select
                                                End Select
                                            End If
                                        ' Base 33, so this adiabatic case runs from 33 to 39.
                                        Case 2 'Adiabatebefeuchter -> nur installierter Typ berücksichtigen (Kein Nebenstromverfahren
                                            If WRG_vorhanden = False Then
                                                Anlagen_Nr = 33
                                            Else
                                                Select Case WRG_Typ
                                                    Case 1 ' Rotationswärmeübertrager
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagen_Nr = 34
                                                            Case 60
                                                                Anlagen_Nr = 35
                                                            Case 75
                                                                Anlagen_Nr = 36
                                                        End Select
                                                    Case 2 'Kreislaufverbundsystem
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagen_Nr = 37
                                                            Case 60
                                                                Anlagen_Nr = 38
                                                            Case 75
                                                                Anlagen_Nr = 39
                                                        End Select
                                                End Select
                                            End If
                                        ' Base 40, so this case runs up to 46, which is the
                                        ' highest number reached by the block for plants with both
                                        ' coils.
                                        Case 3 ' Adsorptionsbefeuchter
                                            If WRG_vorhanden = False Then
                                                Anlagen_Nr = 40
                                            Else
                                                Select Case WRG_Typ
                                                    Case 1 ' Rotationswärmeübertrager
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagen_Nr = 41
                                                            Case 60
                                                                Anlagen_Nr = 42
                                                            Case 75
                                                                Anlagen_Nr = 43
                                                        End Select
                                                    Case 2 'Kreislaufverbundsystem
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagen_Nr = 44
                                                            Case 60
                                                                Anlagen_Nr = 45
                                                            Case 75
                                                                Anlagen_Nr = 46
                                                        End Select
                                                End Select
                                            End If
                                    End Select
                                End If

                        End Select
                    End If

                    ' Heizregister und KEIN Kühlregisetr
                    If Heizregister_vorhanden = True And Kuehlregister_vorhanden = False Then
                        ' A heating coil without a cooling coil only gets a number when no
                        ' humidifier is present; with one the result stays 0.
                        If Befeuchter_vorhanden = False Then
                            If WRG_vorhanden = True Then
                                ' Only the rotary exchanger is numbered here: 45, 60 and 75 give
                                ' 52, 53 and 54, while WRG_Typ 2 or any other Rueckwaermzahl
                                ' leaves 0.
                                Select Case WRG_Typ
                                    Case 1 ' Rotationswärmeübertrager
                                        Select Case Rueckwaermzahl
                                            Case 45
                                                Anlagen_Nr = 52
                                            Case 60
                                                Anlagen_Nr = 53
                                            Case 75
                                                Anlagen_Nr = 54
                                        End Select
                                End Select
                            Else
                                ' Heating coil only, no humidifier and no heat recovery gives 51.
                                Anlagen_Nr = 51
                            End If
                        End If

                    End If
                    ' The four If blocks test mutually exclusive coil combinations, so at most one
                    ' of them assigns and their order does not change the result. A plant with a
                    ' cooling coil but no heating coil, or with a humidifier but no coils, matches
                    ' none of them and returns 0.
                    If Heizregister_vorhanden = False And Kuehlregister_vorhanden = False And Befeuchter_vorhanden = False And WRG_vorhanden = False Then
                        Anlagen_Nr = 49
                    End If

                    ' With neither coil nor humidifier, the presence of heat recovery alone
                    ' decides between 49 and 50; WRG_Typ and Rueckwaermzahl are not looked at, so
                    ' any values give 50.
                    If Heizregister_vorhanden = False And Kuehlregister_vorhanden = False And Befeuchter_vorhanden = False And WRG_vorhanden = True Then
                        Anlagen_Nr = 50
                    End If

            End Select

        Catch ex As Exception

        End Try

        ' The return sits after the Try block, so the caller receives the number assigned up to
        ' that point even if the Catch branch was entered, and 0 if nothing was assigned.
        Return Anlagen_Nr
    End Function

#End Region
End Class
