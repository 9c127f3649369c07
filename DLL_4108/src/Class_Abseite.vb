Partial Public Class Class_4108_6

    ''' <summary>
    ''' Adds six monthly result records field by field into a new record. A caller with fewer than
    ''' six terms can pass Nullnummer(0) for the unused arguments, because it adds zero to every
    ''' field.
    ''' </summary>
    Public Function Addition(ByVal Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_3 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_4 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_5 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_6 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        ' The function's implicit return variable is filled directly through With, so there is no
        ' separate result variable.
        With Addition
            ' Each month is added on its own, e.g. Januar values 1, 2, 3, 0, 0, 0 give 6.
            .Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar + Wert_5.Januar + Wert_6.Januar
            .Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar + Wert_5.Februar + Wert_6.Februar
            .Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz + Wert_5.Maerz + Wert_6.Maerz
            .April = Wert_1.April + Wert_2.April + Wert_3.April + Wert_4.April + Wert_5.April + Wert_6.April
            .Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai + Wert_5.Mai + Wert_6.Mai
            .Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni + Wert_5.Juni + Wert_6.Juni
            .Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli + Wert_5.Juli + Wert_6.Juli
            .August = Wert_1.August + Wert_2.August + Wert_3.August + Wert_4.August + Wert_5.August + Wert_6.August
            .September = Wert_1.September + Wert_2.September + Wert_3.September + Wert_4.September + Wert_5.September + Wert_6.September
            .Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober + Wert_5.Oktober + Wert_6.Oktober
            .November = Wert_1.November + Wert_2.November + Wert_3.November + Wert_4.November + Wert_5.November + Wert_6.November
            .Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember + Wert_5.Dezember + Wert_6.Dezember
            ' Jahr is summed from the inputs' own Jahr values, not recomputed from the months, so
            ' it only matches the month total if every input already did.
            .Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr + Wert_5.Jahr + Wert_6.Jahr
        End With
    End Function
    ''' <summary>
    ''' Subtracts Wert_2 from Wert_1 in each of the thirteen fields, so the order of the arguments
    ''' matters: swapping them flips every sign.
    ''' </summary>
    Public Function Subtrahieren(ByVal Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse

        With Subtrahieren
            ' e.g. Januar 5 minus Januar 3 gives 2; Jahr is subtracted directly below instead of
            ' being rebuilt from the months.
            .Januar = Wert_1.Januar - Wert_2.Januar
            .Februar = Wert_1.Februar - Wert_2.Februar
            .Maerz = Wert_1.Maerz - Wert_2.Maerz
            .April = Wert_1.April - Wert_2.April
            .Mai = Wert_1.Mai - Wert_2.Mai
            .Juni = Wert_1.Juni - Wert_2.Juni
            .Juli = Wert_1.Juli - Wert_2.Juli
            .August = Wert_1.August - Wert_2.August
            .September = Wert_1.September - Wert_2.September
            .Oktober = Wert_1.Oktober - Wert_2.Oktober
            .November = Wert_1.November - Wert_2.November
            .Dezember = Wert_1.Dezember - Wert_2.Dezember
            .Jahr = Wert_1.Jahr - Wert_2.Jahr
        End With
    End Function

    ''' <summary>
    ''' Divides Wert_1 by Wert_2 separately in each of the thirteen fields, with each divisor
    ''' checked against zero on its own.
    ''' </summary>
    Public Function Dividieren(ByVal Wert_1 As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Wert_2 As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        With Dividieren


            ' A zero divisor yields 0 for that month instead of infinity or NaN, so callers cannot
            ' tell a zero quotient from a missing divisor.
            If Wert_2.Januar <> 0 Then
                ' e.g. Januar 6 over Januar 4 gives 1.5, while a nonzero numerator over 0 falls to
                ' the Else branch and gives 0.
                .Januar = Wert_1.Januar / Wert_2.Januar
            Else
                .Januar = 0
            End If

            ' Each later month repeats the same guard and checks only that month's divisor, so one
            ' zero month does not affect the others.
            If Wert_2.Februar <> 0 Then
                .Februar = Wert_1.Februar / Wert_2.Februar
            Else
                .Februar = 0
            End If

            If Wert_2.Maerz <> 0 Then
                .Maerz = Wert_1.Maerz / Wert_2.Maerz
            Else
                .Maerz = 0
            End If

            If Wert_2.April <> 0 Then
                .April = Wert_1.April / Wert_2.April
            Else
                .April = 0
            End If

            If Wert_2.Mai <> 0 Then
                .Mai = Wert_1.Mai / Wert_2.Mai
            Else
                .Mai = 0
            End If

            If Wert_2.Juni <> 0 Then
                .Juni = Wert_1.Juni / Wert_2.Juni
            Else
                .Juni = 0
            End If

            If Wert_2.Juli <> 0 Then
                .Juli = Wert_1.Juli / Wert_2.Juli
            Else
                .Juli = 0
            End If

            If Wert_2.August <> 0 Then
                .August = Wert_1.August / Wert_2.August
            Else
                .August = 0
            End If

            If Wert_2.September <> 0 Then
                .September = Wert_1.September / Wert_2.September
            Else
                .September = 0
            End If

            If Wert_2.Oktober <> 0 Then
                .Oktober = Wert_1.Oktober / Wert_2.Oktober
            Else
                .Oktober = 0
            End If

            If Wert_2.November <> 0 Then
                .November = Wert_1.November / Wert_2.November
            Else
                .November = 0
            End If

            If Wert_2.Dezember <> 0 Then
                .Dezember = Wert_1.Dezember / Wert_2.Dezember
            Else
                .Dezember = 0
            End If

            ' Jahr is divided on its own, so it is generally not the sum of the monthly quotients.
            If Wert_2.Jahr <> 0 Then
                ' e.g. Jahr 120 over Jahr 40 gives 3, whatever the monthly quotients add up to.
                .Jahr = Wert_1.Jahr / Wert_2.Jahr
            Else
                .Jahr = 0
            End If

        End With
    End Function

    ''' <summary>
    ''' Builds a record with the same value in all twelve months. Nullnummer(0) gives an all-zero
    ''' record, which leaves any record unchanged in Addition and Subtrahieren.
    ''' </summary>
    Public Function Nullnummer(ByVal Wert As Single) As DLL_Structure.Class_Structure.VarErgebnisse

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

            ' Jahr is the sum of twelve equal months, e.g. Wert 2 gives Jahr 24.
            .Jahr = .Januar + .Februar + .Maerz + .April + .Mai + .Juni + .Juli + .August + .September + .Oktober + .November + .Dezember
        End With
    End Function

    ''' <summary>
    ''' Flips the sign of every month. Negating twice returns the original months, and a Jahr equal
    ''' to their sum.
    ''' </summary>
    Public Function Negieren(ByVal Wert As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        With Negieren
            ' e.g. Januar 4.5 becomes -4.5, and a zero month stays zero.
            .Januar = Wert.Januar * -1
            .Februar = Wert.Februar * -1
            .Maerz = Wert.Maerz * -1
            .April = Wert.April * -1
            .Mai = Wert.Mai * -1
            .Juni = Wert.Juni * -1
            .Juli = Wert.Juli * -1
            .August = Wert.August * -1
            .September = Wert.September * -1
            .Oktober = Wert.Oktober * -1
            .November = Wert.November * -1
            .Dezember = Wert.Dezember * -1

            ' Jahr is rebuilt from the negated months rather than taken from Wert.Jahr, so it
            ' equals -Wert.Jahr only when the input's Jahr matched its month sum.
            .Jahr = .Januar + .Februar + .Maerz + .April + .Mai + .Juni + .Juli + .August + .September + .Oktober + .November + .Dezember
        End With
    End Function

End Class

''' <summary>
''' Calculates losses, reference values and two requirement checks for the single component in
''' DLL_Bauteil. A caller sets DLL_Bauteil and DLL_UWB, calls Berechnung, then reads the results
''' from the fields of DLL_Bauteil.
''' </summary>
Public Class Class_Abseite
#Region "Public Variables"

    Public Konstante As DLL_Structure.Class_Structure.VarKonstante

    ''' <summary>
    ''' Berechnung takes its inputs from this record and writes all its results back into it. The
    ''' inputs are area, deduction area, U value, layer data and the selection codes.
    ''' </summary>
    Public DLL_Bauteil As DLL_Structure.Class_Structure.VarBT
    ''' <summary>
    ''' Surcharge per square metre of net area added to FXUA in FXUA_UWB and FXUA_UWB_EnEV. A value
    ''' of 0 makes both equal to FXUA.
    ''' </summary>
    Public DLL_UWB As Single

