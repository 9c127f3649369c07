' Works out the hot-water generator part of the zone balance, once for each usage profile: the
' Normal one (VarNutzung.Nutz) or the WE one. Berechnung_Erzeugernutzwaerme_ohne_Solar adds up the
' monthly heat quantities from the other stages into the generator output before any solar
' deduction. Berechnung_Erzeugung checks that the profile has balance days and daily usage hours.
' If it does, it runs the solar calculation first and then hands off to one generator-type
' routine. If it does not, it resets that profile's generator and solar results. Everything is
' read from and written to the shared DLL_Zone and DLL_Zone_Ergebnisse objects.
Imports System.Math
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_8_2025

    ''' <summary>
    ''' For each month, the generator output without solar deduction is the sum of the four stage
    ''' results Q_w_b, Q_w_ce, Q_w_d and Q_w_s for the chosen profile. The annual value is then
    ''' taken from those months.
    ''' </summary>
    Public Sub Berechnung_Erzeugernutzwaerme_ohne_Solar(ByVal Nutzung As VarNutzung)

        ' Only Nutz and WE are handled, so any other VarNutzung value leaves every result
        ' unchanged.
        Select Case Nutzung
            Case VarNutzung.Nutz
                ' Example: January with b = 100, ce = 20, d = 30 and s = 10 gives 100 + 20 + 30 +
                ' 10 = 160.
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_Normal.Januar = DLL_Zone_Ergebnisse.Q_w_b_Normal.Januar + DLL_Zone_Ergebnisse.Q_w_ce_Normal.Januar + DLL_Zone_Ergebnisse.Q_w_d_Normal.Januar + DLL_Zone_Ergebnisse.Q_w_s_Normal.Januar
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_Normal.Februar = DLL_Zone_Ergebnisse.Q_w_b_Normal.Februar + DLL_Zone_Ergebnisse.Q_w_ce_Normal.Februar + DLL_Zone_Ergebnisse.Q_w_d_Normal.Februar + DLL_Zone_Ergebnisse.Q_w_s_Normal.Februar
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_Normal.Maerz = DLL_Zone_Ergebnisse.Q_w_b_Normal.Maerz + DLL_Zone_Ergebnisse.Q_w_ce_Normal.Maerz + DLL_Zone_Ergebnisse.Q_w_d_Normal.Maerz + DLL_Zone_Ergebnisse.Q_w_s_Normal.Maerz
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_Normal.April = DLL_Zone_Ergebnisse.Q_w_b_Normal.April + DLL_Zone_Ergebnisse.Q_w_ce_Normal.April + DLL_Zone_Ergebnisse.Q_w_d_Normal.April + DLL_Zone_Ergebnisse.Q_w_s_Normal.April
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_Normal.Mai = DLL_Zone_Ergebnisse.Q_w_b_Normal.Mai + DLL_Zone_Ergebnisse.Q_w_ce_Normal.Mai + DLL_Zone_Ergebnisse.Q_w_d_Normal.Mai + DLL_Zone_Ergebnisse.Q_w_s_Normal.Mai
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_Normal.Juni = DLL_Zone_Ergebnisse.Q_w_b_Normal.Juni + DLL_Zone_Ergebnisse.Q_w_ce_Normal.Juni + DLL_Zone_Ergebnisse.Q_w_d_Normal.Juni + DLL_Zone_Ergebnisse.Q_w_s_Normal.Juni
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_Normal.Juli = DLL_Zone_Ergebnisse.Q_w_b_Normal.Juli + DLL_Zone_Ergebnisse.Q_w_ce_Normal.Juli + DLL_Zone_Ergebnisse.Q_w_d_Normal.Juli + DLL_Zone_Ergebnisse.Q_w_s_Normal.Juli
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_Normal.August = DLL_Zone_Ergebnisse.Q_w_b_Normal.August + DLL_Zone_Ergebnisse.Q_w_ce_Normal.August + DLL_Zone_Ergebnisse.Q_w_d_Normal.August + DLL_Zone_Ergebnisse.Q_w_s_Normal.August
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_Normal.September = DLL_Zone_Ergebnisse.Q_w_b_Normal.September + DLL_Zone_Ergebnisse.Q_w_ce_Normal.September + DLL_Zone_Ergebnisse.Q_w_d_Normal.September + DLL_Zone_Ergebnisse.Q_w_s_Normal.September
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_Normal.Oktober = DLL_Zone_Ergebnisse.Q_w_b_Normal.Oktober + DLL_Zone_Ergebnisse.Q_w_ce_Normal.Oktober + DLL_Zone_Ergebnisse.Q_w_d_Normal.Oktober + DLL_Zone_Ergebnisse.Q_w_s_Normal.Oktober
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_Normal.November = DLL_Zone_Ergebnisse.Q_w_b_Normal.November + DLL_Zone_Ergebnisse.Q_w_ce_Normal.November + DLL_Zone_Ergebnisse.Q_w_d_Normal.November + DLL_Zone_Ergebnisse.Q_w_s_Normal.November
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_Normal.Dezember = DLL_Zone_Ergebnisse.Q_w_b_Normal.Dezember + DLL_Zone_Ergebnisse.Q_w_ce_Normal.Dezember + DLL_Zone_Ergebnisse.Q_w_d_Normal.Dezember + DLL_Zone_Ergebnisse.Q_w_s_Normal.Dezember
                ' Jahressumme reads the monthly fields written just above, so this line has to
                ' come after all twelve month assignments.
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_Normal)
            ' This is the same summation as the Nutz branch, but it reads and writes the _WE
            ' fields, so the two profiles never overwrite each other.
            Case VarNutzung.WE
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_WE.Januar = DLL_Zone_Ergebnisse.Q_w_b_WE.Januar + DLL_Zone_Ergebnisse.Q_w_ce_WE.Januar + DLL_Zone_Ergebnisse.Q_w_d_WE.Januar + DLL_Zone_Ergebnisse.Q_w_s_WE.Januar
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_WE.Februar = DLL_Zone_Ergebnisse.Q_w_b_WE.Februar + DLL_Zone_Ergebnisse.Q_w_ce_WE.Februar + DLL_Zone_Ergebnisse.Q_w_d_WE.Februar + DLL_Zone_Ergebnisse.Q_w_s_WE.Februar
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_WE.Maerz = DLL_Zone_Ergebnisse.Q_w_b_WE.Maerz + DLL_Zone_Ergebnisse.Q_w_ce_WE.Maerz + DLL_Zone_Ergebnisse.Q_w_d_WE.Maerz + DLL_Zone_Ergebnisse.Q_w_s_WE.Maerz
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_WE.April = DLL_Zone_Ergebnisse.Q_w_b_WE.April + DLL_Zone_Ergebnisse.Q_w_ce_WE.April + DLL_Zone_Ergebnisse.Q_w_d_WE.April + DLL_Zone_Ergebnisse.Q_w_s_WE.April
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_WE.Mai = DLL_Zone_Ergebnisse.Q_w_b_WE.Mai + DLL_Zone_Ergebnisse.Q_w_ce_WE.Mai + DLL_Zone_Ergebnisse.Q_w_d_WE.Mai + DLL_Zone_Ergebnisse.Q_w_s_WE.Mai
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_WE.Juni = DLL_Zone_Ergebnisse.Q_w_b_WE.Juni + DLL_Zone_Ergebnisse.Q_w_ce_WE.Juni + DLL_Zone_Ergebnisse.Q_w_d_WE.Juni + DLL_Zone_Ergebnisse.Q_w_s_WE.Juni
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_WE.Juli = DLL_Zone_Ergebnisse.Q_w_b_WE.Juli + DLL_Zone_Ergebnisse.Q_w_ce_WE.Juli + DLL_Zone_Ergebnisse.Q_w_d_WE.Juli + DLL_Zone_Ergebnisse.Q_w_s_WE.Juli
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_WE.August = DLL_Zone_Ergebnisse.Q_w_b_WE.August + DLL_Zone_Ergebnisse.Q_w_ce_WE.August + DLL_Zone_Ergebnisse.Q_w_d_WE.August + DLL_Zone_Ergebnisse.Q_w_s_WE.August
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_WE.September = DLL_Zone_Ergebnisse.Q_w_b_WE.September + DLL_Zone_Ergebnisse.Q_w_ce_WE.September + DLL_Zone_Ergebnisse.Q_w_d_WE.September + DLL_Zone_Ergebnisse.Q_w_s_WE.September
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_WE.Oktober = DLL_Zone_Ergebnisse.Q_w_b_WE.Oktober + DLL_Zone_Ergebnisse.Q_w_ce_WE.Oktober + DLL_Zone_Ergebnisse.Q_w_d_WE.Oktober + DLL_Zone_Ergebnisse.Q_w_s_WE.Oktober
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_WE.November = DLL_Zone_Ergebnisse.Q_w_b_WE.November + DLL_Zone_Ergebnisse.Q_w_ce_WE.November + DLL_Zone_Ergebnisse.Q_w_d_WE.November + DLL_Zone_Ergebnisse.Q_w_s_WE.November
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_WE.Dezember = DLL_Zone_Ergebnisse.Q_w_b_WE.Dezember + DLL_Zone_Ergebnisse.Q_w_ce_WE.Dezember + DLL_Zone_Ergebnisse.Q_w_d_WE.Dezember + DLL_Zone_Ergebnisse.Q_w_s_WE.Dezember
                DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_w_outg_ohne_Solarabzug_WE)
        End Select

    End Sub

    ''' <summary>
    ''' Either runs the full generator calculation for one profile or zeroes its results, depending
    ''' on the days and hours that profile gets. Any exception is shown in a message box and then
    ''' swallowed, so the caller carries on with whatever results were already written.
    ''' </summary>
    Public Sub Berechnung_Erzeugung(ByVal Nutzung As VarNutzung)

        Try

            ' Anzahl_Tage is used only in the gate below and is not passed to any of the called
            ' routines.
            Dim Anzahl_Tage As Single
            ' Nutzungs h berechnen
            Dim Nutzungszeit_h As Single

            ' If Nutzung is neither case, both locals keep their default of 0, so the Else branch
            ' is taken. Its own Select also matches nothing, so no result is touched.
            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' Example: Bilanzanteil_Normal = 0.25 gives 365 * 0.25 = 91.25 days. A share
                    ' of 0 gives 0 days and leads to the zeroing branch.
                    Anzahl_Tage = 365 * DLL_Zone.Bilanzanteil_Normal
                    Nutzungszeit_h = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                Case VarNutzung.WE
                    Anzahl_Tage = 365 * DLL_Zone.Bilanzanteil_WE
                    Nutzungszeit_h = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
            End Select

            ' Both conditions must be positive. With zero days or zero daily hours, no generator
            ' routine is called and the profile's results are reset instead.
            If Anzahl_Tage > 0 And Nutzungszeit_h > 0 Then

                ' The solar calculation runs before the generator dispatch, so whatever solar
                ' results it stores are already in place when the generator routine runs.
                Berechnung_Warmwasser_Solar(Nutzung)

                ' The hot-water system is picked by CInt(DLL_Anlagennummer), which rounds a
                ' fractional number. Types 50–59, 62–99 and above 149 match no Case, so no
                ' generator routine runs and the results stay as they were.
                Select Case DLL_Zone.Warmwasser(CInt(DLL_Anlagennummer)).Erzeuger_Typ
                    Case 1 To 49
                        Berechnung_Warmwasser_Brennstoffgespeiste_Systeme(Nutzung)
                    Case 60, 61
                        Berechnung_Warmwasser_Elektro(Nutzung)
                    Case 100 To 124
                        Berechnung_Warmwasser_Fernwaerme(Nutzung)
                    Case 125 To 149
                        Berechnung_Warmwasser_Waermepumpe(Nutzung)
                End Select

            Else

                ' Only the generator's auxiliary, loss and output quantities and the two solar
                ' quantities are replaced here. Fields such as Q_w_outg_ohne_Solarabzug are left
                ' untouched.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Each field gets its own Nullnummer(0) call rather than sharing one
                        ' result between all five fields.
                        DLL_Zone_Ergebnisse.Q_w_g_aux_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_w_g_l_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_w_g_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_w_sol_Normal = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_w_sol_aux_Normal = Nullnummer(0)
                    Case VarNutzung.WE
                        DLL_Zone_Ergebnisse.Q_w_g_aux_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_w_g_l_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_w_g_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_w_sol_WE = Nullnummer(0)
                        DLL_Zone_Ergebnisse.Q_w_sol_aux_WE = Nullnummer(0)
                End Select

            End If

        Catch ex As Exception
            ' The message contains the exception text and its stack trace, separated by "/". No
            ' value is rethrown or returned.
            MsgBox(ex.Message + "/" + ex.StackTrace)
        End Try

    End Sub

End Class
