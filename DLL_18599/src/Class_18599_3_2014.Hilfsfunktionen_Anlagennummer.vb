' Does month-by-month arithmetic on VarErgebnisse results and maps a unit description to a numeric
' code. Prozent, Nullnummer and Berechnung_Heizwert each build a new VarErgebnisse by applying one
' operation to the twelve month fields. Jahressumme folds the months back into one annual figure,
' which Berechnung_Heizwert stores in Jahr. Anlagennummer walks nested Select Case blocks over the
' unit type and its component flags and returns a number from 1 to 54, or 0 when no branch
' matches. None of the methods keep state between calls, so they can be called in any order.
Imports DLL_Structure.Class_Structure


Partial Public Class Class_18599_3_2014

    ''' <summary>
    ''' Scales every month and the annual value by the same factor, used as a plain multiplier: with
    ''' Januar = 200 and Prozent_Wert = 0.25 the result has Januar = 50, while passing 25 would
    ''' multiply by 25. Jahr is scaled on its own rather than rebuilt from the months, so it matches
    ''' their sum only if the input's Jahr already did.
    ''' </summary>
    Public Function Prozent(ByVal Wert_1 As VarErgebnisse, ByVal Prozent_Wert As Single) As VarErgebnisse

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
        Prozent.Jahr = Wert_1.Jahr * Prozent_Wert

    End Function

    ''' <summary>
    ''' Builds a result in which all twelve months and Jahr carry the same value, so Jahr is not the
    ''' month sum. For Wert = 0 every field is 0, and for Wert = 5 Jahr is 5, not 60.
    ''' </summary>
    Public Function Nullnummer(ByVal Wert As Single) As VarErgebnisse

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
    ''' Adds the twelve month fields and ignores the input's Jahr field, so a stale or separately
    ''' scaled Jahr has no effect on the result; the addition runs in Single precision.
    ''' </summary>
    Public Function Jahressumme(ByVal Wert As VarErgebnisse) As Single

        Jahressumme = Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember


    End Function
    ''' <summary>
    ''' Divides every month by Faktor, then recomputes Jahr as the sum of the divided months instead
    ''' of dividing the input's Jahr. With Januar = 100, all other months 0 and Faktor = 2, the
    ''' result has Januar = 50 and Jahr = 50. A Faktor of 0 gives Single infinities, or NaN for a
    ''' month that is 0, rather than an exception.
    ''' </summary>
    Public Function Berechnung_Heizwert(ByVal Wert As VarErgebnisse, ByVal Faktor As Single) As VarErgebnisse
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

        ' All month fields must be set before this call, because Jahressumme reads them from the
        ' partly built return value.
        Berechnung_Heizwert.Jahr = Jahressumme(Berechnung_Heizwert)

    End Function
    ''' <summary>
    ''' RLT_Anlagentyp 1 and 2 return fixed codes without looking at any other argument. Types 3 and
    ''' 4 share one decision tree driven by which heater, cooler, humidifier and heat-recovery
    ''' components are present. Numeric inputs are compared for exact equality, so a Rueckwaermzahl
    ''' of 59.9 or a WRG_Typ of 1.5 matches no case. Any combination the tree does not cover returns
    ''' 0.
    ''' </summary>
    Public Function Anlagennummer(ByVal RLT_Anlagentyp As Single, ByVal Feuchteanforderung As Single,
                                  ByVal Befeuchter_Typ As Single, ByVal WRG_Typ As Single,
                                  ByVal Rueckwaermzahl As Single, ByVal WRG_vorhanden As Boolean,
                                  ByVal Befeuchter_vorhanden As Boolean, ByVal Heizregister_vorhanden As Boolean, ByVal Kuehlregister_vorhanden As Boolean) As Single

        ' An exception anywhere in the lookup is caught and discarded, and the function returns
        ' whatever code was assigned before it.
        Try
            ' 0 is the result for every combination that no branch below handles, including
            ' RLT_Anlagentyp values outside 1 to 4.
            Anlagennummer = 0

            ' RLT_Anlagentyp is a Single, so 3.0 matches Case 3 but 3.5 matches nothing and
            ' returns 0.
            Select Case RLT_Anlagentyp
                Case 1
                    Anlagennummer = 47
                Case 2
                    Anlagennummer = 48
                ' The four If blocks below are tested one after another, not as alternatives.
                ' Their heater and cooler conditions exclude each other, so at most one of them
                ' assigns a code. A unit with a cooler but no heater matches none and keeps 0.
                Case 3, 4
                    ' Codes 1 to 46 cover units with both heater and cooler. Inside each
                    ' humidifier group the pattern is: a base code without heat recovery, then
                    ' base+1 to base+3 for WRG_Typ 1 at Rueckwaermzahl 45, 60 and 75, then base+4
                    ' to base+6 for WRG_Typ 2.
                    If Heizregister_vorhanden = True And Kuehlregister_vorhanden = True Then
                        Select Case Feuchteanforderung
                            ' Feuchteanforderung 0 yields a code only when no humidifier is
                            ' present. With a humidifier, or with WRG_Typ 2, the result stays 0.
                            Case 0
                                If Befeuchter_vorhanden = False Then
                                    If WRG_vorhanden = False Then
                                        Anlagennummer = 1
                                    Else
                                        Select Case WRG_Typ
                                            Case 1
                                                ' Only the exact values 45, 60 and 75 are
                                                ' recognised; any other Rueckwaermzahl leaves the
                                                ' code at 0.
                                                Select Case Rueckwaermzahl
                                                    Case 45
                                                        Anlagennummer = 2
                                                    Case 60
                                                        Anlagennummer = 3
                                                    Case 75
                                                        Anlagennummer = 4
                                                End Select

                                        End Select
                                    End If
                                End If
                            ' Feuchteanforderung 1 and 2 need a humidifier; without one the result
                            ' stays 0. Here Befeuchter_Typ 1, 2 and 3 start at codes 5, 12 and 19.
                            Case 1
                                If Befeuchter_vorhanden = True Then
                                    Select Case Befeuchter_Typ
                                        Case 1
                                            ' Without heat recovery the group's base code is
                                            ' returned, and WRG_Typ and Rueckwaermzahl are not
                                            ' consulted.
                                            If WRG_vorhanden = False Then
                                                Anlagennummer = 5
                                            Else
                                                Select Case WRG_Typ
                                                    Case 1
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagennummer = 6
                                                            Case 60
                                                                Anlagennummer = 7
                                                            Case 75
                                                                Anlagennummer = 8
                                                        End Select
                                                    Case 2
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagennummer = 9
                                                            Case 60
                                                                Anlagennummer = 10
                                                            Case 75
                                                                Anlagennummer = 11
                                                        End Select
                                                End Select
                                            End If
                                        Case 2
                                            If WRG_vorhanden = False Then
                                                Anlagennummer = 12
                                            Else
                                                Select Case WRG_Typ
                                                    Case 1
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagennummer = 13
                                                            Case 60
                                                                Anlagennummer = 14
                                                            Case 75
                                                                Anlagennummer = 15
                                                        End Select
                                                    ' Worked example: heater and cooler present,
                                                    ' Feuchteanforderung 1, Befeuchter_Typ 2, heat
                                                    ' recovery of WRG_Typ 2 with Rueckwaermzahl 60 lands
                                                    ' here and returns 17, which is the base 12 plus 5.
                                                    Case 2
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagennummer = 16
                                                            Case 60
                                                                Anlagennummer = 17
                                                            Case 75
                                                                Anlagennummer = 18
                                                        End Select
                                                End Select
                                            End If

                                        Case 3
                                            If WRG_vorhanden = False Then
                                                Anlagennummer = 19
                                            Else
                                                Select Case WRG_Typ
                                                    Case 1
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagennummer = 20
                                                            Case 60
                                                                Anlagennummer = 21
                                                            Case 75
                                                                Anlagennummer = 22
                                                        End Select
                                                    Case 2
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagennummer = 23
                                                            Case 60
                                                                Anlagennummer = 24
                                                            Case 75
                                                                Anlagennummer = 25
                                                        End Select
                                                End Select
                                            End If


                                    End Select
                                End If
                            ' Same layout as Feuchteanforderung 1 with every code shifted up by
                            ' 21. Befeuchter_Typ 1, 2 and 3 start at 26, 33 and 40, so the case
                            ' traced above returns 38 here.
                            Case 2
                                If Befeuchter_vorhanden = True Then
                                    Select Case Befeuchter_Typ
                                        Case 1
                                            If WRG_vorhanden = False Then
                                                Anlagennummer = 26
                                            Else
                                                Select Case WRG_Typ
                                                    Case 1
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagennummer = 27
                                                            Case 60
                                                                Anlagennummer = 28
                                                            Case 75
                                                                Anlagennummer = 29
                                                        End Select
                                                    Case 2
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagennummer = 30
                                                            Case 60
                                                                Anlagennummer = 31
                                                            Case 75
                                                                Anlagennummer = 32
                                                        End Select
                                                End Select
                                            End If
                                        Case 2
                                            If WRG_vorhanden = False Then
                                                Anlagennummer = 33
                                            Else
                                                Select Case WRG_Typ
                                                    Case 1
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagennummer = 34
                                                            Case 60
                                                                Anlagennummer = 35
                                                            Case 75
                                                                Anlagennummer = 36
                                                        End Select
                                                    Case 2
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagennummer = 37
                                                            Case 60
                                                                Anlagennummer = 38
                                                            Case 75
                                                                Anlagennummer = 39
                                                        End Select
                                                End Select
                                            End If

                                        Case 3
                                            If WRG_vorhanden = False Then
                                                Anlagennummer = 40
                                            Else
                                                Select Case WRG_Typ
                                                    Case 1
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagennummer = 41
                                                            Case 60
                                                                Anlagennummer = 42
                                                            Case 75
                                                                Anlagennummer = 43
                                                        End Select
                                                    Case 2
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagennummer = 44
                                                            Case 60
                                                                Anlagennummer = 45
                                                            Case 75
                                                                Anlagennummer = 46
                                                        End Select
                                                End Select
                                            End If


                                    End Select
                                End If
                        End Select
                    End If

                    ' A heater without a cooler yields a code only when there is no humidifier: 51
                    ' without heat recovery, and 52 to 54 for WRG_Typ 1 at 45, 60 and 75. WRG_Typ
                    ' 2 here, or any humidifier, leaves 0.
                    If Heizregister_vorhanden = True And Kuehlregister_vorhanden = False Then
                        If Befeuchter_vorhanden = False Then
                            If WRG_vorhanden = True Then
                                Select Case WRG_Typ
                                    Case 1
                                        Select Case Rueckwaermzahl
                                            Case 45
                                                Anlagennummer = 52
                                            Case 60
                                                Anlagennummer = 53
                                            Case 75
                                                Anlagennummer = 54
                                        End Select

                                End Select
                            Else
                                Anlagennummer = 51
                            End If
                        End If
                    End If

                    ' With no heater, cooler or humidifier, the heat-recovery flag alone decides
                    ' between 49 and 50; WRG_Typ and Rueckwaermzahl are not consulted.
                    If Heizregister_vorhanden = False And Kuehlregister_vorhanden = False And Befeuchter_vorhanden = False And WRG_vorhanden = False Then
                        Anlagennummer = 49
                    End If

                    If Heizregister_vorhanden = False And Kuehlregister_vorhanden = False And Befeuchter_vorhanden = False And WRG_vorhanden = True Then
                        Anlagennummer = 50
                    End If

            End Select
        Catch ex As Exception

        End Try


    End Function

End Class
