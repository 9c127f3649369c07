Option Strict Off
Option Explicit On

Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2018


    ''' <summary>
    ''' Derives a monthly balance interior temperature for the current zone, chosen by the selector
    ''' typ, from the zone's usage profiles, building-automation class and night-setback options and
    ''' from the climate zone's monthly outdoor temperatures. The heating branches call
    ''' Berechnung_Zeitkonstante, which adds up the zone's transmission and ventilation
    ''' heat-transfer coefficients and divides Bauart_Wert times Nettoflaeche by that sum. The
    ''' resulting time constant sets how far the interior temperature falls below the heating
    ''' setpoint. Both functions read the shared DLL_Zone and DLL_Wohnbau, and
    ''' Berechnung_Zeitkonstante writes a plant number back into DLL_Zone.Luftaufbereitung.
    ''' Berechnung_Zeitkonstante_2 forms the same quotient without mechanical ventilation.
    ''' </summary>
    Function Berechnung_Bilanzinnentemperatur(ByVal typ As Single) As VarErgebnisse

        ' Filled month by month in the branches below. A typ outside 0 to 5, or a setback option
        ' that matches no Case, leaves it as declared because no branch assigns it.
        Dim Bilanz_innentemperatur As VarErgebnisse

        ' Every profile, setting and area below is read from the shared DLL_Zone at call time, so
        ' the result depends on its current state.
        With DLL_Zone

            ' VB starts these locals at 0, so a factor that no Case assigns stays 0 in the
            ' formulas below. For example, f_adapt stays 0 when Gebaeudeautomation is outside 0 to
            ' 3.
            Dim zeitkonstante As Single
            Dim theta_heiz As Single
            Dim theta_kuehl As Single
            Dim theta_min As Single
            Dim theta_max As Single
            Dim b_t_red As Single
            Dim Q_h_max As Single
            Dim Delta_theta_0 As Single
            Dim f_mit As Single
            Dim Delta_theta_I As Single
            Dim f_adapt As Single
            Dim DeltaTheta_I_Sum As Single

            ' typ 0 and 1 compute heating balance temperatures from the normal and the WE profile.
            ' typ 2 to 5 pass a single temperature taken from cooling or design values to
            ' Nullnummer.
            Select Case typ


                ' Normal-profile path: the time constant, setpoint, off-hours, shared-area share
                ' and automation factor gathered here feed the formulas chosen by DLL_Wohnbau and
                ' the usage-day setback option.
                Case 0 'Nutzungsprofil Normal berechnen
                    '/////////////////////////////////////

                    zeitkonstante = Berechnung_Zeitkonstante(VarNutzung.Nutz)

                    theta_heiz = .Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung
                    theta_kuehl = .Nutzungsprofil_Normal.Raum_Solltemperatur_Kuehlung
                    theta_max = .Nutzungsprofil_Normal.Maximaltemperatur_Auslegung_Kuehlung
                    theta_min = .Nutzungsprofil_Normal.Minimaltemperatur_Auslegung_Heizung
                    ' b_t_red is the number of hours per day outside the heating operating time.
                    ' If Berechnung_Nutzungsdauer returns 11 h it is 13, and b_t_red / 24 = 0.5417
                    ' later weights both the temperature drop and the setback bound.
                    b_t_red = 24 - Berechnung_Nutzungsdauer(.Nutzungsprofil_Normal.Taegliche_Betriebszeit_Heizung_von, .Nutzungsprofil_Normal.Taegliche_Betriebszeit_Heizung_bis)

                    ' The profile's share enters f_mit only when the zone enables the option.
                    ' Otherwise f_mit = 0, and because the residential Delta_theta_0 is multiplied
                    ' by f_mit squared, that reduction is then 0 as well.
                    If .Anteil_mitbenutzte_Flaeche_aktiv = True Then
                        f_mit = .Nutzungsprofil_Normal.Anteil_mitbeheizte_Flaeche
                    Else
                        f_mit = 0
                    End If

                    ' Automation classes 0 to 3 select the profile's D, C, B and A values in that
                    ' order. Any other value leaves f_adapt at 0, which makes Delta_theta_I 0 in
                    ' the setback formulas.
                    Select Case .Gebaeudeautomation
                        Case 0
                            f_adapt = .Nutzungsprofil_Normal.f_adapt_D
                            DeltaTheta_I_Sum = .Nutzungsprofil_Normal.Summand_Automationsgrad_D
                            'Korrektur DIN V 18599-2:2015-12
                        Case 1
                            f_adapt = .Nutzungsprofil_Normal.f_adapt_C
                            DeltaTheta_I_Sum = .Nutzungsprofil_Normal.Summand_Automationsgrad_C
                        Case 2
                            f_adapt = .Nutzungsprofil_Normal.f_adapt_B
                            DeltaTheta_I_Sum = .Nutzungsprofil_Normal.Summand_Automationsgrad_B
                        Case 3
                            f_adapt = .Nutzungsprofil_Normal.f_adapt_A
                            DeltaTheta_I_Sum = .Nutzungsprofil_Normal.Summand_Automationsgrad_A
                    End Select

                    ' Q_h_max is only used in the residential branch, where it is set against 35
                    ' times the net floor area.
                    Q_h_max = Berechnung_Q_h_max(VarNutzung.Nutz)

                    ' Non-residential zones apply only the night-setback reduction. Residential
                    ' zones first compute Delta_theta_0 and then apply it alone or after the
                    ' setback reduction.
                    Select Case DLL_Wohnbau

                        Case False

                            ' Usage-day setback option: 0 means none, while 1 and 2 apply the same
                            ' formula with the coefficients 0.13 and 0.26.
                            Select Case .Nachtabschaltung_Nutzungstage

                                ' Without setback the heating setpoint is passed to Nullnummer and
                                ' its result becomes the whole return value, so no outdoor
                                ' temperature is involved.
                                Case 0
                                    'Keine Nachtabschaltung

                                    Bilanz_innentemperatur = Nullnummer(.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung)

                                ' The drop fraction grows with off-hours and f_adapt and shrinks
                                ' as the time constant grows. With tau = 50 h, Exp(-0.2) = 0.8187;
                                ' with b_t_red = 13 and f_adapt = 1 this gives Delta_theta_I =
                                ' 0.13 * 0.5417 * 0.8187 = 0.0577.
                                Case 1
                                    'Nachtabschaltung an Nutzungstagen mit reduziertem Betrieb (rü nach RGV) 7 Stunden

                                    Delta_theta_I = 0.13 * (b_t_red / 24) * Math.Exp(-zeitkonstante / 250) * f_adapt

                                    ' Each month takes the larger of two candidates: the setpoint
                                    ' lowered by Delta_theta_I times the indoor-outdoor
                                    ' difference, and the setpoint lowered by the setback weighted
                                    ' by off-hours. With theta_heiz = 21, outdoor 0, Delta_theta_I
                                    ' = 0.0577 and a 4 K setback, 21 - 1.21 = 19.79 beats 21 -
                                    ' 2.17 = 18.83. The Max therefore caps the drop at the
                                    ' weighted setback.
                                    Bilanz_innentemperatur.Januar = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Januar), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Februar = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Februar), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Maerz = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Maerz), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.April = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.April), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Mai = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Mai), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Juni = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Juni), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Juli = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Juli), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.August = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.August), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.September = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.September), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Oktober = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Oktober), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.November = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.November), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Dezember = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Dezember), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)

                                ' Same as case 1 except for the coefficient 0.26, which doubles
                                ' Delta_theta_I for identical inputs. With the numbers above it
                                ' becomes 0.1153.
                                Case 2
                                    'Nachtabschaltung an Nutzungstagen mit hohem Wärmebedürfnis (ruh nach RGV) 13 Stunden

                                    Delta_theta_I = 0.26 * (b_t_red / 24) * Math.Exp(-zeitkonstante / 250) * f_adapt

                                    ' The lower bound decides more often here: January gives 21 -
                                    ' 2.42 = 18.58, which is below 18.83, so the weighted-setback
                                    ' value 18.83 is returned.
                                    Bilanz_innentemperatur.Januar = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Januar), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Februar = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Februar), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Maerz = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Maerz), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.April = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.April), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Mai = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Mai), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Juni = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Juni), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Juli = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Juli), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.August = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.August), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.September = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.September), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Oktober = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Oktober), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.November = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.November), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Dezember = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Dezember), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)

                            End Select

                        ' Residential zone: a further reduction Delta_theta_0, driven by f_mit and
                        ' Q_h_max, is computed once and used by all three setback options below.
                        Case True

                            ' Delta_theta_0 = 0.8 * (1 - Exp(-Q_h_max / (35 * Nettoflaeche))) *
                            ' f_mit^2. For Q_h_max = 3500, Nettoflaeche = 100 and f_mit = 0.25 it
                            ' is 0.8 * 0.6321 * 0.0625 = 0.0316. For positive Q_h_max the middle
                            ' factor lies between 0 and 1.
                            Delta_theta_0 = 0.8 * (1 - Math.Exp(-(Q_h_max / (.Nettoflaeche * 35)))) * f_mit ^ 2
                            ' Korrekturfaktor für die Bilanzinnentemperatur

                            ' Bei der Berechnung des Wohngebäudes kann die Nachtabschaltung berücksichtigt werden
                            Select Case .Nachtabschaltung_Nutzungstage

                                ' Without setback only Delta_theta_0 acts. theta_heiz = 21,
                                ' outdoor 0 and Delta_theta_0 = 0.0316 give 21 - 0.66 = 20.34 for
                                ' that month.
                                Case 0
                                    'Keine Nachtabschaltung

                                    Bilanz_innentemperatur.Januar = theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Januar)
                                    Bilanz_innentemperatur.Februar = theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Februar)
                                    Bilanz_innentemperatur.Maerz = theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Maerz)
                                    Bilanz_innentemperatur.April = theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.April)
                                    Bilanz_innentemperatur.Mai = theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Mai)
                                    Bilanz_innentemperatur.Juni = theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Juni)
                                    Bilanz_innentemperatur.Juli = theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Juli)
                                    Bilanz_innentemperatur.August = theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.August)
                                    Bilanz_innentemperatur.September = theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.September)
                                    Bilanz_innentemperatur.Oktober = theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Oktober)
                                    Bilanz_innentemperatur.November = theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.November)
                                    Bilanz_innentemperatur.Dezember = theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Dezember)

                                ' The non-residential setback result is computed first and then
                                ' reduced by Delta_theta_0, so the two reductions compound.
                                Case 1
                                    'Nachtabschaltung an Nutzungstagen mit reduziertem Betrieb (rü nach RGV) 7 Stunden

                                    Delta_theta_I = 0.13 * (b_t_red / 24) * Math.Exp(-zeitkonstante / 250) * f_adapt

                                    ' First pass, identical to the non-residential case 1: each
                                    ' monthly value is bounded below by the setpoint minus the
                                    ' off-hours-weighted setback.
                                    Bilanz_innentemperatur.Januar = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Januar), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Februar = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Februar), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Maerz = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Maerz), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.April = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.April), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Mai = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Mai), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Juni = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Juni), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Juli = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Juli), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.August = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.August), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.September = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.September), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Oktober = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Oktober), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.November = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.November), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Dezember = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Dezember), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)

                                    ' The second pass reads the first-pass value rather than
                                    ' theta_heiz, so it must run after the block above. From 19.79
                                    ' with outdoor 0 it gives 19.79 - 0.63 = 19.16. The Max is not
                                    ' applied again, so the result can fall below the first-pass
                                    ' bound.
                                    Bilanz_innentemperatur.Januar = Bilanz_innentemperatur.Januar - Delta_theta_0 * (Bilanz_innentemperatur.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
                                    Bilanz_innentemperatur.Februar = Bilanz_innentemperatur.Februar - Delta_theta_0 * (Bilanz_innentemperatur.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
                                    Bilanz_innentemperatur.Maerz = Bilanz_innentemperatur.Maerz - Delta_theta_0 * (Bilanz_innentemperatur.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
                                    Bilanz_innentemperatur.April = Bilanz_innentemperatur.April - Delta_theta_0 * (Bilanz_innentemperatur.April - Konstante.Klimazone.Aussentemperatur.April)
                                    Bilanz_innentemperatur.Mai = Bilanz_innentemperatur.Mai - Delta_theta_0 * (Bilanz_innentemperatur.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
                                    Bilanz_innentemperatur.Juni = Bilanz_innentemperatur.Juni - Delta_theta_0 * (Bilanz_innentemperatur.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
                                    Bilanz_innentemperatur.Juli = Bilanz_innentemperatur.Juli - Delta_theta_0 * (Bilanz_innentemperatur.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
                                    Bilanz_innentemperatur.August = Bilanz_innentemperatur.August - Delta_theta_0 * (Bilanz_innentemperatur.August - Konstante.Klimazone.Aussentemperatur.August)
                                    Bilanz_innentemperatur.September = Bilanz_innentemperatur.September - Delta_theta_0 * (Bilanz_innentemperatur.September - Konstante.Klimazone.Aussentemperatur.September)
                                    Bilanz_innentemperatur.Oktober = Bilanz_innentemperatur.Oktober - Delta_theta_0 * (Bilanz_innentemperatur.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
                                    Bilanz_innentemperatur.November = Bilanz_innentemperatur.November - Delta_theta_0 * (Bilanz_innentemperatur.November - Konstante.Klimazone.Aussentemperatur.November)
                                    Bilanz_innentemperatur.Dezember = Bilanz_innentemperatur.Dezember - Delta_theta_0 * (Bilanz_innentemperatur.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)

                                ' Coefficient 0.26 variant of the two-pass calculation in case 1.
                                Case 2
                                    'Nachtabschaltung an Nutzungstagen mit hohem Wärmebedürfnis (ruh nach RGV) 13 Stunden

                                    Delta_theta_I = 0.26 * (b_t_red / 24) * Math.Exp(-zeitkonstante / 250) * f_adapt

                                    ' First pass: with the example numbers the bound 18.83 wins
                                    ' over 18.58.
                                    Bilanz_innentemperatur.Januar = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Januar), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Februar = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Februar), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Maerz = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Maerz), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.April = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.April), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Mai = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Mai), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Juni = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Juni), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Juli = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Juli), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.August = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.August), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.September = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.September), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Oktober = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Oktober), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.November = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.November), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)
                                    Bilanz_innentemperatur.Dezember = Math.Max(theta_heiz - Delta_theta_I * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Dezember), theta_heiz - .Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb * b_t_red / 24)

                                    ' Second pass on the bounded value, in the same order as case
                                    ' 1. 18.83 - 0.0316 * 18.83 = 18.23 for outdoor 0.
                                    Bilanz_innentemperatur.Januar = Bilanz_innentemperatur.Januar - Delta_theta_0 * (Bilanz_innentemperatur.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
                                    Bilanz_innentemperatur.Februar = Bilanz_innentemperatur.Februar - Delta_theta_0 * (Bilanz_innentemperatur.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
                                    Bilanz_innentemperatur.Maerz = Bilanz_innentemperatur.Maerz - Delta_theta_0 * (Bilanz_innentemperatur.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
                                    Bilanz_innentemperatur.April = Bilanz_innentemperatur.April - Delta_theta_0 * (Bilanz_innentemperatur.April - Konstante.Klimazone.Aussentemperatur.April)
                                    Bilanz_innentemperatur.Mai = Bilanz_innentemperatur.Mai - Delta_theta_0 * (Bilanz_innentemperatur.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
                                    Bilanz_innentemperatur.Juni = Bilanz_innentemperatur.Juni - Delta_theta_0 * (Bilanz_innentemperatur.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
                                    Bilanz_innentemperatur.Juli = Bilanz_innentemperatur.Juli - Delta_theta_0 * (Bilanz_innentemperatur.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
                                    Bilanz_innentemperatur.August = Bilanz_innentemperatur.August - Delta_theta_0 * (Bilanz_innentemperatur.August - Konstante.Klimazone.Aussentemperatur.August)
                                    Bilanz_innentemperatur.September = Bilanz_innentemperatur.September - Delta_theta_0 * (Bilanz_innentemperatur.September - Konstante.Klimazone.Aussentemperatur.September)
                                    Bilanz_innentemperatur.Oktober = Bilanz_innentemperatur.Oktober - Delta_theta_0 * (Bilanz_innentemperatur.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
                                    Bilanz_innentemperatur.November = Bilanz_innentemperatur.November - Delta_theta_0 * (Bilanz_innentemperatur.November - Konstante.Klimazone.Aussentemperatur.November)
                                    Bilanz_innentemperatur.Dezember = Bilanz_innentemperatur.Dezember - Delta_theta_0 * (Bilanz_innentemperatur.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)

                            End Select
                    End Select

                ' WE-profile path: the setpoint, automation values and setback come from
                ' Nutzungsprofil_WE. The time constant is still taken from
                ' Berechnung_Zeitkonstante with VarNutzung.Nutz, and the setback option is read
                ' from Nachtabschaltung_Nicht_Nutzungstage.
                Case 1
                    ' --------------------------------------------------------------------------------
                    ' Nutzungsprofil Wohneinheit wird noch angewendet auf:
                    ' - Flure
                    ' - Lager
                    ' - usw.

                    zeitkonstante = Berechnung_Zeitkonstante(VarNutzung.Nutz)

                    theta_heiz = .Nutzungsprofil_WE.Raum_Solltemperatur_Heizung
                    theta_kuehl = .Nutzungsprofil_WE.Raum_Solltemperatur_Kuehlung
                    theta_max = .Nutzungsprofil_WE.Maximaltemperatur_Auslegung_Kuehlung
                    theta_min = .Nutzungsprofil_WE.Minimaltemperatur_Auslegung_Heizung

                    ' Classes 0 to 3 map to D, C, B and A as in the normal path. Any other value
                    ' leaves f_adapt and DeltaTheta_I_Sum at 0.
                    Select Case .Gebaeudeautomation
                        Case 0
                            f_adapt = .Nutzungsprofil_WE.f_adapt_D
                            DeltaTheta_I_Sum = .Nutzungsprofil_WE.Summand_Automationsgrad_D
                            'Korrektur DIN V 18599-2:2015-12
                        Case 1
                            f_adapt = .Nutzungsprofil_WE.f_adapt_C
                            DeltaTheta_I_Sum = .Nutzungsprofil_WE.Summand_Automationsgrad_C
                        Case 2
                            f_adapt = .Nutzungsprofil_WE.f_adapt_B
                            DeltaTheta_I_Sum = .Nutzungsprofil_Normal.Summand_Automationsgrad_B
                            'Korrektur DIN V 18599-2:2015-12
                        Case 3
                            f_adapt = .Nutzungsprofil_WE.f_adapt_A
                            DeltaTheta_I_Sum = .Nutzungsprofil_Normal.Summand_Automationsgrad_A
                            'Korrektur DIN V 18599-2:2015-12
                    End Select

                    ' Each setback option here selects a fixed-coefficient formula in the time
                    ' constant. The lower bound is the setpoint minus the full setback, not
                    ' weighted by off-hours.
                    Select Case .Nachtabschaltung_Nicht_Nutzungstage
                        Case 0
                            ' Without setback the WE heating setpoint is passed to Nullnummer
                            ' unchanged.
                            Bilanz_innentemperatur = Nullnummer(.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung)
                        Case 1
                            ' Delta_theta_0 = 0.2 * (1 - 0.4 * tau / 250), so tau = 125 h gives
                            ' 0.2 * 0.8 = 0.16. It reaches 0 at tau = 625 h and is negative beyond
                            ' that, which puts the monthly value above theta_heiz because the Max
                            ' only bounds from below.
                            Delta_theta_0 = 0.2 * (1 - 0.4 * zeitkonstante / 250)

                            ' With theta_heiz = 20, outdoor 0, Delta_theta_0 = 0.16 and a 4 K
                            ' setback, 20 - 3.2 = 16.8 beats 16, so 16.8 is kept.
                            Bilanz_innentemperatur.Januar = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Januar), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.Februar = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Februar), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.Maerz = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Maerz), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.April = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.April), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.Mai = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Mai), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.Juni = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Juni), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.Juli = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Juli), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.August = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.August), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.September = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.September), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.Oktober = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Oktober), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.November = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.November), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.Dezember = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Dezember), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)

                        Case 2
                            ' Stronger variant: 0.3 * (1 - 0.2 * tau / 250). tau = 125 h gives
                            ' 0.27, so the same inputs give 20 - 5.4 = 14.6 and the bound 16 is
                            ' returned.
                            Delta_theta_0 = 0.3 * (1 - 0.2 * zeitkonstante / 250)

                            ' Same Max as in case 1, and only Delta_theta_0 differs. The larger
                            ' coefficient means the setback bound is reached at a smaller
                            ' indoor-outdoor difference.
                            Bilanz_innentemperatur.Januar = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Januar), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.Februar = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Februar), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.Maerz = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Maerz), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.April = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.April), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.Mai = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Mai), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.Juni = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Juni), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.Juli = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Juli), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.August = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.August), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.September = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.September), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.Oktober = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Oktober), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.November = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.November), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)
                            Bilanz_innentemperatur.Dezember = Math.Max(theta_heiz - Delta_theta_0 * (theta_heiz - Konstante.Klimazone.Aussentemperatur.Dezember), theta_heiz - .Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb)

                    End Select

                ' Normal-profile cooling case: the cooling setpoint minus 2 K is passed to
                ' Nullnummer, with no dependence on outdoor temperature or time constant.
                Case 2
                    theta_kuehl = .Nutzungsprofil_Normal.Raum_Solltemperatur_Kuehlung
                    Bilanz_innentemperatur = Nullnummer(theta_kuehl - 2)

                ' Same rule with the WE profile's cooling setpoint, so 24 gives 22.
                Case 3
                    '31.10.12 neu  

                    theta_kuehl = .Nutzungsprofil_WE.Raum_Solltemperatur_Kuehlung
                    Bilanz_innentemperatur = Nullnummer(theta_kuehl - 2)

                Case 4
                    'Küche in WE
                    theta_kuehl = .Nutzungsprofil_Normal.Raum_Solltemperatur_Kuehlung
                    theta_max = .Nutzungsprofil_Normal.Maximaltemperatur_Auslegung_Kuehlung
                    ' Mean of the design maximum for cooling and the cooling setpoint minus 2. For
                    ' example, 26 and 24 give (26 + 22) / 2 = 24.
                    Bilanz_innentemperatur = Nullnummer((theta_max + theta_kuehl - 2) / 2)

                ' Passes the normal profile's minimum design heating temperature to Nullnummer
                ' without adjustment.
                Case 5
                    theta_min = .Nutzungsprofil_Normal.Minimaltemperatur_Auslegung_Heizung
                    Bilanz_innentemperatur = Nullnummer(theta_min)

            End Select


        End With

        ' For typ 0 and 1, DLL_Zone.Luftaufbereitung.Anlagennummer has been rewritten by
        ' Berechnung_Zeitkonstante by the time this returns.
        Return Bilanz_innentemperatur

    End Function
    ''' <summary>
    ''' Time constant of the zone: Bauart_Wert * Nettoflaeche divided by the sum of all transmission
    ''' and ventilation coefficients for the given usage. Bauart_Wert 50, Nettoflaeche 100 and a sum
    ''' of 100 give 50. It returns 0 when the sum is exactly 0.
    ''' </summary>
    Function Berechnung_Zeitkonstante(ByVal Nutzung As VarNutzung) As Single

        Dim Ht_D As Single
        Dim Ht_UWB As Single
        Dim Ht_iu As Single
        Dim Ht_z As Single
        Dim Ht_s As Single
        Dim HV_inf As Single
        Dim HV_win As Single
        Dim HV_mech As Single
        Dim Lueftung_mech As VarH_V_mech
        Dim theta_min As Single

        ' Each coefficient comes from its own routine for the same usage. All eight are added in
        ' the denominator at the end, so a change to any one of them shifts the time constant.
        Ht_D = Berechnung_H_T_D_Fx(Nutzung) 'Spezifische Transmissionswärmesenkung direkt nach außen
        Ht_UWB = Berechnung_H_T_UWB(Nutzung)

        Ht_iu = Berechnung_H_T_iu_Fx(Nutzung) 'Spezifische Transmissionswärmesenkung in unbeheizte Bereiche

        Ht_z = Berechnung_H_T_z_Fx(Nutzung) 'Spezifische Transmissionswärmesenkung zu benachbarten Zonen

        Ht_s = Berechnung_H_T_s_Fx(Nutzung) 'Spezifische Transmissionswärmesenkung durch Erdreich

        HV_inf = Berechnung_H_V_inf(Nutzung) 'Spezifische Lüftungswärmesenkung infolge Undichtheit

        HV_win = Berechnung_H_V_win(Nutzung) 'Spezifische Lüftungswärmesenkung Fensterlüftung

        ' The mechanical-ventilation data is fetched for both building kinds before the plant
        ' checks below. This happens even when the plant number later sets HV_mech to 0.
        If Not DLL_Wohnbau Then
            Lueftung_mech = Berechnung_H_V_mech_v_NWB(Nutzung)
        Else
            Lueftung_mech = Berechnung_H_V_mech_WB(Nutzung)
        End If


        ' theta_min is only needed for the cooling-coil correction below. A usage other than Nutz
        ' or WE leaves it at 0.
        Select Case Nutzung
            Case VarNutzung.Nutz
                'Minimaltemperatur Auslegung Heizung
                theta_min = DLL_Zone.Nutzungsprofil_Normal.Minimaltemperatur_Auslegung_Heizung

            Case VarNutzung.WE
                'Minimaltemperatur Auslegung Heizung
                theta_min = DLL_Zone.Nutzungsprofil_WE.Minimaltemperatur_Auslegung_Heizung

        End Select

        With DLL_Zone

            If DLL_Wohnbau = False Then

                ' Non-residential: plant number 0 means no air handling, so HV_mech = 0. A
                ' negative number matches no Case and also leaves HV_mech at 0.
                Select Case DLL_Zone.Luftaufbereitung_Nr

                    Case 0
                        HV_mech = 0

                    Case Is > 0
                        ' A new Class_18599_3_2018 instance derives the plant number from the
                        ' zone's air-handling options. The number is stored in
                        ' DLL_Zone.Luftaufbereitung, so callers see it after this function
                        ' returns.
                        Dim Anlagen As New Class_18599_3_2018

                        'Berechnung der Anlagenummer aufgrund der eingegebenen Werte
                        DLL_Zone.Luftaufbereitung.Anlagennummer = Anlagen.Anlagennummer(DLL_Zone.Luftaufbereitung.RLT_Anlagentyp, DLL_Zone.Luftaufbereitung.Feuchteanforderung, DLL_Zone.Luftaufbereitung.Befeuchter_Typ, DLL_Zone.Luftaufbereitung.WRG_Typ, DLL_Zone.Luftaufbereitung.WRG_Groesse, DLL_Zone.Luftaufbereitung.Waermerueckgewinnung_vorhanden, DLL_Zone.Luftaufbereitung.Befeuchter_vorhanden, DLL_Zone.Luftaufbereitung.Heizregister_vorhanden, DLL_Zone.Luftaufbereitung.Kuehlregister_vorhanden)

                        ' Only plant numbers 1 to 46 and 47 to 54 are handled; any other number
                        ' leaves HV_mech at 0.
                        Select Case DLL_Zone.Luftaufbereitung.Anlagennummer
                            Case 1 To 46
                                If DLL_Zone.Luftaufbereitung.Kuehlregister_vorhanden = True Then
                                    ' With a cooling coil, the averaged coefficient is scaled by
                                    ' (theta_min - average of v_V_mech) / 6. theta_min 20 with an
                                    ' average of 14 gives factor 1, and with 17 gives 0.5.
                                    HV_mech = Durchschnitt(Lueftung_mech.H_V_mech_v) * ((theta_min - Durchschnitt(Lueftung_mech.v_V_mech)) / 6)
                                Else
                                    HV_mech = Durchschnitt(Lueftung_mech.H_V_mech_v)
                                End If
                            ' Numbers 47 to 54 use the plain average whatever the cooling-coil
                            ' flag says.
                            Case 47 To 54
                                HV_mech = Durchschnitt(Lueftung_mech.H_V_mech_v)
                        End Select
                End Select

            Else 'Wenn Wohnbau
                ' Residential: any positive Wohnungslueftung_Nr adds the averaged coefficient from
                ' Berechnung_H_V_mech_WB. 0 or a negative number leaves HV_mech at 0.
                Select Case DLL_Zone.Wohnungslueftung_Nr
                    Case 0
                        HV_mech = 0
                    Case Is > 0
                        HV_mech = Durchschnitt(Lueftung_mech.H_V_mech_v)
                End Select
            End If

            ' The guard only catches a sum of exactly zero. The same sum is written out again in
            ' the division.
            If Ht_D + Ht_UWB + Ht_iu + Ht_z + Ht_s + HV_inf + HV_win + HV_mech <> 0 Then
                Return .Bauart_Wert * .Nettoflaeche / (Ht_D + Ht_UWB + Ht_iu + Ht_z + Ht_s + HV_inf + HV_win + HV_mech)
            Else
                ' With tau = 0, Berechnung_Bilanzinnentemperatur applies its largest drop: Exp(0)
                ' = 1 on usage days, and 0.2 or 0.3 in the WE path.
                Return 0 'Stationär, ohne Heizung, Loch im Gebäude 
            End If

        End With 'Zone

    End Function

    ''' <summary>
    ''' Same quotient as Berechnung_Zeitkonstante, but the denominator holds only the transmission,
    ''' infiltration and window-ventilation coefficients. No plant number is derived here, and
    ''' HV_mech does not enter.
    ''' </summary>
    Function Berechnung_Zeitkonstante_2(ByVal Nutzung As VarNutzung) As Single

        Dim Ht_D As Single
        Dim Ht_UWB As Single
        Dim Ht_iu As Single
        Dim Ht_z As Single
        Dim Ht_s As Single
        Dim HV_inf As Single
        Dim HV_win As Single
        ' Wert starts at 0 and is returned unchanged when the sum is zero.
        Dim Wert As Single


        ' Transmission coefficients come from the same routines, in the same order, as in
        ' Berechnung_Zeitkonstante.
        Ht_D = Berechnung_H_T_D_Fx(Nutzung)
        Ht_UWB = Berechnung_H_T_UWB(Nutzung)
        Ht_iu = Berechnung_H_T_iu_Fx(Nutzung)
        Ht_z = Berechnung_H_T_z_Fx(Nutzung)
        Ht_s = Berechnung_H_T_s_Fx(Nutzung)

        HV_inf = Berechnung_H_V_inf(Nutzung)
        HV_win = Berechnung_H_V_win(Nutzung)

        With DLL_Zone

            ' The same exact-zero check as in Berechnung_Zeitkonstante. Here a zero sum skips the
            ' assignment rather than returning early.
            If Ht_D + Ht_UWB + Ht_iu + Ht_z + Ht_s + HV_inf + HV_win <> 0 Then
                Wert = .Bauart_Wert * .Nettoflaeche / (Ht_D + Ht_UWB + Ht_iu + Ht_z + Ht_s + HV_inf + HV_win)
            End If

        End With

        Return Wert

    End Function



End Class
