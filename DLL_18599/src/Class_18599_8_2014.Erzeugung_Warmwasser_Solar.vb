' Computes the monthly and annual heat the hot-water generator must deliver, and the solar yield
' that covers part of it, for one usage profile (Nutz or WE) of the current zone and system
' DLL_Anlagennummer. Berechnung_Erzeugernutzwaerme must run first, because it fills the Q_w_outg
' series that the solar step reads. Berechnung_Erzeugung then checks that the profile has a
' positive share, runs the solar step and picks a generator routine by type code. Otherwise it
' clears the generator and solar results. All inputs are read from DLL_Zone, and all results are
' written into the shared DLL_Zone_Ergebnisse record.
Imports System.Math
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_8_2014
    ''' <summary>
    ''' Builds the generator output series for the chosen profile from the four existing series with
    ''' suffixes b, ce, d and s. It must run before Berechnung_Warmwasser_Solar, which reads the
    ''' annual value and the monthly values written here.
    ''' </summary>
    Public Sub Berechnung_Erzeugernutzwaerme(ByVal Nutzung As VarNutzung)
        With DLL_Zone_Ergebnisse
            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' Each month adds the four components for that same month only. For example,
                    ' b=100, ce=5, d=20 and s=15 give an output of 140 for January.
                    .Q_w_outg_Normal.Januar = .Q_w_b_Normal.Januar + .Q_w_ce_Normal.Januar + .Q_w_d_Normal.Januar + .Q_w_s_Normal.Januar
                    .Q_w_outg_Normal.Februar = .Q_w_b_Normal.Februar + .Q_w_ce_Normal.Februar + .Q_w_d_Normal.Februar + .Q_w_s_Normal.Februar
                    .Q_w_outg_Normal.Maerz = .Q_w_b_Normal.Maerz + .Q_w_ce_Normal.Maerz + .Q_w_d_Normal.Maerz + .Q_w_s_Normal.Maerz
                    .Q_w_outg_Normal.April = .Q_w_b_Normal.April + .Q_w_ce_Normal.April + .Q_w_d_Normal.April + .Q_w_s_Normal.April
                    .Q_w_outg_Normal.Mai = .Q_w_b_Normal.Mai + .Q_w_ce_Normal.Mai + .Q_w_d_Normal.Mai + .Q_w_s_Normal.Mai
                    .Q_w_outg_Normal.Juni = .Q_w_b_Normal.Juni + .Q_w_ce_Normal.Juni + .Q_w_d_Normal.Juni + .Q_w_s_Normal.Juni
                    .Q_w_outg_Normal.Juli = .Q_w_b_Normal.Juli + .Q_w_ce_Normal.Juli + .Q_w_d_Normal.Juli + .Q_w_s_Normal.Juli
                    .Q_w_outg_Normal.August = .Q_w_b_Normal.August + .Q_w_ce_Normal.August + .Q_w_d_Normal.August + .Q_w_s_Normal.August
                    .Q_w_outg_Normal.September = .Q_w_b_Normal.September + .Q_w_ce_Normal.September + .Q_w_d_Normal.September + .Q_w_s_Normal.September
                    .Q_w_outg_Normal.Oktober = .Q_w_b_Normal.Oktober + .Q_w_ce_Normal.Oktober + .Q_w_d_Normal.Oktober + .Q_w_s_Normal.Oktober
                    .Q_w_outg_Normal.November = .Q_w_b_Normal.November + .Q_w_ce_Normal.November + .Q_w_d_Normal.November + .Q_w_s_Normal.November
                    .Q_w_outg_Normal.Dezember = .Q_w_b_Normal.Dezember + .Q_w_ce_Normal.Dezember + .Q_w_d_Normal.Dezember + .Q_w_s_Normal.Dezember
                    ' Jahressumme is called only after all twelve months are set, so the annual
                    ' entry is taken from the finished monthly values.
                    .Q_w_outg_Normal.Jahr = Jahressumme(.Q_w_outg_Normal)

                ' Same sum for the WE profile, using only the _WE series, so the Normal results
                ' are left untouched.
                Case VarNutzung.WE
                    .Q_w_outg_WE.Januar = .Q_w_b_WE.Januar + .Q_w_ce_WE.Januar + .Q_w_d_WE.Januar + .Q_w_s_WE.Januar
                    .Q_w_outg_WE.Februar = .Q_w_b_WE.Februar + .Q_w_ce_WE.Februar + .Q_w_d_WE.Februar + .Q_w_s_WE.Februar
                    .Q_w_outg_WE.Maerz = .Q_w_b_WE.Maerz + .Q_w_ce_WE.Maerz + .Q_w_d_WE.Maerz + .Q_w_s_WE.Maerz
                    .Q_w_outg_WE.April = .Q_w_b_WE.April + .Q_w_ce_WE.April + .Q_w_d_WE.April + .Q_w_s_WE.April
                    .Q_w_outg_WE.Mai = .Q_w_b_WE.Mai + .Q_w_ce_WE.Mai + .Q_w_d_WE.Mai + .Q_w_s_WE.Mai
                    .Q_w_outg_WE.Juni = .Q_w_b_WE.Juni + .Q_w_ce_WE.Juni + .Q_w_d_WE.Juni + .Q_w_s_WE.Juni
                    .Q_w_outg_WE.Juli = .Q_w_b_WE.Juli + .Q_w_ce_WE.Juli + .Q_w_d_WE.Juli + .Q_w_s_WE.Juli
                    .Q_w_outg_WE.August = .Q_w_b_WE.August + .Q_w_ce_WE.August + .Q_w_d_WE.August + .Q_w_s_WE.August
                    .Q_w_outg_WE.September = .Q_w_b_WE.September + .Q_w_ce_WE.September + .Q_w_d_WE.September + .Q_w_s_WE.September
                    .Q_w_outg_WE.Oktober = .Q_w_b_WE.Oktober + .Q_w_ce_WE.Oktober + .Q_w_d_WE.Oktober + .Q_w_s_WE.Oktober
                    .Q_w_outg_WE.November = .Q_w_b_WE.November + .Q_w_ce_WE.November + .Q_w_d_WE.November + .Q_w_s_WE.November
                    .Q_w_outg_WE.Dezember = .Q_w_b_WE.Dezember + .Q_w_ce_WE.Dezember + .Q_w_d_WE.Dezember + .Q_w_s_WE.Dezember
                    ' An unmatched Nutzung value writes nothing, and both output series keep their
                    ' earlier contents.
                    .Q_w_outg_WE.Jahr = Jahressumme(.Q_w_outg_WE)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Entry point for the generation step of one profile. Errors are caught and shown in a message
    ''' box. Whatever was written to DLL_Zone_Ergebnisse before the error stays in place.
    ''' </summary>
    Public Sub Berechnung_Erzeugung(ByVal Nutzung As VarNutzung)
        Try
            Dim Anteil_Anlage As Single
            Dim Anteil_Zeit As Single
            With DLL_Zone_Ergebnisse
                Select Case Nutzung
                    Case VarNutzung.Nutz

                        ' Bilanzanteil scaled to days per year. A share of 0 gives 0, which sends
                        ' the method into the reset branch below.
                        Anteil_Anlage = 365 * DLL_Zone.Bilanzanteil_Normal
                        ' Berechnung_Nutzungsdauer turns the daily start and end times into a
                        ' value that is tested below only for being positive.
                        Anteil_Zeit = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                    Case VarNutzung.WE

                        Anteil_Anlage = 365 * DLL_Zone.Bilanzanteil_WE
                        Anteil_Zeit = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)

                End Select

                ' Both the day share and the usage time must be strictly positive. If either is
                ' zero or negative, the profile counts as not in use, and its results are cleared
                ' instead of calculated.
                If Anteil_Anlage > 0 And Anteil_Zeit > 0 Then
                    ' The solar step runs before any generator routine and is not conditional on
                    ' the type code. It decides by itself, through Solaranlage_vorhanden, whether
                    ' there is any solar yield.
                    Berechnung_Warmwasser_Solar(Nutzung)
                    ' Dispatch by generator type code: 1 to 49, 60 and 61, 100 to 124, and 125 to
                    ' 149 each go to their own routine. Any other code, such as 0, 55 or 150,
                    ' matches no case, so only the solar results are produced.
                    Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Erzeuger_Typ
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
                    ' Only the series of the requested profile are reset, and the other profile's
                    ' results stay as they are. Each series receives the value returned by
                    ' Nullnummer(0).
                    Select Case Nutzung
                        Case VarNutzung.Nutz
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
            ' Message and stack trace are shown, and the method returns normally, so callers
            ' cannot tell that the step failed.
            MsgBox(ex.Message & "/" & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Estimates the annual solar yield for hot water, spreads it over the months under a cap equal
    ''' to each month's generator output, and derives auxiliary energy. Collector area comes from a
    ''' sizing formula chosen by collector type, build-year class, system kind and whether the
    ''' building is residential. The area is then scaled by DLL_Anteil and fed into a chain of
    ''' empirical factors.
    ''' </summary>
    Public Sub Berechnung_Warmwasser_Solar(ByVal Nutzung As VarNutzung)
        Try
            Dim q_w_b As Single
            Dim Wohnflaeche As Single
            Dim Anteil_Gebaeude As Single
            Dim Anteil_Anlage As Single
            Dim Anteil_Zeit As Single

            Dim q_B_S_own As Single
            Dim Q_w_outg As Single
            Dim Tempfaktor_Kollektor As Single
            Dim R_Kollektor As Single
            Dim A_witterungsbh_Sommer As Single
            Dim a_1_Sommer As Single
            Dim Eta_0_Kollektor As Single
            Dim k_1_Kollektor As Single
            Dim theta_m_sol_Sum As Single
            Dim Phi_sol_a_K_rel_Sum As Single
            Dim Verteilfaktor_f_sol As Single
            Dim Flaechenbedarf As Single
            Dim Korrekturfakt_Ausr_Neig_f_a_n As Single
            Dim q_s_a As Single
            Dim f_sol As Single
            With DLL_Zone_Ergebnisse
                ' Reference area for residential sizing: the zone's net area, unless a reference
                ' area is switched on and replaces it.
                Wohnflaeche = DLL_Zone.Nettoflaeche
                If DLL_Zone.RichtwerteWW_Bezugsflaeche_Aktiv Then Wohnflaeche = DLL_Zone.RichtwerteWW_Bezugsflaeche


                Select Case Nutzung
                    Case VarNutzung.Nutz

                        Anteil_Anlage = 365 * DLL_Zone.Bilanzanteil_Normal
                        Anteil_Zeit = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Nutzungszeit_bis)
                        ' Only Anteil_Gebaeude goes into the result. It scales the annual demand
                        ' in the non-residential sizing formulas.
                        Anteil_Gebaeude = DLL_Zone.Bilanzanteil_Normal
                    Case VarNutzung.WE
                        Anteil_Anlage = 365 * DLL_Zone.Bilanzanteil_WE
                        Anteil_Zeit = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Nutzungszeit_bis)
                        Anteil_Gebaeude = DLL_Zone.Bilanzanteil_WE

                End Select
                ' The q_w_b taken from the result record is used only in the non-residential
                ' sizing formulas below.
                q_w_b = .q_w_b

                ' Without a solar system, the solar and solar auxiliary series of both profiles
                ' are cleared, whichever profile was requested.
                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solaranlage_vorhanden
                    Case False
                        .Q_w_sol_Normal = Nullnummer(0)
                        .Q_w_sol_aux_Normal = Nullnummer(0)
                        .Q_w_sol_WE = Nullnummer(0)
                        .Q_w_sol_aux_WE = Nullnummer(0)
                    Case True
                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                ' The twelve monthly values of the profile's Q_w_s series are
                                ' summed into one annual total. This total is added directly to
                                ' the yield in f_sol further down.
                                q_B_S_own = .Q_w_s_Normal.Januar + .Q_w_s_Normal.Februar + .Q_w_s_Normal.Maerz + .Q_w_s_Normal.April + .Q_w_s_Normal.Mai + .Q_w_s_Normal.Juni + .Q_w_s_Normal.Juli + .Q_w_s_Normal.August + .Q_w_s_Normal.September + .Q_w_s_Normal.Oktober + .Q_w_s_Normal.November + .Q_w_s_Normal.Dezember
                                ' Annual generator output from Berechnung_Erzeugernutzwaerme. It
                                ' is a divisor in two factors below, so a value of zero yields
                                ' infinity or NaN in Single arithmetic rather than an exception.
                                Q_w_outg = .Q_w_outg_Normal.Jahr
                            Case VarNutzung.WE
                                q_B_S_own = .Q_w_s_WE.Januar + .Q_w_s_WE.Februar + .Q_w_s_WE.Maerz + .Q_w_s_WE.April + .Q_w_s_WE.Mai + .Q_w_s_WE.Juni + .Q_w_s_WE.Juli + .Q_w_s_WE.August + .Q_w_s_WE.September + .Q_w_s_WE.Oktober + .Q_w_s_WE.November + .Q_w_s_WE.Dezember
                                Q_w_outg = .Q_w_outg_WE.Jahr
                        End Select
                        ' Parameter set chosen by Solar_Kollektortyp, then by Solar_Baujahr. A
                        ' code outside these cases leaves every parameter and the area at the zero
                        ' that each Single local starts with.
                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Kollektortyp
                            Case 0
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Baujahr
                                    Case 0
                                        ' With these values, the bracket of the q_s_a formula is
                                        ' 271*0.72 - 18.8*4.5 - 653*0.02 + 172*0.9 - 0.792*6.4 -
                                        ' 20.7, which is about 226.49 per unit of area.
                                        R_Kollektor = 0.72
                                        A_witterungsbh_Sommer = 4.5
                                        a_1_Sommer = 0.02
                                        Eta_0_Kollektor = 0.9
                                        k_1_Kollektor = 6.4
                                        If DLL_Wohnbau Then
                                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart
                                                Case 0
                                                    ' Residential sizing grows sublinearly with area.
                                                    ' For a reference area of 150, 150^0.8 is about
                                                    ' 55.07, giving about 5.23 here and twice that
                                                    ' (about 10.46) for Anlagenart 1.
                                                    Flaechenbedarf = 0.095 * Wohnflaeche ^ 0.8
                                                Case 1
                                                    Flaechenbedarf = 0.19 * Wohnflaeche ^ 0.8
                                            End Select
                                        Else
                                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart
                                                Case 0
                                                    ' Non-residential sizing uses annual demand divided
                                                    ' by 15 instead of area. For example, q_w_b=0.5 and
                                                    ' a share of 1 give 0.5*365/15, about 12.17, then
                                                    ' 12.17^0.8, about 7.38, and an area of about 0.70.
                                                    Flaechenbedarf = 0.095 * (q_w_b * 365 * Anteil_Gebaeude / 15) ^ 0.8
                                                Case 1
                                                    Flaechenbedarf = 0.19 * (q_w_b * 365 * Anteil_Gebaeude / 15) ^ 0.8
                                            End Select
                                        End If
                                    Case 1
                                        R_Kollektor = 0.75
                                        A_witterungsbh_Sommer = 4
                                        a_1_Sommer = 0.02
                                        Eta_0_Kollektor = 0.9
                                        k_1_Kollektor = 6.4
                                        If DLL_Wohnbau Then
                                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart
                                                Case 0
                                                    Flaechenbedarf = 0.095 * Wohnflaeche ^ 0.8
                                                Case 1
                                                    Flaechenbedarf = 0.19 * Wohnflaeche ^ 0.8
                                            End Select
                                        Else
                                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart
                                                Case 0
                                                    Flaechenbedarf = 0.095 * (q_w_b * 365 * Anteil_Gebaeude / 15) ^ 0.8
                                                Case 1
                                                    Flaechenbedarf = 0.19 * (q_w_b * 365 * Anteil_Gebaeude / 15) ^ 0.8
                                            End Select
                                        End If
                                    Case 2
                                        R_Kollektor = 0.77
                                        A_witterungsbh_Sommer = 3.5
                                        a_1_Sommer = 0.02
                                        Eta_0_Kollektor = 0.9
                                        k_1_Kollektor = 6.4
                                        If DLL_Wohnbau Then
                                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart
                                                Case 0
                                                    Flaechenbedarf = 0.095 * Wohnflaeche ^ 0.8
                                                Case 1
                                                    Flaechenbedarf = 0.19 * Wohnflaeche ^ 0.8
                                            End Select
                                        Else
                                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart
                                                Case 0
                                                    Flaechenbedarf = 0.095 * (q_w_b * 365 * Anteil_Gebaeude / 15) ^ 0.8
                                                Case 1
                                                    Flaechenbedarf = 0.19 * (q_w_b * 365 * Anteil_Gebaeude / 15) ^ 0.8
                                            End Select
                                        End If

                                End Select
                            ' Collector type 1 uses smaller area coefficients (0.07 and 0.14) and
                            ' different performance values. For build-year class 0 the yield
                            ' bracket comes to about 282.29 per unit of area.
                            Case 1
                                Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Baujahr
                                    Case 0
                                        R_Kollektor = 0.65
                                        A_witterungsbh_Sommer = 1.5
                                        a_1_Sommer = 0.01
                                        Eta_0_Kollektor = 0.99
                                        k_1_Kollektor = 11
                                        If DLL_Wohnbau Then
                                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart
                                                Case 0
                                                    Flaechenbedarf = 0.07 * Wohnflaeche ^ 0.8
                                                Case 1
                                                    Flaechenbedarf = 0.14 * Wohnflaeche ^ 0.8
                                            End Select
                                        Else
                                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart
                                                Case 0
                                                    Flaechenbedarf = 0.07 * (q_w_b * 365 * Anteil_Gebaeude / 15) ^ 0.8
                                                Case 1
                                                    Flaechenbedarf = 0.14 * (q_w_b * 365 * Anteil_Gebaeude / 15) ^ 0.8
                                            End Select
                                        End If
                                    Case 1
                                        R_Kollektor = 0.7
                                        A_witterungsbh_Sommer = 1.2
                                        a_1_Sommer = 0.01
                                        Eta_0_Kollektor = 0.99
                                        k_1_Kollektor = 11
                                        If DLL_Wohnbau Then
                                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart
                                                Case 0
                                                    Flaechenbedarf = 0.07 * Wohnflaeche ^ 0.8
                                                Case 1
                                                    Flaechenbedarf = 0.14 * Wohnflaeche ^ 0.8
                                            End Select
                                        Else
                                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart
                                                Case 0
                                                    Flaechenbedarf = 0.07 * (q_w_b * 365 * Anteil_Gebaeude / 15) ^ 0.8
                                                Case 1
                                                    Flaechenbedarf = 0.14 * (q_w_b * 365 * Anteil_Gebaeude / 15) ^ 0.8
                                            End Select
                                        End If
                                    Case 2
                                        R_Kollektor = 0.71
                                        A_witterungsbh_Sommer = 1
                                        a_1_Sommer = 0.009
                                        Eta_0_Kollektor = 0.99
                                        k_1_Kollektor = 11
                                        If DLL_Wohnbau Then
                                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart
                                                Case 0
                                                    Flaechenbedarf = 0.07 * Wohnflaeche ^ 0.8
                                                Case 1
                                                    Flaechenbedarf = 0.14 * Wohnflaeche ^ 0.8
                                            End Select
                                        Else
                                            Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart
                                                Case 0
                                                    Flaechenbedarf = 0.07 * (q_w_b * 365 * Anteil_Gebaeude / 15) ^ 0.8
                                                Case 1
                                                    Flaechenbedarf = 0.14 * (q_w_b * 365 * Anteil_Gebaeude / 15) ^ 0.8
                                            End Select
                                        End If
                                End Select
                        End Select
                        ' Anlagenart 1 adds a heating store volume of 70 per unit of the unscaled
                        ' area. For example, an area of 10.46 gives about 732. Anlagenart 0 sets
                        ' no heating store volume, and any other code leaves the previous value in
                        ' place.
                        Select Case DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Anlagenart
                            Case 0
                                .V_s_sol_HZ = 0
                            Case 1
                                .V_s_sol_HZ = Flaechenbedarf * 70
                        End Select
                        ' Total solar store volume adds V_s_sol_TWW to the heating store volume.
                        ' V_s_sol_TWW is not computed in this method.
                        .V_s_sol = .V_s_sol_TWW + .V_s_sol_HZ
                        ' The area is scaled by the DLL_Anteil percentage only after V_s_sol_HZ
                        ' has been set, so the store volume still uses the full area. For example,
                        ' 5.23 at 50 gives 2.62.
                        Flaechenbedarf = Flaechenbedarf * DLL_Anteil / 100
                        ' Empirical factor that falls with the square root of the annual output
                        ' and with the ratio of q_B_S to V_s_aux, both taken from the result
                        ' record. V_s_aux of zero gives infinity in Single arithmetic.
                        theta_m_sol_Sum = 1.22 - 0.464 * Sqrt(Q_w_outg) * (.q_B_S / .V_s_aux)
                        ' Factor that decreases as V_s_aux grows relative to the annual output.
                        Verteilfaktor_f_sol = 1.12 - 2.36 * (.V_s_aux / Q_w_outg)
                        ' Ratio of scaled area to annual output. Everything in the temperature
                        ' factor depends on it, and zero area gives a ratio of zero.
                        Phi_sol_a_K_rel_Sum = Flaechenbedarf / Q_w_outg
                        ' Computed as 0.000697*ln(Phi)/Phi + 0.00629/Phi. Phi=0.00131 gives about
                        ' -3.53 + 4.80 = 1.27. A ratio of zero or below makes Log return -infinity
                        ' or NaN, so f_sol becomes NaN without an exception.
                        Tempfaktor_Kollektor = 0.000697 * (Log(Phi_sol_a_K_rel_Sum) / Phi_sol_a_K_rel_Sum) + 0.00629 / Phi_sol_a_K_rel_Sum
                        ' Correction factor returned by Tabelle_11 for the system's
                        ' Solar_Ausrichtung and Solar_Neigung inputs.
                        Korrekturfakt_Ausr_Neig_f_a_n = Tabelle_11(DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Ausrichtung, DLL_Zone.Warmwasser(DLL_Anlagennummer).Solar_Neigung)

                        ' Yield before correction: a linear combination of the six collector
                        ' parameters, multiplied by the scaled area.
                        q_s_a = (271 * R_Kollektor - 18.8 * A_witterungsbh_Sommer - 653 * a_1_Sommer + 172 * Eta_0_Kollektor - 0.792 * k_1_Kollektor - 20.7) * Flaechenbedarf

                        ' The yield is multiplied by all four factors, and then the annual Q_w_s
                        ' total from above is added on top.
                        f_sol = q_s_a * Korrekturfakt_Ausr_Neig_f_a_n * Tempfaktor_Kollektor * Verteilfaktor_f_sol * theta_m_sol_Sum + q_B_S_own


                        Select Case Nutzung
                            Case VarNutzung.Nutz
                                ' The uncapped annual value is stored as it is. The monthly values
                                ' below may add up to less because of the cap.
                                .Q_w_sol_a_Normal = f_sol
                                ' The twelve monthly shares add up to exactly 1.0, and each month
                                ' is capped at that month's generator output. For example,
                                ' f_sol=1000 gives a July share of 142, which falls to 120 if
                                ' July's output is 120.
                                .Q_w_sol_Normal.Januar = Min(.Q_w_outg_Normal.Januar, f_sol * 0.027)
                                .Q_w_sol_Normal.Februar = Min(.Q_w_outg_Normal.Februar, f_sol * 0.032)
                                .Q_w_sol_Normal.Maerz = Min(.Q_w_outg_Normal.Maerz, f_sol * 0.069)
                                .Q_w_sol_Normal.April = Min(.Q_w_outg_Normal.April, f_sol * 0.137)
                                .Q_w_sol_Normal.Mai = Min(.Q_w_outg_Normal.Mai, f_sol * 0.123)
                                .Q_w_sol_Normal.Juni = Min(.Q_w_outg_Normal.Juni, f_sol * 0.134)
                                .Q_w_sol_Normal.Juli = Min(.Q_w_outg_Normal.Juli, f_sol * 0.142)
                                .Q_w_sol_Normal.August = Min(.Q_w_outg_Normal.August, f_sol * 0.118)
                                .Q_w_sol_Normal.September = Min(.Q_w_outg_Normal.September, f_sol * 0.107)
                                .Q_w_sol_Normal.Oktober = Min(.Q_w_outg_Normal.Oktober, f_sol * 0.07)
                                .Q_w_sol_Normal.November = Min(.Q_w_outg_Normal.November, f_sol * 0.033)
                                .Q_w_sol_Normal.Dezember = Min(.Q_w_outg_Normal.Dezember, f_sol * 0.008)

                                ' Solar auxiliary energy is a flat 5 percent of the capped monthly
                                ' solar value. For example, 120 gives 6.
                                .Q_w_sol_aux_Normal.Januar = .Q_w_sol_Normal.Januar * 0.05
                                .Q_w_sol_aux_Normal.Februar = .Q_w_sol_Normal.Februar * 0.05
                                .Q_w_sol_aux_Normal.Maerz = .Q_w_sol_Normal.Maerz * 0.05
                                .Q_w_sol_aux_Normal.April = .Q_w_sol_Normal.April * 0.05
                                .Q_w_sol_aux_Normal.Mai = .Q_w_sol_Normal.Mai * 0.05
                                .Q_w_sol_aux_Normal.Juni = .Q_w_sol_Normal.Juni * 0.05
                                .Q_w_sol_aux_Normal.Juli = .Q_w_sol_Normal.Juli * 0.05
                                .Q_w_sol_aux_Normal.August = .Q_w_sol_Normal.August * 0.05
                                .Q_w_sol_aux_Normal.September = .Q_w_sol_Normal.September * 0.05
                                .Q_w_sol_aux_Normal.Oktober = .Q_w_sol_Normal.Oktober * 0.05
                                .Q_w_sol_aux_Normal.November = .Q_w_sol_Normal.November * 0.05
                                .Q_w_sol_aux_Normal.Dezember = .Q_w_sol_Normal.Dezember * 0.05
                            Case VarNutzung.WE
                                ' WE profile uses the same shares, cap and 5 percent auxiliary
                                ' rule, applied only to the _WE series.
                                .Q_w_sol_a_WE = f_sol
                                .Q_w_sol_WE.Januar = Min(.Q_w_outg_WE.Januar, f_sol * 0.027)
                                .Q_w_sol_WE.Februar = Min(.Q_w_outg_WE.Februar, f_sol * 0.032)
                                .Q_w_sol_WE.Maerz = Min(.Q_w_outg_WE.Maerz, f_sol * 0.069)
                                .Q_w_sol_WE.April = Min(.Q_w_outg_WE.April, f_sol * 0.137)
                                .Q_w_sol_WE.Mai = Min(.Q_w_outg_WE.Mai, f_sol * 0.123)
                                .Q_w_sol_WE.Juni = Min(.Q_w_outg_WE.Juni, f_sol * 0.134)
                                .Q_w_sol_WE.Juli = Min(.Q_w_outg_WE.Juli, f_sol * 0.142)
                                .Q_w_sol_WE.August = Min(.Q_w_outg_WE.August, f_sol * 0.118)
                                .Q_w_sol_WE.September = Min(.Q_w_outg_WE.September, f_sol * 0.107)
                                .Q_w_sol_WE.Oktober = Min(.Q_w_outg_WE.Oktober, f_sol * 0.07)
                                .Q_w_sol_WE.November = Min(.Q_w_outg_WE.November, f_sol * 0.033)
                                .Q_w_sol_WE.Dezember = Min(.Q_w_outg_WE.Dezember, f_sol * 0.008)

                                .Q_w_sol_aux_WE.Januar = .Q_w_sol_WE.Januar * 0.05
                                .Q_w_sol_aux_WE.Februar = .Q_w_sol_WE.Februar * 0.05
                                .Q_w_sol_aux_WE.Maerz = .Q_w_sol_WE.Maerz * 0.05
                                .Q_w_sol_aux_WE.April = .Q_w_sol_WE.April * 0.05
                                .Q_w_sol_aux_WE.Mai = .Q_w_sol_WE.Mai * 0.05
                                .Q_w_sol_aux_WE.Juni = .Q_w_sol_WE.Juni * 0.05
                                .Q_w_sol_aux_WE.Juli = .Q_w_sol_WE.Juli * 0.05
                                .Q_w_sol_aux_WE.August = .Q_w_sol_WE.August * 0.05
                                .Q_w_sol_aux_WE.September = .Q_w_sol_WE.September * 0.05
                                .Q_w_sol_aux_WE.Oktober = .Q_w_sol_WE.Oktober * 0.05
                                .Q_w_sol_aux_WE.November = .Q_w_sol_WE.November * 0.05
                                .Q_w_sol_aux_WE.Dezember = .Q_w_sol_WE.Dezember * 0.05

                        End Select
                End Select
            End With
        Catch ex As Exception
            ' Errors are only displayed. Series already written before the failure keep their new
            ' values, and the rest keep their old ones.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
End Class
