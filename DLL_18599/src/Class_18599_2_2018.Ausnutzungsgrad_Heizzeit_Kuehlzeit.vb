' Computes monthly balance values for a zone: the utilisation factor of heat sinks for heating or
' cooling, the split of each month into usage and non-usage days, and from these the heating hours
' in usage and non-usage periods and the cooling hours in the usage period. The day-split methods
' read the zone's usage profile from DLL_Zone and month lengths from Konstante, and each of the
' three time methods calls one of them first, so the profile must be filled before these run. Each
' time method turns a month's demand into a daily value and compares it with one peak load over
' the available hours. When that ratio is at or below a fixed threshold, the hours are cut
' linearly. All methods repeat one block per month, so a rule change must be made in all twelve
' blocks; errors inside the Try blocks are caught and a partly filled result is returned.
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2018

    ''' <summary>
    ''' Berechnung des mittleren Ausnutzungsgrad für den Verlust
    ''' </summary>
    ''' <param name="Nutzung">Informationsobjekt zur Nutzung</param>
    ''' <param name="Q_sink">Summe der monatlichen Wärmesenken</param>
    ''' <param name="Q_source">Summe der monatlichen Wärmequellen</param>
    ''' <param name="Klima">Heizung =false; Kühlung=true</param>
    ''' <returns>mittlerer Ausnutzungsgrad für Wärmeverlust (eta)</returns>
    Public Function Berechnung_Ausnutzungsgrad(Nutzung As VarNutzung, Q_sink As VarErgebnisse, Q_source As VarErgebnisse, Klima As Boolean) As VarErgebnisse
        ' Builds eta month by month from the ratio of sources to sinks and an exponent a taken
        ' from the zone's time constant. The Klima flag picks which upper clamp is applied
        ' afterwards. Months whose sink sum is zero or negative get eta = 0 instead of a ratio.
        ' Ergebnis is created before the Try, so a failure in any month still returns the months
        ' already finished, with later months left at their default values.
        Dim Ergebnis As New VarErgebnisse
        Try
            ' Berechnung der Zeitkonstante
            Dim Zeitkonstante As Single = Berechnung_Zeitkonstante(Nutzung)

            'Berechnung von a
            Dim a As Single = 1 + Zeitkonstante / 16
            ' gamma keeps the source-to-sink ratio for each month and is used only inside this
            ' method. The exponent a above rises with the time constant: a constant of 0 gives a =
            ' 1, a constant of 16 gives a = 2, and 32 gives a = 3.
            Dim gamma As New VarErgebnisse

            'Berechnung für jeden Monat
            If Q_sink.Januar > 0 Then
                ' The ratio is formed only when the sink sum is positive, so this division never
                ' divides by zero. The source sum is used exactly as passed in.
                gamma.Januar = Q_source.Januar / Q_sink.Januar
                'Bedingung für Gleichung
                If gamma.Januar = 1 Then
                    ' At gamma = 1 the general formula becomes 0/0, so its limit a/(a+1) is used
                    ' instead; with a = 3 this gives 0.75. Only an exact match with 1 takes this
                    ' branch, and values merely close to 1 go through the general formula.
                    Ergebnis.Januar = a / (a + 1)
                Else
                    ' Worked example with a = 3: gamma 0.5 gives (1 - 0.125) / (1 - 0.0625) =
                    ' 0.933, and gamma 2 gives (1 - 8) / (1 - 16) = 0.467. A larger source share
                    ' therefore lowers eta. The clamps that follow are checked only after this
                    ' value is set.
                    Ergebnis.Januar = (1 - gamma.Januar ^ a) / (1 - gamma.Januar ^ (a + 1))
                End If
                'Bedingung für eta            'bei Heizung
                If Klima = False Then
                    'Bei einer Heizung darf eta nicht größer 1/gamma sein.
                    If 1 - Ergebnis.Januar * gamma.Januar < 0.01 Then Ergebnis.Januar = 1 / gamma.Januar

                    'bei Kühlung
                Else
                    'Bei einer Kühlung darf eta nicht gröer 1 sein.
                    If (1 - Ergebnis.Januar) * gamma.Januar < 0.01 Then Ergebnis.Januar = 1
                End If
            Else
                ' A month with no positive sink gets eta = 0, and its gamma stays at the default
                ' because no ratio was formed.
                Ergebnis.Januar = 0
            End If

            ' February and every later month repeat the January block exactly, changing only the
            ' month field, so the same rules and examples apply to each of them.
            If Q_sink.Februar > 0 Then
                ' Heating clamp, traced for a = 3 and gamma 10: the formula gives (1 - 1000) / (1
                ' - 10000) = 0.0999. Then 1 - 0.0999 * 10 = 0.001 is below 0.01, so eta is
                ' replaced by 1/gamma = 0.1. The product eta * gamma therefore stays below 1 by
                ' more than 0.01 or is set to exactly 1.
                gamma.Februar = Q_source.Februar / Q_sink.Februar
                'Bedingung für Gleichung
                If gamma.Februar = 1 Then
                    ' Cooling clamp, traced for a = 3 and gamma 0.1: the formula gives 0.999 /
                    ' 0.9999 = 0.9991. Then (1 - 0.9991) * 0.1 = 0.00009 is below 0.01, so eta
                    ' becomes 1. The same gamma under heating keeps 0.9991, because 1 - 0.0999 is
                    ' far above 0.01.
                    Ergebnis.Februar = a / (a + 1)
                Else
                    ' Small sources relative to sinks push eta toward 1. In the heating case,
                    ' large sources push eta toward 1/gamma.
                    Ergebnis.Februar = (1 - gamma.Februar ^ a) / (1 - gamma.Februar ^ (a + 1))
                End If
                'Bedingung für eta            'bei Heizung
                If Klima = False Then
                    'Bei einer Heizung darf eta nicht größer 1/gamma sein.
                    If 1 - Ergebnis.Februar * gamma.Februar < 0.01 Then Ergebnis.Februar = 1 / gamma.Februar

                    'bei Kühlung
                Else
                    'Bei einer Kühlung darf eta nicht gröer 1 sein.
                    If (1 - Ergebnis.Februar) * gamma.Februar < 0.01 Then Ergebnis.Februar = 1
                End If
            Else
                Ergebnis.Februar = 0
            End If


            If Q_sink.Maerz > 0 Then
                gamma.Maerz = Q_source.Maerz / Q_sink.Maerz
                'Bedingung für Gleichung
                If gamma.Maerz = 1 Then
                    Ergebnis.Maerz = a / (a + 1)
                Else
                    Ergebnis.Maerz = (1 - gamma.Maerz ^ a) / (1 - gamma.Maerz ^ (a + 1))
                End If
                'Bedingung für eta            'bei Heizung
                If Klima = False Then
                    'Bei einer Heizung darf eta nicht größer 1/gamma sein.
                    If 1 - Ergebnis.Maerz * gamma.Maerz < 0.01 Then Ergebnis.Maerz = 1 / gamma.Maerz

                    'bei Kühlung
                Else
                    'Bei einer Kühlung darf eta nicht gröer 1 sein.
                    If (1 - Ergebnis.Maerz) * gamma.Maerz < 0.01 Then Ergebnis.Maerz = 1
                End If
            Else
                Ergebnis.Maerz = 0
            End If


            If Q_sink.April > 0 Then
                gamma.April = Q_source.April / Q_sink.April
                'Bedingung für Gleichung
                If gamma.April = 1 Then
                    Ergebnis.April = a / (a + 1)
                Else
                    Ergebnis.April = (1 - gamma.April ^ a) / (1 - gamma.April ^ (a + 1))
                End If
                'Bedingung für eta            'bei Heizung
                If Klima = False Then
                    'Bei einer Heizung darf eta nicht größer 1/gamma sein.
                    If 1 - Ergebnis.April * gamma.April < 0.01 Then Ergebnis.April = 1 / gamma.April

                    'bei Kühlung
                Else
                    'Bei einer Kühlung darf eta nicht gröer 1 sein.
                    If (1 - Ergebnis.April) * gamma.April < 0.01 Then Ergebnis.April = 1
                End If
            Else
                Ergebnis.April = 0
            End If


            If Q_sink.Mai > 0 Then
                gamma.Mai = Q_source.Mai / Q_sink.Mai
                'Bedingung für Gleichung
                If gamma.Mai = 1 Then
                    Ergebnis.Mai = a / (a + 1)
                Else
                    Ergebnis.Mai = (1 - gamma.Mai ^ a) / (1 - gamma.Mai ^ (a + 1))
                End If
                'Bedingung für eta            'bei Heizung
                If Klima = False Then
                    'Bei einer Heizung darf eta nicht größer 1/gamma sein.
                    If 1 - Ergebnis.Mai * gamma.Mai < 0.01 Then Ergebnis.Mai = 1 / gamma.Mai

                    'bei Kühlung
                Else
                    'Bei einer Kühlung darf eta nicht gröer 1 sein.
                    If (1 - Ergebnis.Mai) * gamma.Mai < 0.01 Then Ergebnis.Mai = 1
                End If
            Else
                Ergebnis.Mai = 0
            End If


            If Q_sink.Juni > 0 Then
                gamma.Juni = Q_source.Juni / Q_sink.Juni
                'Bedingung für Gleichung
                If gamma.Juni = 1 Then
                    Ergebnis.Juni = a / (a + 1)
                Else
                    Ergebnis.Juni = (1 - gamma.Juni ^ a) / (1 - gamma.Juni ^ (a + 1))
                End If
                'Bedingung für eta            'bei Heizung
                If Klima = False Then
                    'Bei einer Heizung darf eta nicht größer 1/gamma sein.
                    If 1 - Ergebnis.Juni * gamma.Juni < 0.01 Then Ergebnis.Juni = 1 / gamma.Juni

                    'bei Kühlung
                Else
                    'Bei einer Kühlung darf eta nicht gröer 1 sein.
                    If (1 - Ergebnis.Juni) * gamma.Juni < 0.01 Then Ergebnis.Juni = 1
                End If
            Else
                Ergebnis.Juni = 0
            End If


            If Q_sink.Juli > 0 Then
                gamma.Juli = Q_source.Juli / Q_sink.Juli
                'Bedingung für Gleichung
                If gamma.Juli = 1 Then
                    Ergebnis.Juli = a / (a + 1)
                Else
                    Ergebnis.Juli = (1 - gamma.Juli ^ a) / (1 - gamma.Juli ^ (a + 1))
                End If
                'Bedingung für eta            'bei Heizung
                If Klima = False Then
                    'Bei einer Heizung darf eta nicht größer 1/gamma sein.
                    If 1 - Ergebnis.Juli * gamma.Juli < 0.01 Then Ergebnis.Juli = 1 / gamma.Juli

                    'bei Kühlung
                Else
                    'Bei einer Kühlung darf eta nicht gröer 1 sein.
                    If (1 - Ergebnis.Juli) * gamma.Juli < 0.01 Then Ergebnis.Juli = 1
                End If
            Else
                Ergebnis.Juli = 0
            End If


            If Q_sink.August > 0 Then
                gamma.August = Q_source.August / Q_sink.August
                'Bedingung für Gleichung
                If gamma.August = 1 Then
                    Ergebnis.August = a / (a + 1)
                Else
                    Ergebnis.August = (1 - gamma.August ^ a) / (1 - gamma.August ^ (a + 1))
                End If
                'Bedingung für eta            'bei Heizung
                If Klima = False Then
                    'Bei einer Heizung darf eta nicht größer 1/gamma sein.
                    If 1 - Ergebnis.August * gamma.August < 0.01 Then Ergebnis.August = 1 / gamma.August

                    'bei Kühlung
                Else
                    'Bei einer Kühlung darf eta nicht gröer 1 sein.
                    If (1 - Ergebnis.August) * gamma.August < 0.01 Then Ergebnis.August = 1
                End If
            Else
                Ergebnis.August = 0
            End If


            If Q_sink.September > 0 Then
                gamma.September = Q_source.September / Q_sink.September
                'Bedingung für Gleichung
                If gamma.September = 1 Then
                    Ergebnis.September = a / (a + 1)
                Else
                    Ergebnis.September = (1 - gamma.September ^ a) / (1 - gamma.September ^ (a + 1))
                End If
                'Bedingung für eta            'bei Heizung
                If Klima = False Then
                    'Bei einer Heizung darf eta nicht größer 1/gamma sein.
                    If 1 - Ergebnis.September * gamma.September < 0.01 Then Ergebnis.September = 1 / gamma.September

                    'bei Kühlung
                Else
                    'Bei einer Kühlung darf eta nicht gröer 1 sein.
                    If (1 - Ergebnis.September) * gamma.September < 0.01 Then Ergebnis.September = 1
                End If
            Else
                Ergebnis.September = 0
            End If


            If Q_sink.Oktober > 0 Then
                gamma.Oktober = Q_source.Oktober / Q_sink.Oktober
                'Bedingung für Gleichung
                If gamma.Oktober = 1 Then
                    Ergebnis.Oktober = a / (a + 1)
                Else
                    Ergebnis.Oktober = (1 - gamma.Oktober ^ a) / (1 - gamma.Oktober ^ (a + 1))
                End If
                'Bedingung für eta            'bei Heizung
                If Klima = False Then
                    'Bei einer Heizung darf eta nicht größer 1/gamma sein.
                    If 1 - Ergebnis.Oktober * gamma.Oktober < 0.01 Then Ergebnis.Oktober = 1 / gamma.Oktober

                    'bei Kühlung
                Else
                    'Bei einer Kühlung darf eta nicht gröer 1 sein.
                    If (1 - Ergebnis.Oktober) * gamma.Oktober < 0.01 Then Ergebnis.Oktober = 1
                End If
            Else
                Ergebnis.Oktober = 0
            End If


            If Q_sink.November > 0 Then
                gamma.November = Q_source.November / Q_sink.November
                'Bedingung für Gleichung
                If gamma.November = 1 Then
                    Ergebnis.November = a / (a + 1)
                Else
                    Ergebnis.November = (1 - gamma.November ^ a) / (1 - gamma.November ^ (a + 1))
                End If
                'Bedingung für eta            'bei Heizung
                If Klima = False Then
                    'Bei einer Heizung darf eta nicht größer 1/gamma sein.
                    If 1 - Ergebnis.November * gamma.November < 0.01 Then Ergebnis.November = 1 / gamma.November

                    'bei Kühlung
                Else
                    'Bei einer Kühlung darf eta nicht gröer 1 sein.
                    If (1 - Ergebnis.November) * gamma.November < 0.01 Then Ergebnis.November = 1
                End If
            Else
                Ergebnis.November = 0
            End If


            If Q_sink.Dezember > 0 Then
                gamma.Dezember = Q_source.Dezember / Q_sink.Dezember
                'Bedingung für Gleichung
                If gamma.Dezember = 1 Then
                    Ergebnis.Dezember = a / (a + 1)
                Else
                    Ergebnis.Dezember = (1 - gamma.Dezember ^ a) / (1 - gamma.Dezember ^ (a + 1))
                End If
                'Bedingung für eta            'bei Heizung
                If Klima = False Then
                    'Bei einer Heizung darf eta nicht größer 1/gamma sein.
                    If 1 - Ergebnis.Dezember * gamma.Dezember < 0.01 Then Ergebnis.Dezember = 1 / gamma.Dezember

                    'bei Kühlung
                Else
                    'Bei einer Kühlung darf eta nicht gröer 1 sein.
                    If (1 - Ergebnis.Dezember) * gamma.Dezember < 0.01 Then Ergebnis.Dezember = 1
                End If
            Else
                ' December closes the last block; no step combines the months, so each month's eta
                ' depends only on that month's two sums and the shared a.
                Ergebnis.Dezember = 0
            End If
        Catch ex As Exception
            ' The message box shows the message and the stack trace, and execution then continues
            ' to the Return below rather than passing the exception on.
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try
        ' The caller cannot tell a complete result from one cut short by an exception, except
        ' through the message box.
        Return Ergebnis
    End Function

    ''' <summary>
    ''' Berechnung der Anzahl der Nutzungstage pro Monat
    ''' </summary>
    ''' <returns>Anzahl der Nutzungstage pro Monat</returns>
    Public Function Berechnung_Anzahl_Nutzungstage() As VarErgebnisse
        ' Spreads the profile's yearly usage days over the months in proportion to each month's
        ' length, using a fixed 365-day year. Example: 250 usage days and a 31-day January give
        ' 250 / 365 * 31 = 21.23 days. Results are fractional days, not whole days.
        Dim Ergebnisse As VarErgebnisse
        ' Any exception here is swallowed without notice, and the structure is returned with
        ' whatever months were set before the failure.
        Try
            'Anzahl der Nutzungstage pro Jahr (Anzahl Jahrestage x Anteil der Nutzungstage am Jahr)
            Ergebnisse.Januar = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Januar
            Ergebnisse.Februar = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Februar
            Ergebnisse.Maerz = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Maerz
            Ergebnisse.April = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.April
            Ergebnisse.Mai = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Mai
            Ergebnisse.Juni = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Juni
            Ergebnisse.Juli = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Juli
            Ergebnisse.August = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.August
            Ergebnisse.September = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.September
            Ergebnisse.Oktober = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Oktober
            Ergebnisse.November = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.November
            Ergebnisse.Dezember = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Dezember
        Catch ex As Exception

        End Try
        ' The usage-day and non-usage-day methods divide each month's days between them, and both
        ' are recomputed from DLL_Zone on every call.
        Return Ergebnisse
    End Function

    ''' <summary>
    ''' Berechnung der Anzahl der Nichtnutzungstage pro Monat
    ''' </summary>
    ''' <returns>Anzahl der Nichtnutzungstage pro Monat</returns>
    Public Function Berechnung_Anzahl_Nichtnutzungstage() As VarErgebnisse
        ' Gives the rest of each month after the usage share is removed. With 250 usage days,
        ' January becomes 31 - 21.23 = 9.77 days. A profile with 0 usage days gives whole months,
        ' and one with 365 gives zero in every month.
        Dim Ergebnisse As VarErgebnisse
        Try
            'Anzahl der Nichtnutzungstage pro Jahr (Anzahl Jahrestage x Anteil der Nichtnutzungstage am Jahr)
            Ergebnisse.Januar = Konstante.Anzahl_Tage.Januar - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Januar
            Ergebnisse.Februar = Konstante.Anzahl_Tage.Februar - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Februar
            Ergebnisse.Maerz = Konstante.Anzahl_Tage.Maerz - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Maerz
            Ergebnisse.April = Konstante.Anzahl_Tage.April - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.April
            Ergebnisse.Mai = Konstante.Anzahl_Tage.Mai - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Mai
            Ergebnisse.Juni = Konstante.Anzahl_Tage.Juni - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Juni
            Ergebnisse.Juli = Konstante.Anzahl_Tage.Juli - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Juli
            Ergebnisse.August = Konstante.Anzahl_Tage.August - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.August
            Ergebnisse.September = Konstante.Anzahl_Tage.September - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.September
            Ergebnisse.Oktober = Konstante.Anzahl_Tage.Oktober - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Oktober
            Ergebnisse.November = Konstante.Anzahl_Tage.November - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.November
            Ergebnisse.Dezember = Konstante.Anzahl_Tage.Dezember - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Dezember
        Catch ex As Exception

        End Try
        ' For every month, this result plus that of Berechnung_Anzahl_Nutzungstage adds up to the
        ' month length in Konstante.Anzahl_Tage.
        Return Ergebnisse
    End Function

    ''' <summary>
    ''' Computes the monthly heating hours in the usage period. The available hours are usage days
    ''' times 24, and they are cut back in proportion when the daily heating demand is small
    ''' compared with the peak over a full day. Q_h_b_Nutz holds monthly demand, Q_h_max the peak,
    ''' and Bilanzanteil the share by which each daily demand is divided.
    ''' </summary>
    Public Function Berechnung_Heizzeit_Nutz(Q_h_b_Nutz As VarErgebnisse, Q_h_max As VarErgebnisse, Bilanzanteil As Single) As VarErgebnisse
        Dim Ergebnisse As VarErgebnisse
        ' The usage days are fetched outside the Try, so a failure while building them reaches the
        ' caller instead of being swallowed here.
        Dim t_Nutz As VarErgebnisse = Berechnung_Anzahl_Nutzungstage()
        Dim t_hc_i As New VarErgebnisse
        ' The threshold for the load ratio: at or below 0.05 the hours are reduced, and above it
        ' the full hours are kept.
        Dim Korr_Faktor As Single = 0.05
        Dim HLF As New VarErgebnisse
        Dim Q_h_b_month As New VarErgebnisse
        Try

            ' Only January's value of Q_h_max is read, divided by 1000. That one peak serves as
            ' the reference for all twelve months.
            Dim Q_h_max_watt As Single = Q_h_max.Januar / 1000

            'Berechnung für Januar
            Q_h_b_month.Januar = Q_h_b_Nutz.Januar / Konstante.Anzahl_Tage.Januar / Bilanzanteil
            ' Heating is counted as possible around the clock, so the usage days are turned into
            ' hours by multiplying by 24.
            t_hc_i.Januar = t_Nutz.Januar * 24
            ' The ratio compares the month's daily demand with what the peak would supply over 24
            ' hours. If the peak is zero, the ratio becomes Infinity or NaN rather than raising an
            ' error. Neither passes the <= test, so the month gets its full hours.
            HLF.Januar = Q_h_b_month.Januar / (Q_h_max_watt * 24)
            If HLF.Januar <= Korr_Faktor Then
                ' Example: 21.23 usage days give 509.6 h. A daily demand of 1000 against a peak of
                ' 1000 gives 1000 / 24000 = 0.0417, and 0.0417 / 0.05 = 0.833, so 509.6 * 0.833 =
                ' 424.6 h. At exactly 0.05 both branches give the same hours, so the result has no
                ' jump at the threshold.
                Ergebnisse.Januar = t_hc_i.Januar * (HLF.Januar / Korr_Faktor)
            Else
                ' Above the threshold the month keeps all of its usage hours, regardless of how
                ' far the ratio exceeds 0.05.
                Ergebnisse.Januar = t_hc_i.Januar
            End If

            'Berechnung für Februar
            Q_h_b_month.Februar = Q_h_b_Nutz.Februar / Konstante.Anzahl_Tage.Februar / Bilanzanteil
            t_hc_i.Februar = t_Nutz.Februar * 24
            HLF.Februar = Q_h_b_month.Februar / (Q_h_max_watt * 24)
            If HLF.Februar <= Korr_Faktor Then
                Ergebnisse.Februar = t_hc_i.Februar * (HLF.Februar / Korr_Faktor)
            Else
                Ergebnisse.Februar = t_hc_i.Februar
            End If

            'Berechnung für Maerz
            Q_h_b_month.Maerz = Q_h_b_Nutz.Maerz / Konstante.Anzahl_Tage.Maerz / Bilanzanteil
            t_hc_i.Maerz = t_Nutz.Maerz * 24
            HLF.Maerz = Q_h_b_month.Maerz / (Q_h_max_watt * 24)
            If HLF.Maerz <= Korr_Faktor Then
                Ergebnisse.Maerz = t_hc_i.Maerz * (HLF.Maerz / Korr_Faktor)
            Else
                Ergebnisse.Maerz = t_hc_i.Maerz
            End If

            'Berechnung für April
            Q_h_b_month.April = Q_h_b_Nutz.April / Konstante.Anzahl_Tage.April / Bilanzanteil
            t_hc_i.April = t_Nutz.April * 24
            HLF.April = Q_h_b_month.April / (Q_h_max_watt * 24)
            If HLF.April <= Korr_Faktor Then
                Ergebnisse.April = t_hc_i.April * (HLF.April / Korr_Faktor)
            Else
                Ergebnisse.April = t_hc_i.April
            End If

            'Berechnung für Mai
            Q_h_b_month.Mai = Q_h_b_Nutz.Mai / Konstante.Anzahl_Tage.Mai / Bilanzanteil
            t_hc_i.Mai = t_Nutz.Mai * 24
            HLF.Mai = Q_h_b_month.Mai / (Q_h_max_watt * 24)
            If HLF.Mai <= Korr_Faktor Then
                Ergebnisse.Mai = t_hc_i.Mai * (HLF.Mai / Korr_Faktor)
            Else
                Ergebnisse.Mai = t_hc_i.Mai
            End If

            'Berechnung für Juni
            Q_h_b_month.Juni = Q_h_b_Nutz.Juni / Konstante.Anzahl_Tage.Juni / Bilanzanteil
            t_hc_i.Juni = t_Nutz.Juni * 24
            HLF.Juni = Q_h_b_month.Juni / (Q_h_max_watt * 24)
            If HLF.Juni <= Korr_Faktor Then
                Ergebnisse.Juni = t_hc_i.Juni * (HLF.Juni / Korr_Faktor)
            Else
                Ergebnisse.Juni = t_hc_i.Juni
            End If

            'Berechnung für Juli
            Q_h_b_month.Juli = Q_h_b_Nutz.Juli / Konstante.Anzahl_Tage.Juli / Bilanzanteil
            t_hc_i.Juli = t_Nutz.Juli * 24
            HLF.Juli = Q_h_b_month.Juli / (Q_h_max_watt * 24)
            If HLF.Juli <= Korr_Faktor Then
                Ergebnisse.Juli = t_hc_i.Juli * (HLF.Juli / Korr_Faktor)
            Else
                Ergebnisse.Juli = t_hc_i.Juli
            End If

            'Berechnung für August
            Q_h_b_month.August = Q_h_b_Nutz.August / Konstante.Anzahl_Tage.August / Bilanzanteil
            t_hc_i.August = t_Nutz.August * 24
            HLF.August = Q_h_b_month.August / (Q_h_max_watt * 24)
            If HLF.August <= Korr_Faktor Then
                Ergebnisse.August = t_hc_i.August * (HLF.August / Korr_Faktor)
            Else
                Ergebnisse.August = t_hc_i.August
            End If

            'Berechnung für September
            Q_h_b_month.September = Q_h_b_Nutz.September / Konstante.Anzahl_Tage.September / Bilanzanteil
            t_hc_i.September = t_Nutz.September * 24
            HLF.September = Q_h_b_month.September / (Q_h_max_watt * 24)
            If HLF.September <= Korr_Faktor Then
                Ergebnisse.September = t_hc_i.September * (HLF.September / Korr_Faktor)
            Else
                Ergebnisse.September = t_hc_i.September
            End If

            'Berechnung für Oktober
            Q_h_b_month.Oktober = Q_h_b_Nutz.Oktober / Konstante.Anzahl_Tage.Oktober / Bilanzanteil
            t_hc_i.Oktober = t_Nutz.Oktober * 24
            HLF.Oktober = Q_h_b_month.Oktober / (Q_h_max_watt * 24)
            If HLF.Oktober <= Korr_Faktor Then
                Ergebnisse.Oktober = t_hc_i.Oktober * (HLF.Oktober / Korr_Faktor)
            Else
                Ergebnisse.Oktober = t_hc_i.Oktober
            End If

            'Berechnung für November
            Q_h_b_month.November = Q_h_b_Nutz.November / Konstante.Anzahl_Tage.November / Bilanzanteil
            t_hc_i.November = t_Nutz.November * 24
            HLF.November = Q_h_b_month.November / (Q_h_max_watt * 24)
            If HLF.November <= Korr_Faktor Then
                Ergebnisse.November = t_hc_i.November * (HLF.November / Korr_Faktor)
            Else
                Ergebnisse.November = t_hc_i.November
            End If

            'Berechnung für Dezember
            Q_h_b_month.Dezember = Q_h_b_Nutz.Dezember / Konstante.Anzahl_Tage.Dezember / Bilanzanteil
            t_hc_i.Dezember = t_Nutz.Dezember * 24
            HLF.Dezember = Q_h_b_month.Dezember / (Q_h_max_watt * 24)
            If HLF.Dezember <= Korr_Faktor Then
                ' A demand of zero gives a ratio of 0 and therefore zero heating hours. A negative
                ' demand gives negative hours, because nothing clamps the value.
                Ergebnisse.Dezember = t_hc_i.Dezember * (HLF.Dezember / Korr_Faktor)
            Else
                Ergebnisse.Dezember = t_hc_i.Dezember
            End If
        Catch ex As Exception

        End Try
        ' If an exception occurs inside the Try, it is swallowed without notice, and the months
        ' set before it are returned.
        Return Ergebnisse
    End Function

    ''' <summary>
    ''' Berechnung der Heizzeit im Nichtnutzungszeitraum
    ''' </summary>
    ''' <param name="Q_h_b_WE">monatlicher Transmissionswärmebedarf in Watt</param>
    ''' <param name="Q_h_max">maximaler Transmissionswärmebedarf in kW</param>
    ''' <param name="Bilanzanteil">Anteil der beheizten Fläche an der System-Wohn-/Nutzfläche</param>
    ''' <returns>monatliche Heizzeit im Nichtnutzungszeitraum</returns>
    Public Function Berechnung_Heizzeit_WE(Q_h_b_WE As VarErgebnisse, Q_h_max As VarErgebnisse, Bilanzanteil As Single) As VarErgebnisse
        ' Follows the same steps as Berechnung_Heizzeit_Nutz with the same 0.05 threshold and the
        ' same January-only peak. The only difference is that the available hours come from the
        ' non-usage days, so the usage and non-usage results split the month's hours between them.
        Dim Ergebnisse As VarErgebnisse
        ' As in the usage variant, the non-usage days are computed before the Try, so a failure
        ' there reaches the caller.
        Dim t_WE As VarErgebnisse = Berechnung_Anzahl_Nichtnutzungstage()
        Dim t_hc_i As New VarErgebnisse
        Dim Korr_Faktor As Single = 0.05
        Dim HLF As New VarErgebnisse
        Dim Q_h_b_month As New VarErgebnisse
        Try

            ' This is January's peak again, divided by 1000, used as the reference for every month
            ' of the non-usage period as well.
            Dim Q_h_max_watt As Single = Q_h_max.Januar / 1000

            'Berechnung für Januar
            Q_h_b_month.Januar = Q_h_b_WE.Januar / Konstante.Anzahl_Tage.Januar / Bilanzanteil
            t_hc_i.Januar = t_WE.Januar * 24
            ' The daily demand is compared with the peak over 24 hours, just as in the usage
            ' period, so a zero peak again yields the full hours.
            HLF.Januar = Q_h_b_month.Januar / (Q_h_max_watt * 24)
            If HLF.Januar <= Korr_Faktor Then
                ' Example: 9.77 non-usage days give 234.5 h. A ratio of 0.025 halves this to 117.2
                ' h.
                Ergebnisse.Januar = t_hc_i.Januar * (HLF.Januar / Korr_Faktor)
            Else
                Ergebnisse.Januar = t_hc_i.Januar
            End If

            'Berechnung für Februar
            Q_h_b_month.Februar = Q_h_b_WE.Februar / Konstante.Anzahl_Tage.Februar / Bilanzanteil
            t_hc_i.Februar = t_WE.Februar * 24
            HLF.Februar = Q_h_b_month.Februar / (Q_h_max_watt * 24)
            If HLF.Februar <= Korr_Faktor Then
                Ergebnisse.Februar = t_hc_i.Februar * (HLF.Februar / Korr_Faktor)
            Else
                Ergebnisse.Februar = t_hc_i.Februar
            End If

            'Berechnung für Maerz
            Q_h_b_month.Maerz = Q_h_b_WE.Maerz / Konstante.Anzahl_Tage.Maerz / Bilanzanteil
            t_hc_i.Maerz = t_WE.Maerz * 24
            HLF.Maerz = Q_h_b_month.Maerz / (Q_h_max_watt * 24)
            If HLF.Maerz <= Korr_Faktor Then
                Ergebnisse.Maerz = t_hc_i.Maerz * (HLF.Maerz / Korr_Faktor)
            Else
                Ergebnisse.Maerz = t_hc_i.Maerz
            End If

            'Berechnung für April
            Q_h_b_month.April = Q_h_b_WE.April / Konstante.Anzahl_Tage.April / Bilanzanteil
            t_hc_i.April = t_WE.April * 24
            HLF.April = Q_h_b_month.April / (Q_h_max_watt * 24)
            If HLF.April <= Korr_Faktor Then
                Ergebnisse.April = t_hc_i.April * (HLF.April / Korr_Faktor)
            Else
                Ergebnisse.April = t_hc_i.April
            End If

            'Berechnung für Mai
            Q_h_b_month.Mai = Q_h_b_WE.Mai / Konstante.Anzahl_Tage.Mai / Bilanzanteil
            t_hc_i.Mai = t_WE.Mai * 24
            HLF.Mai = Q_h_b_month.Mai / (Q_h_max_watt * 24)
            If HLF.Mai <= Korr_Faktor Then
                Ergebnisse.Mai = t_hc_i.Mai * (HLF.Mai / Korr_Faktor)
            Else
                Ergebnisse.Mai = t_hc_i.Mai
            End If

            'Berechnung für Juni
            Q_h_b_month.Juni = Q_h_b_WE.Juni / Konstante.Anzahl_Tage.Juni / Bilanzanteil
            t_hc_i.Juni = t_WE.Juni * 24
            HLF.Juni = Q_h_b_month.Juni / (Q_h_max_watt * 24)
            If HLF.Juni <= Korr_Faktor Then
                Ergebnisse.Juni = t_hc_i.Juni * (HLF.Juni / Korr_Faktor)
            Else
                Ergebnisse.Juni = t_hc_i.Juni
            End If

            'Berechnung für Juli
            Q_h_b_month.Juli = Q_h_b_WE.Juli / Konstante.Anzahl_Tage.Juli / Bilanzanteil
            t_hc_i.Juli = t_WE.Juli * 24
            HLF.Juli = Q_h_b_month.Juli / (Q_h_max_watt * 24)
            If HLF.Juli <= Korr_Faktor Then
                Ergebnisse.Juli = t_hc_i.Juli * (HLF.Juli / Korr_Faktor)
            Else
                Ergebnisse.Juli = t_hc_i.Juli
            End If

            'Berechnung für August
            Q_h_b_month.August = Q_h_b_WE.August / Konstante.Anzahl_Tage.August / Bilanzanteil
            t_hc_i.August = t_WE.August * 24
            HLF.August = Q_h_b_month.August / (Q_h_max_watt * 24)
            If HLF.August <= Korr_Faktor Then
                Ergebnisse.August = t_hc_i.August * (HLF.August / Korr_Faktor)
            Else
                Ergebnisse.August = t_hc_i.August
            End If

            'Berechnung für September
            Q_h_b_month.September = Q_h_b_WE.September / Konstante.Anzahl_Tage.September / Bilanzanteil
            t_hc_i.September = t_WE.September * 24
            HLF.September = Q_h_b_month.September / (Q_h_max_watt * 24)
            If HLF.September <= Korr_Faktor Then
                Ergebnisse.September = t_hc_i.September * (HLF.September / Korr_Faktor)
            Else
                Ergebnisse.September = t_hc_i.September
            End If

            'Berechnung für Oktober
            Q_h_b_month.Oktober = Q_h_b_WE.Oktober / Konstante.Anzahl_Tage.Oktober / Bilanzanteil
            t_hc_i.Oktober = t_WE.Oktober * 24
            HLF.Oktober = Q_h_b_month.Oktober / (Q_h_max_watt * 24)
            If HLF.Oktober <= Korr_Faktor Then
                Ergebnisse.Oktober = t_hc_i.Oktober * (HLF.Oktober / Korr_Faktor)
            Else
                Ergebnisse.Oktober = t_hc_i.Oktober
            End If

            'Berechnung für November
            Q_h_b_month.November = Q_h_b_WE.November / Konstante.Anzahl_Tage.November / Bilanzanteil
            t_hc_i.November = t_WE.November * 24
            HLF.November = Q_h_b_month.November / (Q_h_max_watt * 24)
            If HLF.November <= Korr_Faktor Then
                Ergebnisse.November = t_hc_i.November * (HLF.November / Korr_Faktor)
            Else
                Ergebnisse.November = t_hc_i.November
            End If

            'Berechnung für Dezember
            Q_h_b_month.Dezember = Q_h_b_WE.Dezember / Konstante.Anzahl_Tage.Dezember / Bilanzanteil
            t_hc_i.Dezember = t_WE.Dezember * 24
            HLF.Dezember = Q_h_b_month.Dezember / (Q_h_max_watt * 24)
            If HLF.Dezember <= Korr_Faktor Then
                Ergebnisse.Dezember = t_hc_i.Dezember * (HLF.Dezember / Korr_Faktor)
            Else
                ' Months with a ratio above 0.05 keep every non-usage hour. If their usage ratio
                ' is also above the threshold, the usage and non-usage hours together fill the
                ' month's 24-hour days.
                Ergebnisse.Dezember = t_hc_i.Dezember
            End If
        Catch ex As Exception

        End Try
        ' Exceptions in the Try are swallowed here as well, so the months filled before a failure
        ' are returned unchanged.
        Return Ergebnisse
    End Function


    ''' <summary>
    ''' Berechnung der Kühlzeit im Nutzungszeitraum
    ''' </summary>
    ''' <param name="Q_c_b_Nutz">monatlicher Transmissionswärmebedarf in Watt</param>
    ''' <param name="Q_c_max">maximaler Transmissionswärmebedarf in kW</param>
    ''' <param name="Bilanzanteil">Anteil der beheizten Fläche an der System-Wohn-/Nutzfläche</param>
    ''' <returns>monatliche Kühlzeit im Nutzungszeitraum</returns>
    Public Function Berechnung_Kuehlzeit_Nutz(Q_c_b_Nutz As VarErgebnisse, Q_c_max As VarErgebnisse, Bilanzanteil As Single) As VarErgebnisse
        ' Works like the heating variants, but the available hours per usage day come from the
        ' daily operating window rather than 24. The threshold is 0.15, and the peak is the larger
        ' of the July and September values.
        Dim Ergebnisse As VarErgebnisse
        Dim t_Nutz As VarErgebnisse = Berechnung_Anzahl_Nutzungstage()
        Dim t_clg_i As New VarErgebnisse
        ' The daily operating hours come from the profile's start and end of operation. The same
        ' value scales both the available hours and the peak supply, so it cancels out of the
        ' reduction factor.
        Dim Nutzungsdauer As Single = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
        ' A higher threshold than for heating: cooling hours are reduced whenever the load ratio
        ' is at or below 0.15.
        Dim Korr_Faktor As Single = 0.15
        Dim LF As New VarErgebnisse
        Dim Q_c_b_month As New VarErgebnisse

        'Festlegung der maximalen Kühllast
        Dim Q_c_max_watt As Single = Math.Max(Q_c_max.Juli, Q_c_max.September) / 1000
        ' The peak is taken as the larger of the July and September entries, divided by 1000, and
        ' is set before the Try. Because of that, it and the operating hours can raise errors that
        ' reach the caller.
        Try

            'Berechnung für Januar
            Q_c_b_month.Januar = Q_c_b_Nutz.Januar / Konstante.Anzahl_Tage.Januar / Bilanzanteil
            ' Example: 21.23 usage days and 11 operating hours give 233.6 available cooling hours
            ' in January.
            t_clg_i.Januar = t_Nutz.Januar * Nutzungsdauer
            ' Daily cooling demand is divided by the peak times the operating hours. Example: a
            ' demand of 1650 per day against a peak of 2000 over 11 h gives 1650 / 22000 = 0.075.
            LF.Januar = Q_c_b_month.Januar / (Q_c_max_watt * Nutzungsdauer)
            If LF.Januar <= Korr_Faktor Then
                ' Continuing the example: 0.075 / 0.15 = 0.5, so 233.6 h becomes 116.8 h. At a
                ' ratio of exactly 0.15 the full 233.6 h remain, matching the other branch.
                Ergebnisse.Januar = t_clg_i.Januar * (LF.Januar / Korr_Faktor)
            Else
                ' Above 0.15 the month keeps every operating hour of its usage days, even in
                ' months far from the summer peak.
                Ergebnisse.Januar = t_clg_i.Januar
            End If
            'Berechnung für Februar
            Q_c_b_month.Februar = Q_c_b_Nutz.Februar / Konstante.Anzahl_Tage.Februar / Bilanzanteil
            t_clg_i.Februar = t_Nutz.Februar * Nutzungsdauer
            LF.Februar = Q_c_b_month.Februar / (Q_c_max_watt * Nutzungsdauer)
            If LF.Februar <= Korr_Faktor Then
                Ergebnisse.Februar = t_clg_i.Februar * (LF.Februar / Korr_Faktor)
            Else
                Ergebnisse.Februar = t_clg_i.Februar
            End If
            'Berechnung für Maerz
            Q_c_b_month.Maerz = Q_c_b_Nutz.Maerz / Konstante.Anzahl_Tage.Maerz / Bilanzanteil
            t_clg_i.Maerz = t_Nutz.Maerz * Nutzungsdauer
            LF.Maerz = Q_c_b_month.Maerz / (Q_c_max_watt * Nutzungsdauer)
            If LF.Maerz <= Korr_Faktor Then
                Ergebnisse.Maerz = t_clg_i.Maerz * (LF.Maerz / Korr_Faktor)
            Else
                Ergebnisse.Maerz = t_clg_i.Maerz
            End If
            'Berechnung für April
            Q_c_b_month.April = Q_c_b_Nutz.April / Konstante.Anzahl_Tage.April / Bilanzanteil
            t_clg_i.April = t_Nutz.April * Nutzungsdauer
            LF.April = Q_c_b_month.April / (Q_c_max_watt * Nutzungsdauer)
            If LF.April <= Korr_Faktor Then
                Ergebnisse.April = t_clg_i.April * (LF.April / Korr_Faktor)
            Else
                Ergebnisse.April = t_clg_i.April
            End If
            'Berechnung für Mai
            Q_c_b_month.Mai = Q_c_b_Nutz.Mai / Konstante.Anzahl_Tage.Mai / Bilanzanteil
            t_clg_i.Mai = t_Nutz.Mai * Nutzungsdauer
            LF.Mai = Q_c_b_month.Mai / (Q_c_max_watt * Nutzungsdauer)
            If LF.Mai <= Korr_Faktor Then
                Ergebnisse.Mai = t_clg_i.Mai * (LF.Mai / Korr_Faktor)
            Else
                Ergebnisse.Mai = t_clg_i.Mai
            End If
            'Berechnung für Juni
            Q_c_b_month.Juni = Q_c_b_Nutz.Juni / Konstante.Anzahl_Tage.Juni / Bilanzanteil
            t_clg_i.Juni = t_Nutz.Juni * Nutzungsdauer
            LF.Juni = Q_c_b_month.Juni / (Q_c_max_watt * Nutzungsdauer)
            If LF.Juni <= Korr_Faktor Then
                Ergebnisse.Juni = t_clg_i.Juni * (LF.Juni / Korr_Faktor)
            Else
                Ergebnisse.Juni = t_clg_i.Juni
            End If
            'Berechnung für Juli
            Q_c_b_month.Juli = Q_c_b_Nutz.Juli / Konstante.Anzahl_Tage.Juli / Bilanzanteil
            t_clg_i.Juli = t_Nutz.Juli * Nutzungsdauer
            LF.Juli = Q_c_b_month.Juli / (Q_c_max_watt * Nutzungsdauer)
            If LF.Juli <= Korr_Faktor Then
                Ergebnisse.Juli = t_clg_i.Juli * (LF.Juli / Korr_Faktor)
            Else
                Ergebnisse.Juli = t_clg_i.Juli
            End If
            'Berechnung für August
            Q_c_b_month.August = Q_c_b_Nutz.August / Konstante.Anzahl_Tage.August / Bilanzanteil
            t_clg_i.August = t_Nutz.August * Nutzungsdauer
            LF.August = Q_c_b_month.August / (Q_c_max_watt * Nutzungsdauer)
            If LF.August <= Korr_Faktor Then
                Ergebnisse.August = t_clg_i.August * (LF.August / Korr_Faktor)
            Else
                Ergebnisse.August = t_clg_i.August
            End If
            'Berechnung für September
            Q_c_b_month.September = Q_c_b_Nutz.September / Konstante.Anzahl_Tage.September / Bilanzanteil
            t_clg_i.September = t_Nutz.September * Nutzungsdauer
            LF.September = Q_c_b_month.September / (Q_c_max_watt * Nutzungsdauer)
            If LF.September <= Korr_Faktor Then
                Ergebnisse.September = t_clg_i.September * (LF.September / Korr_Faktor)
            Else
                Ergebnisse.September = t_clg_i.September
            End If
            'Berechnung für Oktober
            Q_c_b_month.Oktober = Q_c_b_Nutz.Oktober / Konstante.Anzahl_Tage.Oktober / Bilanzanteil
            t_clg_i.Oktober = t_Nutz.Oktober * Nutzungsdauer
            LF.Oktober = Q_c_b_month.Oktober / (Q_c_max_watt * Nutzungsdauer)
            If LF.Oktober <= Korr_Faktor Then
                Ergebnisse.Oktober = t_clg_i.Oktober * (LF.Oktober / Korr_Faktor)
            Else
                Ergebnisse.Oktober = t_clg_i.Oktober
            End If
            'Berechnung für November
            Q_c_b_month.November = Q_c_b_Nutz.November / Konstante.Anzahl_Tage.November / Bilanzanteil
            t_clg_i.November = t_Nutz.November * Nutzungsdauer
            LF.November = Q_c_b_month.November / (Q_c_max_watt * Nutzungsdauer)
            If LF.November <= Korr_Faktor Then
                Ergebnisse.November = t_clg_i.November * (LF.November / Korr_Faktor)
            Else
                Ergebnisse.November = t_clg_i.November
            End If
            'Berechnung für Dezember
            Q_c_b_month.Dezember = Q_c_b_Nutz.Dezember / Konstante.Anzahl_Tage.Dezember / Bilanzanteil
            t_clg_i.Dezember = t_Nutz.Dezember * Nutzungsdauer
            LF.Dezember = Q_c_b_month.Dezember / (Q_c_max_watt * Nutzungsdauer)
            If LF.Dezember <= Korr_Faktor Then
                ' December uses the same summer peak as every other month, so winter months with
                ' little cooling demand end up with low ratios and strongly reduced hours.
                Ergebnisse.Dezember = t_clg_i.Dezember * (LF.Dezember / Korr_Faktor)
            Else
                Ergebnisse.Dezember = t_clg_i.Dezember
            End If

        Catch ex As Exception

        End Try
        ' Any exception within the Try is swallowed, and the result returns with the months that
        ' were set before it.
        Return Ergebnisse
    End Function


End Class
