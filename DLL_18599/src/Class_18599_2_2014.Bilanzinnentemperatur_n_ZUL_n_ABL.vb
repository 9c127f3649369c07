' Derives a zone's monthly balance indoor temperature for heating and cooling, and the mechanical
' air flows used with it. It reads everything from the shared DLL_Zone object, its normal
' (Nutzungsprofil_Normal) and non-usage-day (Nutzungsprofil_WE) profiles, and the monthly outdoor
' temperatures in Konstante.Klimazone. Berechnung_Bilanzinnentemperatur branches on a numeric type
' code. It either returns one constant temperature built by Nullnummer, or fills the twelve month
' fields of a new VarErgebnisse from each month's outdoor temperature. For usage-day heating it
' combines a night-setback reduction, weighted by daily off hours, time constant and f_adapt, with
' a partial-heating reduction Flank when DLL_Wohnbau is set. The two NWB functions turn profile
' air flow rates into a zone flow, and Berechnung_n_ZUL_WB picks an air change value for
' residential ventilation systems.
Imports DLL_Structure.Class_Structure
Imports System.Math
Imports DLL_18599.Class_18599_2_2014

Partial Public Class Class_18599_2_2014


    ''' <summary>
    ''' Berechnung der Temperaturgrenzen in den jeweiligen Zonen 
    ''' Quelle:18599-2:2014-10
    ''' </summary>
    ''' <param name="typ">Heizung(0),Heizung_b(1),Kühlung(2),Kühlung_b(3),Kühlung_a(4),Heizung_a(5)</param>
    ''' <returns>Temperaturgrenze berechnen</returns>
    Public Function Berechnung_Bilanzinnentemperatur(typ As Single) As VarErgebnisse

        ' All intermediates are Single, so month values carry single precision; Temp_Grenze_Aktiv
        ' is the heating setpoint that every computed heating month starts from and is lowered
        ' from.
        Dim Zeitkonstante, ZK_offen_Eingang, Flank, Temp_Grenze_Aktiv, Temp_Grenze_Kuehlung, ZK_offen, Maximaltemperatur_Auslegung_Kuehlung, Minimaltemperatur_Auslegung_Heizung, Nutzungsdauer_Kuehlung, Anteil_mitbeheizte_Flaeche, Q_h_max, f_adapt, Summand_Automationsgrad As Single
        ' The result starts as a fresh VarErgebnisse. A typ with no matching case, or a setback
        ' code other than 0, 1 or 2, leaves it as created, and it is returned that way at End
        ' Function.
        Berechnung_Bilanzinnentemperatur = New VarErgebnisse
        ' Inside this block a leading dot means DLL_Zone, except within the nested With on the
        ' result, where the zone has to be written out as DLL_Zone.Nutzungsprofil_... because the
        ' dot then refers to the result.
        With DLL_Zone
            ' typ is a Single, so each Case matches only that exact whole value. Codes 0 and 1
            ' compute heating values month by month, and codes 2 to 5 return at once with a single
            ' temperature passed to Nullnummer.
            Select Case typ
                Case 0
                    ' Code 0 is heating on usage days with the normal profile; the time constant
                    ' damps the setback effect below through Exp(-Zeitkonstante / 250).
                    Zeitkonstante = Berechnung_Zeitkonstante(VarNutzung.Nutz)
                    Temp_Grenze_Aktiv = .Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung
                    Temp_Grenze_Kuehlung = .Nutzungsprofil_Normal.Raum_Solltemperatur_Kuehlung
                    Maximaltemperatur_Auslegung_Kuehlung = .Nutzungsprofil_Normal.Maximaltemperatur_Auslegung_Kuehlung
                    Minimaltemperatur_Auslegung_Heizung = .Nutzungsprofil_Normal.Minimaltemperatur_Auslegung_Heizung
                    ' Holds 24 minus the heating hours that Berechnung_Nutzungsdauer returns for
                    ' the profile's daily heating period, i.e. the hours without heating
                    ' operation, e.g. 14 heating hours give 10. It is used below only as the day
                    ' fraction Nutzungsdauer_Kuehlung / 24.
                    Nutzungsdauer_Kuehlung = 24 - Berechnung_Nutzungsdauer(.Nutzungsprofil_Normal.Taegliche_Betriebszeit_Heizung_von, .Nutzungsprofil_Normal.Taegliche_Betriebszeit_Heizung_bis)
                    ' The co-heated area share counts only when the zone flag is set.
                    If (.Anteil_mitbenutzte_Flaeche_aktiv = True) Then
                        Anteil_mitbeheizte_Flaeche = .Nutzungsprofil_Normal.Anteil_mitbeheizte_Flaeche
                    Else
                        ' A share of 0 makes Flank 0 in the residential branch, so there the
                        ' partial-heating step leaves the month values unchanged.
                        Anteil_mitbeheizte_Flaeche = 0
                    End If

                    ' Gebaeudeautomation 0 to 3 selects the profile factors of classes D, C, B and
                    ' A. Any other value leaves f_adapt at 0, so ZK_offen_Eingang becomes 0 and
                    ' each setback month equals the setpoint whenever the setback amount is not
                    ' negative.
                    Select Case .Gebaeudeautomation
                        Case 0 : f_adapt = .Nutzungsprofil_Normal.f_adapt_D : Summand_Automationsgrad = .Nutzungsprofil_Normal.Summand_Automationsgrad_D
                        Case 1 : f_adapt = .Nutzungsprofil_Normal.f_adapt_C : Summand_Automationsgrad = .Nutzungsprofil_Normal.Summand_Automationsgrad_C
                        Case 2 : f_adapt = .Nutzungsprofil_Normal.f_adapt_B : Summand_Automationsgrad = .Nutzungsprofil_Normal.Summand_Automationsgrad_B
                        Case 3 : f_adapt = .Nutzungsprofil_Normal.f_adapt_A : Summand_Automationsgrad = .Nutzungsprofil_Normal.Summand_Automationsgrad_A
                    End Select

                    ' Q_h_max enters only Flank in the residential branch below.
                    Q_h_max = Berechnung_Q_h_max(VarNutzung.Nutz)
                    ' DLL_Wohnbau False takes the non-residential path with setback only; the
                    ' residential path applies Flank in addition.
                    If (DLL_Wohnbau = False) Then
                        Select Case .Nachtabschaltung_Nutzungstage
                            ' Without night setback on usage days the limit comes from the heating
                            ' setpoint alone, independent of outdoor temperature.
                            Case 0 : Berechnung_Bilanzinnentemperatur = Nullnummer(.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung)
                            Case 1
                                ' Reduction factor for setback code 1 is 0.13 * (off hours / 24) *
                                ' Exp(-tau / 250) * f_adapt. Example: 12 off hours, tau 50,
                                ' f_adapt 1 give 0.13 * 0.5 * 0.8187 ≈ 0.0532.
                                ZK_offen_Eingang = 0.13 * (Nutzungsdauer_Kuehlung / 24) * Exp(-(Zeitkonstante) / 250) * f_adapt
                                ' Each month is the larger of two lowered setpoints: one lowered
                                ' in proportion to the gap to that month's outdoor temperature,
                                ' one lowered by the profile setback amount scaled to the off-hour
                                ' fraction. Max keeps the month from dropping below that setback
                                ' floor. Example: setpoint 20 °C, outdoor 0 °C, factor 0.0532,
                                ' setback 4 K and 12 off hours give 20 - 1.064 = 18.94 against 20
                                ' - 4 * 0.5 = 18, so 18.94.
                                With Berechnung_Bilanzinnentemperatur
                                    .Januar = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Januar), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .Februar = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Februar), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .Maerz = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Maerz), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .April = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.April), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .Mai = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Mai), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .Juni = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Juni), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .Juli = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Juli), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .August = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.August), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .September = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.September), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .Oktober = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Oktober), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .November = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.November), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .Dezember = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Dezember), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                End With
                            Case 2
                                ' Setback code 2 doubles the coefficient to 0.26 and keeps the
                                ' month formula of code 1. With the example above the factor is ≈
                                ' 0.1064, so January gives 20 - 2.13 = 17.87, which lies below the
                                ' floor of 18, so Max now returns 18.
                                ZK_offen_Eingang = 0.26 * (Nutzungsdauer_Kuehlung / 24) * Exp(-(Zeitkonstante) / 250) * f_adapt
                                With Berechnung_Bilanzinnentemperatur
                                    .Januar = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Januar), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .Februar = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Februar), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .Maerz = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Maerz), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .April = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.April), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .Mai = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Mai), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .Juni = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Juni), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .Juli = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Juli), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .August = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.August), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .September = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.September), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .Oktober = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Oktober), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .November = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.November), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                    .Dezember = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Dezember), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                End With

                        End Select
                    Else
                        ' This branch runs only when DLL_Wohnbau is True, so the Case True block
                        ' always executes here.
                        Select Case DLL_Wohnbau
                            Case True
                                ' Flank is the partial-heating reduction 0.8 * (1 - Exp(-Q_h_max /
                                ' (Nettoflaeche * 35))) * share². Example: Q_h_max 3500 and
                                ' Nettoflaeche 100 give 1 - Exp(-1) ≈ 0.632, times 0.8 ≈ 0.506;
                                ' with a share of 0.5, squared to 0.25, Flank ≈ 0.126. For
                                ' non-negative Q_h_max it lies between 0 and 0.8 * share².
                                Flank = 0.8 * (1 - Exp(-(Q_h_max / (.Nettoflaeche * 35)))) * Anteil_mitbeheizte_Flaeche ^ 2

                                ' Same setback codes as the non-residential branch, but code 0
                                ' here still lowers the setpoint by Flank instead of returning it
                                ' unchanged.
                                Select Case .Nachtabschaltung_Nutzungstage
                                    Case 0
                                        With Berechnung_Bilanzinnentemperatur
                                            ' Without setback each month is the setpoint pulled
                                            ' toward the outdoor temperature by Flank: 20 °C, 0 °C
                                            ' outdoor and Flank 0.126 give 20 - 2.52 = 17.48.
                                            .Januar = Temp_Grenze_Aktiv - Flank * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Januar)
                                            .Februar = Temp_Grenze_Aktiv - Flank * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Februar)
                                            .Maerz = Temp_Grenze_Aktiv - Flank * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Maerz)
                                            .April = Temp_Grenze_Aktiv - Flank * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.April)
                                            .Mai = Temp_Grenze_Aktiv - Flank * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Mai)
                                            .Juni = Temp_Grenze_Aktiv - Flank * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Juni)
                                            .Juli = Temp_Grenze_Aktiv - Flank * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Juli)
                                            .August = Temp_Grenze_Aktiv - Flank * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.August)
                                            .September = Temp_Grenze_Aktiv - Flank * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.September)
                                            .Oktober = Temp_Grenze_Aktiv - Flank * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Oktober)
                                            .November = Temp_Grenze_Aktiv - Flank * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.November)
                                            .Dezember = Temp_Grenze_Aktiv - Flank * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Dezember)
                                        End With
                                    Case 1
                                        ' Step one computes the same setback value as
                                        ' non-residential code 1 for all twelve months and stores
                                        ' it in the result.
                                        ZK_offen_Eingang = 0.13 * (Nutzungsdauer_Kuehlung / 24) * Exp(-(Zeitkonstante) / 250) * f_adapt
                                        With Berechnung_Bilanzinnentemperatur
                                            .Januar = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Januar), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .Februar = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Februar), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .Maerz = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Maerz), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .April = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.April), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .Mai = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Mai), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .Juni = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Juni), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .Juli = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Juli), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .August = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.August), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .September = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.September), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .Oktober = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Oktober), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .November = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.November), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .Dezember = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Dezember), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            ' Step two applies Flank to the stored setback value,
                                            ' read back from the result fields, not to the
                                            ' setpoint, so these lines have to stay after the Max
                                            ' lines. Example: 18.94 with 0 °C outdoor and Flank
                                            ' 0.126 gives 18.94 - 2.39 ≈ 16.55.
                                            .Januar = .Januar - Flank * (.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
                                            .Februar = .Februar - Flank * (.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
                                            .Maerz = .Maerz - Flank * (.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
                                            .April = .April - Flank * (.April - Konstante.Klimazone.Aussentemperatur.April)
                                            .Mai = .Mai - Flank * (.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
                                            .Juni = .Juni - Flank * (.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
                                            .Juli = .Juli - Flank * (.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
                                            .August = .August - Flank * (.August - Konstante.Klimazone.Aussentemperatur.August)
                                            .September = .September - Flank * (.September - Konstante.Klimazone.Aussentemperatur.September)
                                            .Oktober = .Oktober - Flank * (.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
                                            .November = .November - Flank * (.November - Konstante.Klimazone.Aussentemperatur.November)
                                            .Dezember = .Dezember - Flank * (.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)
                                        End With

                                    Case 2
                                        ' Code 2 repeats the two-step calculation with coefficient
                                        ' 0.26 in the setback factor.
                                        ZK_offen_Eingang = 0.26 * (Nutzungsdauer_Kuehlung / 24) * Exp(-(Zeitkonstante) / 250) * f_adapt
                                        With Berechnung_Bilanzinnentemperatur
                                            .Januar = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Januar), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .Februar = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Februar), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .Maerz = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Maerz), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .April = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.April), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .Mai = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Mai), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .Juni = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Juni), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .Juli = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Juli), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .August = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.August), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .September = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.September), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .Oktober = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Oktober), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .November = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.November), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            .Dezember = Max(Temp_Grenze_Aktiv - ZK_offen_Eingang * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Dezember), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * Nutzungsdauer_Kuehlung / 24)
                                            ' As in code 1, Flank acts on the already reduced
                                            ' month value, so the order of the two blocks matters.
                                            .Januar = .Januar - Flank * (.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
                                            .Februar = .Februar - Flank * (.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
                                            .Maerz = .Maerz - Flank * (.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
                                            .April = .April - Flank * (.April - Konstante.Klimazone.Aussentemperatur.April)
                                            .Mai = .Mai - Flank * (.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
                                            .Juni = .Juni - Flank * (.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
                                            .Juli = .Juli - Flank * (.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
                                            .August = .August - Flank * (.August - Konstante.Klimazone.Aussentemperatur.August)
                                            .September = .September - Flank * (.September - Konstante.Klimazone.Aussentemperatur.September)
                                            .Oktober = .Oktober - Flank * (.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
                                            .November = .November - Flank * (.November - Konstante.Klimazone.Aussentemperatur.November)
                                            .Dezember = .Dezember - Flank * (.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)
                                        End With
                                End Select
                        End Select
                    End If

                ' Code 1 is heating on non-usage days with the WE profile; it has no residential
                ' branch and no Flank step.
                Case 1
                    ' The time constant is requested with VarNutzung.Nutz here as well.
                    Zeitkonstante = Berechnung_Zeitkonstante(VarNutzung.Nutz)
                    Temp_Grenze_Aktiv = .Nutzungsprofil_WE.Raum_Solltemperatur_Heizung
                    Temp_Grenze_Kuehlung = .Nutzungsprofil_WE.Raum_Solltemperatur_Kuehlung
                    Maximaltemperatur_Auslegung_Kuehlung = .Nutzungsprofil_WE.Maximaltemperatur_Auslegung_Kuehlung
                    Minimaltemperatur_Auslegung_Heizung = .Nutzungsprofil_WE.Minimaltemperatur_Auslegung_Heizung

                    ' Automation classes map as in code 0: 0 to D, 1 to C, 2 to B, 3 to A.
                    Select Case .Gebaeudeautomation
                        Case 0 : f_adapt = .Nutzungsprofil_WE.f_adapt_D : Summand_Automationsgrad = .Nutzungsprofil_WE.Summand_Automationsgrad_D
                        Case 1 : f_adapt = .Nutzungsprofil_WE.f_adapt_C : Summand_Automationsgrad = .Nutzungsprofil_WE.Summand_Automationsgrad_C
                        Case 2 : f_adapt = .Nutzungsprofil_WE.f_adapt_B : Summand_Automationsgrad = .Nutzungsprofil_Normal.Summand_Automationsgrad_B
                        Case 3 : f_adapt = .Nutzungsprofil_WE.f_adapt_A : Summand_Automationsgrad = .Nutzungsprofil_Normal.Summand_Automationsgrad_A
                    End Select
                    ' Setback on non-usage days is keyed by Nachtabschaltung_Nicht_Nutzungstage,
                    ' separate from the usage-day setting read in code 0.
                    Select Case .Nachtabschaltung_Nicht_Nutzungstage
                        ' Without setback the result is built from the WE heating setpoint alone.
                        Case 0 : Berechnung_Bilanzinnentemperatur = Nullnummer(.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung)
                        Case 1
                            ' The factor for code 1 depends only on the time constant: 0.2 * (1 -
                            ' 0.4 * tau / 250). With tau 50 it is 0.2 * 0.92 = 0.184. It falls as
                            ' tau grows and reaches 0 at tau 625, where the month value equals the
                            ' setpoint.
                            ZK_offen = 0.2 * (1 - 0.4 * Zeitkonstante / 250)

                            With Berechnung_Bilanzinnentemperatur
                                ' Unlike code 0, the floor subtracts the full WE setback amount
                                ' without scaling by off hours. Example: setpoint 20 °C, outdoor 0
                                ' °C, factor 0.184 and setback 4 K give max(16.32, 16) = 16.32.
                                .Januar = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Januar), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .Februar = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Februar), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .Maerz = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Maerz), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .April = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.April), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .Mai = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Mai), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .Juni = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Juni), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .Juli = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Juli), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .August = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.August), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .September = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.September), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .Oktober = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Oktober), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .November = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.November), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .Dezember = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Dezember), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            End With

                        Case 2
                            ' The factor for code 2 is 0.3 * (1 - 0.2 * tau / 250), so tau 50
                            ' gives 0.288. In the same example 20 - 5.76 = 14.24 lies below 20 - 4
                            ' = 16, so the month takes the floor of 16.
                            ZK_offen = 0.3 * (1 - 0.2 * Zeitkonstante / 250)

                            With Berechnung_Bilanzinnentemperatur
                                .Januar = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Januar), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .Februar = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Februar), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .Maerz = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Maerz), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .April = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.April), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .Mai = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Mai), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .Juni = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Juni), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .Juli = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Juli), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .August = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.August), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .September = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.September), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .Oktober = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Oktober), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .November = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.November), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                                .Dezember = Max(Temp_Grenze_Aktiv - ZK_offen * (Temp_Grenze_Aktiv - Konstante.Klimazone.Aussentemperatur.Dezember), Temp_Grenze_Aktiv - DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)

                            End With
                    End Select
                ' Code 2 is the cooling limit on usage days: the normal cooling setpoint minus 2 K
                ' for the whole year, e.g. 26 °C gives 24 °C. Return leaves the function at once.
                Case 2
                    Temp_Grenze_Kuehlung = .Nutzungsprofil_Normal.Raum_Solltemperatur_Kuehlung
                    Return Nullnummer(Temp_Grenze_Kuehlung - 2)
                ' Code 3 applies the same minus 2 K rule to the WE cooling setpoint.
                Case 3
                    Temp_Grenze_Kuehlung = .Nutzungsprofil_WE.Raum_Solltemperatur_Kuehlung
                    Return Nullnummer(Temp_Grenze_Kuehlung - 2)

                ' Code 4 takes the midpoint between the maximum design cooling temperature and the
                ' lowered cooling setpoint: design 28 °C and setpoint 26 °C give (28 + 24) / 2 =
                ' 26 °C.
                Case 4
                    Temp_Grenze_Kuehlung = .Nutzungsprofil_Normal.Raum_Solltemperatur_Kuehlung
                    Maximaltemperatur_Auslegung_Kuehlung = .Nutzungsprofil_Normal.Maximaltemperatur_Auslegung_Kuehlung
                    Return Nullnummer((Maximaltemperatur_Auslegung_Kuehlung + Temp_Grenze_Kuehlung - 2) / 2)

                ' Code 5 returns the minimum design heating temperature of the normal profile
                ' unchanged.
                Case 5
                    Minimaltemperatur_Auslegung_Heizung = .Nutzungsprofil_Normal.Minimaltemperatur_Auslegung_Heizung
                    Return Nullnummer(Minimaltemperatur_Auslegung_Heizung)
            End Select
        End With
    End Function


    ''' <summary>
    ''' Returns the mechanical supply air flow of the zone for usage days (Nutz) or non-usage days
    ''' (WE) as a zone total, a rate times area or times persons. Any other Nutzung, or a
    ''' Mindestaussenluftvolumenstrom other than 0 or 1, leaves the initial 0.
    ''' </summary>
    Public Function Berechnung_n_ZUL_NWB(Nutzung As VarNutzung) As Single

        Dim Nutzungsdauer As Single
        Dim Vmech_flaech As Single = 0
        Select Case Nutzung
            Case VarNutzung.Nutz : Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
            Case VarNutzung.WE : Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
        End Select

        Select Case Nutzung
            Case VarNutzung.Nutz
                Select Case DLL_Zone.Mindestaussenluftvolumenstrom
                    ' The area-related rate is multiplied by the net floor area, e.g. 4 per m² *
                    ' 100 m² = 400.
                    Case 0 : Vmech_flaech = DLL_Zone.Nutzungsprofil_Normal.Luftvolumenstrom_flaechenbezogen * DLL_Zone.Nettoflaeche
                    ' The person-related rate is multiplied by persons. The division and
                    ' multiplication by Nettoflaeche cancel for a nonzero area, e.g. 30 * 10 =
                    ' 300. With zero area the floating-point division yields infinity or NaN, and
                    ' the result is NaN.
                    Case 1 : Vmech_flaech = DLL_Zone.Nutzungsprofil_Normal.Luftvolumenstrom_personenbezogen * DLL_Zone.Anzahl_Personen / DLL_Zone.Nettoflaeche * DLL_Zone.Nettoflaeche
                End Select
            Case VarNutzung.WE
                Select Case DLL_Zone.Mindestaussenluftvolumenstrom
                    ' Same area-related rule with the WE profile rate.
                    Case 0 : Vmech_flaech = DLL_Zone.Nutzungsprofil_WE.Luftvolumenstrom_flaechenbezogen * DLL_Zone.Nettoflaeche
                    Case 1 : Vmech_flaech = DLL_Zone.Nutzungsprofil_WE.Luftvolumenstrom_personenbezogen * DLL_Zone.Anzahl_Personen / DLL_Zone.Nettoflaeche * DLL_Zone.Nettoflaeche
                End Select
                ' When this zone flag is set, the non-usage-day flow is forced to 0. The check
                ' comes after the Select so it overrides whatever was computed there.
                If (DLL_Zone.Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE = True) Then
                    Vmech_flaech = 0
                End If
        End Select


        ' The returned value is an absolute zone flow even though the variable name suggests an
        ' area-related one.
        Return Vmech_flaech

    End Function
    ''' <summary>
    ''' Exhaust counterpart whose body matches Berechnung_n_ZUL_NWB line for line, so both return
    ''' equal flows for the same zone state; keeping them equal requires changing both together.
    ''' </summary>
    Public Function Berechnung_n_ABL_NWB(Nutzung As VarNutzung) As Single

        Dim Nutzungsdauer As Single
        Dim Vmech_flaech As Single = 0
        Select Case Nutzung
            Case VarNutzung.Nutz : Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_Normal.Taegliche_Betriebszeit_RLT_bis)
            Case VarNutzung.WE : Nutzungsdauer = Berechnung_Nutzungsdauer(DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_von, DLL_Zone.Nutzungsprofil_WE.Taegliche_Betriebszeit_RLT_bis)
        End Select

        Select Case Nutzung
            Case VarNutzung.Nutz
                Select Case DLL_Zone.Mindestaussenluftvolumenstrom
                    ' Area-related rate times net floor area, as in the supply function.
                    Case 0 : Vmech_flaech = DLL_Zone.Nutzungsprofil_Normal.Luftvolumenstrom_flaechenbezogen * DLL_Zone.Nettoflaeche
                    ' Person-related rate times persons; the Nettoflaeche factors cancel for
                    ' nonzero area, and zero area gives NaN.
                    Case 1 : Vmech_flaech = DLL_Zone.Nutzungsprofil_Normal.Luftvolumenstrom_personenbezogen * DLL_Zone.Anzahl_Personen / DLL_Zone.Nettoflaeche * DLL_Zone.Nettoflaeche
                End Select
            Case VarNutzung.WE
                Select Case DLL_Zone.Mindestaussenluftvolumenstrom
                    Case 0 : Vmech_flaech = DLL_Zone.Nutzungsprofil_WE.Luftvolumenstrom_flaechenbezogen * DLL_Zone.Nettoflaeche
                    Case 1 : Vmech_flaech = DLL_Zone.Nutzungsprofil_WE.Luftvolumenstrom_personenbezogen * DLL_Zone.Anzahl_Personen / DLL_Zone.Nettoflaeche * DLL_Zone.Nettoflaeche
                End Select
                ' The same WE override sets the exhaust flow to 0 after it has been computed.
                If (DLL_Zone.Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE = True) Then
                    Vmech_flaech = 0
                End If
        End Select


        Return Vmech_flaech

    End Function

    ''' <summary>
    ''' Berechnung des Zuluftvolumenstrom[m³/h] mit techn. Anlagen WL
    ''' </summary>
    Public Function Berechnung_n_ZUL_WB() As Single
        ' Starts at 0, which is also the result for a negative Wohnungslueftung_Nr, since no Case
        ' matches one.
        Dim n_1_ZUL_WL As Single = 0

        ' A ventilation number of 0 returns 0; DLL_Zone.Wohnungslueftung is read only for positive
        ' numbers.
        Select Case DLL_Zone.Wohnungslueftung_Nr
            Case 0 : n_1_ZUL_WL = 0
            Case Is > 0
                ' System types 1 and 2 give 0; every other type takes an air change value from the
                ' normal profile.
                Select Case DLL_Zone.Wohnungslueftung.WLA_Anlagentyp
                    Case 1, 2 : n_1_ZUL_WL = 0
                    Case Else
                        ' A value of exactly 1 selects the demand-controlled air change and any
                        ' other value the non-demand one. The profile value is returned as is,
                        ' without multiplying by volume or area.
                        If (DLL_Zone.Nutzungsbedingter_Mindestaußenluftwechsel = 1) Then
                            n_1_ZUL_WL = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_Bedarfsgefuehrt
                        Else
                            n_1_ZUL_WL = DLL_Zone.Nutzungsprofil_Normal.Anlagenluftwechsel_nicht_Bedarfsgefuehrt
                        End If

                End Select
        End Select

        Return n_1_ZUL_WL
    End Function

End Class
