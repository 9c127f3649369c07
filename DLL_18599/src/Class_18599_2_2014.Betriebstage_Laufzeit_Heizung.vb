' Derives per-month operating figures for heating and for residential ventilation, each returned
' as a VarErgebnisse holding one Single per month from Januar to Dezember. Two of the methods
' share one scheme. A monthly factor Fx_RNA is chosen from a DLL_Zone Nachtabschaltung setting: it
' is either taken from Nullnummer, or computed from the climate zone's monthly outside temperature
' against a fixed limit and capped at 1. That factor then blends a full-time value with a
' usage-profile value. Apart from the parameters, all inputs are read from the shared DLL_Zone and
' Konstante objects, and the code here only reads them. Berechnung_Monatliche_Betriebstage needs
' monthly heating hours from its caller, the ventilation method needs a monthly figure Q_h_b, and
' negative results of the two heating methods are floored at zero.
Option Strict Off
Option Explicit On
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2014

    ''' <summary>
    ''' Turns monthly heating hours into equivalent operating days. Per month the result is days *
    ''' share * Heizzeit / (days * 24), where share blends the whole year (factor 0) with the
    ''' profile's annual usage days (factor 1). The month's day count cancels, so this reduces to
    ''' share * Heizzeit / 24. Only Nutz and WE are computed; for any other Nutzung nothing is
    ''' assigned and the function returns the result's default value.
    ''' </summary>
    Public Function Berechnung_Monatliche_Betriebstage(ByVal Heizzeit As VarErgebnisse, ByVal Nutzung As VarNutzung) As VarErgebnisse

        ' anzahltage always comes from the normal usage profile, even when Nutzung is WE; Fx_RNA
        ' is filled in by the Select below.
        Dim anzahltage As Single = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage, Fx_RNA As VarErgebnisse

        Select Case Nutzung
            Case VarNutzung.Nutz, VarNutzung.WE
                ' Both Nutz and WE read the usage-day setting here, whereas
                ' Berechnung_Laufzeit_Heizung reads Nachtabschaltung_Nicht_Nutzungstage for WE. A
                ' value other than 0, 1 or 2 leaves Fx_RNA unassigned by this Select.
                Select Case DLL_Zone.Nachtabschaltung_Nutzungstage
                    Case 0
                        Fx_RNA = Nullnummer(0)
                    Case 2
                        Fx_RNA = Nullnummer(1)
                    Case 1
                        ' The factor per month is 1 - (15 - outside temperature) / (15 -
                        ' Konstante.Strahlungsintensitaet.Temperatur.Januar). The divisor is the
                        ' same for all twelve months and must not equal 0. Example with a divisor
                        ' term of -12: a month at 0 gives 1 - 15/27 = 0.444, and a month at 18
                        ' gives 1 - (-3)/27 = 1.111.
                        Fx_RNA.Januar = 1.0F - (15.0F - Konstante.Klimazone.Aussentemperatur.Januar) / (15.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.Februar = 1.0F - (15.0F - Konstante.Klimazone.Aussentemperatur.Februar) / (15.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.Maerz = 1.0F - (15.0F - Konstante.Klimazone.Aussentemperatur.Maerz) / (15.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.April = 1.0F - (15.0F - Konstante.Klimazone.Aussentemperatur.April) / (15.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.Mai = 1.0F - (15.0F - Konstante.Klimazone.Aussentemperatur.Mai) / (15.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.Juni = 1.0F - (15.0F - Konstante.Klimazone.Aussentemperatur.Juni) / (15.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.Juli = 1.0F - (15.0F - Konstante.Klimazone.Aussentemperatur.Juli) / (15.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.August = 1.0F - (15.0F - Konstante.Klimazone.Aussentemperatur.August) / (15.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.September = 1.0F - (15.0F - Konstante.Klimazone.Aussentemperatur.September) / (15.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.Oktober = 1.0F - (15.0F - Konstante.Klimazone.Aussentemperatur.Oktober) / (15.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.November = 1.0F - (15.0F - Konstante.Klimazone.Aussentemperatur.November) / (15.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.Dezember = 1.0F - (15.0F - Konstante.Klimazone.Aussentemperatur.Dezember) / (15.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        ' Caps each factor at 1, so months at or above 15 (such as the 1.111
                        ' above) use exactly the profile's usage days. There is no lower bound: a
                        ' month colder than the divisor term yields a negative factor.
                        If Fx_RNA.Januar > 1.0F Then Fx_RNA.Januar = 1.0F
                        If Fx_RNA.Februar > 1.0F Then Fx_RNA.Februar = 1.0F
                        If Fx_RNA.Maerz > 1.0F Then Fx_RNA.Maerz = 1.0F
                        If Fx_RNA.April > 1.0F Then Fx_RNA.April = 1.0F
                        If Fx_RNA.Mai > 1.0F Then Fx_RNA.Mai = 1.0F
                        If Fx_RNA.Juni > 1.0F Then Fx_RNA.Juni = 1.0F
                        If Fx_RNA.Juli > 1.0F Then Fx_RNA.Juli = 1.0F
                        If Fx_RNA.August > 1.0F Then Fx_RNA.August = 1.0F
                        If Fx_RNA.September > 1.0F Then Fx_RNA.September = 1.0F
                        If Fx_RNA.Oktober > 1.0F Then Fx_RNA.Oktober = 1.0F
                        If Fx_RNA.November > 1.0F Then Fx_RNA.November = 1.0F
                        If Fx_RNA.Dezember > 1.0F Then Fx_RNA.Dezember = 1.0F
                End Select
                ' Example for Januar with anzahltage = 250 and Heizzeit = 372 h. Factor 1 gives 31
                ' * (365 - 115)/365 * 372/744 = 31 * 0.685 * 0.5 ≈ 10.6 days. Factor 0 gives 31 *
                ' 1 * 0.5 = 15.5 days, which is Heizzeit / 24. Konstante.Anzahl_Tage for the month
                ' must be non-zero, since it appears in a divisor.
                Berechnung_Monatliche_Betriebstage.Januar = Konstante.Anzahl_Tage.Januar * ((365.0F - Fx_RNA.Januar * (365.0F - anzahltage)) / 365.0F) * (Heizzeit.Januar / (Konstante.Anzahl_Tage.Januar * 24.0F))
                Berechnung_Monatliche_Betriebstage.Februar = Konstante.Anzahl_Tage.Februar * ((365.0F - Fx_RNA.Februar * (365.0F - anzahltage)) / 365.0F) * (Heizzeit.Februar / (Konstante.Anzahl_Tage.Februar * 24.0F))
                Berechnung_Monatliche_Betriebstage.Maerz = Konstante.Anzahl_Tage.Maerz * ((365.0F - Fx_RNA.Maerz * (365.0F - anzahltage)) / 365.0F) * (Heizzeit.Maerz / (Konstante.Anzahl_Tage.Maerz * 24.0F))
                Berechnung_Monatliche_Betriebstage.April = Konstante.Anzahl_Tage.April * ((365.0F - Fx_RNA.April * (365.0F - anzahltage)) / 365.0F) * (Heizzeit.April / (Konstante.Anzahl_Tage.April * 24.0F))
                Berechnung_Monatliche_Betriebstage.Mai = Konstante.Anzahl_Tage.Mai * ((365.0F - Fx_RNA.Mai * (365.0F - anzahltage)) / 365.0F) * (Heizzeit.Mai / (Konstante.Anzahl_Tage.Mai * 24.0F))
                Berechnung_Monatliche_Betriebstage.Juni = Konstante.Anzahl_Tage.Juni * ((365.0F - Fx_RNA.Juni * (365.0F - anzahltage)) / 365.0F) * (Heizzeit.Juni / (Konstante.Anzahl_Tage.Juni * 24.0F))
                Berechnung_Monatliche_Betriebstage.Juli = Konstante.Anzahl_Tage.Juli * ((365.0F - Fx_RNA.Juli * (365.0F - anzahltage)) / 365.0F) * (Heizzeit.Juli / (Konstante.Anzahl_Tage.Juli * 24.0F))
                Berechnung_Monatliche_Betriebstage.August = Konstante.Anzahl_Tage.August * ((365.0F - Fx_RNA.August * (365.0F - anzahltage)) / 365.0F) * (Heizzeit.August / (Konstante.Anzahl_Tage.August * 24.0F))
                Berechnung_Monatliche_Betriebstage.September = Konstante.Anzahl_Tage.September * ((365.0F - Fx_RNA.September * (365.0F - anzahltage)) / 365.0F) * (Heizzeit.September / (Konstante.Anzahl_Tage.September * 24.0F))
                Berechnung_Monatliche_Betriebstage.Oktober = Konstante.Anzahl_Tage.Oktober * ((365.0F - Fx_RNA.Oktober * (365.0F - anzahltage)) / 365.0F) * (Heizzeit.Oktober / (Konstante.Anzahl_Tage.Oktober * 24.0F))
                Berechnung_Monatliche_Betriebstage.November = Konstante.Anzahl_Tage.November * ((365.0F - Fx_RNA.November * (365.0F - anzahltage)) / 365.0F) * (Heizzeit.November / (Konstante.Anzahl_Tage.November * 24.0F))
                Berechnung_Monatliche_Betriebstage.Dezember = Konstante.Anzahl_Tage.Dezember * ((365.0F - Fx_RNA.Dezember * (365.0F - anzahltage)) / 365.0F) * (Heizzeit.Dezember / (Konstante.Anzahl_Tage.Dezember * 24.0F))

                ' Floors each month at zero; for example, a negative Heizzeit makes the product
                ' negative, and that month is then reported as 0 days.
                If Berechnung_Monatliche_Betriebstage.Januar <= 0.0F Then Berechnung_Monatliche_Betriebstage.Januar = 0.0F
                If Berechnung_Monatliche_Betriebstage.Februar <= 0.0F Then Berechnung_Monatliche_Betriebstage.Februar = 0.0F
                If Berechnung_Monatliche_Betriebstage.Maerz <= 0.0F Then Berechnung_Monatliche_Betriebstage.Maerz = 0.0F
                If Berechnung_Monatliche_Betriebstage.April <= 0.0F Then Berechnung_Monatliche_Betriebstage.April = 0.0F
                If Berechnung_Monatliche_Betriebstage.Mai <= 0.0F Then Berechnung_Monatliche_Betriebstage.Mai = 0.0F
                If Berechnung_Monatliche_Betriebstage.Juni <= 0.0F Then Berechnung_Monatliche_Betriebstage.Juni = 0.0F
                If Berechnung_Monatliche_Betriebstage.Juli <= 0.0F Then Berechnung_Monatliche_Betriebstage.Juli = 0.0F
                If Berechnung_Monatliche_Betriebstage.August <= 0.0F Then Berechnung_Monatliche_Betriebstage.August = 0.0F
                If Berechnung_Monatliche_Betriebstage.September <= 0.0F Then Berechnung_Monatliche_Betriebstage.September = 0.0F
                If Berechnung_Monatliche_Betriebstage.Oktober <= 0.0F Then Berechnung_Monatliche_Betriebstage.Oktober = 0.0F
                If Berechnung_Monatliche_Betriebstage.November <= 0.0F Then Berechnung_Monatliche_Betriebstage.November = 0.0F
                If Berechnung_Monatliche_Betriebstage.Dezember <= 0.0F Then Berechnung_Monatliche_Betriebstage.Dezember = 0.0F

        End Select
    End Function

    ''' <summary>
    ''' Gives the daily heating run time in hours for each month, for one usage type. The hours
    ''' between the profile's heating start and end are widened towards 24 by 24 - Fx_RNA * (24 -
    ''' hours). Factor 0 therefore means heating all day, and factor 1 means heating only during the
    ''' profile's hours. Unlike Berechnung_Monatliche_Betriebstage, the final formula runs for any
    ''' Nutzung, but Nutzungsdauer_temp and Fx_RNA are only set for Nutz and WE.
    ''' </summary>
    Public Function Berechnung_Laufzeit_Heizung(ByVal Nutzung As VarNutzung) As VarErgebnisse
        Dim Fx_RNA As VarErgebnisse, Nutzungsdauer_temp As Single
        ' Both durations are computed up front from the heating start and end of the normal and of
        ' the WE profile; only one of them is kept below.
        Dim Nutzungsdauer As Single = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_Heizung_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_Heizung_bis)
        Dim Nutzungsdauer2 As Single = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_Heizung_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_Heizung_bis)

        ' The usage type picks which profile duration enters the final formula; for any other
        ' value Nutzungsdauer_temp stays at 0.
        Select Case Nutzung
            Case VarNutzung.Nutz
                Nutzungsdauer_temp = Nutzungsdauer

            Case VarNutzung.WE
                Nutzungsdauer_temp = Nutzungsdauer2
        End Select

        Select Case Nutzung
            Case VarNutzung.Nutz
                ' On usage days the factor follows Nachtabschaltung_Nutzungstage, with the same
                ' three cases as in Berechnung_Monatliche_Betriebstage; only case 1 computes it
                ' from temperatures.
                Select Case DLL_Zone.Nachtabschaltung_Nutzungstage

                    Case 0
                        Fx_RNA = Nullnummer(0)
                    Case 2
                        Fx_RNA = Nullnummer(1)
                    Case 1

                        ' Same form as the operating-day factor, but with a limit of 10 instead of
                        ' 15. Example with a divisor term of -12: a month at 0 gives 1 - 10/22 =
                        ' 0.545, and a month at 12 gives 1 - (-2)/22 ≈ 1.09, which the cap below
                        ' turns into 1.
                        Fx_RNA.Januar = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.Januar) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.Februar = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.Februar) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.Maerz = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.Maerz) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.April = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.April) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.Mai = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.Mai) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.Juni = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.Juni) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.Juli = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.Juli) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.August = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.August) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.September = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.September) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.Oktober = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.Oktober) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.November = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.November) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.Dezember = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.Dezember) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        ' As in the operating-day method, only the upper bound of 1 is enforced.
                        If Fx_RNA.Januar > 1.0F Then Fx_RNA.Januar = 1.0F
                        If Fx_RNA.Februar > 1.0F Then Fx_RNA.Februar = 1.0F
                        If Fx_RNA.Maerz > 1.0F Then Fx_RNA.Maerz = 1.0F
                        If Fx_RNA.April > 1.0F Then Fx_RNA.April = 1.0F
                        If Fx_RNA.Mai > 1.0F Then Fx_RNA.Mai = 1.0F
                        If Fx_RNA.Juni > 1.0F Then Fx_RNA.Juni = 1.0F
                        If Fx_RNA.Juli > 1.0F Then Fx_RNA.Juli = 1.0F
                        If Fx_RNA.August > 1.0F Then Fx_RNA.August = 1.0F
                        If Fx_RNA.September > 1.0F Then Fx_RNA.September = 1.0F
                        If Fx_RNA.Oktober > 1.0F Then Fx_RNA.Oktober = 1.0F
                        If Fx_RNA.November > 1.0F Then Fx_RNA.November = 1.0F
                        If Fx_RNA.Dezember > 1.0F Then Fx_RNA.Dezember = 1.0F
                End Select

            Case VarNutzung.WE
                ' Non-usage days read their own setting, so the two kinds of day can use different
                ' cases; the formulas in each case match the Nutz branch.
                Select Case DLL_Zone.Nachtabschaltung_Nicht_Nutzungstage

                    Case 0
                        Fx_RNA = Nullnummer(0)
                    Case 2
                        Fx_RNA = Nullnummer(1)
                    Case 1
                        Fx_RNA.Januar = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.Januar) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.Februar = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.Februar) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.Maerz = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.Maerz) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.April = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.April) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.Mai = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.Mai) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.Juni = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.Juni) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.Juli = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.Juli) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.August = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.August) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.September = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.September) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.Oktober = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.Oktober) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.November = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.November) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        Fx_RNA.Dezember = 1.0F - (10.0F - Konstante.Klimazone.Aussentemperatur.Dezember) / (10.0F - Konstante.Strahlungsintensitaet.Temperatur.Januar)
                        If Fx_RNA.Januar > 1.0F Then Fx_RNA.Januar = 1.0F
                        If Fx_RNA.Februar > 1.0F Then Fx_RNA.Februar = 1.0F
                        If Fx_RNA.Maerz > 1.0F Then Fx_RNA.Maerz = 1.0F
                        If Fx_RNA.April > 1.0F Then Fx_RNA.April = 1.0F
                        If Fx_RNA.Mai > 1.0F Then Fx_RNA.Mai = 1.0F
                        If Fx_RNA.Juni > 1.0F Then Fx_RNA.Juni = 1.0F
                        If Fx_RNA.Juli > 1.0F Then Fx_RNA.Juli = 1.0F
                        If Fx_RNA.August > 1.0F Then Fx_RNA.August = 1.0F
                        If Fx_RNA.September > 1.0F Then Fx_RNA.September = 1.0F
                        If Fx_RNA.Oktober > 1.0F Then Fx_RNA.Oktober = 1.0F
                        If Fx_RNA.November > 1.0F Then Fx_RNA.November = 1.0F
                        If Fx_RNA.Dezember > 1.0F Then Fx_RNA.Dezember = 1.0F
                End Select
        End Select
        ' Example with 11 profile hours: factor 0.545 gives 24 - 0.545 * 13 ≈ 16.9 h, factor 1
        ' gives 11 h and factor 0 gives 24 h. A negative factor pushes the result above 24, since
        ' the factor has no lower cap.
        Berechnung_Laufzeit_Heizung.Januar = 24.0F - Fx_RNA.Januar * (24.0F - Nutzungsdauer_temp)
        Berechnung_Laufzeit_Heizung.Februar = 24.0F - Fx_RNA.Februar * (24.0F - Nutzungsdauer_temp)
        Berechnung_Laufzeit_Heizung.Maerz = 24.0F - Fx_RNA.Maerz * (24.0F - Nutzungsdauer_temp)
        Berechnung_Laufzeit_Heizung.April = 24.0F - Fx_RNA.April * (24.0F - Nutzungsdauer_temp)
        Berechnung_Laufzeit_Heizung.Mai = 24.0F - Fx_RNA.Mai * (24.0F - Nutzungsdauer_temp)
        Berechnung_Laufzeit_Heizung.Juni = 24.0F - Fx_RNA.Juni * (24.0F - Nutzungsdauer_temp)
        Berechnung_Laufzeit_Heizung.Juli = 24.0F - Fx_RNA.Juli * (24.0F - Nutzungsdauer_temp)
        Berechnung_Laufzeit_Heizung.August = 24.0F - Fx_RNA.August * (24.0F - Nutzungsdauer_temp)
        Berechnung_Laufzeit_Heizung.September = 24.0F - Fx_RNA.September * (24.0F - Nutzungsdauer_temp)
        Berechnung_Laufzeit_Heizung.Oktober = 24.0F - Fx_RNA.Oktober * (24.0F - Nutzungsdauer_temp)
        Berechnung_Laufzeit_Heizung.November = 24.0F - Fx_RNA.November * (24.0F - Nutzungsdauer_temp)
        Berechnung_Laufzeit_Heizung.Dezember = 24.0F - Fx_RNA.Dezember * (24.0F - Nutzungsdauer_temp)

        ' Floors each month at zero. With the factor at most 1 and a duration between 0 and 24 h,
        ' the result is never below the duration, so this only acts on durations outside that
        ' range.
        If Berechnung_Laufzeit_Heizung.Januar <= 0.0F Then Berechnung_Laufzeit_Heizung.Januar = 0.0F
        If Berechnung_Laufzeit_Heizung.Februar <= 0.0F Then Berechnung_Laufzeit_Heizung.Februar = 0.0F
        If Berechnung_Laufzeit_Heizung.Maerz <= 0.0F Then Berechnung_Laufzeit_Heizung.Maerz = 0.0F
        If Berechnung_Laufzeit_Heizung.April <= 0.0F Then Berechnung_Laufzeit_Heizung.April = 0.0F
        If Berechnung_Laufzeit_Heizung.Mai <= 0.0F Then Berechnung_Laufzeit_Heizung.Mai = 0.0F
        If Berechnung_Laufzeit_Heizung.Juni <= 0.0F Then Berechnung_Laufzeit_Heizung.Juni = 0.0F
        If Berechnung_Laufzeit_Heizung.Juli <= 0.0F Then Berechnung_Laufzeit_Heizung.Juli = 0.0F
        If Berechnung_Laufzeit_Heizung.August <= 0.0F Then Berechnung_Laufzeit_Heizung.August = 0.0F
        If Berechnung_Laufzeit_Heizung.September <= 0.0F Then Berechnung_Laufzeit_Heizung.September = 0.0F
        If Berechnung_Laufzeit_Heizung.Oktober <= 0.0F Then Berechnung_Laufzeit_Heizung.Oktober = 0.0F
        If Berechnung_Laufzeit_Heizung.November <= 0.0F Then Berechnung_Laufzeit_Heizung.November = 0.0F
        If Berechnung_Laufzeit_Heizung.Dezember <= 0.0F Then Berechnung_Laufzeit_Heizung.Dezember = 0.0F
    End Function

    ''' <summary>
    ''' Gives the monthly operating days of residential ventilation. The day counts come from
    ''' Berechnung_Anzahl_Nutzungstage or Berechnung_Anzahl_Nichtnutzungstage, depending on Nutzung.
    ''' DLL_Zone then decides whether they are passed through unchanged, filtered month by month on
    ''' Q_h_b, or not used at all.
    ''' </summary>
    Public Function Berechnung_Monatliche_Betriebstage_Wohnungslueftung(ByVal Q_h_b As VarErgebnisse, ByVal Nutzung As VarNutzung) As VarErgebnisse
        Dim Nutzungstage As VarErgebnisse
        ' For any Nutzung other than Nutz or WE, Nutzungstage stays at its default.
        Select Case Nutzung
            Case VarNutzung.Nutz
                Nutzungstage = Berechnung_Anzahl_Nutzungstage()

            Case VarNutzung.WE
                Nutzungstage = Berechnung_Anzahl_Nichtnutzungstage()

        End Select
        ' Any Wohnungslueftung_Nr above 0 leads to the mode check below, whatever its exact value.
        Select Case DLL_Zone.Wohnungslueftung_Nr
            'keine Wohnungslüftung
            Case 0
                ' Without ventilation, the whole result is replaced by Nullnummer(0) in one
                ' assignment, independent of Nutzung and Q_h_b.
                Berechnung_Monatliche_Betriebstage_Wohnungslueftung = Nullnummer(0)

                'Keine Lüftung in Betrieb

            Case Is > 0
                ' The mode is read from WLA_1_Betriebsart alone.
                Select Case DLL_Zone.Wohnungslueftung.WLA_1_Betriebsart

                    ' Heating-demand-led operation: a month counts only when Q_h_b is
                    ' strictly above 1. Other months keep the result's default value rather than a
                    ' copied day count.
                    Case 1 'Betrieb Wärmebedarfsgeführt
                        ' Months are tested one by one, so a month between two heating months can
                        ' still get no days. Example: Q_h_b of 250, 0.8 and 40 for Maerz, April
                        ' and Mai copies only the day counts of Maerz and Mai.
                        If Q_h_b.Januar > 1.0F Then Berechnung_Monatliche_Betriebstage_Wohnungslueftung.Januar = Nutzungstage.Januar
                        If Q_h_b.Februar > 1.0F Then Berechnung_Monatliche_Betriebstage_Wohnungslueftung.Februar = Nutzungstage.Februar
                        If Q_h_b.Maerz > 1.0F Then Berechnung_Monatliche_Betriebstage_Wohnungslueftung.Maerz = Nutzungstage.Maerz
                        If Q_h_b.April > 1.0F Then Berechnung_Monatliche_Betriebstage_Wohnungslueftung.April = Nutzungstage.April
                        If Q_h_b.Mai > 1.0F Then Berechnung_Monatliche_Betriebstage_Wohnungslueftung.Mai = Nutzungstage.Mai
                        If Q_h_b.Juni > 1.0F Then Berechnung_Monatliche_Betriebstage_Wohnungslueftung.Juni = Nutzungstage.Juni
                        If Q_h_b.Juli > 1.0F Then Berechnung_Monatliche_Betriebstage_Wohnungslueftung.Juli = Nutzungstage.Juli
                        If Q_h_b.August > 1.0F Then Berechnung_Monatliche_Betriebstage_Wohnungslueftung.August = Nutzungstage.August
                        If Q_h_b.September > 1.0F Then Berechnung_Monatliche_Betriebstage_Wohnungslueftung.September = Nutzungstage.September
                        If Q_h_b.Oktober > 1.0F Then Berechnung_Monatliche_Betriebstage_Wohnungslueftung.Oktober = Nutzungstage.Oktober
                        If Q_h_b.November > 1.0F Then Berechnung_Monatliche_Betriebstage_Wohnungslueftung.November = Nutzungstage.November
                        If Q_h_b.Dezember > 1.0F Then Berechnung_Monatliche_Betriebstage_Wohnungslueftung.Dezember = Nutzungstage.Dezember
                    Case 2 'Betrieb konstant
                        ' Constant operation copies all twelve day counts in one assignment,
                        ' independent of Q_h_b.
                        Berechnung_Monatliche_Betriebstage_Wohnungslueftung = Nutzungstage
                    ' Any other mode value assigns nothing, so the result keeps its default value.
                    Case Else
                        'Keine Lüftung in Betrieb
                End Select
            ' Reached when Wohnungslueftung_Nr is below 0; nothing is assigned, so the result
            ' keeps its default value.
            Case Else
                'Keine Lüftung in Betrieb
        End Select
    End Function

End Class
