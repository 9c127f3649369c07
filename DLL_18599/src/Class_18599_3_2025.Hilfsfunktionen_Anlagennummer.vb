' Provides element-wise helpers for VarErgebnisse values, which carry twelve monthly fields and a
' Jahr field, and a lookup that turns a set of configuration codes and presence flags into a
' numeric system index. Prozent and Nullnummer write all thirteen fields directly.
' Berechnung_Heizwert writes only the months and then rebuilds Jahr through Jahressumme, which
' adds the twelve months and never reads Jahr. Anlagennummer is independent of the helpers: it
' walks nested Select Case branches and returns 0 whenever a combination is not matched. No state
' is shared between calls, so the functions can be called in any order.
Imports DLL_Structure
Imports DLL_Structure.Class_Structure
Partial Public Class Class_18599_3_2025
#Region "Basisrechnungen"

    ''' <summary>
    ''' Multiplies every month and Jahr by Prozent_Wert exactly as given, so the factor must already
    ''' be a fraction. For example, Januar 200 with Prozent_Wert 0.25 gives 50, while passing 25
    ''' would give 5000.
    ''' </summary>
    Public Function Prozent(Wert_1 As VarErgebnisse, Prozent_Wert As Single) As VarErgebnisse
        Dim Erg As VarErgebnisse
        Erg.Januar = Wert_1.Januar * Prozent_Wert
        Erg.Februar = Wert_1.Februar * Prozent_Wert
        Erg.Maerz = Wert_1.Maerz * Prozent_Wert
        Erg.April = Wert_1.April * Prozent_Wert
        Erg.Mai = Wert_1.Mai * Prozent_Wert
        Erg.Juni = Wert_1.Juni * Prozent_Wert
        Erg.Juli = Wert_1.Juli * Prozent_Wert
        Erg.August = Wert_1.August * Prozent_Wert
        Erg.September = Wert_1.September * Prozent_Wert
        Erg.Oktober = Wert_1.Oktober * Prozent_Wert
        Erg.November = Wert_1.November * Prozent_Wert
        Erg.Dezember = Wert_1.Dezember * Prozent_Wert
        ' Jahr is scaled from the input's own Jahr, not recomputed from the scaled months, so the
        ' result's Jahr matches their sum only if the input's Jahr already matched its months.
        Erg.Jahr = Wert_1.Jahr * Prozent_Wert
        Return Erg

    End Function
    ''' <summary>
    ''' Builds a series with the same value in all thirteen fields. Jahr therefore also equals Wert
    ''' rather than twelve times Wert. Nullnummer(0) gives an all-zero series, and Nullnummer(3)
    ''' gives Jahr 3, not 36.
    ''' </summary>
    Public Function Nullnummer(Wert As Single) As VarErgebnisse
        Dim Erg As VarErgebnisse
        Erg.Januar = Wert
        Erg.Februar = Wert
        Erg.Maerz = Wert
        Erg.April = Wert
        Erg.Mai = Wert
        Erg.Juni = Wert
        Erg.Juli = Wert
        Erg.August = Wert
        Erg.September = Wert
        Erg.Oktober = Wert
        Erg.November = Wert
        Erg.Dezember = Wert
        Erg.Jahr = Wert

        Return Erg

    End Function
    ''' <summary>
    ''' Adds the twelve monthly fields in Single precision and ignores Wert.Jahr, so a stale or
    ''' unset Jahr in the input has no effect on the result.
    ''' </summary>
    Public Function Jahressumme(Wert As VarErgebnisse) As Single
        Return Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember

    End Function
    ''' <summary>
    ''' Divides each month by Faktor. Because the type is Single, Faktor 0 yields Infinity, or NaN
    ''' for a zero month, instead of raising an exception.
    ''' </summary>
    Public Function Berechnung_Heizwert(Wert As VarErgebnisse, Faktor As Single) As VarErgebnisse
        Dim Erg As VarErgebnisse
        Erg.Januar = Wert.Januar / Faktor
        Erg.Februar = Wert.Februar / Faktor
        Erg.Maerz = Wert.Maerz / Faktor
        Erg.April = Wert.April / Faktor
        Erg.Mai = Wert.Mai / Faktor
        Erg.Juni = Wert.Juni / Faktor
        Erg.Juli = Wert.Juli / Faktor
        Erg.August = Wert.August / Faktor
        Erg.September = Wert.September / Faktor
        Erg.Oktober = Wert.Oktober / Faktor
        Erg.November = Wert.November / Faktor
        Erg.Dezember = Wert.Dezember / Faktor
        ' Jahr must be derived only after all twelve months are set, because Jahressumme reads the
        ' new monthly values. For example, months of 10 each with Faktor 2 become 5 each, and Jahr
        ' becomes 60 whatever Wert.Jahr held.
        Erg.Jahr = Jahressumme(Erg)
        Return Erg
    End Function
