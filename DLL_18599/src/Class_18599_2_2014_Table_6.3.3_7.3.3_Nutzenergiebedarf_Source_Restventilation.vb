' Turns a zone's per-area internal-gain profile values into VarErgebnisse month records, reading
' the shared DLL_Zone object for every input except the month day counts. The monthly calculation
' picks one profile value by the zone's Waermezufuhr level (0, 1 or 2) and by the usage kind (Nutz
' or WE). It scales that value by net floor area, the days of each month from Konstante, a balance
' factor and a percent share, then adds the months into Jahr. The Klima variant makes the same
' choice but divides by a daily RLT operating duration and fills only July and September.
' Q_L_source_h gives Nullnummer(0) on the first pass and, on later passes, the per-usage sums
' stored on the zone.
Partial Public Class Class_18599_2_2014
    ''' <summary>
    ''' Builds twelve monthly values plus their sum for one usage kind. Aktiv switches the whole
    ''' calculation on or off, Bilanzanteil is applied as a plain factor and Anteil as a percentage.
    ''' Both factors multiply every month in the same way, so halving either one halves every month
    ''' and Jahr.
    ''' </summary>
    Function Berechnung_Source_Q_L_source_fac(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal Aktiv As Boolean, ByVal Anteil As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        Dim Ergebnisse As DLL_Structure.Class_Structure.VarErgebnisse
        ' The record starts from Nullnummer(0). It is returned unchanged when Aktiv is False, when
        ' the level is not 0, 1 or 2, when the usage is neither Nutz nor WE, or when the selected
        ' profile value is not positive.
        Ergebnisse = Nullnummer(0)
        ' Aktiv is checked once, before any selection; when it is False, neither the level nor the
        ' profiles are read.
        If Aktiv Then
            ' The zone's level selects which profile field (tief, mittel or hoch) feeds the
            ' formula. The six branches below differ only in that field and in whether the normal
            ' or the WE profile is read.
            Select Case DLL_Zone.Waermezufuhr
                Case 0      'tief
                    ' Nutz reads Nutzungsprofil_Normal and WE reads Nutzungsprofil_WE, so one zone
                    ' yields separate results for the two usage kinds from the same formula.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' A zero or negative profile value skips the branch, so the months and
                            ' Jahr keep what Nullnummer(0) returned instead of becoming zero or
                            ' negative products.
                            If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief > 0 Then
                                'gleichbleibende Heizleitung nach Nutzungsdauer und Anteil
                                Ergebnisse.Januar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                                ' Each month repeats the January formula with its own day count:
                                ' value times net area divided by 1000, times days, times
                                ' Bilanzanteil, times Anteil/100. Example: value 10, area 200,
                                ' Anzahl_Tage.Februar 28, Bilanzanteil 0.5 and Anteil 50 give
                                ' 10*200/1000 = 2, then *28 = 56, *0.5 = 28, *0.5 = 14.
                                Ergebnisse.Februar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                                ' Every factor except Konstante.Anzahl_Tage is the same in all
                                ' twelve months. A month with 31 days therefore gets 31/28 of a
                                ' 28-day month's value.
                                Ergebnisse.Maerz = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.April = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Mai = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Juni = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.August = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Oktober = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.November = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Dezember = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                                ' Jahr is summed from the months just written, so it must stay
                                ' after the twelve assignments. With the example factors and day
                                ' counts totalling 365, Jahr is 2*365*0.5*0.5 = 182.5.
                                Ergebnisse.Jahr = Ergebnisse.Januar + Ergebnisse.Februar + Ergebnisse.Maerz + Ergebnisse.April + Ergebnisse.Mai + Ergebnisse.Juni + Ergebnisse.Juli + Ergebnisse.August + Ergebnisse.September + Ergebnisse.Oktober + Ergebnisse.November + Ergebnisse.Dezember
                            End If
                        Case VarNutzung.WE
                            ' Applies the Nutz formula to the WE profile's tief value. Its own
                            ' positivity check means that a WE profile without a value yields the
                            ' starting record, even when the normal profile has one.
                            If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief > 0 Then
                                'gleichbleibende Heizleitung nach Nutzungsdauer und Anteil
                                Ergebnisse.Januar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Februar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Maerz = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.April = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Mai = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Juni = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.August = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Oktober = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.November = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Dezember = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                                ' Jahr again sums the twelve WE months written just above, so
                                ' within Single rounding it equals their total.
                                Ergebnisse.Jahr = Ergebnisse.Januar + Ergebnisse.Februar + Ergebnisse.Maerz + Ergebnisse.April + Ergebnisse.Mai + Ergebnisse.Juni + Ergebnisse.Juli + Ergebnisse.August + Ergebnisse.September + Ergebnisse.Oktober + Ergebnisse.November + Ergebnisse.Dezember
                            End If
                    End Select
                ' Level 1 uses the mittel fields of the chosen profile. The formula and the Jahr
                ' summation are the same as for level 0.
                Case 1      'mittel
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' Positivity check on the normal profile's mittel value; when it
                            ' fails, the result keeps the Nullnummer(0) values.
                            If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel > 0 Then
                                'gleichbleibende Heizleitung nach Nutzungsdauer und Anteil
                                Ergebnisse.Januar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Februar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Maerz = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.April = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Mai = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Juni = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.August = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Oktober = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.November = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Dezember = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                                ' Yearly total for level 1 normal usage, summed only after all
                                ' twelve months are set.
                                Ergebnisse.Jahr = Ergebnisse.Januar + Ergebnisse.Februar + Ergebnisse.Maerz + Ergebnisse.April + Ergebnisse.Mai + Ergebnisse.Juni + Ergebnisse.Juli + Ergebnisse.August + Ergebnisse.September + Ergebnisse.Oktober + Ergebnisse.November + Ergebnisse.Dezember
                            End If
                        Case VarNutzung.WE
                            ' WE counterpart for level 1. Bilanzanteil and Anteil act in the same
                            ' way, so an Anteil of 0 gives zero in every month even when the
                            ' profile value is positive.
                            If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel > 0 Then
                                'gleichbleibende Heizleitung nach Nutzungsdauer und Anteil
                                Ergebnisse.Januar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Februar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Maerz = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.April = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Mai = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Juni = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.August = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Oktober = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.November = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Dezember = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Jahr = Ergebnisse.Januar + Ergebnisse.Februar + Ergebnisse.Maerz + Ergebnisse.April + Ergebnisse.Mai + Ergebnisse.Juni + Ergebnisse.Juli + Ergebnisse.August + Ergebnisse.September + Ergebnisse.Oktober + Ergebnisse.November + Ergebnisse.Dezember
                            End If
                    End Select
                ' Level 2 uses the hoch fields. Any other Waermezufuhr value matches no Case, and
                ' the starting record is returned.
                Case 2      'hoch
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' Positivity check on the normal profile's hoch value before the
                            ' twelve monthly products are formed.
                            If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch > 0 Then
                                'gleichbleibende Heizleitung nach Nutzungsdauer und Anteil
                                Ergebnisse.Januar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Februar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Maerz = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.April = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Mai = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Juni = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.August = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Oktober = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.November = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Dezember = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Jahr = Ergebnisse.Januar + Ergebnisse.Februar + Ergebnisse.Maerz + Ergebnisse.April + Ergebnisse.Mai + Ergebnisse.Juni + Ergebnisse.Juli + Ergebnisse.August + Ergebnisse.September + Ergebnisse.Oktober + Ergebnisse.November + Ergebnisse.Dezember
                            End If
                        Case VarNutzung.WE
                            ' WE counterpart for level 2, with the same day-count scaling, balance
                            ' factor and percent share as the other five branches.
                            If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch > 0 Then
                                'gleichbleibende Heizleitung nach Nutzungsdauer und Anteil
                                Ergebnisse.Januar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Februar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Maerz = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.April = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Mai = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Juni = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.August = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Oktober = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.November = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Dezember = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                                Ergebnisse.Jahr = Ergebnisse.Januar + Ergebnisse.Februar + Ergebnisse.Maerz + Ergebnisse.April + Ergebnisse.Mai + Ergebnisse.Juni + Ergebnisse.Juli + Ergebnisse.August + Ergebnisse.September + Ergebnisse.Oktober + Ergebnisse.November + Ergebnisse.Dezember
                            End If
                    End Select
            End Select
        End If
        ' The record is returned whether or not a branch wrote to it. Callers can tell an inactive
        ' or unmatched case only by its contents.
        Berechnung_Source_Q_L_source_fac = Ergebnisse
    End Function
    ''' <summary>
    ''' Gives a value per unit of operating duration for July and September only, using the same
    ''' level and usage choice. It has no day counts, no 1000 divisor, no balance factor, no share
    ''' and no Aktiv switch.
    ''' </summary>
    Function Berechnung_Source_Klima_Q_L_source_fac(ByVal Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Daily RLT operating duration for the chosen usage; it is the divisor of every value this
        ' function writes.
        Dim Nutzungsdauer As Single
        ' A usage other than Nutz or WE leaves Nutzungsdauer at 0. The inner selections below then
        ' match nothing either, so no division by it takes place.
        Select Case Nutzung
            Case VarNutzung.Nutz
                ' Berechnung_Nutzungsdauer turns the normal profile's RLT start and end times into
                ' the duration.
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
            Case VarNutzung.WE
                ' The WE profile's own RLT times give the duration for WE, so the two usage kinds
                ' can have different divisors.
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
        End Select

        Dim Ergebnisse As DLL_Structure.Class_Structure.VarErgebnisse
        ' Starts from Nullnummer(0). Only July and September are written later, so the other
        ' months and Jahr keep their starting values.
        Ergebnisse = Nullnummer(0)
        ' Same three-level selection as in the monthly function; a level outside 0 to 2 returns
        ' the starting record.
        Select Case DLL_Zone.Waermezufuhr
            Case 0      'tief
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Only a positive normal tief value is divided by the duration; otherwise
                        ' both months keep their starting values.
                        If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief > 0 Then
                            'gleichbleibende Heizleitung nach Nutzungsdauer und Anteil
                            Ergebnisse.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / Nutzungsdauer
                            ' September receives the same value as July: profile value times net
                            ' area divided by the duration. Example: value 10, area 200 and a
                            ' duration of 10 give 10*200/10 = 200 for both months.
                            Ergebnisse.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / Nutzungsdauer
                        End If
                    Case VarNutzung.WE
                        ' WE counterpart of the tief branch, divided by the duration taken from
                        ' the WE profile's RLT times.
                        If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief > 0 Then
                            'gleichbleibende Heizleitung nach Nutzungsdauer und Anteil
                            Ergebnisse.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / Nutzungsdauer
                            Ergebnisse.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / Nutzungsdauer
                        End If
                End Select
            ' Level 1 branch: the mittel values are used with the same two-month assignment.
            Case 1      'mittel
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel > 0 Then
                            'gleichbleibende Heizleitung nach Nutzungsdauer und Anteil
                            Ergebnisse.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / Nutzungsdauer
                            ' Same value as July: the mittel value times area over the duration.
                            Ergebnisse.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / Nutzungsdauer
                        End If
                    Case VarNutzung.WE
                        If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel > 0 Then
                            'gleichbleibende Heizleitung nach Nutzungsdauer und Anteil
                            Ergebnisse.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / Nutzungsdauer
                            Ergebnisse.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / Nutzungsdauer
                        End If
                End Select
            ' Level 2 branch: the hoch values are used, otherwise identical to the other levels.
            Case 2      'hoch
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch > 0 Then
                            'gleichbleibende Heizleitung nach Nutzungsdauer und Anteil
                            Ergebnisse.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / Nutzungsdauer
                            Ergebnisse.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / Nutzungsdauer
                        End If
                    Case VarNutzung.WE
                        If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch > 0 Then
                            'gleichbleibende Heizleitung nach Nutzungsdauer und Anteil
                            Ergebnisse.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / Nutzungsdauer
                            ' The WE hoch value over the WE duration, again written only to July
                            ' and September.
                            Ergebnisse.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / Nutzungsdauer
                        End If
                End Select
        End Select

        ' Jahr is not recomputed here, so it keeps whatever Nullnummer(0) put there and does not
        ' follow the two filled months.
        Berechnung_Source_Klima_Q_L_source_fac = Ergebnisse
    End Function
    Function Berechnung_Source_Q_L_source_goods(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal Aktiv As Boolean, ByVal Anteil As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        If Aktiv Then
        End If
    End Function
    Function Berechnung_Source_Klima_Q_L_source_goods(ByVal Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse
    End Function
    ''' <summary>
    ''' Chooses its result by pass number. Pass 1 gives Nullnummer(0); later passes give a sum
    ''' stored on the zone for the chosen usage kind.
    ''' </summary>
    Function Berechnung_Source_Q_L_source_h(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single, ByVal Anzahl_Durchlauf As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        ' Within the With block, the leading-dot fields read from DLL_Zone.
        With DLL_Zone
            ' Anzahl_Durchlauf is a Single compared by value. Case 1 matches exactly 1 and values
            ' above 1 take the second branch. Values below 1 match neither, so nothing is assigned
            ' and the function returns the default value of VarErgebnisse.
            Select Case Anzahl_Durchlauf
                Case 1
                    ' On the first pass the result is Nullnummer(0), so the zone's stored sums do
                    ' not enter it.
                    Berechnung_Source_Q_L_source_h = Nullnummer(0)
                ' From pass 2 on, for example with Anzahl_Durchlauf 2 or 3, the result is taken
                ' from the zone instead of being calculated here.
                Case Is > 1
                    ' The usage kind selects which of the two stored zone sums is returned.
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' Nutz returns the zone's normal-usage sum as it stands at the moment
                            ' of the call, so it reflects whatever earlier code stored in that
                            ' field.
                            Berechnung_Source_Q_L_source_h = .Summe_ungeregelte_Waermeertraege_Source_Normal
                        Case VarNutzung.WE
                            ' WE returns the WE sum. Any other usage kind assigns nothing, and the
                            ' default VarErgebnisse is returned.
                            Berechnung_Source_Q_L_source_h = .Summe_ungeregelte_Waermeertraege_Source_WE
                    End Select

            End Select

        End With
    End Function
End Class
