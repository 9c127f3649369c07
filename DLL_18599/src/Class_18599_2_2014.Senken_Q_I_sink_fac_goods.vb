' Turns negative internal heat input values from a zone's usage profiles into positive heat-sink
' values, giving one value per month plus a yearly total. Both filled functions read the shared
' DLL_Zone state. DLL_Zone.Waermezufuhr picks the tief, mittel or hoch field (levels 0, 1 and 2),
' and the Nutzung argument picks Nutzungsprofil_Normal or Nutzungsprofil_WE.
' Berechnung_Sink_Q_I_sink_fac scales the chosen value by net floor area, days per month and a
' balance share. Berechnung_Sink_Klima_Q_I_sink_fac instead divides it by a daily duration derived
' from the profile's RLT operating times and fills only July and September. DLL_Zone must be
' populated before either is called, and a profile value of zero or above leaves the result at its
' initial state.
Imports DLL_Structure
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2014

    ''' <summary>
    ''' Returns, for the profile picked by Nutzung and the level picked by DLL_Zone.Waermezufuhr,
    ''' each month's value * Nettoflaeche / 1000 * that month's day count * Bilanzanteil, negated so
    ''' that a negative profile value yields a positive sink. Bilanzanteil scales every month, and
    ''' hence Jahr, linearly: 0 gives zeros in the computed branch and 1 gives the full amount.
    ''' </summary>
    Public Function Berechnung_Sink_Q_I_sink_fac(Nutzung As VarNutzung, Bilanzanteil As Single) As VarErgebnisse
        ' The result starts from Nullnummer(0). Any combination not handled below returns that
        ' initial value unchanged for all months and Jahr: a Waermezufuhr other than 0, 1 or 2, a
        ' Nutzung other than Nutz or WE, or a profile value that is not negative.
        Berechnung_Sink_Q_I_sink_fac = Nullnummer(0)

        'Arbeitshilfen
        Select Case DLL_Zone.Waermezufuhr
            ' Level 0 reads the _tief field of the profile. Levels 1 and 2 below use _mittel and
            ' _hoch with otherwise identical formulas, so any change to the formula has to be
            ' repeated in all six branches to keep them consistent.
            Case 0
                ' Nutz uses Nutzungsprofil_Normal and WE uses Nutzungsprofil_WE; the rest of each
                ' branch is the same.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Only a strictly negative value counts as a sink. Zero or positive values
                        ' skip the whole block, including the Jahr sum, so a positive input never
                        ' produces a negative sink value.
                        If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief < 0 Then

                            ' Worked example: a value of -20 with Nettoflaeche 500 gives -20 * 500
                            ' / 1000 = -10. If Konstante.Anzahl_Tage.Januar is 31 and Bilanzanteil
                            ' is 0.5, that becomes -10 * 31 * 0.5 = -155, and the final * -1 turns
                            ' it into a sink of 155.
                            Berechnung_Sink_Q_I_sink_fac.Januar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Februar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Maerz = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.April = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Mai = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Juni = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.August = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Oktober = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.November = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * -1
                            ' The months differ only in their Konstante.Anzahl_Tage entry, so the
                            ' twelve results are proportional to the day counts stored there.
                            Berechnung_Sink_Q_I_sink_fac.Dezember = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * -1

                            ' Jahr is summed after all twelve months are written, so it equals
                            ' their total. It is computed only inside this guard, so a skipped
                            ' branch leaves Jahr at its Nullnummer(0) value as well.
                            Berechnung_Sink_Q_I_sink_fac.Jahr =
                                Berechnung_Sink_Q_I_sink_fac.Januar + Berechnung_Sink_Q_I_sink_fac.Februar + Berechnung_Sink_Q_I_sink_fac.Maerz + Berechnung_Sink_Q_I_sink_fac.April + Berechnung_Sink_Q_I_sink_fac.Mai + Berechnung_Sink_Q_I_sink_fac.Juni +
                                Berechnung_Sink_Q_I_sink_fac.Juli + Berechnung_Sink_Q_I_sink_fac.August + Berechnung_Sink_Q_I_sink_fac.September + Berechnung_Sink_Q_I_sink_fac.Oktober + Berechnung_Sink_Q_I_sink_fac.November + Berechnung_Sink_Q_I_sink_fac.Dezember
                        End If
                    ' Same computation as for Nutz, but every term reads Nutzungsprofil_WE. A zone
                    ' whose two profiles differ therefore gets different sinks at the same level.
                    Case VarNutzung.WE

                        ' The sign test uses the WE profile's own _tief value, independent of
                        ' whether the Normal profile's value is negative.
                        If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief < 0 Then
                            Berechnung_Sink_Q_I_sink_fac.Januar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Februar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Maerz = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.April = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Mai = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Juni = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.August = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Oktober = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.November = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Dezember = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * -1

                            Berechnung_Sink_Q_I_sink_fac.Jahr =
                                Berechnung_Sink_Q_I_sink_fac.Januar + Berechnung_Sink_Q_I_sink_fac.Februar + Berechnung_Sink_Q_I_sink_fac.Maerz + Berechnung_Sink_Q_I_sink_fac.April + Berechnung_Sink_Q_I_sink_fac.Mai + Berechnung_Sink_Q_I_sink_fac.Juni +
                                Berechnung_Sink_Q_I_sink_fac.Juli + Berechnung_Sink_Q_I_sink_fac.August + Berechnung_Sink_Q_I_sink_fac.September + Berechnung_Sink_Q_I_sink_fac.Oktober + Berechnung_Sink_Q_I_sink_fac.November + Berechnung_Sink_Q_I_sink_fac.Dezember
                        End If
                End Select

            ' Level 1 selects the _mittel field for both the guard and the monthly products, so
            ' the guard and the formula always look at the same value.
            Case 1

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' A negative _mittel value enables the twelve monthly products below. For
                        ' example, -8 with Nettoflaeche 250 gives -8 * 250 / 1000 = -2 before the
                        ' day count and Bilanzanteil are applied.
                        If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel < 0 Then

                            Berechnung_Sink_Q_I_sink_fac.Januar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Februar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Maerz = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.April = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Mai = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Juni = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.August = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Oktober = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.November = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Dezember = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * -1

                            Berechnung_Sink_Q_I_sink_fac.Jahr =
                                Berechnung_Sink_Q_I_sink_fac.Januar + Berechnung_Sink_Q_I_sink_fac.Februar + Berechnung_Sink_Q_I_sink_fac.Maerz + Berechnung_Sink_Q_I_sink_fac.April + Berechnung_Sink_Q_I_sink_fac.Mai + Berechnung_Sink_Q_I_sink_fac.Juni +
                                Berechnung_Sink_Q_I_sink_fac.Juli + Berechnung_Sink_Q_I_sink_fac.August + Berechnung_Sink_Q_I_sink_fac.September + Berechnung_Sink_Q_I_sink_fac.Oktober + Berechnung_Sink_Q_I_sink_fac.November + Berechnung_Sink_Q_I_sink_fac.Dezember
                        End If

                    ' For WE at level 1, both the guard and the factors use
                    ' Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel.
                    Case VarNutzung.WE

                        If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel < 0 Then
                            Berechnung_Sink_Q_I_sink_fac.Januar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Februar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Maerz = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.April = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Mai = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Juni = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.August = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Oktober = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.November = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * -1
                            Berechnung_Sink_Q_I_sink_fac.Dezember = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * -1

                            Berechnung_Sink_Q_I_sink_fac.Jahr =
                                Berechnung_Sink_Q_I_sink_fac.Januar + Berechnung_Sink_Q_I_sink_fac.Februar + Berechnung_Sink_Q_I_sink_fac.Maerz + Berechnung_Sink_Q_I_sink_fac.April + Berechnung_Sink_Q_I_sink_fac.Mai + Berechnung_Sink_Q_I_sink_fac.Juni +
                                Berechnung_Sink_Q_I_sink_fac.Juli + Berechnung_Sink_Q_I_sink_fac.August + Berechnung_Sink_Q_I_sink_fac.September + Berechnung_Sink_Q_I_sink_fac.Oktober + Berechnung_Sink_Q_I_sink_fac.November + Berechnung_Sink_Q_I_sink_fac.Dezember
                        End If

                End Select

            ' Level 2 is the last level handled. A Waermezufuhr of 3 or more, or below 0, matches
            ' no Case, and the function returns the Nullnummer(0) value.
            Case 2
                Select Case Nutzung
                    Case VarNutzung.Nutz

                        If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch < 0 Then

                            ' Same formula as levels 0 and 1, using the _hoch field. The
                            ' multiplications and the division by 1000 are evaluated left to
                            ' right, so each month equals value * Nettoflaeche * day count *
                            ' Bilanzanteil / 1000 with the sign flipped.
                            Berechnung_Sink_Q_I_sink_fac.Januar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.Februar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.Maerz = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.April = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.April * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.Mai = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.Juni = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.August = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.August * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.September * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.Oktober = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.November = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.November * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.Dezember = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil *-1

                            ' Take d = value * Nettoflaeche / 1000 * Bilanzanteil * -1. Jahr then
                            ' equals d times the sum of all twelve Konstante.Anzahl_Tage entries,
                            ' for example 365 * d if those entries add up to 365.
                            Berechnung_Sink_Q_I_sink_fac.Jahr =
                               Berechnung_Sink_Q_I_sink_fac.Januar + Berechnung_Sink_Q_I_sink_fac.Februar + Berechnung_Sink_Q_I_sink_fac.Maerz + Berechnung_Sink_Q_I_sink_fac.April + Berechnung_Sink_Q_I_sink_fac.Mai + Berechnung_Sink_Q_I_sink_fac.Juni +
                               Berechnung_Sink_Q_I_sink_fac.Juli + Berechnung_Sink_Q_I_sink_fac.August + Berechnung_Sink_Q_I_sink_fac.September + Berechnung_Sink_Q_I_sink_fac.Oktober + Berechnung_Sink_Q_I_sink_fac.November + Berechnung_Sink_Q_I_sink_fac.Dezember
                        End If

                    ' WE at level 2 mirrors the Nutz branch, reading Nutzungsprofil_WE instead.
                    Case VarNutzung.WE

                        If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch < 0 Then
                            Berechnung_Sink_Q_I_sink_fac.Januar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.Februar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.Maerz = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.April = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.April * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.Mai = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.Juni = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.August = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.August * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.September * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.Oktober = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.November = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.November * Bilanzanteil *-1
                            Berechnung_Sink_Q_I_sink_fac.Dezember = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche /1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil *-1

                            Berechnung_Sink_Q_I_sink_fac.Jahr =
                                      Berechnung_Sink_Q_I_sink_fac.Januar + Berechnung_Sink_Q_I_sink_fac.Februar + Berechnung_Sink_Q_I_sink_fac.Maerz + Berechnung_Sink_Q_I_sink_fac.April + Berechnung_Sink_Q_I_sink_fac.Mai + Berechnung_Sink_Q_I_sink_fac.Juni +
                                      Berechnung_Sink_Q_I_sink_fac.Juli + Berechnung_Sink_Q_I_sink_fac.August + Berechnung_Sink_Q_I_sink_fac.September + Berechnung_Sink_Q_I_sink_fac.Oktober + Berechnung_Sink_Q_I_sink_fac.November + Berechnung_Sink_Q_I_sink_fac.Dezember
                        End If

                End Select
        End Select
    End Function

    ''' <summary>
    ''' Returns a result with only Juli and September set, each the negated profile value *
    ''' Nettoflaeche divided by the daily duration of the profile's RLT operating times. Unlike
    ''' Berechnung_Sink_Q_I_sink_fac, it takes no Bilanzanteil and applies no day counts or /1000.
    ''' It never writes Jahr or the other ten months, so they keep the value from Nullnummer(0).
    ''' </summary>
    Public Function Berechnung_Sink_Klima_Q_I_sink_fac(Nutzung As VarNutzung) As VarErgebnisse

        ' A local Single starts at 0 in Visual Basic, so this stays 0 if Nutzung is neither Nutz
        ' nor WE. In that case the later Select Case on Nutzung also matches nothing, so no
        ' division by this 0 takes place.
        Dim Nutzungsdauer As Single

        ' Nutzungsdauer is computed from the RLT start and end times of the profile chosen by
        ' Nutzung. This happens before the level is checked and regardless of the sign test.
        Select Case Nutzung
            Case VarNutzung.Nutz
                ' Berechnung_Nutzungsdauer receives the start (von) and end (bis) of the Normal
                ' profile's daily RLT operation, and its result becomes the divisor for Juli and
                ' September below.
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
            Case VarNutzung.WE
                ' The WE branch passes the WE profile's own RLT times, so the two profiles can
                ' have different divisors.
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
        End Select

        ' Initialised after Nutzungsdauer is known; every field not written below keeps the
        ' Nullnummer(0) value.
        Berechnung_Sink_Klima_Q_I_sink_fac = Nullnummer(0)

        ' Levels 0, 1 and 2 map to _tief, _mittel and _hoch as in Berechnung_Sink_Q_I_sink_fac;
        ' any other level returns the initial value.
        Select Case DLL_Zone.Waermezufuhr
            Case 0
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Uses the same strictly negative guard as the monthly calculation, so
                        ' both functions treat the same profile values as sinks.
                        If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief < 0 Then
                            ' Worked example: a value of -20 with Nettoflaeche 500 and
                            ' Nutzungsdauer 10 gives -20 * 500 / 10 = -1000, negated to 1000.
                            ' Since Nutzungsdauer is a Single, "/" gives a floating-point result,
                            ' so a Nutzungsdauer of 0 produces an infinite value rather than an
                            ' exception.
                            Berechnung_Sink_Klima_Q_I_sink_fac.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / Nutzungsdauer * -1
                            ' September receives the same value as Juli. No other month is set, so
                            ' callers reading other months get the initial value.
                            Berechnung_Sink_Klima_Q_I_sink_fac.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / Nutzungsdauer * -1
                        End If

                    ' WE reads both the guard and the product from Nutzungsprofil_WE and divides
                    ' by the WE Nutzungsdauer computed above.
                    Case VarNutzung.WE
                        If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief < 0 Then
                            Berechnung_Sink_Klima_Q_I_sink_fac.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / Nutzungsdauer * -1
                            Berechnung_Sink_Klima_Q_I_sink_fac.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / Nutzungsdauer * -1
                        End If
                End Select

            ' Level 1 uses the _mittel field. A value of -8 with Nettoflaeche 250 and
            ' Nutzungsdauer 12 yields -8 * 250 / 12, about -166.67, which is stored as about
            ' 166.67.
            Case 1
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel < 0 Then
                            ' There is no /1000 here, unlike in Berechnung_Sink_Q_I_sink_fac, so
                            ' the two functions give results on different scales for the same
                            ' profile value and area.
                            Berechnung_Sink_Klima_Q_I_sink_fac.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / Nutzungsdauer * -1
                            Berechnung_Sink_Klima_Q_I_sink_fac.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / Nutzungsdauer * -1
                        End If
                    Case VarNutzung.WE
                        If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel < 0 Then
                            Berechnung_Sink_Klima_Q_I_sink_fac.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / Nutzungsdauer * -1
                            Berechnung_Sink_Klima_Q_I_sink_fac.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / Nutzungsdauer * -1
                        End If
                End Select

            ' Level 2 uses the _hoch field and is the highest level handled.
            Case 2
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch < 0 Then
                            ' Juli and September come from the same expression, so they are always
                            ' equal whenever this branch runs.
                            Berechnung_Sink_Klima_Q_I_sink_fac.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / Nutzungsdauer * -1
                            Berechnung_Sink_Klima_Q_I_sink_fac.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / Nutzungsdauer * -1
                        End If

                    ' WE at level 2 combines Nutzungsprofil_WE's _hoch value with the WE
                    ' Nutzungsdauer.
                    Case VarNutzung.WE
                        If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch < 0 Then
                            Berechnung_Sink_Klima_Q_I_sink_fac.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / Nutzungsdauer * -1
                            Berechnung_Sink_Klima_Q_I_sink_fac.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / Nutzungsdauer * -1
                        End If
                End Select
        End Select
    End Function

    Public Function Berechnung_Sink_Q_I_sink_goods(Nutzung As VarNutzung, Bilanzanteil As Single) As VarErgebnisse


    End Function

    Public Function Berechnung_Sink_Klima_Q_I_sink_goods(Nutzung As VarNutzung) As VarErgebnisse

    End Function

End Class
