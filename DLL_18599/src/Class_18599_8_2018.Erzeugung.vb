' Computes a zone's hot-water generation results for one usage variant, Nutz or WE, writing
' everything into DLL_Zone_Ergebnisse. Berechnung_Erzeugernutzwaerme_ohne_Solar adds four monthly
' components into Q_w_outg_ohne_Solarabzug and derives the year total from them.
' Berechnung_Erzeugung first checks that the variant has balance days and a positive daily usage
' time. If so, it runs the solar calculation and then one generator routine, chosen from the
' generator type of the plant selected by DLL_Anlagennummer. Otherwise it resets that variant's
' generator and solar results.
Imports System.Math
Imports DLL_Structure.Class_Structure_18599_8_2018
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_8_2018
    ''' <summary>
    ''' For the variant passed in, each month is the sum of the b, ce, d and s components; for
    ''' example Januar values 100, 10, 20 and 5 give 135. Only that variant's fields are written,
    ''' and any other enum value changes nothing.
    ''' </summary>
    Public Sub Berechnung_Erzeugernutzwaerme_ohne_Solar(ByVal Nutzung As VarNutzung)
        With DLL_Zone_Ergebnisse

            Select Case Nutzung
                Case VarNutzung.Nutz
                    .Q_w_outg_ohne_Solarabzug_Normal.Januar = .Q_w_b_Normal.Januar + .Q_w_ce_Normal.Januar + .Q_w_d_Normal.Januar + .Q_w_s_Normal.Januar
                    .Q_w_outg_ohne_Solarabzug_Normal.Februar = .Q_w_b_Normal.Februar + .Q_w_ce_Normal.Februar + .Q_w_d_Normal.Februar + .Q_w_s_Normal.Februar
                    .Q_w_outg_ohne_Solarabzug_Normal.Maerz = .Q_w_b_Normal.Maerz + .Q_w_ce_Normal.Maerz + .Q_w_d_Normal.Maerz + .Q_w_s_Normal.Maerz
                    .Q_w_outg_ohne_Solarabzug_Normal.April = .Q_w_b_Normal.April + .Q_w_ce_Normal.April + .Q_w_d_Normal.April + .Q_w_s_Normal.April
                    .Q_w_outg_ohne_Solarabzug_Normal.Mai = .Q_w_b_Normal.Mai + .Q_w_ce_Normal.Mai + .Q_w_d_Normal.Mai + .Q_w_s_Normal.Mai
                    .Q_w_outg_ohne_Solarabzug_Normal.Juni = .Q_w_b_Normal.Juni + .Q_w_ce_Normal.Juni + .Q_w_d_Normal.Juni + .Q_w_s_Normal.Juni
                    .Q_w_outg_ohne_Solarabzug_Normal.Juli = .Q_w_b_Normal.Juli + .Q_w_ce_Normal.Juli + .Q_w_d_Normal.Juli + .Q_w_s_Normal.Juli
                    .Q_w_outg_ohne_Solarabzug_Normal.August = .Q_w_b_Normal.August + .Q_w_ce_Normal.August + .Q_w_d_Normal.August + .Q_w_s_Normal.August
                    .Q_w_outg_ohne_Solarabzug_Normal.September = .Q_w_b_Normal.September + .Q_w_ce_Normal.September + .Q_w_d_Normal.September + .Q_w_s_Normal.September
                    .Q_w_outg_ohne_Solarabzug_Normal.Oktober = .Q_w_b_Normal.Oktober + .Q_w_ce_Normal.Oktober + .Q_w_d_Normal.Oktober + .Q_w_s_Normal.Oktober
                    .Q_w_outg_ohne_Solarabzug_Normal.November = .Q_w_b_Normal.November + .Q_w_ce_Normal.November + .Q_w_d_Normal.November + .Q_w_s_Normal.November
                    .Q_w_outg_ohne_Solarabzug_Normal.Dezember = .Q_w_b_Normal.Dezember + .Q_w_ce_Normal.Dezember + .Q_w_d_Normal.Dezember + .Q_w_s_Normal.Dezember
                    ' Jahressumme reads the structure being filled, so it must run after all
                    ' twelve months are set, or the year total would come from stale monthly
                    ' values.
                    .Q_w_outg_ohne_Solarabzug_Normal.Jahr = Jahressumme(.Q_w_outg_ohne_Solarabzug_Normal)
                Case VarNutzung.WE
                    .Q_w_outg_ohne_Solarabzug_WE.Januar = .Q_w_b_WE.Januar + .Q_w_ce_WE.Januar + .Q_w_d_WE.Januar + .Q_w_s_WE.Januar
                    .Q_w_outg_ohne_Solarabzug_WE.Februar = .Q_w_b_WE.Februar + .Q_w_ce_WE.Februar + .Q_w_d_WE.Februar + .Q_w_s_WE.Februar
                    .Q_w_outg_ohne_Solarabzug_WE.Maerz = .Q_w_b_WE.Maerz + .Q_w_ce_WE.Maerz + .Q_w_d_WE.Maerz + .Q_w_s_WE.Maerz
                    .Q_w_outg_ohne_Solarabzug_WE.April = .Q_w_b_WE.April + .Q_w_ce_WE.April + .Q_w_d_WE.April + .Q_w_s_WE.April
                    .Q_w_outg_ohne_Solarabzug_WE.Mai = .Q_w_b_WE.Mai + .Q_w_ce_WE.Mai + .Q_w_d_WE.Mai + .Q_w_s_WE.Mai
                    .Q_w_outg_ohne_Solarabzug_WE.Juni = .Q_w_b_WE.Juni + .Q_w_ce_WE.Juni + .Q_w_d_WE.Juni + .Q_w_s_WE.Juni
                    .Q_w_outg_ohne_Solarabzug_WE.Juli = .Q_w_b_WE.Juli + .Q_w_ce_WE.Juli + .Q_w_d_WE.Juli + .Q_w_s_WE.Juli
                    .Q_w_outg_ohne_Solarabzug_WE.August = .Q_w_b_WE.August + .Q_w_ce_WE.August + .Q_w_d_WE.August + .Q_w_s_WE.August
                    .Q_w_outg_ohne_Solarabzug_WE.September = .Q_w_b_WE.September + .Q_w_ce_WE.September + .Q_w_d_WE.September + .Q_w_s_WE.September
                    .Q_w_outg_ohne_Solarabzug_WE.Oktober = .Q_w_b_WE.Oktober + .Q_w_ce_WE.Oktober + .Q_w_d_WE.Oktober + .Q_w_s_WE.Oktober
                    .Q_w_outg_ohne_Solarabzug_WE.November = .Q_w_b_WE.November + .Q_w_ce_WE.November + .Q_w_d_WE.November + .Q_w_s_WE.November
                    .Q_w_outg_ohne_Solarabzug_WE.Dezember = .Q_w_b_WE.Dezember + .Q_w_ce_WE.Dezember + .Q_w_d_WE.Dezember + .Q_w_s_WE.Dezember
                    .Q_w_outg_ohne_Solarabzug_WE.Jahr = Jahressumme(.Q_w_outg_ohne_Solarabzug_WE)
            End Select

        End With

    End Sub
    ''' <summary>
    ''' Errors raised here or in the called routines are caught inside this method, so the caller
    ''' always gets control back normally.
    ''' </summary>
    Public Sub Berechnung_Erzeugung(ByVal Nutzung As VarNutzung)
        Try
            With DLL_Zone_Ergebnisse

                Dim Anzahl_Tage As Single
                Dim Nutzungsdauer As Single

                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The variant's balance share scales a 365-day year; for example a share
                        ' of 0.7 gives 255.5 days, and a share of 0 gives 0 days, which leads to
                        ' the reset branch below.
                        Anzahl_Tage = 365 * DLL_Zone.Bilanzanteil_Normal
                        ' The daily usage duration comes from the profile's start and end times
                        ' for this variant.
                        Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)

                    Case VarNutzung.WE
                        Anzahl_Tage = 365 * DLL_Zone.Bilanzanteil_WE
                        Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                End Select

                ' Both values must be positive. If Nutzung matches neither case, both stay 0, and
                ' the reset Select below also matches nothing, so no results change.
                If Anzahl_Tage > 0 And Nutzungsdauer > 0 Then

                    ' Solar results are computed before the generator dispatch, and this happens
                    ' even when the generator type matches none of the ranges below.
                    Berechnung_Warmwasser_Solar(Nutzung)

                    ' CInt rounds the plant number to pick the Warmwasser entry. Types outside the
                    ' listed ranges, such as 50 to 59, 62 to 99 or above 149, run no generator
                    ' routine, so the previous generator results stay as they were.
                    Select Case DLL_Zone.Warmwasser(CInt(DLL_Anlagennummer)).Erzeuger_Typ
                        Case 1 To 49 'Brennstoffgespeiste Erzeuger
                            '--> Unterprogramm Brennstoffgespeiste Systeme
                            Berechnung_Warmwasser_Brennstoffgespeiste_Systeme(Nutzung)

                        Case 60, 61 'Elektroheizung
                            Berechnung_Warmwasser_Elektro(Nutzung)

                        Case 100 To 124 'Fernwärme (FW)
                            Berechnung_Warmwasser_Fernwaerme(Nutzung)

                        Case 125 To 149 'WP
                            Berechnung_Warmwasser_Waermepumpe(Nutzung)

                    End Select
                Else
                    Select Case Nutzung
                        Case VarNutzung.Nutz
                            ' When the variant has no days or no usage time, none of its five
                            ' generator and solar fields is computed; each is reassigned from
                            ' Nullnummer(0) instead.
                            .Q_w_g_aux_Normal = Nullnummer(0)
                            .Q_w_g_l_Normal = Nullnummer(0)
                            .Q_w_g_Normal = Nullnummer(0)
                            .Q_w_sol_Normal = Nullnummer(0)
                            .Q_w_sol_aux_Normal = Nullnummer(0)

                        Case VarNutzung.WE
                            .Q_w_g_aux_WE = Nullnummer(0)
                            .Q_w_g_l_WE = Nullnummer(0)
                            .Q_w_g_WE = Nullnummer(0)
                            .Q_w_sol_WE = Nullnummer(0)
                            .Q_w_sol_aux_WE = Nullnummer(0)
                    End Select
                End If

            End With
        Catch ex As Exception
            ' The message and stack trace are shown in a message box and then swallowed. Any
            ' results written before the error stay in DLL_Zone_Ergebnisse, and the caller cannot
            ' tell that the calculation stopped partway.
            MsgBox(ex.Message & "/" & ex.StackTrace)

        End Try

    End Sub
End Class
