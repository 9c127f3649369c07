Imports System.Math
Imports DLL_Structure.Class_Structure
Imports System.Xml.Serialization

Partial Public Class Class_18599_5_2025
    
    ' ##############################################################################################################################################
    ' ##### Eingangsgrößen

    ' ##############################################################################################################################################
    ' ##### Durchgangsgrößen

    ' ##############################################################################################################################################
    ' ##### Zähler DLL

#Region "Berechnungen Systemtemperaturen"
    ' Berechnung der Systemtemperaturen für die Verteilung
    Public Sub Berechnung_Temperaturen_Verteilung(Nutzung As VarNutzung)

        ' Fills the monthly distribution load factors and the flow, return and circuit
        ' temperatures for one usage case only. Call it once with Nutz and once with WE to fill
        ' both result sets. Any other VarNutzung value leaves the results untouched.
        Try
            With Me.DLL_Zone_Ergebnisse
                ' January's peak value is the reference load for all twelve months, scaled down by
                ' 1000. Example: Q_h_max.Januar = 20000 gives Leistung_h_max = 20.
                Dim Leistung_h_max As Single = Me.DLL_Zone.Q_h_max.Januar / 1000
                ' Leistung_h_max is computed before the Select, so it is evaluated even for a
                ' usage value that matches no case. Because it is a Single, every divisor below is
                ' floating point. With a zero January peak the heating-time guard does not prevent
                ' a zero divisor. With a positive f_hydr, a positive heat sum then gives positive
                ' infinity, which the cap turns into 1. A zero heat sum gives NaN, which the cap
                ' leaves in place.
                Select Case Nutzung
                    ' The Nutz case reads only Heizzeit_Normal, Q_h_b_Anteil_Normal and
                    ' Q_h_ce_Normal and writes only the _Normal results. Weekend results from an
                    ' earlier WE call therefore stay exactly as they were.
                    Case VarNutzung.Nutz

                        ' Months with zero or negative heating time get a factor of 0. This also
                        ' keeps a zero heating time out of the divisor.
                        If (Me.DLL_Zone.Heizzeit_Normal.Januar > 0) Then
                            ' The load factor is the heat to deliver divided by the deliverable
                            ' heat, then weighted by f_hydr. Example: (800 + 200) / (20 * 100) *
                            ' 1.0 = 0.5. With f_hydr = 1.02 it becomes 0.51.
                            .Beta_h_d_Normal.Januar = (.Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.Januar)  * .f_hydr
                        Else
                            ' Writing an explicit 0 matters on repeated calls. Every month is
                            ' written on every run, so a factor left over from an earlier
                            ' calculation cannot survive once that month's heating time drops to
                            ' 0.
                            .Beta_h_d_Normal.Januar = 0
                        End If
                        ' Each month repeats the January pattern with its own heating time and
                        ' heat amounts. Leistung_h_max and f_hydr are the same for all twelve
                        ' months.
                        If (Me.DLL_Zone.Heizzeit_Normal.Februar > 0) Then
                            ' Example: 600 + 150 over 20 * 50 gives 750 / 1000 = 0.75. With f_hydr
                            ' = 1.0 it stays 0.75, below the cap, and reaches the temperature
                            ' functions unchanged.
                            .Beta_h_d_Normal.Februar = (.Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.Februar) * .f_hydr
                        Else
                            ' Same reset as in January, so February cannot keep a value from an
                            ' earlier run.
                            .Beta_h_d_Normal.Februar = 0
                        End If
                        ' Example of a month the cap will cut: 1500 + 500 over 20 * 50 gives 2.0,
                        ' and the capping block below sets it to 1.
                        If (Me.DLL_Zone.Heizzeit_Normal.Maerz > 0) Then
                            .Beta_h_d_Normal.Maerz = (.Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.Maerz) * .f_hydr
                        Else
                            ' A reset to 0 here also means March contributes full part-load zero
                            ' to the temperature functions, not a missing value.
                            .Beta_h_d_Normal.Maerz = 0
                        End If
                        ' The guard only checks the heating time, not the sign of the heat
                        ' amounts.
                        If (Me.DLL_Zone.Heizzeit_Normal.April > 0) Then
                            ' Example with a negative heat amount: 100 + (-300) = -200, and -200 /
                            ' (20 * 40) = -0.25. This passes the cap and is handed to the
                            ' temperature functions as it is.
                            .Beta_h_d_Normal.April = (.Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.April) * .f_hydr
                        Else
                            .Beta_h_d_Normal.April = 0
                        End If

                        ' The test is strictly greater than 0, so a heating time of exactly 0 and
                        ' any negative heating time both take the Else branch.
                        If (Me.DLL_Zone.Heizzeit_Normal.Mai > 0) Then
                            ' Division and multiplication share precedence and are evaluated left
                            ' to right, so f_hydr multiplies the finished quotient. The
                            ' parentheses keep the heat sum and the divisor whole. Example: (300 +
                            ' 100) / (20 * 40) = 0.5, then * 1.1 = 0.55.
                            .Beta_h_d_Normal.Mai = (.Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.Mai) * .f_hydr
                        Else
                            .Beta_h_d_Normal.Mai = 0
                        End If

                        ' A positive heating time with both heat amounts at 0 gives 0 /
                        ' (Leistung_h_max * Heizzeit) = 0, the same result as the Else branch.
                        If (Me.DLL_Zone.Heizzeit_Normal.Juni > 0) Then
                            .Beta_h_d_Normal.Juni = (.Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.Juni) * .f_hydr
                        Else
                            .Beta_h_d_Normal.Juni = 0
                        End If

                        If (Me.DLL_Zone.Heizzeit_Normal.Juli > 0) Then
                            .Beta_h_d_Normal.Juli = (.Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.Juli) * .f_hydr
                        Else
                            .Beta_h_d_Normal.Juli = 0
                        End If

                        ' The August pattern matches every other month. A change to the formula
                        ' has to be made in all twelve months and again in the weekend case to
                        ' keep them consistent.
                        If (Me.DLL_Zone.Heizzeit_Normal.August > 0) Then
                            .Beta_h_d_Normal.August = (.Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.August) * .f_hydr
                        Else
                            .Beta_h_d_Normal.August = 0
                        End If

                        If (Me.DLL_Zone.Heizzeit_Normal.September > 0) Then
                            .Beta_h_d_Normal.September = (.Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.September) * .f_hydr
                        Else
                            .Beta_h_d_Normal.September = 0
                        End If

                        If (Me.DLL_Zone.Heizzeit_Normal.Oktober > 0) Then
                            .Beta_h_d_Normal.Oktober = (.Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.Oktober) * .f_hydr
                        Else
                            .Beta_h_d_Normal.Oktober = 0
                        End If

                        ' November uses its own heating time only. No month's result depends on a
                        ' neighbouring month.
                        If (Me.DLL_Zone.Heizzeit_Normal.November > 0) Then
                            .Beta_h_d_Normal.November = (.Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.November) * .f_hydr
                        Else
                            .Beta_h_d_Normal.November = 0
                        End If

                        ' December is the last month written. The caps run only after all twelve
                        ' are set, so they see every freshly computed value of this run.
                        If (Me.DLL_Zone.Heizzeit_Normal.Dezember > 0) Then
                            .Beta_h_d_Normal.Dezember = (.Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.Dezember) * .f_hydr
                        Else
                            .Beta_h_d_Normal.Dezember = 0
                        End If

                        ' Only the upper bound is enforced. Factors above 1 are clipped to full
                        ' load, and negative factors are kept as they are.
                        If (.Beta_h_d_Normal.Januar > 1) Then .Beta_h_d_Normal.Januar = 1
                        ' Each month is capped on its own, so clipping one month leaves every
                        ' other month's factor untouched. A value of exactly 1 fails the strict
                        ' test and is left as it is.
                        If (.Beta_h_d_Normal.Februar > 1) Then .Beta_h_d_Normal.Februar = 1
                        If (.Beta_h_d_Normal.Maerz > 1) Then .Beta_h_d_Normal.Maerz = 1
                        If (.Beta_h_d_Normal.April > 1) Then .Beta_h_d_Normal.April = 1
                        If (.Beta_h_d_Normal.Mai > 1) Then .Beta_h_d_Normal.Mai = 1
                        If (.Beta_h_d_Normal.Juni > 1) Then .Beta_h_d_Normal.Juni = 1
                        If (.Beta_h_d_Normal.Juli > 1) Then .Beta_h_d_Normal.Juli = 1
                        If (.Beta_h_d_Normal.August > 1) Then .Beta_h_d_Normal.August = 1
                        If (.Beta_h_d_Normal.September > 1) Then .Beta_h_d_Normal.September = 1
                        If (.Beta_h_d_Normal.Oktober > 1) Then .Beta_h_d_Normal.Oktober = 1
                        If (.Beta_h_d_Normal.November > 1) Then .Beta_h_d_Normal.November = 1
                        ' After this line every Beta_h_d_Normal month is at most 1, apart from a
                        ' NaN, which no comparison catches.
                        If (.Beta_h_d_Normal.Dezember > 1) Then .Beta_h_d_Normal.Dezember = 1

                        ' Takes the whole twelve-month Beta set, so every month must already be
                        ' computed and capped at this point. The room setpoint comes from the
                        ' normal-day usage profile.
                        .V_VL_m_d_Normal = Berechnung_V_VL_m(.Beta_h_d_Normal, Me.DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, Me.DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n)
                        ' The return temperature needs the flow result just computed, so this line
                        ' has to stay after the flow calculation.
                        .V_RL_m_d_Normal = Berechnung_V_RL_m(.Beta_h_d_Normal, Me.DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur, Me.DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n, Me.DLL_Zone.Heizung(DLL_Anlagennummer).Netzform, .V_VL_m_d_Normal)

                        ' Both circuit values are derived from the flow and return results, so
                        ' they must come after them.
                        .V_HK_d_Normal = Berechnung_V_HK(.V_RL_m_d_Normal, .V_VL_m_d_Normal)
                        ' V_HK_m takes the same two arguments as V_HK, return result first and
                        ' flow result second. Neither call takes the other's result, so these two
                        ' lines do not depend on each other.
                        .V_HK_m_d_Normal = Berechnung_V_HK_m(.V_RL_m_d_Normal, .V_VL_m_d_Normal)

                    ' Same steps as the normal-day case, but using the weekend heating times,
                    ' weekend heat amounts and the weekend usage profile setpoint. The results go
                    ' into the _WE fields.
                    Case VarNutzung.WE
                        ' Zero or negative weekend heating time gives a factor of 0 and keeps the
                        ' divisor nonzero.
                        If (Me.DLL_Zone.Heizzeit_WE.Januar > 0) Then
                            ' Weekend example: 400 + 100 over 20 * 25 gives exactly 1.0. This is
                            ' not changed by the cap, because only values strictly above 1 are
                            ' clipped.
                            .Beta_h_d_WE.Januar = (.Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.Januar) * .f_hydr
                        Else
                            ' The zero also resets a weekend month left over from a previous WE
                            ' run.
                            .Beta_h_d_WE.Januar = 0
                        End If
                        ' Weekend months are measured against the same January peak as the
                        ' normal-day case. A shorter weekend heating time therefore raises the
                        ' factor for the same heat.
                        If (Me.DLL_Zone.Heizzeit_WE.Februar > 0) Then
                            .Beta_h_d_WE.Februar = (.Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.Februar) * .f_hydr
                        Else
                            .Beta_h_d_WE.Februar = 0
                        End If

                        If (Me.DLL_Zone.Heizzeit_WE.Maerz > 0) Then
                            ' Example: the same 750 of heat over 20 * 30 gives 1.25 at f_hydr =
                            ' 1.0. This is clipped to 1 further down, while a normal-day time of
                            ' 50 would give 0.75.
                            .Beta_h_d_WE.Maerz = (.Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.Maerz) * .f_hydr
                        Else
                            .Beta_h_d_WE.Maerz = 0
                        End If

                        If (Me.DLL_Zone.Heizzeit_WE.April > 0) Then
                            .Beta_h_d_WE.April = (.Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.April) * .f_hydr
                        Else
                            .Beta_h_d_WE.April = 0
                        End If

                        If (Me.DLL_Zone.Heizzeit_WE.Mai > 0) Then
                            ' May follows the same weekend pattern. Only Heizzeit_WE decides
                            ' whether the month is calculated or reset.
                            .Beta_h_d_WE.Mai = (.Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.Mai) * .f_hydr
                        Else
                            .Beta_h_d_WE.Mai = 0
                        End If

                        If (Me.DLL_Zone.Heizzeit_WE.Juni > 0) Then
                            .Beta_h_d_WE.Juni = (.Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.Juni) * .f_hydr
                        Else
                            .Beta_h_d_WE.Juni = 0
                        End If

                        If (Me.DLL_Zone.Heizzeit_WE.Juli > 0) Then
                            ' A positive weekend heating time with zero heat gives 0, matching the
                            ' Else result.
                            .Beta_h_d_WE.Juli = (.Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.Juli) * .f_hydr
                        Else
                            .Beta_h_d_WE.Juli = 0
                        End If

                        If (Me.DLL_Zone.Heizzeit_WE.August > 0) Then
                            .Beta_h_d_WE.August = (.Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.August) * .f_hydr
                        Else
                            .Beta_h_d_WE.August = 0
                        End If

                        If (Me.DLL_Zone.Heizzeit_WE.September > 0) Then
                            ' Example of weekend overload: 900 + 300 over 20 * 30 gives 2.0. With
                            ' f_hydr = 1.05 it is 2.1, and the cap below reduces it to 1.
                            .Beta_h_d_WE.September = (.Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.September) * .f_hydr
                        Else
                            .Beta_h_d_WE.September = 0
                        End If

                        If (Me.DLL_Zone.Heizzeit_WE.Oktober > 0) Then
                            .Beta_h_d_WE.Oktober = (.Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.Oktober) * .f_hydr
                        Else
                            .Beta_h_d_WE.Oktober = 0
                        End If

                        If (Me.DLL_Zone.Heizzeit_WE.November > 0) Then
                            .Beta_h_d_WE.November = (.Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.November) * .f_hydr
                        Else
                            .Beta_h_d_WE.November = 0
                        End If

                        If (Me.DLL_Zone.Heizzeit_WE.Dezember > 0) Then
                            ' December closes the weekend loop. Capping starts only after this, so
                            ' all twelve fresh values are present.
                            .Beta_h_d_WE.Dezember = (.Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.Dezember) * .f_hydr
                        Else
                            .Beta_h_d_WE.Dezember = 0
                        End If

                        ' Clipped to 1 before the weekend temperatures read these factors.
                        ' Negative values are not clamped.
                        If (.Beta_h_d_WE.Januar > 1) Then .Beta_h_d_WE.Januar = 1
                        ' Each weekend month is capped independently, and a value of exactly 1
                        ' stays unchanged.
                        If (.Beta_h_d_WE.Februar > 1) Then .Beta_h_d_WE.Februar = 1
                        If (.Beta_h_d_WE.Maerz > 1) Then .Beta_h_d_WE.Maerz = 1
                        If (.Beta_h_d_WE.April > 1) Then .Beta_h_d_WE.April = 1
                        If (.Beta_h_d_WE.Mai > 1) Then .Beta_h_d_WE.Mai = 1
                        If (.Beta_h_d_WE.Juni > 1) Then .Beta_h_d_WE.Juni = 1
                        If (.Beta_h_d_WE.Juli > 1) Then .Beta_h_d_WE.Juli = 1
                        If (.Beta_h_d_WE.August > 1) Then .Beta_h_d_WE.August = 1
                        If (.Beta_h_d_WE.September > 1) Then .Beta_h_d_WE.September = 1
                        If (.Beta_h_d_WE.Oktober > 1) Then .Beta_h_d_WE.Oktober = 1
                        If (.Beta_h_d_WE.November > 1) Then .Beta_h_d_WE.November = 1
                        ' From here on no weekend factor is above 1, except NaN, so the
                        ' temperature functions receive at most full load.
                        If (.Beta_h_d_WE.Dezember > 1) Then .Beta_h_d_WE.Dezember = 1

                        ' The design flow temperature, the heating entry chosen by
                        ' DLL_Anlagennummer, and .n are the same as for the normal day. Only the
                        ' factors and the weekend room setpoint differ.
                        .V_VL_m_d_WE = Berechnung_V_VL_m(.Beta_h_d_WE, Me.DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, Me.DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n)
                        ' Depends on V_VL_m_d_WE from the previous line.
                        .V_RL_m_d_WE = Berechnung_V_RL_m(.Beta_h_d_WE, Me.DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur, Me.DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n, Me.DLL_Zone.Heizung(DLL_Anlagennummer).Netzform, .V_VL_m_d_WE)
                        ' Both weekend circuit values read only the weekend flow and return
                        ' results, never the normal-day ones.
                        .V_HK_d_WE = Berechnung_V_HK(.V_RL_m_d_WE, .V_VL_m_d_WE)
                        ' If any earlier call in this case throws, this line is skipped and the
                        ' weekend circuit values keep whatever they held before.
                        .V_HK_m_d_WE = Berechnung_V_HK_m(.V_RL_m_d_WE, .V_VL_m_d_WE)

                End Select

            End With
        Catch ex As Exception
            ' Any exception is shown in a message box and the method returns normally. This
            ' includes an index into Heizung that does not exist. Fields assigned before the
            ' failure keep their new values, and the rest keep their old ones.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    ' Berechnung der Systemtemperaturen des Speichers
    Public Sub Berechnung_Temperaturen_Speicher(Nutzung As VarNutzung)
        ' Fills the monthly storage load factors and the derived temperatures for one usage case.
        ' Each case needs its own call.
        Try
            ' The storage calculation does not read the distribution factors Beta_h_d or the _d
            ' temperatures. Its only link to distribution is the Q_h_d amount. Neither method here
            ' assigns Q_h_d_Normal or Q_h_d_WE, so whatever they hold when this runs enters the
            ' factor.
            With Me.DLL_Zone_Ergebnisse

                ' The reference load is again January's peak, scaled down by 1000, and it is used
                ' for every month.
                Dim Leistung_h_max As Single = Me.DLL_Zone.Q_h_max.Januar / 1000
                ' As in the distribution method, a usage value that matches neither case writes
                ' nothing, although Leistung_h_max has already been computed. With a zero January
                ' peak, the same infinity and NaN behaviour applies to the storage factors.
                Select Case Nutzung
                    ' The Nutz case writes only the _s_Normal fields and leaves the weekend
                    ' storage results untouched.
                    Case VarNutzung.Nutz

                        ' Months with zero or negative heating time get a factor of 0, and the
                        ' divisor stays nonzero.
                        If (Me.DLL_Zone.Heizzeit_Normal.Januar > 0) Then
                            ' Unlike the distribution factor, f_hydr weights only the heat from b
                            ' and ce. The distribution amount Q_h_d is added unweighted before
                            ' dividing. Example: ((800 + 200) * 1.0 + 200) / (20 * 100) = 0.6,
                            ' against 0.5 for distribution with the same inputs.
                            .Beta_h_s_Normal.Januar = ((.Q_h_b_Anteil_Normal.Januar + .Q_h_ce_Normal.Januar) * .f_hydr + .Q_h_d_Normal.Januar) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.Januar)
                        Else
                            ' Resetting to 0 keeps a stale storage factor from a previous run out
                            ' of this month.
                            .Beta_h_s_Normal.Januar = 0
                        End If
                        If (Me.DLL_Zone.Heizzeit_Normal.Februar > 0) Then
                            ' Example that lands exactly on the bound: (600 + 150) * 1.0 + 250 =
                            ' 1000, and 1000 / (20 * 50) = 1.0. The cap leaves this unchanged.
                            .Beta_h_s_Normal.Februar = ((.Q_h_b_Anteil_Normal.Februar + .Q_h_ce_Normal.Februar) * .f_hydr + .Q_h_d_Normal.Februar) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.Februar)
                        Else
                            .Beta_h_s_Normal.Februar = 0
                        End If
                        If (Me.DLL_Zone.Heizzeit_Normal.Maerz > 0) Then
                            ' Contrast with distribution at f_hydr = 1.1: (800 + 200) * 1.1 + 200
                            ' = 1300, and 1300 / (20 * 100) = 0.65. The distribution factor for
                            ' the same month is 1000 / 2000 * 1.1 = 0.55.
                            .Beta_h_s_Normal.Maerz = ((.Q_h_b_Anteil_Normal.Maerz + .Q_h_ce_Normal.Maerz) * .f_hydr + .Q_h_d_Normal.Maerz) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.Maerz)
                        Else
                            .Beta_h_s_Normal.Maerz = 0
                        End If
                        If (Me.DLL_Zone.Heizzeit_Normal.April > 0) Then
                            .Beta_h_s_Normal.April = ((.Q_h_b_Anteil_Normal.April + .Q_h_ce_Normal.April) * .f_hydr + .Q_h_d_Normal.April) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.April)
                        Else
                            .Beta_h_s_Normal.April = 0
                        End If
                        ' If the heating time is positive, Q_h_d still counts even when both other
                        ' amounts are 0.
                        If (Me.DLL_Zone.Heizzeit_Normal.Mai > 0) Then
                            ' Example: (0 + 0) * f_hydr + 100 = 100, and 100 / (20 * 50) = 0.1.
                            ' The distribution factor for this month would be 0, so the storage
                            ' factor can be nonzero where distribution is zero.
                            .Beta_h_s_Normal.Mai = ((.Q_h_b_Anteil_Normal.Mai + .Q_h_ce_Normal.Mai) * .f_hydr + .Q_h_d_Normal.Mai) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.Mai)
                        Else
                            .Beta_h_s_Normal.Mai = 0
                        End If
                        If (Me.DLL_Zone.Heizzeit_Normal.Juni > 0) Then
                            .Beta_h_s_Normal.Juni = ((.Q_h_b_Anteil_Normal.Juni + .Q_h_ce_Normal.Juni) * .f_hydr + .Q_h_d_Normal.Juni) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.Juni)
                        Else
                            .Beta_h_s_Normal.Juni = 0
                        End If
                        If (Me.DLL_Zone.Heizzeit_Normal.Juli > 0) Then
                            .Beta_h_s_Normal.Juli = ((.Q_h_b_Anteil_Normal.Juli + .Q_h_ce_Normal.Juli) * .f_hydr + .Q_h_d_Normal.Juli) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.Juli)
                        Else
                            .Beta_h_s_Normal.Juli = 0
                        End If
                        If (Me.DLL_Zone.Heizzeit_Normal.August > 0) Then
                            .Beta_h_s_Normal.August = ((.Q_h_b_Anteil_Normal.August + .Q_h_ce_Normal.August) * .f_hydr + .Q_h_d_Normal.August) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.August)
                        Else
                            .Beta_h_s_Normal.August = 0
                        End If
                        If (Me.DLL_Zone.Heizzeit_Normal.September > 0) Then
                            ' In September, as in every month, only that month's Q_h_d_Normal is
                            ' added. Distribution amounts of other months have no effect.
                            .Beta_h_s_Normal.September = ((.Q_h_b_Anteil_Normal.September + .Q_h_ce_Normal.September) * .f_hydr + .Q_h_d_Normal.September) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.September)
                        Else
                            .Beta_h_s_Normal.September = 0
                        End If
                        If (Me.DLL_Zone.Heizzeit_Normal.Oktober > 0) Then
                            .Beta_h_s_Normal.Oktober = ((.Q_h_b_Anteil_Normal.Oktober + .Q_h_ce_Normal.Oktober) * .f_hydr + .Q_h_d_Normal.Oktober) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.Oktober)
                        Else
                            .Beta_h_s_Normal.Oktober = 0
                        End If
                        If (Me.DLL_Zone.Heizzeit_Normal.November > 0) Then
                            .Beta_h_s_Normal.November = ((.Q_h_b_Anteil_Normal.November + .Q_h_ce_Normal.November) * .f_hydr + .Q_h_d_Normal.November) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.November)
                        Else
                            .Beta_h_s_Normal.November = 0
                        End If
                        If (Me.DLL_Zone.Heizzeit_Normal.Dezember > 0) Then
                            ' December is the last storage month written before the caps run.
                            .Beta_h_s_Normal.Dezember = ((.Q_h_b_Anteil_Normal.Dezember + .Q_h_ce_Normal.Dezember) * .f_hydr + .Q_h_d_Normal.Dezember) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_Normal.Dezember)
                        Else
                            .Beta_h_s_Normal.Dezember = 0
                        End If

                        ' The cap has to run before the temperature calls below read
                        ' Beta_h_s_Normal. Only values above 1 are clipped.
                        If (.Beta_h_s_Normal.Januar > 1) Then .Beta_h_s_Normal.Januar = 1
                        ' Each storage month is clipped on its own. Values equal to 1 are left as
                        ' they are.
                        If (.Beta_h_s_Normal.Februar > 1) Then .Beta_h_s_Normal.Februar = 1
                        If (.Beta_h_s_Normal.Maerz > 1) Then .Beta_h_s_Normal.Maerz = 1
                        If (.Beta_h_s_Normal.April > 1) Then .Beta_h_s_Normal.April = 1
                        If (.Beta_h_s_Normal.Mai > 1) Then .Beta_h_s_Normal.Mai = 1
                        If (.Beta_h_s_Normal.Juni > 1) Then .Beta_h_s_Normal.Juni = 1
                        If (.Beta_h_s_Normal.Juli > 1) Then .Beta_h_s_Normal.Juli = 1
                        If (.Beta_h_s_Normal.August > 1) Then .Beta_h_s_Normal.August = 1
                        If (.Beta_h_s_Normal.September > 1) Then .Beta_h_s_Normal.September = 1
                        If (.Beta_h_s_Normal.Oktober > 1) Then .Beta_h_s_Normal.Oktober = 1
                        If (.Beta_h_s_Normal.November > 1) Then .Beta_h_s_Normal.November = 1
                        ' After this line every Beta_h_s_Normal month is at most 1, except a NaN
                        ' that no comparison catches.
                        If (.Beta_h_s_Normal.Dezember > 1) Then .Beta_h_s_Normal.Dezember = 1

                        ' Uses the same heating system entry and normal-day setpoint as the
                        ' distribution calculation, but is driven by the storage factors. The
                        ' storage temperatures can therefore differ from the distribution ones.
                        .V_VL_m_s_Normal = Berechnung_V_VL_m(.Beta_h_s_Normal, Me.DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, Me.DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n)
                        ' Needs V_VL_m_s_Normal from the line above, so the order must be kept.
                        .V_RL_m_s_Normal = Berechnung_V_RL_m(.Beta_h_s_Normal, Me.DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur, Me.DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung, .n, Me.DLL_Zone.Heizung(DLL_Anlagennummer).Netzform, .V_VL_m_s_Normal)

                        ' Derived from the storage flow and return results, so it must stay after
                        ' them.
                        .V_HK_s_Normal = Berechnung_V_HK(.V_RL_m_s_Normal, .V_VL_m_s_Normal)
                        ' Uses the same argument order as V_HK_s_Normal, return first and flow
                        ' second. Neither circuit value feeds the other.
                        .V_HK_m_s_Normal = Berechnung_V_HK_m(.V_RL_m_s_Normal, .V_VL_m_s_Normal)

                    ' Weekend storage case. It needs Q_h_d_WE to be filled beforehand and uses the
                    ' weekend heating times and weekend profile setpoint.
                    Case VarNutzung.WE

                        ' Zero or negative weekend heating time gives a factor of 0.
                        If (Me.DLL_Zone.Heizzeit_WE.Januar > 0) Then
                            ' Weekend storage example: (300 + 100) * 1.0 + 100 = 500, and 500 /
                            ' (20 * 20) = 1.25. The cap below clips this to 1.
                            .Beta_h_s_WE.Januar = ((.Q_h_b_Anteil_WE.Januar + .Q_h_ce_WE.Januar) * .f_hydr + .Q_h_d_WE.Januar) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.Januar)
                        Else
                            ' The reset clears a weekend storage factor left from a previous WE
                            ' run.
                            .Beta_h_s_WE.Januar = 0
                        End If
                        If (Me.DLL_Zone.Heizzeit_WE.Februar > 0) Then
                            .Beta_h_s_WE.Februar = ((.Q_h_b_Anteil_WE.Februar + .Q_h_ce_WE.Februar) * .f_hydr + .Q_h_d_WE.Februar) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.Februar)
                        Else
                            .Beta_h_s_WE.Februar = 0
                        End If
                        If (Me.DLL_Zone.Heizzeit_WE.Maerz > 0) Then
                            .Beta_h_s_WE.Maerz = ((.Q_h_b_Anteil_WE.Maerz + .Q_h_ce_WE.Maerz) * .f_hydr + .Q_h_d_WE.Maerz) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.Maerz)
                        Else
                            .Beta_h_s_WE.Maerz = 0
                        End If
                        If (Me.DLL_Zone.Heizzeit_WE.April > 0) Then
                            ' As in the normal case, a positive Q_h_d_WE alone gives a nonzero
                            ' factor. Example: 50 / (20 * 10) = 0.25.
                            .Beta_h_s_WE.April = ((.Q_h_b_Anteil_WE.April + .Q_h_ce_WE.April) * .f_hydr + .Q_h_d_WE.April) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.April)
                        Else
                            .Beta_h_s_WE.April = 0
                        End If
                        If (Me.DLL_Zone.Heizzeit_WE.Mai > 0) Then
                            .Beta_h_s_WE.Mai = ((.Q_h_b_Anteil_WE.Mai + .Q_h_ce_WE.Mai) * .f_hydr + .Q_h_d_WE.Mai) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.Mai)
                        Else
                            .Beta_h_s_WE.Mai = 0
                        End If
                        If (Me.DLL_Zone.Heizzeit_WE.Juni > 0) Then
                            .Beta_h_s_WE.Juni = ((.Q_h_b_Anteil_WE.Juni + .Q_h_ce_WE.Juni) * .f_hydr + .Q_h_d_WE.Juni) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.Juni)
                        Else
                            .Beta_h_s_WE.Juni = 0
                        End If
                        If (Me.DLL_Zone.Heizzeit_WE.Juli > 0) Then
                            .Beta_h_s_WE.Juli = ((.Q_h_b_Anteil_WE.Juli + .Q_h_ce_WE.Juli) * .f_hydr + .Q_h_d_WE.Juli) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.Juli)
                        Else
                            .Beta_h_s_WE.Juli = 0
                        End If
                        If (Me.DLL_Zone.Heizzeit_WE.August > 0) Then
                            ' A weekend month is measured against January's peak, like every other
                            ' month in both methods.
                            .Beta_h_s_WE.August = ((.Q_h_b_Anteil_WE.August + .Q_h_ce_WE.August) * .f_hydr + .Q_h_d_WE.August) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.August)
                        Else
                            .Beta_h_s_WE.August = 0
                        End If
                        If (Me.DLL_Zone.Heizzeit_WE.September > 0) Then
                            .Beta_h_s_WE.September = ((.Q_h_b_Anteil_WE.September + .Q_h_ce_WE.September) * .f_hydr + .Q_h_d_WE.September) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.September)
                        Else
                            .Beta_h_s_WE.September = 0
                        End If
                        If (Me.DLL_Zone.Heizzeit_WE.Oktober > 0) Then
                            .Beta_h_s_WE.Oktober = ((.Q_h_b_Anteil_WE.Oktober + .Q_h_ce_WE.Oktober) * .f_hydr + .Q_h_d_WE.Oktober) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.Oktober)
                        Else
                            .Beta_h_s_WE.Oktober = 0
                        End If
                        If (Me.DLL_Zone.Heizzeit_WE.November > 0) Then
                            .Beta_h_s_WE.November = ((.Q_h_b_Anteil_WE.November + .Q_h_ce_WE.November) * .f_hydr + .Q_h_d_WE.November) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.November)
                        Else
                            .Beta_h_s_WE.November = 0
                        End If
                        If (Me.DLL_Zone.Heizzeit_WE.Dezember > 0) Then
                            ' December closes the weekend storage months, and capping follows only
                            ' after it.
                            .Beta_h_s_WE.Dezember = ((.Q_h_b_Anteil_WE.Dezember + .Q_h_ce_WE.Dezember) * .f_hydr + .Q_h_d_WE.Dezember) / (Leistung_h_max * Me.DLL_Zone.Heizzeit_WE.Dezember)
                        Else
                            .Beta_h_s_WE.Dezember = 0
                        End If

                        ' Clipped to 1 before the weekend storage temperatures are derived.
                        ' Negative values pass through.
                        If (.Beta_h_s_WE.Januar > 1) Then .Beta_h_s_WE.Januar = 1
                        ' Each weekend storage month is capped independently of the others.
                        If (.Beta_h_s_WE.Februar > 1) Then .Beta_h_s_WE.Februar = 1
                        If (.Beta_h_s_WE.Maerz > 1) Then .Beta_h_s_WE.Maerz = 1
                        If (.Beta_h_s_WE.April > 1) Then .Beta_h_s_WE.April = 1
                        If (.Beta_h_s_WE.Mai > 1) Then .Beta_h_s_WE.Mai = 1
                        If (.Beta_h_s_WE.Juni > 1) Then .Beta_h_s_WE.Juni = 1
                        If (.Beta_h_s_WE.Juli > 1) Then .Beta_h_s_WE.Juli = 1
                        If (.Beta_h_s_WE.August > 1) Then .Beta_h_s_WE.August = 1
                        If (.Beta_h_s_WE.September > 1) Then .Beta_h_s_WE.September = 1
                        If (.Beta_h_s_WE.Oktober > 1) Then .Beta_h_s_WE.Oktober = 1
                        If (.Beta_h_s_WE.November > 1) Then .Beta_h_s_WE.November = 1
                        ' From here on, weekend storage factors are at most 1, except NaN.
                        If (.Beta_h_s_WE.Dezember > 1) Then .Beta_h_s_WE.Dezember = 1

                        ' The weekend storage flow uses the same design flow temperature and .n as
                        ' all other cases. Only the factors and the weekend room setpoint differ
                        ' from the normal-day storage call.
                        .V_VL_m_s_WE = Berechnung_V_VL_m(.Beta_h_s_WE, Me.DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur, Me.DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n)
                        ' Depends on V_VL_m_s_WE computed just above.
                        .V_RL_m_s_WE = Berechnung_V_RL_m(.Beta_h_s_WE, Me.DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur, Me.DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung, .n, Me.DLL_Zone.Heizung(DLL_Anlagennummer).Netzform, .V_VL_m_s_WE)
                        ' Both weekend storage circuit values read only the weekend storage flow
                        ' and return results.
                        .V_HK_s_WE = Berechnung_V_HK(.V_RL_m_s_WE, .V_VL_m_s_WE)
                        ' If any earlier line in this case throws, this assignment is skipped. The
                        ' previous value of V_HK_m_s_WE then stays in the results.
                        .V_HK_m_s_WE = Berechnung_V_HK_m(.V_RL_m_s_WE, .V_VL_m_s_WE)
                End Select

            End With
        Catch ex As Exception
            ' Exceptions are only displayed, and execution continues in the caller. Partially
            ' written storage results remain in DLL_Zone_Ergebnisse.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub
#End Region
End Class
