Imports System.Runtime.InteropServices
Imports DLL_Structure.Class_Structure
Imports System.Diagnostics
Imports DLL_Structure.Class_ZoneTypen_LESEN

Partial Public Class Class_18599_5_2025

#Region "Globale Variabeln"
    'Globale Variabeln DLL


#End Region

#Region "Globale Variabeln"

#End Region


    ''' <summary>
    ''' Derives per-month operating values for one use case from the zone inputs and the heat shares
    ''' in DLL_Zone_Ergebnisse. An exception is shown in a message box and not rethrown. Months
    ''' already handled keep their new values, and the rest keep those of the previous call.
    ''' </summary>
    Public Sub Berechnung_Zeiten(Nutzung As VarNutzung)
        Try
            ' Inside this block, names with a leading dot are members of DLL_Zone_Ergebnisse, and
            ' here only the heat shares are read from it. The four inputs and the four monthly
            ' results without a dot are fields of this class, and DLL_Zone supplies the inputs.
            With DLL_Zone_Ergebnisse
                ' Both use cases write the same private time fields, so a call with WE replaces
                ' the Nutz values and the reverse. Read them before the next call. Any other
                ' Nutzung value leaves the fields as they were.
                Select Case Nutzung
                    ' The heat shares in DLL_Zone_Ergebnisse must already be filled when this
                    ' runs, because every month of this case is gated on Q_h_b_Anteil_Normal. If
                    ' they are still zero, all twelve months come out as zero.
                    Case VarNutzung.Nutz
                        ' Takes the whole monthly set of operating days in one assignment. The
                        ' month blocks below then read one month at a time, and d_h_rB keeps the
                        ' Normal days until the WE case replaces them.
                        d_h_rB = DLL_Zone.Betriebstage_Normal                                                      ' Anzahl der Betriebstage im Monat nach Gleichung a.20 in Tag
                        ' This per-day value is multiplied by the operating days of the same month
                        ' below. A month with zero operating days therefore gets zero here even
                        ' when its heat share is positive.
                        t_h_rL_T = DLL_Zone.t_h_rL_T_Normal                                                            ' Korrigierte Raumluftsolltemperatur zur Berücksichtigung der Teillast nach Gleichung a.19 will in K
                        ' This is scaled back by 365 per month, so the monthly value is simply the
                        ' share times the days of the month. Example: share 0.7 gives 255.5 here
                        ' and 255.5 / 365 * 31 = 21.7 for January.
                        d_Nutz = 365 * DLL_Zone.Bilanzanteil_Normal
                        ' Heating time per month, still in hours. Only the derived d_h_mth below
                        ' is in days, so code reading t_h_mth must not treat it as days.
                        t_h_mth = DLL_Zone.Heizzeit_Normal                                                        ' Monatliche Haparameterzeit

                        ' A month with no positive heat share gets zero for all four values,
                        ' including the calendar days, so it adds nothing to any of them. A
                        ' negative share is treated like zero.
                        If .Q_h_b_Anteil_Normal.Januar > 0 Then
                            ' Per-day value times operating days. Example: 0.5 * 20 days = 10.
                            t_h_rL.Januar = t_h_rL_T.Januar * d_h_rB.Januar
                            ' Uses the calendar days from Konstante, not the operating days in
                            ' d_h_rB. A month with few operating days still gets its full share of
                            ' balance days.
                            d_Nutz_mth.Januar = d_Nutz / 365 * Konstante.Anzahl_Tage.Januar
                            ' Converts heating hours to days. Example: 240 h gives 10 d.
                            d_h_mth.Januar = t_h_mth.Januar / 24
                            ' Any positive share, however small, gives the full calendar day count
                            ' here. So d_s_mth is either the whole month or zero and never scales
                            ' with the share.
                            d_s_mth.Januar = Konstante.Anzahl_Tage.Januar
                        Else
                            ' All four values are reset rather than left alone. Nothing from an
                            ' earlier call, including one for the other use case, survives in an
                            ' inactive month.
                            t_h_rL.Januar = 0
                            d_Nutz_mth.Januar = 0
                            d_h_mth.Januar = 0
                            d_s_mth.Januar = 0
                        End If

                        ' Each month is gated on its own share, so an inactive January does not
                        ' affect February. The steps are the same in each of the twelve blocks.
                        If .Q_h_b_Anteil_Normal.Februar > 0 Then
                            t_h_rL.Februar = t_h_rL_T.Februar * d_h_rB.Februar
                            ' Example: with a share of 0.7, and if Konstante.Anzahl_Tage.Februar
                            ' is 28, this gives 255.5 / 365 * 28 = 19.6.
                            d_Nutz_mth.Februar = d_Nutz / 365 * Konstante.Anzahl_Tage.Februar
                            ' Example: 180 heating hours in February give 7.5 days.
                            d_h_mth.Februar = t_h_mth.Februar / 24
                            d_s_mth.Februar = Konstante.Anzahl_Tage.Februar
                        Else
                            t_h_rL.Februar = 0
                            d_Nutz_mth.Februar = 0
                            d_h_mth.Februar = 0
                            d_s_mth.Februar = 0
                        End If

                        If .Q_h_b_Anteil_Normal.Maerz > 0 Then
                            t_h_rL.Maerz = t_h_rL_T.Maerz * d_h_rB.Maerz
                            d_Nutz_mth.Maerz = d_Nutz / 365 * Konstante.Anzahl_Tage.Maerz
                            d_h_mth.Maerz = t_h_mth.Maerz / 24
                            d_s_mth.Maerz = Konstante.Anzahl_Tage.Maerz
                        Else
                            t_h_rL.Maerz = 0
                            d_Nutz_mth.Maerz = 0
                            d_h_mth.Maerz = 0
                            d_s_mth.Maerz = 0
                        End If

                        If .Q_h_b_Anteil_Normal.April > 0 Then
                            t_h_rL.April = t_h_rL_T.April * d_h_rB.April
                            d_Nutz_mth.April = d_Nutz / 365 * Konstante.Anzahl_Tage.April
                            d_h_mth.April = t_h_mth.April / 24
                            d_s_mth.April = Konstante.Anzahl_Tage.April
                        Else
                            t_h_rL.April = 0
                            d_Nutz_mth.April = 0
                            d_h_mth.April = 0
                            d_s_mth.April = 0
                        End If

                        If .Q_h_b_Anteil_Normal.Mai > 0 Then
                            t_h_rL.Mai = t_h_rL_T.Mai * d_h_rB.Mai
                            ' If Konstante gives 31 days for May, a share of 1 gives the full 31
                            ' days and a share of 0.5 gives 15.5.
                            d_Nutz_mth.Mai = d_Nutz / 365 * Konstante.Anzahl_Tage.Mai
                            d_h_mth.Mai = t_h_mth.Mai / 24
                            d_s_mth.Mai = Konstante.Anzahl_Tage.Mai
                        Else
                            t_h_rL.Mai = 0
                            d_Nutz_mth.Mai = 0
                            d_h_mth.Mai = 0
                            d_s_mth.Mai = 0
                        End If

                        If .Q_h_b_Anteil_Normal.Juni > 0 Then
                            t_h_rL.Juni = t_h_rL_T.Juni * d_h_rB.Juni
                            d_Nutz_mth.Juni = d_Nutz / 365 * Konstante.Anzahl_Tage.Juni
                            d_h_mth.Juni = t_h_mth.Juni / 24
                            d_s_mth.Juni = Konstante.Anzahl_Tage.Juni
                        Else
                            ' In a month whose heat share is zero or negative, its operating days
                            ' and heating hours are ignored entirely, even if they are positive.
                            t_h_rL.Juni = 0
                            d_Nutz_mth.Juni = 0
                            d_h_mth.Juni = 0
                            d_s_mth.Juni = 0
                        End If

                        If .Q_h_b_Anteil_Normal.Juli > 0 Then
                            ' Example: a per-day value of 0.25 and 22 operating days give 5.5.
                            t_h_rL.Juli = t_h_rL_T.Juli * d_h_rB.Juli
                            d_Nutz_mth.Juli = d_Nutz / 365 * Konstante.Anzahl_Tage.Juli
                            d_h_mth.Juli = t_h_mth.Juli / 24
                            d_s_mth.Juli = Konstante.Anzahl_Tage.Juli
                        Else
                            t_h_rL.Juli = 0
                            d_Nutz_mth.Juli = 0
                            d_h_mth.Juli = 0
                            d_s_mth.Juli = 0
                        End If

                        If .Q_h_b_Anteil_Normal.August > 0 Then
                            t_h_rL.August = t_h_rL_T.August * d_h_rB.August
                            d_Nutz_mth.August = d_Nutz / 365 * Konstante.Anzahl_Tage.August
                            d_h_mth.August = t_h_mth.August / 24
                            d_s_mth.August = Konstante.Anzahl_Tage.August
                        Else
                            t_h_rL.August = 0
                            d_Nutz_mth.August = 0
                            d_h_mth.August = 0
                            d_s_mth.August = 0
                        End If

                        If .Q_h_b_Anteil_Normal.September > 0 Then
                            t_h_rL.September = t_h_rL_T.September * d_h_rB.September
                            d_Nutz_mth.September = d_Nutz / 365 * Konstante.Anzahl_Tage.September
                            ' Example: 360 heating hours give 15 days. Nothing here ties this to
                            ' the operating days in d_h_rB, so the two can differ for the same
                            ' month.
                            d_h_mth.September = t_h_mth.September / 24
                            d_s_mth.September = Konstante.Anzahl_Tage.September
                        Else
                            t_h_rL.September = 0
                            d_Nutz_mth.September = 0
                            d_h_mth.September = 0
                            d_s_mth.September = 0
                        End If

                        If .Q_h_b_Anteil_Normal.Oktober > 0 Then
                            t_h_rL.Oktober = t_h_rL_T.Oktober * d_h_rB.Oktober
                            d_Nutz_mth.Oktober = d_Nutz / 365 * Konstante.Anzahl_Tage.Oktober
                            d_h_mth.Oktober = t_h_mth.Oktober / 24
                            d_s_mth.Oktober = Konstante.Anzahl_Tage.Oktober
                        Else
                            t_h_rL.Oktober = 0
                            d_Nutz_mth.Oktober = 0
                            d_h_mth.Oktober = 0
                            d_s_mth.Oktober = 0
                        End If

                        If .Q_h_b_Anteil_Normal.November > 0 Then
                            ' If November has 0 operating days, t_h_rL is 0 while the other three
                            ' values stay positive, because only this line uses d_h_rB.
                            t_h_rL.November = t_h_rL_T.November * d_h_rB.November
                            d_Nutz_mth.November = d_Nutz / 365 * Konstante.Anzahl_Tage.November
                            d_h_mth.November = t_h_mth.November / 24
                            d_s_mth.November = Konstante.Anzahl_Tage.November
                        Else
                            t_h_rL.November = 0
                            d_Nutz_mth.November = 0
                            d_h_mth.November = 0
                            d_s_mth.November = 0
                        End If

                        ' After this last block the four monthly results hold the Nutz values
                        ' until the method runs again with another use case.
                        If .Q_h_b_Anteil_Normal.Dezember > 0 Then
                            t_h_rL.Dezember = t_h_rL_T.Dezember * d_h_rB.Dezember
                            d_Nutz_mth.Dezember = d_Nutz / 365 * Konstante.Anzahl_Tage.Dezember
                            d_h_mth.Dezember = t_h_mth.Dezember / 24
                            d_s_mth.Dezember = Konstante.Anzahl_Tage.Dezember
                        Else
                            t_h_rL.Dezember = 0
                            d_Nutz_mth.Dezember = 0
                            d_h_mth.Dezember = 0
                            d_s_mth.Dezember = 0
                        End If

                    ' The same steps as the Nutz case, fed with the WE days, setpoints, balance
                    ' share and heating times.
                    Case VarNutzung.WE
                        ' Overwrites d_h_rB with the WE days. All four inputs are reassigned
                        ' before any month is touched, so no Nutz input reaches the WE months.
                        d_h_rB = DLL_Zone.Betriebstage_WE                                                      ' Anzahl der Betriebstage im Monat nach Gleichung a.20 in Tag
                        t_h_rL_T = DLL_Zone.t_h_rL_T_WE                                                            ' Korrigierte Raumluftsolltemperatur zur Berücksichtigung der Teillast nach Gleichung a.19 will in K
                        ' Example: a WE balance share of 0.3 gives 109.5. For a month that
                        ' Konstante gives 30 days, that is 109.5 / 365 * 30 = 9 balance days.
                        d_Nutz = 365 * DLL_Zone.Bilanzanteil_WE
                        ' Before this call, these four WE inputs must be set in DLL_Zone and
                        ' Q_h_b_Anteil_WE in DLL_Zone_Ergebnisse. Otherwise the months are built
                        ' from whatever those fields hold.
                        t_h_mth = DLL_Zone.Heizzeit_WE                                                        ' Monatliche Haparameterzeit

                        ' The gate uses the WE heat share, so a month can be active for one use
                        ' case and zero for the other.
                        If .Q_h_b_Anteil_WE.Januar > 0 Then
                            ' Uses the WE per-day values and WE operating days assigned just
                            ' above. Example: 0.4 * 8 operating days = 3.2.
                            t_h_rL.Januar = t_h_rL_T.Januar * d_h_rB.Januar
                            d_Nutz_mth.Januar = d_Nutz / 365 * Konstante.Anzahl_Tage.Januar
                            d_h_mth.Januar = t_h_mth.Januar / 24
                            d_s_mth.Januar = Konstante.Anzahl_Tage.Januar
                        Else
                            ' Reset as in the Nutz case. A month inactive for WE shows zero even
                            ' if the Nutz call before gave it values.
                            t_h_rL.Januar = 0
                            d_Nutz_mth.Januar = 0
                            d_h_mth.Januar = 0
                            d_s_mth.Januar = 0
                        End If

                        If .Q_h_b_Anteil_WE.Februar > 0 Then
                            t_h_rL.Februar = t_h_rL_T.Februar * d_h_rB.Februar
                            d_Nutz_mth.Februar = d_Nutz / 365 * Konstante.Anzahl_Tage.Februar
                            d_h_mth.Februar = t_h_mth.Februar / 24
                            d_s_mth.Februar = Konstante.Anzahl_Tage.Februar
                        Else
                            t_h_rL.Februar = 0
                            d_Nutz_mth.Februar = 0
                            d_h_mth.Februar = 0
                            d_s_mth.Februar = 0
                        End If

                        If .Q_h_b_Anteil_WE.Maerz > 0 Then
                            t_h_rL.Maerz = t_h_rL_T.Maerz * d_h_rB.Maerz
                            d_Nutz_mth.Maerz = d_Nutz / 365 * Konstante.Anzahl_Tage.Maerz
                            d_h_mth.Maerz = t_h_mth.Maerz / 24
                            d_s_mth.Maerz = Konstante.Anzahl_Tage.Maerz
                        Else
                            t_h_rL.Maerz = 0
                            d_Nutz_mth.Maerz = 0
                            d_h_mth.Maerz = 0
                            d_s_mth.Maerz = 0
                        End If

                        If .Q_h_b_Anteil_WE.April > 0 Then
                            ' A WE share of 1 gives the full calendar days of April here, the same
                            ' as a Nutz share of 1 would.
                            t_h_rL.April = t_h_rL_T.April * d_h_rB.April
                            d_Nutz_mth.April = d_Nutz / 365 * Konstante.Anzahl_Tage.April
                            d_h_mth.April = t_h_mth.April / 24
                            d_s_mth.April = Konstante.Anzahl_Tage.April
                        Else
                            t_h_rL.April = 0
                            d_Nutz_mth.April = 0
                            d_h_mth.April = 0
                            d_s_mth.April = 0
                        End If

                        If .Q_h_b_Anteil_WE.Mai > 0 Then
                            t_h_rL.Mai = t_h_rL_T.Mai * d_h_rB.Mai
                            d_Nutz_mth.Mai = d_Nutz / 365 * Konstante.Anzahl_Tage.Mai
                            d_h_mth.Mai = t_h_mth.Mai / 24
                            d_s_mth.Mai = Konstante.Anzahl_Tage.Mai
                        Else
                            t_h_rL.Mai = 0
                            d_Nutz_mth.Mai = 0
                            d_h_mth.Mai = 0
                            d_s_mth.Mai = 0
                        End If

                        If .Q_h_b_Anteil_WE.Juni > 0 Then
                            t_h_rL.Juni = t_h_rL_T.Juni * d_h_rB.Juni
                            d_Nutz_mth.Juni = d_Nutz / 365 * Konstante.Anzahl_Tage.Juni
                            d_h_mth.Juni = t_h_mth.Juni / 24
                            d_s_mth.Juni = Konstante.Anzahl_Tage.Juni
                        Else
                            t_h_rL.Juni = 0
                            d_Nutz_mth.Juni = 0
                            d_h_mth.Juni = 0
                            d_s_mth.Juni = 0
                        End If

                        If .Q_h_b_Anteil_WE.Juli > 0 Then
                            t_h_rL.Juli = t_h_rL_T.Juli * d_h_rB.Juli
                            d_Nutz_mth.Juli = d_Nutz / 365 * Konstante.Anzahl_Tage.Juli
                            d_h_mth.Juli = t_h_mth.Juli / 24
                            d_s_mth.Juli = Konstante.Anzahl_Tage.Juli
                        Else
                            t_h_rL.Juli = 0
                            d_Nutz_mth.Juli = 0
                            d_h_mth.Juli = 0
                            d_s_mth.Juli = 0
                        End If

                        If .Q_h_b_Anteil_WE.August > 0 Then
                            t_h_rL.August = t_h_rL_T.August * d_h_rB.August
                            d_Nutz_mth.August = d_Nutz / 365 * Konstante.Anzahl_Tage.August
                            d_h_mth.August = t_h_mth.August / 24
                            d_s_mth.August = Konstante.Anzahl_Tage.August
                        Else
                            t_h_rL.August = 0
                            d_Nutz_mth.August = 0
                            d_h_mth.August = 0
                            d_s_mth.August = 0
                        End If

                        If .Q_h_b_Anteil_WE.September > 0 Then
                            t_h_rL.September = t_h_rL_T.September * d_h_rB.September
                            d_Nutz_mth.September = d_Nutz / 365 * Konstante.Anzahl_Tage.September
                            ' Example: 72 WE heating hours give 3 days.
                            d_h_mth.September = t_h_mth.September / 24
                            d_s_mth.September = Konstante.Anzahl_Tage.September
                        Else
                            t_h_rL.September = 0
                            d_Nutz_mth.September = 0
                            d_h_mth.September = 0
                            d_s_mth.September = 0
                        End If

                        If .Q_h_b_Anteil_WE.Oktober > 0 Then
                            t_h_rL.Oktober = t_h_rL_T.Oktober * d_h_rB.Oktober
                            d_Nutz_mth.Oktober = d_Nutz / 365 * Konstante.Anzahl_Tage.Oktober
                            d_h_mth.Oktober = t_h_mth.Oktober / 24
                            d_s_mth.Oktober = Konstante.Anzahl_Tage.Oktober
                        Else
                            t_h_rL.Oktober = 0
                            d_Nutz_mth.Oktober = 0
                            d_h_mth.Oktober = 0
                            d_s_mth.Oktober = 0
                        End If

                        If .Q_h_b_Anteil_WE.November > 0 Then
                            t_h_rL.November = t_h_rL_T.November * d_h_rB.November
                            d_Nutz_mth.November = d_Nutz / 365 * Konstante.Anzahl_Tage.November
                            d_h_mth.November = t_h_mth.November / 24
                            d_s_mth.November = Konstante.Anzahl_Tage.November
                        Else
                            t_h_rL.November = 0
                            d_Nutz_mth.November = 0
                            d_h_mth.November = 0
                            d_s_mth.November = 0
                        End If

                        If .Q_h_b_Anteil_WE.Dezember > 0 Then
                            t_h_rL.Dezember = t_h_rL_T.Dezember * d_h_rB.Dezember
                            d_Nutz_mth.Dezember = d_Nutz / 365 * Konstante.Anzahl_Tage.Dezember
                            d_h_mth.Dezember = t_h_mth.Dezember / 24
                            ' Here too d_s_mth takes the full calendar days whenever the WE share
                            ' is positive, independent of the WE operating days.
                            d_s_mth.Dezember = Konstante.Anzahl_Tage.Dezember
                        Else
                            t_h_rL.Dezember = 0
                            d_Nutz_mth.Dezember = 0
                            d_h_mth.Dezember = 0
                            d_s_mth.Dezember = 0
                        End If
                End Select
            End With
        Catch ex As Exception : MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Derives monthly part-load ratios of the heat emitters and from them the mean flow, return
    ''' and emitter temperatures for one use case. Unlike the time values, results go to separate
    ''' _Normal and _WE fields, so both can be kept. An exception is shown in a message box and not
    ''' rethrown.
    ''' </summary>
    Public Sub Berechnung_Temperaturen_Uebergabe(Nutzung As VarNutzung)
        ' If a call inside throws, the handler only shows a message. Ratios already written stay,
        ' while the flow, return and emitter values for this use case keep those of an earlier
        ' call.
        Try
            ' Dot-prefixed names are members of DLL_Zone_Ergebnisse, which holds the heat shares
            ' read here and receives every result of this method.
            With DLL_Zone_Ergebnisse
                ' The January maximum load, divided by 1000, is the reference for every month's
                ' part-load ratio. Example: Q_h_max.Januar = 12000 gives 12; with Heizzeit 300 h
                ' and Q_h_b_Anteil 1800 the ratio is 1800 / (12 * 300) = 0.5.
                Dim Q_h_max_def As Single = DLL_Zone.Q_h_max.Januar / 1000

                ' The reference load is computed before the branch, so both use cases divide by
                ' the same January value. Any other Nutzung value computes it and then changes
                ' nothing.
                Select Case Nutzung
                    ' DLL_Anlagennummer picks the heating system whose flow and return
                    ' temperatures and network form are used below. It must point to an existing
                    ' entry of Heizung before this call.
                    Case VarNutzung.Nutz
                        ' Unlike Berechnung_Zeiten, which gates on the heat share, this gate uses
                        ' the heating hours. A month with a positive share but zero hours gets a
                        ' ratio of 0 instead of a division by zero.
                        If DLL_Zone.Heizzeit_Normal.Januar > 0 Then
                            ' The guard covers only zero heating hours. Single division does not
                            ' throw: if Q_h_max.Januar is 0, a positive share gives Infinity,
                            ' which the clamp below turns into 1. A zero share gives NaN, which
                            ' passes the clamp unchanged.
                            .Beta_h_ce_Normal.Januar = .Q_h_b_Anteil_Normal.Januar / (Q_h_max_def * DLL_Zone.Heizzeit_Normal.Januar)
                        Else : .Beta_h_ce_Normal.Januar = 0 : End If

                        If DLL_Zone.Heizzeit_Normal.Februar > 0 Then
                            ' Example: a share of 900 over 150 hours with a reference of 12 gives
                            ' 900 / 1800 = 0.5.
                            .Beta_h_ce_Normal.Februar = .Q_h_b_Anteil_Normal.Februar / (Q_h_max_def * DLL_Zone.Heizzeit_Normal.Februar)
                        Else : .Beta_h_ce_Normal.Februar = 0 : End If

                        If DLL_Zone.Heizzeit_Normal.Maerz > 0 Then
                            .Beta_h_ce_Normal.Maerz = .Q_h_b_Anteil_Normal.Maerz / (Q_h_max_def * DLL_Zone.Heizzeit_Normal.Maerz)
                        Else : .Beta_h_ce_Normal.Maerz = 0 : End If

                        If DLL_Zone.Heizzeit_Normal.April > 0 Then
                            .Beta_h_ce_Normal.April = .Q_h_b_Anteil_Normal.April / (Q_h_max_def * DLL_Zone.Heizzeit_Normal.April)
                        Else : .Beta_h_ce_Normal.April = 0 : End If

                        If DLL_Zone.Heizzeit_Normal.Mai > 0 Then
                            .Beta_h_ce_Normal.Mai = .Q_h_b_Anteil_Normal.Mai / (Q_h_max_def * DLL_Zone.Heizzeit_Normal.Mai)
                        Else : .Beta_h_ce_Normal.Mai = 0 : End If

                        If DLL_Zone.Heizzeit_Normal.Juni > 0 Then
                            ' Every month uses the January reference, not its own maximum, so each
                            ' month's ratio is measured against the January load.
                            .Beta_h_ce_Normal.Juni = .Q_h_b_Anteil_Normal.Juni / (Q_h_max_def * DLL_Zone.Heizzeit_Normal.Juni)
                        Else : .Beta_h_ce_Normal.Juni = 0 : End If

                        If DLL_Zone.Heizzeit_Normal.Juli > 0 Then
                            .Beta_h_ce_Normal.Juli = .Q_h_b_Anteil_Normal.Juli / (Q_h_max_def * DLL_Zone.Heizzeit_Normal.Juli)
                        Else : .Beta_h_ce_Normal.Juli = 0 : End If

                        If DLL_Zone.Heizzeit_Normal.August > 0 Then
                            .Beta_h_ce_Normal.August = .Q_h_b_Anteil_Normal.August / (Q_h_max_def * DLL_Zone.Heizzeit_Normal.August)
                        Else : .Beta_h_ce_Normal.August = 0 : End If

                        If DLL_Zone.Heizzeit_Normal.September > 0 Then
                            .Beta_h_ce_Normal.September = .Q_h_b_Anteil_Normal.September / (Q_h_max_def * DLL_Zone.Heizzeit_Normal.September)
                        Else : .Beta_h_ce_Normal.September = 0 : End If

                        If DLL_Zone.Heizzeit_Normal.Oktober > 0 Then
                            .Beta_h_ce_Normal.Oktober = .Q_h_b_Anteil_Normal.Oktober / (Q_h_max_def * DLL_Zone.Heizzeit_Normal.Oktober)
                        Else : .Beta_h_ce_Normal.Oktober = 0 : End If

                        If DLL_Zone.Heizzeit_Normal.November > 0 Then
                            .Beta_h_ce_Normal.November = .Q_h_b_Anteil_Normal.November / (Q_h_max_def * DLL_Zone.Heizzeit_Normal.November)
                        Else : .Beta_h_ce_Normal.November = 0 : End If

                        If DLL_Zone.Heizzeit_Normal.Dezember > 0 Then
                            ' Example: 2000 over 250 hours against a reference of 12 gives 2000 /
                            ' 3000 = 0.667.
                            .Beta_h_ce_Normal.Dezember = .Q_h_b_Anteil_Normal.Dezember / (Q_h_max_def * DLL_Zone.Heizzeit_Normal.Dezember)
                        Else : .Beta_h_ce_Normal.Dezember = 0 : End If

                        ' The ratio is capped at full load. Example: a share of 4500 against 12 *
                        ' 300 = 3600 gives 1.25, stored as 1. Only the upper bound is enforced.
                        If .Beta_h_ce_Normal.Januar > 1 Then .Beta_h_ce_Normal.Januar = 1
                        If .Beta_h_ce_Normal.Februar > 1 Then .Beta_h_ce_Normal.Februar = 1
                        If .Beta_h_ce_Normal.Maerz > 1 Then .Beta_h_ce_Normal.Maerz = 1
                        If .Beta_h_ce_Normal.April > 1 Then .Beta_h_ce_Normal.April = 1
                        If .Beta_h_ce_Normal.Mai > 1 Then .Beta_h_ce_Normal.Mai = 1
                        If .Beta_h_ce_Normal.Juni > 1 Then .Beta_h_ce_Normal.Juni = 1
                        If .Beta_h_ce_Normal.Juli > 1 Then .Beta_h_ce_Normal.Juli = 1
                        If .Beta_h_ce_Normal.August > 1 Then .Beta_h_ce_Normal.August = 1
                        If .Beta_h_ce_Normal.September > 1 Then .Beta_h_ce_Normal.September = 1
                        If .Beta_h_ce_Normal.Oktober > 1 Then .Beta_h_ce_Normal.Oktober = 1
                        If .Beta_h_ce_Normal.November > 1 Then .Beta_h_ce_Normal.November = 1
                        ' This clamp follows all twelve divisions, so every ratio handed on is at
                        ' most 1, or NaN for the case described above.
                        If .Beta_h_ce_Normal.Dezember > 1 Then .Beta_h_ce_Normal.Dezember = 1

                        ' All twelve ratios must be final, capped included, before this call,
                        ' because the whole structure is passed on. The flow value must exist
                        ' before the return call, and the two emitter values need both.
                        .V_VL_m_ce_Normal = Berechnung_V_VL_m(.Beta_h_ce_Normal, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n)
                        ' Only the return calculation receives the network form, and it also takes
                        ' the flow result just computed.
                        .V_RL_m_ce_Normal = Berechnung_V_RL_m(.Beta_h_ce_Normal, DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur, DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n, DLL_Zone.Heizung(DLL_Anlagennummer).Netzform, .V_VL_m_ce_Normal)
                        ' Both emitter calls take the return value first and the flow value
                        ' second. Swapping them would feed the flow value where the return value
                        ' is expected.
                        .V_HK_ce_Normal = Berechnung_V_HK(.V_RL_m_ce_Normal, .V_VL_m_ce_Normal)
                        ' Stored apart from V_HK_ce_Normal, although both are computed from the
                        ' same return and flow values.
                        .V_HK_m_ce_Normal = Berechnung_V_HK_m(.V_RL_m_ce_Normal, .V_VL_m_ce_Normal)
                    ' Writes only the _WE ratios and temperatures. Values left by an earlier Nutz
                    ' call stay untouched, so both sets can be read after two calls.
                    Case VarNutzung.WE
                        ' Same gate as the Nutz case: the heating hours, not the heat share,
                        ' decide whether the month is divided. A month with hours but zero share
                        ' still ends at 0 through the division.
                        If DLL_Zone.Heizzeit_WE.Januar > 0 Then
                            ' Example: a WE share of 240 over 40 hours with a reference of 12
                            ' gives 240 / 480 = 0.5. The reference is the same January value used
                            ' for Nutz.
                            .Beta_h_ce_WE.Januar = .Q_h_b_Anteil_WE.Januar / (Q_h_max_def * DLL_Zone.Heizzeit_WE.Januar)
                        Else : .Beta_h_ce_WE.Januar = 0 : End If

                        If DLL_Zone.Heizzeit_WE.Februar > 0 Then
                            .Beta_h_ce_WE.Februar = .Q_h_b_Anteil_WE.Februar / (Q_h_max_def * DLL_Zone.Heizzeit_WE.Februar)
                        Else : .Beta_h_ce_WE.Februar = 0 : End If

                        If DLL_Zone.Heizzeit_WE.Maerz > 0 Then
                            .Beta_h_ce_WE.Maerz = .Q_h_b_Anteil_WE.Maerz / (Q_h_max_def * DLL_Zone.Heizzeit_WE.Maerz)
                        Else : .Beta_h_ce_WE.Maerz = 0 : End If

                        If DLL_Zone.Heizzeit_WE.April > 0 Then
                            .Beta_h_ce_WE.April = .Q_h_b_Anteil_WE.April / (Q_h_max_def * DLL_Zone.Heizzeit_WE.April)
                        Else : .Beta_h_ce_WE.April = 0 : End If

                        If DLL_Zone.Heizzeit_WE.Mai > 0 Then
                            .Beta_h_ce_WE.Mai = .Q_h_b_Anteil_WE.Mai / (Q_h_max_def * DLL_Zone.Heizzeit_WE.Mai)
                        Else : .Beta_h_ce_WE.Mai = 0 : End If

                        If DLL_Zone.Heizzeit_WE.Juni > 0 Then
                            .Beta_h_ce_WE.Juni = .Q_h_b_Anteil_WE.Juni / (Q_h_max_def * DLL_Zone.Heizzeit_WE.Juni)
                        Else : .Beta_h_ce_WE.Juni = 0 : End If

                        If DLL_Zone.Heizzeit_WE.Juli > 0 Then
                            .Beta_h_ce_WE.Juli = .Q_h_b_Anteil_WE.Juli / (Q_h_max_def * DLL_Zone.Heizzeit_WE.Juli)
                        Else : .Beta_h_ce_WE.Juli = 0 : End If

                        If DLL_Zone.Heizzeit_WE.August > 0 Then
                            .Beta_h_ce_WE.August = .Q_h_b_Anteil_WE.August / (Q_h_max_def * DLL_Zone.Heizzeit_WE.August)
                        Else : .Beta_h_ce_WE.August = 0 : End If

                        If DLL_Zone.Heizzeit_WE.September > 0 Then
                            .Beta_h_ce_WE.September = .Q_h_b_Anteil_WE.September / (Q_h_max_def * DLL_Zone.Heizzeit_WE.September)
                        Else : .Beta_h_ce_WE.September = 0 : End If

                        If DLL_Zone.Heizzeit_WE.Oktober > 0 Then
                            .Beta_h_ce_WE.Oktober = .Q_h_b_Anteil_WE.Oktober / (Q_h_max_def * DLL_Zone.Heizzeit_WE.Oktober)
                        Else : .Beta_h_ce_WE.Oktober = 0 : End If

                        If DLL_Zone.Heizzeit_WE.November > 0 Then
                            .Beta_h_ce_WE.November = .Q_h_b_Anteil_WE.November / (Q_h_max_def * DLL_Zone.Heizzeit_WE.November)
                        Else : .Beta_h_ce_WE.November = 0 : End If

                        If DLL_Zone.Heizzeit_WE.Dezember > 0 Then
                            ' Example for the cap below: a share of 600 over 40 hours against 12
                            ' gives 1.25, which becomes 1.
                            .Beta_h_ce_WE.Dezember = .Q_h_b_Anteil_WE.Dezember / (Q_h_max_def * DLL_Zone.Heizzeit_WE.Dezember)
                        Else : .Beta_h_ce_WE.Dezember = 0 : End If

                        ' Caps the WE ratios at full load as for Nutz. Values below zero are not
                        ' raised.
                        If .Beta_h_ce_WE.Januar > 1 Then .Beta_h_ce_WE.Januar = 1
                        If .Beta_h_ce_WE.Februar > 1 Then .Beta_h_ce_WE.Februar = 1
                        If .Beta_h_ce_WE.Maerz > 1 Then .Beta_h_ce_WE.Maerz = 1
                        If .Beta_h_ce_WE.April > 1 Then .Beta_h_ce_WE.April = 1
                        If .Beta_h_ce_WE.Mai > 1 Then .Beta_h_ce_WE.Mai = 1
                        If .Beta_h_ce_WE.Juni > 1 Then .Beta_h_ce_WE.Juni = 1
                        If .Beta_h_ce_WE.Juli > 1 Then .Beta_h_ce_WE.Juli = 1
                        If .Beta_h_ce_WE.August > 1 Then .Beta_h_ce_WE.August = 1
                        If .Beta_h_ce_WE.September > 1 Then .Beta_h_ce_WE.September = 1
                        If .Beta_h_ce_WE.Oktober > 1 Then .Beta_h_ce_WE.Oktober = 1
                        If .Beta_h_ce_WE.November > 1 Then .Beta_h_ce_WE.November = 1
                        If .Beta_h_ce_WE.Dezember > 1 Then .Beta_h_ce_WE.Dezember = 1

                        ' The same heating system supplies flow and return temperatures for both
                        ' use cases. Only the room setpoint comes from the WE profile.
                        .V_VL_m_ce_WE = Berechnung_V_VL_m(.Beta_h_ce_WE, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n)
                        ' Passes the WE flow result, not the Normal one, so flow and return for WE
                        ' come from the same ratios. The same Netzform and Anlagennummer as for
                        ' Nutz are used.
                        .V_RL_m_ce_WE = Berechnung_V_RL_m(.Beta_h_ce_WE, DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur, DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n, DLL_Zone.Heizung(DLL_Anlagennummer).Netzform, .V_VL_m_ce_WE)
                        ' Both emitter values for WE come only from the WE flow and return results
                        ' computed above.
                        .V_HK_ce_WE = Berechnung_V_HK(.V_RL_m_ce_WE, .V_VL_m_ce_WE)
                        .V_HK_m_ce_WE = Berechnung_V_HK_m(.V_RL_m_ce_WE, .V_VL_m_ce_WE)
                End Select
            End With
        Catch ex As Exception : MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub


End Class
