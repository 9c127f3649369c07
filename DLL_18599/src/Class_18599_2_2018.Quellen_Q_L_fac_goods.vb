Partial Public Class Class_18599_2_2018

    ''' <summary>
    ''' Anteil is a percentage and is divided by 100, while Bilanzanteil is applied as a plain
    ''' factor. Passing Anteil as a fraction such as 0.5 would make every result a hundred times too
    ''' small.
    ''' </summary>
    Public Function Berechnung_Source_Q_L_fac(Nutzung As VarNutzung, Bilanzanteil As Single, Aktiv As Boolean, Anteil As Single) As DLL_Structure.Class_Structure.VarErgebnisse

        ' Q_L_fac starts from Nullnummer(0) and is returned unchanged in several cases: Aktiv is
        ' False, Waermezufuhr is not 0, 1 or 2, Nutzung is neither Nutz nor WE, or the selected
        ' profile value is zero or negative.
        Dim Q_L_fac = Nullnummer(0)

        ' With Aktiv False no branch runs, so the caller gets the starting value back instead of a
        ' gain.
        If Aktiv = True Then
            ' Waermezufuhr picks which profile value is used: 0 reads the _tief field, 1 the
            ' _mittel field and 2 the _hoch field. Any other value matches no case.
            Select Case DLL_Zone.Waermezufuhr

                Case 0 'Geringe Grundlast
                    Select Case Nutzung

                        ' The outer Select Case picks the load level and the inner one picks the
                        ' profile, so each level has exactly two branches. Nutz reads
                        ' Nutzungsprofil_Normal and WE reads Nutzungsprofil_WE. The gate and the
                        ' twelve month lines of a branch must read the same profile field.
                        ' Otherwise a positive gate could let a zero or negative source value
                        ' through.
                        Case VarNutzung.Nutz
                            ' Only a positive profile value is spread over the months. A zero or
                            ' negative value leaves all months and Jahr at the starting value.
                            If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief > 0 Then
                                ' Each monthly gain is the zone value for this load level ×
                                ' Nettoflaeche / 1000 × days in the month × Bilanzanteil × (Anteil
                                ' / 100). Example: 5 × 200 / 1000 = 1, × 31 days = 31, ×
                                ' Bilanzanteil 1 × (50 / 100) = 15.5. All six branches repeat this
                                ' pattern, and only the source value and day count change. A
                                ' change to the formula has to be made in all 72 month lines.
                                Q_L_fac.Januar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                                ' Example if Konstante.Anzahl_Tage.Februar holds 28, with the
                                ' figures used for January: 1 × 28 = 28, then × 1 × 0.5 = 14. Only
                                ' the day count differs from January. So the ratio of any two
                                ' months' gains equals the ratio of their day counts.
                                Q_L_fac.Februar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Maerz = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.April = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                                ' Visual Basic evaluates * and / left to right. So source value ×
                                ' Nettoflaeche is formed before the /1000, and the product is then
                                ' scaled by the day count. Visual Basic's / is floating-point
                                ' division, so neither /1000 nor Anteil / 100 truncates, even when
                                ' a factor holds a whole number.
                                Q_L_fac.Mai = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Juni = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                                ' The gate tests only the profile value. Nettoflaeche,
                                ' Bilanzanteil and Anteil are used as given. If any of them is
                                ' zero, every month becomes zero even though the gate passed. If
                                ' one of them is negative, every month turns negative.
                                Q_L_fac.August = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Oktober = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.November = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                                ' December is the last month written before the sum. Moving the
                                ' Jahr line above any month assignment would make Jahr miss that
                                ' month's gain, because Jahr reads the month fields and not the
                                ' formula.
                                Q_L_fac.Dezember = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                                ' Jahr is the sum of the twelve months set above, so it must stay
                                ' after them. It is only written inside this gate. When the gate
                                ' fails, Jahr keeps its starting value like every month.
                                Q_L_fac.Jahr = Q_L_fac.Januar + Q_L_fac.Februar + Q_L_fac.Maerz + Q_L_fac.April + Q_L_fac.Mai + Q_L_fac.Juni + Q_L_fac.Juli + Q_L_fac.August + Q_L_fac.September + Q_L_fac.Oktober + Q_L_fac.November + Q_L_fac.Dezember
                            End If
                        ' The WE branches read Nutzungsprofil_WE instead of Nutzungsprofil_Normal,
                        ' with the same formula and day counts.
                        Case VarNutzung.WE
                            ' This gate reads the WE profile's _tief field, independently of the
                            ' Normal profile. A zone whose Normal value is positive but whose WE
                            ' value is zero or negative gets a filled result for Nutz. For WE it
                            ' gets the starting value back.
                            If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief > 0 Then
                                ' Example for January with a WE _tief value of 2, Nettoflaeche 500
                                ' and 31 days: 2 × 500 / 1000 = 1, × 31 = 31, × Bilanzanteil 0.8 ×
                                ' (100 / 100) = 24.8.
                                Q_L_fac.Januar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Februar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Maerz = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.April = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Mai = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Juni = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.August = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Oktober = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.November = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Dezember = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                                ' Every month is the same per-day gain times its own day count. So
                                ' Jahr works out to that per-day gain times the sum of the twelve
                                ' day counts, apart from floating-point rounding in the eleven
                                ' additions.
                                Q_L_fac.Jahr = Q_L_fac.Januar + Q_L_fac.Februar + Q_L_fac.Maerz + Q_L_fac.April + Q_L_fac.Mai + Q_L_fac.Juni + Q_L_fac.Juli + Q_L_fac.August + Q_L_fac.September + Q_L_fac.Oktober + Q_L_fac.November + Q_L_fac.Dezember
                            End If

                    End Select

                ' Load level 1 has the same structure as level 0 but reads the _mittel fields. The
                ' levels exclude one another, so one call reads exactly one profile field and
                ' never mixes _tief, _mittel and _hoch values.
                Case 1
                    Select Case Nutzung
                        Case VarNutzung.Nutz

                            ' The _mittel gate works like the _tief gate. A zero or negative
                            ' _mittel value leaves the result untouched, even if the _tief or
                            ' _hoch value of the same profile is positive. The other levels are
                            ' never consulted as a fallback.
                            If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel > 0 Then
                                ' Example with a _mittel value of 8, Nettoflaeche 100 and 31 days:
                                ' 8 × 100 / 1000 = 0.8, × 31 = 24.8, × Bilanzanteil 0.5 × (100 /
                                ' 100) = 12.4.
                                Q_L_fac.Januar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Februar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Maerz = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.April = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Mai = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Juni = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.August = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Oktober = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.November = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Dezember = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                                ' The yearly sum for the _mittel level is built the same way as
                                ' for _tief. It depends only on the twelve month fields just
                                ' written, so it stays consistent with them as long as it follows
                                ' them.
                                Q_L_fac.Jahr = Q_L_fac.Januar + Q_L_fac.Februar + Q_L_fac.Maerz + Q_L_fac.April + Q_L_fac.Mai + Q_L_fac.Juni + Q_L_fac.Juli + Q_L_fac.August + Q_L_fac.September + Q_L_fac.Oktober + Q_L_fac.November + Q_L_fac.Dezember
                            End If
                        ' The WE case under level 1 reads Nutzungsprofil_WE's _mittel field. Nutz
                        ' and WE are chosen by the caller's Nutzung argument, not by anything
                        ' stored in the zone.
                        Case VarNutzung.WE
                            If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel > 0 Then
                                ' Example with a WE _mittel value of 4, Nettoflaeche 250 and 31
                                ' days: 4 × 250 / 1000 = 1, × 31 = 31, × Bilanzanteil 1 × (40 /
                                ' 100) = 12.4.
                                Q_L_fac.Januar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Februar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Maerz = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.April = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Mai = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Juni = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.August = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Oktober = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.November = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Dezember = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Jahr = Q_L_fac.Januar + Q_L_fac.Februar + Q_L_fac.Maerz + Q_L_fac.April + Q_L_fac.Mai + Q_L_fac.Juni + Q_L_fac.Juli + Q_L_fac.August + Q_L_fac.September + Q_L_fac.Oktober + Q_L_fac.November + Q_L_fac.Dezember
                            End If
                    End Select

                ' Load level 2 reads the _hoch fields. Values of Waermezufuhr above 2 or below 0
                ' reach no case at all, so the function returns the starting value even with Aktiv
                ' True.
                Case 2
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch > 0 Then
                                ' Example with a _hoch value of 12, Nettoflaeche 250 and 31 days:
                                ' 12 × 250 / 1000 = 3, × 31 = 93, × Bilanzanteil 1 × (20 / 100) =
                                ' 18.6.
                                Q_L_fac.Januar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Februar = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Maerz = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.April = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Mai = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Juni = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.August = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Oktober = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.November = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Dezember = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Jahr = Q_L_fac.Januar + Q_L_fac.Februar + Q_L_fac.Maerz + Q_L_fac.April + Q_L_fac.Mai + Q_L_fac.Juni + Q_L_fac.Juli + Q_L_fac.August + Q_L_fac.September + Q_L_fac.Oktober + Q_L_fac.November + Q_L_fac.Dezember
                            End If
                        Case VarNutzung.WE
                            ' The WE _hoch gate is the last of the six. Whichever branch runs, the
                            ' result leaves the outer Select Case with either all twelve months
                            ' and Jahr written, or none of them.
                            If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch > 0 Then
                                Q_L_fac.Januar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Februar = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Maerz = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.April = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Mai = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Juni = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.August = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Oktober = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.November = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil * (Anteil / 100)
                                Q_L_fac.Dezember = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil * (Anteil / 100)
                                ' After this yearly sum no further step changes the result. The
                                ' value returned below is exactly the one built in the branch that
                                ' ran.
                                Q_L_fac.Jahr = Q_L_fac.Januar + Q_L_fac.Februar + Q_L_fac.Maerz + Q_L_fac.April + Q_L_fac.Mai + Q_L_fac.Juni + Q_L_fac.Juli + Q_L_fac.August + Q_L_fac.September + Q_L_fac.Oktober + Q_L_fac.November + Q_L_fac.Dezember
                            End If
                    End Select

            End Select

        End If


        ' Callers receive the filled months and Jahr together. Any field not written above keeps
        ' the value it had from Nullnummer(0).
        Return Q_L_fac

    End Function

    ''' <summary>
    ''' This is the cooling design load: zone value × Nettoflaeche divided by the daily RLT
    ''' operating hours. It does not use Bilanzanteil, Anteil, day counts or the /1000 scaling from
    ''' the monthly gain. Only Juli and September are written, so Jahr and the other months keep
    ''' their starting value. There is no Aktiv switch here, so the load is computed whenever the
    ''' selected profile value is positive.
    ''' </summary>
    Public Function Berechnung_Source_Klima_Q_L_fac(Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse

        ' The operating hours come from the RLT from/to times of the profile that matches Nutzung.
        ' They are the divisor of every load below, so both profiles' times have to be filled for
        ' the load to be meaningful.
        Dim Nutzungsdauer_h As Single
        ' Nutzungsdauer_h is a local Single, so it starts at 0. A Nutzung other than Nutz or WE
        ' leaves it at 0. That same Nutzung then matches no inner case further down, so no load is
        ' ever divided by that unset value.
        Select Case Nutzung
            Case VarNutzung.Nutz
                ' The duration is computed once, before the load level is chosen, and all three
                ' Nutz branches below share it. It depends only on the profile's RLT from and to
                ' times, never on Waermezufuhr.
                Nutzungsdauer_h = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
            Case VarNutzung.WE
                ' For WE both the duration and the source value later come from Nutzungsprofil_WE.
                ' For a given Nutzung the two factors of the load therefore always belong to the
                ' same profile.
                Nutzungsdauer_h = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
        End Select

        Dim Q_L_fac = Nullnummer(0)

        ' This uses the same load-level selection as the monthly gain: 0 reads _tief, 1 _mittel
        ' and 2 _hoch. Any other value leaves Q_L_fac at its starting value.
        Select Case DLL_Zone.Waermezufuhr

            ' Load level 0 reads the _tief fields, as in the monthly gain. A caller that combines
            ' this load with the monthly gain for the same Nutzung gets matching source values
            ' only while Waermezufuhr does not change between the two calls.
            Case 0 'Geringe Grundlast
                Select Case Nutzung

                    Case VarNutzung.Nutz
                        ' The gate checks the source value but not Nutzungsdauer_h. A zero
                        ' duration raises no error, because floating-point division gives positive
                        ' infinity for a positive product and NaN when Nettoflaeche is also zero.
                        If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief > 0 Then
                            ' Example: 5 × 200 / 10 h = 100. July and September get the same
                            ' value, because nothing in the formula depends on the month.
                            Q_L_fac.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / Nutzungsdauer_h
                            Q_L_fac.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / Nutzungsdauer_h
                        End If
                    Case VarNutzung.WE
                        ' Example with a WE _tief value of 3, Nettoflaeche 120 and a WE duration
                        ' of 8 h: 3 × 120 / 8 = 45, written to both Juli and September.
                        If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief > 0 Then
                            Q_L_fac.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / Nutzungsdauer_h
                            Q_L_fac.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_tief * DLL_Zone.Nettoflaeche / Nutzungsdauer_h
                        End If
                End Select

            ' Example for level 1 with a _mittel value of 8, Nettoflaeche 100 and 12 h: 8 × 100 /
            ' 12 ≈ 66.67. The same value goes to Juli and September.
            Case 1
                Select Case Nutzung
                    Case VarNutzung.Nutz

                        ' A longer daily operating time lowers the load. With the same 8 × 100 =
                        ' 800, 10 h gives 80 and 16 h gives 50, because the zone value is spread
                        ' over more hours.
                        If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel > 0 Then
                            Q_L_fac.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / Nutzungsdauer_h
                            Q_L_fac.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / Nutzungsdauer_h
                        End If
                    Case VarNutzung.WE
                        If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel > 0 Then
                            Q_L_fac.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / Nutzungsdauer_h
                            Q_L_fac.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_mittel * DLL_Zone.Nettoflaeche / Nutzungsdauer_h
                        End If
                End Select

            ' Example for level 2 with a _hoch value of 12, Nettoflaeche 250 and 10 h: 12 × 250 /
            ' 10 = 300.
            Case 2
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        If DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch > 0 Then
                            Q_L_fac.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / Nutzungsdauer_h
                            Q_L_fac.September = DLL_Zone.Nutzungsprofil_Normal.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / Nutzungsdauer_h
                        End If
                    Case VarNutzung.WE
                        ' The WE _hoch branch is the last one that writes the load. As in the
                        ' other branches, a zero or negative WE _hoch value leaves Juli and
                        ' September at their starting values.
                        If DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch > 0 Then
                            Q_L_fac.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / Nutzungsdauer_h
                            Q_L_fac.September = DLL_Zone.Nutzungsprofil_WE.Intern_Waermezufuhr_Arbeitshilfen_hoch * DLL_Zone.Nettoflaeche / Nutzungsdauer_h
                        End If
                End Select

        End Select


        ' Juli and September come from one expression in each branch, so a caller reading either
        ' month gets the same load. Values of Waermezufuhr outside 0 to 2 return the object
        ' exactly as Nullnummer(0) produced it.
        Return Q_L_fac

    End Function

    Public Function Berechnung_Source_Q_L_goods(Nutzung As VarNutzung, Bilanzanteil As Single, Aktiv As Boolean, Anteil As Single) As DLL_Structure.Class_Structure.VarErgebnisse

        If Aktiv = True Then


        End If

    End Function

    Public Function Berechnung_Source_Klima_Q_L_goods(Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse

    End Function


End Class
