' Monthly heating and cooling figures for one zone: a maximum cooling value for July and
' September, the split of each month into use and non-use days, heating and cooling hours for the
' Nutz and WE profiles, and conversions from hours to operating days and operating hours. Each
' result is a VarErgebnisse holding one value per month, filled field by field from the shared
' DLL_Zone profiles and the Konstante.Anzahl_Tage month lengths. The four Heizzeit and Kuehlzeit
' functions call the day-split functions themselves, so callers need no fixed call order among
' them. The Kuehlzeit functions take the larger of the July and September maxima as their daily
' peak, and those are the two months Berechnung_Maximale_Kuehlleistung fills. Seven of the nine
' functions wrap their work in a Try whose Catch discards the exception and returns the months set
' so far; the two conversion functions have no Try.
Imports System.Math
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2014



    ''' <summary>
    ''' Nutzung affects only which profile's RLT von/bis times give Nutzungsdauer. Tau and Bauart
    ''' are computed the same way for Nutz and WE here, so the two profiles differ only through
    ''' Nutzungsdauer and the three monthly series passed in. The result is not clamped, so it can
    ''' be negative when Q_sink or Q_V_mech outweighs Q_source.
    ''' </summary>
    Public Function Berechnung_Maximale_Kuehlleistung(ByVal Nutzung As VarNutzung, ByVal Q_sink As VarErgebnisse, ByVal Q_source As VarErgebnisse, ByVal Q_V_mech As VarErgebnisse) As VarErgebnisse
        Try
            ' Tau enters the formula only through Exp(-Tau / 120). Raising Tau from 120 to 240
            ' lowers the factor 1 + Exp(-Tau / 120) from 1.368 to 1.135, which shrinks the gain
            ' term by about 17 percent.
            Dim Tau As Single = Berechnung_Zeitkonstante_2(Nutzung)
            ' Bauart is read once from the zone and shared by both months. Because the Bauart / 60
            ' term is multiplied by zero, Bauart only scales the Nutzungsdauer correction, and a
            ' Bauart of 0 leaves the gain term alone.
            Dim Bauart As Single = DLL_Zone.Bauart_Wert
            Dim Nutzungsdauer As Single
            ' If Nutzung is neither Nutz nor WE, Nutzungsdauer stays 0 and 12 / Nutzungsdauer is a
            ' division by zero in Single arithmetic.
            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' Nutz reads the normal profile's RLT span and WE reads the WE profile's span.
                    ' Both go through the same Berechnung_Nutzungsdauer, so the profiles differ
                    ' only in the von/bis values they hold.
                    Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
                Case VarNutzung.WE
                    Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
            End Select
            ' Fixed at 2, so Delta_T_non_Kuehlung - 2 is 0 and the Bauart / 60 term always adds
            ' nothing. That term takes effect only if this value changes.
            Dim Delta_T_non_Kuehlung As Single = 2

            ' Only Juli and September are filled; every other month is left as the return value
            ' starts. The factor 1 + Exp(-Tau / 120) lies between 2 (Tau = 0) and 1 (large Tau). A
            ' Nutzungsdauer of 12 cancels the Bauart / 40 term; smaller values raise the result and
            ' larger ones lower it. Example: Q_source 500, Q_sink 300, Tau 120, Bauart 40 and
            ' Nutzungsdauer 10 give 0.8 * 200 * 1.368 = 218.9, plus 40 / 40 * (1.2 - 1) = 0.2, so
            ' 219.1 before Q_V_mech is taken off.
            Berechnung_Maximale_Kuehlleistung.Juli = (0.8 * (Q_source.Juli - Q_sink.Juli)) * (1 + Math.Exp(-(Tau / 120))) - Bauart / 60 * (Delta_T_non_Kuehlung - 2) + Bauart / 40 * ((12 / Nutzungsdauer) - 1)
            ' July is final after this subtraction. If this result is passed as Q_c_max to the
            ' Kuehlzeit functions, their Math.Max keeps the larger of July and September, so a
            ' negative or low July value matters there only when September is lower still.
            Berechnung_Maximale_Kuehlleistung.Juli = Berechnung_Maximale_Kuehlleistung.Juli - Q_V_mech.Juli ' Subtraktion der mechanischen Wärmeverluste
            ' September uses the same Tau, Bauart and Nutzungsdauer as July; only that month's
            ' source, sink and Q_V_mech differ.
            Berechnung_Maximale_Kuehlleistung.September = (0.8 * (Q_source.September - Q_sink.September)) * (1 + Math.Exp(-(Tau / 120))) - Bauart / 60 * (Delta_T_non_Kuehlung - 2) + Bauart / 40 * ((12 / Nutzungsdauer) - 1)
            Berechnung_Maximale_Kuehlleistung.September = Berechnung_Maximale_Kuehlleistung.September - Q_V_mech.September 'Subtraktion der mechanischen Wärmeverluste

        Catch ex As Exception
        End Try

    End Function


    ''' <summary>
    ''' Spreads the normal profile's Jaehrliche_Nutzungstage over the months in proportion to each
    ''' month's length, as annual / 365 * days in month. Example: 250 annual days and a 31-day month
    ''' give 250 / 365 * 31 = 21.23, so the results are fractional days. If the Anzahl_Tage fields
    ''' add up to 365, the twelve shares add back to the annual figure. The WE profile is never read
    ''' here, and the WE functions also base their day counts on Nutzungsprofil_Normal.
    ''' </summary>
    Public Function Berechnung_Anzahl_Nutzungstage() As VarErgebnisse
        Try
            ' In VB the / operator always divides in floating point, so an integer annual count is
            ' not truncated before it is multiplied by the month length.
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
    ''' Gives the rest of each month after the use-day share: days - annual / 365 * days. Example: a
    ''' 31-day month with 250 annual days gives 31 - 21.23 = 9.77. For each month, this value plus
    ''' Berechnung_Anzahl_Nutzungstage equals Anzahl_Tage. An annual count of 0 returns whole
    ''' months, and one above 365 makes every month negative.
    ''' </summary>
    Public Function Berechnung_Anzahl_Nichtnutzungstage() As VarErgebnisse
        Try
            ' The use-day share is recomputed inline instead of calling
            ' Berechnung_Anzahl_Nutzungstage. If the share formula changes, both functions must
            ' change together, or the two day counts stop adding up to the month length.
            Berechnung_Anzahl_Nichtnutzungstage.Januar = Konstante.Anzahl_Tage.Januar - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Januar
            Berechnung_Anzahl_Nichtnutzungstage.Februar = Konstante.Anzahl_Tage.Februar - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Februar
            Berechnung_Anzahl_Nichtnutzungstage.Maerz = Konstante.Anzahl_Tage.Maerz - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Maerz
            Berechnung_Anzahl_Nichtnutzungstage.April = Konstante.Anzahl_Tage.April - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.April
            Berechnung_Anzahl_Nichtnutzungstage.Mai = Konstante.Anzahl_Tage.Mai - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Mai
            Berechnung_Anzahl_Nichtnutzungstage.Juni = Konstante.Anzahl_Tage.Juni - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Juni
            Berechnung_Anzahl_Nichtnutzungstage.Juli = Konstante.Anzahl_Tage.Juli - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Juli
            Berechnung_Anzahl_Nichtnutzungstage.August = Konstante.Anzahl_Tage.August - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.August
            Berechnung_Anzahl_Nichtnutzungstage.September = Konstante.Anzahl_Tage.September - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.September
            Berechnung_Anzahl_Nichtnutzungstage.Oktober = Konstante.Anzahl_Tage.Oktober - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Oktober
            Berechnung_Anzahl_Nichtnutzungstage.November = Konstante.Anzahl_Tage.November - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.November
            Berechnung_Anzahl_Nichtnutzungstage.Dezember = Konstante.Anzahl_Tage.Dezember - DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage / 365 * Konstante.Anzahl_Tage.Dezember
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' For each month it turns the heating demand into a daily value, compares it with a daily
    ''' maximum over 24 hours, and scales the use hours by that ratio. Up to the 0.05 limit, the
    ''' hours shrink linearly. Above it, the full use hours are returned. The result is in hours per
    ''' month.
    ''' </summary>
    Public Function Berechnung_Heizzeit_Nutz(ByVal Q_h_b_Nutz As VarErgebnisse, ByVal Q_h_max As VarErgebnisse, ByVal Bilanzanteil As Single) As VarErgebnisse
        ' The use-day split is computed here rather than passed in. The call sits outside the Try,
        ' but Berechnung_Anzahl_Nutzungstage has its own Catch.
        Dim Nutzungstage As VarErgebnisse = Berechnung_Anzahl_Nutzungstage()
        Dim Anzahl_Nutzungsstunden As VarErgebnisse
        ' Below or at this ratio the hours are scaled by Pdm_h / 0.05. Exactly at 0.05 both
        ' branches give the full hours, so the result has no jump at the limit. A ratio of 0.025
        ' halves the use hours.
        Dim Pdm_hlim As Single = 0.05
        Dim Pdm_h As VarErgebnisse
        Dim Q_h_dm As VarErgebnisse
        Try
            'Heizleistung aus bereits geteilt durch Anzahl_Nutzungstage (anteilsweise Berechnung)
            Dim Q_h_max_d As Single = Q_h_max.Januar / 1000
            ' Q_h_max_d, set above, reads only Q_h_max.Januar divided by 1000 and serves as the
            ' daily maximum for all twelve months. The demand is divided by the calendar days of
            ' the month, not by the use days, and then by Bilanzanteil. A Bilanzanteil of 0.5
            ' doubles Q_h_dm, and a Bilanzanteil of 0 makes it infinite.
            Q_h_dm.Januar = Q_h_b_Nutz.Januar / Konstante.Anzahl_Tage.Januar / Bilanzanteil
            ' Use days times 24, so 21.23 use days give 509.6 hours. This is the upper bound the
            ' month can reach.
            Anzahl_Nutzungsstunden.Januar = Nutzungstage.Januar * 24
            ' The division is in floating point, so a Q_h_max_d of 0 gives Infinity or NaN instead
            ' of an exception. Both fail the <= test below, so such a month gets the full use
            ' hours.
            Pdm_h.Januar = Q_h_dm.Januar / (Q_h_max_d * 24)
            ' Example: Q_h_b_Nutz.Januar 3100 over 31 days with Bilanzanteil 1 gives Q_h_dm 100.
            ' Q_h_max.Januar 200000 gives Q_h_max_d 200. Pdm_h is then 100 / 4800 = 0.0208, which
            ' is under 0.05, so 509.6 hours * 0.4167 = 212.3 hours.
            If Pdm_h.Januar <= Pdm_hlim Then
                Berechnung_Heizzeit_Nutz.Januar = Anzahl_Nutzungsstunden.Januar * (Pdm_h.Januar / Pdm_hlim)
            Else
                Berechnung_Heizzeit_Nutz.Januar = Anzahl_Nutzungsstunden.Januar
            End If

            ' February repeats January's four steps with its own demand, day length and use days.
            ' Only Q_h_max_d is carried over from January.
            Q_h_dm.Februar = Q_h_b_Nutz.Februar / Konstante.Anzahl_Tage.Februar / Bilanzanteil
            Anzahl_Nutzungsstunden.Februar = Nutzungstage.Februar * 24
            Pdm_h.Februar = Q_h_dm.Februar / (Q_h_max_d * 24)
            If Pdm_h.Februar <= Pdm_hlim Then
                Berechnung_Heizzeit_Nutz.Februar = Anzahl_Nutzungsstunden.Februar * (Pdm_h.Februar / Pdm_hlim)
            Else
                Berechnung_Heizzeit_Nutz.Februar = Anzahl_Nutzungsstunden.Februar
            End If

            Q_h_dm.Maerz = Q_h_b_Nutz.Maerz / Konstante.Anzahl_Tage.Maerz / Bilanzanteil
            Anzahl_Nutzungsstunden.Maerz = Nutzungstage.Maerz * 24
            Pdm_h.Maerz = Q_h_dm.Maerz / (Q_h_max_d * 24)
            If Pdm_h.Maerz <= Pdm_hlim Then
                Berechnung_Heizzeit_Nutz.Maerz = Anzahl_Nutzungsstunden.Maerz * (Pdm_h.Maerz / Pdm_hlim)
            Else
                Berechnung_Heizzeit_Nutz.Maerz = Anzahl_Nutzungsstunden.Maerz
            End If

            Q_h_dm.April = Q_h_b_Nutz.April / Konstante.Anzahl_Tage.April / Bilanzanteil
            Anzahl_Nutzungsstunden.April = Nutzungstage.April * 24
            Pdm_h.April = Q_h_dm.April / (Q_h_max_d * 24)
            If Pdm_h.April <= Pdm_hlim Then
                Berechnung_Heizzeit_Nutz.April = Anzahl_Nutzungsstunden.April * (Pdm_h.April / Pdm_hlim)
            Else
                Berechnung_Heizzeit_Nutz.April = Anzahl_Nutzungsstunden.April
            End If

            ' A negative Q_h_b_Nutz gives a negative Pdm_h, which passes the <= test and yields
            ' negative hours. They are returned unchanged; the clamp to 0 happens only in the two
            ' conversion functions at the end of the file.
            Q_h_dm.Mai = Q_h_b_Nutz.Mai / Konstante.Anzahl_Tage.Mai / Bilanzanteil
            Anzahl_Nutzungsstunden.Mai = Nutzungstage.Mai * 24
            Pdm_h.Mai = Q_h_dm.Mai / (Q_h_max_d * 24)
            If Pdm_h.Mai <= Pdm_hlim Then
                Berechnung_Heizzeit_Nutz.Mai = Anzahl_Nutzungsstunden.Mai * (Pdm_h.Mai / Pdm_hlim)
            Else
                Berechnung_Heizzeit_Nutz.Mai = Anzahl_Nutzungsstunden.Mai
            End If

            Q_h_dm.Juni = Q_h_b_Nutz.Juni / Konstante.Anzahl_Tage.Juni / Bilanzanteil
            Anzahl_Nutzungsstunden.Juni = Nutzungstage.Juni * 24
            Pdm_h.Juni = Q_h_dm.Juni / (Q_h_max_d * 24)
            If Pdm_h.Juni <= Pdm_hlim Then
                Berechnung_Heizzeit_Nutz.Juni = Anzahl_Nutzungsstunden.Juni * (Pdm_h.Juni / Pdm_hlim)
            Else
                Berechnung_Heizzeit_Nutz.Juni = Anzahl_Nutzungsstunden.Juni
            End If

            ' A summer month with zero demand gives Pdm_h 0 and therefore 0 heating hours, as long
            ' as Q_h_max_d is not 0.
            Q_h_dm.Juli = Q_h_b_Nutz.Juli / Konstante.Anzahl_Tage.Juli / Bilanzanteil
            Anzahl_Nutzungsstunden.Juli = Nutzungstage.Juli * 24
            Pdm_h.Juli = Q_h_dm.Juli / (Q_h_max_d * 24)
            If Pdm_h.Juli <= Pdm_hlim Then
                Berechnung_Heizzeit_Nutz.Juli = Anzahl_Nutzungsstunden.Juli * (Pdm_h.Juli / Pdm_hlim)
            Else
                Berechnung_Heizzeit_Nutz.Juli = Anzahl_Nutzungsstunden.Juli
            End If

            Q_h_dm.August = Q_h_b_Nutz.August / Konstante.Anzahl_Tage.August / Bilanzanteil
            Anzahl_Nutzungsstunden.August = Nutzungstage.August * 24
            Pdm_h.August = Q_h_dm.August / (Q_h_max_d * 24)
            If Pdm_h.August <= Pdm_hlim Then
                Berechnung_Heizzeit_Nutz.August = Anzahl_Nutzungsstunden.August * (Pdm_h.August / Pdm_hlim)
            Else
                Berechnung_Heizzeit_Nutz.August = Anzahl_Nutzungsstunden.August
            End If

            Q_h_dm.September = Q_h_b_Nutz.September / Konstante.Anzahl_Tage.September / Bilanzanteil
            Anzahl_Nutzungsstunden.September = Nutzungstage.September * 24
            Pdm_h.September = Q_h_dm.September / (Q_h_max_d * 24)
            If Pdm_h.September <= Pdm_hlim Then
                Berechnung_Heizzeit_Nutz.September = Anzahl_Nutzungsstunden.September * (Pdm_h.September / Pdm_hlim)
            Else
                Berechnung_Heizzeit_Nutz.September = Anzahl_Nutzungsstunden.September
            End If

            Q_h_dm.Oktober = Q_h_b_Nutz.Oktober / Konstante.Anzahl_Tage.Oktober / Bilanzanteil
            Anzahl_Nutzungsstunden.Oktober = Nutzungstage.Oktober * 24
            Pdm_h.Oktober = Q_h_dm.Oktober / (Q_h_max_d * 24)
            If Pdm_h.Oktober <= Pdm_hlim Then
                Berechnung_Heizzeit_Nutz.Oktober = Anzahl_Nutzungsstunden.Oktober * (Pdm_h.Oktober / Pdm_hlim)
            Else
                Berechnung_Heizzeit_Nutz.Oktober = Anzahl_Nutzungsstunden.Oktober
            End If

            Q_h_dm.November = Q_h_b_Nutz.November / Konstante.Anzahl_Tage.November / Bilanzanteil
            Anzahl_Nutzungsstunden.November = Nutzungstage.November * 24
            Pdm_h.November = Q_h_dm.November / (Q_h_max_d * 24)
            If Pdm_h.November <= Pdm_hlim Then
                Berechnung_Heizzeit_Nutz.November = Anzahl_Nutzungsstunden.November * (Pdm_h.November / Pdm_hlim)
            Else
                Berechnung_Heizzeit_Nutz.November = Anzahl_Nutzungsstunden.November
            End If

            ' December is the last assignment. If any earlier month threw, the Catch below returns
            ' the months set up to that point and leaves this and later months at their initial
            ' value.
            Q_h_dm.Dezember = Q_h_b_Nutz.Dezember / Konstante.Anzahl_Tage.Dezember / Bilanzanteil
            Anzahl_Nutzungsstunden.Dezember = Nutzungstage.Dezember * 24
            Pdm_h.Dezember = Q_h_dm.Dezember / (Q_h_max_d * 24)
            If Pdm_h.Dezember <= Pdm_hlim Then
                Berechnung_Heizzeit_Nutz.Dezember = Anzahl_Nutzungsstunden.Dezember * (Pdm_h.Dezember / Pdm_hlim)
            Else
                Berechnung_Heizzeit_Nutz.Dezember = Anzahl_Nutzungsstunden.Dezember
            End If

        Catch ex As Exception
        End Try
    End Function


    ''' <summary>
    ''' Same steps as Berechnung_Heizzeit_Nutz with the same 0.05 limit, but the hours come from the
    ''' non-use days. Example: 9.77 non-use days give 234.5 hours. With Q_h_b_WE.Januar 6200, 31
    ''' days and Bilanzanteil 1, Q_h_dm is 200. Against a Q_h_max_d of 200, the ratio is 0.0417, so
    ''' the result is 234.5 * 0.8333 = 195.4 hours.
    ''' </summary>
    Public Function Berechnung_Heizzeit_WE(ByVal Q_h_b_WE As VarErgebnisse, ByVal Q_h_max As VarErgebnisse, ByVal Bilanzanteil As Single) As VarErgebnisse
        ' The non-use days come from the normal profile's annual use-day count, not from any WE
        ' field.
        Dim Nichtnutzungstage As VarErgebnisse = Berechnung_Anzahl_Nichtnutzungstage()
        Dim Anzahl_Nutzungsstunden As VarErgebnisse
        Dim Pdm_hlim As Single = 0.05
        Dim Pdm_h As VarErgebnisse
        Dim Q_h_dm As VarErgebnisse
        Try
            ' Only January's maximum is read, just as in the Nutz version, and it applies to every
            ' month below.
            Dim Q_h_max_d As Single = Q_h_max.Januar / 1000
            'Heizleistung bereits geteilt durch Anzahl_Nichtnutzungstage (anteilsweise Berechnung)
            Q_h_dm.Januar = Q_h_b_WE.Januar / Konstante.Anzahl_Tage.Januar / Bilanzanteil
            ' Despite its name, Anzahl_Nutzungsstunden here holds non-use days times 24.
            Anzahl_Nutzungsstunden.Januar = Nichtnutzungstage.Januar * 24
            Pdm_h.Januar = Q_h_dm.Januar / (Q_h_max_d * 24)
            If Pdm_h.Januar <= Pdm_hlim Then
                Berechnung_Heizzeit_WE.Januar = Anzahl_Nutzungsstunden.Januar * (Pdm_h.Januar / Pdm_hlim)
            Else
                Berechnung_Heizzeit_WE.Januar = Anzahl_Nutzungsstunden.Januar
            End If

            Q_h_dm.Februar = Q_h_b_WE.Februar / Konstante.Anzahl_Tage.Februar / Bilanzanteil
            Anzahl_Nutzungsstunden.Februar = Nichtnutzungstage.Februar * 24
            Pdm_h.Februar = Q_h_dm.Februar / (Q_h_max_d * 24)
            If Pdm_h.Februar <= Pdm_hlim Then
                Berechnung_Heizzeit_WE.Februar = Anzahl_Nutzungsstunden.Februar * (Pdm_h.Februar / Pdm_hlim)
            Else
                Berechnung_Heizzeit_WE.Februar = Anzahl_Nutzungsstunden.Februar
            End If

            Q_h_dm.Maerz = Q_h_b_WE.Maerz / Konstante.Anzahl_Tage.Maerz / Bilanzanteil
            Anzahl_Nutzungsstunden.Maerz = Nichtnutzungstage.Maerz * 24
            Pdm_h.Maerz = Q_h_dm.Maerz / (Q_h_max_d * 24)
            If Pdm_h.Maerz <= Pdm_hlim Then
                Berechnung_Heizzeit_WE.Maerz = Anzahl_Nutzungsstunden.Maerz * (Pdm_h.Maerz / Pdm_hlim)
            Else
                Berechnung_Heizzeit_WE.Maerz = Anzahl_Nutzungsstunden.Maerz
            End If

            ' April uses the same limit test. A Bilanzanteil of 0 makes Q_h_dm infinite, so every
            ' month gets its full non-use hours.
            Q_h_dm.April = Q_h_b_WE.April / Konstante.Anzahl_Tage.April / Bilanzanteil
            Anzahl_Nutzungsstunden.April = Nichtnutzungstage.April * 24
            Pdm_h.April = Q_h_dm.April / (Q_h_max_d * 24)
            If Pdm_h.April <= Pdm_hlim Then
                Berechnung_Heizzeit_WE.April = Anzahl_Nutzungsstunden.April * (Pdm_h.April / Pdm_hlim)
            Else
                Berechnung_Heizzeit_WE.April = Anzahl_Nutzungsstunden.April
            End If

            Q_h_dm.Mai = Q_h_b_WE.Mai / Konstante.Anzahl_Tage.Mai / Bilanzanteil
            Anzahl_Nutzungsstunden.Mai = Nichtnutzungstage.Mai * 24
            Pdm_h.Mai = Q_h_dm.Mai / (Q_h_max_d * 24)
            If Pdm_h.Mai <= Pdm_hlim Then
                Berechnung_Heizzeit_WE.Mai = Anzahl_Nutzungsstunden.Mai * (Pdm_h.Mai / Pdm_hlim)
            Else
                Berechnung_Heizzeit_WE.Mai = Anzahl_Nutzungsstunden.Mai
            End If

            Q_h_dm.Juni = Q_h_b_WE.Juni / Konstante.Anzahl_Tage.Juni / Bilanzanteil
            Anzahl_Nutzungsstunden.Juni = Nichtnutzungstage.Juni * 24
            Pdm_h.Juni = Q_h_dm.Juni / (Q_h_max_d * 24)
            If Pdm_h.Juni <= Pdm_hlim Then
                Berechnung_Heizzeit_WE.Juni = Anzahl_Nutzungsstunden.Juni * (Pdm_h.Juni / Pdm_hlim)
            Else
                Berechnung_Heizzeit_WE.Juni = Anzahl_Nutzungsstunden.Juni
            End If

            Q_h_dm.Juli = Q_h_b_WE.Juli / Konstante.Anzahl_Tage.Juli / Bilanzanteil
            Anzahl_Nutzungsstunden.Juli = Nichtnutzungstage.Juli * 24
            Pdm_h.Juli = Q_h_dm.Juli / (Q_h_max_d * 24)
            If Pdm_h.Juli <= Pdm_hlim Then
                Berechnung_Heizzeit_WE.Juli = Anzahl_Nutzungsstunden.Juli * (Pdm_h.Juli / Pdm_hlim)
            Else
                Berechnung_Heizzeit_WE.Juli = Anzahl_Nutzungsstunden.Juli
            End If

            Q_h_dm.August = Q_h_b_WE.August / Konstante.Anzahl_Tage.August / Bilanzanteil
            Anzahl_Nutzungsstunden.August = Nichtnutzungstage.August * 24
            Pdm_h.August = Q_h_dm.August / (Q_h_max_d * 24)
            If Pdm_h.August <= Pdm_hlim Then
                Berechnung_Heizzeit_WE.August = Anzahl_Nutzungsstunden.August * (Pdm_h.August / Pdm_hlim)
            Else
                Berechnung_Heizzeit_WE.August = Anzahl_Nutzungsstunden.August
            End If

            ' September repeats the steps with September's fields. The demand is still divided by
            ' the full calendar days, while the hours come from the non-use share.
            Q_h_dm.September = Q_h_b_WE.September / Konstante.Anzahl_Tage.September / Bilanzanteil
            Anzahl_Nutzungsstunden.September = Nichtnutzungstage.September * 24
            Pdm_h.September = Q_h_dm.September / (Q_h_max_d * 24)
            If Pdm_h.September <= Pdm_hlim Then
                Berechnung_Heizzeit_WE.September = Anzahl_Nutzungsstunden.September * (Pdm_h.September / Pdm_hlim)
            Else
                Berechnung_Heizzeit_WE.September = Anzahl_Nutzungsstunden.September
            End If

            Q_h_dm.Oktober = Q_h_b_WE.Oktober / Konstante.Anzahl_Tage.Oktober / Bilanzanteil
            Anzahl_Nutzungsstunden.Oktober = Nichtnutzungstage.Oktober * 24
            Pdm_h.Oktober = Q_h_dm.Oktober / (Q_h_max_d * 24)
            If Pdm_h.Oktober <= Pdm_hlim Then
                Berechnung_Heizzeit_WE.Oktober = Anzahl_Nutzungsstunden.Oktober * (Pdm_h.Oktober / Pdm_hlim)
            Else
                Berechnung_Heizzeit_WE.Oktober = Anzahl_Nutzungsstunden.Oktober
            End If

            Q_h_dm.November = Q_h_b_WE.November / Konstante.Anzahl_Tage.November / Bilanzanteil
            Anzahl_Nutzungsstunden.November = Nichtnutzungstage.November * 24
            Pdm_h.November = Q_h_dm.November / (Q_h_max_d * 24)
            If Pdm_h.November <= Pdm_hlim Then
                Berechnung_Heizzeit_WE.November = Anzahl_Nutzungsstunden.November * (Pdm_h.November / Pdm_hlim)
            Else
                Berechnung_Heizzeit_WE.November = Anzahl_Nutzungsstunden.November
            End If

            ' This is the last month. An exception in any earlier month ends the function through
            ' the Catch below with later months unassigned.
            Q_h_dm.Dezember = Q_h_b_WE.Dezember / Konstante.Anzahl_Tage.Dezember / Bilanzanteil
            Anzahl_Nutzungsstunden.Dezember = Nichtnutzungstage.Dezember * 24
            Pdm_h.Dezember = Q_h_dm.Dezember / (Q_h_max_d * 24)
            If Pdm_h.Dezember <= Pdm_hlim Then
                Berechnung_Heizzeit_WE.Dezember = Anzahl_Nutzungsstunden.Dezember * (Pdm_h.Dezember / Pdm_hlim)
            Else
                Berechnung_Heizzeit_WE.Dezember = Anzahl_Nutzungsstunden.Dezember
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Same pattern as the heating functions, but each day counts Nutzungsdauer hours from the
    ''' normal profile's RLT span instead of 24. The limit is 0.15, and the daily peak comes from
    ''' July or September instead of January.
    ''' </summary>
    Public Function Berechnung_Kuehlzeit_Nutz(ByVal Q_c_b_Nutz As VarErgebnisse, ByVal Q_c_max As VarErgebnisse, ByVal Bilanzanteil As Single) As VarErgebnisse
        ' This is the same use-day split the heating function uses, so heating and cooling hours
        ' share one monthly day count.
        Dim Nutzungstage As VarErgebnisse = Berechnung_Anzahl_Nutzungstage()
        Dim Anzahl_Nutzungsstunden As VarErgebnisse
        ' Nutzungsdauer takes the place of the factor 24 both in the hour count and in the ratio's
        ' denominator. If it is 0, every month returns 0 hours whatever the ratio.
        Dim Nutzungsdauer As Single = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
        ' The limit is three times the heating limit of 0.05, so cooling hours are scaled down
        ' over a wider range of low demand.
        Dim Pdm_clim As Single = 0.15
        Dim Pdm_c As VarErgebnisse
        Dim Q_c_dm As VarErgebnisse
        ' This is computed before the Try, so an exception here is not caught by the Catch below.
        ' Math.Max picks the larger of the two months that Berechnung_Maximale_Kuehlleistung
        ' fills, so passing its result here gives a nonzero peak even though the other ten months
        ' are unset.
        Dim Q_c_max_d As Single = Math.Max(Q_c_max.Juli, Q_c_max.September) / 1000
        Try
            'Kühlleistung bereits geteilt durch Anzahl_Nutzungstage (anteilsweise Berechnung)
            Q_c_dm.Januar = Q_c_b_Nutz.Januar / Konstante.Anzahl_Tage.Januar / Bilanzanteil
            ' Use days times the daily RLT span. Example: 21.23 use days at a Nutzungsdauer of 10
            ' give 212.3 hours.
            Anzahl_Nutzungsstunden.Januar = Nutzungstage.Januar * Nutzungsdauer
            ' Example: Q_c_b_Nutz 6200 over 31 days with Bilanzanteil 1 gives 200. With a July
            ' maximum of 150000 and a September maximum of 120000, Q_c_max_d is 150, so the ratio
            ' is 200 / (150 * 10) = 0.133.
            Pdm_c.Januar = Q_c_dm.Januar / (Q_c_max_d * Nutzungsdauer)
            ' In the example, 0.133 is under 0.15, so 212.3 hours * 0.889 = 188.7 cooling hours.
            ' At 0.15 and above, all 212.3 hours are returned.
            If Pdm_c.Januar <= Pdm_clim Then
                Berechnung_Kuehlzeit_Nutz.Januar = Anzahl_Nutzungsstunden.Januar * (Pdm_c.Januar / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_Nutz.Januar = Anzahl_Nutzungsstunden.Januar
            End If

            ' February repeats January's steps. Winter months with no cooling demand get a ratio
            ' of 0 and therefore 0 hours.
            Q_c_dm.Februar = Q_c_b_Nutz.Februar / Konstante.Anzahl_Tage.Februar / Bilanzanteil
            Anzahl_Nutzungsstunden.Februar = Nutzungstage.Februar * Nutzungsdauer
            Pdm_c.Februar = Q_c_dm.Februar / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.Februar <= Pdm_clim Then
                Berechnung_Kuehlzeit_Nutz.Februar = Anzahl_Nutzungsstunden.Februar * (Pdm_c.Februar / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_Nutz.Februar = Anzahl_Nutzungsstunden.Februar
            End If

            Q_c_dm.Maerz = Q_c_b_Nutz.Maerz / Konstante.Anzahl_Tage.Maerz / Bilanzanteil
            Anzahl_Nutzungsstunden.Maerz = Nutzungstage.Maerz * Nutzungsdauer
            Pdm_c.Maerz = Q_c_dm.Maerz / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.Maerz <= Pdm_clim Then
                Berechnung_Kuehlzeit_Nutz.Maerz = Anzahl_Nutzungsstunden.Maerz * (Pdm_c.Maerz / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_Nutz.Maerz = Anzahl_Nutzungsstunden.Maerz
            End If

            Q_c_dm.April = Q_c_b_Nutz.April / Konstante.Anzahl_Tage.April / Bilanzanteil
            Anzahl_Nutzungsstunden.April = Nutzungstage.April * Nutzungsdauer
            Pdm_c.April = Q_c_dm.April / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.April <= Pdm_clim Then
                Berechnung_Kuehlzeit_Nutz.April = Anzahl_Nutzungsstunden.April * (Pdm_c.April / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_Nutz.April = Anzahl_Nutzungsstunden.April
            End If

            Q_c_dm.Mai = Q_c_b_Nutz.Mai / Konstante.Anzahl_Tage.Mai / Bilanzanteil
            Anzahl_Nutzungsstunden.Mai = Nutzungstage.Mai * Nutzungsdauer
            Pdm_c.Mai = Q_c_dm.Mai / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.Mai <= Pdm_clim Then
                Berechnung_Kuehlzeit_Nutz.Mai = Anzahl_Nutzungsstunden.Mai * (Pdm_c.Mai / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_Nutz.Mai = Anzahl_Nutzungsstunden.Mai
            End If

            Q_c_dm.Juni = Q_c_b_Nutz.Juni / Konstante.Anzahl_Tage.Juni / Bilanzanteil
            Anzahl_Nutzungsstunden.Juni = Nutzungstage.Juni * Nutzungsdauer
            Pdm_c.Juni = Q_c_dm.Juni / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.Juni <= Pdm_clim Then
                Berechnung_Kuehlzeit_Nutz.Juni = Anzahl_Nutzungsstunden.Juni * (Pdm_c.Juni / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_Nutz.Juni = Anzahl_Nutzungsstunden.Juni
            End If

            ' July uses the same Q_c_max_d as every other month, so its own maximum counts only if
            ' it is the larger of July and September.
            Q_c_dm.Juli = Q_c_b_Nutz.Juli / Konstante.Anzahl_Tage.Juli / Bilanzanteil
            Anzahl_Nutzungsstunden.Juli = Nutzungstage.Juli * Nutzungsdauer
            Pdm_c.Juli = Q_c_dm.Juli / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.Juli <= Pdm_clim Then
                Berechnung_Kuehlzeit_Nutz.Juli = Anzahl_Nutzungsstunden.Juli * (Pdm_c.Juli / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_Nutz.Juli = Anzahl_Nutzungsstunden.Juli
            End If

            Q_c_dm.August = Q_c_b_Nutz.August / Konstante.Anzahl_Tage.August / Bilanzanteil
            Anzahl_Nutzungsstunden.August = Nutzungstage.August * Nutzungsdauer
            Pdm_c.August = Q_c_dm.August / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.August <= Pdm_clim Then
                Berechnung_Kuehlzeit_Nutz.August = Anzahl_Nutzungsstunden.August * (Pdm_c.August / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_Nutz.August = Anzahl_Nutzungsstunden.August
            End If

            Q_c_dm.September = Q_c_b_Nutz.September / Konstante.Anzahl_Tage.September / Bilanzanteil
            Anzahl_Nutzungsstunden.September = Nutzungstage.September * Nutzungsdauer
            Pdm_c.September = Q_c_dm.September / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.September <= Pdm_clim Then
                Berechnung_Kuehlzeit_Nutz.September = Anzahl_Nutzungsstunden.September * (Pdm_c.September / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_Nutz.September = Anzahl_Nutzungsstunden.September
            End If

            Q_c_dm.Oktober = Q_c_b_Nutz.Oktober / Konstante.Anzahl_Tage.Oktober / Bilanzanteil
            Anzahl_Nutzungsstunden.Oktober = Nutzungstage.Oktober * Nutzungsdauer
            Pdm_c.Oktober = Q_c_dm.Oktober / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.Oktober <= Pdm_clim Then
                Berechnung_Kuehlzeit_Nutz.Oktober = Anzahl_Nutzungsstunden.Oktober * (Pdm_c.Oktober / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_Nutz.Oktober = Anzahl_Nutzungsstunden.Oktober
            End If

            Q_c_dm.November = Q_c_b_Nutz.November / Konstante.Anzahl_Tage.November / Bilanzanteil
            Anzahl_Nutzungsstunden.November = Nutzungstage.November * Nutzungsdauer
            Pdm_c.November = Q_c_dm.November / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.November <= Pdm_clim Then
                Berechnung_Kuehlzeit_Nutz.November = Anzahl_Nutzungsstunden.November * (Pdm_c.November / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_Nutz.November = Anzahl_Nutzungsstunden.November
            End If

            ' December is the last month. A failure in an earlier month returns through the Catch
            ' with the remaining months unset, while a failure in the setup lines above the Try
            ' propagates to the caller.
            Q_c_dm.Dezember = Q_c_b_Nutz.Dezember / Konstante.Anzahl_Tage.Dezember / Bilanzanteil
            Anzahl_Nutzungsstunden.Dezember = Nutzungstage.Dezember * Nutzungsdauer
            Pdm_c.Dezember = Q_c_dm.Dezember / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.Dezember <= Pdm_clim Then
                Berechnung_Kuehlzeit_Nutz.Dezember = Anzahl_Nutzungsstunden.Dezember * (Pdm_c.Dezember / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_Nutz.Dezember = Anzahl_Nutzungsstunden.Dezember
            End If

        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' This mirrors Berechnung_Kuehlzeit_Nutz but counts non-use days and takes Nutzungsdauer from
    ''' the WE profile's RLT span. The limit of 0.15 and the July/September peak are the same.
    ''' </summary>
    Public Function Berechnung_Kuehlzeit_WE(ByVal Q_c_b_WE As VarErgebnisse, ByVal Q_c_max As VarErgebnisse, ByVal Bilanzanteil As Single) As VarErgebnisse
        ' The non-use days come from the normal profile's annual count, while Nutzungsdauer below
        ' comes from the WE profile, so both profiles affect the result.
        Dim Nichtnutzungstage As VarErgebnisse = Berechnung_Anzahl_Nichtnutzungstage()
        Dim Anzahl_Nutzungsstunden As VarErgebnisse
        ' If the WE span gives 0, every month returns 0 hours, because both branches multiply by
        ' non-use days times 0.
        Dim Nutzungsdauer As Single = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
        Dim Pdm_clim As Single = 0.15
        Dim Pdm_c As VarErgebnisse
        Dim Q_c_dm As VarErgebnisse
        ' This is the same peak as in the Nutz version and is likewise computed outside the Try.
        Dim Q_c_max_d As Single = Math.Max(Q_c_max.Juli, Q_c_max.September) / 1000
        Try
            'Kühlleistung bereits geteilt durch Anzahl_Nichtnutzungstage (anteilsweise Berechnung)
            Q_c_dm.Januar = Q_c_b_WE.Januar / Konstante.Anzahl_Tage.Januar / Bilanzanteil
            ' Anzahl_Nutzungsstunden here holds non-use days times the WE span. Example: 9.77 days
            ' at a Nutzungsdauer of 6 give 58.6 hours.
            Anzahl_Nutzungsstunden.Januar = Nichtnutzungstage.Januar * Nutzungsdauer
            ' Example: Q_c_b_WE 1550 over 31 days with Bilanzanteil 1 gives 50, so the ratio is 50
            ' / (150 * 6) = 0.0556. That is under 0.15, so 58.6 * 0.370 = 21.7 hours.
            Pdm_c.Januar = Q_c_dm.Januar / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.Januar <= Pdm_clim Then
                Berechnung_Kuehlzeit_WE.Januar = Anzahl_Nutzungsstunden.Januar * (Pdm_c.Januar / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_WE.Januar = Anzahl_Nutzungsstunden.Januar
            End If

            Q_c_dm.Februar = Q_c_b_WE.Februar / Konstante.Anzahl_Tage.Februar / Bilanzanteil
            Anzahl_Nutzungsstunden.Februar = Nichtnutzungstage.Februar * Nutzungsdauer
            Pdm_c.Februar = Q_c_dm.Februar / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.Februar <= Pdm_clim Then
                Berechnung_Kuehlzeit_WE.Februar = Anzahl_Nutzungsstunden.Februar * (Pdm_c.Februar / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_WE.Februar = Anzahl_Nutzungsstunden.Februar
            End If

            Q_c_dm.Maerz = Q_c_b_WE.Maerz / Konstante.Anzahl_Tage.Maerz / Bilanzanteil
            Anzahl_Nutzungsstunden.Maerz = Nichtnutzungstage.Maerz * Nutzungsdauer
            Pdm_c.Maerz = Q_c_dm.Maerz / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.Maerz <= Pdm_clim Then
                Berechnung_Kuehlzeit_WE.Maerz = Anzahl_Nutzungsstunden.Maerz * (Pdm_c.Maerz / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_WE.Maerz = Anzahl_Nutzungsstunden.Maerz
            End If

            Q_c_dm.April = Q_c_b_WE.April / Konstante.Anzahl_Tage.April / Bilanzanteil
            Anzahl_Nutzungsstunden.April = Nichtnutzungstage.April * Nutzungsdauer
            Pdm_c.April = Q_c_dm.April / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.April <= Pdm_clim Then
                Berechnung_Kuehlzeit_WE.April = Anzahl_Nutzungsstunden.April * (Pdm_c.April / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_WE.April = Anzahl_Nutzungsstunden.April
            End If

            Q_c_dm.Mai = Q_c_b_WE.Mai / Konstante.Anzahl_Tage.Mai / Bilanzanteil
            Anzahl_Nutzungsstunden.Mai = Nichtnutzungstage.Mai * Nutzungsdauer
            Pdm_c.Mai = Q_c_dm.Mai / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.Mai <= Pdm_clim Then
                Berechnung_Kuehlzeit_WE.Mai = Anzahl_Nutzungsstunden.Mai * (Pdm_c.Mai / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_WE.Mai = Anzahl_Nutzungsstunden.Mai
            End If

            Q_c_dm.Juni = Q_c_b_WE.Juni / Konstante.Anzahl_Tage.Juni / Bilanzanteil
            Anzahl_Nutzungsstunden.Juni = Nichtnutzungstage.Juni * Nutzungsdauer
            Pdm_c.Juni = Q_c_dm.Juni / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.Juni <= Pdm_clim Then
                Berechnung_Kuehlzeit_WE.Juni = Anzahl_Nutzungsstunden.Juni * (Pdm_c.Juni / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_WE.Juni = Anzahl_Nutzungsstunden.Juni
            End If

            ' July has the largest values of the year only if the inputs make it so. The limit
            ' test and the peak are identical for every month.
            Q_c_dm.Juli = Q_c_b_WE.Juli / Konstante.Anzahl_Tage.Juli / Bilanzanteil
            Anzahl_Nutzungsstunden.Juli = Nichtnutzungstage.Juli * Nutzungsdauer
            Pdm_c.Juli = Q_c_dm.Juli / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.Juli <= Pdm_clim Then
                Berechnung_Kuehlzeit_WE.Juli = Anzahl_Nutzungsstunden.Juli * (Pdm_c.Juli / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_WE.Juli = Anzahl_Nutzungsstunden.Juli
            End If

            Q_c_dm.August = Q_c_b_WE.August / Konstante.Anzahl_Tage.August / Bilanzanteil
            Anzahl_Nutzungsstunden.August = Nichtnutzungstage.August * Nutzungsdauer
            Pdm_c.August = Q_c_dm.August / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.August <= Pdm_clim Then
                Berechnung_Kuehlzeit_WE.August = Anzahl_Nutzungsstunden.August * (Pdm_c.August / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_WE.August = Anzahl_Nutzungsstunden.August
            End If

            Q_c_dm.September = Q_c_b_WE.September / Konstante.Anzahl_Tage.September / Bilanzanteil
            Anzahl_Nutzungsstunden.September = Nichtnutzungstage.September * Nutzungsdauer
            Pdm_c.September = Q_c_dm.September / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.September <= Pdm_clim Then
                Berechnung_Kuehlzeit_WE.September = Anzahl_Nutzungsstunden.September * (Pdm_c.September / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_WE.September = Anzahl_Nutzungsstunden.September
            End If

            Q_c_dm.Oktober = Q_c_b_WE.Oktober / Konstante.Anzahl_Tage.Oktober / Bilanzanteil
            Anzahl_Nutzungsstunden.Oktober = Nichtnutzungstage.Oktober * Nutzungsdauer
            Pdm_c.Oktober = Q_c_dm.Oktober / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.Oktober <= Pdm_clim Then
                Berechnung_Kuehlzeit_WE.Oktober = Anzahl_Nutzungsstunden.Oktober * (Pdm_c.Oktober / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_WE.Oktober = Anzahl_Nutzungsstunden.Oktober
            End If

            Q_c_dm.November = Q_c_b_WE.November / Konstante.Anzahl_Tage.November / Bilanzanteil
            Anzahl_Nutzungsstunden.November = Nichtnutzungstage.November * Nutzungsdauer
            Pdm_c.November = Q_c_dm.November / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.November <= Pdm_clim Then
                Berechnung_Kuehlzeit_WE.November = Anzahl_Nutzungsstunden.November * (Pdm_c.November / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_WE.November = Anzahl_Nutzungsstunden.November
            End If

            ' This is the last month. As in the other Kuehlzeit and Heizzeit functions, an
            ' exception ends the loop of assignments early and returns what was set.
            Q_c_dm.Dezember = Q_c_b_WE.Dezember / Konstante.Anzahl_Tage.Dezember / Bilanzanteil
            Anzahl_Nutzungsstunden.Dezember = Nichtnutzungstage.Dezember * Nutzungsdauer
            Pdm_c.Dezember = Q_c_dm.Dezember / (Q_c_max_d * Nutzungsdauer)
            If Pdm_c.Dezember <= Pdm_clim Then
                Berechnung_Kuehlzeit_WE.Dezember = Anzahl_Nutzungsstunden.Dezember * (Pdm_c.Dezember / Pdm_clim)
            Else
                Berechnung_Kuehlzeit_WE.Dezember = Anzahl_Nutzungsstunden.Dezember
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Converts monthly hours to days by dividing by 24 and then sets any value at or below 0 to 0.
    ''' Example: 212.3 heating hours give 8.85 days. There is no Try, so this function fills all
    ''' twelve months unless an exception escapes to the caller.
    ''' </summary>
    Public Function Berechnung_Monatliche_Betriebstage_Neu(ByVal Heizzeit As VarErgebnisse, ByVal Nutzung As VarNutzung) As VarErgebnisse
        'Erstmalig, 13.08.2014
        Berechnung_Monatliche_Betriebstage_Neu.Januar = Heizzeit.Januar / 24
        Berechnung_Monatliche_Betriebstage_Neu.Februar = Heizzeit.Februar / 24
        Berechnung_Monatliche_Betriebstage_Neu.Maerz = Heizzeit.Maerz / 24
        Berechnung_Monatliche_Betriebstage_Neu.April = Heizzeit.April / 24
        Berechnung_Monatliche_Betriebstage_Neu.Mai = Heizzeit.Mai / 24
        Berechnung_Monatliche_Betriebstage_Neu.Juni = Heizzeit.Juni / 24
        Berechnung_Monatliche_Betriebstage_Neu.Juli = Heizzeit.Juli / 24
        Berechnung_Monatliche_Betriebstage_Neu.August = Heizzeit.August / 24
        Berechnung_Monatliche_Betriebstage_Neu.September = Heizzeit.September / 24
        Berechnung_Monatliche_Betriebstage_Neu.Oktober = Heizzeit.Oktober / 24
        Berechnung_Monatliche_Betriebstage_Neu.November = Heizzeit.November / 24
        Berechnung_Monatliche_Betriebstage_Neu.Dezember = Heizzeit.Dezember / 24

        ' Each month is clamped separately after all the divisions, so a negative Heizzeit month
        ' becomes 0 days. A NaN value fails the <= test and passes through unchanged.
        If Berechnung_Monatliche_Betriebstage_Neu.Januar <= 0 Then Berechnung_Monatliche_Betriebstage_Neu.Januar = 0
        If Berechnung_Monatliche_Betriebstage_Neu.Februar <= 0 Then Berechnung_Monatliche_Betriebstage_Neu.Februar = 0
        If Berechnung_Monatliche_Betriebstage_Neu.Maerz <= 0 Then Berechnung_Monatliche_Betriebstage_Neu.Maerz = 0
        If Berechnung_Monatliche_Betriebstage_Neu.April <= 0 Then Berechnung_Monatliche_Betriebstage_Neu.April = 0
        If Berechnung_Monatliche_Betriebstage_Neu.Mai <= 0 Then Berechnung_Monatliche_Betriebstage_Neu.Mai = 0
        If Berechnung_Monatliche_Betriebstage_Neu.Juni <= 0 Then Berechnung_Monatliche_Betriebstage_Neu.Juni = 0
        If Berechnung_Monatliche_Betriebstage_Neu.Juli <= 0 Then Berechnung_Monatliche_Betriebstage_Neu.Juli = 0
        If Berechnung_Monatliche_Betriebstage_Neu.August <= 0 Then Berechnung_Monatliche_Betriebstage_Neu.August = 0
        If Berechnung_Monatliche_Betriebstage_Neu.September <= 0 Then Berechnung_Monatliche_Betriebstage_Neu.September = 0
        If Berechnung_Monatliche_Betriebstage_Neu.Oktober <= 0 Then Berechnung_Monatliche_Betriebstage_Neu.Oktober = 0
        If Berechnung_Monatliche_Betriebstage_Neu.November <= 0 Then Berechnung_Monatliche_Betriebstage_Neu.November = 0
        If Berechnung_Monatliche_Betriebstage_Neu.Dezember <= 0 Then Berechnung_Monatliche_Betriebstage_Neu.Dezember = 0
    End Function
    ''' <summary>
    ''' Multiplies a per-day run time by the operating days month by month, then sets results at or
    ''' below 0 to 0. Example: Laufzeit 10 and 8.85 Betriebstage give 88.5 hours.
    ''' </summary>
    Public Function Berechnung_Monatliche_Betriebsstunden_Neu(ByVal Laufzeit As VarErgebnisse, ByVal Betriebstage As VarErgebnisse, ByVal Nutzung As VarNutzung) As VarErgebnisse
        ' Erstellt am 10.12.2013, Berechnung der Gesamtlaufzeit
        Berechnung_Monatliche_Betriebsstunden_Neu.Januar = Laufzeit.Januar * Betriebstage.Januar
        Berechnung_Monatliche_Betriebsstunden_Neu.Februar = Laufzeit.Februar * Betriebstage.Februar
        Berechnung_Monatliche_Betriebsstunden_Neu.Maerz = Laufzeit.Maerz * Betriebstage.Maerz
        Berechnung_Monatliche_Betriebsstunden_Neu.April = Laufzeit.April * Betriebstage.April
        Berechnung_Monatliche_Betriebsstunden_Neu.Mai = Laufzeit.Mai * Betriebstage.Mai
        Berechnung_Monatliche_Betriebsstunden_Neu.Juni = Laufzeit.Juni * Betriebstage.Juni
        Berechnung_Monatliche_Betriebsstunden_Neu.Juli = Laufzeit.Juli * Betriebstage.Juli
        Berechnung_Monatliche_Betriebsstunden_Neu.August = Laufzeit.August * Betriebstage.August
        Berechnung_Monatliche_Betriebsstunden_Neu.September = Laufzeit.September * Betriebstage.September
        Berechnung_Monatliche_Betriebsstunden_Neu.Oktober = Laufzeit.Oktober * Betriebstage.Oktober
        Berechnung_Monatliche_Betriebsstunden_Neu.November = Laufzeit.November * Betriebstage.November
        Berechnung_Monatliche_Betriebsstunden_Neu.Dezember = Laufzeit.Dezember * Betriebstage.Dezember
        ' Each clamp runs after all twelve products are computed. A product of exactly 0 is
        ' rewritten as 0, which also turns a negative zero into a plain 0.
        If Berechnung_Monatliche_Betriebsstunden_Neu.Januar <= 0 Then Berechnung_Monatliche_Betriebsstunden_Neu.Januar = 0
        If Berechnung_Monatliche_Betriebsstunden_Neu.Februar <= 0 Then Berechnung_Monatliche_Betriebsstunden_Neu.Februar = 0
        If Berechnung_Monatliche_Betriebsstunden_Neu.Maerz <= 0 Then Berechnung_Monatliche_Betriebsstunden_Neu.Maerz = 0
        If Berechnung_Monatliche_Betriebsstunden_Neu.April <= 0 Then Berechnung_Monatliche_Betriebsstunden_Neu.April = 0
        If Berechnung_Monatliche_Betriebsstunden_Neu.Mai <= 0 Then Berechnung_Monatliche_Betriebsstunden_Neu.Mai = 0
        If Berechnung_Monatliche_Betriebsstunden_Neu.Juni <= 0 Then Berechnung_Monatliche_Betriebsstunden_Neu.Juni = 0
        If Berechnung_Monatliche_Betriebsstunden_Neu.Juli <= 0 Then Berechnung_Monatliche_Betriebsstunden_Neu.Juli = 0
        If Berechnung_Monatliche_Betriebsstunden_Neu.August <= 0 Then Berechnung_Monatliche_Betriebsstunden_Neu.August = 0
        If Berechnung_Monatliche_Betriebsstunden_Neu.September <= 0 Then Berechnung_Monatliche_Betriebsstunden_Neu.September = 0
        If Berechnung_Monatliche_Betriebsstunden_Neu.Oktober <= 0 Then Berechnung_Monatliche_Betriebsstunden_Neu.Oktober = 0
        If Berechnung_Monatliche_Betriebsstunden_Neu.November <= 0 Then Berechnung_Monatliche_Betriebsstunden_Neu.November = 0
        If Berechnung_Monatliche_Betriebsstunden_Neu.Dezember <= 0 Then Berechnung_Monatliche_Betriebsstunden_Neu.Dezember = 0
    End Function

End Class
