' Turns coded plant options into cooling-efficiency figures and monthly energy, flow and
' pump-power values for a chilled-water system. Nested Select Case tables give an EER for water-
' or air-cooled compression chillers or a heat ratio for absorption chillers, and Berechnung_SEER
' multiplies an EER by PLV_av. The hydraulic chain runs Berechnung_QZ (monthly load times 1 +
' 1/SEER), then Berechnung_VZ (volume flow from that load), then Berechnung_Pd_hydr, which
' multiplies the flow by the head from Berechnung_Delta_pz, itself built on the code-based sum
' from Berechnung_Delta_pi. The functions read only their arguments and the class's Nullnummer, so
' the caller must call them in that order and pass each result on.
Imports DLL_Structure.Class_Structure


Partial Public Class Class_18599_7_2018

    ''' <summary>
    ''' Looks up a tabulated EER for a water-cooled compression chiller by walking four nested
    ''' Select Case blocks: refrigerant code 0 to 4, cooling-water code 0 or 1, chilled-water outlet
    ''' code 0 or 1, then part-load control code. For example, Kaeltemittel 0,
    ''' Kuehlwasser_Ein_Austritt 0, Kaltwasseraustrittstemperatur 1 and Teillastregelung 5 reach the
    ''' branch that sets 5.3.
    ''' </summary>
    Public Function Berechnung_EER_Kompression_Wasser(Teillastregelung As Single, Kaeltemittel As Single, Kuehlwasser_Ein_Austritt As Single, Kaltwasseraustrittstemperatur As Single) As Single

        ' Starting at 0 makes 0 the result for any code outside the tables, including fractional
        ' Single values such as 2.5, since Select Case compares them exactly against the
        ' whole-number cases.
        Dim EER As Single = 0

        Select Case Kaeltemittel

            Case 0

                Select Case Kuehlwasser_Ein_Austritt

                    Case 0

                        Select Case Kaltwasseraustrittstemperatur

                            Case 0

                                Select Case Teillastregelung

                                    ' Control codes 1 to 4 share one value throughout this table;
                                    ' only 5 and 6 differ.
                                    Case 1, 2, 3, 4

                                        EER = 4

                                    Case 5

                                        EER = 4.5

                                    Case 6

                                        EER = 5.2

                                End Select

                            Case 1

                                Select Case Teillastregelung

                                    Case 1, 2, 3, 4

                                        EER = 4.6

                                    Case 5

                                        EER = 5.3

                                    Case 6

                                        EER = 5.9

                                End Select

                        End Select

                    Case 1

                        Select Case Kaltwasseraustrittstemperatur

                            Case 0

                                Select Case Teillastregelung

                                    Case 1, 2, 3, 4

                                        EER = 3.1

                                    Case 5

                                        EER = 2.9

                                    Case 6

                                        EER = 4.1

                                End Select

                            Case 1

                                Select Case Teillastregelung

                                    Case 1, 2, 3, 4

                                        EER = 3.7

                                    Case 5

                                        EER = 3.7

                                    Case 6

                                        EER = 4.8

                                End Select

                        End Select

                End Select

            ' From refrigerant code 1 onward some cells are 0. These give the same result as an
            ' unknown code, so a caller cannot tell an empty table cell from invalid input.
            Case 1

                Select Case Kuehlwasser_Ein_Austritt

                    Case 0

                        Select Case Kaltwasseraustrittstemperatur

                            Case 0

                                Select Case Teillastregelung

                                    Case 1, 2, 3, 4

                                        EER = 3.8

                                    Case 5

                                        EER = 4.2

                                    Case 6

                                        EER = 0

                                End Select

                            Case 1

                                Select Case Teillastregelung

                                    Case 1, 2, 3, 4

                                        EER = 4.4

                                    Case 5

                                        EER = 4.9

                                    Case 6

                                        EER = 0

                                End Select

                        End Select

                    Case 1

                        Select Case Kaltwasseraustrittstemperatur

                            Case 0

                                Select Case Teillastregelung

                                    Case 1, 2, 3, 4

                                        EER = 3

                                    Case 5

                                        EER = 2.7

                                    Case 6

                                        EER = 0

                                End Select

                            Case 1

                                Select Case Teillastregelung

                                    Case 1, 2, 3, 4

                                        EER = 3.6

                                    Case 5

                                        EER = 3.3

                                    Case 6

                                        EER = 0

                                End Select

                        End Select

                End Select

            Case 2

                Select Case Kuehlwasser_Ein_Austritt

                    Case 0

                        Select Case Kaltwasseraustrittstemperatur

                            Case 0

                                Select Case Teillastregelung

                                    Case 1, 2, 3, 4

                                        EER = 3.6

                                    Case 5

                                        EER = 0

                                    Case 6

                                        EER = 0

                                End Select

                            Case 1

                                Select Case Teillastregelung

                                    Case 1, 2, 3, 4

                                        EER = 4.2

                                    Case 5

                                        EER = 0

                                    Case 6

                                        EER = 0

                                End Select

                        End Select

                    Case 1

                        Select Case Kaltwasseraustrittstemperatur

                            Case 0

                                Select Case Teillastregelung

                                    Case 1, 2, 3, 4

                                        EER = 2.8

                                    Case 5

                                        EER = 0

                                    Case 6

                                        EER = 0

                                End Select

                            Case 1

                                Select Case Teillastregelung

                                    Case 1, 2, 3, 4

                                        EER = 3.3

                                    Case 5

                                        EER = 0

                                    Case 6

                                        EER = 0

                                End Select

                        End Select

                End Select

            ' Refrigerant code 3 has a value only for control code 5; codes 1 to 4 and 6 return 0
            ' here.
            Case 3

                Select Case Kuehlwasser_Ein_Austritt

                    Case 0

                        Select Case Kaltwasseraustrittstemperatur

                            Case 0

                                Select Case Teillastregelung

                                    Case 1, 2, 3, 4

                                        EER = 0

                                    Case 5

                                        EER = 4.6

                                    Case 6

                                        EER = 0

                                End Select

                            Case 1

                                Select Case Teillastregelung

                                    Case 1, 2, 3, 4

                                        EER = 0

                                    Case 5

                                        EER = 5.4

                                    Case 6

                                        EER = 0

                                End Select

                        End Select

                    Case 1

                        Select Case Kaltwasseraustrittstemperatur

                            Case 0

                                Select Case Teillastregelung

                                    Case 1, 2, 3, 4

                                        EER = 0

                                    Case 5

                                        EER = 3.1

                                    Case 6

                                        EER = 0

                                End Select

                            Case 1

                                Select Case Teillastregelung

                                    Case 1, 2, 3, 4

                                        EER = 0

                                    Case 5

                                        EER = 3.7

                                    Case 6

                                        EER = 0

                                End Select

                        End Select

                End Select

            Case 4

                Select Case Kuehlwasser_Ein_Austritt

                    Case 0

                        Select Case Kaltwasseraustrittstemperatur

                            Case 0

                                Select Case Teillastregelung

                                    Case 1, 2, 3, 4

                                        EER = 4.1

                                    Case 5

                                        EER = 4.6

                                    Case 6

                                        EER = 5.1

                                End Select

                            Case 1

                                Select Case Teillastregelung

                                    Case 1, 2, 3, 4

                                        EER = 4.8

                                    Case 5

                                        EER = 5.4

                                    Case 6

                                        EER = 5.7

                                End Select

                        End Select

                    Case 1

                        Select Case Kaltwasseraustrittstemperatur

                            Case 0

                                Select Case Teillastregelung

                                    Case 1, 2, 3, 4

                                        EER = 3.2

                                    Case 5

                                        EER = 3

                                    Case 6

                                        EER = 4.1

                                End Select

                            Case 1

                                Select Case Teillastregelung

                                    Case 1, 2, 3, 4

                                        EER = 3.8

                                    Case 5

                                        EER = 3.6

                                    Case 6

                                        EER = 4.7

                                End Select

                        End Select

                End Select

        End Select

        ' The function returns one value per call with no monthly breakdown; the monthly functions
        ' below take it as a plain Single.
        Return EER

    End Function

    ''' <summary>
    ''' Same lookup pattern for air-cooled compression chillers. There is no cooling-water level,
    ''' and the part-load codes are 11, 12 and 13 rather than 1 to 6, so passing a water-cooled
    ''' control code here falls through every case and returns 0. Example: Kaeltemittel 4,
    ''' Kaltwasseraustrittstemperatur 1, Teillastregelung 13 gives 3.8.
    ''' </summary>
    Public Function Berechnung_EER_Kompression_Luft(Teillastregelung As Single, Kaeltemittel As Single, Kaltwasseraustrittstemperatur As Single) As Single

        Dim EER As Single = 0

        Select Case Kaeltemittel

            Case 0

                Select Case Kaltwasseraustrittstemperatur

                    Case 0

                        Select Case Teillastregelung

                            Case 11, 12

                                EER = 2.8

                            Case 13

                                EER = 3

                        End Select

                    Case 1

                        Select Case Teillastregelung

                            Case 11, 12

                                EER = 3.5

                            Case 13

                                EER = 3.7

                        End Select

                End Select

            Case 1

                Select Case Kaltwasseraustrittstemperatur

                    Case 0

                        Select Case Teillastregelung

                            Case 11, 12

                                EER = 2.5

                            Case 13

                                EER = 2.7

                        End Select

                    Case 1

                        Select Case Teillastregelung

                            Case 11, 12

                                EER = 3.2

                            Case 13

                                EER = 3.4

                        End Select

                End Select

            ' Refrigerant code 2 is tabulated only for codes 11 and 12, and code 3 only for 13;
            ' the other control code yields 0 in each case.
            Case 2

                Select Case Kaltwasseraustrittstemperatur

                    Case 0

                        Select Case Teillastregelung

                            Case 11, 12

                                EER = 2.4

                            Case 13

                                EER = 0

                        End Select

                    Case 1

                        Select Case Teillastregelung

                            Case 11, 12

                                EER = 3.1

                            Case 13

                                EER = 0

                        End Select

                End Select

            Case 3

                Select Case Kaltwasseraustrittstemperatur

                    Case 0

                        Select Case Teillastregelung

                            Case 11, 12

                                EER = 0

                            Case 13

                                EER = 3.2

                        End Select

                    Case 1

                        Select Case Teillastregelung

                            Case 11, 12

                                EER = 0

                            Case 13

                                EER = 3.9

                        End Select

                End Select

            Case 4

                Select Case Kaltwasseraustrittstemperatur

                    Case 0

                        Select Case Teillastregelung

                            Case 11, 12

                                EER = 2.9

                            Case 13

                                EER = 3.1

                        End Select

                    Case 1

                        Select Case Teillastregelung

                            Case 11, 12

                                EER = 3.6

                            Case 13

                                EER = 3.8

                        End Select

                End Select

        End Select

        Return EER

    End Function

    ''' <summary>
    ''' Looks up a heat ratio for a water-cooled absorption chiller by heating-medium code 0 to 3,
    ''' cooling-water code 0 or 1 and chilled-water outlet code 0 or 1. Many combinations are 0, for
    ''' example heating-medium code 0 with cooling-water code 1 for both outlet codes. Only
    ''' heating-medium code 3 has a nonzero value in all four cells, for example 0.7 for
    ''' cooling-water 1 and outlet 0.
    ''' </summary>
    Public Function Berechnung_Waermeverhaeltnis_Absorption_Wasser(Heizmedientemperatur As Single, Kuehlwasser_Ein_Austritt As Single, Kaltwasseraustrittstemperatur As Single) As Single

        Dim Waermeverhaeltnis As Single = 0

        Select Case Heizmedientemperatur

            Case 0

                Select Case Kuehlwasser_Ein_Austritt

                    Case 0

                        Select Case Kaltwasseraustrittstemperatur

                            Case 0

                                Waermeverhaeltnis = 0

                            Case 1

                                Waermeverhaeltnis = 0.71

                        End Select

                    Case 1

                        Select Case Kaltwasseraustrittstemperatur

                            Case 0

                                Waermeverhaeltnis = 0

                            Case 1

                                Waermeverhaeltnis = 0

                        End Select

                End Select

            Case 1

                Select Case Kuehlwasser_Ein_Austritt

                    Case 0

                        Select Case Kaltwasseraustrittstemperatur

                            Case 0

                                Waermeverhaeltnis = 0.69

                            Case 1

                                Waermeverhaeltnis = 0.72

                        End Select

                    Case 1

                        Select Case Kaltwasseraustrittstemperatur

                            Case 0

                                Waermeverhaeltnis = 0

                            Case 1

                                Waermeverhaeltnis = 0

                        End Select

                End Select

            Case 2

                Select Case Kuehlwasser_Ein_Austritt

                    Case 0

                        Select Case Kaltwasseraustrittstemperatur

                            Case 0

                                Waermeverhaeltnis = 0.7

                            Case 1

                                Waermeverhaeltnis = 0.72

                        End Select

                    Case 1

                        Select Case Kaltwasseraustrittstemperatur

                            Case 0

                                Waermeverhaeltnis = 0

                            Case 1

                                Waermeverhaeltnis = 0.71

                        End Select

                End Select

            Case 3

                Select Case Kuehlwasser_Ein_Austritt

                    Case 0

                        Select Case Kaltwasseraustrittstemperatur

                            Case 0

                                Waermeverhaeltnis = 0.71

                            Case 1

                                Waermeverhaeltnis = 0.73

                        End Select

                    Case 1

                        Select Case Kaltwasseraustrittstemperatur

                            Case 0

                                Waermeverhaeltnis = 0.7

                            Case 1

                                Waermeverhaeltnis = 0.72

                        End Select

                End Select

        End Select

        ' These are fractions below 1, unlike the EER tables, and Berechnung_Q_c_f_therm divides
        ' by such a ratio as its EER argument.
        Return Waermeverhaeltnis

    End Function

    ''' <summary>
    ''' Berechnung_Q_c_f_R_elektr
    ''' </summary>
    ''' <param name="EER"></param>
    ''' <param name="f_R_av"></param>
    ''' <param name="Q_c_outg">Endenergiebedarf bezogen auf den Monat [kWh]</param>
    ''' <param name="t_C_op">Betriebsstundenzahl des Kühlsystems [h]</param>
    ''' <param name="Kaeltemaschine"></param>
    ''' <param name="Kreislauf"></param>
    ''' <returns></returns>
    ''' <remarks>Q_c_f_R_elektr: Endenergiebedraf der Rückkühleinrichtung bezogen auf den Monat [kWh]</remarks>
    Public Function Berechnung_Q_c_f_R_elektr(EER As Single, f_R_av As Single, Q_c_outg As VarErgebnisse, t_C_op As VarErgebnisse, Kaeltemaschine As Single, Kreislauf As Single) As VarErgebnisse

        ' Only the twelve month fields are filled in below; the gate reads Q_c_outg.Jahr, but Jahr
        ' of this result is never assigned here.
        Dim ERR As New VarErgebnisse
        ' Specific auxiliary power factor picked by chiller type and, for one group, by circuit
        ' code. Chiller codes outside both groups, and circuit codes outside 0 to 3, leave it at
        ' 0, so every monthly result becomes 0.
        Dim P_N_R_V_P As Single

        Select Case Kaeltemaschine

            ' Chiller codes 1, 7 and 10 depend on the circuit code, while codes 2, 8 and 11 share
            ' the single value 0.045.
            Case 1, 7, 10

                Select Case Kreislauf

                    Case 0

                        P_N_R_V_P = 0.033

                    Case 1

                        P_N_R_V_P = 0.018

                    Case 2

                        P_N_R_V_P = 0.04

                    Case 3

                        P_N_R_V_P = 0.021

                End Select

            Case 2, 8, 11

                P_N_R_V_P = 0.045

        End Select

        ' Both conditions guard the 1 / EER term and skip the work when the yearly demand is 0.
        ' The VB And evaluates both sides, which is harmless here since neither side has side
        ' effects.
        If Not (Q_c_outg.Jahr = 0) And Not (EER = 0) Then

            ' Each month multiplies the load by (1 + 1/EER), the power factor, f_R_av and that
            ' month's operating hours. Example: Kaeltemaschine 1, Kreislauf 0 gives 0.033; with
            ' EER 4, Q 1000, f_R_av 1 and 100 h the result is 1000 * 1.25 * 0.033 * 1 * 100 =
            ' 4125.
            ERR.Januar = Q_c_outg.Januar * (1 + 1 / EER) * P_N_R_V_P * f_R_av * t_C_op.Januar
            ERR.Februar = Q_c_outg.Februar * (1 + 1 / EER) * P_N_R_V_P * f_R_av * t_C_op.Februar
            ERR.Maerz = Q_c_outg.Maerz * (1 + 1 / EER) * P_N_R_V_P * f_R_av * t_C_op.Maerz
            ERR.April = Q_c_outg.April * (1 + 1 / EER) * P_N_R_V_P * f_R_av * t_C_op.April
            ERR.Mai = Q_c_outg.Mai * (1 + 1 / EER) * P_N_R_V_P * f_R_av * t_C_op.Mai
            ERR.Juni = Q_c_outg.Juni * (1 + 1 / EER) * P_N_R_V_P * f_R_av * t_C_op.Juni
            ERR.Juli = Q_c_outg.Juli * (1 + 1 / EER) * P_N_R_V_P * f_R_av * t_C_op.Juli
            ERR.August = Q_c_outg.August * (1 + 1 / EER) * P_N_R_V_P * f_R_av * t_C_op.August
            ERR.September = Q_c_outg.September * (1 + 1 / EER) * P_N_R_V_P * f_R_av * t_C_op.September
            ERR.Oktober = Q_c_outg.Oktober * (1 + 1 / EER) * P_N_R_V_P * f_R_av * t_C_op.Oktober
            ERR.November = Q_c_outg.November * (1 + 1 / EER) * P_N_R_V_P * f_R_av * t_C_op.November
            ERR.Dezember = Q_c_outg.Dezember * (1 + 1 / EER) * P_N_R_V_P * f_R_av * t_C_op.Dezember

        Else


            ' With no yearly demand or a zero EER the whole result is replaced by Nullnummer(0)
            ' instead of a partly filled VarErgebnisse.
            ERR = Nullnummer(0)

        End If


        Return ERR

    End Function

    ''' <summary>
    ''' Multiplies a monthly hydraulic quantity by a monthly expenditure factor, month by month,
    ''' with no scaling of its own.
    ''' </summary>
    Public Function Berechnung_Q_Z_aux_d(Wd_hydr As VarErgebnisse, e_d_l As VarErgebnisse) As VarErgebnisse

        Dim Q_Z_aux_d As New VarErgebnisse

        ' If either argument is Nothing, the first field access throws and the Catch swaps in
        ' Nullnummer(0), so callers get an object in every case.
        Try

            Q_Z_aux_d.Januar = Wd_hydr.Januar * e_d_l.Januar
            Q_Z_aux_d.Februar = Wd_hydr.Februar * e_d_l.Februar
            Q_Z_aux_d.Maerz = Wd_hydr.Maerz * e_d_l.Maerz
            Q_Z_aux_d.April = Wd_hydr.April * e_d_l.April
            Q_Z_aux_d.Mai = Wd_hydr.Mai * e_d_l.Mai
            Q_Z_aux_d.Juni = Wd_hydr.Juni * e_d_l.Juni
            Q_Z_aux_d.Juli = Wd_hydr.Juli * e_d_l.Juli
            Q_Z_aux_d.August = Wd_hydr.August * e_d_l.August
            Q_Z_aux_d.September = Wd_hydr.September * e_d_l.September
            Q_Z_aux_d.Oktober = Wd_hydr.Oktober * e_d_l.Oktober
            Q_Z_aux_d.November = Wd_hydr.November * e_d_l.November
            Q_Z_aux_d.Dezember = Wd_hydr.Dezember * e_d_l.Dezember

        Catch ex As Exception

            Q_Z_aux_d = Nullnummer(0)

        End Try

        Return Q_Z_aux_d

    End Function

    ''' <summary>
    ''' Converts the monthly cooling load into thermal final energy by dividing by EER * f_amb *
    ''' PLV_av. Here EER is normally the absorption heat ratio from the table above.
    ''' </summary>
    Public Function Berechnung_Q_c_f_therm(EER As Single, PLV_av As Single, Q_c_outg As VarErgebnisse, Baujahr As Single) As VarErgebnisse

        Dim Q_c_f_therm As New VarErgebnisse
        ' Correction factor chosen by the Baujahr code: 1 for code 0, falling to 0.82 for code 3.
        Dim f_amb As Single

        Select Case Baujahr

            Case 0

                f_amb = 1

            Case 1

                f_amb = 0.92

            Case 2

                f_amb = 0.87

            Case 3

                f_amb = 0.82

        End Select


        ' The check covers only the two arguments; f_amb is set only for codes 0 to 3 and is not
        ' part of this test.
        If EER = 0 Or PLV_av = 0 Then

            Q_c_f_therm = Nullnummer(0)

        Else

            ' Example: Baujahr 1 gives f_amb 0.92; with EER 0.7 and PLV_av 1 the divisor is 0.644,
            ' so a January load of 644 yields 1000.
            Q_c_f_therm.Januar = Q_c_outg.Januar / (EER * f_amb * PLV_av)
            Q_c_f_therm.Februar = Q_c_outg.Februar / (EER * f_amb * PLV_av)
            Q_c_f_therm.Maerz = Q_c_outg.Maerz / (EER * f_amb * PLV_av)
            Q_c_f_therm.April = Q_c_outg.April / (EER * f_amb * PLV_av)
            Q_c_f_therm.Mai = Q_c_outg.Mai / (EER * f_amb * PLV_av)
            Q_c_f_therm.Juni = Q_c_outg.Juni / (EER * f_amb * PLV_av)
            Q_c_f_therm.Juli = Q_c_outg.Juli / (EER * f_amb * PLV_av)
            Q_c_f_therm.August = Q_c_outg.August / (EER * f_amb * PLV_av)
            Q_c_f_therm.September = Q_c_outg.September / (EER * f_amb * PLV_av)
            Q_c_f_therm.Oktober = Q_c_outg.Oktober / (EER * f_amb * PLV_av)
            Q_c_f_therm.November = Q_c_outg.November / (EER * f_amb * PLV_av)
            Q_c_f_therm.Dezember = Q_c_outg.Dezember / (EER * f_amb * PLV_av)

        End If

        Return Q_c_f_therm

    End Function

    ''' <summary>
    ''' Adds up the pressure drops of seven components. Each code selects a fixed amount, and
    ''' unlisted codes add nothing. The consumer-side amount is also kept in Delta_p_Kamin because
    ''' one control-valve option is sized from it.
    ''' </summary>
    Public Function Berechnung_Delta_pi(Druckverluste_Erzeuger As Single, Druckverluste_Verbraucher As Single, Druckverluste_Uebergabe As Single, Druckverluste_Uebergabeart As Single, Druckverluste_Kuehlturm As Single, Druckverluste_Ventile As Single, Druckverluste_Regelventile As Single) As Single

        Dim Delta_pi As Single = 0
        ' Not initialised and set only for Verbraucher codes 0 to 4, so any other code leaves it
        ' at its default 0.
        Dim Delta_p_Kamin As Single

        Select Case Druckverluste_Erzeuger

            Case 0

                Delta_pi = Delta_pi + 0

            Case 1

                Delta_pi = Delta_pi + 40

            Case 2

                Delta_pi = Delta_pi + 30

            Case 3

                Delta_pi = Delta_pi + 45

        End Select

        ' This block must run before the Regelventile block, which reads Delta_p_Kamin; moving it
        ' later would make control-valve code 2 add 0.
        Select Case Druckverluste_Verbraucher

            Case 0

                Delta_pi = Delta_pi + 0
                Delta_p_Kamin = 0

            Case 1

                Delta_pi = Delta_pi + 35
                Delta_p_Kamin = 35

            Case 2

                Delta_pi = Delta_pi + 20
                Delta_p_Kamin = 20

            Case 3

                Delta_pi = Delta_pi + 35
                Delta_p_Kamin = 35

            Case 4

                Delta_pi = Delta_pi + 35
                Delta_p_Kamin = 35


        End Select

        Select Case Druckverluste_Uebergabe

            Case 0

                Delta_pi = Delta_pi + 0

            Case 1

                Delta_pi = Delta_pi + 50

        End Select

        Select Case Druckverluste_Uebergabeart

            Case 0

                Delta_pi = Delta_pi + 0

            Case 1

                Delta_pi = Delta_pi + 5

        End Select

        ' Cooling-tower codes 1 and 2 both add 35.
        Select Case Druckverluste_Kuehlturm

            Case 0

                Delta_pi = Delta_pi + 0

            Case 1

                Delta_pi = Delta_pi + 35

            Case 2

                Delta_pi = Delta_pi + 35

        End Select

        Select Case Druckverluste_Ventile

            Case 0

                Delta_pi = Delta_pi + 0

            Case 1

                Delta_pi = Delta_pi + 5

        End Select

        Select Case Druckverluste_Regelventile

            Case 0

                Delta_pi = Delta_pi + 0

            Case 1

                Delta_pi = Delta_pi + 10

            Case 2

                ' Code 2 adds two thirds of the consumer-side drop instead of a fixed 10. Example:
                ' Erzeuger 1 (40), Verbraucher 1 (35), Uebergabe 1 (50), Ventile 1 (5) and this
                ' code (35 * 2/3 = 23.33) give about 153.33.
                Delta_pi = Delta_pi + 0.66666666666666674 * Delta_p_Kamin

            Case 3

                Delta_pi = Delta_pi + 10

        End Select

        Return Delta_pi

    End Function

    ''' <summary>
    ''' Pump operating-mode factor paired with Berechnung_C_p2. For each valid code the two add up
    ''' to 1 (0.25 + 0.75, 0.85 + 0.15); other codes return 0 from both.
    ''' </summary>
    Public Function Berechnung_C_p1(Betriebsart_Pumpen As Single) As Single

        Dim C_p1 As Single

        Select Case Betriebsart_Pumpen

            Case 0

                C_p1 = 0.25

            Case 1

                C_p1 = 0.85

        End Select

        Return C_p1

    End Function

    Public Function Berechnung_C_p2(Betriebsart_Pumpen As Single) As Single

        Dim C_p2 As Single

        Select Case Betriebsart_Pumpen

            Case 0

                C_p2 = 0.75

            Case 1

                C_p2 = 0.15

        End Select

        Return C_p2

    End Function

    ''' <summary>
    ''' Seasonal value is simply EER times the mean part-load value, e.g. 4.6 * 0.9 = 4.14.
    ''' Berechnung_QZ treats a result of 0 or below as no cooling.
    ''' </summary>
    Public Function Berechnung_SEER(EER As Single, PLV_av As Single) As Single

        Return EER * PLV_av

    End Function

    ''' <summary>
    ''' Adaptation factor: code 0 gives the largest value, 1.2, code 2 gives 1, and unlisted codes
    ''' return 0.
    ''' </summary>
    Public Function Berechnung_f_Adap(Adaption_Pumpen As Single) As Single

        Dim f_Adap As Single

        Select Case Adaption_Pumpen

            Case 0

                f_Adap = 1.2

            Case 1

                f_Adap = 1.05

            Case 2

                f_Adap = 1

        End Select

        Return f_Adap

    End Function

    ''' <summary>
    ''' Code 1 gives 1.25 and code 0 gives 1; any other code returns 0, which would zero out any
    ''' product it enters.
    ''' </summary>
    Public Function Berechnung_f_Abgl(hydraulischer_Abgleich As Single) As Single

        Dim f_Abgl As Single

        Select Case hydraulischer_Abgleich

            Case 0

                f_Abgl = 1

            Case 1

                f_Abgl = 1.25

        End Select

        Return f_Abgl

    End Function

    ''' <summary>
    ''' Code 1 raises the value to 1.2 from 1; codes other than 0 and 1 return 0.
    ''' </summary>
    Public Function Berechnung_b(Pumpe_Neu_Altbau As Single) As Single

        Dim b As Single

        Select Case Pumpe_Neu_Altbau

            Case 0

                b = 1

            Case 1

                b = 1.2

        End Select

        Return b

    End Function

    ''' <summary>
    ''' Adds a length-based term, 0.25 * 1.3 = 0.325 per unit of L_max, to the component sum.
    ''' Example: L_max 100 and Delta_pi 153.33 give 32.5 + 153.33 = 185.83.
    ''' </summary>
    Public Function Berechnung_Delta_pz(L_max As Single, Delta_pi As Single) As Single

        Return 0.25 * L_max * 1.3 + Delta_pi

    End Function

    ''' <summary>
    ''' Scales each month's cooling load by (1 + 1/SEER), so the total adds the energy taken in to
    ''' the load removed. Example: SEER 4 turns 800 into 1000.
    ''' </summary>
    Public Function Berechnung_QZ(SEER As Single, Q_c_outg As VarErgebnisse) As VarErgebnisse

        Dim QZ As New VarErgebnisse

        Try

            ' A SEER of 0 or below would make 1 / SEER meaningless or negative, so it falls back
            ' to Nullnummer(0) like the exception path.
            If SEER > 0 Then

                QZ.Januar = Q_c_outg.Januar * (1 + 1 / SEER)
                QZ.Februar = Q_c_outg.Februar * (1 + 1 / SEER)
                QZ.Maerz = Q_c_outg.Maerz * (1 + 1 / SEER)
                QZ.April = Q_c_outg.April * (1 + 1 / SEER)
                QZ.Mai = Q_c_outg.Mai * (1 + 1 / SEER)
                QZ.Juni = Q_c_outg.Juni * (1 + 1 / SEER)
                QZ.Juli = Q_c_outg.Juli * (1 + 1 / SEER)
                QZ.August = Q_c_outg.August * (1 + 1 / SEER)
                QZ.September = Q_c_outg.September * (1 + 1 / SEER)
                QZ.Oktober = Q_c_outg.Oktober * (1 + 1 / SEER)
                QZ.November = Q_c_outg.November * (1 + 1 / SEER)
                QZ.Dezember = Q_c_outg.Dezember * (1 + 1 / SEER)

            Else

                QZ = Nullnummer(0)

            End If

        Catch ex As Exception

            QZ = Nullnummer(0)

        End Try

        Return QZ

    End Function

    ''' <summary>
    ''' Derives a monthly volume flow from QZ, the temperature spread and the fluid's heat capacity
    ''' c and density g, scaled by 3600.
    ''' </summary>
    Public Function Berechnung_VZ(QZ As VarErgebnisse, Temperaturspreizung As Single, Kaeltetraeger As Single) As VarErgebnisse

        Dim VZ As New VarErgebnisse
        Dim c As Single
        Dim g As Single

        Try

            ' Carrier code 0 uses the water properties named in the inline comments, and code 1
            ' uses 3.5 and 1070. Any other code leaves c and g at 0.
            Select Case Kaeltetraeger

                Case 0

                    c = 4.18 'Wärmekapazität Kühlmedium [kJ/kgK]
                    g = 1000 'Dichte Kühlmedium [kg/m³]

                Case 1

                    c = 3.5
                    g = 1070

            End Select

            ' Example with water: QZ 100 and a spread of 6 give 3600 * 100 / (6 * 4.18 * 1000) =
            ' 360000 / 25080 ≈ 14.35.
            VZ.Januar = 3600 * QZ.Januar / (Temperaturspreizung * c * g)
            VZ.Februar = 3600 * QZ.Februar / (Temperaturspreizung * c * g)
            VZ.Maerz = 3600 * QZ.Maerz / (Temperaturspreizung * c * g)
            VZ.April = 3600 * QZ.April / (Temperaturspreizung * c * g)
            VZ.Mai = 3600 * QZ.Mai / (Temperaturspreizung * c * g)
            VZ.Juni = 3600 * QZ.Juni / (Temperaturspreizung * c * g)
            VZ.Juli = 3600 * QZ.Juli / (Temperaturspreizung * c * g)
            VZ.August = 3600 * QZ.August / (Temperaturspreizung * c * g)
            VZ.September = 3600 * QZ.September / (Temperaturspreizung * c * g)
            VZ.Oktober = 3600 * QZ.Oktober / (Temperaturspreizung * c * g)
            VZ.November = 3600 * QZ.November / (Temperaturspreizung * c * g)
            VZ.Dezember = 3600 * QZ.Dezember / (Temperaturspreizung * c * g)

        Catch ex As Exception

            VZ = Nullnummer(0)

        End Try

        Return VZ


    End Function

    ''' <summary>
    ''' Hydraulic power per month is 1000 * Delta_pz times the flow divided by 3600. That 3600
    ''' cancels the one in Berechnung_VZ, so the result equals 1000 * Delta_pz * QZ / (spread * c *
    ''' g).
    ''' </summary>
    Public Function Berechnung_Pd_hydr(Delta_pz As Single, VZ As VarErgebnisse) As VarErgebnisse

        Dim Pd_hydr As New VarErgebnisse

        Try

            ' Example: Delta_pz 100 with the flow 14.35 from Berechnung_VZ gives 1000 * 100 *
            ' 14.35 / 3600 ≈ 398.7.
            Pd_hydr.Januar = 1000 * Delta_pz * (VZ.Januar / 3600)
            Pd_hydr.Februar = 1000 * Delta_pz * (VZ.Februar / 3600)
            Pd_hydr.Maerz = 1000 * Delta_pz * (VZ.Maerz / 3600)
            Pd_hydr.April = 1000 * Delta_pz * (VZ.April / 3600)
            Pd_hydr.Mai = 1000 * Delta_pz * (VZ.Mai / 3600)
            Pd_hydr.Juni = 1000 * Delta_pz * (VZ.Juni / 3600)
            Pd_hydr.Juli = 1000 * Delta_pz * (VZ.Juli / 3600)
            Pd_hydr.August = 1000 * Delta_pz * (VZ.August / 3600)
            Pd_hydr.September = 1000 * Delta_pz * (VZ.September / 3600)
            Pd_hydr.Oktober = 1000 * Delta_pz * (VZ.Oktober / 3600)
            Pd_hydr.November = 1000 * Delta_pz * (VZ.November / 3600)
            Pd_hydr.Dezember = 1000 * Delta_pz * (VZ.Dezember / 3600)

        Catch ex As Exception

            Pd_hydr = Nullnummer(0)

        End Try


        Return Pd_hydr

    End Function

End Class
