' Computes generator-side hot-water results for the zone's current hot-water system, and supplies
' a boiler constant K from two type codes. Function_Erzeuger_Kessel_K is a pure lookup. The two
' Berechnung subs write into DLL_Zone_Ergebnisse and pick the Normal or WE result set from the
' VarNutzung argument. Both read the current system through
' DLL_Zone.Warmwasser(DLL_Anlagennummer), so DLL_Zone, DLL_Anlagennummer and the results object
' must be set before either is called. The Fernwaerme sub also reads .Q_N from the same results
' object, so that value has to be computed first.
Imports System.Math
Imports DLL_Structure.Class_Structure
Partial Public Class Class_18599_8_2025


    ''' <summary>
    ''' Returns K as a Single from two integer codes. Any code pair not matched below yields 0,
    ''' through the Case Else branches and because an unassigned VB function result is 0. Example:
    ''' Kesselart 3 with Energietraeger 12 gives 0.002, and Kesselart 3 with Energietraeger 7 gives
    ''' 0.
    ''' </summary>
    Function Function_Erzeuger_Kessel_K(ByVal Kesselart As Integer, ByVal Energietraeger As Integer) As Single
        ' With On Error Resume Next a runtime error never reaches the caller, and the function
        ' returns the value last assigned, or 0 if none was.
        On Error Resume Next
        Select Case Kesselart
            ' For these boiler types the constant depends on the energy carrier code. Type 26 is
            ' grouped with 1 to 4, while 20 to 25 fall through to Case Else.
            Case 1 To 4, 26
                Select Case Energietraeger
                    Case 0, 2, 15, 16
                        Function_Erzeuger_Kessel_K = 0.0004 '(Vergleich mit 277/2017-Ergebnissen - Warum wird der Wert aus Tab A.3 Bl. 1 nicht genommen?)
                    Case 1, 12, 13, 14
                        Function_Erzeuger_Kessel_K = 0.002
                    Case 5
                        Function_Erzeuger_Kessel_K = 0.0004
                    Case Else
                        Function_Erzeuger_Kessel_K = 0
                End Select
            ' Types 5 to 19 get 0.0004 whatever the energy carrier code is.
            Case 5 To 19
                Function_Erzeuger_Kessel_K = 0.0004
            ' Types 27 to 40 are listed separately but give the same 0 as Case Else.
            Case 27 To 40
                Function_Erzeuger_Kessel_K = 0
            Case Else
                Function_Erzeuger_Kessel_K = 0
        End Select
    End Function
    ''' <summary>
    ''' Sets output, loss and auxiliary results of the given usage to Nullnummer(0); only
    ''' Q_w_g_Faktor depends on the generator type.
    ''' </summary>
    Sub Berechnung_Warmwasser_Elektro(ByVal Nutzung As VarNutzung)
        Try
            With DLL_Zone_Ergebnisse
                ' Type 60 gets factor 1.01 and type 61 gets 1.0. Any other type leaves the
                ' previously stored Q_w_g_Faktor unchanged.
                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ
                    Case 60
                        .Q_w_g_Faktor = 1.01
                    Case 61
                        .Q_w_g_Faktor = 1.0
                End Select
                ' Only the result set for the given usage is reset, so a Nutzung value other than
                ' Nutz or WE leaves all results untouched.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        .Q_w_g_aux_Normal = Nullnummer(0)
                        .Q_w_g_l_Normal = Nullnummer(0)
                        .Q_w_g_Normal = Nullnummer(0)
                    Case VarNutzung.WE
                        .Q_w_g_aux_WE = Nullnummer(0)
                        .Q_w_g_l_WE = Nullnummer(0)
                        .Q_w_g_WE = Nullnummer(0)
                End Select
            End With
        Catch ex As Exception
            ' The exception is shown to the user and not rethrown, so the caller carries on with
            ' whatever results were written before the failure.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Fills generator output, loss and auxiliary results of a Fernwaerme house station serving hot
    ''' water, for the usage passed in. Only Erzeuger_Typ 100 is handled; other types leave the
    ''' results as they were.
    ''' </summary>
    Sub Berechnung_Warmwasser_Fernwaerme(ByVal Nutzung As VarNutzung)
        Try
            With DLL_Zone_Ergebnisse
                ' WNFL is the area used in Sigma_N below. When it is 0, 50 / WNFL is infinite in
                ' Single arithmetic, so Sigma_N becomes exactly 10.
                Dim WNFL As Single = DLL_Zone.Nettoflaeche
                If DLL_Zone.RichtwerteWW_Bezugsflaeche_Aktiv = True Then WNFL = DLL_Zone.RichtwerteWW_Bezugsflaeche
                Dim Ta, b_Be, Anteil_v_FW As Single
                ' Monthly temperatures at the generator's location, taken from the usage-specific
                ' set, or from Tabelle_9_unbeheizt when Erzeuger_Zone is 0.
                Dim v_i_Erzeuger As VarErgebnisse
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        Ta = 365 * DLL_Zone.Bilanzanteil_Normal
                        b_Be = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                        v_i_Erzeuger = DLL_v_i_Erzeuger_Normal
                        ' The balance share scales every monthly value, so the Normal and WE
                        ' results split the year in proportion to their shares.
                        Anteil_v_FW = DLL_Zone.Bilanzanteil_Normal
                    Case VarNutzung.WE
                        Ta = 365 * DLL_Zone.Bilanzanteil_WE
                        b_Be = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                        v_i_Erzeuger = DLL_v_i_Erzeuger_WE
                        Anteil_v_FW = DLL_Zone.Bilanzanteil_WE
                End Select
                'Erzeuger unbeheizt
                If DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Zone = 0 Then v_i_Erzeuger = Tabelle_9_unbeheizt()

                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ
                    Case 100
                        'Gleicher Erzeuger wie Heizung
                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Gleicher_Erzeuger_Heizung
                            ' Codes 0 and 2 calculate the station values. Code 1 sets all three
                            ' results to Nullnummer(0) further down, and any other code writes
                            ' nothing.
                            Case 0, 2
                                'Fernwärme - Hausstation EW
                                Dim GT, Fw, Fkla As Single
                                ' The station type sets GT and the weighting Fw, and Daemmklasse
                                ' picks Fkla within that type. An unmatched code leaves these at
                                ' 0, which makes Nki 0 and every monthly value 0.
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Art_Hausstation
                                    Case 0
                                        GT = 105
                                        Fw = 0.6
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse
                                            Case 0 : Fkla = 3.5
                                            Case 1 : Fkla = 4.0
                                            Case 2 : Fkla = 4.4
                                            Case 3 : Fkla = 4.9
                                        End Select
                                    Case 1
                                        GT = 150
                                        Fw = 0.4
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse
                                            Case 0 : Fkla = 3.1
                                            Case 1 : Fkla = 3.5
                                            Case 2 : Fkla = 3.9
                                            Case 3 : Fkla = 4.3
                                        End Select
                                    Case 2
                                        GT = 110
                                        Fw = 0.5
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse
                                            Case 0 : Fkla = 2.8
                                            Case 1 : Fkla = 3.2
                                            Case 2 : Fkla = 3.5
                                            Case 3 : Fkla = 3.9
                                        End Select
                                    Case 3
                                        GT = 180
                                        Fw = 0.4
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse
                                            Case 0 : Fkla = 2.6
                                            Case 1 : Fkla = 3.0
                                            Case 2 : Fkla = 3.3
                                            Case 3 : Fkla = 3.7
                                        End Select
                                End Select
                                'Berechnung Netzwirkungsgrad nach 11.3.2 Maximale Heizwärmeabgabe
                                Dim N_N, Nki, Sigma_N, Tw_N, Tw_WE1 As Single
                                N_N = .Q_N
                                ' Nki grows with the cube root of Q_N. For example, Q_N 1000 with
                                ' Fkla 3.5 gives 10 * 3.5 = 35.
                                Nki = Fkla * N_N ^ (1 / 3)
                                ' Sigma_N rises from 10 toward 10 + 1/0.07, about 24.3, as WNFL
                                ' grows. For WNFL 500: 50/500 = 0.1, then 1/0.17 ≈ 5.88, so
                                ' Sigma_N ≈ 15.88.
                                Sigma_N = 10 + 1 / (0.07 + 50 / WNFL)  '11.3.3
                                ' Time-weighted mix of 40 and 50, equal to 40 + 10 * Sigma_N / 24.
                                ' Sigma_N 15.88 gives about 46.62.
                                Tw_N = 40 * (24 - Sigma_N) / 24 + 50 * Sigma_N / 24  '11.3.3
                                ' Blends GT and Tw_N by Fw. For station type 0 with Tw_N 46.62
                                ' this is 0.6 * 105 + 0.4 * 46.62 ≈ 81.65.
                                Tw_WE1 = Fw * GT + (1 - Fw) * Tw_N
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        ' Each month takes Nki times the gap between Tw_WE1 and
                                        ' that month's generator-side temperature, times the
                                        ' month's day count over 365, times the balance share.
                                        ' With Nki 35, Tw_WE1 81.65, a January temperature of 20,
                                        ' 31 days and share 1, this gives 35 * 61.65 * 31/365 ≈
                                        ' 183.3.
                                        .Q_w_g_Normal.Januar = Nki * (Tw_WE1 - v_i_Erzeuger.Januar) * (Konstante.Anzahl_Tage.Januar / 365 * Anteil_v_FW)
                                        .Q_w_g_Normal.Februar = Nki * (Tw_WE1 - v_i_Erzeuger.Februar) * (Konstante.Anzahl_Tage.Februar / 365 * Anteil_v_FW)
                                        .Q_w_g_Normal.Maerz = Nki * (Tw_WE1 - v_i_Erzeuger.Maerz) * (Konstante.Anzahl_Tage.Maerz / 365 * Anteil_v_FW)
                                        .Q_w_g_Normal.April = Nki * (Tw_WE1 - v_i_Erzeuger.April) * (Konstante.Anzahl_Tage.April / 365 * Anteil_v_FW)
                                        .Q_w_g_Normal.Mai = Nki * (Tw_WE1 - v_i_Erzeuger.Mai) * (Konstante.Anzahl_Tage.Mai / 365 * Anteil_v_FW)
                                        .Q_w_g_Normal.Juni = Nki * (Tw_WE1 - v_i_Erzeuger.Juni) * (Konstante.Anzahl_Tage.Juni / 365 * Anteil_v_FW)
                                        .Q_w_g_Normal.Juli = Nki * (Tw_WE1 - v_i_Erzeuger.Juli) * (Konstante.Anzahl_Tage.Juli / 365 * Anteil_v_FW)
                                        .Q_w_g_Normal.August = Nki * (Tw_WE1 - v_i_Erzeuger.August) * (Konstante.Anzahl_Tage.August / 365 * Anteil_v_FW)
                                        .Q_w_g_Normal.September = Nki * (Tw_WE1 - v_i_Erzeuger.September) * (Konstante.Anzahl_Tage.September / 365 * Anteil_v_FW)
                                        .Q_w_g_Normal.Oktober = Nki * (Tw_WE1 - v_i_Erzeuger.Oktober) * (Konstante.Anzahl_Tage.Oktober / 365 * Anteil_v_FW)
                                        .Q_w_g_Normal.November = Nki * (Tw_WE1 - v_i_Erzeuger.November) * (Konstante.Anzahl_Tage.November / 365 * Anteil_v_FW)
                                        .Q_w_g_Normal.Dezember = Nki * (Tw_WE1 - v_i_Erzeuger.Dezember) * (Konstante.Anzahl_Tage.Dezember / 365 * Anteil_v_FW)
                                        ' Aufstellung 0 assigns the generator values as loss, and
                                        ' 1 sets the loss to Nullnummer(0). Any other code keeps
                                        ' the previous loss result.
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Hausstation_Aufstellung
                                            Case 0
                                                .Q_w_g_l_Normal = .Q_w_g_Normal
                                            Case 1
                                                .Q_w_g_l_Normal = Nullnummer(0)
                                        End Select
                                    Case VarNutzung.WE
                                        ' Same monthly formula as the Normal branch, written into
                                        ' the WE result set.
                                        .Q_w_g_WE.Januar = Nki * (Tw_WE1 - v_i_Erzeuger.Januar) * (Konstante.Anzahl_Tage.Januar / 365 * Anteil_v_FW)
                                        .Q_w_g_WE.Februar = Nki * (Tw_WE1 - v_i_Erzeuger.Februar) * (Konstante.Anzahl_Tage.Februar / 365 * Anteil_v_FW)
                                        .Q_w_g_WE.Maerz = Nki * (Tw_WE1 - v_i_Erzeuger.Maerz) * (Konstante.Anzahl_Tage.Maerz / 365 * Anteil_v_FW)
                                        .Q_w_g_WE.April = Nki * (Tw_WE1 - v_i_Erzeuger.April) * (Konstante.Anzahl_Tage.April / 365 * Anteil_v_FW)
                                        .Q_w_g_WE.Mai = Nki * (Tw_WE1 - v_i_Erzeuger.Mai) * (Konstante.Anzahl_Tage.Mai / 365 * Anteil_v_FW)
                                        .Q_w_g_WE.Juni = Nki * (Tw_WE1 - v_i_Erzeuger.Juni) * (Konstante.Anzahl_Tage.Juni / 365 * Anteil_v_FW)
                                        .Q_w_g_WE.Juli = Nki * (Tw_WE1 - v_i_Erzeuger.Juli) * (Konstante.Anzahl_Tage.Juli / 365 * Anteil_v_FW)
                                        .Q_w_g_WE.August = Nki * (Tw_WE1 - v_i_Erzeuger.August) * (Konstante.Anzahl_Tage.August / 365 * Anteil_v_FW)
                                        .Q_w_g_WE.September = Nki * (Tw_WE1 - v_i_Erzeuger.September) * (Konstante.Anzahl_Tage.September / 365 * Anteil_v_FW)
                                        .Q_w_g_WE.Oktober = Nki * (Tw_WE1 - v_i_Erzeuger.Oktober) * (Konstante.Anzahl_Tage.Oktober / 365 * Anteil_v_FW)
                                        .Q_w_g_WE.November = Nki * (Tw_WE1 - v_i_Erzeuger.November) * (Konstante.Anzahl_Tage.November / 365 * Anteil_v_FW)
                                        .Q_w_g_WE.Dezember = Nki * (Tw_WE1 - v_i_Erzeuger.Dezember) * (Konstante.Anzahl_Tage.Dezember / 365 * Anteil_v_FW)
                                        ' Same loss rule as for Normal, applied to the WE results.
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Hausstation_Aufstellung
                                            Case 0
                                                .Q_w_g_l_WE = .Q_w_g_WE
                                            Case 1
                                                .Q_w_g_l_WE = Nullnummer(0)
                                        End Select
                                End Select
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        ' The auxiliary result depends only on the
                                        ' flow-temperature control code: Nullnummer(0) for 0 and
                                        ' Nullnummer(10) for 1. Other codes leave the stored
                                        ' value.
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Vorlauftemperaturregelung
                                            Case 0 'keine
                                                .Q_w_g_aux_Normal = Nullnummer(0)
                                            Case 1 '8K
                                                .Q_w_g_aux_Normal = Nullnummer(10)
                                        End Select
                                    Case VarNutzung.WE
                                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Fernwaerme_Vorlauftemperaturregelung
                                            Case 0 'keine
                                                .Q_w_g_aux_WE = Nullnummer(0)
                                            Case 1 '8K
                                                .Q_w_g_aux_WE = Nullnummer(10)
                                        End Select
                                End Select
                            ' Code 1 clears every generator result of this usage instead of
                            ' calculating station values.
                            Case 1
                                Select Case Nutzung
                                    Case VarNutzung.Nutz
                                        .Q_w_g_Normal = Nullnummer(0)
                                        .Q_w_g_aux_Normal = Nullnummer(0)
                                        .Q_w_g_l_Normal = Nullnummer(0)
                                    Case VarNutzung.WE
                                        .Q_w_g_WE = Nullnummer(0)
                                        .Q_w_g_aux_WE = Nullnummer(0)
                                        .Q_w_g_l_WE = Nullnummer(0)
                                End Select
                        End Select
                End Select

            End With
        Catch ex As Exception
            ' As in the Elektro sub, the error is displayed and swallowed, so the monthly results
            ' may be only partly written.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
End Class
