' Computes monthly values for hydraulic distribution: an expenditure factor f_e from the hydraulic
' power Pd_hydr, running hours t_d_l, a load ratio Beta_d_l, a combined factor e_d_l, and the
' hydraulic energy Wd_hydr in kWh. Each Berechnung_ function fills the twelve month fields of a
' VarErgebnisse, either by calling a single-value _Gleichung helper or with an inline formula per
' month. The parameter shapes let the results chain: t_d_l feeds Beta_d_l; f_e and Beta_d_l feed
' e_d_l; and Pd_hydr, t_d_l and Beta_d_l feed Wd_hydr. Each _Gleichung helper returns 0 instead of
' its formula when a checked input is zero, and each Berechnung_ function falls back to
' Nullnummer(0) if any step throws.
Imports DLL_Structure

Partial Public Class Class_18599_7_2025


    ''' <summary>
    ''' Works in two passes. Gleichung_1 first fills every month. Only when Kaeltetraeger selects
    ''' the 4.4 value does Gleichung_2 then multiply each month by a correction. The order is
    ''' required because Gleichung_2 reads the first-pass f_e of the same month.
    ''' </summary>
    Function Berechnung_f_e(ByVal Pd_hydr As Class_Structure.VarErgebnisse, ByVal f_Adap As Single, ByVal b As Single, ByVal Kaeltetraeger As Single) As Class_Structure.VarErgebnisse

        Try


            ' Each month uses its own Pd_hydr, while f_Adap and b are the same for the whole year.
            Berechnung_f_e.Januar = Berechnung_f_e_Gleichung_1(Pd_hydr.Januar, f_Adap, b)
            Berechnung_f_e.Februar = Berechnung_f_e_Gleichung_1(Pd_hydr.Februar, f_Adap, b)
            Berechnung_f_e.Maerz = Berechnung_f_e_Gleichung_1(Pd_hydr.Maerz, f_Adap, b)
            Berechnung_f_e.April = Berechnung_f_e_Gleichung_1(Pd_hydr.April, f_Adap, b)

            Berechnung_f_e.Mai = Berechnung_f_e_Gleichung_1(Pd_hydr.Mai, f_Adap, b)
            Berechnung_f_e.Juni = Berechnung_f_e_Gleichung_1(Pd_hydr.Juni, f_Adap, b)

            Berechnung_f_e.Juli = Berechnung_f_e_Gleichung_1(Pd_hydr.Juli, f_Adap, b)
            Berechnung_f_e.August = Berechnung_f_e_Gleichung_1(Pd_hydr.August, f_Adap, b)
            Berechnung_f_e.September = Berechnung_f_e_Gleichung_1(Pd_hydr.September, f_Adap, b)

            Berechnung_f_e.Oktober = Berechnung_f_e_Gleichung_1(Pd_hydr.Oktober, f_Adap, b)
            Berechnung_f_e.November = Berechnung_f_e_Gleichung_1(Pd_hydr.November, f_Adap, b)
            Berechnung_f_e.Dezember = Berechnung_f_e_Gleichung_1(Pd_hydr.Dezember, f_Adap, b)


            ' V_cl keeps its default 0 when Kaeltetraeger is neither 0 nor 1, so those cases skip
            ' the correction just like the value 0 does.
            Dim V_cl As Single

            Select Case Kaeltetraeger
                Case 0 : V_cl = 1
                Case 1 : V_cl = 4.4
            End Select

            ' Only V_cl = 4.4 passes this test, because the other reachable values are 1 and 0.
            If V_cl > 4 Then

                ' Example: with Pd_hydr = 200 and f_e = 2.25, the ratio is 4.4^2 / (16 * 200) =
                ' 19.36 / 3200 = 0.00605, and its 0.4 power is about 0.130. The factor is then
                ' 1.130, so f_e becomes about 2.54. Months whose first-pass f_e is 0 stay 0.
                Berechnung_f_e.Januar = Berechnung_f_e_Gleichung_2(Berechnung_f_e.Januar, Pd_hydr.Januar, V_cl)
                Berechnung_f_e.Februar = Berechnung_f_e_Gleichung_2(Berechnung_f_e.Februar, Pd_hydr.Februar, V_cl)
                Berechnung_f_e.Maerz = Berechnung_f_e_Gleichung_2(Berechnung_f_e.Maerz, Pd_hydr.Maerz, V_cl)
                Berechnung_f_e.April = Berechnung_f_e_Gleichung_2(Berechnung_f_e.April, Pd_hydr.April, V_cl)

                Berechnung_f_e.Mai = Berechnung_f_e_Gleichung_2(Berechnung_f_e.Mai, Pd_hydr.Mai, V_cl)
                Berechnung_f_e.Juni = Berechnung_f_e_Gleichung_2(Berechnung_f_e.Juni, Pd_hydr.Juni, V_cl)

                Berechnung_f_e.Juli = Berechnung_f_e_Gleichung_2(Berechnung_f_e.Juli, Pd_hydr.Juli, V_cl)
                Berechnung_f_e.August = Berechnung_f_e_Gleichung_2(Berechnung_f_e.August, Pd_hydr.August, V_cl)
                Berechnung_f_e.September = Berechnung_f_e_Gleichung_2(Berechnung_f_e.September, Pd_hydr.September, V_cl)

                Berechnung_f_e.Oktober = Berechnung_f_e_Gleichung_2(Berechnung_f_e.Oktober, Pd_hydr.Oktober, V_cl)
                Berechnung_f_e.November = Berechnung_f_e_Gleichung_2(Berechnung_f_e.November, Pd_hydr.November, V_cl)
                Berechnung_f_e.Dezember = Berechnung_f_e_Gleichung_2(Berechnung_f_e.Dezember, Pd_hydr.Dezember, V_cl)

            End If

        Catch ex As Exception
            ' An exception here discards every month already filled and returns Nullnummer(0) as
            ' the whole result.
            Berechnung_f_e = Nullnummer(0)
        End Try
    End Function


    ''' <summary>
    ''' Example: Pd_hydr = 200 gives the square root of 200/200 = 1, so (1.25 + 1) * f_Adap * b =
    ''' 2.25 when f_Adap = b = 1. Pd_hydr = 50 gives the square root of 4 = 2, so the result is
    ''' 3.25. A smaller power therefore yields a larger factor.
    ''' </summary>
    Function Berechnung_f_e_Gleichung_1(ByVal Pd_hydr As Single, ByVal f_Adap As Single, ByVal b As Single) As Single
        If Not (Pd_hydr = 0.0) Then
            Berechnung_f_e_Gleichung_1 = (1.25 + (200 / Pd_hydr) ^ 0.5) * f_Adap * b
        Else 'Division durch 0 abfangen
            ' A zero Pd_hydr yields 0 rather than infinity. This also makes Gleichung_2 skip that
            ' month.
            Berechnung_f_e_Gleichung_1 = 0
        End If


    End Function

    ''' <summary>
    ''' The correction grows with V_cl and shrinks as Pd_hydr rises. The zero check is on f_e, not
    ''' on Pd_hydr, so the divisor 16 * Pd_hydr stays nonzero only because callers pass f_e = 0
    ''' whenever Pd_hydr is 0, as Berechnung_f_e does through Gleichung_1.
    ''' </summary>
    Function Berechnung_f_e_Gleichung_2(ByVal f_e As Single, ByVal Pd_hydr As Single, ByVal V_cl As Single) As Single
        If Not (f_e = 0.0) Then
            Berechnung_f_e_Gleichung_2 = f_e * (1 + (V_cl ^ 2 / (16 * Pd_hydr)) ^ 0.4)
        Else 'Division durch 0 abfangen
            Berechnung_f_e_Gleichung_2 = 0
        End If


    End Function


    ''' <summary>
    ''' Computes the monthly load ratio Q_c_outg / (QZ * t_d_l). The t_d_l argument has the form
    ''' that Berechnung_t_d_l returns.
    ''' </summary>
    Function Berechnung_Beta_d_l(ByVal Q_c_outg As Class_Structure.VarErgebnisse, ByVal QZ As Class_Structure.VarErgebnisse, ByVal t_d_l As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse

        Try



            ''Januar
            Berechnung_Beta_d_l.Januar = Berechnung_Beta_d_l_Gleichung(Q_c_outg.Januar, QZ.Januar, t_d_l.Januar)

            ''Februar
            Berechnung_Beta_d_l.Februar = Berechnung_Beta_d_l_Gleichung(Q_c_outg.Februar, QZ.Februar, t_d_l.Februar)


            ''Maerz
            Berechnung_Beta_d_l.Maerz = Berechnung_Beta_d_l_Gleichung(Q_c_outg.Maerz, QZ.Maerz, t_d_l.Maerz)

            ''April
            Berechnung_Beta_d_l.April = Berechnung_Beta_d_l_Gleichung(Q_c_outg.April, QZ.April, t_d_l.April)

            ''Mai
            Berechnung_Beta_d_l.Mai = Berechnung_Beta_d_l_Gleichung(Q_c_outg.Mai, QZ.Mai, t_d_l.Mai)

            ''Juni
            Berechnung_Beta_d_l.Juni = Berechnung_Beta_d_l_Gleichung(Q_c_outg.Juni, QZ.Juni, t_d_l.Juni)


            ''Juli
            Berechnung_Beta_d_l.Juli = Berechnung_Beta_d_l_Gleichung(Q_c_outg.Juli, QZ.Juli, t_d_l.Juli)

            ''August
            Berechnung_Beta_d_l.August = Berechnung_Beta_d_l_Gleichung(Q_c_outg.August, QZ.August, t_d_l.August)

            ''September
            Berechnung_Beta_d_l.September = Berechnung_Beta_d_l_Gleichung(Q_c_outg.September, QZ.September, t_d_l.September)

            ''Oktober
            Berechnung_Beta_d_l.Oktober = Berechnung_Beta_d_l_Gleichung(Q_c_outg.Oktober, QZ.Oktober, t_d_l.Oktober)

            ''November
            Berechnung_Beta_d_l.November = Berechnung_Beta_d_l_Gleichung(Q_c_outg.November, QZ.November, t_d_l.November)

            ''Dezember
            Berechnung_Beta_d_l.Dezember = Berechnung_Beta_d_l_Gleichung(Q_c_outg.Dezember, QZ.Dezember, t_d_l.Dezember)

        Catch ex As Exception
            ' Any exception replaces all twelve months with the Nullnummer(0) result.
            Berechnung_Beta_d_l = Nullnummer(0)
        End Try
    End Function

    Function Berechnung_Beta_d_l_Gleichung(ByVal Q_c_outg As Single, ByVal QZ As Single, ByVal t_d_l As Single) As Single
        ' The product is tested, so a zero in either QZ or t_d_l yields 0. The ratio is not
        ' clamped, so it can exceed 1 if Q_c_outg is large.
        If Not (QZ * t_d_l = 0.0) Then
            ' Example: Q_c_outg = 1000, QZ = 10 and t_d_l = 200 give 1000 / 2000 = 0.5.
            Berechnung_Beta_d_l_Gleichung = Q_c_outg / (QZ * t_d_l)
        Else 'Division durch 0 abfangen
            Berechnung_Beta_d_l_Gleichung = 0
        End If


    End Function

    ''' <summary>
    ''' Picks monthly running hours by Betriebszeit_Pumpen: 0 passes t_C_op through as the result,
    ''' and 3 derives hours from the day count of each month.
    ''' </summary>
    Function Berechnung_t_d_l(ByVal Betriebszeit_Pumpen As Single, ByVal t_C_op As Class_Structure.VarErgebnisse, ByVal Bilanzanteil As Single) As Class_Structure.VarErgebnisse

        Try



            Select Case Betriebszeit_Pumpen


                Case 0

                    ' In this case Bilanzanteil is not applied, so t_C_op must already be in the
                    ' balance share the caller needs.
                    Berechnung_t_d_l = t_C_op

                Case 1 'Nacht

                Case 2 'Schicht

                Case 3 'Dauerbetrieb
                    ' Example: a 30-day month with Bilanzanteil 0.5 gives 30 * 24 * 0.5 = 360
                    ' hours. Bilanzanteil scales round-the-clock operation down to the balanced
                    ' share.
                    Berechnung_t_d_l.Januar = Konstante.Anzahl_Tage.Januar * 24 * Bilanzanteil
                    Berechnung_t_d_l.Februar = Konstante.Anzahl_Tage.Februar * 24 * Bilanzanteil
                    Berechnung_t_d_l.Maerz = Konstante.Anzahl_Tage.Maerz * 24 * Bilanzanteil
                    Berechnung_t_d_l.April = Konstante.Anzahl_Tage.April * 24 * Bilanzanteil

                    Berechnung_t_d_l.Mai = Konstante.Anzahl_Tage.Mai * 24 * Bilanzanteil
                    Berechnung_t_d_l.Juni = Konstante.Anzahl_Tage.Juni * 24 * Bilanzanteil

                    Berechnung_t_d_l.Juli = Konstante.Anzahl_Tage.Juli * 24 * Bilanzanteil
                    Berechnung_t_d_l.August = Konstante.Anzahl_Tage.August * 24 * Bilanzanteil
                    Berechnung_t_d_l.September = Konstante.Anzahl_Tage.September * 24 * Bilanzanteil

                    Berechnung_t_d_l.Oktober = Konstante.Anzahl_Tage.Oktober * 24 * Bilanzanteil
                    Berechnung_t_d_l.November = Konstante.Anzahl_Tage.November * 24 * Bilanzanteil
                    Berechnung_t_d_l.Dezember = Konstante.Anzahl_Tage.Dezember * 24 * Bilanzanteil

            End Select
        Catch ex As Exception
            ' An exception, for example while reading Konstante.Anzahl_Tage, yields Nullnummer(0)
            ' instead of partial months.
            Berechnung_t_d_l = Nullnummer(0)
        End Try

    End Function

    ''' <summary>
    ''' Expenditure factor per month: a constant share plus a share inversely proportional to the load ratio.
    ''' </summary>
    Function Berechnung_e_d_l(ByVal f_e As Class_Structure.VarErgebnisse, ByVal C_p1 As Single, ByVal C_p2 As Single, ByVal Beta_d_l As Class_Structure.VarErgebnisse) As Class_Structure.VarErgebnisse

        Try


            ''Januar
            Berechnung_e_d_l.Januar = Berechnung_e_d_l_Gleichung(f_e.Januar, C_p1, C_p2, Beta_d_l.Januar)

            ''Februar
            Berechnung_e_d_l.Februar = Berechnung_e_d_l_Gleichung(f_e.Februar, C_p1, C_p2, Beta_d_l.Februar)


            ''Maerz
            Berechnung_e_d_l.Maerz = Berechnung_e_d_l_Gleichung(f_e.Maerz, C_p1, C_p2, Beta_d_l.Maerz)

            ''April
            Berechnung_e_d_l.April = Berechnung_e_d_l_Gleichung(f_e.April, C_p1, C_p2, Beta_d_l.April)

            ''Mai
            Berechnung_e_d_l.Mai = Berechnung_e_d_l_Gleichung(f_e.Mai, C_p1, C_p2, Beta_d_l.Mai)

            ''Juni
            Berechnung_e_d_l.Juni = Berechnung_e_d_l_Gleichung(f_e.Juni, C_p1, C_p2, Beta_d_l.Juni)


            ''Juli
            Berechnung_e_d_l.Juli = Berechnung_e_d_l_Gleichung(f_e.Juli, C_p1, C_p2, Beta_d_l.Juli)

            ''August
            Berechnung_e_d_l.August = Berechnung_e_d_l_Gleichung(f_e.August, C_p1, C_p2, Beta_d_l.August)

            ''September
            Berechnung_e_d_l.September = Berechnung_e_d_l_Gleichung(f_e.September, C_p1, C_p2, Beta_d_l.September)

            ''Oktober
            Berechnung_e_d_l.Oktober = Berechnung_e_d_l_Gleichung(f_e.Oktober, C_p1, C_p2, Beta_d_l.Oktober)

            ''November
            Berechnung_e_d_l.November = Berechnung_e_d_l_Gleichung(f_e.November, C_p1, C_p2, Beta_d_l.November)

            ''Dezember
            Berechnung_e_d_l.Dezember = Berechnung_e_d_l_Gleichung(f_e.Dezember, C_p1, C_p2, Beta_d_l.Dezember)

        Catch ex As Exception
            Berechnung_e_d_l = Nullnummer(0)
        End Try
    End Function

    Function Berechnung_e_d_l_Gleichung(ByVal f_e As Single, ByVal C_p1 As Single, ByVal C_p2 As Single, ByVal Beta_d_l As Single) As Single
        ' Beta_d_l ^ (-1) equals 1 / Beta_d_l, so the C_p2 term grows as the load ratio falls. A
        ' zero Beta_d_l, which Berechnung_Beta_d_l_Gleichung returns for a zero QZ or t_d_l, gives
        ' 0 here instead of infinity.
        If Not (Beta_d_l = 0.0) Then
            ' Example: f_e = 2.25, C_p1 = 1, C_p2 = 1, Beta_d_l = 0.5 gives 6.75.
            Berechnung_e_d_l_Gleichung = f_e * (C_p1 + C_p2 * Beta_d_l ^ (-1))
        Else 'Division durch 0 abfangen
            Berechnung_e_d_l_Gleichung = 0
        End If


    End Function
    ''' <summary>
    ''' Computes monthly energy as Pd_hydr / 1000 times hours t_d_l, load ratio Beta_d_l and f_Abgl.
    ''' Example: 200 / 1000 * 360 * 0.5 * 1 = 36 kWh. No zero check is needed because the only
    ''' divisor is the constant 1000. Months whose Beta_d_l was set to 0 come out as 0 kWh.
    ''' </summary>
    Function Berechnung_Wd_hydr(ByVal Pd_hydr As Class_Structure.VarErgebnisse, ByVal t_d_l As Class_Structure.VarErgebnisse, ByVal Beta_d_l As Class_Structure.VarErgebnisse, ByVal f_Abgl As Single) As Class_Structure.VarErgebnisse

        Try


            ''Januar
            Berechnung_Wd_hydr.Januar = (Pd_hydr.Januar / 1000 * t_d_l.Januar * Beta_d_l.Januar * f_Abgl) 'kWh

            ''Februar
            Berechnung_Wd_hydr.Februar = (Pd_hydr.Februar / 1000 * t_d_l.Februar * Beta_d_l.Februar * f_Abgl) 'kWh


            ''Maerz
            Berechnung_Wd_hydr.Maerz = (Pd_hydr.Maerz / 1000 * t_d_l.Maerz * Beta_d_l.Maerz * f_Abgl) 'kWh

            ''April
            Berechnung_Wd_hydr.April = (Pd_hydr.April / 1000 * t_d_l.April * Beta_d_l.April * f_Abgl) 'kWh

            ''Mai
            Berechnung_Wd_hydr.Mai = (Pd_hydr.Mai / 1000 * t_d_l.Mai * Beta_d_l.Mai * f_Abgl) 'kWh

            ''Juni
            Berechnung_Wd_hydr.Juni = (Pd_hydr.Juni / 1000 * t_d_l.Juni * Beta_d_l.Juni * f_Abgl) 'kWh


            ''Juli 
            Berechnung_Wd_hydr.Juli = (Pd_hydr.Juli / 1000 * t_d_l.Juli * Beta_d_l.Juli * f_Abgl) 'kWh

            ''August
            Berechnung_Wd_hydr.August = (Pd_hydr.August / 1000 * t_d_l.August * Beta_d_l.August * f_Abgl) 'kWh

            ''September
            Berechnung_Wd_hydr.September = (Pd_hydr.September / 1000 * t_d_l.September * Beta_d_l.September * f_Abgl) 'kWh


            ''Oktober
            Berechnung_Wd_hydr.Oktober = (Pd_hydr.Oktober / 1000 * t_d_l.Oktober * Beta_d_l.Oktober * f_Abgl) 'kWh

            ''November
            Berechnung_Wd_hydr.November = (Pd_hydr.November / 1000 * t_d_l.November * Beta_d_l.November * f_Abgl) 'kWh

            ''Dezember
            Berechnung_Wd_hydr.Dezember = (Pd_hydr.Dezember / 1000 * t_d_l.Dezember * Beta_d_l.Dezember * f_Abgl) 'kWh
        Catch ex As Exception
            ' If any month throws, all months are replaced by Nullnummer(0).
            Berechnung_Wd_hydr = Nullnummer(0)
        End Try
    End Function

End Class
