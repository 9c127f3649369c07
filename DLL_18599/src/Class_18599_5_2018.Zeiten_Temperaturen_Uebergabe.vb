Imports DLL_Structure

Partial Public Class Class_18599_5_2018
    '### Byref Variablen

    ''' <summary>
    ''' Fills the private monthly time values for one use, either normal or WE. DLL_Zone,
    ''' Konstante.Anzahl_Tage and the Q_h_b_Anteil share of DLL_Zone_Ergebnisse must be set before
    ''' the call. Any other Nutzung value matches no case, so the fields keep what the last call
    ''' left.
    ''' </summary>
    Public Sub Berechnung_Zeiten(ByVal Nutzung As VarNutzung)
        ' Every value written in either case goes to this class's own fields t_h_rL, d_Nutz_mth,
        ' d_h_mth and d_s_mth. Both uses share these fields, so a caller must read the results of
        ' one call before running the method again for the other use. DLL_Zone_Ergebnisse is only
        ' read here, for the monthly demand gates, and nothing in it is changed.
        Try
            ' Inside this block the dotted names are the demand shares used as monthly gates. The
            ' unqualified names are fields of this class, so the With block decides only where the
            ' gates are read from, not where results go.
            With DLL_Zone_Ergebnisse
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The four whole-year inputs are taken before any month is handled,
                        ' because every monthly branch below reads them. After a WE call these
                        ' fields hold the WE inputs until the next normal call assigns them again.
                        d_h_rB = DLL_Zone.Betriebstage_Normal
                        ' t_h_rL_T supplies the daily hours that are multiplied month by month
                        ' with d_h_rB. Only months that pass the demand gate use them; a closed
                        ' month never reads its daily hours.
                        t_h_rL_T = DLL_Zone.t_h_rL_T_Normal
                        ' d_Nutz is the yearly share in days, and the monthly value below divides
                        ' it by 365 again. So each month gets Bilanzanteil × days in month.
                        ' Example: 0.7 × 365 = 255.5, and 255.5 / 365 × 31 = 21.7 for January.
                        d_Nutz = 365 * DLL_Zone.Bilanzanteil_Normal
                        ' Heizzeit feeds only d_h_mth in this method.
                        ' Berechnung_Temperaturen_Uebergabe reads Heizzeit_Normal directly from
                        ' DLL_Zone and does not use this field.
                        t_h_mth = DLL_Zone.Heizzeit_Normal
                        ' A month counts only if its demand share is above zero. Otherwise all
                        ' four monthly values are set to 0, so a month without demand has no
                        ' usage, heating or calendar days. The part-load step tests Heizzeit
                        ' instead of this share.
                        If .Q_h_b_Anteil_Normal.Januar > 0 Then
                            ' Daily hours times operating days gives the hours for the month.
                            ' Example: 8 h/day × 22 days = 176 h.
                            t_h_rL.Januar = t_h_rL_T.Januar * d_h_rB.Januar
                            ' One yearly d_Nutz serves all months, so the monthly values differ
                            ' only by month length. If the twelve Anzahl_Tage values add up to 365
                            ' and every month has demand, the months sum back to d_Nutz. Each
                            ' month without demand drops its part, e.g. 255.5 becomes 233.8 when
                            ' only January is closed.
                            d_Nutz_mth.Januar = d_Nutz / 365 * Konstante.Anzahl_Tage.Januar
                            ' Heating hours turned into full days. Example: 480 h / 24 = 20 days.
                            d_h_mth.Januar = t_h_mth.Januar / 24
                            ' Whenever there is demand, the whole calendar month is counted,
                            ' whatever the operating days.
                            d_s_mth.Januar = Konstante.Anzahl_Tage.Januar
                        Else
                            ' The zeros are written rather than left alone because the fields are
                            ' shared with the other use. Skipping them would leave that use's
                            ' numbers in a month that this use does not heat.
                            t_h_rL.Januar = 0
                            d_Nutz_mth.Januar = 0
                            d_h_mth.Januar = 0
                            d_s_mth.Januar = 0
                        End If

                        ' February follows the January rules. Example with Bilanzanteil 0.7 and
                        ' Anzahl_Tage.Februar of 28: 255.5 / 365 × 28 = 19.6 days, and 10 h/day ×
                        ' 20 operating days = 200 h.
                        If .Q_h_b_Anteil_Normal.Februar > 0 Then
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
                        ' March example for the heating days: 372 heating hours give 372 / 24 =
                        ' 15.5 days. The division keeps the fraction instead of counting only
                        ' whole days.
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
                        ' Any positive share opens the month, however small. A share of 0.01 still
                        ' gives the full calendar days and the full monthly usage share, exactly
                        ' as a large share would.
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
                        ' The gate tests only the demand share. With positive demand but zero
                        ' daily hours or zero operating days, t_h_rL.Mai becomes 0, while
                        ' d_Nutz_mth.Mai and d_s_mth.Mai are still filled.
                        If .Q_h_b_Anteil_Normal.Mai > 0 Then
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
                        ' A share of exactly 0 closes the month, and so does a negative share.
                        ' Both take the Else branch and give all four June values 0.
                        If .Q_h_b_Anteil_Normal.Juni > 0 Then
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
                        ' With July demand at 0, t_h_rL.Juli is 0 even if Betriebstage_Normal
                        ' lists 22 operating days for July, because the product is never formed
                        ' for a closed month.
                        If .Q_h_b_Anteil_Normal.Juli > 0 Then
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
                        ' August at Bilanzanteil 0.7 gives 255.5 / 365 × 31 = 21.7 days of usage
                        ' share. This equals January because both months have 31 days and share
                        ' the same d_Nutz.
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
                        ' September example with 30 days: 255.5 / 365 × 30 = 21.0 days of usage
                        ' share, and d_s_mth.September becomes 30.
                        If .Q_h_b_Anteil_Normal.September > 0 Then
                            t_h_rL.September = t_h_rL_T.September * d_h_rB.September
                            d_Nutz_mth.September = d_Nutz / 365 * Konstante.Anzahl_Tage.September
                            d_h_mth.September = t_h_mth.September / 24
                            d_s_mth.September = Konstante.Anzahl_Tage.September
                        Else
                            t_h_rL.September = 0
                            d_Nutz_mth.September = 0
                            d_h_mth.September = 0
                            d_s_mth.September = 0
                        End If
                        ' October example for the hours: 12 h/day × 21 operating days = 252 h in
                        ' t_h_rL.Oktober.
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
                        ' November is handled like the months before it. Its result depends only
                        ' on November's own share, daily hours, operating days and heating hours,
                        ' never on another month.
                        If .Q_h_b_Anteil_Normal.November > 0 Then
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
                        ' December is the last month written for normal use. After it the method
                        ' leaves the Select, and the WE inputs and gates are not read in this
                        ' call.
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
                    ' Same monthly rules as normal use, but with the WE operating days, hours,
                    ' balance share and heating time. The gate is Q_h_b_Anteil_WE.
                    Case VarNutzung.WE
                        ' The WE case assigns the same four shared input fields, so whatever the
                        ' normal call left in them is replaced. A later normal call assigns the
                        ' normal inputs again.
                        d_h_rB = DLL_Zone.Betriebstage_WE
                        t_h_rL_T = DLL_Zone.t_h_rL_T_WE
                        ' WE example: a Bilanzanteil_WE of 0.3 gives 109.5 days per year, and
                        ' January then gets 109.5 / 365 × 31 = 9.3 days.
                        d_Nutz = 365 * DLL_Zone.Bilanzanteil_WE
                        t_h_mth = DLL_Zone.Heizzeit_WE

                        ' The gate reads Q_h_b_Anteil_WE, not the normal share. A month can be
                        ' open for normal use and closed here, and this call then writes 0 into
                        ' the shared fields for that month.
                        If .Q_h_b_Anteil_WE.Januar > 0 Then
                            t_h_rL.Januar = t_h_rL_T.Januar * d_h_rB.Januar
                            d_Nutz_mth.Januar = d_Nutz / 365 * Konstante.Anzahl_Tage.Januar
                            d_h_mth.Januar = t_h_mth.Januar / 24
                            d_s_mth.Januar = Konstante.Anzahl_Tage.Januar
                        Else
                            ' As in the normal case, the zeros overwrite anything the other use
                            ' left in these shared fields.
                            t_h_rL.Januar = 0
                            d_Nutz_mth.Januar = 0
                            d_h_mth.Januar = 0
                            d_s_mth.Januar = 0
                        End If

                        ' February WE example with 28 days: 109.5 / 365 × 28 = 8.4 days, and 4
                        ' h/day × 8 operating days = 32 h.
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
                        ' June for WE is gated on its own share, so a summer month closed for
                        ' normal use can still be filled here if Q_h_b_Anteil_WE.Juni is positive.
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
                        ' December is the last WE month. After it, all four shared fields hold WE
                        ' values for every month, either computed or 0.
                        If .Q_h_b_Anteil_WE.Dezember > 0 Then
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
                End Select
            End With
        Catch ex As Exception
            ' The error is shown in a message box and not rethrown. Months already written before
            ' the failure keep their new values.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Works out the monthly part-load ratio of heat emission for one use, then the mean flow and
    ''' return temperatures and the flow rates from it. Heizzeit, Q_h_max, the heating entry chosen
    ''' by DLL_Anlagennummer and the usage profile of that use must be set. The results go only to
    ''' the fields of the chosen use.
    ''' </summary>
    Public Sub Berechnung_Temperaturen_Uebergabe(ByVal Nutzung As VarNutzung)
        ' Unlike Berechnung_Zeiten, results go straight into DLL_Zone_Ergebnisse, into separate
        ' _Normal and _WE fields, so the two uses do not overwrite each other here. The ratio
        ' reads Q_h_b_Anteil from the results object and Heizzeit from DLL_Zone, not the class
        ' fields filled by Berechnung_Zeiten.
        Try
            ' Inside this block the dotted names are both read (the demand shares and .n) and
            ' written (the part-load ratios, the mean temperatures and the flow values).
            With DLL_Zone_Ergebnisse
                ' Only January's Q_h_max is read, and it serves as the maximum load for every
                ' month of both uses. It is divided by 1000 before it enters the part-load ratio,
                ' e.g. 12000 becomes 12.
                Dim Q_h_max As Single = DLL_Zone.Q_h_max.Januar / 1000
                ' A Nutzung value other than Nutz or WE matches no case, so nothing is written and
                ' the results of an earlier call stay. Q_h_max is still read first, because it is
                ' declared before the Select.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        'Teillastgrad Heizung

                        If DLL_Zone.Heizzeit_Normal.Januar > 0 Then
                            ' Part-load ratio = demand share / (max load × heating hours).
                            ' Example: 1500 / (10 × 300) = 0.5. The Heizzeit check keeps the hours
                            ' factor nonzero. If Q_h_max is zero with positive demand, Single
                            ' division gives +Infinity instead of throwing, and the cap below
                            ' turns it into 1.
                            .Beta_h_ce_Normal.Januar = .Q_h_b_Anteil_Normal.Januar / (Q_h_max * DLL_Zone.Heizzeit_Normal.Januar)
                        Else
                            ' Without heating hours the ratio is 0 whatever the demand share. A
                            ' positive share in such a month never enters the division.
                            .Beta_h_ce_Normal.Januar = 0
                        End If
                        If DLL_Zone.Heizzeit_Normal.Februar > 0 Then
                            ' February example with the divided maximum load of 10: 800 / (10 ×
                            ' 200) = 0.4.
                            .Beta_h_ce_Normal.Februar = .Q_h_b_Anteil_Normal.Februar / (Q_h_max * DLL_Zone.Heizzeit_Normal.Februar)
                        Else
                            .Beta_h_ce_Normal.Februar = 0
                        End If
                        If DLL_Zone.Heizzeit_Normal.Maerz > 0 Then
                            ' Here the gate is the heating hours, not the demand share used in
                            ' Berechnung_Zeiten. A month with hours but a zero share gets 0 from
                            ' the division itself: 0 / (10 × 300) = 0.
                            .Beta_h_ce_Normal.Maerz = .Q_h_b_Anteil_Normal.Maerz / (Q_h_max * DLL_Zone.Heizzeit_Normal.Maerz)
                        Else
                            .Beta_h_ce_Normal.Maerz = 0
                        End If
                        If DLL_Zone.Heizzeit_Normal.April > 0 Then
                            .Beta_h_ce_Normal.April = .Q_h_b_Anteil_Normal.April / (Q_h_max * DLL_Zone.Heizzeit_Normal.April)
                        Else
                            .Beta_h_ce_Normal.April = 0
                        End If
                        If DLL_Zone.Heizzeit_Normal.Mai > 0 Then
                            ' The same Q_h_max, taken from January, is the divisor for May. So the
                            ' May ratio changes only with the May share and May heating hours,
                            ' e.g. 300 / (10 × 150) = 0.2.
                            .Beta_h_ce_Normal.Mai = .Q_h_b_Anteil_Normal.Mai / (Q_h_max * DLL_Zone.Heizzeit_Normal.Mai)
                        Else
                            .Beta_h_ce_Normal.Mai = 0
                        End If
                        If DLL_Zone.Heizzeit_Normal.Juni > 0 Then
                            .Beta_h_ce_Normal.Juni = .Q_h_b_Anteil_Normal.Juni / (Q_h_max * DLL_Zone.Heizzeit_Normal.Juni)
                        Else
                            .Beta_h_ce_Normal.Juni = 0
                        End If
                        If DLL_Zone.Heizzeit_Normal.Juli > 0 Then
                            .Beta_h_ce_Normal.Juli = .Q_h_b_Anteil_Normal.Juli / (Q_h_max * DLL_Zone.Heizzeit_Normal.Juli)
                        Else
                            .Beta_h_ce_Normal.Juli = 0
                        End If
                        If DLL_Zone.Heizzeit_Normal.August > 0 Then
                            .Beta_h_ce_Normal.August = .Q_h_b_Anteil_Normal.August / (Q_h_max * DLL_Zone.Heizzeit_Normal.August)
                        Else
                            .Beta_h_ce_Normal.August = 0
                        End If
                        If DLL_Zone.Heizzeit_Normal.September > 0 Then
                            .Beta_h_ce_Normal.September = .Q_h_b_Anteil_Normal.September / (Q_h_max * DLL_Zone.Heizzeit_Normal.September)
                        Else
                            .Beta_h_ce_Normal.September = 0
                        End If
                        If DLL_Zone.Heizzeit_Normal.Oktober > 0 Then
                            .Beta_h_ce_Normal.Oktober = .Q_h_b_Anteil_Normal.Oktober / (Q_h_max * DLL_Zone.Heizzeit_Normal.Oktober)
                        Else
                            .Beta_h_ce_Normal.Oktober = 0
                        End If
                        If DLL_Zone.Heizzeit_Normal.November > 0 Then
                            .Beta_h_ce_Normal.November = .Q_h_b_Anteil_Normal.November / (Q_h_max * DLL_Zone.Heizzeit_Normal.November)
                        Else
                            .Beta_h_ce_Normal.November = 0
                        End If
                        If DLL_Zone.Heizzeit_Normal.Dezember > 0 Then
                            .Beta_h_ce_Normal.Dezember = .Q_h_b_Anteil_Normal.Dezember / (Q_h_max * DLL_Zone.Heizzeit_Normal.Dezember)
                        Else
                            .Beta_h_ce_Normal.Dezember = 0
                        End If
                        ' The ratio is capped at 1 here but has no lower bound, so a negative
                        ' demand share stays negative. The caps must run before the temperature
                        ' calls below, which take all twelve months of Beta_h_ce_Normal at once.
                        If .Beta_h_ce_Normal.Januar > 1 Then .Beta_h_ce_Normal.Januar = 1
                        ' Cap example: 2600 / (10 × 200) = 1.3 becomes 1, while a ratio of 0.4 is
                        ' left as it is.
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
                        ' This is the last cap for normal use. The twelve values now go together
                        ' into Berechnung_V_VL_m and Berechnung_V_RL_m, so any change to them must
                        ' happen before this point.
                        If .Beta_h_ce_Normal.Dezember > 1 Then .Beta_h_ce_Normal.Dezember = 1

                        'Vorlaufmitteltemperatur
                        .V_VL_m_ce_Normal = Berechnung_V_VL_m(.Beta_h_ce_Normal, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n)

                        'Ruecklaufmitteltemperatur
                        .V_RL_m_ce_Normal = Berechnung_V_RL_m(.Beta_h_ce_Normal, DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur, DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n, DLL_Zone.Heizung(DLL_Anlagennummer).Netzform, .V_VL_m_ce_Normal)

                        'Volumenstroeme
                        .V_HK_ce_Normal = Berechnung_V_HK(.V_RL_m_ce_Normal, .V_VL_m_ce_Normal)
                        ' Both flow values use the mean flow and return temperatures from just
                        ' above. The return temperature itself takes the flow result as an
                        ' argument, so the order flow, return, volume flows must be kept.
                        .V_HK_m_ce_Normal = Berechnung_V_HK_m(.V_RL_m_ce_Normal, .V_VL_m_ce_Normal)
                    ' Same steps as normal use, with WE heating hours, demand share and the WE
                    ' room set-point. Only the _WE fields are written.
                    Case VarNutzung.WE
                        'Teillastgrad Heizung
                        If DLL_Zone.Heizzeit_WE.Januar > 0 Then
                            ' Same ratio as normal use. Example: 600 / (10 × 120) = 0.5.
                            .Beta_h_ce_WE.Januar = .Q_h_b_Anteil_WE.Januar / (Q_h_max * DLL_Zone.Heizzeit_WE.Januar)
                        Else
                            ' A month without WE heating hours gets 0 in Beta_h_ce_WE, whatever
                            ' Beta_h_ce_Normal holds for that month.
                            .Beta_h_ce_WE.Januar = 0
                        End If
                        If DLL_Zone.Heizzeit_WE.Februar > 0 Then
                            ' February WE example: 400 / (10 × 80) = 0.5.
                            .Beta_h_ce_WE.Februar = .Q_h_b_Anteil_WE.Februar / (Q_h_max * DLL_Zone.Heizzeit_WE.Februar)
                        Else
                            .Beta_h_ce_WE.Februar = 0
                        End If
                        If DLL_Zone.Heizzeit_WE.Maerz > 0 Then
                            ' The WE ratio shares the maximum load with normal use but divides by
                            ' the WE heating hours. Fewer hours give a larger ratio for the same
                            ' share: 400 / (10 × 40) = 1.0.
                            .Beta_h_ce_WE.Maerz = .Q_h_b_Anteil_WE.Maerz / (Q_h_max * DLL_Zone.Heizzeit_WE.Maerz)
                        Else
                            .Beta_h_ce_WE.Maerz = 0
                        End If
                        If DLL_Zone.Heizzeit_WE.April > 0 Then
                            .Beta_h_ce_WE.April = .Q_h_b_Anteil_WE.April / (Q_h_max * DLL_Zone.Heizzeit_WE.April)
                        Else
                            .Beta_h_ce_WE.April = 0
                        End If
                        If DLL_Zone.Heizzeit_WE.Mai > 0 Then
                            .Beta_h_ce_WE.Mai = .Q_h_b_Anteil_WE.Mai / (Q_h_max * DLL_Zone.Heizzeit_WE.Mai)
                        Else
                            .Beta_h_ce_WE.Mai = 0
                        End If
                        If DLL_Zone.Heizzeit_WE.Juni > 0 Then
                            .Beta_h_ce_WE.Juni = .Q_h_b_Anteil_WE.Juni / (Q_h_max * DLL_Zone.Heizzeit_WE.Juni)
                        Else
                            .Beta_h_ce_WE.Juni = 0
                        End If
                        If DLL_Zone.Heizzeit_WE.Juli > 0 Then
                            .Beta_h_ce_WE.Juli = .Q_h_b_Anteil_WE.Juli / (Q_h_max * DLL_Zone.Heizzeit_WE.Juli)
                        Else
                            .Beta_h_ce_WE.Juli = 0
                        End If
                        If DLL_Zone.Heizzeit_WE.August > 0 Then
                            .Beta_h_ce_WE.August = .Q_h_b_Anteil_WE.August / (Q_h_max * DLL_Zone.Heizzeit_WE.August)
                        Else
                            .Beta_h_ce_WE.August = 0
                        End If
                        If DLL_Zone.Heizzeit_WE.September > 0 Then
                            .Beta_h_ce_WE.September = .Q_h_b_Anteil_WE.September / (Q_h_max * DLL_Zone.Heizzeit_WE.September)
                        Else
                            .Beta_h_ce_WE.September = 0
                        End If
                        If DLL_Zone.Heizzeit_WE.Oktober > 0 Then
                            .Beta_h_ce_WE.Oktober = .Q_h_b_Anteil_WE.Oktober / (Q_h_max * DLL_Zone.Heizzeit_WE.Oktober)
                        Else
                            .Beta_h_ce_WE.Oktober = 0
                        End If
                        If DLL_Zone.Heizzeit_WE.November > 0 Then
                            .Beta_h_ce_WE.November = .Q_h_b_Anteil_WE.November / (Q_h_max * DLL_Zone.Heizzeit_WE.November)
                        Else
                            .Beta_h_ce_WE.November = 0
                        End If
                        If DLL_Zone.Heizzeit_WE.Dezember > 0 Then
                            .Beta_h_ce_WE.Dezember = .Q_h_b_Anteil_WE.Dezember / (Q_h_max * DLL_Zone.Heizzeit_WE.Dezember)
                        Else
                            .Beta_h_ce_WE.Dezember = 0
                        End If
                        ' Capped at 1 before the WE temperature calls read the whole set.
                        If .Beta_h_ce_WE.Januar > 1 Then .Beta_h_ce_WE.Januar = 1
                        ' Cap example for WE: 900 / (10 × 60) = 1.5 becomes 1.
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
                        ' This is the last WE cap. The twelve Beta_h_ce_WE values are then handed
                        ' as a set to the WE flow and return temperature calls.
                        If .Beta_h_ce_WE.Dezember > 1 Then .Beta_h_ce_WE.Dezember = 1

                        'Vorlaufmitteltemperatur
                        .V_VL_m_ce_WE = Berechnung_V_VL_m(.Beta_h_ce_WE, DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n)

                        'Ruecklaufmitteltemperatur
                        .V_RL_m_ce_WE = Berechnung_V_RL_m(.Beta_h_ce_WE, DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur, DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n, DLL_Zone.Heizung(DLL_Anlagennummer).Netzform, .V_VL_m_ce_WE)

                        'Volumenstroeme
                        .V_HK_ce_WE = Berechnung_V_HK(.V_RL_m_ce_WE, .V_VL_m_ce_WE)
                        ' Follows the WE flow and return temperatures computed just above, so it
                        ' must stay after them.
                        .V_HK_m_ce_WE = Berechnung_V_HK_m(.V_RL_m_ce_WE, .V_VL_m_ce_WE)
                End Select
            End With
        Catch ex As Exception
            ' Not rethrown, so any Beta months set before the failure remain in
            ' DLL_Zone_Ergebnisse.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
    End Sub

End Class