#End Region
#Region "Ermittlung Anlagennummer"

    ''' <summary>
    ''' Maps the configuration to an index from 1 to 54, or 0 when no branch matches. Select Case on
    ''' Single compares for exact equality, so codes must be whole numbers and Rueckwaermzahl must
    ''' be exactly 45, 60 or 75. A value such as 59.9 falls through and leaves the result at 0.
    ''' </summary>
    Public Function Anlagennummer(RLT_Anlagentyp As Single, Feuchteanforderung As Single, Befeuchter_Typ As Single, WRG_Typ As Single, Rueckwaermzahl As Single, WRG_vorhanden As Boolean, Befeuchter_vorhanden As Boolean, Heizregister_vorhanden As Boolean, Kuehlregister_vorhanden As Boolean) As Single
        ' Any exception raised inside the block is swallowed, and the function returns whatever
        ' value Anlagennummer held at that point.
        Try
            ' Starting at 0 gives every unmatched path a defined result, since many branches
            ' assign nothing.
            Anlagennummer = 0
            Select Case RLT_Anlagentyp
                ' Types 1 and 2 return fixed indices without looking at any other argument.
                Case 1
                    Anlagennummer = 47
                Case 2
                    Anlagennummer = 48
                ' Types 3 and 4 share one tree, driven by three register conditions that cannot
                ' overlap. If heating is absent while cooling is present, none of them matches and
                ' the result stays 0.
                Case 3, 4
                    ' And is evaluated on both operands here, which is harmless because both are
                    ' plain Boolean parameters.
                    If Heizregister_vorhanden = True And Kuehlregister_vorhanden = True Then
                        ' Only Feuchteanforderung 0, 1 and 2 are handled. Any other value leaves
                        ' the result at 0 even when both registers are present.
                        Select Case Feuchteanforderung
                            Case 0
                                ' With requirement 0 a humidifier must be absent.
                                ' Befeuchter_vorhanden True in this case leaves 0.
                                If Befeuchter_vorhanden = False Then
                                    ' The two WRG checks are complementary, so exactly one of them
                                    ' applies.
                                    If WRG_vorhanden = False Then Anlagennummer = 1
                                    If WRG_vorhanden = True Then
                                        ' Only WRG_Typ 1 is mapped for requirement 0. WRG_Typ 2
                                        ' leaves the result at 0, unlike the branches for
                                        ' requirements 1 and 2.
                                        Select Case WRG_Typ
                                            Case 1
                                                ' Rueckwaermzahl 45, 60 and 75 select consecutive
                                                ' indices 2, 3 and 4.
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
                            ' Requirement 1 has a block of seven indices per Befeuchter_Typ, with
                            ' bases 5, 12 and 19, that is 5 + 7 × (Befeuchter_Typ − 1). The base
                            ' alone means no WRG. WRG_Typ 1 adds 1 to 3 for 45, 60 and 75, and
                            ' WRG_Typ 2 adds 4 to 6.
                            Case 1
                                ' Requirements 1 and 2 demand a humidifier, so
                                ' Befeuchter_vorhanden False leaves 0.
                                If Befeuchter_vorhanden = True Then
                                    ' Befeuchter_Typ outside 1 to 3 matches no case and the result
                                    ' stays 0.
                                    Select Case Befeuchter_Typ
                                        Case 1
                                            If WRG_vorhanden = False Then Anlagennummer = 5
                                            If WRG_vorhanden = True Then
                                                Select Case WRG_Typ
                                                    Case 1 'e
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagennummer = 6
                                                            Case 60
                                                                Anlagennummer = 7
                                                            Case 75
                                                                Anlagennummer = 8
                                                        End Select
                                                    ' Example of the block layout: Befeuchter_Typ 1 with
                                                    ' WRG_Typ 2 and Rueckwaermzahl 60 is base 5 + 4 + 1
                                                    ' = 10.
                                                    Case 2 ' f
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
                                        ' The second humidifier type starts its block at 12,
                                        ' exactly seven above the first.
                                        Case 2
                                            If WRG_vorhanden = False Then Anlagennummer = 12
                                            If WRG_vorhanden = True Then
                                                Select Case WRG_Typ
                                                    Case 1 'e
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagennummer = 13
                                                            Case 60
                                                                Anlagennummer = 14
                                                            Case 75
                                                                Anlagennummer = 15
                                                        End Select
                                                    Case 2 ' f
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
                                        ' The third humidifier type's block runs from 19 to 25,
                                        ' ending just below the start of requirement 2's range.
                                        Case 3
                                            If WRG_vorhanden = False Then Anlagennummer = 19
                                            If WRG_vorhanden = True Then
                                                Select Case WRG_Typ
                                                    Case 1 'e
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagennummer = 20
                                                            Case 60
                                                                Anlagennummer = 21
                                                            Case 75
                                                                Anlagennummer = 22
                                                        End Select
                                                    Case 2 ' f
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
                            ' Requirement 2 repeats the same layout with bases 26, 33 and 40. For
                            ' example, Befeuchter_Typ 2, WRG_Typ 2 and Rueckwaermzahl 60 give 33 +
                            ' 4 + 1 = 38.
                            Case 2
                                If Befeuchter_vorhanden = True Then
                                    Select Case Befeuchter_Typ
                                        ' WRG_Typ values other than 1 and 2 match no inner case,
                                        ' so with WRG present the result stays 0.
                                        Case 1
                                            If WRG_vorhanden = False Then Anlagennummer = 26
                                            If WRG_vorhanden = True Then
                                                Select Case WRG_Typ
                                                    Case 1 'e
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagennummer = 27
                                                            Case 60
                                                                Anlagennummer = 28
                                                            Case 75
                                                                Anlagennummer = 29
                                                        End Select
                                                    Case 2 ' f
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
                                            If WRG_vorhanden = False Then Anlagennummer = 33
                                            If WRG_vorhanden = True Then
                                                Select Case WRG_Typ
                                                    Case 1 'e
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagennummer = 34
                                                            Case 60
                                                                Anlagennummer = 35
                                                            Case 75
                                                                Anlagennummer = 36
                                                        End Select
                                                    Case 2 ' f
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
                                        ' The third humidifier type under requirement 2 covers 40
                                        ' to 46, the last indices before the fixed values 47 and
                                        ' 48 used by types 1 and 2.
                                        Case 3
                                            If WRG_vorhanden = False Then Anlagennummer = 40
                                            If WRG_vorhanden = True Then
                                                Select Case WRG_Typ
                                                    Case 1 'e
                                                        Select Case Rueckwaermzahl
                                                            Case 45
                                                                Anlagennummer = 41
                                                            Case 60
                                                                Anlagennummer = 42
                                                            Case 75
                                                                Anlagennummer = 43
                                                        End Select
                                                    Case 2 ' f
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
                    'keine Kühlung
                    If Heizregister_vorhanden = True And Kuehlregister_vorhanden = False Then
                        ' Without cooling, a humidifier must be absent. Feuchteanforderung is not
                        ' read here, so any requirement value reaches this mapping.
                        If Befeuchter_vorhanden = False Then
                            ' Here the branch with WRG present comes first and the Else assigns
                            ' 51, instead of the paired If lines used above.
                            If WRG_vorhanden = True Then
                                ' Only WRG_Typ 1 is mapped, to 52, 53 and 54 for 45, 60 and 75.
                                ' WRG_Typ 2 leaves 0.
                                Select Case WRG_Typ
                                    Case 1 'e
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
                    'Keine Kühlung, Keine Befeuchtung
                    If Heizregister_vorhanden = False And Kuehlregister_vorhanden = False And Befeuchter_vorhanden = False Then
                        ' With no registers and no humidifier, only the WRG flag counts: 49
                        ' without it and 50 with it. WRG_Typ, Rueckwaermzahl and
                        ' Feuchteanforderung are ignored here.
                        If WRG_vorhanden = False Then Anlagennummer = 49
                        If WRG_vorhanden = True Then Anlagennummer = 50
                    End If

            End Select
        Catch ex As Exception
        End Try
    End Function


#End Region

End Class
