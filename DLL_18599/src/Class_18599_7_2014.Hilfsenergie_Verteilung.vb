Imports DLL_Structure.Class_Structure
Partial Public Class Class_18599_7_2014


#Region "DIN V 18599-5 2014-12"
    'Kap 5.4.2.5
    Public Function Berechnung_f_e(ByVal Pd_hydr As VarErgebnisse, ByVal f_Adap As Single, ByVal b As Single, ByVal Kaeltetraeger As Single) As VarErgebnisse
        ' Each month is computed on its own from that month's Pd_hydr and the year-wide f_Adap and
        ' b. A smaller hydraulic power raises the base term, since 200 / Pd_hydr grows. Pd_hydr 50
        ' gives 1.25 + 2 = 3.25 before scaling, while Pd_hydr 800 gives 1.25 + 0.5 = 1.75.
        Try

            ' Floating-point division by a zero Pd_hydr gives infinity rather than an exception,
            ' so the Catch does not apply. Example: Pd_hydr 200, f_Adap 1 and b 1 give 1.25 + 1 =
            ' 2.25.
            Berechnung_f_e.Januar = (1.25 + (200 / Pd_hydr.Januar) ^ 0.5) * f_Adap * b
            Berechnung_f_e.Februar = (1.25 + (200 / Pd_hydr.Februar) ^ 0.5) * f_Adap * b
            Berechnung_f_e.Maerz = (1.25 + (200 / Pd_hydr.Maerz) ^ 0.5) * f_Adap * b
            Berechnung_f_e.April = (1.25 + (200 / Pd_hydr.April) ^ 0.5) * f_Adap * b
            Berechnung_f_e.Mai = (1.25 + (200 / Pd_hydr.Mai) ^ 0.5) * f_Adap * b
            Berechnung_f_e.Juni = (1.25 + (200 / Pd_hydr.Juni) ^ 0.5) * f_Adap * b
            Berechnung_f_e.Juli = (1.25 + (200 / Pd_hydr.Juli) ^ 0.5) * f_Adap * b
            Berechnung_f_e.August = (1.25 + (200 / Pd_hydr.August) ^ 0.5) * f_Adap * b
            Berechnung_f_e.September = (1.25 + (200 / Pd_hydr.September) ^ 0.5) * f_Adap * b
            Berechnung_f_e.Oktober = (1.25 + (200 / Pd_hydr.Oktober) ^ 0.5) * f_Adap * b
            Berechnung_f_e.November = (1.25 + (200 / Pd_hydr.November) ^ 0.5) * f_Adap * b
            Berechnung_f_e.Dezember = (1.25 + (200 / Pd_hydr.Dezember) ^ 0.5) * f_Adap * b
            Dim e As Single
            ' Only an exact value of 0 or 1 sets e. Any other value leaves e at 0, so the
            ' correction below is skipped.
            Select Case Kaeltetraeger
                Case 0
                    ' Kaeltetraeger 0 sets e to 1, which can never pass the e > 4 test below, so
                    ' in this case e has no effect on the result.
                    e = 1
                Case 1
                    e = 4.4
            End Select
            ' Only the Kaeltetraeger 1 case (e = 4.4) passes this test. Example: Pd_hydr 1.21
            ' gives 19.36 / 19.36 = 1, so f_e is doubled.
            If e > 4 Then

                ' The correction grows as Pd_hydr falls. With e = 4.4, Pd_hydr 100 gives 19.36 /
                ' 1600 = 0.0121, and 0.0121 ^ 0.4 is about 0.171, so f_e rises by about 17
                ' percent. A zero Pd_hydr here again yields infinity rather than an exception.
                Berechnung_f_e.Januar = Berechnung_f_e.Januar * (1 + (e ^ 2 / (16 * Pd_hydr.Januar)) ^ 0.4)
                Berechnung_f_e.Februar = Berechnung_f_e.Februar * (1 + (e ^ 2 / (16 * Pd_hydr.Februar)) ^ 0.4)
                Berechnung_f_e.Maerz = Berechnung_f_e.Maerz * (1 + (e ^ 2 / (16 * Pd_hydr.Maerz)) ^ 0.4)
                Berechnung_f_e.April = Berechnung_f_e.April * (1 + (e ^ 2 / (16 * Pd_hydr.April)) ^ 0.4)
                Berechnung_f_e.Mai = Berechnung_f_e.Mai * (1 + (e ^ 2 / (16 * Pd_hydr.Mai)) ^ 0.4)
                Berechnung_f_e.Juni = Berechnung_f_e.Juni * (1 + (e ^ 2 / (16 * Pd_hydr.Juni)) ^ 0.4)
                Berechnung_f_e.Juli = Berechnung_f_e.Juli * (1 + (e ^ 2 / (16 * Pd_hydr.Juli)) ^ 0.4)
                Berechnung_f_e.August = Berechnung_f_e.August * (1 + (e ^ 2 / (16 * Pd_hydr.August)) ^ 0.4)
                Berechnung_f_e.September = Berechnung_f_e.September * (1 + (e ^ 2 / (16 * Pd_hydr.September)) ^ 0.4)
                Berechnung_f_e.Oktober = Berechnung_f_e.Oktober * (1 + (e ^ 2 / (16 * Pd_hydr.Oktober)) ^ 0.4)
                Berechnung_f_e.November = Berechnung_f_e.November * (1 + (e ^ 2 / (16 * Pd_hydr.November)) ^ 0.4)
                Berechnung_f_e.Dezember = Berechnung_f_e.Dezember * (1 + (e ^ 2 / (16 * Pd_hydr.Dezember)) ^ 0.4)
            End If

        Catch ex As Exception
            ' Any exception replaces all twelve months with Nullnummer(0), including months
            ' already computed.
            Berechnung_f_e = Nullnummer(0)
        End Try
    End Function

    'Gl.88
    Public Function Berechnung_Beta_d_l(ByVal Q_c_outg As VarErgebnisse, ByVal QZ As VarErgebnisse, ByVal t_d_l As VarErgebnisse) As VarErgebnisse
        ' The ratio compares each month's outgoing demand with what the distribution could deliver
        ' at QZ over t_d_l hours. The result feeds Berechnung_e_d_l, whose zero test relies on the
        ' 0 returned here, and Berechnung_Wd_hydr, where it scales the hydraulic energy.
        Try

            ' A zero QZ or t_d_l gives 0 instead of infinity or NaN. Example: 1000 / (10 * 200) =
            ' 0.5.
            Berechnung_Beta_d_l.Januar = If(QZ.Januar * t_d_l.Januar = 0, 0, Q_c_outg.Januar / (QZ.Januar * t_d_l.Januar))
            ' The ratio is not capped, so a demand above QZ * t_d_l gives a value above 1. For
            ' example, 3000 / (10 * 200) = 1.5.
            Berechnung_Beta_d_l.Februar = If(QZ.Februar * t_d_l.Februar = 0, 0, Q_c_outg.Februar / (QZ.Februar * t_d_l.Februar))
            Berechnung_Beta_d_l.Maerz = If(QZ.Maerz * t_d_l.Maerz = 0, 0, Q_c_outg.Maerz / (QZ.Maerz * t_d_l.Maerz))
            Berechnung_Beta_d_l.April = If(QZ.April * t_d_l.April = 0, 0, Q_c_outg.April / (QZ.April * t_d_l.April))
            Berechnung_Beta_d_l.Mai = If(QZ.Mai * t_d_l.Mai = 0, 0, Q_c_outg.Mai / (QZ.Mai * t_d_l.Mai))
            Berechnung_Beta_d_l.Juni = If(QZ.Juni * t_d_l.Juni = 0, 0, Q_c_outg.Juni / (QZ.Juni * t_d_l.Juni))
            Berechnung_Beta_d_l.Juli = If(QZ.Juli * t_d_l.Juli = 0, 0, Q_c_outg.Juli / (QZ.Juli * t_d_l.Juli))
            Berechnung_Beta_d_l.August = If(QZ.August * t_d_l.August = 0, 0, Q_c_outg.August / (QZ.August * t_d_l.August))
            Berechnung_Beta_d_l.September = If(QZ.September * t_d_l.September = 0, 0, Q_c_outg.September / (QZ.September * t_d_l.September))
            Berechnung_Beta_d_l.Oktober = If(QZ.Oktober * t_d_l.Oktober = 0, 0, Q_c_outg.Oktober / (QZ.Oktober * t_d_l.Oktober))
            Berechnung_Beta_d_l.November = If(QZ.November * t_d_l.November = 0, 0, Q_c_outg.November / (QZ.November * t_d_l.November))
            Berechnung_Beta_d_l.Dezember = If(QZ.Dezember * t_d_l.Dezember = 0, 0, Q_c_outg.Dezember / (QZ.Dezember * t_d_l.Dezember))

        Catch ex As Exception
            ' After this reset every month of Beta_d_l is zero, so Berechnung_e_d_l takes its zero
            ' branch and Berechnung_Wd_hydr gives zero for the whole year.
            Berechnung_Beta_d_l = Nullnummer(0)
        End Try
    End Function

    'Tabelle 46
    Public Function Berechnung_t_d_l(ByVal Betriebszeit_Pumpen As Single, ByVal t_C_op As VarErgebnisse, ByVal Bilanzanteil As Single) As VarErgebnisse
        ' The hours returned here are the running time that both Berechnung_Beta_d_l and
        ' Berechnung_Wd_hydr use, so any change to the case handling shifts both results.
        Try

            Select Case Betriebszeit_Pumpen
                Case 0
                    ' Case 0 reuses the cooling operating hours unchanged.
                    Berechnung_t_d_l = t_C_op
                ' Values 1 and 2, like any value not listed, assign no month, so the function
                ' returns its result without any month set.
                Case 1, 2
                Case 3
                    ' Case 3 counts full days scaled by Bilanzanteil. Example: 31 days * 24 * 0.5
                    ' = 372 h.
                    Berechnung_t_d_l.Januar = Konstante.Anzahl_Tage.Januar * 24 * Bilanzanteil
                    ' Unlike case 0, this ignores t_C_op entirely, so the hours stay the same
                    ' whether or not the zone needs cooling in that month. A Bilanzanteil of 0
                    ' gives zero hours.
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
            ' Exceptions here replace the hours with Nullnummer(0), which makes Beta_d_l zero
            ' through its own guard on QZ * t_d_l.
            Berechnung_t_d_l = Nullnummer(0)
        End Try
    End Function

    'Gl.87
    Public Function Berechnung_e_d_l(ByVal f_e As VarErgebnisse, ByVal C_p1 As Single, ByVal C_p2 As Single, ByVal Beta_d_l As VarErgebnisse) As VarErgebnisse
        ' f_e and Beta_d_l vary by month, while C_p1 and C_p2 stay fixed for the year. A ratio of
        ' 1 gives f_e * (C_p1 + C_p2), and a ratio of 0.25 multiplies the C_p2 term by four.
        Try

            ' Raising to the power -1 divides by Beta_d_l, so a lower part-load ratio raises the
            ' expenditure figure, and a zero ratio gives 0 instead of infinity. Example: f_e 2.25,
            ' C_p1 1, C_p2 1 and Beta 0.5 give 6.75.
            Berechnung_e_d_l.Januar = If(Beta_d_l.Januar = 0, 0, f_e.Januar * (C_p1 + C_p2 * Beta_d_l.Januar ^ -1))
            Berechnung_e_d_l.Februar = If(Beta_d_l.Februar = 0, 0, f_e.Februar * (C_p1 + C_p2 * Beta_d_l.Februar ^ -1))
            Berechnung_e_d_l.Maerz = If(Beta_d_l.Maerz = 0, 0, f_e.Maerz * (C_p1 + C_p2 * Beta_d_l.Maerz ^ -1))
            Berechnung_e_d_l.April = If(Beta_d_l.April = 0, 0, f_e.April * (C_p1 + C_p2 * Beta_d_l.April ^ -1))
            Berechnung_e_d_l.Mai = If(Beta_d_l.Mai = 0, 0, f_e.Mai * (C_p1 + C_p2 * Beta_d_l.Mai ^ -1))
            Berechnung_e_d_l.Juni = If(Beta_d_l.Juni = 0, 0, f_e.Juni * (C_p1 + C_p2 * Beta_d_l.Juni ^ -1))
            Berechnung_e_d_l.Juli = If(Beta_d_l.Juli = 0, 0, f_e.Juli * (C_p1 + C_p2 * Beta_d_l.Juli ^ -1))
            Berechnung_e_d_l.August = If(Beta_d_l.August = 0, 0, f_e.August * (C_p1 + C_p2 * Beta_d_l.August ^ -1))
            Berechnung_e_d_l.September = If(Beta_d_l.September = 0, 0, f_e.September * (C_p1 + C_p2 * Beta_d_l.September ^ -1))
            Berechnung_e_d_l.Oktober = If(Beta_d_l.Oktober = 0, 0, f_e.Oktober * (C_p1 + C_p2 * Beta_d_l.Oktober ^ -1))
            Berechnung_e_d_l.November = If(Beta_d_l.November = 0, 0, f_e.November * (C_p1 + C_p2 * Beta_d_l.November ^ -1))
            Berechnung_e_d_l.Dezember = If(Beta_d_l.Dezember = 0, 0, f_e.Dezember * (C_p1 + C_p2 * Beta_d_l.Dezember ^ -1))

        Catch ex As Exception
            ' A failure here leaves every month zero, and Berechnung_Q_Z_aux_d then receives zero
            ' expenditure figures.
            Berechnung_e_d_l = Nullnummer(0)
        End Try
    End Function

    'Gl.89
    Public Function Berechnung_Wd_hydr(ByVal Pd_hydr As VarErgebnisse, ByVal t_d_l As VarErgebnisse, ByVal Beta_d_l As VarErgebnisse, ByVal f_Abgl As Single) As VarErgebnisse
        ' Unlike the other functions here, this one needs no zero guard, because a zero Beta_d_l
        ' simply makes the product zero. Pd_hydr and t_d_l come from the preceding steps, and
        ' f_Abgl comes from the hydraulic-balancing setting.
        Try

            ' Dividing by 1000 turns Pd_hydr in W times t_d_l in h into kWh. Example: 200 / 1000 *
            ' 372 * 0.5 * 1 = 37.2.
            Berechnung_Wd_hydr.Januar = Pd_hydr.Januar / 1000 * t_d_l.Januar * Beta_d_l.Januar * f_Abgl
            Berechnung_Wd_hydr.Februar = Pd_hydr.Februar / 1000 * t_d_l.Februar * Beta_d_l.Februar * f_Abgl
            Berechnung_Wd_hydr.Maerz = Pd_hydr.Maerz / 1000 * t_d_l.Maerz * Beta_d_l.Maerz * f_Abgl
            Berechnung_Wd_hydr.April = Pd_hydr.April / 1000 * t_d_l.April * Beta_d_l.April * f_Abgl
            Berechnung_Wd_hydr.Mai = Pd_hydr.Mai / 1000 * t_d_l.Mai * Beta_d_l.Mai * f_Abgl
            Berechnung_Wd_hydr.Juni = Pd_hydr.Juni / 1000 * t_d_l.Juni * Beta_d_l.Juni * f_Abgl
            Berechnung_Wd_hydr.Juli = Pd_hydr.Juli / 1000 * t_d_l.Juli * Beta_d_l.Juli * f_Abgl
            Berechnung_Wd_hydr.August = Pd_hydr.August / 1000 * t_d_l.August * Beta_d_l.August * f_Abgl
            Berechnung_Wd_hydr.September = Pd_hydr.September / 1000 * t_d_l.September * Beta_d_l.September * f_Abgl
            Berechnung_Wd_hydr.Oktober = Pd_hydr.Oktober / 1000 * t_d_l.Oktober * Beta_d_l.Oktober * f_Abgl
            Berechnung_Wd_hydr.November = Pd_hydr.November / 1000 * t_d_l.November * Beta_d_l.November * f_Abgl
            Berechnung_Wd_hydr.Dezember = Pd_hydr.Dezember / 1000 * t_d_l.Dezember * Beta_d_l.Dezember * f_Abgl

        Catch ex As Exception
            ' Any exception sets all months to zero, so Berechnung_Q_Z_aux_d receives zero
            ' hydraulic energy for the year.
            Berechnung_Wd_hydr = Nullnummer(0)
        End Try
    End Function
#End Region

End Class
