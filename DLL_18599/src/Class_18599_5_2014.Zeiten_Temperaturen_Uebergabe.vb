' Derives monthly time values and a monthly heating load ratio for one zone, for either the normal
' or the weekend usage profile. The results go into the class's monthly fields and into the result
' object DLL_Zone_Ergebnisse. Berechnung_Zeiten copies the profile's operating days, t_h_rL_T,
' balance share and heating hours from DLL_Zone into class fields. It then turns them into monthly
' hours and day counts, and zeroes every month whose Q_h_b_Anteil value is not positive.
' Berechnung_Temperaturen_Uebergabe divides each month's Q_h_b_Anteil by peak power times heating
' hours and caps the ratio at 1. It then passes the twelve ratios through four helper
' calculations, where the return-flow step uses the supply-flow result and the last two steps use
' both. Both methods need the chosen profile's Q_h_b_Anteil values to be filled in already, and
' both show any exception in a message box instead of passing it on.
Option Strict Off
Option Explicit On

Partial Public Class Class_18599_5_2014

    ''' <summary>
    ''' Fills t_h_rL, d_Nutz_mth, d_h_mth and d_s_mth for the profile chosen by Nutzung, after
    ''' copying that profile's inputs from DLL_Zone into d_h_rB, t_h_rL_T, d_Nutz and t_h_mth.
    ''' Whether a month is computed or zeroed depends only on that month's Q_h_b_Anteil value in
    ''' DLL_Zone_Ergebnisse, not on the heating hours. A month that has heating hours but no
    ''' positive share therefore still ends up with zeros in all four fields.
    ''' </summary>
    Public Sub Berechnung_Zeiten(ByVal Nutzung As VarNutzung)

        ' Any exception ends the method where it occurs, for example when DLL_Zone or the result
        ' object was never set. Months already written keep their new values, and the later months
        ' keep whatever an earlier call left in them.
        Try
            'Einlesen


            With DLL_Zone_Ergebnisse
                ' Only Nutz and WE are handled here. Any other VarNutzung value matches no branch,
                ' so neither the inputs nor the monthly fields change.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        'Normalnutzung
                        'Einlesen
                        d_h_rB = DLL_Zone.Betriebstage_Normal
                        ' The four inputs are copied into class fields first because every monthly
                        ' formula below reads these fields and not DLL_Zone. If a monthly block
                        ' ran before these assignments, it would use the inputs of the previous
                        ' call or the other profile.
                        t_h_rL_T = DLL_Zone.t_h_rL_T_Normal
                        ' The balance share becomes a count of days per year. A share of 0.7 gives
                        ' d_Nutz = 365 * 0.7 = 255.5.
                        d_Nutz = 365 * DLL_Zone.Bilanzanteil_Normal
                        ' t_h_mth holds the profile's heating hours per month; they are converted
                        ' to days below by dividing by 24.
                        t_h_mth = DLL_Zone.Heizzeit_Normal

                        'Januar
                        If .Q_h_b_Anteil_Normal.Januar > 0 Then
                            ' Daily hours times operating days give the month's hours. For
                            ' example, t_h_rL_T.Januar = 2 with d_h_rB.Januar = 20 gives
                            ' t_h_rL.Januar = 40.
                            t_h_rL.Januar = t_h_rL_T.Januar * d_h_rB.Januar    'asv
                            ' The yearly day count is spread by calendar length. With d_Nutz =
                            ' 255.5 and a 31-day January, d_Nutz_mth.Januar = 255.5 / 365 * 31 =
                            ' 21.7.
                            d_Nutz_mth.Januar = d_Nutz / 365 * Konstante.Anzahl_Tage.Januar        'Monatliche Heiztage ungeachtet der Feiertage
                            ' Hours become days by dividing by 24, so 240 heating hours in January
                            ' give d_h_mth.Januar = 10.
                            d_h_mth.Januar = t_h_mth.Januar / 24
                            ' d_s_mth is the full calendar length of the month and does not depend
                            ' on the profile's share or operating days.
                            d_s_mth.Januar = Konstante.Anzahl_Tage.Januar
                        Else
                            ' A month whose share is zero or negative gets 0 in all four fields.
                            ' Zeroing matters because both profiles write to the same fields:
                            ' without it, the month would keep the value from an earlier call.
                            t_h_rL.Januar = 0
                            d_Nutz_mth.Januar = 0
                            d_h_mth.Januar = 0
                            d_s_mth.Januar = 0
                        End If
                        'Februar
                        If .Q_h_b_Anteil_Normal.Februar > 0 Then
                            t_h_rL.Februar = t_h_rL_T.Februar * d_h_rB.Februar  'Heizbetriebstage pro Monat
                            ' February takes its length from Konstante.Anzahl_Tage.Februar, so
                            ' whether a leap day counts depends on that constant and not on any
                            ' calendar year.
                            d_Nutz_mth.Februar = d_Nutz / 365 * Konstante.Anzahl_Tage.Februar        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.Februar = t_h_mth.Februar / 24
                            d_s_mth.Februar = Konstante.Anzahl_Tage.Februar
                        Else
                            t_h_rL.Februar = 0
                            d_Nutz_mth.Februar = 0
                            d_h_mth.Februar = 0
                            d_s_mth.Februar = 0
                        End If
                        'März
                        If .Q_h_b_Anteil_Normal.Maerz > 0 Then
                            t_h_rL.Maerz = t_h_rL_T.Maerz * d_h_rB.Maerz  'Heizbetriebstage pro Monat
                            d_Nutz_mth.Maerz = d_Nutz / 365 * Konstante.Anzahl_Tage.Maerz        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.Maerz = t_h_mth.Maerz / 24
                            d_s_mth.Maerz = Konstante.Anzahl_Tage.Maerz
                        Else
                            t_h_rL.Maerz = 0
                            d_Nutz_mth.Maerz = 0
                            d_h_mth.Maerz = 0
                            d_s_mth.Maerz = 0
                        End If
                        'April
                        If .Q_h_b_Anteil_Normal.April > 0 Then
                            t_h_rL.April = t_h_rL_T.April * d_h_rB.April  'Heizbetriebstage pro Monat
                            d_Nutz_mth.April = d_Nutz / 365 * Konstante.Anzahl_Tage.April        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.April = t_h_mth.April / 24
                            d_s_mth.April = Konstante.Anzahl_Tage.April
                        Else
                            t_h_rL.April = 0
                            d_Nutz_mth.April = 0
                            d_h_mth.April = 0
                            d_s_mth.April = 0
                        End If
                        'Mai
                        If .Q_h_b_Anteil_Normal.Mai > 0 Then
                            t_h_rL.Mai = t_h_rL_T.Mai * d_h_rB.Mai  'Heizbetriebstage pro Monat
                            d_Nutz_mth.Mai = d_Nutz / 365 * Konstante.Anzahl_Tage.Mai        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.Mai = t_h_mth.Mai / 24
                            d_s_mth.Mai = Konstante.Anzahl_Tage.Mai
                        Else
                            t_h_rL.Mai = 0
                            d_Nutz_mth.Mai = 0
                            d_h_mth.Mai = 0
                            d_s_mth.Mai = 0
                        End If
                        'Juni
                        If .Q_h_b_Anteil_Normal.Juni > 0 Then
                            t_h_rL.Juni = t_h_rL_T.Juni * d_h_rB.Juni  'Heizbetriebstage pro Monat
                            ' d_Nutz / 365 is the same factor for every month. So when all twelve
                            ' months are computed and the Anzahl_Tage constants add up to 365, the
                            ' twelve d_Nutz_mth values add up to d_Nutz.
                            d_Nutz_mth.Juni = d_Nutz / 365 * Konstante.Anzahl_Tage.Juni        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.Juni = t_h_mth.Juni / 24
                            d_s_mth.Juni = Konstante.Anzahl_Tage.Juni
                        Else
                            t_h_rL.Juni = 0
                            d_Nutz_mth.Juni = 0
                            d_h_mth.Juni = 0
                            d_s_mth.Juni = 0
                        End If
                        'Juli
                        If .Q_h_b_Anteil_Normal.Juli > 0 Then
                            t_h_rL.Juli = t_h_rL_T.Juli * d_h_rB.Juli  'Heizbetriebstage pro Monat
                            d_Nutz_mth.Juli = d_Nutz / 365 * Konstante.Anzahl_Tage.Juli        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.Juli = t_h_mth.Juli / 24
                            d_s_mth.Juli = Konstante.Anzahl_Tage.Juli
                        Else
                            t_h_rL.Juli = 0
                            d_Nutz_mth.Juli = 0
                            d_h_mth.Juli = 0
                            d_s_mth.Juli = 0
                        End If
                        'August
                        If .Q_h_b_Anteil_Normal.August > 0 Then
                            t_h_rL.August = t_h_rL_T.August * d_h_rB.August  'Heizbetriebstage pro Monat
                            d_Nutz_mth.August = d_Nutz / 365 * Konstante.Anzahl_Tage.August        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.August = t_h_mth.August / 24
                            d_s_mth.August = Konstante.Anzahl_Tage.August
                        Else
                            t_h_rL.August = 0
                            d_Nutz_mth.August = 0
                            d_h_mth.August = 0
                            d_s_mth.August = 0
                        End If
                        'September
                        If .Q_h_b_Anteil_Normal.September > 0 Then
                            t_h_rL.September = t_h_rL_T.September * d_h_rB.September  'Heizbetriebstage pro Monat
                            d_Nutz_mth.September = d_Nutz / 365 * Konstante.Anzahl_Tage.September        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.September = t_h_mth.September / 24
                            d_s_mth.September = Konstante.Anzahl_Tage.September
                        Else
                            t_h_rL.September = 0
                            d_Nutz_mth.September = 0
                            d_h_mth.September = 0
                            d_s_mth.September = 0
                        End If
                        'Oktober
                        If .Q_h_b_Anteil_Normal.Oktober > 0 Then
                            t_h_rL.Oktober = t_h_rL_T.Oktober * d_h_rB.Oktober  'Heizbetriebstage pro Monat
                            d_Nutz_mth.Oktober = d_Nutz / 365 * Konstante.Anzahl_Tage.Oktober        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.Oktober = t_h_mth.Oktober / 24
                            d_s_mth.Oktober = Konstante.Anzahl_Tage.Oktober
                        Else
                            t_h_rL.Oktober = 0
                            d_Nutz_mth.Oktober = 0
                            d_h_mth.Oktober = 0
                            d_s_mth.Oktober = 0
                        End If
                        'November
                        If .Q_h_b_Anteil_Normal.November > 0 Then
                            t_h_rL.November = t_h_rL_T.November * d_h_rB.November  'Heizbetriebstage pro Monat
                            d_Nutz_mth.November = d_Nutz / 365 * Konstante.Anzahl_Tage.November        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.November = t_h_mth.November / 24
                            d_s_mth.November = Konstante.Anzahl_Tage.November
                        Else
                            t_h_rL.November = 0
                            d_Nutz_mth.November = 0
                            d_h_mth.November = 0
                            d_s_mth.November = 0
                        End If
                        'Dezember
                        If .Q_h_b_Anteil_Normal.Dezember > 0 Then
                            ' December ends twelve hand-written blocks with no loop over the
                            ' months. A change to any formula must be made in every block and
                            ' again in the WE branch.
                            t_h_rL.Dezember = t_h_rL_T.Dezember * d_h_rB.Dezember  'Heizbetriebstage pro Monat
                            d_Nutz_mth.Dezember = d_Nutz / 365 * Konstante.Anzahl_Tage.Dezember        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.Dezember = t_h_mth.Dezember / 24
                            d_s_mth.Dezember = Konstante.Anzahl_Tage.Dezember
                        Else
                            t_h_rL.Dezember = 0
                            d_Nutz_mth.Dezember = 0
                            d_h_mth.Dezember = 0
                            d_s_mth.Dezember = 0
                        End If


                    ' The weekend branch repeats the normal branch step by step, but reads the _WE
                    ' members of DLL_Zone and tests Q_h_b_Anteil_WE. It writes into the same class
                    ' fields, so it overwrites what a previous Nutz call stored there.
                    Case VarNutzung.WE

                        'Weekendnutzung
                        'Einlesen
                        d_h_rB = DLL_Zone.Betriebstage_WE
                        t_h_rL_T = DLL_Zone.t_h_rL_T_WE
                        ' The weekend balance share is turned into days per year in the same way.
                        ' A share of 0.1 gives 36.5 days, and a 30-day month then gets 36.5 / 365
                        ' * 30 = 3 days.
                        d_Nutz = 365 * DLL_Zone.Bilanzanteil_WE
                        ' Once this runs, t_h_mth holds the weekend heating hours, and anything
                        ' that reads it after this call sees the WE values.
                        t_h_mth = DLL_Zone.Heizzeit_WE
                        'Januar
                        If .Q_h_b_Anteil_WE.Januar > 0 Then
                            t_h_rL.Januar = t_h_rL_T.Januar * d_h_rB.Januar    'asv
                            d_Nutz_mth.Januar = d_Nutz / 365 * Konstante.Anzahl_Tage.Januar        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.Januar = t_h_mth.Januar / 24
                            d_s_mth.Januar = Konstante.Anzahl_Tage.Januar
                        Else
                            t_h_rL.Januar = 0
                            d_Nutz_mth.Januar = 0
                            d_h_mth.Januar = 0
                            d_s_mth.Januar = 0
                        End If
                        'Februar
                        If .Q_h_b_Anteil_WE.Februar > 0 Then
                            t_h_rL.Februar = t_h_rL_T.Februar * d_h_rB.Februar  'Heizbetriebstage pro Monat
                            d_Nutz_mth.Februar = d_Nutz / 365 * Konstante.Anzahl_Tage.Februar        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.Februar = t_h_mth.Februar / 24
                            d_s_mth.Februar = Konstante.Anzahl_Tage.Februar
                        Else
                            t_h_rL.Februar = 0
                            d_Nutz_mth.Februar = 0
                            d_h_mth.Februar = 0
                            d_s_mth.Februar = 0
                        End If
                        'März
                        If .Q_h_b_Anteil_WE.Maerz > 0 Then
                            t_h_rL.Maerz = t_h_rL_T.Maerz * d_h_rB.Maerz  'Heizbetriebstage pro Monat
                            d_Nutz_mth.Maerz = d_Nutz / 365 * Konstante.Anzahl_Tage.Maerz        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.Maerz = t_h_mth.Maerz / 24
                            d_s_mth.Maerz = Konstante.Anzahl_Tage.Maerz
                        Else
                            t_h_rL.Maerz = 0
                            d_Nutz_mth.Maerz = 0
                            d_h_mth.Maerz = 0
                            d_s_mth.Maerz = 0
                        End If
                        'April
                        If .Q_h_b_Anteil_WE.April > 0 Then
                            t_h_rL.April = t_h_rL_T.April * d_h_rB.April  'Heizbetriebstage pro Monat
                            d_Nutz_mth.April = d_Nutz / 365 * Konstante.Anzahl_Tage.April        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.April = t_h_mth.April / 24
                            d_s_mth.April = Konstante.Anzahl_Tage.April
                        Else
                            t_h_rL.April = 0
                            d_Nutz_mth.April = 0
                            d_h_mth.April = 0
                            d_s_mth.April = 0
                        End If
                        'Mai
                        If .Q_h_b_Anteil_WE.Mai > 0 Then
                            t_h_rL.Mai = t_h_rL_T.Mai * d_h_rB.Mai  'Heizbetriebstage pro Monat
                            d_Nutz_mth.Mai = d_Nutz / 365 * Konstante.Anzahl_Tage.Mai        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.Mai = t_h_mth.Mai / 24
                            d_s_mth.Mai = Konstante.Anzahl_Tage.Mai
                        Else
                            t_h_rL.Mai = 0
                            d_Nutz_mth.Mai = 0
                            d_h_mth.Mai = 0
                            d_s_mth.Mai = 0
                        End If
                        'Juni
                        If .Q_h_b_Anteil_WE.Juni > 0 Then
                            t_h_rL.Juni = t_h_rL_T.Juni * d_h_rB.Juni  'Heizbetriebstage pro Monat
                            d_Nutz_mth.Juni = d_Nutz / 365 * Konstante.Anzahl_Tage.Juni        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.Juni = t_h_mth.Juni / 24
                            d_s_mth.Juni = Konstante.Anzahl_Tage.Juni
                        Else
                            t_h_rL.Juni = 0
                            d_Nutz_mth.Juni = 0
                            d_h_mth.Juni = 0
                            d_s_mth.Juni = 0
                        End If
                        'Juli
                        If .Q_h_b_Anteil_WE.Juli > 0 Then
                            t_h_rL.Juli = t_h_rL_T.Juli * d_h_rB.Juli  'Heizbetriebstage pro Monat
                            d_Nutz_mth.Juli = d_Nutz / 365 * Konstante.Anzahl_Tage.Juli        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.Juli = t_h_mth.Juli / 24
                            d_s_mth.Juli = Konstante.Anzahl_Tage.Juli
                        Else
                            t_h_rL.Juli = 0
                            d_Nutz_mth.Juli = 0
                            d_h_mth.Juli = 0
                            d_s_mth.Juli = 0
                        End If
                        'August
                        If .Q_h_b_Anteil_WE.August > 0 Then
                            t_h_rL.August = t_h_rL_T.August * d_h_rB.August  'Heizbetriebstage pro Monat
                            d_Nutz_mth.August = d_Nutz / 365 * Konstante.Anzahl_Tage.August        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.August = t_h_mth.August / 24
                            d_s_mth.August = Konstante.Anzahl_Tage.August
                        Else
                            t_h_rL.August = 0
                            d_Nutz_mth.August = 0
                            d_h_mth.August = 0
                            d_s_mth.August = 0
                        End If
                        'September
                        If .Q_h_b_Anteil_WE.September > 0 Then
                            t_h_rL.September = t_h_rL_T.September * d_h_rB.September  'Heizbetriebstage pro Monat
                            d_Nutz_mth.September = d_Nutz / 365 * Konstante.Anzahl_Tage.September        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.September = t_h_mth.September / 24
                            d_s_mth.September = Konstante.Anzahl_Tage.September
                        Else
                            t_h_rL.September = 0
                            d_Nutz_mth.September = 0
                            d_h_mth.September = 0
                            d_s_mth.September = 0
                        End If
                        'Oktober
                        If .Q_h_b_Anteil_WE.Oktober > 0 Then
                            t_h_rL.Oktober = t_h_rL_T.Oktober * d_h_rB.Oktober  'Heizbetriebstage pro Monat
                            d_Nutz_mth.Oktober = d_Nutz / 365 * Konstante.Anzahl_Tage.Oktober        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.Oktober = t_h_mth.Oktober / 24
                            d_s_mth.Oktober = Konstante.Anzahl_Tage.Oktober
                        Else
                            t_h_rL.Oktober = 0
                            d_Nutz_mth.Oktober = 0
                            d_h_mth.Oktober = 0
                            d_s_mth.Oktober = 0
                        End If
                        'November
                        If .Q_h_b_Anteil_WE.November > 0 Then
                            t_h_rL.November = t_h_rL_T.November * d_h_rB.November  'Heizbetriebstage pro Monat
                            d_Nutz_mth.November = d_Nutz / 365 * Konstante.Anzahl_Tage.November        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.November = t_h_mth.November / 24
                            d_s_mth.November = Konstante.Anzahl_Tage.November
                        Else
                            t_h_rL.November = 0
                            d_Nutz_mth.November = 0
                            d_h_mth.November = 0
                            d_s_mth.November = 0
                        End If
                        'Dezember
                        If .Q_h_b_Anteil_WE.Dezember > 0 Then
                            ' As in the normal branch, December is the last repeated block, and
                            ' nothing after it checks or adjusts the twelve monthly values.
                            t_h_rL.Dezember = t_h_rL_T.Dezember * d_h_rB.Dezember  'Heizbetriebstage pro Monat
                            d_Nutz_mth.Dezember = d_Nutz / 365 * Konstante.Anzahl_Tage.Dezember        'Monatliche Heiztage ungeachtet der Feiertage
                            d_h_mth.Dezember = t_h_mth.Dezember / 24
                            d_s_mth.Dezember = Konstante.Anzahl_Tage.Dezember
                        Else
                            t_h_rL.Dezember = 0
                            d_Nutz_mth.Dezember = 0
                            d_h_mth.Dezember = 0
                            d_s_mth.Dezember = 0
                        End If
                End Select
            End With
        Catch ex As Exception
            ' The dialog shows the exception message and its stack trace joined by a hyphen. The
            ' exception is not rethrown, so the caller carries on with partly updated fields and
            ' gets no sign of the failure other than this dialog.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' For the profile chosen by Nutzung, computes a monthly ratio Beta_h_ce from each month's
    ''' Q_h_b_Anteil, the zone peak Q_h_max.Januar and the month's heating hours. It then passes the
    ''' twelve ratios to four helper functions, together with the heating system's supply or return
    ''' temperature, the profile's room set temperature and .n. The heating hours come straight from
    ''' DLL_Zone.Heizzeit_*, not from the t_h_mth field that Berechnung_Zeiten fills.
    ''' </summary>
    Public Sub Berechnung_Temperaturen_Uebergabe(ByVal Nutzung As VarNutzung)

        ' The same catch covers an exception in the ratio blocks and in any of the four helper
        ' calls. Whatever was assigned before the failure stays assigned.
        Try
            'Einlesen

            With DLL_Zone_Ergebnisse
                ' The January value of Q_h_max is the peak for all twelve months. Dividing by 1000
                ' turns W into kW, so 10000 W gives P_Hb_max = 10.
                Dim P_Hb_max As Single = DLL_Zone.Q_h_max.Januar / 1000 '1000 Umrechnung von W in kW

                ' As in Berechnung_Zeiten, any value other than Nutz or WE leaves every ratio and
                ' helper result unchanged.
                Select Case Nutzung

                    Case VarNutzung.Nutz
                        'Normalnutzung
                        '******************************************************************************
                        '                                Einlesen
                        '******************************************************************************

                        'Auslastung Heizung
                        'Januar
                        If DLL_Zone.Heizzeit_Normal.Januar > 0 Then
                            ' The ratio is the month's Q_h_b_Anteil divided by what the peak power
                            ' would deliver over the heating hours. For example, 1200 / (10 * 240)
                            ' = 0.5. The Heizzeit check keeps the hours out of the divisor when
                            ' they are zero.
                            .Beta_h_ce_Normal.Januar = .Q_h_b_Anteil_Normal.Januar / (P_Hb_max * DLL_Zone.Heizzeit_Normal.Januar)
                        Else
                            ' A month without heating hours gets a ratio of 0 instead of being
                            ' skipped, so no old value from an earlier call can remain.
                            .Beta_h_ce_Normal.Januar = 0
                        End If
                        'Februar
                        If DLL_Zone.Heizzeit_Normal.Februar > 0 Then
                            .Beta_h_ce_Normal.Februar = .Q_h_b_Anteil_Normal.Februar / (P_Hb_max * DLL_Zone.Heizzeit_Normal.Februar)
                        Else
                            .Beta_h_ce_Normal.Februar = 0
                        End If
                        'Maerz
                        If DLL_Zone.Heizzeit_Normal.Maerz > 0 Then
                            .Beta_h_ce_Normal.Maerz = .Q_h_b_Anteil_Normal.Maerz / (P_Hb_max * DLL_Zone.Heizzeit_Normal.Maerz)
                        Else
                            .Beta_h_ce_Normal.Maerz = 0
                        End If

                        'April
                        If DLL_Zone.Heizzeit_Normal.April > 0 Then
                            .Beta_h_ce_Normal.April = .Q_h_b_Anteil_Normal.April / (P_Hb_max * DLL_Zone.Heizzeit_Normal.April)
                        Else
                            .Beta_h_ce_Normal.April = 0
                        End If

                        'Mai
                        If DLL_Zone.Heizzeit_Normal.Mai > 0 Then
                            .Beta_h_ce_Normal.Mai = .Q_h_b_Anteil_Normal.Mai / (P_Hb_max * DLL_Zone.Heizzeit_Normal.Mai)
                        Else
                            .Beta_h_ce_Normal.Mai = 0
                        End If
                        'Juni
                        If DLL_Zone.Heizzeit_Normal.Juni > 0 Then
                            .Beta_h_ce_Normal.Juni = .Q_h_b_Anteil_Normal.Juni / (P_Hb_max * DLL_Zone.Heizzeit_Normal.Juni)
                        Else
                            .Beta_h_ce_Normal.Juni = 0
                        End If
                        'Juli
                        If DLL_Zone.Heizzeit_Normal.Juli > 0 Then
                            .Beta_h_ce_Normal.Juli = .Q_h_b_Anteil_Normal.Juli / (P_Hb_max * DLL_Zone.Heizzeit_Normal.Juli)
                        Else
                            .Beta_h_ce_Normal.Juli = 0
                        End If
                        'August
                        If DLL_Zone.Heizzeit_Normal.August > 0 Then
                            .Beta_h_ce_Normal.August = .Q_h_b_Anteil_Normal.August / (P_Hb_max * DLL_Zone.Heizzeit_Normal.August)
                        Else
                            .Beta_h_ce_Normal.August = 0
                        End If
                        'September
                        If DLL_Zone.Heizzeit_Normal.September > 0 Then
                            .Beta_h_ce_Normal.September = .Q_h_b_Anteil_Normal.September / (P_Hb_max * DLL_Zone.Heizzeit_Normal.September)
                        Else
                            .Beta_h_ce_Normal.September = 0
                        End If
                        'Oktober
                        If DLL_Zone.Heizzeit_Normal.Oktober > 0 Then
                            .Beta_h_ce_Normal.Oktober = .Q_h_b_Anteil_Normal.Oktober / (P_Hb_max * DLL_Zone.Heizzeit_Normal.Oktober)
                        Else
                            .Beta_h_ce_Normal.Oktober = 0
                        End If
                        'November
                        If DLL_Zone.Heizzeit_Normal.November > 0 Then
                            .Beta_h_ce_Normal.November = .Q_h_b_Anteil_Normal.November / (P_Hb_max * DLL_Zone.Heizzeit_Normal.November)
                        Else
                            .Beta_h_ce_Normal.November = 0
                        End If
                        'Dezember
                        If DLL_Zone.Heizzeit_Normal.Dezember > 0 Then
                            .Beta_h_ce_Normal.Dezember = .Q_h_b_Anteil_Normal.Dezember / (P_Hb_max * DLL_Zone.Heizzeit_Normal.Dezember)
                        Else
                            .Beta_h_ce_Normal.Dezember = 0
                        End If

                        'Korrektur
                        If .Beta_h_ce_Normal.Januar > 1 Then
                            ' Every ratio above 1 is set to exactly 1, so a month with 3000 / (10
                            ' * 240) = 1.25 is stored as 1. Only the upper bound is applied; a
                            ' negative Q_h_b_Anteil would stay a negative ratio.
                            .Beta_h_ce_Normal.Januar = 1
                        End If
                        If .Beta_h_ce_Normal.Februar > 1 Then
                            .Beta_h_ce_Normal.Februar = 1
                        End If
                        If .Beta_h_ce_Normal.Maerz > 1 Then
                            .Beta_h_ce_Normal.Maerz = 1
                        End If
                        If .Beta_h_ce_Normal.April > 1 Then
                            .Beta_h_ce_Normal.April = 1
                        End If
                        If .Beta_h_ce_Normal.Mai > 1 Then
                            .Beta_h_ce_Normal.Mai = 1
                        End If
                        If .Beta_h_ce_Normal.Juni > 1 Then
                            .Beta_h_ce_Normal.Juni = 1
                        End If
                        If .Beta_h_ce_Normal.Juli > 1 Then
                            .Beta_h_ce_Normal.Juli = 1
                        End If
                        If .Beta_h_ce_Normal.August > 1 Then
                            .Beta_h_ce_Normal.August = 1
                        End If
                        If .Beta_h_ce_Normal.September > 1 Then
                            .Beta_h_ce_Normal.September = 1
                        End If
                        If .Beta_h_ce_Normal.Oktober > 1 Then
                            .Beta_h_ce_Normal.Oktober = 1
                        End If
                        If .Beta_h_ce_Normal.November > 1 Then
                            .Beta_h_ce_Normal.November = 1
                        End If
                        If .Beta_h_ce_Normal.Dezember > 1 Then
                            .Beta_h_ce_Normal.Dezember = 1
                        End If

                        ' Berechnung_V_VL_m gets all twelve capped ratios at once. It also gets
                        ' the supply temperature of the heating system chosen by
                        ' CInt(DLL_Anlagennummer), the normal profile's room set temperature and
                        ' .n. The cap above must run first, because the helper receives the
                        ' stored, capped ratios.
                        .V_VL_m_ce_Normal = Berechnung_V_VL_m(.Beta_h_ce_Normal, DLL_Zone.Heizung(CInt(DLL_Anlagennummer)).Vorlauftemperatur, DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n)
                        ' The return-flow calculation also takes Netzform and the supply result
                        ' assigned just before. It must stay after that assignment, or it would
                        ' get the value left by a previous call.
                        .V_RL_m_ce_Normal = Berechnung_V_RL_m(.Beta_h_ce_Normal, DLL_Zone.Heizung(CInt(DLL_Anlagennummer)).Ruecklauftemperatur, DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n, DLL_Zone.Heizung(CInt(DLL_Anlagennummer)).Netzform, .V_VL_m_ce_Normal)
                        ' V_HK_ce_Normal depends only on the two results above, so it is correct
                        ' only after both have been assigned for this call.
                        .V_HK_ce_Normal = Berechnung_V_HK(.V_RL_m_ce_Normal, .V_VL_m_ce_Normal)
                        ' V_HK_m_ce_Normal uses the same two inputs as the previous line, in the
                        ' same argument order: return result first, then supply result.
                        .V_HK_m_ce_Normal = Berechnung_V_HK_m(.V_RL_m_ce_Normal, .V_VL_m_ce_Normal)

                    ' The weekend branch repeats the normal steps with the _WE heating hours,
                    ' shares, ratios and profile. It uses the same P_Hb_max and the same heating
                    ' system index.
                    Case VarNutzung.WE
                        'Weekendnutzung
                        '******************************************************************************
                        '                                Einlesen
                        '******************************************************************************

                        'Auslastung Heizung
                        'Januar
                        If DLL_Zone.Heizzeit_WE.Januar > 0 Then
                            ' Weekend ratios divide by the same peak as the normal ones but use
                            ' the weekend hours. For example, 300 / (10 * 60) = 0.5.
                            .Beta_h_ce_WE.Januar = .Q_h_b_Anteil_WE.Januar / (P_Hb_max * DLL_Zone.Heizzeit_WE.Januar)
                        Else
                            .Beta_h_ce_WE.Januar = 0
                        End If
                        'Februar
                        If DLL_Zone.Heizzeit_WE.Februar > 0 Then
                            .Beta_h_ce_WE.Februar = .Q_h_b_Anteil_WE.Februar / (P_Hb_max * DLL_Zone.Heizzeit_WE.Februar)
                        Else
                            .Beta_h_ce_WE.Februar = 0
                        End If
                        'Maerz
                        If DLL_Zone.Heizzeit_WE.Maerz > 0 Then
                            .Beta_h_ce_WE.Maerz = .Q_h_b_Anteil_WE.Maerz / (P_Hb_max * DLL_Zone.Heizzeit_WE.Maerz)
                        Else
                            .Beta_h_ce_WE.Maerz = 0
                        End If
                        'April
                        If DLL_Zone.Heizzeit_WE.April > 0 Then
                            .Beta_h_ce_WE.April = .Q_h_b_Anteil_WE.April / (P_Hb_max * DLL_Zone.Heizzeit_WE.April)
                        Else
                            .Beta_h_ce_WE.April = 0
                        End If
                        'Mai
                        If DLL_Zone.Heizzeit_WE.Mai > 0 Then
                            .Beta_h_ce_WE.Mai = .Q_h_b_Anteil_WE.Mai / (P_Hb_max * DLL_Zone.Heizzeit_WE.Mai)
                        Else
                            .Beta_h_ce_WE.Mai = 0
                        End If

                        'Juni
                        If DLL_Zone.Heizzeit_WE.Juni > 0 Then
                            .Beta_h_ce_WE.Juni = .Q_h_b_Anteil_WE.Juni / (P_Hb_max * DLL_Zone.Heizzeit_WE.Juni)
                        Else
                            .Beta_h_ce_WE.Juni = 0
                        End If
                        'Juli
                        If DLL_Zone.Heizzeit_WE.Juli > 0 Then
                            .Beta_h_ce_WE.Juli = .Q_h_b_Anteil_WE.Juli / (P_Hb_max * DLL_Zone.Heizzeit_WE.Juli)
                        Else
                            .Beta_h_ce_WE.Juli = 0
                        End If
                        'August
                        If DLL_Zone.Heizzeit_WE.August > 0 Then
                            .Beta_h_ce_WE.August = .Q_h_b_Anteil_WE.August / (P_Hb_max * DLL_Zone.Heizzeit_WE.August)
                        Else
                            .Beta_h_ce_WE.August = 0
                        End If
                        'September
                        If DLL_Zone.Heizzeit_WE.September > 0 Then
                            .Beta_h_ce_WE.September = .Q_h_b_Anteil_WE.September / (P_Hb_max * DLL_Zone.Heizzeit_WE.September)
                        Else
                            .Beta_h_ce_WE.September = 0
                        End If
                        'Oktober
                        If DLL_Zone.Heizzeit_WE.Oktober > 0 Then
                            .Beta_h_ce_WE.Oktober = .Q_h_b_Anteil_WE.Oktober / (P_Hb_max * DLL_Zone.Heizzeit_WE.Oktober)
                        Else
                            .Beta_h_ce_WE.Oktober = 0
                        End If
                        'November
                        If DLL_Zone.Heizzeit_WE.November > 0 Then
                            .Beta_h_ce_WE.November = .Q_h_b_Anteil_WE.November / (P_Hb_max * DLL_Zone.Heizzeit_WE.November)
                        Else
                            .Beta_h_ce_WE.November = 0
                        End If
                        'Dezember
                        If DLL_Zone.Heizzeit_WE.Dezember > 0 Then
                            .Beta_h_ce_WE.Dezember = .Q_h_b_Anteil_WE.Dezember / (P_Hb_max * DLL_Zone.Heizzeit_WE.Dezember)
                        Else
                            .Beta_h_ce_WE.Dezember = 0
                        End If

                        'Korrektur
                        If .Beta_h_ce_WE.Januar > 1 Then
                            ' The weekend ratios are capped at 1 in the same way, before the
                            ' helper calls below read them.
                            .Beta_h_ce_WE.Januar = 1
                        End If
                        If .Beta_h_ce_WE.Februar > 1 Then
                            .Beta_h_ce_WE.Februar = 1
                        End If
                        If .Beta_h_ce_WE.Maerz > 1 Then
                            .Beta_h_ce_WE.Maerz = 1
                        End If
                        If .Beta_h_ce_WE.April > 1 Then
                            .Beta_h_ce_WE.April = 1
                        End If
                        If .Beta_h_ce_WE.Mai > 1 Then
                            .Beta_h_ce_WE.Mai = 1
                        End If
                        If .Beta_h_ce_WE.Juni > 1 Then
                            .Beta_h_ce_WE.Juni = 1
                        End If
                        If .Beta_h_ce_WE.Juli > 1 Then
                            .Beta_h_ce_WE.Juli = 1
                        End If
                        If .Beta_h_ce_WE.August > 1 Then
                            .Beta_h_ce_WE.August = 1
                        End If
                        If .Beta_h_ce_WE.September > 1 Then
                            .Beta_h_ce_WE.September = 1
                        End If
                        If .Beta_h_ce_WE.Oktober > 1 Then
                            .Beta_h_ce_WE.Oktober = 1
                        End If
                        If .Beta_h_ce_WE.November > 1 Then
                            .Beta_h_ce_WE.November = 1
                        End If
                        If .Beta_h_ce_WE.Dezember > 1 Then
                            .Beta_h_ce_WE.Dezember = 1
                        End If
                        ' The weekend supply calculation uses the room set temperature from
                        ' Nutzungsprofil_WE. The heating system's supply temperature and .n are
                        ' the same as in the normal branch.
                        .V_VL_m_ce_WE = Berechnung_V_VL_m(.Beta_h_ce_WE, DLL_Zone.Heizung(CInt(DLL_Anlagennummer)).Vorlauftemperatur, DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n)
                        ' As in the normal branch, this return-flow result depends on
                        ' .V_VL_m_ce_WE, which is assigned just before.
                        .V_RL_m_ce_WE = Berechnung_V_RL_m(.Beta_h_ce_WE, DLL_Zone.Heizung(CInt(DLL_Anlagennummer)).Ruecklauftemperatur, DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n, DLL_Zone.Heizung(CInt(DLL_Anlagennummer)).Netzform, .V_VL_m_ce_WE)
                        ' The weekend V_HK value combines the two weekend results, so it has to
                        ' come after both of them.
                        .V_HK_ce_WE = Berechnung_V_HK(.V_RL_m_ce_WE, .V_VL_m_ce_WE)
                        ' This is the last weekend result; nothing later in the method reads it.
                        .V_HK_m_ce_WE = Berechnung_V_HK_m(.V_RL_m_ce_WE, .V_VL_m_ce_WE)

                End Select
            End With
        Catch ex As Exception
            ' Errors go to the same dialog as in Berechnung_Zeiten. Any Beta_h_ce or V_ values
            ' assigned before the failure stay set, while the rest keep their earlier contents.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub


End Class