#End Region

    ''' <summary>
    ''' Clear has an empty body, so calling it leaves DLL_Bauteil and DLL_UWB unchanged.
    ''' </summary>
    Public Sub Clear()

    End Sub
    ''' <summary>
    ''' Results are stored as fields and recomputed only here, so this must run again after any
    ''' input on DLL_Bauteil or DLL_UWB changes.
    ''' </summary>
    Public Sub Berechnung()
        '---------------------------------------------------------------------------------------------

        With DLL_Bauteil
            ' Results are reset first so an inactive or unnamed component ends with zero losses
            ' and empty labels.
            .UA = 0
            ' The reset leaves out UWert, the reference values and the Bauteilverfahren and
            ' Mindestwaermeschutz texts. An inactive component therefore keeps whatever those held
            ' before the call.
            .FXUA = 0
            .FX = 0
            .FXUA_UWB = 0
            .Himmelsrichtung_Kurz = ""
            .Himmelsrichtung_Lang = ""
            .Opak_Lang = ""
            .Nutzungsart_Lang = ""
            .Bezeichnungszusatz = ""
            .RSI = 0
            .RSE = 0
            .FXUA_UWB_EnEV = 0
            .FXUA_UWB_Referenz_EnEV = 0

            ' Only active components with a non-empty Bezeichnung are calculated; everything below
            ' is skipped otherwise.
            If .Aktiv = True And .Bezeichnung <> "" Then
                'Zuweißung der Raumklassendaten an das Bauteil

                Select Case .Nutzungsart
                    Case 0
                        ' Only Nutzungsart 0 gets a long label; other values keep the empty label
                        ' from the reset.
                        .Nutzungsart_Lang = My.Settings.Beschriftung_Abseite_Nutzung_1
                End Select
                '-------------------------------------------------------------------------------------------
                If .Bauteilaufbauten = 0 Then
                    ' Fixed surface resistances used when no layer structure is given. They are
                    ' later subtracted when RWert_Ist is computed.
                    .RSI = 0.13
                    .RSE = 0.08
                Else
                    ' With layers, both surface resistances come from the layer data instead.
                    .RSI = .RSI_Bauteilaufbauten
                    .RSE = .RSE_Bauteilaufbauten
                End If

                ' Without component layers the UWert already on the component is kept.
                If .Bauteilaufbauten = 0 Then
                Else
                    ' The layer-derived U value overwrites UWert, and every later step uses it,
                    ' including both checks and the displayed Ist values.
                    .UWert = .UWert_Bauteilaufbauten
                End If

                ' Only Nutzungsart 0 sets FX; any other value leaves FX at its reset value 0, so
                ' FXUA and both reference FXUA values become 0.
                Select Case .Nutzungsart
                    ' e.g. with FX 0.8 a UA of 2.4 becomes FXUA 1.92.
                    Case 0 : .FX = 0.8
                End Select
                ' e.g. Zone1 3 gives "3 / A".
                .Zone_Bauteillage_Lang = CStr(.Zone1) + " / A"
                ' These four XML fields are fixed for this component and do not depend on any
                ' input.
                .Himmelsrichtung_XML = "HOR"
                .Medium_XML = "Aussenluft"
                .Lichtkuppel_XML = "false"
                .Vorhangfassade_XML = "false"
                ' Losses use the net area. E.g. Flaeche 10, Abzugsflaeche 2, UWert 0.3 gives UA
                ' 2.4, FXUA 1.92, and with DLL_UWB 0.05 FXUA_UWB 2.32.
                .UA = (.Flaeche - .Abzugsflaeche) * .UWert
                .FXUA = .UA * .FX
                ' The net area is recomputed in each expression. If Abzugsflaeche exceeds Flaeche,
                ' the net area and every loss derived from it become negative.
                .FXUA_UWB = .FXUA + (.Flaeche - .Abzugsflaeche) * DLL_UWB
                ' Same value as FXUA_UWB, written as a single expression.
                .FXUA_UWB_EnEV = (.Flaeche - .Abzugsflaeche) * .UWert * .FX + (.Flaeche - .Abzugsflaeche) * DLL_UWB
                ' The reference U value is fixed and ignores the component's own UWert.
                .UWert_Referenz = 0.2 '--> Enev 2004/2007
                ' With a net area of 8, the reference gives UA_Referenz 1.6, FXUA_Referenz 1.28
                ' and FXUA_UWB_Referenz 1.68 at FX 0.8.
                .UA_Referenz = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz
                .FXUA_Referenz = .UA_Referenz * .FX
                ' The reference surcharge is fixed at 0.05 per net square metre and does not use
                ' DLL_UWB.
                .FXUA_UWB_Referenz = .FXUA_Referenz + (.Flaeche - .Abzugsflaeche) * 0.05 '--> EnEV 2004/2007
                ' Same value as FXUA_UWB_Referenz, written as a single expression.
                .FXUA_UWB_Referenz_EnEV = (.Flaeche - .Abzugsflaeche) * .UWert_Referenz * .FX + (.Flaeche - .Abzugsflaeche) * 0.05
                ' Bauteilverfahren values other than 0, 41 and 42 leave the three Bauteilverfahren
                ' fields unchanged.
                Select Case .Bauteilverfahren
                    Case 0
                        ' FormatNumber rounds to two decimals, e.g. 0.236 becomes 0.24, and the
                        ' decimal separator follows the current culture.
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = "-"
                        .Bauteilverfahren_Bewertung = "-"
                    Case 41, 42
                        ' Codes 41 and 42 share one fixed limit.
                        Dim UWert_Soll As Single

                        UWert_Soll = 0.24
                        .Bauteilverfahren_UWert_Ist = FormatNumber(.UWert, 2).ToString
                        .Bauteilverfahren_UWert_Soll = FormatNumber(UWert_Soll, 2).ToString
                        ' A UWert exactly at the 0.24 limit passes.
                        If .UWert <= UWert_Soll Then
                            .Bauteilverfahren_Bewertung = "erfüllt"
                        Else
                            ' The comparison uses the unrounded UWert. So 0.244 fails even though
                            ' its displayed Ist value reads 0.24.
                            .Bauteilverfahren_Bewertung = "nicht erfüllt"
                        End If
                End Select
                '---------------------------------------------------------------------------------------------
                '-->Mindestwärmeschutz
                '---------------------------------------------------------------------------------------------
                If .UWert > 0 Then
                    ' Reached only with a positive UWert, so 1 / .UWert below cannot divide by
                    ' zero.
                    Dim RWert_Ist As Single
                    Dim RWert_Soll As Single

                    ' Thermal resistance without surface resistances, e.g. UWert 0.3 gives 3.333 -
                    ' 0.13 - 0.08 = 3.12.
                    RWert_Ist = 1 / .UWert - .RSI - .RSE
                    '---------------------------------------------------------------------------------------------
                    Select Case .Nutzungsart
                        ' Only Nutzungsart 0 has a minimum R requirement. Other codes leave the
                        ' three Mindestwaermeschutz fields as they were before the call, because
                        ' the reset does not clear them.
                        Case 0
                            RWert_Soll = 0.9
                            .Mindestwaermeschutz_RWert_Ist = FormatNumber(RWert_Ist, 2).ToString
                            .Mindestwaermeschutz_RWert_Soll = FormatNumber(RWert_Soll, 2).ToString
                            ' An R value exactly at 0.9 passes.
                            If RWert_Ist >= RWert_Soll Then
                                .Mindestwaermeschutz_Bewertung = "erfüllt"
                            Else
                                ' e.g. UWert 1.2 gives 0.833 - 0.13 - 0.08 = 0.62, which is below
                                ' 0.9 and so fails.
                                .Mindestwaermeschutz_Bewertung = "nicht erfüllt"
                            End If
                    End Select
                Else
                    ' A zero or negative UWert gives no resistance to compare, so all three fields
                    ' show dashes.
                    .Mindestwaermeschutz_RWert_Ist = "-"
                    .Mindestwaermeschutz_RWert_Soll = "-"
                    .Mindestwaermeschutz_Bewertung = "-"
                End If
                '---------------------------------------------------------------------------------------------
            End If
        End With

    End Sub

End Class
