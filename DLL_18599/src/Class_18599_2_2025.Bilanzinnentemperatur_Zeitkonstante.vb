Imports DLL_Structure

Partial Public Class Class_18599_2_2025

    '========================================================================================================
    '---------------------------------   Variablen-Deklaration   --------------------------------------------
    '========================================================================================================


    '========================================================================================================
    '---------------------------------   Funktionen für die DIN V 18599 Teil 2 2018-09   --------------------------------
    '========================================================================================================





    '============================
    '-------  Bilanzinnentemperatur
    '============================
    Function Berechnung_Bilanzinnentemperatur(typ As Single) As Class_Structure.VarErgebnisse

        ' Balance temperature per month. typ 0 is the normal area and typ 1 the dwelling units,
        ' both for heating. typ 2 to 5 are fixed values. typ is a Single compared for exact
        ' equality, so any value other than 0 to 5 matches no branch and returns the default of
        ' VarErgebnisse. The routine reads the zone and climate data and writes back into
        ' DLL_Zone.
        With DLL_Zone

            ' The two factor variables keep apart the setback part (H) and the partial-heating
            ' part (K), because the residential branch applies both in turn to the same month. K
            ' is set only when typ is 0 and DLL_Wohnbau is true. All locals start at 0 on each
            ' call, so a branch that leaves one unassigned works with 0.
            Dim delta_theta_x_Gebaeudetyp_H As Single
            Dim delta_theta_x_Gebaeudetyp_K As Single
            ' Only the typ 0 and typ 1 branches assign this value. Typ 2 to 5 return fixed values
            ' and never call the time-constant routine, so they skip all transfer-coefficient
            ' calculations.
            Dim Zeitkonstante As Single
            Dim Solltemperatur As Single
            Dim theta_soll_Kuehlung As Single
            Dim Maximaltemperatur_Kuehlung As Single
            Dim Minimaltemperatur_Heizung As Single
            ' Only the typ 0 branch assigns it. There it is read as the share t_red / 24 in both
            ' the reduction factor and the floor term, so the two scale together with the length
            ' of the reduced period.
            Dim t_red As Single
            ' Share of floor area heated along with the rest. It enters the residential K factor
            ' squared, so halving f_v quarters that reduction. Example: f_v 0.4 weights the
            ' bracket by 0.16, while f_v 0.2 weights it by 0.04.
            Dim f_v As Single
            ' Multiplies the normal-area setback factor directly. It stays 0 when
            ' Gebaeudeautomation is outside 0 to 3, which removes the setback reduction in Case 1
            ' and Case 2 of the normal area.
            Dim f_adapt As Single
            Dim Summand_Automationsgrad As Single
            ' The ratio Q_kdm_prime / (Nettoflaeche * 35) drives the exponential in the K factor.
            ' A ratio of 2 gives 0.8 * (1 - 0.1353) = 0.692 before f_v ^ 2, against 0.506 at ratio
            ' 1.
            Dim Q_kdm_prime As Single

            '----------------------------------
            '-------- Normalbereich -----------
            '----------------------------------
            If typ = 0 Then

                'Zeitkonstante berechnen
                Zeitkonstante = Berechnung_Zeitkonstante(VarNutzung.Nutz)
                ' The heating setpoint is both the start value of each monthly formula and the top
                ' of the floor term in the setback cases. Changing its source therefore shifts
                ' every month and the floor together.
                Solltemperatur = .Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung
                theta_soll_Kuehlung = .Nutzungsprofil_Normal.Raum_Solltemperatur_Kuehlung
                Maximaltemperatur_Kuehlung = .Nutzungsprofil_Normal.Maximaltemperatur_Auslegung_Kuehlung
                Minimaltemperatur_Heizung = .Nutzungsprofil_Normal.Minimaltemperatur_Auslegung_Heizung
                ' Hours per day outside heating operation. Example: 11 operating hours give t_red
                ' = 13, a share of 13 / 24 = 0.5417. With 24 operating hours, t_red is 0. Both the
                ' setback factor and the floor then vanish and every month equals the setpoint.
                t_red = 24 - Berechnung_Nutzungsdauer(.Nutzungsprofil_Normal.Taegliche_Betriebszeit_Heizung_von, .Nutzungsprofil_Normal.Taegliche_Betriebszeit_Heizung_bis)

                ' When inactive, f_v is 0 and the partial-heating factor below is 0. The
                ' residential results then match a zone without partly heated area.
                If .Anteil_mitbenutzte_Flaeche_aktiv = True Then
                    ' 01-2025 Gleichung (255) aus den vereinfachten handverfahren
                    .Nutzungsprofil_Normal.Anteil_mitbeheizte_Flaeche = 0.25 + 0.2 * Math.Atan((.Nettoflaeche_je_Wohneinheit - 100) / 50)
                    ' The share is stored into the zone profile first and then copied to f_v, so
                    ' after this call the profile holds the computed value. When the flag is off,
                    ' the stored share is left as it was. Example: 150 m2 per unit gives 0.25 +
                    ' 0.2 * Atan(1) = 0.407, and 100 m2 gives exactly 0.25. Atan keeps the share
                    ' below 0.25 + 0.2 * pi / 2 = 0.564 however large the area. An area of 0 gives
                    ' 0.25 - 0.2 * Atan(2) = 0.029.
                    f_v = .Nutzungsprofil_Normal.Anteil_mitbeheizte_Flaeche
                Else
                    f_v = 0
                End If

                ' 04-2025 das Deblatt wird in allen formelzeichen mit Zedel verwechselt
                Select Case .Gebaeudeautomation
                    ' Gebaeudeautomation maps 0 to 3 onto the profile columns D, C, B and A in
                    ' that order. Any other value matches no case and leaves both f_adapt and
                    ' Summand_Automationsgrad at 0.
                    Case 0
                        f_adapt = .Nutzungsprofil_Normal.f_adapt_D
                        Summand_Automationsgrad = .Nutzungsprofil_Normal.Summand_Automationsgrad_D
                    Case 1
                        f_adapt = .Nutzungsprofil_Normal.f_adapt_C
                        Summand_Automationsgrad = .Nutzungsprofil_Normal.Summand_Automationsgrad_C
                    Case 2
                        f_adapt = .Nutzungsprofil_Normal.f_adapt_B
                        Summand_Automationsgrad = .Nutzungsprofil_Normal.Summand_Automationsgrad_B
                    Case 3
                        f_adapt = .Nutzungsprofil_Normal.f_adapt_A
                        Summand_Automationsgrad = .Nutzungsprofil_Normal.Summand_Automationsgrad_A
                End Select

                ' 1. Berechnung der Minimaltemperaturen

                If DLL_Referenzgebaeude Then
                    ' Minimaltemperatur übernehmen
                End If

                ' Only the residential branch below uses this value.
                Q_kdm_prime = Berechnung_Q_h_max(VarNutzung.Nutz)


                ' Berechnung der reduzierten Solltemperaturen:

                If DLL_Wohnbau = False Then

                    ' Values other than 0, 1 and 2 assign nothing, and the default of
                    ' VarErgebnisse is returned.
                    Select Case .Nachtabschaltung_Nutzungstage
                        Case 0
                            ' No setback: the result comes from the heating setpoint alone, with
                            ' no outdoor temperature involved.
                            Berechnung_Bilanzinnentemperatur = Nullnummer(.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung)

                        Case 1
                            ' Setback reduction factor for one reduced-operation period. Example:
                            ' t_red 13, time constant 50, f_adapt 1 gives 0.13 * 0.5417 * 0.8187 =
                            ' 0.0577. A heavier zone (larger time constant) reduces the drop
                            ' exponentially. With f_adapt 0 the factor is 0.
                            delta_theta_x_Gebaeudetyp_H = 0.13 * (t_red / 24) * Math.Exp(-Zeitkonstante / 250) * f_adapt
                            ' The Max puts a floor under each month. The drop can never exceed the
                            ' setback scaled by the reduced-operation share of the day. Example:
                            ' setpoint 21, outdoor 1, factor 0.0577 gives 19.85. Setback 4 gives a
                            ' floor of 21 - 4 * 0.5417 = 18.83, so 19.85 wins. In a month warmer
                            ' than the setpoint the bracket turns negative and the result rises
                            ' above the setpoint. There is no upper clamp.
                            Berechnung_Bilanzinnentemperatur.Januar = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Januar), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            ' Only the outdoor temperature changes from month to month.
                            ' Solltemperatur, the factor and the floor term are identical in all
                            ' twelve lines, so a change to the formula must be made in each line
                            ' alike.
                            Berechnung_Bilanzinnentemperatur.Februar = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Februar), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Maerz = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Maerz), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.April = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.April), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Mai = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Mai), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Juni = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Juni), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            ' Worked summer value: outdoor 25 with setpoint 21 and factor 0.0577
                            ' gives 21 - 0.0577 * (-4) = 21.23. The floor plays no part because
                            ' the first argument already lies above the setpoint.
                            Berechnung_Bilanzinnentemperatur.Juli = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Juli), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.August = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.August), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.September = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.September), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Oktober = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Oktober), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.November = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.November), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            ' December example: outdoor 2, setpoint 21 and factor 0.0577 give 21 -
                            ' 0.0577 * 19 = 19.90, which stays above the floor of 18.83.
                            Berechnung_Bilanzinnentemperatur.Dezember = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Dezember), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)

                        ' Same as Case 1 but with coefficient 0.26, twice the reduction of Case 1
                        ' for the same inputs.
                        Case 2
                            ' Example with the same inputs as Case 1: 0.26 * 0.5417 * 0.8187 =
                            ' 0.1153. With setpoint 21 and outdoor 1, that gives 21 - 0.1153 * 20
                            ' = 18.69. This is below the floor 21 - 4 * 13 / 24 = 18.83, so the
                            ' Max returns 18.83. With the doubled coefficient, the floor binds in
                            ' cold months where Case 1 did not reach it.
                            delta_theta_x_Gebaeudetyp_H = 0.26 * (t_red / 24) * Math.Exp(-Zeitkonstante / 250) * f_adapt
                            ' A setback of 0 makes the floor equal to the setpoint. Every month
                            ' colder than the setpoint then returns the setpoint itself, whatever
                            ' the time constant or f_adapt.
                            Berechnung_Bilanzinnentemperatur.Januar = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Januar), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Februar = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Februar), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Maerz = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Maerz), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.April = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.April), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Mai = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Mai), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Juni = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Juni), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            ' July example: outdoor 18 with factor 0.1153 gives 21 - 0.1153 * 3 =
                            ' 20.65. Warm months sit close to the setpoint because the bracket
                            ' shrinks with the gap to the outdoor temperature.
                            Berechnung_Bilanzinnentemperatur.Juli = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Juli), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.August = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.August), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.September = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.September), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Oktober = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Oktober), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.November = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.November), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Dezember = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Dezember), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)

                    End Select

                ElseIf DLL_Wohnbau Then

                    ' Reduction factor for partly heated area. It is the same for every month and
                    ' every setback case. Example: Q_kdm_prime = 35 * Nettoflaeche gives 0.8 * (1
                    ' - e^-1) = 0.506. With f_v = 0.25 that becomes 0.506 * 0.0625 = 0.0316. It
                    ' ranges from 0 up to 0.8 * f_v ^ 2 and is 0 whenever f_v is 0. A Nettoflaeche
                    ' of 0 raises no exception in Single arithmetic. It yields infinity, giving
                    ' 0.8 * f_v ^ 2, or NaN when Q_kdm_prime is also 0.
                    delta_theta_x_Gebaeudetyp_K = 0.8 * (1 - Math.Exp(-(Q_kdm_prime / (.Nettoflaeche * 35)))) * f_v ^ 2

                    ' The K factor is computed before this Select, so all three cases can read it.
                    ' Case 0 applies it against Solltemperatur, while Case 1 and Case 2 apply it
                    ' to the month values left by the setback step.
                    Select Case .Nachtabschaltung_Nutzungstage
                        ' Without setback, only the partial-heating reduction applies, and there
                        ' is no Max floor.
                        Case 0
                            '    Nachtabschaltung liegt nicht vor
                            Berechnung_Bilanzinnentemperatur.Januar = Solltemperatur - delta_theta_x_Gebaeudetyp_K * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Januar)
                            ' Example: K factor 0.0316, setpoint 21 and outdoor 1 give 21 - 0.0316
                            ' * 20 = 20.37. With f_v at 0 the K factor is 0 and every month equals
                            ' the setpoint.
                            Berechnung_Bilanzinnentemperatur.Februar = Solltemperatur - delta_theta_x_Gebaeudetyp_K * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Februar)
                            Berechnung_Bilanzinnentemperatur.Maerz = Solltemperatur - delta_theta_x_Gebaeudetyp_K * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Maerz)
                            Berechnung_Bilanzinnentemperatur.April = Solltemperatur - delta_theta_x_Gebaeudetyp_K * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.April)
                            Berechnung_Bilanzinnentemperatur.Mai = Solltemperatur - delta_theta_x_Gebaeudetyp_K * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Mai)
                            Berechnung_Bilanzinnentemperatur.Juni = Solltemperatur - delta_theta_x_Gebaeudetyp_K * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Juni)
                            ' Summer months follow the same rule. Outdoor 18 gives 21 - 0.0316 * 3
                            ' = 20.91, and an outdoor temperature above the setpoint lifts the
                            ' month above it.
                            Berechnung_Bilanzinnentemperatur.Juli = Solltemperatur - delta_theta_x_Gebaeudetyp_K * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Juli)
                            Berechnung_Bilanzinnentemperatur.August = Solltemperatur - delta_theta_x_Gebaeudetyp_K * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.August)
                            Berechnung_Bilanzinnentemperatur.September = Solltemperatur - delta_theta_x_Gebaeudetyp_K * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.September)
                            Berechnung_Bilanzinnentemperatur.Oktober = Solltemperatur - delta_theta_x_Gebaeudetyp_K * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Oktober)
                            Berechnung_Bilanzinnentemperatur.November = Solltemperatur - delta_theta_x_Gebaeudetyp_K * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.November)
                            Berechnung_Bilanzinnentemperatur.Dezember = Solltemperatur - delta_theta_x_Gebaeudetyp_K * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Dezember)

                            ' Berechnung der reduzierten Solltemperaturen:
                        Case 1
                            ' The expression matches the non-residential Case 1, so both building
                            ' types share the same setback step. They differ only in the K step
                            ' that follows.
                            delta_theta_x_Gebaeudetyp_H = 0.13 * (t_red / 24) * Math.Exp(-Zeitkonstante / 250) * f_adapt
                            Berechnung_Bilanzinnentemperatur.Januar = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Januar), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Februar = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Februar), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Maerz = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Maerz), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.April = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.April), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Mai = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Mai), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Juni = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Juni), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Juli = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Juli), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.August = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.August), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.September = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.September), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Oktober = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Oktober), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.November = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.November), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Dezember = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Dezember), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)

                            ' Order matters here. The partial-heating reduction runs after the
                            ' setback step and uses the already lowered temperature as its base,
                            ' not Solltemperatur. Example: 19.85 after setback, K factor 0.0316,
                            ' outdoor 1 gives 19.85 - 0.0316 * 18.85 = 19.25. Running the two
                            ' steps the other way round gives a different result.
                            Berechnung_Bilanzinnentemperatur.Januar = Berechnung_Bilanzinnentemperatur.Januar - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
                            Berechnung_Bilanzinnentemperatur.Februar = Berechnung_Bilanzinnentemperatur.Februar - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
                            Berechnung_Bilanzinnentemperatur.Maerz = Berechnung_Bilanzinnentemperatur.Maerz - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
                            Berechnung_Bilanzinnentemperatur.April = Berechnung_Bilanzinnentemperatur.April - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.April - Konstante.Klimazone.Aussentemperatur.April)
                            Berechnung_Bilanzinnentemperatur.Mai = Berechnung_Bilanzinnentemperatur.Mai - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
                            Berechnung_Bilanzinnentemperatur.Juni = Berechnung_Bilanzinnentemperatur.Juni - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
                            ' July example: setback step gives 21 - 0.0577 * 3 = 20.83. The K step
                            ' with outdoor 18 then gives 20.83 - 0.0316 * 2.83 = 20.74.
                            Berechnung_Bilanzinnentemperatur.Juli = Berechnung_Bilanzinnentemperatur.Juli - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
                            Berechnung_Bilanzinnentemperatur.August = Berechnung_Bilanzinnentemperatur.August - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.August - Konstante.Klimazone.Aussentemperatur.August)
                            Berechnung_Bilanzinnentemperatur.September = Berechnung_Bilanzinnentemperatur.September - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.September - Konstante.Klimazone.Aussentemperatur.September)
                            Berechnung_Bilanzinnentemperatur.Oktober = Berechnung_Bilanzinnentemperatur.Oktober - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
                            Berechnung_Bilanzinnentemperatur.November = Berechnung_Bilanzinnentemperatur.November - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.November - Konstante.Klimazone.Aussentemperatur.November)
                            ' No Max floor follows this second step in any month. A large K factor
                            ' can therefore carry the result below Solltemperatur minus the scaled
                            ' setback.
                            Berechnung_Bilanzinnentemperatur.Dezember = Berechnung_Bilanzinnentemperatur.Dezember - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)


                        Case 2
                            delta_theta_x_Gebaeudetyp_H = 0.26 * (t_red / 24) * Math.Exp(-Zeitkonstante / 250) * f_adapt
                            Berechnung_Bilanzinnentemperatur.Januar = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Januar), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Februar = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Februar), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Maerz = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Maerz), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.April = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.April), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Mai = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Mai), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Juni = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Juni), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Juli = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Juli), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.August = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.August), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.September = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.September), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Oktober = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Oktober), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.November = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.November), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)
                            Berechnung_Bilanzinnentemperatur.Dezember = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Dezember), Solltemperatur - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * t_red / 24)

                            ' Same order as in Case 1: first the setback with the doubled
                            ' coefficient, then the partial-heating reduction on the lowered
                            ' value.
                            Berechnung_Bilanzinnentemperatur.Januar = Berechnung_Bilanzinnentemperatur.Januar - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
                            ' Example where the floor bound in the first step: 18.83 after the
                            ' setback, K factor 0.0316 and outdoor 1 give 18.83 - 0.0316 * 17.83 =
                            ' 18.27, which is below the floor of 18.83.
                            Berechnung_Bilanzinnentemperatur.Februar = Berechnung_Bilanzinnentemperatur.Februar - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
                            Berechnung_Bilanzinnentemperatur.Maerz = Berechnung_Bilanzinnentemperatur.Maerz - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
                            Berechnung_Bilanzinnentemperatur.April = Berechnung_Bilanzinnentemperatur.April - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.April - Konstante.Klimazone.Aussentemperatur.April)
                            Berechnung_Bilanzinnentemperatur.Mai = Berechnung_Bilanzinnentemperatur.Mai - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
                            Berechnung_Bilanzinnentemperatur.Juni = Berechnung_Bilanzinnentemperatur.Juni - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
                            Berechnung_Bilanzinnentemperatur.Juli = Berechnung_Bilanzinnentemperatur.Juli - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
                            Berechnung_Bilanzinnentemperatur.August = Berechnung_Bilanzinnentemperatur.August - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.August - Konstante.Klimazone.Aussentemperatur.August)
                            Berechnung_Bilanzinnentemperatur.September = Berechnung_Bilanzinnentemperatur.September - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.September - Konstante.Klimazone.Aussentemperatur.September)
                            Berechnung_Bilanzinnentemperatur.Oktober = Berechnung_Bilanzinnentemperatur.Oktober - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
                            Berechnung_Bilanzinnentemperatur.November = Berechnung_Bilanzinnentemperatur.November - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.November - Konstante.Klimazone.Aussentemperatur.November)
                            Berechnung_Bilanzinnentemperatur.Dezember = Berechnung_Bilanzinnentemperatur.Dezember - delta_theta_x_Gebaeudetyp_K * (Berechnung_Bilanzinnentemperatur.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)

                    End Select
                End If

            End If

            '----------------------------------
            '-------- Wohneinheiten -----------
            '----------------------------------
            If typ = 1 Then

                ' Called with VarNutzung.Nutz, so the dwelling-unit temperature rests on the same
                ' time constant as the normal area. Inside that calculation it also uses the
                ' normal-area minimum design temperature.
                Zeitkonstante = Berechnung_Zeitkonstante(VarNutzung.Nutz)
                ' From here on, the setpoint and the setback in the floor term both come from the
                ' dwelling-unit profile, not from the normal-area profile.
                Solltemperatur = .Nutzungsprofil_WE.Raum_Solltemperatur_Heizung
                theta_soll_Kuehlung = .Nutzungsprofil_WE.Raum_Solltemperatur_Kuehlung
                Maximaltemperatur_Kuehlung = .Nutzungsprofil_WE.Maximaltemperatur_Auslegung_Kuehlung
                Minimaltemperatur_Heizung = .Nutzungsprofil_WE.Minimaltemperatur_Auslegung_Heizung

                '04-2025 das Deblatt wird in allen formelzeichen mit Zedel verwechselt
                Select Case .Gebaeudeautomation
                    ' Same D, C, B, A mapping as in the normal area. Values outside 0 to 3 leave
                    ' f_adapt and Summand_Automationsgrad at 0.
                    Case 0
                        f_adapt = .Nutzungsprofil_WE.f_adapt_D
                        Summand_Automationsgrad = .Nutzungsprofil_WE.Summand_Automationsgrad_D
                    Case 1
                        f_adapt = .Nutzungsprofil_WE.f_adapt_C
                        Summand_Automationsgrad = .Nutzungsprofil_WE.Summand_Automationsgrad_C
                    Case 2
                        f_adapt = .Nutzungsprofil_WE.f_adapt_B
                        Summand_Automationsgrad = .Nutzungsprofil_Normal.Summand_Automationsgrad_B
                    Case 3
                        f_adapt = .Nutzungsprofil_WE.f_adapt_A
                        Summand_Automationsgrad = .Nutzungsprofil_Normal.Summand_Automationsgrad_A
                End Select

                ' This branch is driven by the non-use-day setback setting, while the normal area
                ' uses the use-day setting. Values other than 0, 1 and 2 assign nothing, and the
                ' default of VarErgebnisse is returned.
                Select Case .Nachtabschaltung_Nicht_Nutzungstage
                    ' Die Temperaturabsenkung während des Tages wird in der DIN V 18599 2011-12 nur für das Heizen berücksichtigt.

                    Case 0
                        ' Nothing else in the typ 1 branch changes the result after this
                        ' assignment, so the time constant computed above does not enter it.
                        Berechnung_Bilanzinnentemperatur = Nullnummer(.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung)

                    ' Case 1 and Case 2 differ only in the formula for the factor. The floor term,
                    ' the full setback below the setpoint, is the same in both.
                    Case 1
                        ' Dwelling-unit setback factor. It is linear in the time constant and does
                        ' not use t_red or f_adapt. Example: time constant 50 gives 0.2 * (1 -
                        ' 0.08) = 0.184. With setpoint 20 and outdoor 1 that gives 20 - 0.184 * 19
                        ' = 16.5. It stays positive only while the time constant is below 625.
                        delta_theta_x_Gebaeudetyp_H = 0.2 * (1 - 0.4 * Zeitkonstante / 250)
                        ' Unlike the normal area, the floor here is the full setback, not one
                        ' scaled by t_red / 24. Example: setpoint 20, setback 4 gives a floor of
                        ' 16, so 16.5 from above is kept.
                        Berechnung_Bilanzinnentemperatur.Januar = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Januar), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        ' As in the normal area, each month differs only in its outdoor
                        ' temperature. While the factor is positive, a month at or above the
                        ' setpoint gives a bracket of 0 or less, so the result is at least the
                        ' setpoint.
                        Berechnung_Bilanzinnentemperatur.Februar = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Februar), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        Berechnung_Bilanzinnentemperatur.Maerz = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Maerz), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        Berechnung_Bilanzinnentemperatur.April = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.April), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        Berechnung_Bilanzinnentemperatur.Mai = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Mai), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        Berechnung_Bilanzinnentemperatur.Juni = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Juni), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        ' July example: setpoint 20, outdoor 18 and factor 0.184 give 20 - 0.184 *
                        ' 2 = 19.63, well above the floor of 16.
                        Berechnung_Bilanzinnentemperatur.Juli = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Juli), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        Berechnung_Bilanzinnentemperatur.August = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.August), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        Berechnung_Bilanzinnentemperatur.September = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.September), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        Berechnung_Bilanzinnentemperatur.Oktober = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Oktober), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        Berechnung_Bilanzinnentemperatur.November = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.November), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        Berechnung_Bilanzinnentemperatur.Dezember = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Dezember), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)

                    ' The start value 0.3 is larger and the slope 0.2 smaller than in Case 1, so
                    ' Case 2 gives the bigger reduction for any time constant from 0 upward. At a
                    ' time constant of 250, Case 1 gives 0.12 and Case 2 gives 0.24.
                    Case 2
                        ' Example: time constant 50 gives 0.3 * (1 - 0.04) = 0.288. The factor
                        ' stays positive only while the time constant is below 1250.
                        delta_theta_x_Gebaeudetyp_H = 0.3 * (1 - 0.2 * Zeitkonstante / 250)
                        ' Example: setpoint 20, outdoor 1 and factor 0.288 give 20 - 0.288 * 19 =
                        ' 14.53. That is below the floor of 16 for a setback of 4, so January
                        ' returns 16.
                        Berechnung_Bilanzinnentemperatur.Januar = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Januar), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        Berechnung_Bilanzinnentemperatur.Februar = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Februar), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        Berechnung_Bilanzinnentemperatur.Maerz = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Maerz), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        Berechnung_Bilanzinnentemperatur.April = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.April), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        Berechnung_Bilanzinnentemperatur.Mai = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Mai), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        Berechnung_Bilanzinnentemperatur.Juni = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Juni), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        ' July example: outdoor 18 gives 20 - 0.288 * 2 = 19.42. Only cold months
                        ' reach the floor at this factor.
                        Berechnung_Bilanzinnentemperatur.Juli = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Juli), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        Berechnung_Bilanzinnentemperatur.August = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.August), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        Berechnung_Bilanzinnentemperatur.September = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.September), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        Berechnung_Bilanzinnentemperatur.Oktober = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Oktober), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        Berechnung_Bilanzinnentemperatur.November = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.November), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                        Berechnung_Bilanzinnentemperatur.Dezember = Math.Max(Solltemperatur - delta_theta_x_Gebaeudetyp_H * (Solltemperatur - Konstante.Klimazone.Aussentemperatur.Dezember), Solltemperatur - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)

                End Select
            End If

            ' Normal area: constant value of the cooling setpoint minus 2, for example 24 gives
            ' 22. DLL_Wohnbau plays no part here.
            If typ = 2 Then
                ' Each typ value is tested by its own If rather than ElseIf. Since typ holds one
                ' value, at most one branch assigns the result, and no later branch overwrites an
                ' earlier one.
                theta_soll_Kuehlung = .Nutzungsprofil_Normal.Raum_Solltemperatur_Kuehlung
                ' The whole result structure is replaced by Nullnummer's return for this one
                ' number. No climate data is passed to that call.
                Berechnung_Bilanzinnentemperatur = Nullnummer(theta_soll_Kuehlung - 2)
            End If

            ' Same as typ 2 but taken from the dwelling-unit profile.
            If typ = 3 Then
                ' The only fixed-value case that reads the dwelling-unit profile. Typ 2, 4 and 5
                ' all read the normal-area profile.
                theta_soll_Kuehlung = .Nutzungsprofil_WE.Raum_Solltemperatur_Kuehlung
                Berechnung_Bilanzinnentemperatur = Nullnummer(theta_soll_Kuehlung - 2)
            End If

            ' Mean of the maximum cooling design temperature and the cooling setpoint minus 2.
            ' Example: 26 and 24 give (26 + 22) / 2 = 24.
            If typ = 4 Then
                ' Both inputs come from the normal-area profile. The result equals the cooling
                ' setpoint minus 2 only when the maximum design temperature has that same value,
                ' for example 22 and 24 give 22.
                theta_soll_Kuehlung = .Nutzungsprofil_Normal.Raum_Solltemperatur_Kuehlung
                Maximaltemperatur_Kuehlung = .Nutzungsprofil_Normal.Maximaltemperatur_Auslegung_Kuehlung
                ' The division is done in Single arithmetic, so odd sums keep their fraction.
                ' Example: 25 and 24 give (25 + 22) / 2 = 23.5.
                Berechnung_Bilanzinnentemperatur = Nullnummer(((Maximaltemperatur_Kuehlung + theta_soll_Kuehlung - 2) / 2))
            End If

            ' Constant minimum design temperature for heating from the normal-area profile.
            If typ = 5 Then
                ' This is the same profile value that Berechnung_Zeitkonstante uses as
                ' theta_min_c90 for the normal usage. Here it is returned directly.
                Minimaltemperatur_Heizung = .Nutzungsprofil_Normal.Minimaltemperatur_Auslegung_Heizung
                Berechnung_Bilanzinnentemperatur = Nullnummer(Minimaltemperatur_Heizung)
            End If

        End With

    End Function

    '============================
    '-------  Zeitkonstante
    '============================
    Function Berechnung_Zeitkonstante(Nutzung As VarNutzung) As Single

        ' Thermal time constant of the zone: storage capacity (Bauart_Wert * Nettoflaeche) divided
        ' by the sum of transmission and ventilation heat transfer. Example: 50 * 200 / 200 = 50.
        ' It feeds the setback factors as Zeitkonstante / 250. Computing it can write a new
        ' Anlagennummer into the zone.
        Dim H_T_D_Fx As Single
        ' Transmission terms (H_T_...) and ventilation terms (H_V_...) are held separately so that
        ' the same eight-term sum can be formed in the zero check and in the division.
        Dim H_T_UWB As Single
        Dim H_T_iu_Fx As Single
        Dim H_T_z_Fx As Single
        Dim H_T_s_Fx As Single
        Dim H_V_inf As Single
        Dim H_V_win As Single
        ' Its fields H_V_mech_v and v_V_mech are read only through Durchschnitt, and only in
        ' branches where a ventilation number above 0 is set.
        Dim H_V_mech As Class_Structure.VarH_V_mech
        Dim theta_min_c90 As Single     ' theta_min_c90 muss als einzelne Temperatur übergeben werden, kein Verlauf
        ' Stays 0 unless a ventilation number above 0 is set. It is the only term in the sum that
        ' Berechnung_Zeitkonstante_2 leaves out.
        Dim H_V_add As Single


        ' Five transmission coefficients for the given usage. All five enter the denominator with
        ' equal weight, so a larger value in any of them lowers the time constant.
        H_T_D_Fx = Berechnung_H_T_D_Fx(Nutzung)
        H_T_UWB = Berechnung_H_T_UWB(Nutzung)
        H_T_iu_Fx = Berechnung_H_T_iu_Fx(Nutzung)
        H_T_z_Fx = Berechnung_H_T_z_Fx(Nutzung)
        H_T_s_Fx = Berechnung_H_T_s_Fx(Nutzung)

        ' Infiltration and window ventilation always enter the denominator here, independent of
        ' any mechanical system.
        H_V_inf = Berechnung_H_V_inf(Nutzung)
        H_V_win = Berechnung_H_V_win(Nutzung)
        ' The residential and non-residential mechanical ventilation variants are chosen by the
        ' same flag that selects the residential formulas.
        If DLL_Wohnbau = False Then
            ' Computed before the ventilation number is checked, so it is evaluated even for zones
            ' whose number is 0, where the result is then not read.
            H_V_mech = Berechnung_H_V_mech_v_NWB(Nutzung)
        Else
            H_V_mech = Berechnung_H_V_mech_WB(Nutzung)
        End If

        ' Any other usage leaves theta_min_c90 at 0.
        Select Case Nutzung
            ' Berechnung_Bilanzinnentemperatur passes VarNutzung.Nutz in both its typ 0 and typ 1
            ' branches. Calls from there therefore always take the normal-area design minimum.
            Case VarNutzung.Nutz
                theta_min_c90 = DLL_Zone.Nutzungsprofil_Normal.Minimaltemperatur_Auslegung_Heizung
            Case VarNutzung.WE
                theta_min_c90 = DLL_Zone.Nutzungsprofil_WE.Minimaltemperatur_Auslegung_Heizung
        End Select

        With DLL_Zone

            ' Non-residential zones read the air-handling plant number, and residential zones read
            ' the dwelling ventilation number. Each branch ignores the other number.
            If DLL_Wohnbau = False Then

                ' Negative numbers match neither case and leave H_V_add at 0.
                Select Case .Luftaufbereitung_Nr
                    Case 0
                        H_V_add = 0.0
                    Case > 0
                        ' A new instance is built on each call only to derive the plant number
                        ' from the nine plant properties passed below.
                        Dim cvAnlage As New Class_18599_3_2018
                        ' The plant number is recomputed on every call and stored in the zone, so
                        ' any value set there before is overwritten.
                        .Luftaufbereitung.Anlagennummer = cvAnlage.Anlagennummer(DLL_Zone.Luftaufbereitung.RLT_Anlagentyp, DLL_Zone.Luftaufbereitung.Feuchteanforderung,
                            DLL_Zone.Luftaufbereitung.Befeuchter_Typ, DLL_Zone.Luftaufbereitung.WRG_Typ, DLL_Zone.Luftaufbereitung.WRG_Groesse, DLL_Zone.Luftaufbereitung.Waermerueckgewinnung_vorhanden,
                            DLL_Zone.Luftaufbereitung.Befeuchter_vorhanden, DLL_Zone.Luftaufbereitung.Heizregister_vorhanden, DLL_Zone.Luftaufbereitung.Kuehlregister_vorhanden)

                        ' Plant numbers outside 1 to 54 leave H_V_add at 0.
                        Select Case .Luftaufbereitung.Anlagennummer
                            ' Ranges are inclusive. Plants 1 to 46 are where a cooling coil scales
                            ' the term, while plants 47 to 54 add it in full.
                            Case 1 To 46
                                ' Example with a cooling coil: mean H_V_mech_v 120, theta_min_c90
                                ' 20 and mean v_V_mech 17 give 120 * (20 - 17) / 6 = 60.
                                If DLL_Zone.Luftaufbereitung.Kuehlregister_vorhanden = True Then
                                    ' The factor is 1 when the bracket equals 6 and 0 when it
                                    ' equals 0. A negative bracket makes H_V_add negative and
                                    ' lowers the total transfer, which raises the time constant.
                                    H_V_add = Durchschnitt(H_V_mech.H_V_mech_v) * ((theta_min_c90 - Durchschnitt(H_V_mech.v_V_mech)) / 6)
                                Else
                                    ' Without a cooling coil the full mean is added, the same as
                                    ' for plants 47 to 54.
                                    H_V_add = Durchschnitt(H_V_mech.H_V_mech_v)
                                End If

                            Case 47 To 54
                                H_V_add = Durchschnitt(H_V_mech.H_V_mech_v)
                        End Select
                End Select
            Else
                ' Any dwelling ventilation system adds its mean mechanical transfer in full,
                ' without the cooling-coil scaling.
                Select Case .Wohnungslueftung_Nr
                    Case 0
                        H_V_add = 0.0
                    Case > 0
                        ' Unlike the plant branch, no plant number is derived here, and the zone's
                        ' Anlagennummer is left unchanged.
                        H_V_add = Durchschnitt(H_V_mech.H_V_mech_v)
                End Select

            End If


            ' Only an exact zero total is caught. A negative total still divides and gives a
            ' negative time constant. The fallback 0 makes Exp(-Zeitkonstante / 250) equal 1 in
            ' the balance temperature, which gives the largest setback reduction there. In the
            ' dwelling-unit branch it gives the full factors 0.2 and 0.3.
            If H_T_D_Fx + H_T_UWB + H_T_iu_Fx + H_T_z_Fx + H_T_s_Fx + H_V_inf + H_V_win + H_V_add <> 0 Then
                ' Example: Bauart_Wert 90 and Nettoflaeche 150 give 13500. Transmission 250,
                ' infiltration and window 50, and H_V_add 50 sum to 350, so the time constant is
                ' 38.57. The sum is written twice, in the check and here, so any new term must be
                ' added to both.
                Berechnung_Zeitkonstante = (.Bauart_Wert * .Nettoflaeche) / (H_T_D_Fx + H_T_UWB + H_T_iu_Fx + H_T_z_Fx + H_T_s_Fx + H_V_inf + H_V_win + H_V_add)
            Else
                Berechnung_Zeitkonstante = 0.0
            End If

        End With

    End Function

    '============================
    '-------  Zeitkonstante_nach Norm
    '============================
    Function Berechnung_Zeitkonstante_2(Nutzung As VarNutzung) As Single

        ' Time constant from transmission, infiltration and window ventilation only, without
        ' mechanical ventilation. It writes nothing back into the zone.
        Dim H_T_D_Fx As Single
        Dim H_T_UWB As Single
        Dim H_T_iu_Fx As Single
        Dim H_T_z_Fx As Single
        Dim H_T_s_Fx As Single
        Dim H_V_inf As Single
        Dim H_V_win As Single

        ' These are the same transmission calls as in Berechnung_Zeitkonstante, so both routines
        ' share their inputs apart from H_V_add.
        H_T_D_Fx = Berechnung_H_T_D_Fx(Nutzung)
        H_T_UWB = Berechnung_H_T_UWB(Nutzung)
        H_T_iu_Fx = Berechnung_H_T_iu_Fx(Nutzung)
        H_T_z_Fx = Berechnung_H_T_z_Fx(Nutzung)
        H_T_s_Fx = Berechnung_H_T_s_Fx(Nutzung)

        H_V_inf = Berechnung_H_V_inf(Nutzung)
        ' Because the sum has no H_V_add, a mechanical system never enlarges the denominator. With
        ' the numbers from Berechnung_Zeitkonstante, 13500 / (250 + 50) gives 45 rather than
        ' 38.57.
        H_V_win = Berechnung_H_V_win(Nutzung)


        With DLL_Zone


            ' With a zero total nothing is assigned, so the function returns 0, the Single
            ' default.
            If H_T_D_Fx + H_T_UWB + H_T_iu_Fx + H_T_z_Fx + H_T_s_Fx + H_V_inf + H_V_win <> 0 Then
                ' The result does not depend on DLL_Wohnbau or on any ventilation number. As in
                ' the other routine, a negative total is not caught and still divides.
                Berechnung_Zeitkonstante_2 = (.Bauart_Wert * .Nettoflaeche) / (H_T_D_Fx + H_T_UWB + H_T_iu_Fx + H_T_z_Fx + H_T_s_Fx + H_V_inf + H_V_win)
            End If

        End With

    End Function

End Class
