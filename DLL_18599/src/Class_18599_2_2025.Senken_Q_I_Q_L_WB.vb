Partial Public Class Class_18599_2_2025

    'Berechnung des Wärmeertrags durch Personal und Geräte
    'Key:    1  	Infrastrukturbilanz erstellen
    '        1.1	    	monatliche Summen der Wärmeerträge ermitteln
    '               1.1.1   	Wärmeertrag Personal und Geräte (4.2.4.4)        Berechnung_Sink_Q_I_c
    '        1.2	    	monatliche Summen der bewerteten Wärmeerträge ermitteln
    '               1.2.1	    monatliche Wärmeerträge durch funktionales Zusatzpersonal multiplizieren mit dem Abminderungsfaktor des Zeitgleichzeitigkeitsfaktors (4.3.2.3)      Berechnung_Sink_Q_I_fac
    Public Function Berechnung_Sink_Q_I_c(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal Anzahl_Durchlauf As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        '-----------------------------------------------------------------------------------------------------------
        '   monatliche Summen der Wärmeerträge ermitteln
        '-----------------------------------------------------------------------------------------------------------
        '   Wärmeertrag Personal und Geräte (4.2.4.4)
        '-----------------------------------------------------------------------------------------------------------
        With DLL_Zone
            ' On pass 1 the result is Nullnummer(0) whatever the use. From pass 2 on, the sums
            ' already held on DLL_Zone for the chosen use are returned, so those fields must be
            ' filled before a later pass calls this.
            Select Case Anzahl_Durchlauf
                ' Anzahl_Durchlauf is a Single, so Case 1 matches only a value of exactly 1. A
                ' value such as 0 or 0.5 matches neither case, and the function then ends without
                ' assigning anything. It returns the default value of VarErgebnisse rather than
                ' the Nullnummer(0) result.
                Case 1
                    ' Because the first pass returns at once, it never reads the
                    ' Summe_ungeregelte_Waermeertraege_Sink fields of DLL_Zone. Whatever those
                    ' fields hold at that point has no effect on the first-pass result.
                    Berechnung_Sink_Q_I_c = Nullnummer(0)
                ' Case Is > 1 also catches fractional pass counts such as 1.5. So any count above
                ' 1, whole or not, takes the stored sums.
                Case Is > 1
                    ' Nutzung chooses which of the two stored sums is returned. A Nutzung other
                    ' than Nutz or WE matches no case and gives the default value of
                    ' VarErgebnisse. Berechnung_Sink_Q_I_fac differs here: it has already set
                    ' Nullnummer(0) in that case.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' Normal use returns the sum held in
                            ' Summe_ungeregelte_Waermeertraege_Sink_Normal, monthly fields and
                            ' Jahr alike, as that field holds them at the moment of the call.
                            Berechnung_Sink_Q_I_c = .Summe_ungeregelte_Waermeertraege_Sink_Normal
                        Case VarNutzung.WE
                            ' Weekend use returns Summe_ungeregelte_Waermeertraege_Sink_WE in the
                            ' same way. The two sums are independent fields, so filling one does
                            ' not fill the other.
                            Berechnung_Sink_Q_I_c = .Summe_ungeregelte_Waermeertraege_Sink_WE
                    End Select
            End Select
        End With
    End Function

    'Berechnung des Wärmeertrags durch Personal und Geräte
    'Key:    1  	Infrastrukturbilanz erstellen
    '        1.2	    	monatliche Summen der bewerteten Wärmeerträge ermitteln
    '               1.2.1	    monatliche Wärmeerträge durch funktionales Zusatzpersonal multiplizieren mit dem Abminderungsfaktor des Zeitgleichzeitigkeitsfaktors (4.3.2.3)      Berechnung_Sink_Q_I_fac
    Public Function Berechnung_Sink_Q_I_fac(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        '-----------------------------------------------------------------------------------------------------------------------------
        '   monatliche Wärmeerträge durch funktionales Zusatzpersonal multiplizieren mit dem Abminderungsfaktor des Zeitgleichzeitigkeitsfaktors (4.3.2.3)
        '-----------------------------------------------------------------------------------------------------------------------------
        '   Akquise

        Berechnung_Sink_Q_I_fac = Nullnummer(0)
        ' All the inputs read below come from DLL_Zone: the level Waermezufuhr, the normal and
        ' weekend profiles, and Nettoflaeche. The result therefore depends only on that zone
        ' state, the chosen Nutzung and the Bilanzanteil passed in.
        With DLL_Zone
            ' Waermezufuhr picks the tief, mittel or hoch column of the profile: 0, 1 and 2 in
            ' that order. Any other value matches no branch, and the result stays as Nullnummer(0)
            ' left it.
            If .Waermezufuhr = 0 Then
                ' Nutzung decides whether Nutzungsprofil_Normal or Nutzungsprofil_WE supplies the
                ' internal value. A Nutzung other than Nutz or WE falls through both cases, and
                ' the Nullnummer(0) result is returned.
                Select Case Nutzung
                    ' The Nutz case reads only the normal profile. A negative value in the weekend
                    ' profile has no effect on this branch.
                    Case VarNutzung.Nutz
                        ' Only a negative internal heat input for work equipment counts as a heat
                        ' sink. A value of zero or above leaves every month and Jahr at the values
                        ' from Nullnummer(0).
                        If .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief < 0 Then
                            ' The sink is the negative profile value times net area, divided by
                            ' 1000, times the days of the month and the balance share, then
                            ' flipped by -1 so the stored sink is positive. For example, a value
                            ' of -2 with 100 of net area, 31 days and a share of 0.5 gives -2 *
                            ' 100 / 1000 * 31 * 0.5 * -1 = 3.1 for January.
                            Berechnung_Sink_Q_I_fac.Januar =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * -1
                            ' The months differ only in the day count taken from
                            ' Konstante.Anzahl_Tage, so the twelve values stand in the same ratio
                            ' as those counts. If Konstante holds 28 for February, the January
                            ' example gives 2.8 here.
                            Berechnung_Sink_Q_I_fac.Februar =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * -1
                            ' The factor -1 is applied last, after Bilanzanteil. The guard admits
                            ' only negative profile values, so a positive net area and share give
                            ' a positive month. A negative share or area would turn the month
                            ' negative again.
                            Berechnung_Sink_Q_I_fac.Maerz =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * -1
                            ' Evaluation runs left to right. The profile value is first multiplied
                            ' by Nettoflaeche, then divided by 1000, then scaled by days and
                            ' share. Reordering these factors changes the result only by
                            ' floating-point rounding.
                            Berechnung_Sink_Q_I_fac.April =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * -1
                            ' A Bilanzanteil of 0 or a Nettoflaeche of 0 makes this month and
                            ' every other month 0, even though the guard was passed. Jahr is then
                            ' 0 too.
                            Berechnung_Sink_Q_I_fac.Mai =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * -1
                            ' Another trace: a value of -5 with 200 of net area, 30 days for June
                            ' and a share of 1 gives -5 * 200 / 1000 * 30 * 1 * -1 = 30.
                            Berechnung_Sink_Q_I_fac.Juni =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * -1
                            ' One profile value feeds all twelve months. Nothing in this method
                            ' weights the months by season; only the day count changes from month
                            ' to month.
                            Berechnung_Sink_Q_I_fac.Juli =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.August =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * -1
                            ' The day count is read from Konstante.Anzahl_Tage for each month, not
                            ' counted from a calendar here. Any change to those constants moves
                            ' the month values and Jahr together.
                            Berechnung_Sink_Q_I_fac.September =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Oktober =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.November =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * -1
                            ' December is the last of the twelve assignments before Jahr. If one
                            ' of them were dropped, that month would keep its Nullnummer(0) value
                            ' and would also drop out of the yearly sum below.
                            Berechnung_Sink_Q_I_fac.Dezember =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * -1
                            ' Jahr is summed from the twelve months just written, so it must stay
                            ' after them. Any change to a monthly formula carries into the total
                            ' only through this sum.
                            Berechnung_Sink_Q_I_fac.Jahr =
                            Berechnung_Sink_Q_I_fac.Januar + Berechnung_Sink_Q_I_fac.Februar + Berechnung_Sink_Q_I_fac.Maerz + Berechnung_Sink_Q_I_fac.April +
                            Berechnung_Sink_Q_I_fac.Mai + Berechnung_Sink_Q_I_fac.Juni + Berechnung_Sink_Q_I_fac.Juli + Berechnung_Sink_Q_I_fac.August +
                            Berechnung_Sink_Q_I_fac.September + Berechnung_Sink_Q_I_fac.Oktober + Berechnung_Sink_Q_I_fac.November + Berechnung_Sink_Q_I_fac.Dezember
                        End If

                    ' The weekend branch uses the same formula as the normal one, only with the
                    ' weekend profile column. Both must be kept in step when the formula changes.
                    Case VarNutzung.WE
                        ' The guard tests the weekend column alone. A negative normal value
                        ' combined with a zero or positive weekend value still gives the
                        ' Nullnummer(0) result for WE.
                        If .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief < 0 Then
                            ' Weekend trace: a value of -1 with 100 of net area, 31 days and a
                            ' share of 0.2 gives -1 * 100 / 1000 * 31 * 0.2 * -1 = 0.62 for
                            ' January.
                            Berechnung_Sink_Q_I_fac.Januar =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Februar =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Maerz =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * -1
                            ' Net area and Bilanzanteil are the same for WE as for Nutz. Only the
                            ' profile column differs, so the normal and weekend months for one
                            ' zone differ by the ratio of the two profile values.
                            Berechnung_Sink_Q_I_fac.April =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Mai =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Juni =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Juli =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * -1
                            ' Like the normal branch, every weekend month uses the full day count
                            ' of its month from Konstante. No separate count of weekend days
                            ' appears in this formula.
                            Berechnung_Sink_Q_I_fac.August =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.September =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Oktober =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.November =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Dezember =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * -1
                            ' The profile value is constant across months, so this Jahr equals the
                            ' value * area / 1000 * (sum of the twelve day counts) * share * -1,
                            ' apart from rounding. Adding the months up is what realises that
                            ' product.
                            Berechnung_Sink_Q_I_fac.Jahr =
                            Berechnung_Sink_Q_I_fac.Januar + Berechnung_Sink_Q_I_fac.Februar + Berechnung_Sink_Q_I_fac.Maerz + Berechnung_Sink_Q_I_fac.April +
                            Berechnung_Sink_Q_I_fac.Mai + Berechnung_Sink_Q_I_fac.Juni + Berechnung_Sink_Q_I_fac.Juli + Berechnung_Sink_Q_I_fac.August +
                            Berechnung_Sink_Q_I_fac.September + Berechnung_Sink_Q_I_fac.Oktober + Berechnung_Sink_Q_I_fac.November + Berechnung_Sink_Q_I_fac.Dezember
                        End If
                End Select
            ' The mittel level repeats the tief formula with the mittel column. The guard on a
            ' negative value applies in the same way.
            ElseIf .Waermezufuhr = 1 Then
                ' Reached only when Waermezufuhr is not 0. Of the three level branches, at most
                ' one runs for a given call, because they sit in a single If/ElseIf chain.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Once Waermezufuhr is 1, only the mittel column of the normal profile is
                        ' tested. The tief and hoch values of the same profile take no part.
                        If .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel < 0 Then
                            ' Mittel trace: a value of -3 with 50 of net area, 31 days and a share
                            ' of 1 gives -3 * 50 / 1000 * 31 * 1 * -1 = 4.65 for January.
                            Berechnung_Sink_Q_I_fac.Januar =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Februar =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Maerz =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.April =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Mai =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Juni =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * -1
                            ' A mittel value of zero or above skips all thirteen assignments.
                            ' Every month and Jahr then keep their Nullnummer(0) values, as for
                            ' the tief level.
                            Berechnung_Sink_Q_I_fac.Juli =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.August =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.September =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Oktober =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.November =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Dezember =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * -1
                            ' Jahr for the mittel level is again the plain sum of the months
                            ' written just above, so it must stay after the December line.
                            Berechnung_Sink_Q_I_fac.Jahr =
                            Berechnung_Sink_Q_I_fac.Januar + Berechnung_Sink_Q_I_fac.Februar + Berechnung_Sink_Q_I_fac.Maerz + Berechnung_Sink_Q_I_fac.April +
                            Berechnung_Sink_Q_I_fac.Mai + Berechnung_Sink_Q_I_fac.Juni + Berechnung_Sink_Q_I_fac.Juli + Berechnung_Sink_Q_I_fac.August +
                            Berechnung_Sink_Q_I_fac.September + Berechnung_Sink_Q_I_fac.Oktober + Berechnung_Sink_Q_I_fac.November + Berechnung_Sink_Q_I_fac.Dezember
                        End If

                    ' For weekend use at the mittel level, the guard and all twelve months read
                    ' Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel and nothing else
                    ' from the profile.
                    Case VarNutzung.WE
                        If .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel < 0 Then
                            ' Weekend mittel trace: a value of -2 with 40 of net area, 30 days and
                            ' a share of 0.5 gives -2 * 40 / 1000 * 30 * 0.5 * -1 = 0.6.
                            Berechnung_Sink_Q_I_fac.Januar =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Februar =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Maerz =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.April =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Mai =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Juni =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Juli =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.August =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.September =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Oktober =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.November =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Dezember =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * -1
                            ' The weekend mittel Jahr follows the same summing order as the other
                            ' branches. It changes only if a monthly line above it changes.
                            Berechnung_Sink_Q_I_fac.Jahr =
                            Berechnung_Sink_Q_I_fac.Januar + Berechnung_Sink_Q_I_fac.Februar + Berechnung_Sink_Q_I_fac.Maerz + Berechnung_Sink_Q_I_fac.April +
                            Berechnung_Sink_Q_I_fac.Mai + Berechnung_Sink_Q_I_fac.Juni + Berechnung_Sink_Q_I_fac.Juli + Berechnung_Sink_Q_I_fac.August +
                            Berechnung_Sink_Q_I_fac.September + Berechnung_Sink_Q_I_fac.Oktober + Berechnung_Sink_Q_I_fac.November + Berechnung_Sink_Q_I_fac.Dezember
                        End If
                End Select
            ' The hoch level repeats the tief formula with the hoch column. The guard on a
            ' negative value applies in the same way.
            ElseIf .Waermezufuhr = 2 Then
                ' Reached only when Waermezufuhr equals 2. Values such as 3 or -1 pass every test
                ' in the chain and return the Nullnummer(0) result.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Only the hoch column of the normal profile is tested once Waermezufuhr
                        ' is 2.
                        If .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch < 0 Then
                            ' Hoch trace: a value of -10 with 100 of net area, 31 days and a share
                            ' of 1 gives -10 * 100 / 1000 * 31 * 1 * -1 = 31 for January.
                            Berechnung_Sink_Q_I_fac.Januar =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Februar =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Maerz =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.April =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Mai =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Juni =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Juli =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.August =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.September =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Oktober =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.November =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Dezember =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * -1
                            ' The hoch Jahr is the sum of the twelve hoch months. With a constant
                            ' profile value, it scales linearly with net area and Bilanzanteil.
                            Berechnung_Sink_Q_I_fac.Jahr =
                            Berechnung_Sink_Q_I_fac.Januar + Berechnung_Sink_Q_I_fac.Februar + Berechnung_Sink_Q_I_fac.Maerz + Berechnung_Sink_Q_I_fac.April +
                            Berechnung_Sink_Q_I_fac.Mai + Berechnung_Sink_Q_I_fac.Juni + Berechnung_Sink_Q_I_fac.Juli + Berechnung_Sink_Q_I_fac.August +
                            Berechnung_Sink_Q_I_fac.September + Berechnung_Sink_Q_I_fac.Oktober + Berechnung_Sink_Q_I_fac.November + Berechnung_Sink_Q_I_fac.Dezember
                        End If

                    Case VarNutzung.WE
                        ' For weekend use at the hoch level, the guard reads the weekend hoch
                        ' column. The normal hoch value does not matter here.
                        If .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch < 0 Then
                            ' Weekend hoch trace: a value of -4 with 25 of net area, 31 days and a
                            ' share of 1 gives -4 * 25 / 1000 * 31 * 1 * -1 = 3.1.
                            Berechnung_Sink_Q_I_fac.Januar =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Februar =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Maerz =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.April =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Mai =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Juni =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Juli =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.August =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.September =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Oktober =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.November =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_fac.Dezember =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * -1
                            ' This is the last yearly sum in the method. Like the others, it adds
                            ' the twelve months just assigned in this branch and no values from
                            ' other branches.
                            Berechnung_Sink_Q_I_fac.Jahr =
                            Berechnung_Sink_Q_I_fac.Januar + Berechnung_Sink_Q_I_fac.Februar + Berechnung_Sink_Q_I_fac.Maerz + Berechnung_Sink_Q_I_fac.April +
                            Berechnung_Sink_Q_I_fac.Mai + Berechnung_Sink_Q_I_fac.Juni + Berechnung_Sink_Q_I_fac.Juli + Berechnung_Sink_Q_I_fac.August +
                            Berechnung_Sink_Q_I_fac.September + Berechnung_Sink_Q_I_fac.Oktober + Berechnung_Sink_Q_I_fac.November + Berechnung_Sink_Q_I_fac.Dezember
                        End If
                End Select
            End If
        End With
    End Function

    ''' <summary>
    ''' This gives the design values of the heat sink for the cooling case. Each value is the sink
    ''' per hour of daily operation rather than a monthly sum.
    ''' </summary>
    Public Function Berechnung_Sink_Klima_Q_I_fac(ByVal Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse
        ' The duration is a Single, so the division below is floating-point. A duration of 0
        ' yields infinity, or NaN with zero net area, rather than an exception.
        Dim Nutzung_an_Tagen As Single

        '   Akquise
        Select Case Nutzung
            ' For Nutz the operating window of Nutzungsprofil_Normal is used.
            ' Berechnung_Nutzungsdauer is called here whatever the level and sign of the internal
            ' value, before any guard below is tested.
            Case VarNutzung.Nutz
                ' The daily duration comes from the RLT operating window of the profile that
                ' matches the chosen use, so the normal and the weekend design values can differ
                ' even for the same internal value.
                Nutzung_an_Tagen = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
            Case VarNutzung.WE
                ' For WE the window comes from Nutzungsprofil_WE. If Nutzung is neither Nutz nor
                ' WE, Nutzung_an_Tagen keeps its initial 0, but then no branch below divides by it
                ' either.
                Nutzung_an_Tagen = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
        End Select

        ' The result is reset after the duration is worked out and before any branch. Any
        ' combination of use and level that no branch matches returns these reset values.
        Berechnung_Sink_Klima_Q_I_fac = Nullnummer(0)
        ' The method takes no Bilanzanteil parameter. The design value therefore uses the whole
        ' Nettoflaeche read from DLL_Zone, with no share applied.
        With DLL_Zone
            ' The same three-level choice as in the monthly calculation applies here. The tief,
            ' mittel or hoch column is read for 0, 1 or 2, and other values leave the reset
            ' result.
            If .Waermezufuhr = 0 Then
                ' Nutzung again selects the profile. For each use, the column tested, the column
                ' used in the formula and the window behind Nutzung_an_Tagen all come from that
                ' same profile.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' As in the monthly method, a tief value of zero or above writes nothing.
                        ' July and September then keep their Nullnummer(0) values.
                        If .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief < 0 Then
                            ' The design value has no division by 1000, no day count and no
                            ' Bilanzanteil; it is divided by the daily operating duration instead.
                            ' For example, a value of -2 with 100 of net area and a duration of 10
                            ' gives -2 * 100 / 10 * -1 = 20.
                            Berechnung_Sink_Klima_Q_I_fac.Juli =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / Nutzung_an_Tagen * -1
                            ' Only July and September receive a design value. The other months and
                            ' Jahr keep what Nullnummer(0) gave them, and no yearly total is built
                            ' here.
                            Berechnung_Sink_Klima_Q_I_fac.September =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / Nutzung_an_Tagen * -1
                        End If

                    ' For weekend use, both the column and the duration from the weekend profile
                    ' are used. Each must match the other, or the design value mixes two profiles.
                    Case VarNutzung.WE
                        If .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief < 0 Then
                            ' Weekend design trace: a value of -4 with 80 of net area and a
                            ' duration of 8 gives -4 * 80 / 8 * -1 = 40.
                            Berechnung_Sink_Klima_Q_I_fac.Juli =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / Nutzung_an_Tagen * -1
                            ' September repeats the July expression unchanged, so both fields hold
                            ' the same value whenever the guard is passed.
                            Berechnung_Sink_Klima_Q_I_fac.September =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * .Nettoflaeche / Nutzung_an_Tagen * -1
                        End If
                End Select
            ' At the mittel level the design value uses the mittel column with the same duration
            ' computed above. The duration does not depend on the level.
            ElseIf .Waermezufuhr = 1 Then
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        If .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel < 0 Then
                            ' Mittel design trace: a value of -1.5 with 120 of net area and a
                            ' duration of 12 gives -1.5 * 120 / 12 * -1 = 15.
                            Berechnung_Sink_Klima_Q_I_fac.Juli =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / Nutzung_an_Tagen * -1
                            Berechnung_Sink_Klima_Q_I_fac.September =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / Nutzung_an_Tagen * -1
                        End If

                    Case VarNutzung.WE
                        ' Only the weekend mittel value is tested here. A negative normal value
                        ' alone produces no weekend design value.
                        If .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel < 0 Then
                            Berechnung_Sink_Klima_Q_I_fac.Juli =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / Nutzung_an_Tagen * -1
                            Berechnung_Sink_Klima_Q_I_fac.September =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * .Nettoflaeche / Nutzung_an_Tagen * -1
                        End If
                End Select
            ' Reached only for Waermezufuhr 2. For any other level outside 0 to 2, July and
            ' September stay at their reset values.
            ElseIf .Waermezufuhr = 2 Then
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        If .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch < 0 Then
                            ' Hoch design trace: a value of -6 with 60 of net area and a duration
                            ' of 12 gives -6 * 60 / 12 * -1 = 30.
                            Berechnung_Sink_Klima_Q_I_fac.Juli =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / Nutzung_an_Tagen * -1
                            Berechnung_Sink_Klima_Q_I_fac.September =
                            .Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / Nutzung_an_Tagen * -1
                        End If

                    Case VarNutzung.WE
                        ' Only the weekend hoch column is tested for weekend use at this level.
                        If .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch < 0 Then
                            Berechnung_Sink_Klima_Q_I_fac.Juli =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / Nutzung_an_Tagen * -1
                            ' As in every design branch, September repeats the July value, and no
                            ' other month or Jahr is written.
                            Berechnung_Sink_Klima_Q_I_fac.September =
                            .Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * .Nettoflaeche / Nutzung_an_Tagen * -1
                        End If
                End Select
            End If
        End With
    End Function

    Public Function Berechnung_Sink_Q_I_goods(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As DLL_Structure.Class_Structure.VarErgebnisse

    End Function

    Public Function Berechnung_Sink_Klima_Q_I_goods(ByVal Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse

    End Function

    Public Function Berechnung_Sink_Q_L_WB(ByVal Nutzung As VarNutzung, ByVal Anteil As Single) As DLL_Structure.Class_Structure.VarErgebnisse

    End Function


    Public Function Berechnung_Sink_Klima_Q_L_WB(ByVal Nutzung As VarNutzung, ByVal Anteil As Single) As DLL_Structure.Class_Structure.VarErgebnisse

    End Function
End Class
