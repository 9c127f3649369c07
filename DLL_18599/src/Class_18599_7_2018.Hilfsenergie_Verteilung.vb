' Computes monthly distribution quantities, each returned as a VarErgebnisse holding one Single
' per month from Januar to Dezember. Each public wrapper applies a scalar equation month by month
' with the same scalar arguments for every month, and on any exception replaces its whole result
' with Nullnummer(0), discarding months already computed. The results chain together: t_d_l from
' Berechnung_t_d_l feeds Berechnung_Beta_d_l and Berechnung_Wd_hydr, while f_e and Beta_d_l feed
' Berechnung_e_d_l. A caller must therefore produce t_d_l first, then Beta_d_l and f_e, before
' e_d_l and Wd_hydr.
Partial Public Class Class_18599_7_2018


#Region "Hilfsenergie"

    ''' <summary>
    ''' Berechnet das f_e. 
    ''' </summary>
    ''' <param name="Pd_hydr"></param>
    ''' <param name="f_Adap"></param>
    ''' <param name="b"></param>
    ''' <param name="Kaeltetraeger"></param>
    ''' <returns></returns>
    Public Function Berechnung_f_e(Pd_hydr As DLL_Structure.Class_Structure.VarErgebnisse, f_Adap As Single, b As Single, Kaeltetraeger As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        Dim f_e As DLL_Structure.Class_Structure.VarErgebnisse
        ' V_cl starts at 0, so a Kaeltetraeger value other than 0 or 1 leaves it at 0 and skips
        ' the second correction pass.
        Dim V_cl As Single
        Try
            ' First pass: the base value per month from Pd_hydr, f_Adap and b; the second pass
            ' below may scale these results in place.
            f_e.Januar = Berechnung_f_e_Gleichung_1(Pd_hydr.Januar, f_Adap, b)
            f_e.Februar = Berechnung_f_e_Gleichung_1(Pd_hydr.Februar, f_Adap, b)
            f_e.Maerz = Berechnung_f_e_Gleichung_1(Pd_hydr.Maerz, f_Adap, b)
            f_e.April = Berechnung_f_e_Gleichung_1(Pd_hydr.April, f_Adap, b)
            f_e.Mai = Berechnung_f_e_Gleichung_1(Pd_hydr.Mai, f_Adap, b)
            f_e.Juni = Berechnung_f_e_Gleichung_1(Pd_hydr.Juni, f_Adap, b)
            f_e.Juli = Berechnung_f_e_Gleichung_1(Pd_hydr.Juli, f_Adap, b)
            f_e.August = Berechnung_f_e_Gleichung_1(Pd_hydr.August, f_Adap, b)
            f_e.September = Berechnung_f_e_Gleichung_1(Pd_hydr.September, f_Adap, b)
            f_e.Oktober = Berechnung_f_e_Gleichung_1(Pd_hydr.Oktober, f_Adap, b)
            f_e.November = Berechnung_f_e_Gleichung_1(Pd_hydr.November, f_Adap, b)
            f_e.Dezember = Berechnung_f_e_Gleichung_1(Pd_hydr.Dezember, f_Adap, b)
            ' Kaeltetraeger is a Single matched exactly, so only 0 gives V_cl 1 and only 1 gives
            ' V_cl 4.4.
            Select Case Kaeltetraeger
                Case 0
                    V_cl = 1
                Case 1
                    V_cl = 4.4
            End Select
            ' Of the two possible V_cl values only 4.4 passes this test, so the correction runs
            ' only for Kaeltetraeger 1.
            If V_cl > 4 Then
                f_e.Januar = Berechnung_f_e_Gleichung_2(f_e.Januar, Pd_hydr.Januar, V_cl)
                f_e.Februar = Berechnung_f_e_Gleichung_2(f_e.Februar, Pd_hydr.Februar, V_cl)
                f_e.Maerz = Berechnung_f_e_Gleichung_2(f_e.Maerz, Pd_hydr.Maerz, V_cl)
                f_e.April = Berechnung_f_e_Gleichung_2(f_e.April, Pd_hydr.April, V_cl)
                f_e.Mai = Berechnung_f_e_Gleichung_2(f_e.Mai, Pd_hydr.Mai, V_cl)
                f_e.Juni = Berechnung_f_e_Gleichung_2(f_e.Juni, Pd_hydr.Juni, V_cl)
                f_e.Juli = Berechnung_f_e_Gleichung_2(f_e.Juli, Pd_hydr.Juli, V_cl)
                f_e.August = Berechnung_f_e_Gleichung_2(f_e.August, Pd_hydr.August, V_cl)
                f_e.September = Berechnung_f_e_Gleichung_2(f_e.September, Pd_hydr.September, V_cl)
                f_e.Oktober = Berechnung_f_e_Gleichung_2(f_e.Oktober, Pd_hydr.Oktober, V_cl)
                f_e.November = Berechnung_f_e_Gleichung_2(f_e.November, Pd_hydr.November, V_cl)
                f_e.Dezember = Berechnung_f_e_Gleichung_2(f_e.Dezember, Pd_hydr.Dezember, V_cl)
            End If
        Catch ex As Exception

            ' Replaces the whole result, including months already computed, with whatever
            ' Nullnummer(0) returns.
            f_e = Nullnummer(0)
        End Try

        Return f_e
    End Function

    ''' <summary>
    ''' Berechnet das f_e. 
    ''' </summary>
    ''' <param name="Pd_hydr"></param>
    ''' <param name="f_Adap"></param>
    ''' <param name="b"></param>
    ''' <returns></returns>
    Public Function Berechnung_f_e_Gleichung_1(Pd_hydr As Single, f_Adap As Single, b As Single) As Single
        ' Without this guard 200 / 0 would give an infinite Single instead of an exception, so a
        ' month with no Pd_hydr yields 0.
        If Pd_hydr <> 0 Then
            ' Example: Pd_hydr 200 gives (1.25 + 1) = 2.25, and Pd_hydr 800 gives 1.25 + 0.5 =
            ' 1.75, each then multiplied by f_Adap and b; a negative Pd_hydr makes the root NaN.
            Berechnung_f_e_Gleichung_1 = ((1.25 + (200 / Pd_hydr) ^ 0.5) * f_Adap * b)
        Else
            Berechnung_f_e_Gleichung_1 = 0
        End If
    End Function

    ''' <summary>
    ''' Berechnet das f_e. 
    ''' </summary>
    ''' <param name="f_e"></param>
    ''' <param name="Pd_hydr"></param>
    ''' <param name="V_cl"></param>
    ''' <returns></returns>
    Public Function Berechnung_f_e_Gleichung_2(f_e As Single, Pd_hydr As Single, V_cl As Single) As Single
        ' A zero f_e comes from Gleichung_1 when Pd_hydr is 0, so this guard also keeps 16 *
        ' Pd_hydr from reaching zero in that chain.
        If f_e <> 0 Then
            ' Example: V_cl 4.4 and Pd_hydr 200 give 19.36 / 3200 = 0.00605, raised to 0.4 about
            ' 0.13, so f_e 2.25 becomes about 2.54.
            Berechnung_f_e_Gleichung_2 = (f_e * (1 + (((V_cl ^ 2) / (16 * Pd_hydr)) ^ 0.4)))

        Else
            Berechnung_f_e_Gleichung_2 = 0
        End If
    End Function


#End Region
#Region "Nutzbar und Nutzanteil der Abwärme"


    ''' <summary>
    ''' Uses the same t_d_l that Berechnung_Wd_hydr later multiplies by, so both must receive the
    ''' result of one Berechnung_t_d_l call.
    ''' </summary>
    Public Function Berechnung_Beta_d_l(Q_c_outg As DLL_Structure.Class_Structure.VarErgebnisse, QZ As DLL_Structure.Class_Structure.VarErgebnisse, t_d_l As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        Dim Beta_d_l As DLL_Structure.Class_Structure.VarErgebnisse

        Try
            Beta_d_l.Januar = Berechnung_Beta_d_l_Gleichung(Q_c_outg.Januar, QZ.Januar, t_d_l.Januar)
            Beta_d_l.Februar = Berechnung_Beta_d_l_Gleichung(Q_c_outg.Februar, QZ.Februar, t_d_l.Februar)
            Beta_d_l.Maerz = Berechnung_Beta_d_l_Gleichung(Q_c_outg.Maerz, QZ.Maerz, t_d_l.Maerz)
            Beta_d_l.April = Berechnung_Beta_d_l_Gleichung(Q_c_outg.April, QZ.April, t_d_l.April)
            Beta_d_l.Mai = Berechnung_Beta_d_l_Gleichung(Q_c_outg.Mai, QZ.Mai, t_d_l.Mai)
            Beta_d_l.Juni = Berechnung_Beta_d_l_Gleichung(Q_c_outg.Juni, QZ.Juni, t_d_l.Juni)
            Beta_d_l.Juli = Berechnung_Beta_d_l_Gleichung(Q_c_outg.Juli, QZ.Juli, t_d_l.Juli)
            Beta_d_l.August = Berechnung_Beta_d_l_Gleichung(Q_c_outg.August, QZ.August, t_d_l.August)
            Beta_d_l.September = Berechnung_Beta_d_l_Gleichung(Q_c_outg.September, QZ.September, t_d_l.September)
            Beta_d_l.Oktober = Berechnung_Beta_d_l_Gleichung(Q_c_outg.Oktober, QZ.Oktober, t_d_l.Oktober)
            Beta_d_l.November = Berechnung_Beta_d_l_Gleichung(Q_c_outg.November, QZ.November, t_d_l.November)
            Beta_d_l.Dezember = Berechnung_Beta_d_l_Gleichung(Q_c_outg.Dezember, QZ.Dezember, t_d_l.Dezember)
        Catch ex As Exception

            Beta_d_l = Nullnummer(0)
        End Try
        Return Beta_d_l
    End Function

    ''' <summary>
    ''' Berechnet das Beta_d_l. 
    ''' </summary>
    ''' <param name="Q_c_outg"></param>
    ''' <param name="QZ"></param>
    ''' <param name="t_d_l"></param>
    ''' <returns></returns>
    Public Function Berechnung_Beta_d_l_Gleichung(Q_c_outg As Single, QZ As Single, t_d_l As Single) As Single
        ' Guards the product rather than each factor, so a zero QZ or a zero t_d_l both give 0
        ' instead of an infinite or NaN ratio.
        If (QZ * t_d_l) <> 0 Then
            ' Example: Q_c_outg 3000, QZ 10 and t_d_l 600 give 3000 / 6000 = 0.5.
            Berechnung_Beta_d_l_Gleichung = Q_c_outg / (QZ * t_d_l)
        Else
            Berechnung_Beta_d_l_Gleichung = 0
        End If

    End Function

    Public Function Berechnung_t_d_l(Betriebszeit_Pumpen As Single, t_C_op As DLL_Structure.Class_Structure.VarErgebnisse, Bilanzanteil As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        Dim t_d_l As DLL_Structure.Class_Structure.VarErgebnisse

        Try
            ' Betriebszeit_Pumpen 0 takes the monthly t_C_op unchanged; 1, 2 and 3 all use
            ' full-day hours; any other value matches neither case and returns t_d_l without
            ' assignment.
            Select Case Betriebszeit_Pumpen
                Case 0
                    t_d_l = t_C_op
                Case 1, 2, 3
                    ' Hours per month scaled by Bilanzanteil, for example 31 days * 24 * 0.5 =
                    ' 372.
                    t_d_l.Januar = Konstante.Anzahl_Tage.Januar * 24 * Bilanzanteil
                    t_d_l.Februar = Konstante.Anzahl_Tage.Februar * 24 * Bilanzanteil
                    t_d_l.Maerz = Konstante.Anzahl_Tage.Maerz * 24 * Bilanzanteil
                    t_d_l.April = Konstante.Anzahl_Tage.April * 24 * Bilanzanteil
                    t_d_l.Mai = Konstante.Anzahl_Tage.Mai * 24 * Bilanzanteil
                    t_d_l.Juni = Konstante.Anzahl_Tage.Juni * 24 * Bilanzanteil
                    t_d_l.Juli = Konstante.Anzahl_Tage.Juli * 24 * Bilanzanteil
                    t_d_l.August = Konstante.Anzahl_Tage.August * 24 * Bilanzanteil
                    t_d_l.September = Konstante.Anzahl_Tage.September * 24 * Bilanzanteil
                    t_d_l.Oktober = Konstante.Anzahl_Tage.Oktober * 24 * Bilanzanteil
                    t_d_l.November = Konstante.Anzahl_Tage.November * 24 * Bilanzanteil
                    t_d_l.Dezember = Konstante.Anzahl_Tage.Dezember * 24 * Bilanzanteil

            End Select
        Catch ex As Exception

            t_d_l = Nullnummer(0)
        End Try
        Return t_d_l

    End Function
#End Region

#Region "Berechnung_e_d_l"


    ''' <summary>
    ''' C_p1 and C_p2 are the same for every month; only f_e and Beta_d_l vary.
    ''' </summary>
    Public Function Berechnung_e_d_l(f_e As DLL_Structure.Class_Structure.VarErgebnisse, C_p1 As Single, C_p2 As Single, Beta_d_l As DLL_Structure.Class_Structure.VarErgebnisse) As DLL_Structure.Class_Structure.VarErgebnisse
        Dim ed_l As DLL_Structure.Class_Structure.VarErgebnisse

        Try
            ed_l.Januar = Berechnung_e_d_l_Gleichung(f_e.Januar, C_p1, C_p2, Beta_d_l.Januar)
            ed_l.Februar = Berechnung_e_d_l_Gleichung(f_e.Februar, C_p1, C_p2, Beta_d_l.Februar)
            ed_l.Maerz = Berechnung_e_d_l_Gleichung(f_e.Maerz, C_p1, C_p2, Beta_d_l.Maerz)
            ed_l.April = Berechnung_e_d_l_Gleichung(f_e.April, C_p1, C_p2, Beta_d_l.April)
            ed_l.Mai = Berechnung_e_d_l_Gleichung(f_e.Mai, C_p1, C_p2, Beta_d_l.Mai)
            ed_l.Juni = Berechnung_e_d_l_Gleichung(f_e.Juni, C_p1, C_p2, Beta_d_l.Juni)
            ed_l.Juli = Berechnung_e_d_l_Gleichung(f_e.Juli, C_p1, C_p2, Beta_d_l.Juli)
            ed_l.August = Berechnung_e_d_l_Gleichung(f_e.August, C_p1, C_p2, Beta_d_l.August)
            ed_l.September = Berechnung_e_d_l_Gleichung(f_e.September, C_p1, C_p2, Beta_d_l.September)
            ed_l.Oktober = Berechnung_e_d_l_Gleichung(f_e.Oktober, C_p1, C_p2, Beta_d_l.Oktober)
            ed_l.November = Berechnung_e_d_l_Gleichung(f_e.November, C_p1, C_p2, Beta_d_l.November)
            ed_l.Dezember = Berechnung_e_d_l_Gleichung(f_e.Dezember, C_p1, C_p2, Beta_d_l.Dezember)
        Catch ex As Exception

            ed_l = Nullnummer(0)
        End Try

        Return ed_l
    End Function

    ''' <summary>
    ''' Berechnet das e_d_l. 
    ''' </summary>
    ''' <param name="C_p1"></param>
    ''' <param name="C_p2"></param>
    ''' <param name="f_e"></param>
    ''' <param name="Beta_d_l"></param>
    ''' <returns></returns>
    Public Function Berechnung_e_d_l_Gleichung(f_e As Single, C_p1 As Single, C_p2 As Single, Beta_d_l As Single) As Single
        ' Beta_d_l ^ -1 would be infinite for a zero load ratio, so such a month returns 0.
        If Beta_d_l <> 0 Then
            ' Example: f_e 2.25, C_p1 1, C_p2 1 and Beta_d_l 0.5 give 6.75. A lower load ratio
            ' raises e_d_l.
            Berechnung_e_d_l_Gleichung = (f_e * (C_p1 + C_p2 * Beta_d_l ^ -1))
        Else
            Berechnung_e_d_l_Gleichung = 0
        End If

    End Function

#End Region

    ''' <summary>
    ''' Has no zero guards because it only multiplies and divides by the constant 1000, so a zero
    ''' factor in any month simply gives 0 for that month.
    ''' </summary>
    Public Function Berechnung_Wd_hydr(Pd_hydr As DLL_Structure.Class_Structure.VarErgebnisse, t_d_l As DLL_Structure.Class_Structure.VarErgebnisse, Beta_d_l As DLL_Structure.Class_Structure.VarErgebnisse, f_Abgl As Single) As DLL_Structure.Class_Structure.VarErgebnisse
        Dim Wd_hydr As DLL_Structure.Class_Structure.VarErgebnisse

        Try
            ' Example: Pd_hydr 200, t_d_l 372, Beta_d_l 0.5 and f_Abgl 1 give 0.2 * 372 * 0.5 =
            ' 37.2.
            Wd_hydr.Januar = Pd_hydr.Januar / 1000 * t_d_l.Januar * Beta_d_l.Januar * f_Abgl
            Wd_hydr.Februar = Pd_hydr.Februar / 1000 * t_d_l.Februar * Beta_d_l.Februar * f_Abgl
            Wd_hydr.Maerz = Pd_hydr.Maerz / 1000 * t_d_l.Maerz * Beta_d_l.Maerz * f_Abgl
            Wd_hydr.April = Pd_hydr.April / 1000 * t_d_l.April * Beta_d_l.April * f_Abgl
            Wd_hydr.Mai = Pd_hydr.Mai / 1000 * t_d_l.Mai * Beta_d_l.Mai * f_Abgl
            Wd_hydr.Juni = Pd_hydr.Juni / 1000 * t_d_l.Juni * Beta_d_l.Juni * f_Abgl
            Wd_hydr.Juli = Pd_hydr.Juli / 1000 * t_d_l.Juli * Beta_d_l.Juli * f_Abgl
            Wd_hydr.August = Pd_hydr.August / 1000 * t_d_l.August * Beta_d_l.August * f_Abgl
            Wd_hydr.September = Pd_hydr.September / 1000 * t_d_l.September * Beta_d_l.September * f_Abgl
            Wd_hydr.Oktober = Pd_hydr.Oktober / 1000 * t_d_l.Oktober * Beta_d_l.Oktober * f_Abgl
            Wd_hydr.November = Pd_hydr.November / 1000 * t_d_l.November * Beta_d_l.November * f_Abgl
            Wd_hydr.Dezember = Pd_hydr.Dezember / 1000 * t_d_l.Dezember * Beta_d_l.Dezember * f_Abgl
        Catch ex As Exception

            ' As in the other wrappers, an exception in any month discards all twelve values in
            ' favour of Nullnummer(0).
            Wd_hydr = Nullnummer(0)
        End Try

        Return Wd_hydr
    End Function


End Class
