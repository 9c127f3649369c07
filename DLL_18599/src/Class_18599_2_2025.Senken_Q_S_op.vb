Option Strict Off
Imports System.Math

Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2025

    ''' <summary>
    ''' Returns the monthly sinks of one zone from long-wave radiation to the sky, plus their annual
    ''' sum in Jahr. The sum covers opaque components and window-type elements with Nutzungsart 5.
    ''' The component arrays and their counters come from class state, not from the arguments.
    ''' DLL_Referenzgebaeude selects actual or reference values. Bilanzanteil scales every term
    ''' linearly, so 0.5 halves each month and the year.
    ''' </summary>
    Public Function Berechnung_Sink_Q_S_op(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As DLL_Structure.Class_Structure.VarErgebnisse

        ' Single accumulator for whichever branch runs. Opaque and window-type terms are added
        ' into the same month fields, so once the loops finish the two groups can no longer be
        ' told apart in the result.
        Dim Bauteil_Sink_Q_S_opak As DLL_Structure.Class_Structure.VarErgebnisse

        ' i is a Single used as an array index. Under Option Strict Off, each DLL_Bauteil(i) and
        ' DLL_Bauteil_Fenster(i) converts it implicitly, and the loops step it through whole
        ' numbers 0, 1, 2, so each element is reached in turn. All four loops reuse it, and each
        ' For restarts it at 0.
        Dim i As Single
        ' Every threshold uses 5 * 0.9 * 10 = 45, so the threshold is Formfaktor * 45. Changing
        ' this value moves the threshold and the size of every sink term together.
        Dim Emissionsgrad As Single = 0.9

        ' Every month field is accumulated with +=, so whatever Nullnummer(0) returns is the base
        ' each month starts from. Jahr is overwritten at the end.
        Bauteil_Sink_Q_S_opak = Nullnummer(0)

        ' The False branch uses Strahlungsintensitaet, UWert and UWert_Gesamt. Any other state
        ' goes to the reference branch, which reads the _Referenz fields.
        If DLL_Referenzgebaeude = False Then
            'Bauteil opak
            For i = 0 To Anzahl_Bauteil
                ' The loop runs from 0 up to and including Anzahl_Bauteil, so DLL_Bauteil needs at
                ' least Anzahl_Bauteil + 1 entries. Only components with Zone_Bauteillage = 1 and
                ' Opak = 1 count. And evaluates both sides here.
                If DLL_Bauteil(i).Zone_Bauteillage = 1 And DLL_Bauteil(i).Opak = 1 Then

                    ' Each month is gated on its own. A term is added only while
                    ' Strahlungsabsorptionsgrad * Strahlungsintensitaet stays below Formfaktor *
                    ' 45. At or above that, the component adds nothing for the month, so the
                    ' difference that is added is always positive. The gate and the summand repeat
                    ' the same threshold expression, so they must be changed together or a month
                    ' can take a negative difference.
                    If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Januar < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                        ' Opaque parts use the net area Flaeche - Abzugsflaeche. Example: RSE
                        ' 0.04, UWert 0.3, Flaeche 100, Abzugsflaeche 10, Formfaktor 0.5,
                        ' Strahlungsabsorptionsgrad 0.5, Strahlungsintensitaet 20, 31 days,
                        ' Bilanzanteil 1. The threshold is 22.5 and the absorbed value is 10,
                        ' leaving a difference of 12.5. Then 0.04 * 0.3 * 90 * 12.5 = 13.5, 13.5 *
                        ' 0.024 = 0.324, and times 31 this gives 10.044 for the month.
                        Bauteil_Sink_Q_S_opak.Januar += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Januar)) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                    End If

                    ' February repeats the January gate with Strahlungsintensitaet.Februar, so a
                    ' component can add in January and not in February. Example: Formfaktor 0.5,
                    ' Strahlungsabsorptionsgrad 0.5, intensity 20 in January and 50 in February
                    ' give absorbed values of 10 and 25 against 22.5, so only January adds.
                    If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Februar < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                        ' The gate tests radiation only, not area. If Abzugsflaeche exceeds
                        ' Flaeche, say 12 against 10, the net area is -2 and this month's term
                        ' turns negative even though the gate passed.
                        Bauteil_Sink_Q_S_opak.Februar += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Februar)) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                    End If

                    ' With Formfaktor 0 the threshold is 0. If Strahlungsabsorptionsgrad and
                    ' intensity are both zero or above, the strict comparison cannot pass and
                    ' March adds nothing.
                    If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Maerz < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                        ' RSE, UWert and Bilanzanteil are plain factors, so a zero in any of them
                        ' gives a zero March term even when the gate passes. Bilanzanteil 0 does
                        ' the same for every month and both loops.
                        Bauteil_Sink_Q_S_opak.Maerz += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Maerz)) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                    End If

                    ' With Strahlungsabsorptionsgrad 0 the absorbed product is 0, so the April
                    ' gate passes whenever Formfaktor is above 0, and the full threshold becomes
                    ' the difference.
                    If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.April < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                        ' Worked case for that full difference: Formfaktor 1 gives 45. With RSE
                        ' 0.04, UWert 0.5 and net area 20, the bracket is 0.04 * 0.5 * 20 * 45 =
                        ' 18. Times 0.024 that is 0.432, and if Konstante.Anzahl_Tage.April is 30,
                        ' April gets 12.96.
                        Bauteil_Sink_Q_S_opak.April += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.April)) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                    End If

                    ' A negative intensity makes the absorbed product negative, so the May gate
                    ' passes and the difference grows beyond Formfaktor * 45. Nothing here sets a
                    ' lower limit on Strahlungsintensitaet.
                    If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Mai < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                        ' Each qualifying component adds its own term, so two components with
                        ' identical data double May. Nothing here merges duplicate entries of
                        ' DLL_Bauteil.
                        Bauteil_Sink_Q_S_opak.Mai += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Mai)) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                    End If

                    ' Only the product Strahlungsabsorptionsgrad * intensity enters the June gate.
                    ' Halving one while doubling the other leaves both the decision and the
                    ' difference unchanged.
                    If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Juni < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                        ' The term grows linearly with the gap below the threshold. With the
                        ' January example values but a June intensity of 30, absorbed is 15 and
                        ' the gap 7.5. The bracket is then 0.04 * 0.3 * 90 * 7.5 = 8.1 before the
                        ' 0.024, day count and Bilanzanteil factors.
                        Bauteil_Sink_Q_S_opak.Juni += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Juni)) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                    End If

                    ' The July gate is evaluated per component, with Formfaktor read from each
                    ' one. Components therefore do not share a threshold, and the July sum is
                    ' built only from components below their own.
                    If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Juli < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                        ' The day count enters only as a multiplier. A month with 31 days gets
                        ' 31/30 of the term of an otherwise identical 30-day month.
                        Bauteil_Sink_Q_S_opak.Juli += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Juli)) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                    End If

                    ' Formfaktor scales the threshold directly. Formfaktor 1 admits absorbed
                    ' values just below 45, while Formfaktor 0.2 admits only values below 9.
                    If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.August < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                        ' Example: Formfaktor 0.2, Strahlungsabsorptionsgrad 0.5 and intensity 10
                        ' give absorbed 5 against 9, a difference of 4. With the January example's
                        ' RSE, UWert and net area, the bracket is 0.04 * 0.3 * 90 * 4 = 4.32.
                        Bauteil_Sink_Q_S_opak.August += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.August)) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                    End If

                    ' Components with Zone_Bauteillage = 1 but Opak other than 1 never reach this
                    ' gate, because the outer If skips them for all twelve months at once.
                    If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.September < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                        ' RSE, UWert and net area are re-read for every month, but only the gap
                        ' and the day count change from month to month. For a fixed component,
                        ' each month's term is therefore proportional to gap times days.
                        Bauteil_Sink_Q_S_opak.September += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.September)) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                    End If

                    ' Both operands are read from DLL_Bauteil(i), so these values must be set
                    ' before the call. The method changes none of them.
                    If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Oktober < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                        ' The October term adds onto whatever Nullnummer(0) placed in the field
                        ' plus the terms of earlier components. The field is never reset inside
                        ' the loop.
                        Bauteil_Sink_Q_S_opak.Oktober += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Oktober)) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                    End If

                    ' With Strahlungsabsorptionsgrad 1, the raw intensity is compared with
                    ' Formfaktor * 45. Intensity 40 passes with Formfaktor 1 but fails with
                    ' Formfaktor 0.8, whose threshold is 36.
                    If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.November < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                        ' With intensity 40, Formfaktor 1 and Strahlungsabsorptionsgrad 1, the gap
                        ' is 5. Using the January example's RSE, UWert and net area, the bracket
                        ' is 0.04 * 0.3 * 90 * 5 = 5.4, and 5.4 * 0.024 = 0.1296 per day.
                        Bauteil_Sink_Q_S_opak.November += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.November)) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                    End If

                    ' This December gate closes the block for one component. The loop then moves
                    ' to the next i, so each opaque component goes through all twelve months
                    ' before the next one starts.
                    If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Dezember < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                        ' The twelve month blocks differ only in the month field of
                        ' Strahlungsintensitaet and Konstante.Anzahl_Tage. Within a block, the
                        ' gate, the difference and the day count must all read the same month.
                        Bauteil_Sink_Q_S_opak.Dezember += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet.Dezember)) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                    End If

                End If
            Next

            ' This bound is inclusive as well, so DLL_Bauteil_Fenster needs Anzahl_Bauteil_Fenster
            ' + 1 entries. These elements are picked on Zone_Bauteillage alone, and no Opak flag
            ' is tested.
            For i = 0 To Anzahl_Bauteil_Fenster
                ' Elements whose Zone_Bauteillage is not 1 are skipped for every month, whatever
                ' their Nutzungsart. This is the same zone test as in the opaque loop.
                If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                    ' Only Nutzungsart 5 adds to the sink. Values 0 to 4, and any value outside 0
                    ' to 5 that matches no Case, leave the sums unchanged.
                    Select Case DLL_Bauteil_Fenster(i).Nutzungsart
                        ' Nutzungsart 5 is the only value that adds anything, and it adds twelve
                        ' month terms, each under its own month's gate.
                        Case 5
                            ' Same gate as for opaque parts: no term is added once absorbed
                            ' radiation reaches Formfaktor * 45.
                            If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Januar < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                ' Unlike opaque parts, window-type elements use the full Flaeche
                                ' with nothing subtracted, and UWert_Gesamt in place of UWert.
                                ' Take UWert_Gesamt 1.0, Flaeche 2 and the other values from the
                                ' opaque example. The month then gets 0.04 * 1.0 * 2 * 12.5 *
                                ' 0.024 * 31 = 0.744.
                                Bauteil_Sink_Q_S_opak.Januar += (DLL_Bauteil_Fenster(i).RSE * (DLL_Bauteil_Fenster(i).UWert_Gesamt) * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Januar)) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                            End If

                            ' Abzugsflaeche is not read anywhere in this Case, so an element
                            ' carrying a nonzero Abzugsflaeche still counts with its full area.
                            If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Februar < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                ' Example of the area difference: Flaeche 2 with Abzugsflaeche 0.5
                                ' would give 1.5 in the opaque formula, but this term uses 2. It
                                ' is therefore 4/3 of the opaque value when all other inputs are
                                ' the same.
                                Bauteil_Sink_Q_S_opak.Februar += (DLL_Bauteil_Fenster(i).RSE * (DLL_Bauteil_Fenster(i).UWert_Gesamt) * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Februar)) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                            End If

                            ' The window-type gate uses the same Strahlungsabsorptionsgrad,
                            ' Formfaktor and factor 45 as the opaque parts. Only the factors in
                            ' the term differ.
                            If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Maerz < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                ' UWert_Gesamt is a plain factor, so changing it scales every
                                ' month proportionally. Raising it from 1.0 to 1.2 raises each
                                ' term by 20 percent.
                                Bauteil_Sink_Q_S_opak.Maerz += (DLL_Bauteil_Fenster(i).RSE * (DLL_Bauteil_Fenster(i).UWert_Gesamt) * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Maerz)) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                            End If

                            ' An element with Flaeche 0 passes the April gate like any other but
                            ' adds 0, since area is a plain factor.
                            If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.April < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                ' Window-type April example: RSE 0.04, UWert_Gesamt 1.3, Flaeche 3
                                ' and gap 20 give 0.04 * 1.3 * 3 * 20 = 3.12. Times 0.024 that is
                                ' 0.07488, and if Konstante.Anzahl_Tage.April is 30, April gets
                                ' about 2.246.
                                Bauteil_Sink_Q_S_opak.April += (DLL_Bauteil_Fenster(i).RSE * (DLL_Bauteil_Fenster(i).UWert_Gesamt) * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.April)) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                            End If

                            ' The gate is per element and per month. An element with high May
                            ' radiation can drop out for May while still counting in April and
                            ' June.
                            If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Mai < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                ' Window-type terms go into the same May field as the opaque
                                ' terms, so May holds their combined sum. With the values of the
                                ' two January examples, 10.044 and 0.744 give 10.788.
                                Bauteil_Sink_Q_S_opak.Mai += (DLL_Bauteil_Fenster(i).RSE * (DLL_Bauteil_Fenster(i).UWert_Gesamt) * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Mai)) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                            End If

                            ' A Nutzungsart 5 element with Zone_Bauteillage 1 is tested twelve
                            ' times, once per month, and no state is carried between months.
                            If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Juni < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                ' Each window-type term carries the same 0.024 and Bilanzanteil
                                ' factors as the opaque terms. Bilanzanteil therefore scales both
                                ' groups alike, and their ratio within the month stays unchanged.
                                Bauteil_Sink_Q_S_opak.Juni += (DLL_Bauteil_Fenster(i).RSE * (DLL_Bauteil_Fenster(i).UWert_Gesamt) * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Juni)) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                            End If

                            ' A negative July intensity passes this gate too and makes the gap
                            ' larger than Formfaktor * 45, just as for opaque parts.
                            If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Juli < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                ' Two window-type entries with identical data each add their term,
                                ' so July counts them twice.
                                Bauteil_Sink_Q_S_opak.Juli += (DLL_Bauteil_Fenster(i).RSE * (DLL_Bauteil_Fenster(i).UWert_Gesamt) * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Juli)) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                            End If

                            ' Two elements with equal absorbed values can differ in whether they
                            ' pass when their Formfaktor differs. Absorbed 20 passes with
                            ' Formfaktor 0.5 (threshold 22.5) and fails with 0.4 (threshold 18).
                            If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.August < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                ' Using the passing case above, the gap is 2.5. With RSE 0.04,
                                ' UWert_Gesamt 1.0 and Flaeche 2 the bracket is 0.04 * 1.0 * 2 *
                                ' 2.5 = 0.2, and 0.2 * 0.024 = 0.0048 per day.
                                Bauteil_Sink_Q_S_opak.August += (DLL_Bauteil_Fenster(i).RSE * (DLL_Bauteil_Fenster(i).UWert_Gesamt) * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.August)) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                            End If

                            ' The Select is evaluated once per element, before any month. All
                            ' twelve gates of this element therefore sit inside Case 5.
                            If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.September < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                ' RSE and UWert_Gesamt multiply area times gap, so doubling either
                                ' one doubles the September term.
                                Bauteil_Sink_Q_S_opak.September += (DLL_Bauteil_Fenster(i).RSE * (DLL_Bauteil_Fenster(i).UWert_Gesamt) * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.September)) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                            End If

                            ' The gate reads the element's own Strahlungsintensitaet. Each
                            ' window-type entry carries its own monthly radiation, separate from
                            ' the opaque array.
                            If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Oktober < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                ' This term adds onto a total that already includes every opaque
                                ' component's October term, because the opaque loop completes
                                ' before this loop begins.
                                Bauteil_Sink_Q_S_opak.Oktober += (DLL_Bauteil_Fenster(i).RSE * (DLL_Bauteil_Fenster(i).UWert_Gesamt) * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Oktober)) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                            End If

                            ' With Formfaktor 1 and Strahlungsabsorptionsgrad 0.6, intensities
                            ' just below 75 still pass, since 0.6 * 75 = 45 reaches the threshold.
                            If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.November < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                ' An intensity of 70 gives absorbed 42 and a gap of 3. With RSE
                                ' 0.04, UWert_Gesamt 1.0 and Flaeche 2, the bracket is 0.24 before
                                ' the 0.024, day count and Bilanzanteil factors.
                                Bauteil_Sink_Q_S_opak.November += (DLL_Bauteil_Fenster(i).RSE * (DLL_Bauteil_Fenster(i).UWert_Gesamt) * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.November)) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                            End If

                            ' This December gate is the last step for the element. The loop then
                            ' moves to the next window-type entry.
                            If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Dezember < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                ' After the last element this December field is final. Jahr is
                                ' formed only after the branch ends, from these twelve fields.
                                Bauteil_Sink_Q_S_opak.Dezember += (DLL_Bauteil_Fenster(i).RSE * (DLL_Bauteil_Fenster(i).UWert_Gesamt) * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet.Dezember)) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                            End If

                        Case 0 To 4
                            Bauteil_Sink_Q_S_opak.Januar += 0
                            Bauteil_Sink_Q_S_opak.Februar += 0
                            Bauteil_Sink_Q_S_opak.Maerz += 0
                            Bauteil_Sink_Q_S_opak.April += 0
                            Bauteil_Sink_Q_S_opak.Mai += 0
                            Bauteil_Sink_Q_S_opak.Juni += 0
                            Bauteil_Sink_Q_S_opak.Juli += 0
                            Bauteil_Sink_Q_S_opak.August += 0
                            Bauteil_Sink_Q_S_opak.September += 0
                            Bauteil_Sink_Q_S_opak.Oktober += 0
                            Bauteil_Sink_Q_S_opak.November += 0
                            Bauteil_Sink_Q_S_opak.Dezember += 0
                            ' Jahr at this point is not yet part of the result. It is replaced by
                            ' the twelve-month sum after the loops, so only the month fields carry
                            ' forward from here.
                            Bauteil_Sink_Q_S_opak.Jahr += 0
                    End Select
                End If
            Next

        Else
            ' If DLL_Referenzgebaeude is not True, neither loop runs and the result keeps only the
            ' start values from Nullnummer(0), with Jahr summed from them.
            If DLL_Referenzgebaeude = True Then
                '##################################################
                'Sink_Q_S_op reference building
                'Bauteil opak
                For i = 0 To Anzahl_Bauteil
                    ' Same filter and inclusive bound as the loop for the actual building. Only
                    ' the radiation and the U-value are swapped for their _Referenz fields.
                    ' Strahlungsabsorptionsgrad, Formfaktor, RSE, Flaeche and Abzugsflaeche are
                    ' shared with the actual building.
                    If DLL_Bauteil(i).Zone_Bauteillage = 1 And DLL_Bauteil(i).Opak = 1 Then

                        ' The gate reads Strahlungsintensitaet_Referenz. Gate and summand must use
                        ' the same month and the same _Referenz field, or the added difference can
                        ' turn negative.
                        If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Januar < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                            ' With UWert_Referenz and Strahlungsintensitaet_Referenz equal to the
                            ' actual values, this term matches the actual-building term exactly.
                            Bauteil_Sink_Q_S_opak.Januar += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Januar)) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                        End If

                        ' The reference gate takes the month from Strahlungsintensitaet_Referenz.
                        ' For the same month, a component can pass in the reference run and not in
                        ' the actual run, or the reverse.
                        If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Februar < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                            ' Reference example: RSE 0.04, UWert_Referenz 0.24, net area 90 and
                            ' gap 12.5 give 0.04 * 0.24 * 90 * 12.5 = 10.8. Times 0.024 that is
                            ' 0.2592, and if Konstante.Anzahl_Tage.Februar is 28, February gets
                            ' 7.2576.
                            Bauteil_Sink_Q_S_opak.Februar += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Februar)) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                        End If

                        ' Only one branch runs per call, so the reference result never contains
                        ' actual-building terms. Getting both results takes two calls, with
                        ' DLL_Referenzgebaeude switched between them.
                        If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Maerz < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                            ' UWert_Referenz scales the term linearly. A value of 0.24 against an
                            ' actual UWert of 0.3 gives 80 percent of the actual term when the
                            ' radiation values agree.
                            Bauteil_Sink_Q_S_opak.Maerz += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Maerz)) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                        End If

                        ' If Strahlungsintensitaet_Referenz holds 0 for April, the absorbed
                        ' product is 0 and the gate passes whenever Formfaktor is above 0.
                        If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.April < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                            ' With Formfaktor 0.5 the full gap is 22.5. RSE 0.04, UWert_Referenz
                            ' 0.24 and net area 90 give 0.04 * 0.24 * 90 * 22.5 = 19.44, which
                            ' times 0.024 is 0.46656 per day.
                            Bauteil_Sink_Q_S_opak.April += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.April)) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                        End If

                        ' A negative May value in Strahlungsintensitaet_Referenz also passes this
                        ' gate and widens the gap beyond the threshold.
                        If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Mai < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                            ' Each reference May term accumulates into the same field, starting
                            ' from Nullnummer(0) plus the terms of earlier components.
                            Bauteil_Sink_Q_S_opak.Mai += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Mai)) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                        End If

                        ' Formfaktor 0 gives a threshold of 0. With non-negative absorbed values
                        ' the strict test fails, so the component adds nothing in June.
                        If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Juni < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                            ' A zero UWert_Referenz makes every reference month term 0 for that
                            ' component, while its actual-branch terms can still be nonzero.
                            Bauteil_Sink_Q_S_opak.Juni += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Juni)) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                        End If

                        ' Each component is tested for all twelve months before the loop moves to
                        ' the next i.
                        If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Juli < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                            ' If Abzugsflaeche exceeds Flaeche, the reference term turns negative
                            ' too, since the net area is shared with the actual branch.
                            Bauteil_Sink_Q_S_opak.Juli += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Juli)) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                        End If

                        ' Two components with equal data in DLL_Bauteil both add here, doubling
                        ' the month, just as in the actual branch.
                        If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.August < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                            ' With Bilanzanteil 0.25, an August reference term of 8 becomes 2. The
                            ' factor applies equally to every component and month.
                            Bauteil_Sink_Q_S_opak.August += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.August)) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                        End If

                        ' Absorbed 20 passes with Formfaktor 0.5 (threshold 22.5) and fails with
                        ' Formfaktor 0.4 (threshold 18).
                        If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.September < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                            ' The gap in that passing case is 2.5. With RSE 0.04, UWert_Referenz
                            ' 0.24 and net area 90, the bracket is 2.16 before the 0.024, day
                            ' count and Bilanzanteil factors.
                            Bauteil_Sink_Q_S_opak.September += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.September)) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                        End If

                        ' The gate reads only fields of DLL_Bauteil(i), and the method writes none
                        ' of them.
                        If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Oktober < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                            ' Konstante.Anzahl_Tage.Oktober is read in both branches, so the day
                            ' count adds nothing to the differences between actual and reference
                            ' results.
                            Bauteil_Sink_Q_S_opak.Oktober += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Oktober)) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                        End If

                        ' With Strahlungsabsorptionsgrad 1, the raw reference intensity is
                        ' compared with Formfaktor * 45. Intensity 40 passes with Formfaktor 1 and
                        ' fails with 0.8.
                        If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.November < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                            ' That passing case leaves a gap of 5. With RSE 0.04, UWert_Referenz
                            ' 0.24 and net area 90, the bracket is 4.32, and 4.32 * 0.024 =
                            ' 0.10368 per day.
                            Bauteil_Sink_Q_S_opak.November += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.November)) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                        End If

                        ' This gate closes the reference opaque block for the component. The
                        ' window-type loop starts only after every opaque component is done.
                        If (DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Dezember < DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                            ' After the last opaque component, December holds the opaque reference
                            ' total, and the window-type loop below adds onto it.
                            Bauteil_Sink_Q_S_opak.Dezember += (DLL_Bauteil(i).RSE * DLL_Bauteil(i).UWert_Referenz * (DLL_Bauteil(i).Flaeche - DLL_Bauteil(i).Abzugsflaeche) * (DLL_Bauteil(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil(i).Strahlungsabsorptionsgrad * DLL_Bauteil(i).Strahlungsintensitaet_Referenz.Dezember)) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                        End If

                    End If
                Next

                ' The same Nutzungsart 5 rule applies to reference window-type elements. The term
                ' keeps the full Flaeche and replaces UWert_Gesamt with UWert_Referenz.
                For i = 0 To Anzahl_Bauteil_Fenster
                    ' Window-type reference entries with a Zone_Bauteillage other than 1 are
                    ' skipped for every month, just as in the actual branch.
                    If DLL_Bauteil_Fenster(i).Zone_Bauteillage = 1 Then
                        ' Nutzungsart has no _Referenz counterpart here, so the same window-type
                        ' elements are counted in both branches.
                        Select Case DLL_Bauteil_Fenster(i).Nutzungsart
                            ' Case 5 adds twelve gated month terms. The other Case of this Select
                            ' only adds zeros.
                            Case 5
                                ' The gate uses Strahlungsintensitaet_Referenz with the shared
                                ' Strahlungsabsorptionsgrad and Formfaktor, the same as the
                                ' summand below it.
                                If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Januar < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                    ' Reference window-type example: RSE 0.04, UWert_Referenz 0.8,
                                    ' Flaeche 2 and gap 12.5 give 0.04 * 0.8 * 2 * 12.5 = 0.8.
                                    ' Times 0.024 that is 0.0192, so a 31-day January gets 0.5952,
                                    ' against 0.744 with UWert_Gesamt 1.0.
                                    Bauteil_Sink_Q_S_opak.Januar += (DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Januar)) * 0.024 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
                                End If

                                ' If Strahlungsintensitaet_Referenz equals Strahlungsintensitaet
                                ' for an element, this February gate decides exactly as the actual
                                ' one does.
                                If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Februar < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                    ' UWert_Referenz takes the place of UWert_Gesamt as a plain
                                    ' factor. With equal radiation, the reference February term is
                                    ' UWert_Referenz / UWert_Gesamt times the actual one, for
                                    ' example 0.8 of it for 0.8 against 1.0.
                                    Bauteil_Sink_Q_S_opak.Februar += (DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Februar)) * 0.024 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
                                End If

                                ' Formfaktor 0 gives a threshold of 0, so an element with
                                ' non-negative absorbed reference radiation adds nothing in March.
                                If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Maerz < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                    ' A zero Flaeche or RSE makes this term 0 even though the gate
                                    ' passed.
                                    Bauteil_Sink_Q_S_opak.Maerz += (DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Maerz)) * 0.024 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
                                End If

                                ' With a reference intensity of 0 the absorbed value is 0, and the
                                ' gate passes whenever Formfaktor is above 0.
                                If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.April < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                    ' With Formfaktor 1 the full gap is 45. RSE 0.04,
                                    ' UWert_Referenz 0.8 and Flaeche 2 give 0.04 * 0.8 * 2 * 45 =
                                    ' 2.88, which is 0.06912 per day after the 0.024 factor.
                                    Bauteil_Sink_Q_S_opak.April += (DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.April)) * 0.024 * Konstante.Anzahl_Tage.April * Bilanzanteil
                                End If

                                ' A negative reference intensity passes this gate and widens the
                                ' gap beyond Formfaktor * 45.
                                If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Mai < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                    ' Terms from all Nutzungsart 5 elements add into the May
                                    ' field, which already holds the opaque reference sum.
                                    Bauteil_Sink_Q_S_opak.Mai += (DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Mai)) * 0.024 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
                                End If

                                ' Only the product counts, so Strahlungsabsorptionsgrad 0.5 with
                                ' intensity 40 decides the same as 1.0 with 20.
                                If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Juni < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                    ' With that product of 20 and Formfaktor 0.5 the gap is 2.5.
                                    ' RSE 0.04, UWert_Referenz 0.8 and Flaeche 2 give 0.16 before
                                    ' the remaining factors.
                                    Bauteil_Sink_Q_S_opak.Juni += (DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Juni)) * 0.024 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
                                End If

                                If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Juli < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                    ' Duplicate entries in DLL_Bauteil_Fenster each add this July
                                    ' term, so identical elements count once per entry.
                                    Bauteil_Sink_Q_S_opak.Juli += (DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Juli)) * 0.024 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
                                End If

                                ' Absorbed 20 passes with Formfaktor 0.5 but fails with 0.4, whose
                                ' threshold is 18.
                                If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.August < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                    ' Bilanzanteil multiplies this term as it does every other. A
                                    ' value of 1 leaves the term unchanged, and 0 removes it.
                                    Bauteil_Sink_Q_S_opak.August += (DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.August)) * 0.024 * Konstante.Anzahl_Tage.August * Bilanzanteil
                                End If

                                ' Elements with a Nutzungsart other than 5 never reach this gate.
                                If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.September < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                    ' Doubling Flaeche doubles the September term. In the January
                                    ' example's bracket, Flaeche 4 instead of 2 turns 0.8 into
                                    ' 1.6.
                                    Bauteil_Sink_Q_S_opak.September += (DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.September)) * 0.024 * Konstante.Anzahl_Tage.September * Bilanzanteil
                                End If

                                ' The gate reads only fields of DLL_Bauteil_Fenster(i), and the
                                ' method leaves them unchanged.
                                If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Oktober < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                    ' The October field now holds the opaque reference sum plus
                                    ' the window-type terms added so far.
                                    Bauteil_Sink_Q_S_opak.Oktober += (DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Oktober)) * 0.024 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
                                End If

                                ' With Strahlungsabsorptionsgrad 0.6 and Formfaktor 1, intensities
                                ' below 75 pass, since 0.6 * 75 = 45.
                                If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.November < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                    ' An intensity of 70 gives absorbed 42 and a gap of 3, so the
                                    ' bracket is 0.04 * 0.8 * 2 * 3 = 0.192.
                                    Bauteil_Sink_Q_S_opak.November += (DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.November)) * 0.024 * Konstante.Anzahl_Tage.November * Bilanzanteil
                                End If

                                ' This is the last gate for the element. The next iteration picks
                                ' up the next window-type entry.
                                If (DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Dezember < DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10) Then
                                    ' After the last element, December is final for the reference
                                    ' run. Jahr is formed from it after both If blocks close.
                                    Bauteil_Sink_Q_S_opak.Dezember += (DLL_Bauteil_Fenster(i).RSE * DLL_Bauteil_Fenster(i).UWert_Referenz * DLL_Bauteil_Fenster(i).Flaeche * (DLL_Bauteil_Fenster(i).Formfaktor * (5 * Emissionsgrad) * 10 - DLL_Bauteil_Fenster(i).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(i).Strahlungsintensitaet_Referenz.Dezember)) * 0.024 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
                                End If

                            Case 0 To 4
                                Bauteil_Sink_Q_S_opak.Januar += 0
                                Bauteil_Sink_Q_S_opak.Februar += 0
                                Bauteil_Sink_Q_S_opak.Maerz += 0
                                Bauteil_Sink_Q_S_opak.April += 0
                                Bauteil_Sink_Q_S_opak.Mai += 0
                                Bauteil_Sink_Q_S_opak.Juni += 0
                                Bauteil_Sink_Q_S_opak.Juli += 0
                                Bauteil_Sink_Q_S_opak.August += 0
                                Bauteil_Sink_Q_S_opak.September += 0
                                Bauteil_Sink_Q_S_opak.Oktober += 0
                                Bauteil_Sink_Q_S_opak.November += 0
                                Bauteil_Sink_Q_S_opak.Dezember += 0
                                ' As in the actual branch, this Jahr value is overwritten below,
                                ' so any change meant to reach the annual total has to go into the
                                ' month fields.
                                Bauteil_Sink_Q_S_opak.Jahr += 0
                        End Select
                    End If
                Next

            End If
        End If

        ' Jahr is rebuilt here as the plain sum of the twelve months, replacing whatever it held
        ' before. This step must come after the loops of either branch. Example: twelve months of
        ' 10 each give Jahr = 120.
        Bauteil_Sink_Q_S_opak.Jahr = Bauteil_Sink_Q_S_opak.Januar + Bauteil_Sink_Q_S_opak.Februar + Bauteil_Sink_Q_S_opak.Maerz + Bauteil_Sink_Q_S_opak.April + Bauteil_Sink_Q_S_opak.Mai + Bauteil_Sink_Q_S_opak.Juni + Bauteil_Sink_Q_S_opak.Juli + Bauteil_Sink_Q_S_opak.August + Bauteil_Sink_Q_S_opak.September + Bauteil_Sink_Q_S_opak.Oktober + Bauteil_Sink_Q_S_opak.November + Bauteil_Sink_Q_S_opak.Dezember

        ' This method writes only the twelve months and Jahr. Any other field of the result comes
        ' back as Nullnummer(0) produced it.
        Return Bauteil_Sink_Q_S_opak
    End Function

End Class
