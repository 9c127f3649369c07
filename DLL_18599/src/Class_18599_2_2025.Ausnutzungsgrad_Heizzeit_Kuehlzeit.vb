' Works out, month by month, the utilisation factors for gains and losses, the number of usage and
' non-usage days, and the hours of heating and cooling for a zone. Berechnung_Ausnutzungsgrad
' turns the monthly ratio of source to sink quantities into a factor, using an exponent built from
' the time constant. The day-count functions share each month's calendar days between usage and
' non-usage days, using the annual usage days from DLL_Zone.Nutzungsprofil_Normal and the month
' lengths in Konstante.Anzahl_Tage. The heating and cooling time functions call the day counts
' first, then compare each month's daily demand with what the peak load delivers in a day, giving
' either full hours or a proportional share. Option Strict Off lets the Single and VarErgebnisse
' arithmetic convert implicitly, and every function repeats one block per month, so a change to
' the formula must be copied into all twelve blocks.
Option Strict Off
Imports System.Math
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2025


#Region "Berechnung der monatlichen Ausnutzungsgrade (DIN V 18599_2 (2025-12), Kap. 6.6.5)"
    ''' <summary>
    ''' For each month, gamma is the ratio of source to sink, and the factor is (1 - gamma^a) / (1 -
    ''' gamma^(a+1)). The Klima flag picks which of two corrections applies when the result comes
    ''' close to its limit. Months whose sink is zero or negative get 0, so the result always holds
    ''' a value for every month unless an exception stops the run early.
    ''' </summary>
    Function Berechnung_Ausnutzungsgrad(Nutzung As VarNutzung, Q_sink As VarErgebnisse, Q_source As VarErgebnisse, Klima As Boolean) As VarErgebnisse
        ' The function name acts as the result variable. Months not reached before an exception
        ' keep their default value, and that partly filled result is still returned after the
        ' Catch.
        Berechnung_Ausnutzungsgrad = New VarErgebnisse
        ' tau and a are worked out once and shared by all twelve month blocks. Within one call
        ' only gamma changes from month to month.
        Dim tau, a As Single
        ' gamma keeps each month's source-to-sink ratio. It is used only here, in the formula and
        ' in the correction checks.
        Dim gamma As VarErgebnisse
        ' Inside the Try, a = 1 + tau / 16, so tau = 16 gives a = 2 and tau = 32 gives a = 3. A
        ' larger a pushes the factor closer to 1 for gamma below 1: with gamma = 0.5, a = 2 gives
        ' 0.857 and a = 3 gives 0.933.
        Try
            'Berechnung der Zeitkonstante
            tau = Berechnung_Zeitkonstante(Nutzung)
            'Berechnung des Parameters a
            a = 1 + (tau / 16)
            'Berechnung der Ausnutzungsgrade (Kap. A.1.4.5.5)
            If Q_sink.Januar > 0 Then
                ' This line runs only when the sink is positive, so the division never uses a zero
                ' sink. A zero source gives gamma = 0, and for a positive a the general formula
                ' then yields (1 - 0) / (1 - 0) = 1.
                gamma.Januar = Q_source.Januar / Q_sink.Januar
                ' When gamma is exactly 1, both 1 - gamma^a and 1 - gamma^(a+1) are 0, so the
                ' formula would become 0/0. The limit a / (a + 1) is used instead, which gives
                ' 0.75 for a = 3. The comparison is exact, so a ratio merely close to 1 still goes
                ' through the general formula.
                If gamma.Januar = 1 Then
                    Berechnung_Ausnutzungsgrad.Januar = a / (a + 1)
                Else
                    ' Worked example with a = 3: gamma = 0.5 gives (1 - 0.125) / (1 - 0.0625) =
                    ' 0.933, and gamma = 2 gives (1 - 8) / (1 - 16) = 0.467. For any positive
                    ' gamma other than 1, the numerator and denominator have the same sign, so the
                    ' factor is positive.
                    Berechnung_Ausnutzungsgrad.Januar = (1 - (gamma.Januar ^ a)) / (1 - (gamma.Januar ^ (a + 1)))
                End If
                ' With Klima False, if factor times gamma comes within 0.01 of 1, the factor is
                ' set to 1 / gamma so that the product is exactly 1. Example with a = 21 and gamma
                ' = 1.2: the formula gives 45.0 / 54.2 = 0.830, the product is 0.996, 1 - 0.996 =
                ' 0.004 is below 0.01, and the factor becomes 0.833.
                If Klima = False Then
                    If (1 - (Berechnung_Ausnutzungsgrad.Januar * gamma.Januar)) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.Januar = 1 / gamma.Januar
                    End If
                Else
                    ' With Klima True, if (1 - factor) times gamma falls below 0.01, the factor is
                    ' set to exactly 1. Example with a = 5 and gamma = 0.5: the formula gives
                    ' 0.96875 / 0.984375 = 0.984, (1 - 0.984) × 0.5 = 0.008, so the factor becomes
                    ' 1.
                    If ((1 - Berechnung_Ausnutzungsgrad.Januar) * gamma.Januar) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.Januar = 1
                    End If
                End If
            Else
                ' A sink that is zero or negative skips the ratio altogether. The factor is 0, and
                ' gamma for this month is never set.
                Berechnung_Ausnutzungsgrad.Januar = 0
            End If
            ' February repeats January's steps using only February's fields. Each month block is
            ' independent, so the same result comes out whatever order the blocks run in.
            If Q_sink.Februar > 0 Then
                gamma.Februar = Q_source.Februar / Q_sink.Februar
                If gamma.Februar = 1 Then
                    Berechnung_Ausnutzungsgrad.Februar = a / (a + 1)
                Else
                    Berechnung_Ausnutzungsgrad.Februar = (1 - (gamma.Februar ^ a)) / (1 - (gamma.Februar ^ (a + 1)))
                End If
                If Klima = False Then
                    If (1 - (Berechnung_Ausnutzungsgrad.Februar * gamma.Februar)) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.Februar = 1 / gamma.Februar
                    End If
                Else
                    If ((1 - Berechnung_Ausnutzungsgrad.Februar) * gamma.Februar) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.Februar = 1
                    End If
                End If
            Else
                Berechnung_Ausnutzungsgrad.Februar = 0
            End If
            If Q_sink.Maerz > 0 Then
                gamma.Maerz = Q_source.Maerz / Q_sink.Maerz
                If gamma.Maerz = 1 Then
                    Berechnung_Ausnutzungsgrad.Maerz = a / (a + 1)
                Else
                    Berechnung_Ausnutzungsgrad.Maerz = (1 - (gamma.Maerz ^ a)) / (1 - (gamma.Maerz ^ (a + 1)))
                End If
                If Klima = False Then
                    If (1 - (Berechnung_Ausnutzungsgrad.Maerz * gamma.Maerz)) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.Maerz = 1 / gamma.Maerz
                    End If
                Else
                    If ((1 - Berechnung_Ausnutzungsgrad.Maerz) * gamma.Maerz) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.Maerz = 1
                    End If
                End If
            Else
                Berechnung_Ausnutzungsgrad.Maerz = 0
            End If

            If Q_sink.April > 0 Then
                gamma.April = Q_source.April / Q_sink.April
                If gamma.April = 1 Then
                    Berechnung_Ausnutzungsgrad.April = a / (a + 1)
                Else
                    Berechnung_Ausnutzungsgrad.April = (1 - (gamma.April ^ a)) / (1 - (gamma.April ^ (a + 1)))
                End If
                If Klima = False Then
                    If (1 - (Berechnung_Ausnutzungsgrad.April * gamma.April)) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.April = 1 / gamma.April
                    End If
                Else
                    If ((1 - Berechnung_Ausnutzungsgrad.April) * gamma.April) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.April = 1
                    End If
                End If
            Else
                Berechnung_Ausnutzungsgrad.April = 0
            End If

            If Q_sink.Mai > 0 Then
                gamma.Mai = Q_source.Mai / Q_sink.Mai
                If gamma.Mai = 1 Then
                    Berechnung_Ausnutzungsgrad.Mai = a / (a + 1)
                Else
                    Berechnung_Ausnutzungsgrad.Mai = (1 - (gamma.Mai ^ a)) / (1 - (gamma.Mai ^ (a + 1)))
                End If
                If Klima = False Then
                    If (1 - (Berechnung_Ausnutzungsgrad.Mai * gamma.Mai)) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.Mai = 1 / gamma.Mai
                    End If
                Else
                    If ((1 - Berechnung_Ausnutzungsgrad.Mai) * gamma.Mai) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.Mai = 1
                    End If

                End If
            Else
                Berechnung_Ausnutzungsgrad.Mai = 0
            End If

            If Q_sink.Juni > 0 Then
                gamma.Juni = Q_source.Juni / Q_sink.Juni
                If gamma.Juni = 1 Then
                    Berechnung_Ausnutzungsgrad.Juni = a / (a + 1)
                Else
                    Berechnung_Ausnutzungsgrad.Juni = (1 - (gamma.Juni ^ a)) / (1 - (gamma.Juni ^ (a + 1)))
                End If
                If Klima = False Then
                    If (1 - (Berechnung_Ausnutzungsgrad.Juni * gamma.Juni)) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.Juni = 1 / gamma.Juni
                    End If
                Else
                    If ((1 - Berechnung_Ausnutzungsgrad.Juni) * gamma.Juni) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.Juni = 1
                    End If
                End If
            Else
                Berechnung_Ausnutzungsgrad.Juni = 0
            End If

            If Q_sink.Juli > 0 Then
                gamma.Juli = Q_source.Juli / Q_sink.Juli
                If gamma.Juli = 1 Then
                    Berechnung_Ausnutzungsgrad.Juli = a / (a + 1)
                Else
                    Berechnung_Ausnutzungsgrad.Juli = (1 - (gamma.Juli ^ a)) / (1 - (gamma.Juli ^ (a + 1)))
                End If
                If Klima = False Then
                    If (1 - (Berechnung_Ausnutzungsgrad.Juli * gamma.Juli)) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.Juli = 1 / gamma.Juli
                    End If
                Else
                    If ((1 - Berechnung_Ausnutzungsgrad.Juli) * gamma.Juli) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.Juli = 1
                    End If
                End If
            Else
                Berechnung_Ausnutzungsgrad.Juli = 0
            End If
            If Q_sink.August > 0 Then
                gamma.August = Q_source.August / Q_sink.August
                If gamma.August = 1 Then
                    Berechnung_Ausnutzungsgrad.August = a / (a + 1)
                Else
                    Berechnung_Ausnutzungsgrad.August = (1 - (gamma.August ^ a)) / (1 - (gamma.August ^ (a + 1)))
                End If
                If Klima = False Then
                    If (1 - (Berechnung_Ausnutzungsgrad.August * gamma.August)) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.August = 1 / gamma.August
                    End If
                Else
                    If ((1 - Berechnung_Ausnutzungsgrad.August) * gamma.August) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.August = 1
                    End If
                End If
            Else
                Berechnung_Ausnutzungsgrad.August = 0
            End If
            If Q_sink.September > 0 Then
                gamma.September = Q_source.September / Q_sink.September
                If gamma.September = 1 Then
                    Berechnung_Ausnutzungsgrad.September = a / (a + 1)
                Else
                    Berechnung_Ausnutzungsgrad.September = (1 - (gamma.September ^ a)) / (1 - (gamma.September ^ (a + 1)))
                End If
                If Klima = False Then
                    If (1 - (Berechnung_Ausnutzungsgrad.September * gamma.September)) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.September = 1 / gamma.September
                    End If
                Else
                    If ((1 - Berechnung_Ausnutzungsgrad.September) * gamma.September) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.September = 1
                    End If
                End If
            Else
                Berechnung_Ausnutzungsgrad.September = 0
            End If

            If Q_sink.Oktober > 0 Then
                gamma.Oktober = Q_source.Oktober / Q_sink.Oktober
                If gamma.Oktober = 1 Then
                    Berechnung_Ausnutzungsgrad.Oktober = a / (a + 1)
                Else
                    Berechnung_Ausnutzungsgrad.Oktober = (1 - (gamma.Oktober ^ a)) / (1 - (gamma.Oktober ^ (a + 1)))
                End If
                If Klima = False Then
                    If (1 - (Berechnung_Ausnutzungsgrad.Oktober * gamma.Oktober)) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.Oktober = 1 / gamma.Oktober
                    End If
                Else
                    If ((1 - Berechnung_Ausnutzungsgrad.Oktober) * gamma.Oktober) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.Oktober = 1
                    End If
                End If
            Else
                Berechnung_Ausnutzungsgrad.Oktober = 0
            End If

            If Q_sink.November > 0 Then
                gamma.November = Q_source.November / Q_sink.November
                If gamma.November = 1 Then
                    Berechnung_Ausnutzungsgrad.November = a / (a + 1)
                Else
                    Berechnung_Ausnutzungsgrad.November = (1 - (gamma.November ^ a)) / (1 - (gamma.November ^ (a + 1)))
                End If
                If Klima = False Then
                    If (1 - (Berechnung_Ausnutzungsgrad.November * gamma.November)) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.November = 1 / gamma.November
                    End If
                Else
                    If ((1 - Berechnung_Ausnutzungsgrad.November) * gamma.November) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.November = 1
                    End If
                End If
            Else
                Berechnung_Ausnutzungsgrad.November = 0
            End If

            ' December is the last block. Once it is done, the returned structure holds a factor
            ' for every month.
            If Q_sink.Dezember > 0 Then
                gamma.Dezember = Q_source.Dezember / Q_sink.Dezember
                If gamma.Dezember = 1 Then
                    Berechnung_Ausnutzungsgrad.Dezember = a / (a + 1)
                Else
                    Berechnung_Ausnutzungsgrad.Dezember = (1 - (gamma.Dezember ^ a)) / (1 - (gamma.Dezember ^ (a + 1)))
                End If
                If Klima = False Then
                    If (1 - (Berechnung_Ausnutzungsgrad.Dezember * gamma.Dezember)) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.Dezember = 1 / gamma.Dezember
                    End If
                Else
                    If ((1 - Berechnung_Ausnutzungsgrad.Dezember) * gamma.Dezember) < 0.01 Then
                        Berechnung_Ausnutzungsgrad.Dezember = 1
                    End If
                End If
            Else
                Berechnung_Ausnutzungsgrad.Dezember = 0
            End If
        Catch ex As Exception
            ' The error is shown in a message box together with the stack trace, and is not thrown
            ' again. The caller receives the partly filled result and cannot tell it apart from a
            ' normal return.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Function
#End Region

#Region "Berechnung der monatlichen Ausnutzungszeit (DIN V 18599_2 (2025-12), Kap. 6.6.4)"
    ''' <summary>
    ''' Shares the annual usage days out over the months in proportion to each month's length. It
    ''' reads only DLL_Zone.Nutzungsprofil_Normal and Konstante.Anzahl_Tage. Example: 250 usage days
    ''' a year and a 31-day January give 250 / 365 × 31 = 21.23 days.
    ''' </summary>
    Function Berechnung_Anzahl_Nutzungstage() As VarErgebnisse
        Berechnung_Anzahl_Nutzungstage = New VarErgebnisse
        ' Any exception is swallowed without a message. Months not yet assigned keep their default
        ' value, so the caller may get zeros silently.
        Try
            ' VB's / operator divides in floating point, so 250 / 365 is not truncated, and the
            ' monthly values can be fractional. The twelve values add up to the annual figure when
            ' the month lengths in Konstante total 365.
            Berechnung_Anzahl_Nutzungstage.Januar = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Januar
            Berechnung_Anzahl_Nutzungstage.Februar = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Februar
            Berechnung_Anzahl_Nutzungstage.Maerz = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Maerz
            Berechnung_Anzahl_Nutzungstage.April = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.April
            Berechnung_Anzahl_Nutzungstage.Mai = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Mai
            Berechnung_Anzahl_Nutzungstage.Juni = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Juni
            Berechnung_Anzahl_Nutzungstage.Juli = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Juli
            Berechnung_Anzahl_Nutzungstage.August = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.August
            Berechnung_Anzahl_Nutzungstage.September = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.September
            Berechnung_Anzahl_Nutzungstage.Oktober = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Oktober
            Berechnung_Anzahl_Nutzungstage.November = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.November
            Berechnung_Anzahl_Nutzungstage.Dezember = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Dezember
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns each month's calendar days minus its share of usage days. For the same profile, this
    ''' result and Berechnung_Anzahl_Nutzungstage add up to the month length: with 250 usage days,
    ''' January gets 31 - 21.23 = 9.77 days.
    ''' </summary>
    Function Berechnung_Anzahl_Nichtnutzungstage() As VarErgebnisse
        Berechnung_Anzahl_Nichtnutzungstage = New VarErgebnisse
        ' This Catch is empty too. A failure leaves the remaining months at their default value
        ' without any notice.
        Try
            ' The usage-day share is worked out here again instead of being taken from
            ' Berechnung_Anzahl_Nutzungstage. Both places have to keep the same expression, or a
            ' month's usage and non-usage days will no longer add up to its length.
            Berechnung_Anzahl_Nichtnutzungstage.Januar = Konstante.Anzahl_Tage.Januar - (DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Januar)
            Berechnung_Anzahl_Nichtnutzungstage.Februar = Konstante.Anzahl_Tage.Februar - (DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Februar)
            Berechnung_Anzahl_Nichtnutzungstage.Maerz = Konstante.Anzahl_Tage.Maerz - (DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Maerz)
            Berechnung_Anzahl_Nichtnutzungstage.April = Konstante.Anzahl_Tage.April - (DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.April)
            Berechnung_Anzahl_Nichtnutzungstage.Mai = Konstante.Anzahl_Tage.Mai - (DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Mai)
            Berechnung_Anzahl_Nichtnutzungstage.Juni = Konstante.Anzahl_Tage.Juni - (DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Juni)
            Berechnung_Anzahl_Nichtnutzungstage.Juli = Konstante.Anzahl_Tage.Juli - (DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Juli)
            Berechnung_Anzahl_Nichtnutzungstage.August = Konstante.Anzahl_Tage.August - (DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.August)
            Berechnung_Anzahl_Nichtnutzungstage.September = Konstante.Anzahl_Tage.September - (DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.September)
            Berechnung_Anzahl_Nichtnutzungstage.Oktober = Konstante.Anzahl_Tage.Oktober - (DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Oktober)
            Berechnung_Anzahl_Nichtnutzungstage.November = Konstante.Anzahl_Tage.November - (DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.November)
            ' With 0 annual usage days every month equals its full day count, and with 365 every
            ' month is 0. A value above 365 makes every month negative, for example 31 - 400 / 365
            ' × 31 = -2.97.
            Berechnung_Anzahl_Nichtnutzungstage.Dezember = Konstante.Anzahl_Tage.Dezember - (DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Dezember)
        Catch ex As Exception

        End Try
    End Function

#End Region

#Region "Berechnung der monatlichen Heizzeit (DIN V 18599_2 (2025-12), Kap. 6.6.7)"
    'Kap. A.1.3.7 
    'Annahme : Der überwiegende Teil aller Gebäudetypen wird bei Wohnungsbau bei +15°C beheitzt. Eigentlich handelt es sich um eine Annahme, allerdings ist die Berechnung der Heizzeit schon sehr Realitätsnah, wenn man sich an die Sollwerte der Bedarfsberechnung hält. Also Beheizung bei +15°C und bei Nichtwohnugsbau bei 20°C

    Function Berechnung_Heizzeit_Nutz(Q_h_b_Nutz As VarErgebnisse, Q_h_max As VarErgebnisse, Bilanzanteil As Single) As VarErgebnisse
        ' Gives the heating hours on usage days for each month. A month's daily demand is compared
        ' with the energy that the January peak load would supply in 24 hours. Small ratios scale
        ' the usage hours down in a straight line, and larger ratios give the full usage hours.
        Berechnung_Heizzeit_Nutz = New VarErgebnisse
        ' The usage days are worked out once, before the Try. A failure inside that call is
        ' already swallowed there and shows up here as zero days.
        Dim Nutzungstage As VarErgebnisse = Berechnung_Anzahl_Nutzungstage()
        Dim t_Nutz As VarErgebnisse 'in h
        ' t_dauer is the ratio threshold: up to 0.05 the hours scale in a straight line, and above
        ' it they are capped. At exactly x = 0.05 both branches give t_Nutz, so the result has no
        ' jump there.
        Dim t_dauer As Single = 0.05
        ' x_relativ and the daily demand are local to this call. They keep each month's
        ' intermediate values side by side but are not returned.
        Dim x_relativ As VarErgebnisse : Dim q_h_b_Nutz_Tag As VarErgebnisse

        ' P_h, declared just inside the Try, comes only from January's maximum and is reused for
        ' all twelve months. The empty Catch at the end leaves any month not yet reached at its
        ' default value.
        Try
            'Berechnung Januar
            Dim P_h As Single = Q_h_max.Januar / 1000 'Q_h_max in kW umrechnen'
            ' The monthly demand is divided by the calendar days, not the usage days, and then by
            ' Bilanzanteil. A Bilanzanteil of 0.5 therefore doubles the daily figure compared with
            ' 1.
            q_h_b_Nutz_Tag.Januar = Q_h_b_Nutz.Januar / Konstante.Anzahl_Tage.Januar / Bilanzanteil 'Berechnung der Heizlast in kW/d'
            ' t_Nutz is the upper bound on heating hours for the month: every usage day counted as
            ' a full 24 hours.
            t_Nutz.Januar = Nutzungstage.Januar * 24 'Umrechung von Tage in Stunden'

            ' x is the daily demand as a share of what P_h delivers over 24 hours. Example:
            ' Q_h_max.Januar = 10000 gives P_h = 10 and a capacity of 240, and a January demand of
            ' 1488 over 31 days with Bilanzanteil 1 gives 48, so x = 0.2.
            x_relativ.Januar = (q_h_b_Nutz_Tag.Januar / (P_h * 24))
            ' x = 0.2 is above 0.05, so January takes the full 21.23 × 24 = 509.6 hours in the
            ' example with 250 usage days.
            If x_relativ.Januar <= t_dauer Then
                ' The share grows in a straight line with x. Example: an April demand of 180 over
                ' 30 days gives 6, x = 6 / 240 = 0.025, half of t_dauer, so the result is 0.5 ×
                ' 20.55 × 24 = 246.6 hours.
                Berechnung_Heizzeit_Nutz.Januar = t_Nutz.Januar * (x_relativ.Januar / t_dauer)
            Else
                ' Above the threshold the month gets all of its usage hours, however large x is.
                Berechnung_Heizzeit_Nutz.Januar = t_Nutz.Januar
            End If

            'Berechnung Februar
            q_h_b_Nutz_Tag.Februar = Q_h_b_Nutz.Februar / Konstante.Anzahl_Tage.Februar / Bilanzanteil
            ' February reuses P_h from January. Q_h_max.Februar is never read, and the same holds
            ' for every later month.
            t_Nutz.Februar = Nutzungstage.Februar * 24

            x_relativ.Februar = (q_h_b_Nutz_Tag.Februar / (P_h * 24))
            If x_relativ.Februar <= t_dauer Then
                Berechnung_Heizzeit_Nutz.Februar = t_Nutz.Februar * (x_relativ.Februar / t_dauer)
            Else
                Berechnung_Heizzeit_Nutz.Februar = t_Nutz.Februar
            End If

            'Berechnung März
            q_h_b_Nutz_Tag.Maerz = Q_h_b_Nutz.Maerz / Konstante.Anzahl_Tage.Maerz / Bilanzanteil
            t_Nutz.Maerz = Nutzungstage.Maerz * 24

            x_relativ.Maerz = (q_h_b_Nutz_Tag.Maerz / (P_h * 24))
            If x_relativ.Maerz <= t_dauer Then
                Berechnung_Heizzeit_Nutz.Maerz = t_Nutz.Maerz * (x_relativ.Maerz / t_dauer)
            Else
                Berechnung_Heizzeit_Nutz.Maerz = t_Nutz.Maerz
            End If

            'Berechnung April
            q_h_b_Nutz_Tag.April = Q_h_b_Nutz.April / Konstante.Anzahl_Tage.April / Bilanzanteil
            t_Nutz.April = Nutzungstage.April * 24

            x_relativ.April = (q_h_b_Nutz_Tag.April / (P_h * 24))
            If x_relativ.April <= t_dauer Then
                Berechnung_Heizzeit_Nutz.April = t_Nutz.April * (x_relativ.April / t_dauer)
            Else
                Berechnung_Heizzeit_Nutz.April = t_Nutz.April
            End If

            'Berechnung Mai
            q_h_b_Nutz_Tag.Mai = Q_h_b_Nutz.Mai / Konstante.Anzahl_Tage.Mai / Bilanzanteil
            t_Nutz.Mai = Nutzungstage.Mai * 24

            x_relativ.Mai = (q_h_b_Nutz_Tag.Mai / (P_h * 24))
            If x_relativ.Mai <= t_dauer Then
                Berechnung_Heizzeit_Nutz.Mai = t_Nutz.Mai * (x_relativ.Mai / t_dauer)
            Else
                Berechnung_Heizzeit_Nutz.Mai = t_Nutz.Mai
            End If

            'Berechnung Juni
            q_h_b_Nutz_Tag.Juni = Q_h_b_Nutz.Juni / Konstante.Anzahl_Tage.Juni / Bilanzanteil
            t_Nutz.Juni = Nutzungstage.Juni * 24

            x_relativ.Juni = (q_h_b_Nutz_Tag.Juni / (P_h * 24))
            If x_relativ.Juni <= t_dauer Then
                Berechnung_Heizzeit_Nutz.Juni = t_Nutz.Juni * (x_relativ.Juni / t_dauer)
            Else
                Berechnung_Heizzeit_Nutz.Juni = t_Nutz.Juni
            End If

            'Berechnung Juli
            q_h_b_Nutz_Tag.Juli = Q_h_b_Nutz.Juli / Konstante.Anzahl_Tage.Juli / Bilanzanteil
            t_Nutz.Juli = Nutzungstage.Juli * 24

            x_relativ.Juli = (q_h_b_Nutz_Tag.Juli / (P_h * 24))
            If x_relativ.Juli <= t_dauer Then
                Berechnung_Heizzeit_Nutz.Juli = t_Nutz.Juli * (x_relativ.Juli / t_dauer)
            Else
                Berechnung_Heizzeit_Nutz.Juli = t_Nutz.Juli
            End If

            'Berechnung August
            q_h_b_Nutz_Tag.August = Q_h_b_Nutz.August / Konstante.Anzahl_Tage.August / Bilanzanteil
            t_Nutz.August = Nutzungstage.August * 24

            x_relativ.August = (q_h_b_Nutz_Tag.August / (P_h * 24))
            If x_relativ.August <= t_dauer Then
                ' A month with zero demand gives x = 0 and therefore 0 heating hours, provided P_h
                ' is not zero.
                Berechnung_Heizzeit_Nutz.August = t_Nutz.August * (x_relativ.August / t_dauer)
            Else
                Berechnung_Heizzeit_Nutz.August = t_Nutz.August
            End If

            'Berechnung September
            q_h_b_Nutz_Tag.September = Q_h_b_Nutz.September / Konstante.Anzahl_Tage.September / Bilanzanteil
            t_Nutz.September = Nutzungstage.September * 24

            x_relativ.September = (q_h_b_Nutz_Tag.September / (P_h * 24))
            If x_relativ.September <= t_dauer Then
                Berechnung_Heizzeit_Nutz.September = t_Nutz.September * (x_relativ.September / t_dauer)
            Else
                Berechnung_Heizzeit_Nutz.September = t_Nutz.September
            End If

            'Berechnung Oktober
            q_h_b_Nutz_Tag.Oktober = Q_h_b_Nutz.Oktober / Konstante.Anzahl_Tage.Oktober / Bilanzanteil
            t_Nutz.Oktober = Nutzungstage.Oktober * 24

            x_relativ.Oktober = (q_h_b_Nutz_Tag.Oktober / (P_h * 24))
            If x_relativ.Oktober <= t_dauer Then
                Berechnung_Heizzeit_Nutz.Oktober = t_Nutz.Oktober * (x_relativ.Oktober / t_dauer)
            Else
                Berechnung_Heizzeit_Nutz.Oktober = t_Nutz.Oktober
            End If

            'Berechnung November
            q_h_b_Nutz_Tag.November = Q_h_b_Nutz.November / Konstante.Anzahl_Tage.November / Bilanzanteil
            t_Nutz.November = Nutzungstage.November * 24

            x_relativ.November = (q_h_b_Nutz_Tag.November / (P_h * 24))
            If x_relativ.November <= t_dauer Then
                Berechnung_Heizzeit_Nutz.November = t_Nutz.November * (x_relativ.November / t_dauer)
            Else
                Berechnung_Heizzeit_Nutz.November = t_Nutz.November
            End If

            'Berechnung Dezember
            q_h_b_Nutz_Tag.Dezember = Q_h_b_Nutz.Dezember / Konstante.Anzahl_Tage.Dezember / Bilanzanteil
            ' December closes the sequence. Every month of the result depends on the same January
            ' peak and the same Bilanzanteil.
            t_Nutz.Dezember = Nutzungstage.Dezember * 24

            x_relativ.Dezember = (q_h_b_Nutz_Tag.Dezember / (P_h * 24))
            If x_relativ.Dezember <= t_dauer Then
                Berechnung_Heizzeit_Nutz.Dezember = t_Nutz.Dezember * (x_relativ.Dezember / t_dauer)
            Else
                Berechnung_Heizzeit_Nutz.Dezember = t_Nutz.Dezember
            End If
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Works like Berechnung_Heizzeit_Nutz, but the time base is the non-usage days. The daily
    ''' demand is still spread over all calendar days and compared with the January peak over 24
    ''' hours.
    ''' </summary>
    Function Berechnung_Heizzeit_WE(Q_h_b_WE As VarErgebnisse, Q_h_max As VarErgebnisse, Bilanzanteil As Single) As VarErgebnisse
        Berechnung_Heizzeit_WE = New VarErgebnisse
        ' Despite its name, Nutzungstage here holds the non-usage days returned by
        ' Berechnung_Anzahl_Nichtnutzungstage.
        Dim Nutzungstage As VarErgebnisse = Berechnung_Anzahl_Nichtnutzungstage()
        Dim t_Nutz As VarErgebnisse : Dim t_dauer As Single = 0.05
        Dim x_relativ As VarErgebnisse : Dim q_h_b_WE_Tag As VarErgebnisse
        ' As in the usage-day version, the January maximum sets P_h for the whole year, and the
        ' empty Catch hides failures while keeping default values for the remaining months.
        Try
            'Berechnung Januar
            Dim P_h As Single = Q_h_max.Januar / 1000
            q_h_b_WE_Tag.Januar = Q_h_b_WE.Januar / Konstante.Anzahl_Tage.Januar / Bilanzanteil
            ' t_Nutz here counts non-usage hours. With 250 usage days a year, January allows at
            ' most 9.77 × 24 = 234.4 hours.
            t_Nutz.Januar = Nutzungstage.Januar * 24

            x_relativ.Januar = (q_h_b_WE_Tag.Januar / (P_h * 24))
            ' Example: x = 0.025 in January gives 0.5 × 234.4 = 117.2 hours, while any x above
            ' 0.05 gives the full 234.4.
            If x_relativ.Januar <= t_dauer Then
                Berechnung_Heizzeit_WE.Januar = t_Nutz.Januar * (x_relativ.Januar / t_dauer)
            Else
                Berechnung_Heizzeit_WE.Januar = t_Nutz.Januar
            End If

            'Berechnung Februar
            q_h_b_WE_Tag.Februar = Q_h_b_WE.Februar / Konstante.Anzahl_Tage.Februar / Bilanzanteil
            t_Nutz.Februar = Nutzungstage.Februar * 24

            x_relativ.Februar = (q_h_b_WE_Tag.Februar / (P_h * 24))
            If x_relativ.Februar <= t_dauer Then
                Berechnung_Heizzeit_WE.Februar = t_Nutz.Februar * (x_relativ.Februar / t_dauer)
            Else
                Berechnung_Heizzeit_WE.Februar = t_Nutz.Februar
            End If

            'Berechnung März
            q_h_b_WE_Tag.Maerz = Q_h_b_WE.Maerz / Konstante.Anzahl_Tage.Maerz / Bilanzanteil
            t_Nutz.Maerz = Nutzungstage.Maerz * 24

            x_relativ.Maerz = (q_h_b_WE_Tag.Maerz / (P_h * 24))
            If x_relativ.Maerz <= t_dauer Then
                Berechnung_Heizzeit_WE.Maerz = t_Nutz.Maerz * (x_relativ.Maerz / t_dauer)
            Else
                Berechnung_Heizzeit_WE.Maerz = t_Nutz.Maerz
            End If

            'Berechnung April
            q_h_b_WE_Tag.April = Q_h_b_WE.April / Konstante.Anzahl_Tage.April / Bilanzanteil
            t_Nutz.April = Nutzungstage.April * 24

            x_relativ.April = (q_h_b_WE_Tag.April / (P_h * 24))
            If x_relativ.April <= t_dauer Then
                Berechnung_Heizzeit_WE.April = t_Nutz.April * (x_relativ.April / t_dauer)
            Else
                Berechnung_Heizzeit_WE.April = t_Nutz.April
            End If

            'Berechnung Mai
            q_h_b_WE_Tag.Mai = Q_h_b_WE.Mai / Konstante.Anzahl_Tage.Mai / Bilanzanteil
            t_Nutz.Mai = Nutzungstage.Mai * 24

            x_relativ.Mai = (q_h_b_WE_Tag.Mai / (P_h * 24))
            If x_relativ.Mai <= t_dauer Then
                Berechnung_Heizzeit_WE.Mai = t_Nutz.Mai * (x_relativ.Mai / t_dauer)
            Else
                Berechnung_Heizzeit_WE.Mai = t_Nutz.Mai
            End If

            'Berechnung Juni
            q_h_b_WE_Tag.Juni = Q_h_b_WE.Juni / Konstante.Anzahl_Tage.Juni / Bilanzanteil
            t_Nutz.Juni = Nutzungstage.Juni * 24

            x_relativ.Juni = (q_h_b_WE_Tag.Juni / (P_h * 24))
            If x_relativ.Juni <= t_dauer Then
                Berechnung_Heizzeit_WE.Juni = t_Nutz.Juni * (x_relativ.Juni / t_dauer)
            Else
                Berechnung_Heizzeit_WE.Juni = t_Nutz.Juni
            End If

            'Berechnung Juli
            q_h_b_WE_Tag.Juli = Q_h_b_WE.Juli / Konstante.Anzahl_Tage.Juli / Bilanzanteil
            t_Nutz.Juli = Nutzungstage.Juli * 24

            x_relativ.Juli = (q_h_b_WE_Tag.Juli / (P_h * 24))
            If x_relativ.Juli <= t_dauer Then
                Berechnung_Heizzeit_WE.Juli = t_Nutz.Juli * (x_relativ.Juli / t_dauer)
            Else
                Berechnung_Heizzeit_WE.Juli = t_Nutz.Juli
            End If

            'Berechnung August
            q_h_b_WE_Tag.August = Q_h_b_WE.August / Konstante.Anzahl_Tage.August / Bilanzanteil
            t_Nutz.August = Nutzungstage.August * 24


            x_relativ.August = (q_h_b_WE_Tag.August / (P_h * 24))
            If x_relativ.August <= t_dauer Then
                Berechnung_Heizzeit_WE.August = t_Nutz.August * (x_relativ.August / t_dauer)
            Else
                Berechnung_Heizzeit_WE.August = t_Nutz.August
            End If

            'Berechnung September
            q_h_b_WE_Tag.September = Q_h_b_WE.September / Konstante.Anzahl_Tage.September / Bilanzanteil
            t_Nutz.September = Nutzungstage.September * 24

            x_relativ.September = (q_h_b_WE_Tag.September / (P_h * 24))
            If x_relativ.September <= t_dauer Then
                Berechnung_Heizzeit_WE.September = t_Nutz.September * (x_relativ.September / t_dauer)
            Else
                Berechnung_Heizzeit_WE.September = t_Nutz.September
            End If

            'Berechnung Oktober
            q_h_b_WE_Tag.Oktober = Q_h_b_WE.Oktober / Konstante.Anzahl_Tage.Oktober / Bilanzanteil
            t_Nutz.Oktober = Nutzungstage.Oktober * 24

            x_relativ.Oktober = (q_h_b_WE_Tag.Oktober / (P_h * 24))
            If x_relativ.Oktober <= t_dauer Then
                Berechnung_Heizzeit_WE.Oktober = t_Nutz.Oktober * (x_relativ.Oktober / t_dauer)
            Else
                Berechnung_Heizzeit_WE.Oktober = t_Nutz.Oktober
            End If

            'Berechnung November
            q_h_b_WE_Tag.November = Q_h_b_WE.November / Konstante.Anzahl_Tage.November / Bilanzanteil
            t_Nutz.November = Nutzungstage.November * 24

            x_relativ.November = (q_h_b_WE_Tag.November / (P_h * 24))
            If x_relativ.November <= t_dauer Then
                Berechnung_Heizzeit_WE.November = t_Nutz.November * (x_relativ.November / t_dauer)
            Else
                Berechnung_Heizzeit_WE.November = t_Nutz.November
            End If

            'Berechnung Dezember
            q_h_b_WE_Tag.Dezember = Q_h_b_WE.Dezember / Konstante.Anzahl_Tage.Dezember / Bilanzanteil
            t_Nutz.Dezember = Nutzungstage.Dezember * 24

            x_relativ.Dezember = (q_h_b_WE_Tag.Dezember / (P_h * 24))
            If x_relativ.Dezember <= t_dauer Then
                ' December follows the same rule. Months that have no non-usage days get 0 hours,
                ' whatever their demand.
                Berechnung_Heizzeit_WE.Dezember = t_Nutz.Dezember * (x_relativ.Dezember / t_dauer)
            Else
                Berechnung_Heizzeit_WE.Dezember = t_Nutz.Dezember
            End If
        Catch ex As Exception

        End Try
    End Function

#End Region

#Region "Berechnung der monatlichen Kühlzeit (DIN V 18599_2 (2025-12), Kap. 6.6.10)"
    ''' <summary>
    ''' Gives the cooling hours on usage days for each month. The daily operating window of the
    ''' ventilation system replaces the 24-hour day, the peak comes from the larger of the July and
    ''' September maxima, and the threshold is 0.15 instead of 0.05.
    ''' </summary>
    Function Berechnung_Kuehlzeit_Nutz(Q_c_b_Nutz As VarErgebnisse, Q_c_max As VarErgebnisse, Bilanzanteil As Single) As VarErgebnisse
        Berechnung_Kuehlzeit_Nutz = New VarErgebnisse
        Dim Nutzungstage As VarErgebnisse = Berechnung_Anzahl_Nutzungstage()
        ' The cooling threshold t_dauer of 0.15 means a month needs three times the relative
        ' demand of the heating case before it takes its full hours.
        Dim t_Nutz As VarErgebnisse : Dim t_dauer As Single = 0.15
        ' The daily cooling hours come from the RLT start and end times in the zone profile. They
        ' are worked out before the Try, so an exception here reaches the caller. The same value
        ' sets both the hour cap and the capacity that x is measured against.
        Dim t_Kueh_tag As Single = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis) 'als Dezimalzahl in h

        ' The line below takes P_c as the larger of the July and September maxima divided by 1000.
        ' It is also outside the Try, and the maxima for every other month are never read.
        Dim x_relativ As VarErgebnisse
        'Berechnung nach A.1.3.9
        Dim P_c As Single = Math.Max(Q_c_max.Juli, Q_c_max.September) / 1000

        ' The empty Catch leaves any month after a failure at its default value. q_c_b_Nutz_Tag is
        ' created with New inside the Try.
        Try
            'Berechnung Januar
            Dim q_c_b_Nutz_Tag As New VarErgebnisse
            ' As in heating, the monthly demand is spread over calendar days and divided by
            ' Bilanzanteil before it is compared.
            q_c_b_Nutz_Tag.Januar = Q_c_b_Nutz.Januar / Konstante.Anzahl_Tage.Januar / Bilanzanteil
            ' The cap is usage days times the daily operating hours. With 250 usage days and 12
            ' hours a day, January is capped at 21.23 × 12 = 254.8 hours.
            t_Nutz.Januar = Nutzungstage.Januar * t_Kueh_tag

            ' x is the daily demand as a share of P_c over the operating hours. Example: maxima of
            ' 8000 in July and 6000 in September give P_c = 8 and a capacity of 96, and a July
            ' demand of 1116 over 31 days gives 36, so x = 0.375, above 0.15, and July takes its
            ' full 254.8 hours.
            x_relativ.Januar = (q_c_b_Nutz_Tag.Januar / (P_c * t_Kueh_tag))
            ' Below the threshold the hours scale in a straight line. Example: a May demand of
            ' 223.2 over 31 days gives 7.2, x = 0.075, half of 0.15, so May gets 0.5 × 254.8 =
            ' 127.4 hours.
            If x_relativ.Januar <= t_dauer Then
                Berechnung_Kuehlzeit_Nutz.Januar = t_Nutz.Januar * (x_relativ.Januar / t_dauer)
            Else
                Berechnung_Kuehlzeit_Nutz.Januar = t_Nutz.Januar
            End If

            'Berechnung Februar
            q_c_b_Nutz_Tag.Februar = Q_c_b_Nutz.Februar / Konstante.Anzahl_Tage.Februar / Bilanzanteil
            t_Nutz.Februar = Nutzungstage.Februar * t_Kueh_tag

            x_relativ.Februar = (q_c_b_Nutz_Tag.Februar / (P_c * t_Kueh_tag))
            If x_relativ.Februar <= t_dauer Then
                Berechnung_Kuehlzeit_Nutz.Februar = t_Nutz.Februar * (x_relativ.Februar / t_dauer)
            Else
                Berechnung_Kuehlzeit_Nutz.Februar = t_Nutz.Februar
            End If

            'Berechnung März
            q_c_b_Nutz_Tag.Maerz = Q_c_b_Nutz.Maerz / Konstante.Anzahl_Tage.Maerz / Bilanzanteil
            t_Nutz.Maerz = Nutzungstage.Maerz * t_Kueh_tag

            x_relativ.Maerz = (q_c_b_Nutz_Tag.Maerz / (P_c * t_Kueh_tag))
            If x_relativ.Maerz <= t_dauer Then
                Berechnung_Kuehlzeit_Nutz.Maerz = t_Nutz.Maerz * (x_relativ.Maerz / t_dauer)
            Else
                Berechnung_Kuehlzeit_Nutz.Maerz = t_Nutz.Maerz
            End If

            'Berechnung April
            q_c_b_Nutz_Tag.April = Q_c_b_Nutz.April / Konstante.Anzahl_Tage.April / Bilanzanteil
            t_Nutz.April = Nutzungstage.April * t_Kueh_tag

            x_relativ.April = (q_c_b_Nutz_Tag.April / (P_c * t_Kueh_tag))
            If x_relativ.April <= t_dauer Then
                Berechnung_Kuehlzeit_Nutz.April = t_Nutz.April * (x_relativ.April / t_dauer)
            Else
                Berechnung_Kuehlzeit_Nutz.April = t_Nutz.April
            End If

            'Berechnung Mai
            q_c_b_Nutz_Tag.Mai = Q_c_b_Nutz.Mai / Konstante.Anzahl_Tage.Mai / Bilanzanteil
            t_Nutz.Mai = Nutzungstage.Mai * t_Kueh_tag

            x_relativ.Mai = (q_c_b_Nutz_Tag.Mai / (P_c * t_Kueh_tag))
            If x_relativ.Mai <= t_dauer Then
                Berechnung_Kuehlzeit_Nutz.Mai = t_Nutz.Mai * (x_relativ.Mai / t_dauer)
            Else
                Berechnung_Kuehlzeit_Nutz.Mai = t_Nutz.Mai
            End If

            'Berechnung Juni
            q_c_b_Nutz_Tag.Juni = Q_c_b_Nutz.Juni / Konstante.Anzahl_Tage.Juni / Bilanzanteil
            t_Nutz.Juni = Nutzungstage.Juni * t_Kueh_tag

            x_relativ.Juni = (q_c_b_Nutz_Tag.Juni / (P_c * t_Kueh_tag))
            If x_relativ.Juni <= t_dauer Then
                Berechnung_Kuehlzeit_Nutz.Juni = t_Nutz.Juni * (x_relativ.Juni / t_dauer)
            Else
                Berechnung_Kuehlzeit_Nutz.Juni = t_Nutz.Juni
            End If

            'Berechnung Juli
            q_c_b_Nutz_Tag.Juli = Q_c_b_Nutz.Juli / Konstante.Anzahl_Tage.Juli / Bilanzanteil
            t_Nutz.Juli = Nutzungstage.Juli * t_Kueh_tag

            x_relativ.Juli = (q_c_b_Nutz_Tag.Juli / (P_c * t_Kueh_tag))
            If x_relativ.Juli <= t_dauer Then
                Berechnung_Kuehlzeit_Nutz.Juli = t_Nutz.Juli * (x_relativ.Juli / t_dauer)
            Else
                Berechnung_Kuehlzeit_Nutz.Juli = t_Nutz.Juli
            End If

            'Berechnung August
            q_c_b_Nutz_Tag.August = Q_c_b_Nutz.August / Konstante.Anzahl_Tage.August / Bilanzanteil
            t_Nutz.August = Nutzungstage.August * t_Kueh_tag


            x_relativ.August = (q_c_b_Nutz_Tag.August / (P_c * t_Kueh_tag))
            If x_relativ.August <= t_dauer Then
                Berechnung_Kuehlzeit_Nutz.August = t_Nutz.August * (x_relativ.August / t_dauer)
            Else
                Berechnung_Kuehlzeit_Nutz.August = t_Nutz.August
            End If

            'Berechnung September
            q_c_b_Nutz_Tag.September = Q_c_b_Nutz.September / Konstante.Anzahl_Tage.September / Bilanzanteil
            t_Nutz.September = Nutzungstage.September * t_Kueh_tag

            x_relativ.September = (q_c_b_Nutz_Tag.September / (P_c * t_Kueh_tag))
            If x_relativ.September <= t_dauer Then
                Berechnung_Kuehlzeit_Nutz.September = t_Nutz.September * (x_relativ.September / t_dauer)
            Else
                Berechnung_Kuehlzeit_Nutz.September = t_Nutz.September
            End If

            'Berechnung Oktober
            q_c_b_Nutz_Tag.Oktober = Q_c_b_Nutz.Oktober / Konstante.Anzahl_Tage.Oktober / Bilanzanteil
            t_Nutz.Oktober = Nutzungstage.Oktober * t_Kueh_tag

            x_relativ.Oktober = (q_c_b_Nutz_Tag.Oktober / (P_c * t_Kueh_tag))
            If x_relativ.Oktober <= t_dauer Then
                Berechnung_Kuehlzeit_Nutz.Oktober = t_Nutz.Oktober * (x_relativ.Oktober / t_dauer)
            Else
                Berechnung_Kuehlzeit_Nutz.Oktober = t_Nutz.Oktober
            End If

            'Berechnung November
            q_c_b_Nutz_Tag.November = Q_c_b_Nutz.November / Konstante.Anzahl_Tage.November / Bilanzanteil
            t_Nutz.November = Nutzungstage.November * t_Kueh_tag

            x_relativ.November = (q_c_b_Nutz_Tag.November / (P_c * t_Kueh_tag))
            If x_relativ.November <= t_dauer Then
                Berechnung_Kuehlzeit_Nutz.November = t_Nutz.November * (x_relativ.November / t_dauer)
            Else
                Berechnung_Kuehlzeit_Nutz.November = t_Nutz.November
            End If

            'Berechnung Dezember
            q_c_b_Nutz_Tag.Dezember = Q_c_b_Nutz.Dezember / Konstante.Anzahl_Tage.Dezember / Bilanzanteil
            t_Nutz.Dezember = Nutzungstage.Dezember * t_Kueh_tag

            x_relativ.Dezember = (q_c_b_Nutz_Tag.Dezember / (P_c * t_Kueh_tag))
            ' December uses the same P_c and daily operating hours as every other month, so only
            ' its own demand and usage days make its result different.
            If x_relativ.Dezember <= t_dauer Then
                Berechnung_Kuehlzeit_Nutz.Dezember = t_Nutz.Dezember * (x_relativ.Dezember / t_dauer)
            Else
                Berechnung_Kuehlzeit_Nutz.Dezember = t_Nutz.Dezember
            End If
        Catch ex As Exception

        End Try

    End Function
#End Region

End Class
