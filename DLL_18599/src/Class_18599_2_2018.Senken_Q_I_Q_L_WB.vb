Partial Public Class Class_18599_2_2018

#Region "Sinks"

    'DIN V 18599-2:2018-09 Gleichung (12)
    'Wärmesenke - Kühlung/Hilfsenergie 
    Public Function Berechnung_Sink_Q_I_c(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal Anzahl_Durchlauf As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Pass 1 always yields the zero record. From pass 2 on, the result is whatever the
        ' Summe_ungeregelte_Waermeertraege_Sink fields on DLL_Zone hold at call time.
        ' Anzahl_Durchlauf is Single, so 1.5 already counts as a later pass. A value below 1, or a
        ' Nutzung other than Nutz or WE, matches no case, and the function returns without
        ' assigning a result.
        With DLL_Zone
            ' Select Case compares the Single against integer literals, so Case 1 matches only an
            ' exact 1.0. A value such as 1.0001 already falls into the later-pass branch, and
            ' 0.9999 matches nothing.
            Select Case Anzahl_Durchlauf
                ' Nutzung is not looked at on this pass, so even a Nutzung that matches no case
                ' below still gets the zero record from Nullnummer(0) here.
                Case 1
                    '1. Durchlauf
                    Berechnung_Sink_Q_I_c = Nullnummer(0)
                ' The strict comparison and Case 1 never overlap, and together they cover every
                ' value from 1 upward. Select Case stops at the first match in any case.
                Case Is > 1
                    'ab 2. Durchlauf
                    Select Case Nutzung
                        ' Nutz returns the Normal sum held on DLL_Zone. Whatever code writes that
                        ' field must run before this call, or the caller gets the value left from
                        ' an earlier pass.
                        Case VarNutzung.Nutz
                            ' The zone field is returned as it stands, with no Bilanzanteil
                            ' scaling on this path. This differs from Berechnung_Sink_Q_I_fac,
                            ' which multiplies every month by Bilanzanteil, so any share must
                            ' already be part of the stored sum.
                            Berechnung_Sink_Q_I_c = .Summe_ungeregelte_Waermeertraege_Sink_Normal
                        ' WE has its own sum field, separate from the Normal one. A pass can
                        ' therefore fill and read the two independently, and one Nutzung never
                        ' sees the other's value.
                        Case VarNutzung.WE
                            ' As in the Nutz case, the result is only as current as the last write
                            ' to Summe_ungeregelte_Waermeertraege_Sink_WE before this call.
                            Berechnung_Sink_Q_I_c = .Summe_ungeregelte_Waermeertraege_Sink_WE
                    End Select
            End Select
        End With
    End Function

    'DIN V 18599-2:2018-09 Gleichung (13)
    'Wärmesenke - Festverluste / Hilfsenergie
    Public Function Berechnung_Sink_Q_I_fac(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Starting from zeros means that a Waermezufuhr other than 0, 1 or 2, an unknown Nutzung,
        ' or a non-negative profile value all return a zero record rather than an unset one.
        Berechnung_Sink_Q_I_fac = Nullnummer(0)

        ' Every branch below reads Waermezufuhr, Nettoflaeche and the two profiles from the same
        ' DLL_Zone at call time. Changing the zone between two calls changes the result, even with
        ' identical arguments.
        With DLL_Zone
            'Wärmezufuhr durch Arbeitshilfen
            Select Case .Waermezufuhr
                ' Waermezufuhr picks the profile column: 0 reads tief, 1 reads mittel and 2 reads
                ' hoch. Inside each level, Nutzung picks the Normal or the WE profile. That gives
                ' six branches whose formulas are identical apart from the field they read.
                Case 0
                    'tief
                    Select Case Nutzung
                        ' Nutz with tief reads Nutzungsprofil_Normal. The WE profile is not
                        ' consulted at all in this branch.
                        Case VarNutzung.Nutz
                            ' Only a negative profile value counts as a sink. A zero or positive
                            ' value leaves every month and Jahr at the zeros set above.
                            If .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief < 0 Then
                                ' Multiplying by -1 makes the stored sink positive. Bilanzanteil
                                ' scales each month linearly: 0 gives zeros and 0.5 halves the
                                ' result. Example: value -20, Nettoflaeche 100, 31 days,
                                ' Bilanzanteil 1 gives -20 * 100 / 1000 * 31 * 1 * -1 = 62.
                                Berechnung_Sink_Q_I_fac.Januar = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * -1
                                ' Only the day count changes from month to month. If
                                ' Konstante.Anzahl_Tage.Februar is 28, the example above gives -20
                                ' * 100 / 1000 * 28 * 1 * -1 = 56, against 62 for a 31-day Januar.
                                Berechnung_Sink_Q_I_fac.Februar = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Maerz = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * -1
                                ' Profile value, Nettoflaeche and Bilanzanteil are the same for
                                ' every month, so each month divided by its day count gives the
                                ' same per-day figure. In the example that is 2 per day, and a
                                ' 30-day month gives 60.
                                Berechnung_Sink_Q_I_fac.April = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Mai = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Juni = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * -1
                                ' Every month is written here, summer months included.
                                ' Berechnung_Sink_Klima_Q_I_fac, by contrast, writes only Juli and
                                ' September.
                                Berechnung_Sink_Q_I_fac.Juli = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.August = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.September = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * -1
                                ' Nothing clamps Bilanzanteil, so a negative share would flip
                                ' every month to a negative sink. A share above 1 scales the
                                ' months up in proportion.
                                Berechnung_Sink_Q_I_fac.Oktober = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.November = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * -1
                                ' All twelve months must be assigned before the Jahr sum below
                                ' reads them. Moving the sum above any month assignment would
                                ' leave that month's zero from Nullnummer in Jahr.
                                Berechnung_Sink_Q_I_fac.Dezember = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * -1

                                ' Jahr is the plain sum of the twelve months, so it carries the
                                ' same sign and the same Bilanzanteil scaling. If a month formula
                                ' changes, Jahr follows automatically only as long as this sum
                                ' stays after the month assignments.
                                Berechnung_Sink_Q_I_fac.Jahr = Berechnung_Sink_Q_I_fac.Januar +
                                       Berechnung_Sink_Q_I_fac.Februar +
                                       Berechnung_Sink_Q_I_fac.Maerz +
                                       Berechnung_Sink_Q_I_fac.April +
                                       Berechnung_Sink_Q_I_fac.Mai +
                                       Berechnung_Sink_Q_I_fac.Juni +
                                       Berechnung_Sink_Q_I_fac.Juli +
                                       Berechnung_Sink_Q_I_fac.August +
                                       Berechnung_Sink_Q_I_fac.September +
                                       Berechnung_Sink_Q_I_fac.Oktober +
                                       Berechnung_Sink_Q_I_fac.November +
                                       Berechnung_Sink_Q_I_fac.Dezember

                            End If
                        ' Same formula as the Nutz branch, but reads Nutzungsprofil_WE.
                        ' Nettoflaeche and the day counts are shared.
                        Case VarNutzung.WE
                            ' The test reads the WE profile's own tief value. A negative Normal
                            ' value therefore has no effect when Nutzung is WE, and this branch
                            ' can return zeros even when the Nutz branch would not.
                            If .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief < 0 Then
                                ' Example with WE value -10, Nettoflaeche 100, 31 days and
                                ' Bilanzanteil 0.5: -10 * 100 / 1000 * 31 * 0.5 * -1 = 15.5.
                                Berechnung_Sink_Q_I_fac.Januar = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Februar = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Maerz = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.April = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Mai = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * -1
                                ' Juni uses Konstante.Anzahl_Tage.Juni. With the per-day figure of
                                ' 0.5 from the example above, a 30-day Juni gives 15.
                                Berechnung_Sink_Q_I_fac.Juni = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Juli = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.August = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.September = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Oktober = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.November = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * -1
                                ' Dezember is the last month written before the WE Jahr sum. As in
                                ' the Nutz branch, the sum depends on all twelve assignments
                                ' coming first.
                                Berechnung_Sink_Q_I_fac.Dezember = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * -1

                                ' In the example above every month is 0.5 per day. Jahr is then
                                ' 0.5 times the total of the twelve day counts in
                                ' Konstante.Anzahl_Tage, for example 182.5 for 365 days.
                                Berechnung_Sink_Q_I_fac.Jahr = Berechnung_Sink_Q_I_fac.Januar +
                                       Berechnung_Sink_Q_I_fac.Februar +
                                       Berechnung_Sink_Q_I_fac.Maerz +
                                       Berechnung_Sink_Q_I_fac.April +
                                       Berechnung_Sink_Q_I_fac.Mai +
                                       Berechnung_Sink_Q_I_fac.Juni +
                                       Berechnung_Sink_Q_I_fac.Juli +
                                       Berechnung_Sink_Q_I_fac.August +
                                       Berechnung_Sink_Q_I_fac.September +
                                       Berechnung_Sink_Q_I_fac.Oktober +
                                       Berechnung_Sink_Q_I_fac.November +
                                       Berechnung_Sink_Q_I_fac.Dezember

                            End If
                    End Select
                ' The mittel level differs from tief only in the profile column it reads. The day
                ' counts, the divisor 1000, Bilanzanteil and the sign flip stay the same.
                Case 1
                    'mittel
                    Select Case Nutzung
                        ' Nutz with mittel reads
                        ' Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel. The tief
                        ' and hoch columns of the profile are ignored here.
                        Case VarNutzung.Nutz
                            ' The mittel column of the profile is used. The sign test and the -1
                            ' work the same as for tief.
                            If .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel < 0 Then
                                ' Only the product of profile value and Nettoflaeche matters.
                                ' Mittel -40 with Nettoflaeche 50, 31 days and Bilanzanteil 1
                                ' gives -40 * 50 / 1000 * 31 * 1 * -1 = 62, the same as the tief
                                ' example with -20 and 100.
                                Berechnung_Sink_Q_I_fac.Januar = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Februar = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Maerz = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.April = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Mai = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * -1
                                ' Juni uses its own day count. Every month in this branch is the
                                ' per-day figure from Januar times that month's days.
                                Berechnung_Sink_Q_I_fac.Juni = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Juli = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.August = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.September = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Oktober = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.November = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * -1
                                ' Dezember must be set before the Jahr sum of this branch, which
                                ' reads all twelve months.
                                Berechnung_Sink_Q_I_fac.Dezember = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * -1

                                ' Jahr for Nutz and mittel is the sum of the months just written.
                                ' When the test above fails, the sum is skipped as well, and Jahr
                                ' keeps the zero from Nullnummer.
                                Berechnung_Sink_Q_I_fac.Jahr = Berechnung_Sink_Q_I_fac.Januar +
                                       Berechnung_Sink_Q_I_fac.Februar +
                                       Berechnung_Sink_Q_I_fac.Maerz +
                                       Berechnung_Sink_Q_I_fac.April +
                                       Berechnung_Sink_Q_I_fac.Mai +
                                       Berechnung_Sink_Q_I_fac.Juni +
                                       Berechnung_Sink_Q_I_fac.Juli +
                                       Berechnung_Sink_Q_I_fac.August +
                                       Berechnung_Sink_Q_I_fac.September +
                                       Berechnung_Sink_Q_I_fac.Oktober +
                                       Berechnung_Sink_Q_I_fac.November +
                                       Berechnung_Sink_Q_I_fac.Dezember

                            End If
                        ' WE with mittel follows the same pattern, reading only
                        ' Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel.
                        Case VarNutzung.WE
                            ' A value of exactly 0 fails the test, which gives the same zeros the
                            ' formula would produce anyway. Only strictly negative values write
                            ' anything.
                            If .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel < 0 Then
                                ' Same formula as the Nutz mittel branch, with the WE profile
                                ' value taking the place of the Normal one.
                                Berechnung_Sink_Q_I_fac.Januar = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Februar = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Maerz = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.April = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Mai = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Juni = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Juli = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.August = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.September = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Oktober = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.November = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * -1
                                ' Dezember is the last month written before the WE mittel Jahr
                                ' sum.
                                Berechnung_Sink_Q_I_fac.Dezember = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * -1

                                ' Jahr here sums the WE mittel months, so it stays consistent with
                                ' them as long as it follows the twelve assignments.
                                Berechnung_Sink_Q_I_fac.Jahr = Berechnung_Sink_Q_I_fac.Januar +
                                       Berechnung_Sink_Q_I_fac.Februar +
                                       Berechnung_Sink_Q_I_fac.Maerz +
                                       Berechnung_Sink_Q_I_fac.April +
                                       Berechnung_Sink_Q_I_fac.Mai +
                                       Berechnung_Sink_Q_I_fac.Juni +
                                       Berechnung_Sink_Q_I_fac.Juli +
                                       Berechnung_Sink_Q_I_fac.August +
                                       Berechnung_Sink_Q_I_fac.September +
                                       Berechnung_Sink_Q_I_fac.Oktober +
                                       Berechnung_Sink_Q_I_fac.November +
                                       Berechnung_Sink_Q_I_fac.Dezember

                            End If
                    End Select
                ' Hoch is the last level Select Case tests. A Waermezufuhr that reaches past this
                ' case is neither 0, 1 nor 2.
                Case 2
                    'hoch
                    Select Case Nutzung
                        ' Nutz with hoch reads the hoch column of Nutzungsprofil_Normal.
                        Case VarNutzung.Nutz
                            ' The hoch column of the profile is used. The sign test and the -1
                            ' work the same as for tief.
                            If .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch < 0 Then
                                ' Example with hoch value -5, Nettoflaeche 200, 31 days and
                                ' Bilanzanteil 1: -5 * 200 / 1000 * 31 * 1 * -1 = 31.
                                Berechnung_Sink_Q_I_fac.Januar = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Februar = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Maerz = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.April = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Mai = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Juni = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * -1
                                ' Juli is written like every other month. The monthly sink keeps
                                ' no seasonal selection.
                                Berechnung_Sink_Q_I_fac.Juli = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.August = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.September = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Oktober = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.November = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * -1
                                ' All twelve Normal hoch months are set by this point, so the Jahr
                                ' sum below can read them.
                                Berechnung_Sink_Q_I_fac.Dezember = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * -1

                                ' Jahr for Nutz and hoch. With the example above, the per-day
                                ' figure is 1, so Jahr equals the total day count in
                                ' Konstante.Anzahl_Tage.
                                Berechnung_Sink_Q_I_fac.Jahr = Berechnung_Sink_Q_I_fac.Januar +
                                       Berechnung_Sink_Q_I_fac.Februar +
                                       Berechnung_Sink_Q_I_fac.Maerz +
                                       Berechnung_Sink_Q_I_fac.April +
                                       Berechnung_Sink_Q_I_fac.Mai +
                                       Berechnung_Sink_Q_I_fac.Juni +
                                       Berechnung_Sink_Q_I_fac.Juli +
                                       Berechnung_Sink_Q_I_fac.August +
                                       Berechnung_Sink_Q_I_fac.September +
                                       Berechnung_Sink_Q_I_fac.Oktober +
                                       Berechnung_Sink_Q_I_fac.November +
                                       Berechnung_Sink_Q_I_fac.Dezember

                            End If
                        ' WE with hoch is the last of the six branches, and it reads
                        ' Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch.
                        Case VarNutzung.WE
                            ' As in the other branches, only a strictly negative WE hoch value
                            ' writes results. Otherwise all thirteen fields stay zero.
                            If .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch < 0 Then
                                ' Same formula as the Nutz hoch branch, with the value taken from
                                ' the WE profile.
                                Berechnung_Sink_Q_I_fac.Januar = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Februar = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Maerz = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.April = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Mai = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Juni = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Juli = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.August = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.September = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.Oktober = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * -1
                                Berechnung_Sink_Q_I_fac.November = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * -1
                                ' Dezember completes the twelve WE hoch months before the sum.
                                Berechnung_Sink_Q_I_fac.Dezember = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * -1

                                ' Jahr for WE and hoch, summed the same way as in the other five
                                ' branches.
                                Berechnung_Sink_Q_I_fac.Jahr = Berechnung_Sink_Q_I_fac.Januar +
                                       Berechnung_Sink_Q_I_fac.Februar +
                                       Berechnung_Sink_Q_I_fac.Maerz +
                                       Berechnung_Sink_Q_I_fac.April +
                                       Berechnung_Sink_Q_I_fac.Mai +
                                       Berechnung_Sink_Q_I_fac.Juni +
                                       Berechnung_Sink_Q_I_fac.Juli +
                                       Berechnung_Sink_Q_I_fac.August +
                                       Berechnung_Sink_Q_I_fac.September +
                                       Berechnung_Sink_Q_I_fac.Oktober +
                                       Berechnung_Sink_Q_I_fac.November +
                                       Berechnung_Sink_Q_I_fac.Dezember

                            End If
                    End Select
            End Select
        End With
    End Function

    'DIN V 18599-10:2018-09 Anhang E.3.3 Neubauten Gleichung (E.14)
    'DIN V 18599-10 Anhang A.1 Tabelle A.1 Nutzungsprofile, A.2 Definitionen 
    'Wärmesenke - festverluste Kül/ Hilfsgeräte
    Public Function Berechnung_Sink_Klima_Q_I_fac(ByVal Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse

        '//Nutzungsdauer 
        '//-----------------------------------------------------------------------------

        Dim t_n As Single
        ' t_n comes from the daily RLT operating times of the selected profile. Nothing here
        ' checks it, and it must be non-zero for a finite result. With a Nutzung other than Nutz
        ' or WE it stays 0, but then no branch below divides by it.
        Select Case Nutzung
            ' Nutz takes its operating time from the Normal profile's RLT from/to times. This t_n
            ' is also the divisor in every Nutz branch further down.
            Case VarNutzung.Nutz
                ' Berechnung_Nutzungsdauer gets the start time first and the end time second, and
                ' its result is stored as t_n. The same t_n divides both the Juli and the
                ' September value.
                t_n = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
            ' WE takes its operating time from the WE profile. This keeps the divisor and the
            ' profile value in the WE branches from the same profile.
            Case VarNutzung.WE
                ' Same call as for Nutz, but with the WE profile's RLT from/to times.
                t_n = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
        End Select

        ' Every month that no branch below writes keeps this starting value.
        Berechnung_Sink_Klima_Q_I_fac = Nullnummer(0)

        ' The same three levels times two profiles as in Berechnung_Sink_Q_I_fac. Here the level
        ' also selects which profile column is divided by t_n.
        With DLL_Zone
            'Wärmezufuhr durch Arbeitshilfen
            Select Case .Waermezufuhr
                ' Tief reads the tief column. A Waermezufuhr outside 0 to 2 leaves the result at
                ' the zero record.
                Case 0
                    'tief
                    Select Case Nutzung
                        ' Nutz with tief reads Nutzungsprofil_Normal and divides by the t_n taken
                        ' from the Normal RLT times.
                        Case VarNutzung.Nutz
                            ' Only a strictly negative value writes Juli and September. A zero or
                            ' positive value leaves the whole record at zero.
                            If .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief < 0 Then
                                ' Unlike the monthly sinks, there is no day count, no division by
                                ' 1000 and no Bilanzanteil; the value is divided by t_n instead.
                                ' Only Juli and September are set, so every other month keeps its
                                ' starting value. Jahr is not summed here. Example: value -20,
                                ' Nettoflaeche 100, t_n 10 gives -20 * 100 / 10 * -1 = 200.
                                Berechnung_Sink_Klima_Q_I_fac.Juli = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / t_n * -1
                                ' September receives exactly the same value as Juli, since nothing
                                ' in the formula depends on the month. In the example above both
                                ' are 200.
                                Berechnung_Sink_Klima_Q_I_fac.September = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / t_n * -1
                            End If
                        ' Same as the Nutz branch, but reads Nutzungsprofil_WE. The t_n used here
                        ' was also taken from the WE profile above.
                        Case VarNutzung.WE
                            ' The test reads the WE profile only. A negative Normal value does not
                            ' matter when Nutzung is WE.
                            If .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief < 0 Then
                                ' Single division by zero raises no exception. With t_n 0, value
                                ' -20 and Nettoflaeche 100, -2000 / 0 gives negative infinity, and
                                ' the * -1 turns it into positive infinity in Juli.
                                Berechnung_Sink_Klima_Q_I_fac.Juli = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / t_n * -1
                                ' September repeats the Juli formula for the WE profile, so it
                                ' carries the same value, including a non-finite one if t_n is 0.
                                Berechnung_Sink_Klima_Q_I_fac.September = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / t_n * -1
                            End If
                    End Select
                ' Mittel uses the mittel column, with the same division by t_n and the same sign
                ' flip as tief.
                Case 1
                    'mittel
                    Select Case Nutzung
                        ' Nutz with mittel reads the Normal profile. Its t_n comes from the Normal
                        ' RLT times.
                        Case VarNutzung.Nutz
                            ' Example: mittel -30, Nettoflaeche 100 and t_n 12 give -30 * 100 / 12
                            ' * -1 = 250 for both months.
                            If .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel < 0 Then
                                Berechnung_Sink_Klima_Q_I_fac.Juli = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / t_n * -1
                                ' September mirrors Juli. The other months, and Jahr, stay at the
                                ' zero record.
                                Berechnung_Sink_Klima_Q_I_fac.September = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / t_n * -1
                            End If
                        ' WE with mittel reads the WE profile and divides by the WE-based t_n.
                        Case VarNutzung.WE
                            ' Only a strictly negative WE mittel value writes Juli and September.
                            If .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel < 0 Then
                                ' Same formula as the Nutz mittel branch, with the WE value.
                                Berechnung_Sink_Klima_Q_I_fac.Juli = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / t_n * -1
                                ' September equals Juli in this branch as well.
                                Berechnung_Sink_Klima_Q_I_fac.September = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / t_n * -1
                            End If
                    End Select
                ' Hoch is the last level tested. It reads the hoch column of the chosen profile.
                Case 2
                    'hoch
                    Select Case Nutzung
                        ' Nutz with hoch reads
                        ' Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch.
                        Case VarNutzung.Nutz
                            ' Example: hoch -10, Nettoflaeche 50 and t_n 5 give -10 * 50 / 5 * -1
                            ' = 100 for Juli and September.
                            If .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch < 0 Then
                                Berechnung_Sink_Klima_Q_I_fac.Juli = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / t_n * -1
                                ' As in every branch of this function, September gets the same
                                ' value as Juli.
                                Berechnung_Sink_Klima_Q_I_fac.September = .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / t_n * -1
                            End If
                        ' WE with hoch reads the WE profile's hoch column and divides by the
                        ' WE-based t_n.
                        Case VarNutzung.WE
                            ' Only a strictly negative WE hoch value writes anything. Otherwise
                            ' the zero record is returned.
                            If .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch < 0 Then
                                Berechnung_Sink_Klima_Q_I_fac.Juli = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / t_n * -1
                                ' September mirrors Juli. The remaining months and Jahr keep the
                                ' zeros from Nullnummer(0).
                                Berechnung_Sink_Klima_Q_I_fac.September = .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / t_n * -1
                            End If
                    End Select
            End Select
        End With
    End Function

    'DIN V 18599-2:2018-09 Gleichung (14)
    'Wärmesenke - spezifisch Prozesswärme / Hilfsenergie
    Public Function Berechnung_Sink_Q_I_goods(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As DLL_Structure.Class_Structure.VarErgebnisse


    End Function
    'DIN V 18599-10:2018-09 Anhang E.3.3 Neubauten Gleichung (E.15)
    'Wärmesenke - spezifisch Prozesswärme  / Kühlung
    Public Function Berechnung_Sink_Klima_Q_I_goods(ByVal Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse


    End Function

    Public Function Berechnung_Sink_Q_L_WB(ByVal Nutzung As VarNutzung, ByVal Anteil As Single) As DLL_Structure.Class_Structure.VarErgebnisse
    End Function

    Public Function Berechnung_Sink_Klima_Q_L_WB(ByVal Nutzung As VarNutzung, ByVal Anteil As Single) As DLL_Structure.Class_Structure.VarErgebnisse
    End Function

#End Region

End Class
