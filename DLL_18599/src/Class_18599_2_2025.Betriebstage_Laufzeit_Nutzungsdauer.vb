' Derives monthly operating figures for one building zone from its usage profiles, night-setback
' settings and climate constants. These figures are daily heating run times, operating days,
' operating hours, ventilation days, cooling hours on non-usage days, and a supply air flow. The
' methods only read the shared DLL_Zone and Konstante objects and build every result in local
' variables, so calls do not affect one another. Berechnung_Nutzungsdauer turns a start and end
' hour into a daily duration for several of the other methods. Most results are VarErgebnisse
' values filled field by field for the twelve months, and the parameters of
' Berechnung_Monatliche_Betriebsstunden_Neu match the outputs of Berechnung_Laufzeit_Heizung
' (hours per day) and Berechnung_Monatliche_Betriebstage_Neu (days).
Partial Public Class Class_18599_2_2025

    ''' <summary>
    ''' Returns monthly cooling hours for the non-usage (WE) days. For each month the daily cooling
    ''' demand is compared with what the peak cooling value could deliver over one daily run time.
    ''' If that ratio tau_Monat is at most tau_WE, the full hours are scaled down linearly;
    ''' otherwise the full hours are kept. All twelve months use the same peak value and the same
    ''' run time; only the monthly demand, day count and non-usage days differ.
    ''' </summary>
    Public Function Berechnung_Kuehlzeit_WE(ByVal Q_c_b_WE As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Q_c_max As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Bilanzanteil As Single) As DLL_Structure.Class_Structure.VarErgebnisse

        Dim Betriebsstunden As DLL_Structure.Class_Structure.VarErgebnisse
        ' Non-usage days per month; multiplied by the daily run time, they give the most hours the
        ' month can reach, e.g. 8 days × 10 h = 80 h.
        Dim Anzahl_Nichtnutzungstage As DLL_Structure.Class_Structure.VarErgebnisse = Berechnung_Anzahl_Nichtnutzungstage()
        Dim Betriebsstunden_temporaer As DLL_Structure.Class_Structure.VarErgebnisse
        Dim tau_Monat As DLL_Structure.Class_Structure.VarErgebnisse
        ' The run time comes from the WE profile's RLT hours, not its heating hours; for example,
        ' a profile from 8 to 18 gives 10 h per day.
        Dim Nutzungsdauer As Single = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
        ' Threshold for the part-load ratio: at or below 0.15 the hours shrink in proportion,
        ' above it they are not reduced.
        Dim tau_WE As Single = 0.15
        Dim Q_c As DLL_Structure.Class_Structure.VarErgebnisse
        ' A single peak value, the larger of July and September divided by 1000, serves every
        ' month. For example, 20000 and 15000 give 20. If both are 0, the Single division in
        ' tau_Monat yields infinity or NaN instead of throwing.
        Dim Q_c_W As Single = Math.Max(Q_c_max.Juli, Q_c_max.September) / 1000

        ' If any step throws, the empty Catch ends the month sequence. The months after the
        ' failing step keep whatever they held when declared, and that partial structure is still
        ' returned.
        Try
            ' Daily demand is the monthly demand spread over the month's days and divided by
            ' Bilanzanteil; e.g. 3100 / 31 / 0.5 = 200. A Bilanzanteil of 0 makes this infinite.
            Q_c.Januar = Q_c_b_WE.Januar / Konstante.Anzahl_Tage.Januar / Bilanzanteil
            Betriebsstunden_temporaer.Januar = Anzahl_Nichtnutzungstage.Januar * Nutzungsdauer
            ' Ratio of daily demand to peak × run time; with Q_c 200, Q_c_W 20 and 10 h, this is
            ' 200 / 200 = 1.0.
            tau_Monat.Januar = Q_c.Januar / (Q_c_W * Nutzungsdauer)
            ' The boundary is inclusive, so exactly 0.15 still gets the proportional factor of 1.
            ' A NaN ratio (0 demand and 0 peak) compares false and takes the Else branch, keeping
            ' the full hours.
            If tau_Monat.Januar <= tau_WE Then
                ' Linear reduction, e.g. Q_c 12 gives tau 12 / 200 = 0.06, so 80 h × 0.06 / 0.15 =
                ' 32 h.
                Betriebsstunden.Januar = Betriebsstunden_temporaer.Januar * (tau_Monat.Januar / tau_WE)
            Else
                ' Above the threshold the full non-usage hours stand; in the example, tau 1.0
                ' keeps all 80 h.
                Betriebsstunden.Januar = Betriebsstunden_temporaer.Januar
            End If

            ' February through December repeat the January steps with their own demand, day count
            ' and non-usage days.
            Q_c.Februar = Q_c_b_WE.Februar / Konstante.Anzahl_Tage.Februar / Bilanzanteil
            Betriebsstunden_temporaer.Februar = Anzahl_Nichtnutzungstage.Februar * Nutzungsdauer
            tau_Monat.Februar = Q_c.Februar / (Q_c_W * Nutzungsdauer)
            If tau_Monat.Februar <= tau_WE Then
                Betriebsstunden.Februar = Betriebsstunden_temporaer.Februar * (tau_Monat.Februar / tau_WE)
            Else
                Betriebsstunden.Februar = Betriebsstunden_temporaer.Februar
            End If

            Q_c.Maerz = Q_c_b_WE.Maerz / Konstante.Anzahl_Tage.Maerz / Bilanzanteil
            Betriebsstunden_temporaer.Maerz = Anzahl_Nichtnutzungstage.Maerz * Nutzungsdauer
            tau_Monat.Maerz = Q_c.Maerz / (Q_c_W * Nutzungsdauer)
            If tau_Monat.Maerz <= tau_WE Then
                Betriebsstunden.Maerz = Betriebsstunden_temporaer.Maerz * (tau_Monat.Maerz / tau_WE)
            Else
                Betriebsstunden.Maerz = Betriebsstunden_temporaer.Maerz
            End If

            Q_c.April = Q_c_b_WE.April / Konstante.Anzahl_Tage.April / Bilanzanteil
            Betriebsstunden_temporaer.April = Anzahl_Nichtnutzungstage.April * Nutzungsdauer
            tau_Monat.April = Q_c.April / (Q_c_W * Nutzungsdauer)
            If tau_Monat.April <= tau_WE Then
                Betriebsstunden.April = Betriebsstunden_temporaer.April * (tau_Monat.April / tau_WE)
            Else
                Betriebsstunden.April = Betriebsstunden_temporaer.April
            End If

            Q_c.Mai = Q_c_b_WE.Mai / Konstante.Anzahl_Tage.Mai / Bilanzanteil
            Betriebsstunden_temporaer.Mai = Anzahl_Nichtnutzungstage.Mai * Nutzungsdauer
            tau_Monat.Mai = Q_c.Mai / (Q_c_W * Nutzungsdauer)
            If tau_Monat.Mai <= tau_WE Then
                Betriebsstunden.Mai = Betriebsstunden_temporaer.Mai * (tau_Monat.Mai / tau_WE)
            Else
                Betriebsstunden.Mai = Betriebsstunden_temporaer.Mai
            End If

            Q_c.Juni = Q_c_b_WE.Juni / Konstante.Anzahl_Tage.Juni / Bilanzanteil
            Betriebsstunden_temporaer.Juni = Anzahl_Nichtnutzungstage.Juni * Nutzungsdauer
            tau_Monat.Juni = Q_c.Juni / (Q_c_W * Nutzungsdauer)
            If tau_Monat.Juni <= tau_WE Then
                Betriebsstunden.Juni = Betriebsstunden_temporaer.Juni * (tau_Monat.Juni / tau_WE)
            Else
                Betriebsstunden.Juni = Betriebsstunden_temporaer.Juni
            End If

            Q_c.Juli = Q_c_b_WE.Juli / Konstante.Anzahl_Tage.Juli / Bilanzanteil
            Betriebsstunden_temporaer.Juli = Anzahl_Nichtnutzungstage.Juli * Nutzungsdauer
            tau_Monat.Juli = Q_c.Juli / (Q_c_W * Nutzungsdauer)
            If tau_Monat.Juli <= tau_WE Then
                Betriebsstunden.Juli = Betriebsstunden_temporaer.Juli * (tau_Monat.Juli / tau_WE)
            Else
                Betriebsstunden.Juli = Betriebsstunden_temporaer.Juli
            End If

            Q_c.August = Q_c_b_WE.August / Konstante.Anzahl_Tage.August / Bilanzanteil
            Betriebsstunden_temporaer.August = Anzahl_Nichtnutzungstage.August * Nutzungsdauer
            tau_Monat.August = Q_c.August / (Q_c_W * Nutzungsdauer)
            If tau_Monat.August <= tau_WE Then
                Betriebsstunden.August = Betriebsstunden_temporaer.August * (tau_Monat.August / tau_WE)
            Else
                Betriebsstunden.August = Betriebsstunden_temporaer.August
            End If

            Q_c.September = Q_c_b_WE.September / Konstante.Anzahl_Tage.September / Bilanzanteil
            Betriebsstunden_temporaer.September = Anzahl_Nichtnutzungstage.September * Nutzungsdauer
            tau_Monat.September = Q_c.September / (Q_c_W * Nutzungsdauer)
            If tau_Monat.September <= tau_WE Then
                Betriebsstunden.September = Betriebsstunden_temporaer.September * (tau_Monat.September / tau_WE)
            Else
                Betriebsstunden.September = Betriebsstunden_temporaer.September
            End If

            Q_c.Oktober = Q_c_b_WE.Oktober / Konstante.Anzahl_Tage.Oktober / Bilanzanteil
            Betriebsstunden_temporaer.Oktober = Anzahl_Nichtnutzungstage.Oktober * Nutzungsdauer
            tau_Monat.Oktober = Q_c.Oktober / (Q_c_W * Nutzungsdauer)
            If tau_Monat.Oktober <= tau_WE Then
                Betriebsstunden.Oktober = Betriebsstunden_temporaer.Oktober * (tau_Monat.Oktober / tau_WE)
            Else
                Betriebsstunden.Oktober = Betriebsstunden_temporaer.Oktober
            End If

            Q_c.November = Q_c_b_WE.November / Konstante.Anzahl_Tage.November / Bilanzanteil
            Betriebsstunden_temporaer.November = Anzahl_Nichtnutzungstage.November * Nutzungsdauer
            tau_Monat.November = Q_c.November / (Q_c_W * Nutzungsdauer)
            If tau_Monat.November <= tau_WE Then
                Betriebsstunden.November = Betriebsstunden_temporaer.November * (tau_Monat.November / tau_WE)
            Else
                Betriebsstunden.November = Betriebsstunden_temporaer.November
            End If

            Q_c.Dezember = Q_c_b_WE.Dezember / Konstante.Anzahl_Tage.Dezember / Bilanzanteil
            Betriebsstunden_temporaer.Dezember = Anzahl_Nichtnutzungstage.Dezember * Nutzungsdauer
            tau_Monat.Dezember = Q_c.Dezember / (Q_c_W * Nutzungsdauer)
            If tau_Monat.Dezember <= tau_WE Then
                Betriebsstunden.Dezember = Betriebsstunden_temporaer.Dezember * (tau_Monat.Dezember / tau_WE)
            Else
                Betriebsstunden.Dezember = Betriebsstunden_temporaer.Dezember
            End If
        Catch ex As Exception

        End Try

        ' The twelve fields hold hours for the WE case only; no usage-day hours are added here.
        Return Betriebsstunden
    End Function

    ''' <summary>
    ''' Converts monthly heating hours into equivalent full days by dividing by 24; e.g. 372 h gives
    ''' 15.5 days. Unlike Berechnung_Monatliche_Betriebstage, no night-setback or annual usage-day
    ''' factor is applied.
    ''' </summary>
    Public Function Berechnung_Monatliche_Betriebstage_Neu(ByVal Heizzeit As DLL_Structure.Class_Structure.VarErgebnisse, Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse
        'Berechnung der Betriebstage aus Heizzeiten
        Dim Betriebstage As DLL_Structure.Class_Structure.VarErgebnisse

        Betriebstage.Januar = Heizzeit.Januar / 24
        Betriebstage.Februar = Heizzeit.Februar / 24
        Betriebstage.Maerz = Heizzeit.Maerz / 24
        Betriebstage.April = Heizzeit.April / 24
        Betriebstage.Mai = Heizzeit.Mai / 24
        Betriebstage.Juni = Heizzeit.Juni / 24
        Betriebstage.Juli = Heizzeit.Juli / 24
        Betriebstage.August = Heizzeit.August / 24
        Betriebstage.September = Heizzeit.September / 24
        Betriebstage.Oktober = Heizzeit.Oktober / 24
        Betriebstage.November = Heizzeit.November / 24
        Betriebstage.Dezember = Heizzeit.Dezember / 24

        ' Negative or zero days become 0. Positive values pass unchanged and are not capped at the
        ' month's calendar days.
        If Betriebstage.Januar <= 0 Then Betriebstage.Januar = 0
        If Betriebstage.Februar <= 0 Then Betriebstage.Februar = 0
        If Betriebstage.Maerz <= 0 Then Betriebstage.Maerz = 0
        If Betriebstage.April <= 0 Then Betriebstage.April = 0
        If Betriebstage.Mai <= 0 Then Betriebstage.Mai = 0
        If Betriebstage.Juni <= 0 Then Betriebstage.Juni = 0
        If Betriebstage.Juli <= 0 Then Betriebstage.Juli = 0
        If Betriebstage.August <= 0 Then Betriebstage.August = 0
        If Betriebstage.September <= 0 Then Betriebstage.September = 0
        If Betriebstage.Oktober <= 0 Then Betriebstage.Oktober = 0
        If Betriebstage.November <= 0 Then Betriebstage.November = 0
        If Betriebstage.Dezember <= 0 Then Betriebstage.Dezember = 0

        Return Betriebstage
    End Function

    ''' <summary>
    ''' Operating hours are hours per day times days per month; e.g. a run time of 14 h on 15.5 days
    ''' gives 217 h.
    ''' </summary>
    Public Function Berechnung_Monatliche_Betriebsstunden_Neu(ByVal Laufzeit As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Betriebstage As DLL_Structure.Class_Structure.VarErgebnisse, Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse
        'Berechnung der Betriebsstunden 
        Dim Betriebsstunden As DLL_Structure.Class_Structure.VarErgebnisse

        Betriebsstunden.Januar = Laufzeit.Januar * Betriebstage.Januar
        Betriebsstunden.Februar = Laufzeit.Februar * Betriebstage.Februar
        Betriebsstunden.Maerz = Laufzeit.Maerz * Betriebstage.Maerz
        Betriebsstunden.April = Laufzeit.April * Betriebstage.April
        Betriebsstunden.Mai = Laufzeit.Mai * Betriebstage.Mai
        Betriebsstunden.Juni = Laufzeit.Juni * Betriebstage.Juni
        Betriebsstunden.Juli = Laufzeit.Juli * Betriebstage.Juli
        Betriebsstunden.August = Laufzeit.August * Betriebstage.August
        Betriebsstunden.September = Laufzeit.September * Betriebstage.September
        Betriebsstunden.Oktober = Laufzeit.Oktober * Betriebstage.Oktober
        Betriebsstunden.November = Laufzeit.November * Betriebstage.November
        Betriebsstunden.Dezember = Laufzeit.Dezember * Betriebstage.Dezember

        ' Only the lower bound is enforced: negative products become 0, and large products pass
        ' through unchanged.
        If Betriebsstunden.Januar <= 0 Then Betriebsstunden.Januar = 0
        If Betriebsstunden.Februar <= 0 Then Betriebsstunden.Februar = 0
        If Betriebsstunden.Maerz <= 0 Then Betriebsstunden.Maerz = 0
        If Betriebsstunden.April <= 0 Then Betriebsstunden.April = 0
        If Betriebsstunden.Mai <= 0 Then Betriebsstunden.Mai = 0
        If Betriebsstunden.Juni <= 0 Then Betriebsstunden.Juni = 0
        If Betriebsstunden.Juli <= 0 Then Betriebsstunden.Juli = 0
        If Betriebsstunden.August <= 0 Then Betriebsstunden.August = 0
        If Betriebsstunden.September <= 0 Then Betriebsstunden.September = 0
        If Betriebsstunden.Oktober <= 0 Then Betriebsstunden.Oktober = 0
        If Betriebsstunden.November <= 0 Then Betriebsstunden.November = 0
        If Betriebsstunden.Dezember <= 0 Then Betriebsstunden.Dezember = 0

        Return Betriebsstunden
    End Function
    ''' <summary>
    ''' Operating days from heating hours, reduced by the share of non-usage days that are switched
    ''' off. The extent of that reduction depends on the zone's night-setback setting for usage
    ''' days.
    ''' </summary>
    Public Function Berechnung_Monatliche_Betriebstage(ByVal Heizzeit As DLL_Structure.Class_Structure.VarErgebnisse, Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse


        'Berechnung der Betriebstage aus Heizzeiten
        Dim Betriebstage As DLL_Structure.Class_Structure.VarErgebnisse
        ' Annual usage days N; 365 − N is the number of days the reduction can remove.
        Dim Anzahl_Jahrestage_Nutzung As Single = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage
        Dim n_Abschaltung_tmp As DLL_Structure.Class_Structure.VarErgebnisse
        ' Only Nutz and WE are handled; any other value returns Betriebstage with no month
        ' assigned here.
        Select Case Nutzung

            Case VarNutzung.Nutz, VarNutzung.WE
                ' Both Nutz and WE read the usage-day setback setting here, whereas
                ' Berechnung_Laufzeit_Heizung reads a separate setting for WE. Setting 0 takes the
                ' factor from Nullnummer(0), setting 2 from Nullnummer(1), and setting 1 derives
                ' it per month from the climate temperatures.
                Select Case DLL_Zone.Nachtabschaltung_Nutzungstage
                    Case 0
                        n_Abschaltung_tmp = Nullnummer(0)
                    Case 2
                        n_Abschaltung_tmp = Nullnummer(1)
                    Case 1
                        ' Setback factor with a 15 °C limit: 1 − (15 − T_month) / (15 − T_ref).
                        ' For example, T_ref −5 and T_month 0 give 1 − 15/20 = 0.25, while T_month
                        ' 18 gives 1 − (−3)/20 = 1.15 before capping.
                        n_Abschaltung_tmp.Januar = 1 - (15 - Konstante.Klimazone.Aussentemperatur.Januar) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        ' The denominator uses Strahlungsintensitaet.Temperatur.Januar as the
                        ' reference temperature for every month, so only the numerator varies by
                        ' month. A reference of exactly 15 makes every denominator 0.
                        n_Abschaltung_tmp.Februar = 1 - (15 - Konstante.Klimazone.Aussentemperatur.Februar) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.Maerz = 1 - (15 - Konstante.Klimazone.Aussentemperatur.Maerz) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.April = 1 - (15 - Konstante.Klimazone.Aussentemperatur.April) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.Mai = 1 - (15 - Konstante.Klimazone.Aussentemperatur.Mai) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.Juni = 1 - (15 - Konstante.Klimazone.Aussentemperatur.Juni) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.Juli = 1 - (15 - Konstante.Klimazone.Aussentemperatur.Juli) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.August = 1 - (15 - Konstante.Klimazone.Aussentemperatur.August) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.September = 1 - (15 - Konstante.Klimazone.Aussentemperatur.September) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.Oktober = 1 - (15 - Konstante.Klimazone.Aussentemperatur.Oktober) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar) '15 °C
                        n_Abschaltung_tmp.November = 1 - (15 - Konstante.Klimazone.Aussentemperatur.November) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.Dezember = 1 - (15 - Konstante.Klimazone.Aussentemperatur.Dezember) / (15 - Konstante.Strahlungsintensitaet.Temperatur.Januar) '15 °C
                        ' Factors are capped at 1 but have no floor. A month colder than the
                        ' reference gives a negative factor; e.g. T_month −10 with T_ref −5 gives
                        ' −0.25, which raises the day count in the formula below.
                        If n_Abschaltung_tmp.Januar > 1 Then n_Abschaltung_tmp.Januar = 1
                        If n_Abschaltung_tmp.Februar > 1 Then n_Abschaltung_tmp.Februar = 1
                        If n_Abschaltung_tmp.Maerz > 1 Then n_Abschaltung_tmp.Maerz = 1
                        If n_Abschaltung_tmp.April > 1 Then n_Abschaltung_tmp.April = 1
                        If n_Abschaltung_tmp.Mai > 1 Then n_Abschaltung_tmp.Mai = 1
                        If n_Abschaltung_tmp.Juni > 1 Then n_Abschaltung_tmp.Juni = 1
                        If n_Abschaltung_tmp.Juli > 1 Then n_Abschaltung_tmp.Juli = 1
                        If n_Abschaltung_tmp.August > 1 Then n_Abschaltung_tmp.August = 1
                        If n_Abschaltung_tmp.September > 1 Then n_Abschaltung_tmp.September = 1
                        If n_Abschaltung_tmp.Oktober > 1 Then n_Abschaltung_tmp.Oktober = 1
                        If n_Abschaltung_tmp.November > 1 Then n_Abschaltung_tmp.November = 1
                        If n_Abschaltung_tmp.Dezember > 1 Then n_Abschaltung_tmp.Dezember = 1
                End Select

                ' The month's calendar days cancel out, leaving (365 − n·(365 − N)) / 365 ×
                ' Heizzeit / 24. For example, N = 250, n = 1 and 372 h give 250/365 × 15.5 ≈ 10.6
                ' days, while n = 0 keeps all 15.5 days.
                Betriebstage.Januar = Konstante.Anzahl_Tage.Januar * ((365 - n_Abschaltung_tmp.Januar * (365 - Anzahl_Jahrestage_Nutzung)) / 365) * (Heizzeit.Januar / (Konstante.Anzahl_Tage.Januar * 24))
                Betriebstage.Februar = Konstante.Anzahl_Tage.Februar * ((365 - n_Abschaltung_tmp.Februar * (365 - Anzahl_Jahrestage_Nutzung)) / 365) * (Heizzeit.Februar / (Konstante.Anzahl_Tage.Februar * 24))
                Betriebstage.Maerz = Konstante.Anzahl_Tage.Maerz * ((365 - n_Abschaltung_tmp.Maerz * (365 - Anzahl_Jahrestage_Nutzung)) / 365) * (Heizzeit.Maerz / (Konstante.Anzahl_Tage.Maerz * 24))
                Betriebstage.April = Konstante.Anzahl_Tage.April * ((365 - n_Abschaltung_tmp.April * (365 - Anzahl_Jahrestage_Nutzung)) / 365) * (Heizzeit.April / (Konstante.Anzahl_Tage.April * 24))
                Betriebstage.Mai = Konstante.Anzahl_Tage.Mai * ((365 - n_Abschaltung_tmp.Mai * (365 - Anzahl_Jahrestage_Nutzung)) / 365) * (Heizzeit.Mai / (Konstante.Anzahl_Tage.Mai * 24))
                Betriebstage.Juni = Konstante.Anzahl_Tage.Juni * ((365 - n_Abschaltung_tmp.Juni * (365 - Anzahl_Jahrestage_Nutzung)) / 365) * (Heizzeit.Juni / (Konstante.Anzahl_Tage.Juni * 24))
                Betriebstage.Juli = Konstante.Anzahl_Tage.Juli * ((365 - n_Abschaltung_tmp.Juli * (365 - Anzahl_Jahrestage_Nutzung)) / 365) * (Heizzeit.Juli / (Konstante.Anzahl_Tage.Juli * 24))
                Betriebstage.August = Konstante.Anzahl_Tage.August * ((365 - n_Abschaltung_tmp.August * (365 - Anzahl_Jahrestage_Nutzung)) / 365) * (Heizzeit.August / (Konstante.Anzahl_Tage.August * 24))
                Betriebstage.September = Konstante.Anzahl_Tage.September * ((365 - n_Abschaltung_tmp.September * (365 - Anzahl_Jahrestage_Nutzung)) / 365) * (Heizzeit.September / (Konstante.Anzahl_Tage.September * 24))
                Betriebstage.Oktober = Konstante.Anzahl_Tage.Oktober * ((365 - n_Abschaltung_tmp.Oktober * (365 - Anzahl_Jahrestage_Nutzung)) / 365) * (Heizzeit.Oktober / (Konstante.Anzahl_Tage.Oktober * 24))
                Betriebstage.November = Konstante.Anzahl_Tage.November * ((365 - n_Abschaltung_tmp.November * (365 - Anzahl_Jahrestage_Nutzung)) / 365) * (Heizzeit.November / (Konstante.Anzahl_Tage.November * 24))
                Betriebstage.Dezember = Konstante.Anzahl_Tage.Dezember * ((365 - n_Abschaltung_tmp.Dezember * (365 - Anzahl_Jahrestage_Nutzung)) / 365) * (Heizzeit.Dezember / (Konstante.Anzahl_Tage.Dezember * 24))

                ' Negative results become 0. These arise when the bracket turns negative for a
                ' setback factor above 365 / (365 − N), or when the heating hours are negative.
                If Betriebstage.Januar <= 0 Then Betriebstage.Januar = 0
                If Betriebstage.Februar <= 0 Then Betriebstage.Februar = 0
                If Betriebstage.Maerz <= 0 Then Betriebstage.Maerz = 0
                If Betriebstage.April <= 0 Then Betriebstage.April = 0
                If Betriebstage.Mai <= 0 Then Betriebstage.Mai = 0
                If Betriebstage.Juni <= 0 Then Betriebstage.Juni = 0
                If Betriebstage.Juli <= 0 Then Betriebstage.Juli = 0
                If Betriebstage.August <= 0 Then Betriebstage.August = 0
                If Betriebstage.September <= 0 Then Betriebstage.September = 0
                If Betriebstage.Oktober <= 0 Then Betriebstage.Oktober = 0
                If Betriebstage.November <= 0 Then Betriebstage.November = 0
                If Betriebstage.Dezember <= 0 Then Betriebstage.Dezember = 0

        End Select

        Return Betriebstage
    End Function

    ''' <summary>
    ''' Daily heating run time per month in hours. The run time blends between running around the
    ''' clock and running only during the profile's heating hours, weighted by the setback factor n:
    ''' 24 − n·(24 − Nutzungsdauer).
    ''' </summary>
    Public Function Berechnung_Laufzeit_Heizung(ByVal Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse
        Dim Laufzeit As DLL_Structure.Class_Structure.VarErgebnisse
        Dim n_Abschaltung_tmp As DLL_Structure.Class_Structure.VarErgebnisse
        ' Both profile durations are computed up front, and the Select below picks one of them.
        Dim Berechnung_Nutzungsdauer_Normalnutzung As Single = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_Heizung_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_Heizung_bis)
        Dim Berechnung_Nutzungsdauer_Wohnnutzung As Single = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_Heizung_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_Heizung_bis)
        Dim Nutzungsdauer As Single

        ' For a Nutzung other than Nutz or WE, Nutzungsdauer keeps its initial 0, and no setback
        ' branch below runs either.
        Select Case Nutzung
            Case VarNutzung.Nutz
                Nutzungsdauer = Berechnung_Nutzungsdauer_Normalnutzung
            Case VarNutzung.WE
                Nutzungsdauer = Berechnung_Nutzungsdauer_Wohnnutzung
        End Select

        Select Case Nutzung
            Case VarNutzung.Nutz
                ' The usage profile uses the usage-day setback setting: 0 takes the factor from
                ' Nullnummer(0), 2 from Nullnummer(1), and 1 computes it from temperatures.
                Select Case DLL_Zone.Nachtabschaltung_Nutzungstage
                    Case 0
                        n_Abschaltung_tmp = Nullnummer(0)
                    Case 2
                        n_Abschaltung_tmp = Nullnummer(1)
                    Case 1
                        ' Same structure as in Berechnung_Monatliche_Betriebstage, but with a 10
                        ' °C limit. For example, T_ref −5 and T_month 0 give 1 − 10/15 ≈ 0.33, and
                        ' the January reference again applies to all months.
                        n_Abschaltung_tmp.Januar = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Januar) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.Februar = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Februar) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.Maerz = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Maerz) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.April = 1 - (10 - Konstante.Klimazone.Aussentemperatur.April) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.Mai = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Mai) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.Juni = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Juni) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.Juli = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Juli) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.August = 1 - (10 - Konstante.Klimazone.Aussentemperatur.August) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.September = 1 - (10 - Konstante.Klimazone.Aussentemperatur.September) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.Oktober = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Oktober) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar) '10 °C
                        n_Abschaltung_tmp.November = 1 - (10 - Konstante.Klimazone.Aussentemperatur.November) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.Dezember = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Dezember) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar) '10 °C
                        ' Capped at 1 only. A negative factor makes the run time exceed 24 h,
                        ' because 24 − n·(24 − d) grows as n drops below 0.
                        If n_Abschaltung_tmp.Januar > 1 Then n_Abschaltung_tmp.Januar = 1
                        If n_Abschaltung_tmp.Februar > 1 Then n_Abschaltung_tmp.Februar = 1
                        If n_Abschaltung_tmp.Maerz > 1 Then n_Abschaltung_tmp.Maerz = 1
                        If n_Abschaltung_tmp.April > 1 Then n_Abschaltung_tmp.April = 1
                        If n_Abschaltung_tmp.Mai > 1 Then n_Abschaltung_tmp.Mai = 1
                        If n_Abschaltung_tmp.Juni > 1 Then n_Abschaltung_tmp.Juni = 1
                        If n_Abschaltung_tmp.Juli > 1 Then n_Abschaltung_tmp.Juli = 1
                        If n_Abschaltung_tmp.August > 1 Then n_Abschaltung_tmp.August = 1
                        If n_Abschaltung_tmp.September > 1 Then n_Abschaltung_tmp.September = 1
                        If n_Abschaltung_tmp.Oktober > 1 Then n_Abschaltung_tmp.Oktober = 1
                        If n_Abschaltung_tmp.November > 1 Then n_Abschaltung_tmp.November = 1
                        If n_Abschaltung_tmp.Dezember > 1 Then n_Abschaltung_tmp.Dezember = 1
                End Select
            Case VarNutzung.WE
                ' The WE profile reads the separate non-usage-day setback setting, with the same
                ' meaning for 0, 1 and 2.
                Select Case DLL_Zone.Nachtabschaltung_Nicht_Nutzungstage
                    Case 0
                        n_Abschaltung_tmp = Nullnummer(0)
                    Case 2
                        n_Abschaltung_tmp = Nullnummer(1)
                    Case 1
                        ' Identical 10 °C formula to the usage-day branch; only the setting that
                        ' selects it differs.
                        n_Abschaltung_tmp.Januar = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Januar) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.Februar = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Februar) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.Maerz = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Maerz) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.April = 1 - (10 - Konstante.Klimazone.Aussentemperatur.April) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.Mai = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Mai) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.Juni = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Juni) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.Juli = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Juli) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.August = 1 - (10 - Konstante.Klimazone.Aussentemperatur.August) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.September = 1 - (10 - Konstante.Klimazone.Aussentemperatur.September) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.Oktober = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Oktober) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar) '10 °C
                        n_Abschaltung_tmp.November = 1 - (10 - Konstante.Klimazone.Aussentemperatur.November) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        n_Abschaltung_tmp.Dezember = 1 - (10 - Konstante.Klimazone.Aussentemperatur.Dezember) / (10 - Konstante.Strahlungsintensitaet.Temperatur.Januar) '10 °C
                        If n_Abschaltung_tmp.Januar > 1 Then n_Abschaltung_tmp.Januar = 1
                        If n_Abschaltung_tmp.Februar > 1 Then n_Abschaltung_tmp.Februar = 1
                        If n_Abschaltung_tmp.Maerz > 1 Then n_Abschaltung_tmp.Maerz = 1
                        If n_Abschaltung_tmp.April > 1 Then n_Abschaltung_tmp.April = 1
                        If n_Abschaltung_tmp.Mai > 1 Then n_Abschaltung_tmp.Mai = 1
                        If n_Abschaltung_tmp.Juni > 1 Then n_Abschaltung_tmp.Juni = 1
                        If n_Abschaltung_tmp.Juli > 1 Then n_Abschaltung_tmp.Juli = 1
                        If n_Abschaltung_tmp.August > 1 Then n_Abschaltung_tmp.August = 1
                        If n_Abschaltung_tmp.September > 1 Then n_Abschaltung_tmp.September = 1
                        If n_Abschaltung_tmp.Oktober > 1 Then n_Abschaltung_tmp.Oktober = 1
                        If n_Abschaltung_tmp.November > 1 Then n_Abschaltung_tmp.November = 1
                        If n_Abschaltung_tmp.Dezember > 1 Then n_Abschaltung_tmp.Dezember = 1
                End Select
        End Select

        ' With a heating period of 7 to 18 (11 h): n = 1 gives 11 h, n = 0 gives 24 h, and n = 0.4
        ' gives 24 − 0.4 × 13 = 18.8 h.
        Laufzeit.Januar = 24 - n_Abschaltung_tmp.Januar * (24 - Nutzungsdauer)
        Laufzeit.Februar = 24 - n_Abschaltung_tmp.Februar * (24 - Nutzungsdauer)
        Laufzeit.Maerz = 24 - n_Abschaltung_tmp.Maerz * (24 - Nutzungsdauer)
        Laufzeit.April = 24 - n_Abschaltung_tmp.April * (24 - Nutzungsdauer)
        Laufzeit.Mai = 24 - n_Abschaltung_tmp.Mai * (24 - Nutzungsdauer)
        Laufzeit.Juni = 24 - n_Abschaltung_tmp.Juni * (24 - Nutzungsdauer)
        Laufzeit.Juli = 24 - n_Abschaltung_tmp.Juli * (24 - Nutzungsdauer)
        Laufzeit.August = 24 - n_Abschaltung_tmp.August * (24 - Nutzungsdauer)
        Laufzeit.September = 24 - n_Abschaltung_tmp.September * (24 - Nutzungsdauer)
        Laufzeit.Oktober = 24 - n_Abschaltung_tmp.Oktober * (24 - Nutzungsdauer)
        Laufzeit.November = 24 - n_Abschaltung_tmp.November * (24 - Nutzungsdauer)
        Laufzeit.Dezember = 24 - n_Abschaltung_tmp.Dezember * (24 - Nutzungsdauer)

        ' Negative run times become 0. This requires a setback factor above 24 / (24 −
        ' Nutzungsdauer).
        If Laufzeit.Januar <= 0 Then Laufzeit.Januar = 0
        If Laufzeit.Februar <= 0 Then Laufzeit.Februar = 0
        If Laufzeit.Maerz <= 0 Then Laufzeit.Maerz = 0
        If Laufzeit.April <= 0 Then Laufzeit.April = 0
        If Laufzeit.Mai <= 0 Then Laufzeit.Mai = 0
        If Laufzeit.Juni <= 0 Then Laufzeit.Juni = 0
        If Laufzeit.Juli <= 0 Then Laufzeit.Juli = 0
        If Laufzeit.August <= 0 Then Laufzeit.August = 0
        If Laufzeit.September <= 0 Then Laufzeit.September = 0
        If Laufzeit.Oktober <= 0 Then Laufzeit.Oktober = 0
        If Laufzeit.November <= 0 Then Laufzeit.November = 0
        If Laufzeit.Dezember <= 0 Then Laufzeit.Dezember = 0

        Return Laufzeit
    End Function

    ''' <summary>
    ''' Monthly operating days of the dwelling ventilation unit. The days are chosen from usage days
    ''' (Nutz) or non-usage days (WE), then filtered by the unit's operating mode.
    ''' </summary>
    Public Function Berechnung_Monatliche_Betriebstage_Wohnungslueftung(ByVal Q_h_b As DLL_Structure.Class_Structure.VarErgebnisse, Nutzung As VarNutzung) As DLL_Structure.Class_Structure.VarErgebnisse

        Dim Betriebstage_Wohnungslueftung As DLL_Structure.Class_Structure.VarErgebnisse
        Dim Nutzungstage_monatlich As DLL_Structure.Class_Structure.VarErgebnisse
        'Berechnung der Nutzungstage
        Select Case Nutzung
            Case VarNutzung.Nutz
                Nutzungstage_monatlich = Berechnung_Anzahl_Nutzungstage()
            Case VarNutzung.WE
                Nutzungstage_monatlich = Berechnung_Anzahl_Nichtnutzungstage()
        End Select

        ' A unit number of 0 takes Nullnummer(0), and a positive number applies the operating
        ' mode. A negative number matches neither case, so the result is returned as declared.
        Select Case DLL_Zone.Wohnungslueftung_Nr
            Case 0
                Betriebstage_Wohnungslueftung = Nullnummer(0)
            Case Is > 0
                ' Operating mode 1 follows the heating-period flags, 2 copies all months, and 3
                ' copies all months except June to August. Any other mode assigns nothing.
                Select Case DLL_Zone.Wohnungslueftung.WLA_1_Betriebsart
                    Case 1
                        'Lüftung_ist_nur_in_der_Heizperiode_aktiv
                        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Januar = True Then
                            Betriebstage_Wohnungslueftung.Januar = Nutzungstage_monatlich.Januar

                        Else
                            Betriebstage_Wohnungslueftung.Januar = 0
                        End If
                        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Februar = True Then
                            Betriebstage_Wohnungslueftung.Februar = Nutzungstage_monatlich.Februar
                        Else
                            Betriebstage_Wohnungslueftung.Februar = 0
                        End If
                        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Maerz = True Then
                            Betriebstage_Wohnungslueftung.Maerz = Nutzungstage_monatlich.Maerz
                        Else
                            Betriebstage_Wohnungslueftung.Maerz = 0
                        End If
                        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.April = True Then
                            Betriebstage_Wohnungslueftung.April = Nutzungstage_monatlich.April
                        Else
                            Betriebstage_Wohnungslueftung.April = 0
                        End If
                        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Mai = True Then
                            Betriebstage_Wohnungslueftung.Mai = Nutzungstage_monatlich.Mai
                        Else
                            Betriebstage_Wohnungslueftung.Mai = 0
                        End If
                        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Juni = True Then
                            Betriebstage_Wohnungslueftung.Juni = Nutzungstage_monatlich.Juni
                        Else
                            Betriebstage_Wohnungslueftung.Juni = 0
                        End If
                        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Juli = True Then
                            Betriebstage_Wohnungslueftung.Juli = Nutzungstage_monatlich.Juli
                        Else
                            Betriebstage_Wohnungslueftung.Juli = 0
                        End If
                        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.August = True Then
                            Betriebstage_Wohnungslueftung.August = Nutzungstage_monatlich.August
                        Else
                            Betriebstage_Wohnungslueftung.August = 0
                        End If
                        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.September = True Then
                            Betriebstage_Wohnungslueftung.September = Nutzungstage_monatlich.September
                        Else
                            Betriebstage_Wohnungslueftung.September = 0
                        End If
                        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Oktober = True Then
                            Betriebstage_Wohnungslueftung.Oktober = Nutzungstage_monatlich.Oktober
                        Else
                            Betriebstage_Wohnungslueftung.Oktober = 0
                        End If
                        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.November = True Then
                            Betriebstage_Wohnungslueftung.November = Nutzungstage_monatlich.November
                        Else
                            Betriebstage_Wohnungslueftung.November = 0
                        End If
                        If DLL_Zone.Vorbemessung_Heizperiode_fuer_Lueftung.Dezember = True Then
                            Betriebstage_Wohnungslueftung.Dezember = Nutzungstage_monatlich.Dezember
                        Else
                            Betriebstage_Wohnungslueftung.Dezember = 0
                        End If

                    Case 2
                        'Lüftung_ist_nur_in_der_Nutzungszeit_des_Gebäudes_aktiv
                        Betriebstage_Wohnungslueftung = Nutzungstage_monatlich
                    Case 3
                        'Lüftung_ist_das_gesamte_Jahr_aktiv
                        Betriebstage_Wohnungslueftung.Januar = Nutzungstage_monatlich.Januar
                        Betriebstage_Wohnungslueftung.Februar = Nutzungstage_monatlich.Februar
                        Betriebstage_Wohnungslueftung.Maerz = Nutzungstage_monatlich.Maerz
                        Betriebstage_Wohnungslueftung.April = Nutzungstage_monatlich.April
                        Betriebstage_Wohnungslueftung.Mai = Nutzungstage_monatlich.Mai
                        Betriebstage_Wohnungslueftung.Juni = 0
                        Betriebstage_Wohnungslueftung.Juli = 0
                        Betriebstage_Wohnungslueftung.August = 0
                        Betriebstage_Wohnungslueftung.September = Nutzungstage_monatlich.September
                        Betriebstage_Wohnungslueftung.Oktober = Nutzungstage_monatlich.Oktober
                        Betriebstage_Wohnungslueftung.November = Nutzungstage_monatlich.November
                        Betriebstage_Wohnungslueftung.Dezember = Nutzungstage_monatlich.Dezember
                End Select
        End Select

        Return Betriebstage_Wohnungslueftung
    End Function

    ''' <summary>
    ''' Daily duration in hours between a start and an end hour on a 24-hour clock, wrapping past
    ''' midnight when the end is earlier than the start.
    ''' </summary>
    Public Function Berechnung_Nutzungsdauer(ByVal Anfang As Single, ByVal Ende As Single) As Single
        Dim dauer As Single
        ' Equal hours mean no operation. Note that 24 to 0 also gives 0, since it takes the wrap
        ' branch as 24 − 24 + 0, while 0 to 24 gives 24.
        If Anfang = Ende Then dauer = 0
        ' A normal same-day span, e.g. 7 to 18 gives 11. An end above 24 matches no branch, so
        ' dauer keeps its initial 0.
        If Ende > Anfang And Ende <= 24 Then dauer = Ende - Anfang
        ' Overnight span, e.g. 22 to 6 gives 24 − 22 + 6 = 8 hours.
        If Anfang > Ende Then dauer = 24 - Anfang + Ende

        Return dauer
    End Function

    ''' <summary>
    ''' Supply air volume flow for the selected profile, either per area or per person according to
    ''' the zone's minimum outdoor air setting. For WE the flow can be forced to 0.
    ''' </summary>
    Public Function Berechnung_n_ZUL_NWB(ByVal Nutzung As VarNutzung) As Single
        'Berechnung_n_ZUL_NWB für Nutzung
        Dim n_ZUL_NWB As Single = 0 ' m³/h
        Dim Nutzungsdauer As Single
        Select Case Nutzung
            Case VarNutzung.Nutz
                'n_RLT_NWB Nutzung
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
            Case VarNutzung.WE
                'n_RLT_NWB Wohnnutzung
                Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
        End Select

        'F_SUP_DE · A_N für Nutzung
        Select Case Nutzung
            Case VarNutzung.Nutz
                ' Setting 0 scales by floor area, and setting 1 scales by the number of persons.
                Select Case DLL_Zone.Mindestaussenluftvolumenstrom
                    Case 0 'konstant
                        ' Area-based flow, e.g. 4 per m² × 250 m² = 1000.
                        n_ZUL_NWB = DLL_Zone.Nutzungsprofil_Normal.Luftvolumenstrom_flaechenbezogen * DLL_Zone.Nettoflaeche 'VZuluft,Nenn = Resf_Nutz * Af,Nenn / m³/h
                    Case 1 'personenbezogen
                        ' The net area divides out, so the flow equals the per-person value times
                        ' persons; e.g. 30 × 10 = 300. A net area of 0 yields NaN or infinity from
                        ' the Single division instead of an exception.
                        n_ZUL_NWB = (DLL_Zone.Nutzungsprofil_Normal.Luftvolumenstrom_personenbezogen * DLL_Zone.Anzahl_Personen / DLL_Zone.Nettoflaeche) * DLL_Zone.Nettoflaeche 'VZuluft,Nenn = Resf_Nutz * Af,Nenn
                End Select
            Case VarNutzung.WE
                Select Case DLL_Zone.Mindestaussenluftvolumenstrom
                    Case 0 'konstant
                        ' Same area-based rule as for usage, taken from the WE profile.
                        n_ZUL_NWB = DLL_Zone.Nutzungsprofil_WE.Luftvolumenstrom_flaechenbezogen * DLL_Zone.Nettoflaeche 'VZuluft,Nenn = Resf_Nutz * Af,Nenn / m³/h
                    Case 1 'personenbezogen
                        n_ZUL_NWB = (DLL_Zone.Nutzungsprofil_WE.Luftvolumenstrom_personenbezogen * DLL_Zone.Anzahl_Personen / DLL_Zone.Nettoflaeche) * DLL_Zone.Nettoflaeche 'VZuluft,Nenn = Resf_Nutz * Af,Nenn
                End Select

                ' When this zone flag is True, the WE flow is always 0, whatever the setting above
                ' computed.
                If DLL_Zone.Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE = True Then
                    n_ZUL_NWB = 0
                End If
        End Select
        Return n_ZUL_NWB
    End Function

End Class
