' Computes the monthly heat losses of the heating distribution pipework and the pump's auxiliary
' electrical energy for one heating system (DLL_Zone.Heizung(DLL_Anlagennummer)) of the current
' zone, and writes them into DLL_Zone_Ergebnisse for the Nutz or the WE use. Three pipe lengths
' come from a coefficient set chosen by network type and building group. Entered lengths, a share
' percentage and reference-building rules can then replace or scale them. Each length is paired
' with a U-value from the insulation choices and turned into twelve monthly losses. The pump part
' sizes a nominal power from geometry and January's peak load, then combines it with the monthly
' load factors and heating hours; it reads flow temperatures, load factors, hours and t_h_rL,
' which must already be filled before this runs.
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_5_2014

    ''' <summary>
    ''' Berechnung Wärmeverteilung Heizung
    ''' </summary>
    ''' <param name="Nutzung"></param>
    ''' <remarks></remarks>
    Sub Berechnung_Verteilung(ByVal Nutzung As VarNutzung)

        ' Any exception is caught at the end and only shown in a message box, so result fields
        ' assigned before the failure keep their new values while later ones keep old ones.
        Try

            ' Every leading-dot member below (.Q_h_d_Normal, .FBH, .Q_N, .Beta_h_d_Normal and so
            ' on) reads or writes DLL_Zone_Ergebnisse, the shared result record of the current
            ' zone.
            With DLL_Zone_Ergebnisse

            'Zonendaten / Teilzoneninformationen
            Dim Nutzflaeche As Single = DLL_Zone.Nutzflaeche
            ' Nettoflaeche drives every length regression and the 200/500 thresholds of the
            ' enhanced-insulation U-values, while Nutzflaeche above is used only by the
            ' residential reference-building override further down.
            Dim Nettoflaeche As Single = DLL_Zone.Nettoflaeche
            Dim Laenge As Single = DLL_Zone.Laenge
            Dim Breite As Single = DLL_Zone.Breite
            Dim Hoehe As Single = DLL_Zone.Hoehe
            ' Geschosse divides the area in several formulas and sets the fraction of pipe split
            ' off in the partly-in-zone case, so a value of one or more is assumed by those
            ' formulas.
            Dim Geschosse As Single = DLL_Zone.Geschosse

            'Berechnung Wärmeverteilung nur wenn Verteilung vorhanden
            If DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_vorhanden = True Then

                '-----------------------------Vorarbeiten----------------------------------
                Dim t_i_V As VarErgebnisse       'Wärmeübergabe - Raumsolltemperaturen [°C]
                ' Starts equal to the balance temperature but may be replaced below depending on
                ' where the pipes run, whereas t_i_V always stays the zone balance temperature;
                ' riser and branch losses always use t_i_V.
                Dim t_Zone_Norm As VarErgebnisse 'Mittlere Raumtemperatur der zu betrachtenden Zone [°C]
                Dim t_h_b As VarErgebnisse
                'Übertragung der Vorgaben je nach Nutzung Normal oder Wohneinheit
                Select Case Nutzung
                    ' Only the three series of the chosen use are reset, so the other use's
                    ' results from an earlier call stay untouched.
                    Case VarNutzung.Nutz
                        'Nullsetzung defaulträume
                        .Q_h_d_Normal = Nullnummer(0)
                        .Q_h_d_aux_Normal = Nullnummer(0)
                        .Q_h_d_l_Normal = Nullnummer(0)
                    ' Same reset for the WE result series; the pump energy, losses and retained
                    ' losses are all recomputed further down in this branch.
                    Case VarNutzung.WE
                        'Nullsetzung Wohneinheiten
                        .Q_h_d_WE = Nullnummer(0)
                        .Q_h_d_aux_WE = Nullnummer(0)
                        .Q_h_d_l_WE = Nullnummer(0)
                End Select

                'Zonetemperatur-Vorgaben
                Select Case Nutzung
                    ' Both temperatures start from the same series; the Normal and WE variants
                    ' differ only in which balance temperature and result fields are used.
                    Case VarNutzung.Nutz
                        t_i_V = DLL_Zone.Bilanzinnentemperatur_Heiz_Normal
                        t_Zone_Norm = DLL_Zone.Bilanzinnentemperatur_Heiz_Normal
                        ' t_h_b is filled here from the share series but is not read again in this
                        ' method.
                        t_h_b = .Q_h_b_Anteil_Normal

                    Case VarNutzung.WE
                        t_i_V = DLL_Zone.Bilanzinnentemperatur_Heiz_WE
                        t_Zone_Norm = DLL_Zone.Bilanzinnentemperatur_Heiz_WE
                        t_h_b = .Q_h_b_Anteil_WE
                End Select

                'Temperaturkorrektur für unbeheizte Leitungen in beheizten Zonen
                'Annahme Tabelle 20 Wohn- und Bürogebäude
                'gesetzt
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilleitungen_Zone
                    ' Pipes running partly in the zone take their reference temperature from
                    ' Tabelle_20_unbeheizt instead of the zone balance temperature.
                    Case 1
                        t_Zone_Norm = Tabelle_20_unbeheizt()
                    ' Pipes in another zone are referenced to the series returned by
                    ' Nullnummer(20); for selection 0 and 3 t_Zone_Norm keeps the balance
                    ' temperature.
                    Case 2
                        t_Zone_Norm = Nullnummer(20)
                End Select

                '----------------------------------------------Anhaltswerte nach EnEV-------------------------------
                'Hilfsgrößen A_bez, l_eff_p unbeheizte Dachfläche und unbeheizte Grundfläche
                Dim A_bez As Single        'Bezugsfläche Stranglänge allgemein
                ' The three lengths below are each later paired with one U-value and one
                ' temperature difference: l_eff_p with Uwert_Steig, A_bez with Uwert_Strang,
                ' P_L_anteilig with Uwert_Anbind.
                Dim l_eff_p As Single      'Hilgsgröße effektive Leitungslänge Steigleitung allgemein
                ' Length of the connecting pipes; forced to zero whenever .FBH is set, in every
                ' network type.
                Dim P_L_anteilig As Single

                ' Each length is a regression Grundwert + Beiwert * area^Exponent, but the formula
                ' actually applied differs per network type, so the same name can play a different
                ' role (for example A_bez_Exponent is a linear factor for group 0 of type 0).
                Dim l_eff_p_Grundwert As Single
                Dim l_eff_p_Beiwert As Single
                Dim l_eff_p_Exponent As Single
                Dim A_bez_Grundwert As Single
                Dim A_bez_Beiwert As Single
                Dim A_bez_Exponent As Single
                Dim P_L_anteilig_Grundwert As Single
                Dim P_L_anteilig_Exponent As Single

                'Unterschiedliche Werte gelten für verschiedene Auslegungen Netzform
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Art_Berechnung
                    ' Type 0 fills the coefficient set from the building group; a group value
                    ' outside 0..4 leaves all coefficients at zero.
                    Case 0 'Parametrisierung Ein und Zweirohrheizung

                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung
                            ' Worked example for this set with Nettoflaeche 150 m²: l_eff_p = 30 +
                            ' 2.3 * 150^0.79 ≈ 30 + 2.3 * 52.4 ≈ 150.5, P_L_anteilig = 0.06 *
                            ' 150^1.13 ≈ 17.3.
                            Case 0 'Tabelle E.27 Ein und Zweirohrheizung Einfamilienhaus
                                l_eff_p_Grundwert = 30
                                l_eff_p_Beiwert = 2.3
                                l_eff_p_Exponent = 0.79

                                A_bez_Grundwert = 2.56
                                A_bez_Beiwert = 0.1
                                A_bez_Exponent = 0.0006

                                P_L_anteilig_Grundwert = 0.06
                                P_L_anteilig_Exponent = 1.13

                            ' For groups 1 to 4 A_bez is computed with the second formula below,
                            ' where Grundwert multiplies the area linearly and Beiwert multiplies
                            ' the building height raised to the exponent.
                            Case 1 'Tabelle E.31 Ein und Zweirohrheizung Mehrgeschossiger Wohnungsbau
                                l_eff_p_Grundwert = 30
                                l_eff_p_Beiwert = 1.5
                                l_eff_p_Exponent = 0.79

                                A_bez_Grundwert = 0.005
                                A_bez_Beiwert = 1.5
                                A_bez_Exponent = 1

                                P_L_anteilig_Grundwert = 0.05
                                P_L_anteilig_Exponent = 1

                            ' Groups 2 and 4 share identical length coefficients and differ only
                            ' in the P_L_anteilig pair.
                            Case 2 'Tabelle E.35 Ein und Zweirohrheizung Nichtwohngebäude
                                l_eff_p_Grundwert = 30
                                l_eff_p_Beiwert = 1
                                l_eff_p_Exponent = 0.79

                                A_bez_Grundwert = 0.0033
                                A_bez_Beiwert = 0.9
                                A_bez_Exponent = 1.2

                                P_L_anteilig_Grundwert = 0.1
                                P_L_anteilig_Exponent = 1

                            ' Schools use a much larger base factor with a small exponent for
                            ' P_L_anteilig; with 150 m² this gives 7.1 * 150^0.42 ≈ 58.
                            Case 3 'Tabelle E.39  Ein und Zweirohrheizung Schulen
                                l_eff_p_Grundwert = 30
                                l_eff_p_Beiwert = 0.8
                                l_eff_p_Exponent = 0.8

                                A_bez_Grundwert = 0.0003
                                A_bez_Beiwert = 1.75
                                A_bez_Exponent = 0.9

                                P_L_anteilig_Grundwert = 7.1
                                P_L_anteilig_Exponent = 0.42

                            ' Same l_eff_p and A_bez coefficients as group 2, with the school
                            ' P_L_anteilig coefficients.
                            Case 4 '5.2.15.2.3 Krankenhaus
                                l_eff_p_Grundwert = 30
                                l_eff_p_Beiwert = 1
                                l_eff_p_Exponent = 0.79

                                A_bez_Grundwert = 0.0033
                                A_bez_Beiwert = 0.9
                                A_bez_Exponent = 1.2

                                P_L_anteilig_Grundwert = 7.1
                                P_L_anteilig_Exponent = 0.42

                        End Select

                        'Berechnung effektive Leitungslänge Steigleitung allgemein
                        l_eff_p = l_eff_p_Grundwert + l_eff_p_Beiwert * (Nettoflaeche ^ l_eff_p_Exponent)

                        'Stranganbindeleitung
                        If DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung = 0 Then
                            ' Group 0 only: A_bez = 2.56 * area^0.1 + 0.0006 * area * height *
                            ' floors; with 150 m², Hoehe 3 and Geschosse 2 this is ≈ 4.23 + 0.54 =
                            ' 4.77.
                            A_bez = A_bez_Grundwert * (Nettoflaeche ^ A_bez_Beiwert) + A_bez_Exponent * Nettoflaeche * Hoehe * Geschosse
                        Else
                            ' Other groups: linear in the area plus a term in the total building
                            ' height Hoehe*Geschosse; for group 1 with 150 m², height 6: 0.005*150
                            ' + 1.5*6 = 9.75.
                            A_bez = A_bez_Grundwert * Nettoflaeche + A_bez_Beiwert * (Hoehe * Geschosse) ^ A_bez_Exponent
                        End If

                        'Berechnung anteilig abzuziehende Fläche unbeheizte Grundfläche und Dachfläche
                        P_L_anteilig = P_L_anteilig_Grundwert * (Nettoflaeche ^ P_L_anteilig_Exponent)

                        ' Underfloor heating removes the connecting-pipe length entirely, which
                        ' also zeroes the connecting-pipe loss later because that loss is
                        ' proportional to this length.
                        If .FBH = True Then P_L_anteilig = 0

                        'Berechnung von Steigsammelleitungslänge und Geschossanbindeleitungslänge
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Netzform
                            ' For network forms 1 and 2 only the riser length is halved here
                            ' (150.5 becomes ≈ 75.2); in the ring type below A_bez is halved as
                            ' well.
                            Case 1, 2   'Falls Zweiregister- oder Zweileiterschaltung
                                l_eff_p = l_eff_p / 2
                        End Select

                    ' Floor heating type: the riser regression uses the area per floor, and A_bez
                    ' uses only Beiwert and Exponent because every Grundwert in this block is
                    ' zero.
                    Case 1 'Parametrisierung Etagenheizung
                        'Berechnung effektive Leitungslänge Steigleitung allgemein
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung
                            ' Example with 150 m² on 2 floors: l_eff_p = 30 + 0.17 * 75^1.05 ≈ 30
                            ' + 15.5 ≈ 45.5.
                            Case 0 'Tabelle E.28 Etagenheizung Einfamilienhaus
                                l_eff_p_Grundwert = 30
                                l_eff_p_Beiwert = 0.17
                                l_eff_p_Exponent = 1.05

                                A_bez_Grundwert = 0
                                A_bez_Beiwert = 0.008
                                A_bez_Exponent = 1.12

                                P_L_anteilig_Grundwert = 0.3
                                P_L_anteilig_Exponent = 1.11

                            Case 1 'Tabelle E.32 Etagenheizung Mehrgeschossiger Wohnungsbau
                                l_eff_p_Grundwert = 30
                                l_eff_p_Beiwert = 0.45
                                l_eff_p_Exponent = 0.84

                                A_bez_Grundwert = 0
                                A_bez_Beiwert = 0.0035
                                A_bez_Exponent = 1.23

                                P_L_anteilig_Grundwert = 0.17
                                P_L_anteilig_Exponent = 1

                            ' Groups 2 and 3 share one coefficient set here, whereas type 0
                            ' distinguishes them.
                            Case 2, 3 'Tabelle E.36 Etagenheizung Nichtwohngebäude
                                l_eff_p_Grundwert = 30
                                l_eff_p_Beiwert = 0.18
                                l_eff_p_Exponent = 1.15

                                A_bez_Grundwert = 0
                                A_bez_Beiwert = 0.3
                                A_bez_Exponent = 0.7

                                P_L_anteilig_Grundwert = 0.13
                                P_L_anteilig_Exponent = 1.2

                            ' Same length coefficients as group 1, with a different P_L_anteilig
                            ' pair.
                            Case 4 '5.2.16.2.2 Krankenhaus
                                l_eff_p_Grundwert = 30
                                l_eff_p_Beiwert = 0.45
                                l_eff_p_Exponent = 0.84

                                A_bez_Grundwert = 0
                                A_bez_Beiwert = 0.0035
                                A_bez_Exponent = 1.23

                                P_L_anteilig_Grundwert = 0.2
                                P_L_anteilig_Exponent = 1.2

                        End Select

                        'Berechnung effektive Leitungslänge Steigleitung allgemein
                        l_eff_p = l_eff_p_Grundwert + l_eff_p_Beiwert * ((Nettoflaeche / Geschosse) ^ l_eff_p_Exponent)

                        'Ermittlung Strangsammelleitung und Steigsammelleitung
                        A_bez = A_bez_Beiwert * (Nettoflaeche ^ A_bez_Exponent)

                        'Berechnung anteilig abzuziehende Steigleitung für Grund- und Dachfläche am Leitungslänge Steigleitung
                        P_L_anteilig = P_L_anteilig_Grundwert * (Nettoflaeche ^ P_L_anteilig_Exponent)

                        If .FBH = True Then P_L_anteilig = 0

                    ' Ring type: group 0 uses the per-floor power law, the other groups a formula
                    ' linear in Laenge; network forms 1 and 2 halve both l_eff_p and A_bez.
                    Case 2 'Parametrisierung Ringleitung

                        'Ermittlung der Länge der Steigstränge und Geschossverteilleitungen
                        'Erstmal Steigleitungslängen für das erste Geschoss bestimmen
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung
                            ' A_bez for this group is 0.008 * area^1.39 (formula below), so it
                            ' grows faster than linearly with the area.
                            Case 0 'Tabelle E.29 Zweirohrheizung Einfamilienhaus
                                l_eff_p_Grundwert = 30
                                l_eff_p_Beiwert = 2.6
                                l_eff_p_Exponent = 0.72

                                A_bez_Grundwert = 0
                                A_bez_Beiwert = 0.008
                                A_bez_Exponent = 1.39

                                P_L_anteilig_Grundwert = 0.25
                                P_L_anteilig_Exponent = 1

                            ' From this group on, A_bez_Exponent 0 is not used as an exponent: the
                            ' non-zero groups take A_bez = Beiwert * area * Hoehe instead.
                            Case 1 'Tabelle E.33 Zweirohrheizung Mehrgeschossiger Wohnungsbau
                                l_eff_p_Grundwert = 2
                                l_eff_p_Beiwert = 0.022
                                l_eff_p_Exponent = 2

                                A_bez_Grundwert = 0
                                A_bez_Beiwert = 0.026
                                A_bez_Exponent = 0

                                P_L_anteilig_Grundwert = 0.02
                                P_L_anteilig_Exponent = 1.18

                            Case 2 'Tabelle E.37 Zweirohrheizung Nichtwohngebäude
                                l_eff_p_Grundwert = 2
                                l_eff_p_Beiwert = 0.02
                                l_eff_p_Exponent = 2

                                A_bez_Grundwert = 0
                                A_bez_Beiwert = 0.042
                                A_bez_Exponent = 0

                                P_L_anteilig_Grundwert = 0.23
                                P_L_anteilig_Exponent = 1

                            ' Groups 3 and 4 share this set; it has the smallest A_bez factor of
                            ' the ring groups.
                            Case 3, 4 '5.2.17.2.3 Krankenhaus
                                l_eff_p_Grundwert = 2
                                l_eff_p_Beiwert = 0.02
                                l_eff_p_Exponent = 2

                                A_bez_Grundwert = 0
                                A_bez_Beiwert = 0.009
                                A_bez_Exponent = 0

                                P_L_anteilig_Grundwert = 2.5
                                P_L_anteilig_Exponent = 0.65

                        End Select

                        'Berechnung effektive Leitungslänge Steigleitung allgemein
                        If DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung = 0 Then
                            ' Same shape as the floor-heating riser formula, using area per floor.
                            l_eff_p = l_eff_p_Grundwert + l_eff_p_Beiwert * ((Nettoflaeche / Geschosse) ^ l_eff_p_Exponent)

                            'Ermittlung Strangsammelleitung und Steigsammelleitung
                            A_bez = A_bez_Beiwert * (Nettoflaeche ^ A_bez_Exponent)
                        Else
                            ' Grundwert is multiplied by Laenge and the squared area-per-floor
                            ' term is divided by Laenge; example group 1, Laenge 20, 600 m² on 3
                            ' floors: 2*20 + 0.022*200²/20 = 40 + 44 = 84.
                            l_eff_p = l_eff_p_Grundwert * Laenge + l_eff_p_Beiwert * ((Nettoflaeche / Geschosse) ^ l_eff_p_Exponent) / Laenge

                            'Ermittlung Strangsammelleitung und Steigsammelleitung
                            A_bez = A_bez_Beiwert * Nettoflaeche * Hoehe
                        End If

                        'Berechnung anteilig abzuziehende Steigleitung für Grund- und Dachfläche am Leitungslänge Steigleitung
                        P_L_anteilig = P_L_anteilig_Grundwert * (Nettoflaeche ^ P_L_anteilig_Exponent)

                        ' Applied after the formula, so underfloor heating wins over any
                        ' coefficient set in the ring type too.
                        If .FBH = True Then P_L_anteilig = 0

                        'Berechnung von Steigsammelleitungslänge und Geschossanbindeleitungslänge
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Netzform
                            ' Unlike type 0, both the riser and the strand length are halved for
                            ' these network forms.
                            Case 1, 2   'Falls Zweiregister- oder Zweileiterschaltung
                                l_eff_p = l_eff_p / 2
                                A_bez = A_bez / 2
                        End Select
                    ' Strand-control type: l_eff_p has no base term, so it is purely 0.35 or 0.24
                    ' times a power of the area.
                    Case 3 'Parametrisierung Strangregelung
                        'Berechnung effektive Leitungslänge Steigleitung allgemein
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Gruppe_Berechnung
                            ' Example with 150 m²: l_eff_p = 0.35 * 150^0.9 ≈ 0.35 * 90.8 ≈ 31.8,
                            ' A_bez = 0.0007 * 150 * Hoehe.
                            Case 0 'Tabelle E.30 Strangregelung Einfamilienhaus
                                l_eff_p_Grundwert = 0
                                l_eff_p_Beiwert = 0.35
                                l_eff_p_Exponent = 0.9

                                A_bez_Grundwert = 0
                                A_bez_Beiwert = 0.0007
                                A_bez_Exponent = 0

                                P_L_anteilig_Grundwert = 0.1
                                P_L_anteilig_Exponent = 1.13

                            ' Groups 1 to 4 all share one set in this type.
                            Case 1, 2, 3, 4 'Tabelle E.38 Strangregelung Nichtwohngebäude und Schulen etc..
                                l_eff_p_Grundwert = 0
                                l_eff_p_Beiwert = 0.24
                                l_eff_p_Exponent = 0.95

                                A_bez_Grundwert = 0
                                A_bez_Beiwert = 0.0004
                                A_bez_Exponent = 0

                                P_L_anteilig_Grundwert = 1.12
                                P_L_anteilig_Exponent = 0.56

                        End Select

                        'Berechnung effektive Leitungslänge Steigleitung allgemein
                        l_eff_p = l_eff_p_Beiwert * (Nettoflaeche ^ l_eff_p_Exponent)

                        'Ermittlung Strangsammelleitung und Steigsammelleitung
                        A_bez = A_bez_Beiwert * Nettoflaeche * Hoehe

                        'Berechnung anteilig abzuziehende Steigleitung für Grund- und Dachfläche am Leitungslänge Steigleitung
                        P_L_anteilig = P_L_anteilig_Grundwert * (Nettoflaeche ^ P_L_anteilig_Exponent)

                        ' A network type outside 0..3 skips every block above and leaves all three
                        ' lengths at zero unless detail values are entered.
                        If .FBH = True Then P_L_anteilig = 0
                End Select


                'Prüfung ob Normzustand / EnEV-Zustand
                If DLL_Referenzgebaeude = False Then
                    'Bei Ist- oder Modernisierungszustand werden die eingegebenen Leitungslängen genutzt
                    If DLL_Zone.Heizung_Detailwerte.Laenge_Steigleitung_Aktiv = True Then l_eff_p = DLL_Zone.Heizung_Detailwerte.Laenge_Steigleitung
                    ' Each entered detail length replaces its computed value independently; the
                    ' three flags are tested one by one.
                    If DLL_Zone.Heizung_Detailwerte.Laenge_Strangleitung_Aktiv = True Then A_bez = DLL_Zone.Heizung_Detailwerte.Laenge_Strangleitung
                    ' Entered lengths are honoured only when DLL_Referenzgebaeude is False; the
                    ' share and reduction steps below still apply to them afterwards.
                    If DLL_Zone.Heizung_Detailwerte.Laenge_Anbindeleitung_Aktiv = True Then P_L_anteilig = DLL_Zone.Heizung_Detailwerte.Laenge_Anbindeleitung
                End If

                'Anteilige Systemberechnung bei Varianten bezogen auf A_bez, l_eff_p, P_L_anteilig
                Select Case DLL_Anteil_Variante
                    ' Variants 0 and 2 leave the lengths unchanged; only variant 1 scales them,
                    ' and the same rule is applied again to the pump pipe length HPF0 later.
                    Case 0, 2 'keine Variante oder Variante Rohrleitungssysteme unterteilt in beheizte und unbeheizte Rohrleitungen, dann kein Zählfaktor notwendig
                        'ohne Anteil
                    Case 1 'Geht hier gleich in die Berechnung ein
                        'Berechnung mit Anteil
                        l_eff_p = l_eff_p * (DLL_Anteil / 100)
                        ' The share is a percentage: with DLL_Anteil 40 every length is multiplied
                        ' by 0.4, so 150.5 m becomes 60.2 m.
                        A_bez = A_bez * (DLL_Anteil / 100)
                        P_L_anteilig = P_L_anteilig * (DLL_Anteil / 100)
                End Select

                'Falls es sich um einen Modernisierungsfall handelt, sind die ermittelten Leitungslagen noch mit 0,7 zu multiplizieren
                If DLL_Referenzgebaeude = True And DLL_Wohnbau = False Then
                    ' For a non-residential reference building all three lengths, after any share
                    ' scaling, are reduced to 70 %.
                    l_eff_p = l_eff_p * 0.7
                    A_bez = A_bez * 0.7
                    P_L_anteilig = P_L_anteilig * 0.7
                End If

                'Spezialfall: Gedämmter Keller bei Wohngebäuden bei Modernisierungsgebäuden
                If DLL_Referenzgebaeude = True And DLL_Wohnbau = True Then
                    ' For a residential reference building the lengths are replaced outright from
                    ' Nutzflaeche, discarding the table result and the share scaling; with 200 m²:
                    ' 32.5, 15 and 110.
                    l_eff_p = 27.5 + 0.025 * Nutzflaeche
                    A_bez = 0.075 * Nutzflaeche
                    P_L_anteilig = 0.55 * Nutzflaeche
                End If

                'HK-Normzustand / Modernisierungszustand / Istzustand
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' The lengths used for the loss calculation are published only for the
                        ' Nutz use.
                        .Leitungslaenge_Steigleitung = l_eff_p
                        .Leitungslaenge_Strangleitung = A_bez
                        .Leitungslaenge_Anbindeleitung = P_L_anteilig

                    ' For the WE use the previous values of the length fields are left as they
                    ' are.
                    Case VarNutzung.WE
                        'Keine Wohneinheiten-Ausgabe bei Heizung als Letztverbraucher

                End Select

                '----------------------------------------------Berechnung des U-Wertes für das System-------------------------------

                'Berechnung der Wärmedurchgangskoeffizienten Steigleitung
                Dim Uwert_Steig As Single

                ' Riser U-value from the insulation selection; a selection outside 0..3 leaves it
                ' at zero, which zeroes the floor distribution loss unless a detail value is
                ' entered.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilleitungen
                    Case 0 'Rohrleitungen im beheizten Bereich, gedämmt (Dämmung nach Anhang C.5.1)
                        ' Selections 0 and 1 give the same value.
                        Uwert_Steig = 0.2
                    Case 1 'Rohrleitungen gemäß EnEV (Dämmung nach Anhang C.5.1)
                        Uwert_Steig = 0.2
                    Case 2 'ohne Anforderung an Dämmung
                        ' Pipes without insulation requirement get twice the value of selections 0
                        ' and 1.
                        Uwert_Steig = 0.4
                    Case 3 'erweiterte Dämmung bei neuen zentralen Trinkwassererwärmern (Kessel, WP, KWK) mit Rö > 200 W
                        ' N_WE is just the net area here; the three enhanced-insulation blocks in
                        ' this method all use the same thresholds.
                        Dim N_WE As Single
                        N_WE = Nettoflaeche

                        ' Since the first test already takes 200, the boundaries resolve as: 200
                        ' gives 1, 200.1 to 500 gives 2, above 500 gives 3.
                        If N_WE <= 200 Then
                            Uwert_Steig = 1
                        ElseIf N_WE >= 200 AndAlso N_WE <= 500 Then
                            Uwert_Steig = 2
                        ElseIf N_WE > 500 Then
                            Uwert_Steig = 3
                        End If

                End Select

                'Berechnung der Wärmedurchgangskoeffizienten Strangleitung
                Dim Uwert_Strang As Single

                ' Strand U-value, selections 0 to 10; 3 and 7 use the area-based steps, 8 to 10
                ' fixed values.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Strangleitungen
                    Case 0 'Strangleitungen als Ringleitungen automatisch aus Fläche errechnet, unterliegen Dämmung nach
                        ' Selections 0 and 4 give the same value, as do 1, 2 and 6.
                        Uwert_Strang = 0.255
                    Case 1 'Strangleitungen als Stichleitungen automatisch aus Fläche errechnet, unterliegen Dämmung nach EnEV
                        Uwert_Strang = 0.4
                    Case 2 'ohne Anforderung
                        Uwert_Strang = 0.4
                    Case 3 'erweiterte Dämmung bei neuen zentralen Trinkwassererwärmern (Kessel, WP, KWK) mit Rö > 200 W
                        Dim N_WE As Single
                        N_WE = Nettoflaeche

                        If N_WE <= 200 Then
                            Uwert_Strang = 1
                        ElseIf N_WE >= 200 AndAlso N_WE <= 500 Then
                            Uwert_Strang = 2
                        ElseIf N_WE > 500 Then
                            Uwert_Strang = 3
                        End If
                    ' Same value as selection 0.
                    Case 4 'Strangleitungen als Ringleitungen automatisch aus Fläche errechnet, unterliegen Dämmung nach Anhang C.5.1
                        Uwert_Strang = 0.255
                    Case 5 'Strangleitungen als Stichleitungen automatisch aus Fläche errechnet, unterliegen Dämmung nach Anhang C.5.3
                        Uwert_Strang = 0.3
                    Case 6 'Strangleitungen als Stichleitungen automatisch aus Fläche errechnet, unterliegen Dämmung mit aktuell gültiger
                        Uwert_Strang = 0.4
                    Case 7 'erweiterte Dämmung bei neuen zentralen Trinkwassererwärmern (Kessel, WP, KWK) mit Rö > 200 W
                        Dim N_WE As Single
                        N_WE = Nettoflaeche

                        If N_WE <= 200 Then
                            Uwert_Strang = 1
                        ElseIf N_WE >= 200 AndAlso N_WE <= 500 Then
                            Uwert_Strang = 2
                        ElseIf N_WE > 500 Then
                            Uwert_Strang = 3
                        End If
                    ' Selections 8 to 10 give the largest fixed values of this block, 1.35, 1 and
                    ' 0.75.
                    Case 8 'keine Anhaltswerte nach Kenntnis der Dämmung -90 %
                        Uwert_Strang = 1.35
                    Case 9 'bei sehr genauer Kenntnis der Dämmung -75 %
                        Uwert_Strang = 1
                    Case 10 'bei sehr guter Kenntnis der Dämmung -50 %
                        Uwert_Strang = 0.75
                End Select

                'Berechnung der Wärmedurchgangskoeffizienten Anbindeleitung
                Dim Uwert_Anbind As Single

                ' Connecting-pipe U-value, selections 0 to 7; 3 and 7 again step 1/2/3 over the
                ' 200 and 500 m² thresholds.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Anbindeleitungen
                    Case 0 'Stranganbindeleitungen automatisch aus Fläche errechnet mit Nennweiten von Strängen, unterliegen Dämmung
                        Uwert_Anbind = 0.255
                    Case 1 'Stranganbindeleitungen automatisch aus Fläche errechnet mit Nennweiten von Strängen, unterliegen Dämmung
                        Uwert_Anbind = 0.4
                    Case 2 'ohne Anforderung an die Stranganbindeleitungen
                        Uwert_Anbind = 0.4
                    Case 3 'erweiterte Dämmung bei neuen zentralen Trinkwassererwärmern (Kessel, WP, KWK) mit Rö > 200 W
                        Dim N_WE As Single
                        N_WE = Nettoflaeche

                        If N_WE <= 200 Then
                            Uwert_Anbind = 1
                        ElseIf N_WE >= 200 AndAlso N_WE <= 500 Then
                            Uwert_Anbind = 2
                        ElseIf N_WE > 500 Then
                            Uwert_Anbind = 3
                        End If
                    ' Selections 4 to 6 repeat the values of selections 0 to 2.
                    Case 4 'Stranganbindeleitungen automatisch aus Fläche errechnet mit Nennweiten von Strängen, unterliegen Dämmung
                        Uwert_Anbind = 0.255
                    Case 5 'Stranganbindeleitungen automatisch aus Fläche errechnet mit Nennweiten von Strängen, unterliegen Dämmung
                        Uwert_Anbind = 0.4
                    Case 6 'Stranganbindeleitungen automatisch aus Fläche errechnet mit Nennweiten von Strängen, unterliegen Dämmung
                        Uwert_Anbind = 0.4
                    Case 7 'erweiterte Dämmung bei neuen zentralen Trinkwassererwärmern (Kessel, WP, KWK) mit Rö > 200 W
                        Dim N_WE As Single
                        N_WE = Nettoflaeche

                        If N_WE <= 200 Then
                            Uwert_Anbind = 1
                        ElseIf N_WE >= 200 AndAlso N_WE <= 500 Then
                            Uwert_Anbind = 2
                        ElseIf N_WE > 500 Then
                            Uwert_Anbind = 3
                        End If
                End Select

                'Prüfung auf Eingabe Ist- oder Modernisierungszustand bei den U-Werten
                If DLL_Zone.Heizung_Detailwerte.UWert_Steigleitung_Aktiv = True Then Uwert_Steig = DLL_Zone.Heizung_Detailwerte.UWert_Steigleitung
                ' Unlike the lengths, entered U-values override the table even for the reference
                ' building, because these three checks are not inside the DLL_Referenzgebaeude
                ' test.
                If DLL_Zone.Heizung_Detailwerte.UWert_Strangleitung_Aktiv = True Then Uwert_Strang = DLL_Zone.Heizung_Detailwerte.UWert_Strangleitung
                If DLL_Zone.Heizung_Detailwerte.UWert_Anbindeleitung_Aktiv = True Then Uwert_Anbind = DLL_Zone.Heizung_Detailwerte.UWert_Anbindeleitung

                '---------------------------------------------Monatliche Rechenwerte--------------------------------------------------

                'Vorlauftemperatur in den Monatswerten
                Dim V_HK_monat As VarErgebnisse
                ' Monthly flow temperature series of the chosen use, prepared before this method
                ' runs; it is the hot side of every temperature difference below.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        V_HK_monat = .V_HK_m_d_Normal
                    Case VarNutzung.WE
                        V_HK_monat = .V_HK_m_d_WE
                End Select

                'Hilfsvariable für die Verteilverluste
                Dim Q_d_ges_geschoss As VarErgebnisse
                Dim Q_d_ges_steig As VarErgebnisse
                Dim Q_d_ges_anbind As VarErgebnisse

                'In der Zone verbleibende Anteile der Verteilverluste
                Dim Q_d_ges_geschoss_c As VarErgebnisse
                ' Retained shares: the part of each loss counted as staying in the zone, summed
                ' into the separate Q_h_d_l series.
                Dim Q_d_ges_steig_c As VarErgebnisse
                Dim Q_d_ges_anbind_c As VarErgebnisse

                'Annahme Verteilverluste Geschossverteilleitungen bei Ringleitung nach
                'Bei Berechnung nach
                '       Zweirohrheizung bei Ein- und Zweifamilienhaus mehrgeschossigem Wohnungsbau, Heizung und Kühlung
                'Darf die Geschossanbindung nicht abgezogen werden
                'Information, Temperaturen der Geschossverteilleitungen werden auf Zone Norm justiert
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilung_Art_Berechnung
                    ' Floor distribution loss for the one- and two-pipe type, depending on where
                    ' the pipes run relative to the zone.
                    Case 0	'Parametrisierung Ein und Zweirohrheizung            
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilleitungen_Zone
                            ' Each month: 0.001 * U * length * (flow temperature − reference
                            ' temperature) * t_h_rL; with U 0.2, 100 m, 55 °C vs 20 °C and t_h_rL
                            ' 720 this gives 0.001*0.2*100*35*720 = 504.
                            Case 0 'Leitung verläuft in der selben Zone
                                Q_d_ges_geschoss.Januar = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Januar - t_Zone_Norm.Januar) * t_h_rL.Januar
                                Q_d_ges_geschoss.Februar = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Februar - t_Zone_Norm.Februar) * t_h_rL.Februar
                                Q_d_ges_geschoss.Maerz = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Maerz - t_Zone_Norm.Maerz) * t_h_rL.Maerz
                                Q_d_ges_geschoss.April = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.April - t_Zone_Norm.April) * t_h_rL.April
                                Q_d_ges_geschoss.Mai = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Mai - t_Zone_Norm.Mai) * t_h_rL.Mai
                                Q_d_ges_geschoss.Juni = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Juni - t_Zone_Norm.Juni) * t_h_rL.Juni
                                Q_d_ges_geschoss.Juli = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Juli - t_Zone_Norm.Juli) * t_h_rL.Juli
                                Q_d_ges_geschoss.August = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.August - t_Zone_Norm.August) * t_h_rL.August
                                Q_d_ges_geschoss.September = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.September - t_Zone_Norm.September) * t_h_rL.September
                                Q_d_ges_geschoss.Oktober = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Oktober - t_Zone_Norm.Oktober) * t_h_rL.Oktober
                                Q_d_ges_geschoss.November = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.November - t_Zone_Norm.November) * t_h_rL.November
                                Q_d_ges_geschoss.Dezember = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Dezember - t_Zone_Norm.Dezember) * t_h_rL.Dezember

                                'In der Zone verbleibender Anteil
                                Q_d_ges_geschoss_c = Q_d_ges_geschoss

                            ' The pipe is split by floors: the share 1 − 1/Geschosse is referenced
                            ' to t_i_V, the share 1/Geschosse to t_Zone_Norm; only the first share
                            ' is copied into the retained series before the second is added.
                            Case 1 'Leitung verläuft teils in der selben Zone
                                ' Example with Geschosse 4 and l_eff_p 100: 75 m are computed
                                ' against t_i_V here; the following lines add the remaining 25 m
                                ' against t_Zone_Norm.
                                Q_d_ges_geschoss.Januar = 0.001 * Uwert_Steig * (l_eff_p * (1 - 1 / Geschosse)) * (V_HK_monat.Januar - t_i_V.Januar) * t_h_rL.Januar
                                Q_d_ges_geschoss.Februar = 0.001 * Uwert_Steig * (l_eff_p * (1 - 1 / Geschosse)) * (V_HK_monat.Februar - t_i_V.Februar) * t_h_rL.Februar
                                Q_d_ges_geschoss.Maerz = 0.001 * Uwert_Steig * (l_eff_p * (1 - 1 / Geschosse)) * (V_HK_monat.Maerz - t_i_V.Maerz) * t_h_rL.Maerz
                                Q_d_ges_geschoss.April = 0.001 * Uwert_Steig * (l_eff_p * (1 - 1 / Geschosse)) * (V_HK_monat.April - t_i_V.April) * t_h_rL.April
                                Q_d_ges_geschoss.Mai = 0.001 * Uwert_Steig * (l_eff_p * (1 - 1 / Geschosse)) * (V_HK_monat.Mai - t_i_V.Mai) * t_h_rL.Mai
                                Q_d_ges_geschoss.Juni = 0.001 * Uwert_Steig * (l_eff_p * (1 - 1 / Geschosse)) * (V_HK_monat.Juni - t_i_V.Juni) * t_h_rL.Juni
                                Q_d_ges_geschoss.Juli = 0.001 * Uwert_Steig * (l_eff_p * (1 - 1 / Geschosse)) * (V_HK_monat.Juli - t_i_V.Juli) * t_h_rL.Juli
                                Q_d_ges_geschoss.August = 0.001 * Uwert_Steig * (l_eff_p * (1 - 1 / Geschosse)) * (V_HK_monat.August - t_i_V.August) * t_h_rL.August
                                Q_d_ges_geschoss.September = 0.001 * Uwert_Steig * (l_eff_p * (1 - 1 / Geschosse)) * (V_HK_monat.September - t_i_V.September) * t_h_rL.September
                                Q_d_ges_geschoss.Oktober = 0.001 * Uwert_Steig * (l_eff_p * (1 - 1 / Geschosse)) * (V_HK_monat.Oktober - t_i_V.Oktober) * t_h_rL.Oktober
                                Q_d_ges_geschoss.November = 0.001 * Uwert_Steig * (l_eff_p * (1 - 1 / Geschosse)) * (V_HK_monat.November - t_i_V.November) * t_h_rL.November
                                Q_d_ges_geschoss.Dezember = 0.001 * Uwert_Steig * (l_eff_p * (1 - 1 / Geschosse)) * (V_HK_monat.Dezember - t_i_V.Dezember) * t_h_rL.Dezember

                                'Anteil im Keller
                                Q_d_ges_geschoss_c = Q_d_ges_geschoss

                                'Abzug Dachgeschosse
                                Q_d_ges_geschoss.Januar = Q_d_ges_geschoss.Januar + 0.001 * Uwert_Steig * (l_eff_p * (1 / Geschosse)) * (V_HK_monat.Januar - t_Zone_Norm.Januar) * t_h_rL.Januar
                                Q_d_ges_geschoss.Februar = Q_d_ges_geschoss.Februar + 0.001 * Uwert_Steig * (l_eff_p * (1 / Geschosse)) * (V_HK_monat.Februar - t_Zone_Norm.Februar) * t_h_rL.Februar
                                Q_d_ges_geschoss.Maerz = Q_d_ges_geschoss.Maerz + 0.001 * Uwert_Steig * (l_eff_p * (1 / Geschosse)) * (V_HK_monat.Maerz - t_Zone_Norm.Maerz) * t_h_rL.Maerz
                                Q_d_ges_geschoss.April = Q_d_ges_geschoss.April + 0.001 * Uwert_Steig * (l_eff_p * (1 / Geschosse)) * (V_HK_monat.April - t_Zone_Norm.April) * t_h_rL.April
                                Q_d_ges_geschoss.Mai = Q_d_ges_geschoss.Mai + 0.001 * Uwert_Steig * (l_eff_p * (1 / Geschosse)) * (V_HK_monat.Mai - t_Zone_Norm.Mai) * t_h_rL.Mai
                                Q_d_ges_geschoss.Juni = Q_d_ges_geschoss.Juni + 0.001 * Uwert_Steig * (l_eff_p * (1 / Geschosse)) * (V_HK_monat.Juni - t_Zone_Norm.Juni) * t_h_rL.Juni
                                Q_d_ges_geschoss.Juli = Q_d_ges_geschoss.Juli + 0.001 * Uwert_Steig * (l_eff_p * (1 / Geschosse)) * (V_HK_monat.Juli - t_Zone_Norm.Juli) * t_h_rL.Juli
                                Q_d_ges_geschoss.August = Q_d_ges_geschoss.August + 0.001 * Uwert_Steig * (l_eff_p * (1 / Geschosse)) * (V_HK_monat.August - t_Zone_Norm.August) * t_h_rL.August
                                Q_d_ges_geschoss.September = Q_d_ges_geschoss.September + 0.001 * Uwert_Steig * (l_eff_p * (1 / Geschosse)) * (V_HK_monat.September - t_Zone_Norm.September) * t_h_rL.September
                                Q_d_ges_geschoss.Oktober = Q_d_ges_geschoss.Oktober + 0.001 * Uwert_Steig * (l_eff_p * (1 / Geschosse)) * (V_HK_monat.Oktober - t_Zone_Norm.Oktober) * t_h_rL.Oktober
                                Q_d_ges_geschoss.November = Q_d_ges_geschoss.November + 0.001 * Uwert_Steig * (l_eff_p * (1 / Geschosse)) * (V_HK_monat.November - t_Zone_Norm.November) * t_h_rL.November
                                Q_d_ges_geschoss.Dezember = Q_d_ges_geschoss.Dezember + 0.001 * Uwert_Steig * (l_eff_p * (1 / Geschosse)) * (V_HK_monat.Dezember - t_Zone_Norm.Dezember) * t_h_rL.Dezember

                            ' Same formula as selection 0, but with the reference temperature
                            ' taken from Nullnummer(20) and no retained share.
                            Case 2 'Leitung verläuft in einer anderen Zone

                                ' The full loss still enters the total, while the retained series
                                ' below is set to zero so none of it counts as staying in the
                                ' zone.
                                Q_d_ges_geschoss.Januar = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Januar - t_Zone_Norm.Januar) * t_h_rL.Januar
                                Q_d_ges_geschoss.Februar = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Februar - t_Zone_Norm.Februar) * t_h_rL.Februar
                                Q_d_ges_geschoss.Maerz = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Maerz - t_Zone_Norm.Maerz) * t_h_rL.Maerz
                                Q_d_ges_geschoss.April = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.April - t_Zone_Norm.April) * t_h_rL.April
                                Q_d_ges_geschoss.Mai = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Mai - t_Zone_Norm.Mai) * t_h_rL.Mai
                                Q_d_ges_geschoss.Juni = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Juni - t_Zone_Norm.Juni) * t_h_rL.Juni
                                Q_d_ges_geschoss.Juli = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Juli - t_Zone_Norm.Juli) * t_h_rL.Juli
                                Q_d_ges_geschoss.August = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.August - t_Zone_Norm.August) * t_h_rL.August
                                Q_d_ges_geschoss.September = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.September - t_Zone_Norm.September) * t_h_rL.September
                                Q_d_ges_geschoss.Oktober = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Oktober - t_Zone_Norm.Oktober) * t_h_rL.Oktober
                                Q_d_ges_geschoss.November = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.November - t_Zone_Norm.November) * t_h_rL.November
                                Q_d_ges_geschoss.Dezember = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Dezember - t_Zone_Norm.Dezember) * t_h_rL.Dezember

                                'skaliert auf 0
                                Q_d_ges_geschoss_c = Nullnummer(0)

                            ' This branch assigns nothing, so for selection 3 the floor
                            ' distribution series and its retained series keep their values from
                            ' declaration.
                            Case 3 'unklar, generell nur ohne Geschossanbindeleitungen zu rechnen, bei zonenübergreifenden Geschossanbindeleitungen wurde diese Auswahl-Option herausgenommen

                        End Select

                    ' For the other network types selections 0, 1 and 2 use the same loss formula
                    ' over the full length; they differ only in the reference temperature chosen
                    ' earlier and in the retained share.
                    Case 1, 2, 3 'alle weiteren Parametrisierungen
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Verteilleitungen_Zone
                            ' Full riser length against t_Zone_Norm, which here is still the
                            ' balance temperature, and the whole loss counted as retained.
                            Case 0 'Leitung verläuft in der selben Zone
                                Q_d_ges_geschoss.Januar = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Januar - t_Zone_Norm.Januar) * t_h_rL.Januar
                                Q_d_ges_geschoss.Februar = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Februar - t_Zone_Norm.Februar) * t_h_rL.Februar
                                Q_d_ges_geschoss.Maerz = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Maerz - t_Zone_Norm.Maerz) * t_h_rL.Maerz
                                Q_d_ges_geschoss.April = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.April - t_Zone_Norm.April) * t_h_rL.April
                                Q_d_ges_geschoss.Mai = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Mai - t_Zone_Norm.Mai) * t_h_rL.Mai
                                Q_d_ges_geschoss.Juni = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Juni - t_Zone_Norm.Juni) * t_h_rL.Juni
                                Q_d_ges_geschoss.Juli = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Juli - t_Zone_Norm.Juli) * t_h_rL.Juli
                                Q_d_ges_geschoss.August = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.August - t_Zone_Norm.August) * t_h_rL.August
                                Q_d_ges_geschoss.September = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.September - t_Zone_Norm.September) * t_h_rL.September
                                Q_d_ges_geschoss.Oktober = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Oktober - t_Zone_Norm.Oktober) * t_h_rL.Oktober
                                Q_d_ges_geschoss.November = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.November - t_Zone_Norm.November) * t_h_rL.November
                                Q_d_ges_geschoss.Dezember = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Dezember - t_Zone_Norm.Dezember) * t_h_rL.Dezember

                                'In der Zone verbleibender Anteil
                                Q_d_ges_geschoss_c = Q_d_ges_geschoss

                            ' Unlike type 0, the partly-in-zone case does not split by floors; the
                            ' full length is referenced to the table temperature from
                            ' Tabelle_20_unbeheizt.
                            Case 1 'Leitung verläuft teils in der selben Zone
                                Q_d_ges_geschoss.Januar = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Januar - t_Zone_Norm.Januar) * t_h_rL.Januar
                                Q_d_ges_geschoss.Februar = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Februar - t_Zone_Norm.Februar) * t_h_rL.Februar
                                Q_d_ges_geschoss.Maerz = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Maerz - t_Zone_Norm.Maerz) * t_h_rL.Maerz
                                Q_d_ges_geschoss.April = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.April - t_Zone_Norm.April) * t_h_rL.April
                                Q_d_ges_geschoss.Mai = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Mai - t_Zone_Norm.Mai) * t_h_rL.Mai
                                Q_d_ges_geschoss.Juni = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Juni - t_Zone_Norm.Juni) * t_h_rL.Juni
                                Q_d_ges_geschoss.Juli = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Juli - t_Zone_Norm.Juli) * t_h_rL.Juli
                                Q_d_ges_geschoss.August = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.August - t_Zone_Norm.August) * t_h_rL.August
                                Q_d_ges_geschoss.September = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.September - t_Zone_Norm.September) * t_h_rL.September
                                Q_d_ges_geschoss.Oktober = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Oktober - t_Zone_Norm.Oktober) * t_h_rL.Oktober
                                Q_d_ges_geschoss.November = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.November - t_Zone_Norm.November) * t_h_rL.November
                                Q_d_ges_geschoss.Dezember = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Dezember - t_Zone_Norm.Dezember) * t_h_rL.Dezember

                                ' For the partly-in-zone case of these types no share of the floor
                                ' loss counts as retained.
                                Q_d_ges_geschoss_c = Nullnummer(0)

                            ' Pipes in another zone: full loss in the total, nothing retained.
                            Case 2 'Leitung verläuft in einer anderen Zone
                                Q_d_ges_geschoss.Januar = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Januar - t_Zone_Norm.Januar) * t_h_rL.Januar
                                Q_d_ges_geschoss.Februar = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Februar - t_Zone_Norm.Februar) * t_h_rL.Februar
                                Q_d_ges_geschoss.Maerz = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Maerz - t_Zone_Norm.Maerz) * t_h_rL.Maerz
                                Q_d_ges_geschoss.April = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.April - t_Zone_Norm.April) * t_h_rL.April
                                Q_d_ges_geschoss.Mai = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Mai - t_Zone_Norm.Mai) * t_h_rL.Mai
                                Q_d_ges_geschoss.Juni = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Juni - t_Zone_Norm.Juni) * t_h_rL.Juni
                                Q_d_ges_geschoss.Juli = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Juli - t_Zone_Norm.Juli) * t_h_rL.Juli
                                Q_d_ges_geschoss.August = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.August - t_Zone_Norm.August) * t_h_rL.August
                                Q_d_ges_geschoss.September = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.September - t_Zone_Norm.September) * t_h_rL.September
                                Q_d_ges_geschoss.Oktober = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Oktober - t_Zone_Norm.Oktober) * t_h_rL.Oktober
                                Q_d_ges_geschoss.November = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.November - t_Zone_Norm.November) * t_h_rL.November
                                Q_d_ges_geschoss.Dezember = 0.001 * Uwert_Steig * l_eff_p * (V_HK_monat.Dezember - t_Zone_Norm.Dezember) * t_h_rL.Dezember

                                'skaliert auf 0
                                Q_d_ges_geschoss_c = Nullnummer(0)
                        End Select
                End Select

                ' Strand loss: A_bez with Uwert_Strang, always against t_i_V and independent of
                ' network type or pipe location.
                Q_d_ges_steig.Januar = 0.001 * Uwert_Strang * A_bez * (V_HK_monat.Januar - t_i_V.Januar) * t_h_rL.Januar
                Q_d_ges_steig.Februar = 0.001 * Uwert_Strang * A_bez * (V_HK_monat.Februar - t_i_V.Februar) * t_h_rL.Februar
                Q_d_ges_steig.Maerz = 0.001 * Uwert_Strang * A_bez * (V_HK_monat.Maerz - t_i_V.Maerz) * t_h_rL.Maerz
                Q_d_ges_steig.April = 0.001 * Uwert_Strang * A_bez * (V_HK_monat.April - t_i_V.April) * t_h_rL.April
                Q_d_ges_steig.Mai = 0.001 * Uwert_Strang * A_bez * (V_HK_monat.Mai - t_i_V.Mai) * t_h_rL.Mai
                Q_d_ges_steig.Juni = 0.001 * Uwert_Strang * A_bez * (V_HK_monat.Juni - t_i_V.Juni) * t_h_rL.Juni
                Q_d_ges_steig.Juli = 0.001 * Uwert_Strang * A_bez * (V_HK_monat.Juli - t_i_V.Juli) * t_h_rL.Juli
                Q_d_ges_steig.August = 0.001 * Uwert_Strang * A_bez * (V_HK_monat.August - t_i_V.August) * t_h_rL.August
                Q_d_ges_steig.September = 0.001 * Uwert_Strang * A_bez * (V_HK_monat.September - t_i_V.September) * t_h_rL.September
                Q_d_ges_steig.Oktober = 0.001 * Uwert_Strang * A_bez * (V_HK_monat.Oktober - t_i_V.Oktober) * t_h_rL.Oktober
                Q_d_ges_steig.November = 0.001 * Uwert_Strang * A_bez * (V_HK_monat.November - t_i_V.November) * t_h_rL.November
                Q_d_ges_steig.Dezember = 0.001 * Uwert_Strang * A_bez * (V_HK_monat.Dezember - t_i_V.Dezember) * t_h_rL.Dezember

                ' The whole strand loss is always counted as retained in the zone.
                Q_d_ges_steig_c = Q_d_ges_steig

                ' Connecting-pipe loss: P_L_anteilig with Uwert_Anbind against t_i_V; zero
                ' whenever .FBH set the length to zero.
                Q_d_ges_anbind.Januar = 0.001 * Uwert_Anbind * P_L_anteilig * (V_HK_monat.Januar - t_i_V.Januar) * t_h_rL.Januar
                Q_d_ges_anbind.Februar = 0.001 * Uwert_Anbind * P_L_anteilig * (V_HK_monat.Februar - t_i_V.Februar) * t_h_rL.Februar
                Q_d_ges_anbind.Maerz = 0.001 * Uwert_Anbind * P_L_anteilig * (V_HK_monat.Maerz - t_i_V.Maerz) * t_h_rL.Maerz
                Q_d_ges_anbind.April = 0.001 * Uwert_Anbind * P_L_anteilig * (V_HK_monat.April - t_i_V.April) * t_h_rL.April
                Q_d_ges_anbind.Mai = 0.001 * Uwert_Anbind * P_L_anteilig * (V_HK_monat.Mai - t_i_V.Mai) * t_h_rL.Mai
                Q_d_ges_anbind.Juni = 0.001 * Uwert_Anbind * P_L_anteilig * (V_HK_monat.Juni - t_i_V.Juni) * t_h_rL.Juni
                Q_d_ges_anbind.Juli = 0.001 * Uwert_Anbind * P_L_anteilig * (V_HK_monat.Juli - t_i_V.Juli) * t_h_rL.Juli
                Q_d_ges_anbind.August = 0.001 * Uwert_Anbind * P_L_anteilig * (V_HK_monat.August - t_i_V.August) * t_h_rL.August
                Q_d_ges_anbind.September = 0.001 * Uwert_Anbind * P_L_anteilig * (V_HK_monat.September - t_i_V.September) * t_h_rL.September
                Q_d_ges_anbind.Oktober = 0.001 * Uwert_Anbind * P_L_anteilig * (V_HK_monat.Oktober - t_i_V.Oktober) * t_h_rL.Oktober
                Q_d_ges_anbind.November = 0.001 * Uwert_Anbind * P_L_anteilig * (V_HK_monat.November - t_i_V.November) * t_h_rL.November
                Q_d_ges_anbind.Dezember = 0.001 * Uwert_Anbind * P_L_anteilig * (V_HK_monat.Dezember - t_i_V.Dezember) * t_h_rL.Dezember

                ' The whole connecting-pipe loss is always counted as retained.
                Q_d_ges_anbind_c = Q_d_ges_anbind

                'Berechnung des gesamten Wärmeverlustes der Wärmeverteilung
                Select Case Nutzung
                    ' The total and retained series are built month by month as plain sums of the
                    ' three sections; nothing is clipped, so a month whose flow temperature is
                    ' below the reference gives a negative contribution.
                    Case VarNutzung.Nutz
                        ' Total distribution loss of the Nutz use, January; the other months
                        ' follow the same sum.
                        .Q_h_d_Normal.Januar = Q_d_ges_geschoss.Januar + Q_d_ges_steig.Januar + Q_d_ges_anbind.Januar
                        .Q_h_d_Normal.Februar = Q_d_ges_geschoss.Februar + Q_d_ges_steig.Februar + Q_d_ges_anbind.Februar
                        .Q_h_d_Normal.Maerz = Q_d_ges_geschoss.Maerz + Q_d_ges_steig.Maerz + Q_d_ges_anbind.Maerz
                        .Q_h_d_Normal.April = Q_d_ges_geschoss.April + Q_d_ges_steig.April + Q_d_ges_anbind.April
                        .Q_h_d_Normal.Mai = Q_d_ges_geschoss.Mai + Q_d_ges_steig.Mai + Q_d_ges_anbind.Mai
                        .Q_h_d_Normal.Juni = Q_d_ges_geschoss.Juni + Q_d_ges_steig.Juni + Q_d_ges_anbind.Juni
                        .Q_h_d_Normal.Juli = Q_d_ges_geschoss.Juli + Q_d_ges_steig.Juli + Q_d_ges_anbind.Juli
                        .Q_h_d_Normal.August = Q_d_ges_geschoss.August + Q_d_ges_steig.August + Q_d_ges_anbind.August
                        .Q_h_d_Normal.September = Q_d_ges_geschoss.September + Q_d_ges_steig.September + Q_d_ges_anbind.September
                        .Q_h_d_Normal.Oktober = Q_d_ges_geschoss.Oktober + Q_d_ges_steig.Oktober + Q_d_ges_anbind.Oktober
                        .Q_h_d_Normal.November = Q_d_ges_geschoss.November + Q_d_ges_steig.November + Q_d_ges_anbind.November
                        .Q_h_d_Normal.Dezember = Q_d_ges_geschoss.Dezember + Q_d_ges_steig.Dezember + Q_d_ges_anbind.Dezember

                        ' Retained share of the Nutz use; it differs from the total only by the
                        ' floor distribution part when that part is not fully retained.
                        .Q_h_d_l_Normal.Januar = Q_d_ges_geschoss_c.Januar + Q_d_ges_steig_c.Januar + Q_d_ges_anbind_c.Januar
                        .Q_h_d_l_Normal.Februar = Q_d_ges_geschoss_c.Februar + Q_d_ges_steig_c.Februar + Q_d_ges_anbind_c.Februar
                        .Q_h_d_l_Normal.Maerz = Q_d_ges_geschoss_c.Maerz + Q_d_ges_steig_c.Maerz + Q_d_ges_anbind_c.Maerz
                        .Q_h_d_l_Normal.April = Q_d_ges_geschoss_c.April + Q_d_ges_steig_c.April + Q_d_ges_anbind_c.April
                        .Q_h_d_l_Normal.Mai = Q_d_ges_geschoss_c.Mai + Q_d_ges_steig_c.Mai + Q_d_ges_anbind_c.Mai
                        .Q_h_d_l_Normal.Juni = Q_d_ges_geschoss_c.Juni + Q_d_ges_steig_c.Juni + Q_d_ges_anbind_c.Juni
                        .Q_h_d_l_Normal.Juli = Q_d_ges_geschoss_c.Juli + Q_d_ges_steig_c.Juli + Q_d_ges_anbind_c.Juli
                        .Q_h_d_l_Normal.August = Q_d_ges_geschoss_c.August + Q_d_ges_steig_c.August + Q_d_ges_anbind_c.August
                        .Q_h_d_l_Normal.September = Q_d_ges_geschoss_c.September + Q_d_ges_steig_c.September + Q_d_ges_anbind_c.September
                        .Q_h_d_l_Normal.Oktober = Q_d_ges_geschoss_c.Oktober + Q_d_ges_steig_c.Oktober + Q_d_ges_anbind_c.Oktober
                        .Q_h_d_l_Normal.November = Q_d_ges_geschoss_c.November + Q_d_ges_steig_c.November + Q_d_ges_anbind_c.November
                        .Q_h_d_l_Normal.Dezember = Q_d_ges_geschoss_c.Dezember + Q_d_ges_steig_c.Dezember + Q_d_ges_anbind_c.Dezember

                    ' Same sums written into the WE result series.
                    Case VarNutzung.WE
                        .Q_h_d_WE.Januar = Q_d_ges_geschoss.Januar + Q_d_ges_steig.Januar + Q_d_ges_anbind.Januar
                        .Q_h_d_WE.Februar = Q_d_ges_geschoss.Februar + Q_d_ges_steig.Februar + Q_d_ges_anbind.Februar
                        .Q_h_d_WE.Maerz = Q_d_ges_geschoss.Maerz + Q_d_ges_steig.Maerz + Q_d_ges_anbind.Maerz
                        .Q_h_d_WE.April = Q_d_ges_geschoss.April + Q_d_ges_steig.April + Q_d_ges_anbind.April
                        .Q_h_d_WE.Mai = Q_d_ges_geschoss.Mai + Q_d_ges_steig.Mai + Q_d_ges_anbind.Mai
                        .Q_h_d_WE.Juni = Q_d_ges_geschoss.Juni + Q_d_ges_steig.Juni + Q_d_ges_anbind.Juni
                        .Q_h_d_WE.Juli = Q_d_ges_geschoss.Juli + Q_d_ges_steig.Juli + Q_d_ges_anbind.Juli
                        .Q_h_d_WE.August = Q_d_ges_geschoss.August + Q_d_ges_steig.August + Q_d_ges_anbind.August
                        .Q_h_d_WE.September = Q_d_ges_geschoss.September + Q_d_ges_steig.September + Q_d_ges_anbind.September
                        .Q_h_d_WE.Oktober = Q_d_ges_geschoss.Oktober + Q_d_ges_steig.Oktober + Q_d_ges_anbind.Oktober
                        .Q_h_d_WE.November = Q_d_ges_geschoss.November + Q_d_ges_steig.November + Q_d_ges_anbind.November
                        .Q_h_d_WE.Dezember = Q_d_ges_geschoss.Dezember + Q_d_ges_steig.Dezember + Q_d_ges_anbind.Dezember

                        .Q_h_d_l_WE.Januar = Q_d_ges_geschoss_c.Januar + Q_d_ges_steig_c.Januar + Q_d_ges_anbind_c.Januar
                        .Q_h_d_l_WE.Februar = Q_d_ges_geschoss_c.Februar + Q_d_ges_steig_c.Februar + Q_d_ges_anbind_c.Februar
                        .Q_h_d_l_WE.Maerz = Q_d_ges_geschoss_c.Maerz + Q_d_ges_steig_c.Maerz + Q_d_ges_anbind_c.Maerz
                        .Q_h_d_l_WE.April = Q_d_ges_geschoss_c.April + Q_d_ges_steig_c.April + Q_d_ges_anbind_c.April
                        .Q_h_d_l_WE.Mai = Q_d_ges_geschoss_c.Mai + Q_d_ges_steig_c.Mai + Q_d_ges_anbind_c.Mai
                        .Q_h_d_l_WE.Juni = Q_d_ges_geschoss_c.Juni + Q_d_ges_steig_c.Juni + Q_d_ges_anbind_c.Juni
                        .Q_h_d_l_WE.Juli = Q_d_ges_geschoss_c.Juli + Q_d_ges_steig_c.Juli + Q_d_ges_anbind_c.Juli
                        .Q_h_d_l_WE.August = Q_d_ges_geschoss_c.August + Q_d_ges_steig_c.August + Q_d_ges_anbind_c.August
                        .Q_h_d_l_WE.September = Q_d_ges_geschoss_c.September + Q_d_ges_steig_c.September + Q_d_ges_anbind_c.September
                        .Q_h_d_l_WE.Oktober = Q_d_ges_geschoss_c.Oktober + Q_d_ges_steig_c.Oktober + Q_d_ges_anbind_c.Oktober
                        .Q_h_d_l_WE.November = Q_d_ges_geschoss_c.November + Q_d_ges_steig_c.November + Q_d_ges_anbind_c.November
                        .Q_h_d_l_WE.Dezember = Q_d_ges_geschoss_c.Dezember + Q_d_ges_steig_c.Dezember + Q_d_ges_anbind_c.Dezember

                End Select

                '-------------------------------Berechnung Energiebedarf elektrische Hilfsenergie-----------------------------
                'Annahme feste Werte f_a und f_p
                Dim f_a As Single
                ' f_a and f_p are weights whose sum is 1 in every case below; they blend a
                ' constant part with a part that grows as the load factor falls.
                Dim f_p As Single

                ' A control selection outside 0..2 leaves both weights at zero, which makes every
                ' monthly pump factor below zero.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Pumpenregelung
                    Case 0 'konstanter Differenzdruck
                        f_a = 0.25
                        f_p = 0.75
                    Case 1 'variabler Differenzdruck
                        f_a = 0.75
                        f_p = 0.25
                    Case 2 'Differenzdruckkonstant mit Wasserstandsdifferenz
                        f_a = 0.9
                        f_p = 0.1
                End Select

                'Annahme Förderzahl 1 = Standard, 2 = optimierte Pumpe
                Dim lambda_f As Single

                ' lambda_f multiplies the pump factor directly, so an optimised pump doubles
                ' v_Pumpe_Heiz.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Auslegung_Heizungspumpe
                    Case 0 'Standard-Pumpe
                        lambda_f = 1
                    Case 1 'optimierte Pumpe
                        lambda_f = 2
                End Select

                'Berechnung wenn Netzform vorhanden
                Dim L_HPF0 As Single
                Dim z As Single
                ' L_HPF0 adds a fixed 10 m for form 0, or the building's length plus width for
                ' forms 1 and 2; z multiplies the monthly pump energy (1 or 3.71).
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Netzform
                    Case 0 'Eintrang-Strangschaltung
                        L_HPF0 = 10
                        z = 1
                    Case 1, 2 'Zweiregister- und Zweileiterschaltung
                        ' Example: Laenge 20, Breite 10 gives L_HPF0 = 30.
                        L_HPF0 = Laenge + Breite
                        z = 3.71
                End Select

                'In der Berechnung der Pumpe wird nur die maximale Heizlast genutzt
                Dim max_Q_L As Single    'Maximale Heizlast für das Jahr
                ' Only January's peak load is used, divided by 1000; 30000 gives max_Q_L = 30.
                max_Q_L = DLL_Zone.Q_h_max.Januar / 1000

                'Leitungslänge für die Pumpenauslegung
                Dim HPF0 As Single
                ' Example for form 0 with Laenge 20, Breite 10, Geschosse 3, Hoehe 3: HPF0 = 2*(20
                ' + 5 + 9 + 10) = 88; for form 1 or 2 the 10 becomes 30, giving 128.
                HPF0 = 2 * (Laenge + Breite / 2 + Geschosse * Hoehe + L_HPF0)

                ' Same share rule as for the pipe lengths: only variant 1 scales HPF0 by
                ' DLL_Anteil / 100.
                Select Case DLL_Anteil_Variante
                    Case 0, 2
                        'ohne Anteil
                    Case 1
                        'Berechnung mit Anteil
                        HPF0 = HPF0 * (DLL_Anteil / 100)
                End Select

                'Berechnung des Volumenstroms
                Dim breite_spreizung As Single   'Breite der Spreizung in der Heizkurve
                ' Difference between the system's flow and return temperatures; it divides the
                ' load in the next step, so equal temperatures make that division undefined.
                breite_spreizung = DLL_Zone.Heizung(DLL_Anlagennummer).Vorlauftemperatur - DLL_Zone.Heizung(DLL_Anlagennummer).Ruecklauftemperatur

                Dim V_HK_m As Single
                ' Example: max_Q_L 30, flow 70 and return 55: 30 / (1.15 * 15) ≈ 1.74.
                V_HK_m = max_Q_L / (1.15 * breite_spreizung)

                'Zuschlag Fußbodenheizung
                Dim Zuschlag_FBH As Single
                ' Underfloor heating adds 25 to the operating pressure sum p_op_hei.
                If .FBH = True Then
                    Zuschlag_FBH = 25
                Else
                    Zuschlag_FBH = 0
                End If

                Dim Q_KGV As Single
                ' The boiler-related surcharge Q_KGV has three outcomes: 20 * V_HK_m² for a small
                ' water content with max_Q_L below 35, 80 for a small water content with larger
                ' loads, and 1 otherwise.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Wasserinhalt_kleiner_150 = True Then

                    ' With V_HK_m 1.74 and max_Q_L 30 this gives Q_KGV = 20 * 3.03 ≈ 60.5.
                    If max_Q_L < 35 Then            'Fälschlicherweise wurde hier 50 angegeben
                        Q_KGV = 20 * (V_HK_m) ^ 2
                    Else
                        Q_KGV = 80
                    End If
                Else
                    ' Systems without a small water content get a constant surcharge of 1.
                    Q_KGV = 1
                End If

                'Berechnung des Teillastzuschlages
                'Für Gas und Ölheizungen ist der Wert zu NULL zu setzen, da der Zuschlag in der jeweiligen Tabelle für die Kesselverluste
                'berücksichtigt
                If DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ >= 125 AndAlso DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ <= 149 Then
                    ' Applied after the branch above, so for generator types 125 to 149 this zero
                    ' overrides any of the three values.
                    Q_KGV = 0
                End If

                Dim Q_ZVV As Single
                ' A heat meter adds a fixed 10 to the operating pressure sum.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Waermemengenzaehler_vorhanden = True Then
                    Q_ZVV = 10
                Else
                    Q_ZVV = 0
                End If

                Dim Q_ZVS As Single
                ' Strand fittings add 1.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Strangamaturen_vorhanden = True Then
                    Q_ZVS = 1
                Else
                    Q_ZVS = 0
                End If

                'Berechnung der operativen Leistung Heizung
                Dim p_op_hei As Single
                ' Example continuing the numbers above with no further surcharges: 0.13*88 + 2 + 0
                ' + 60.5 + 0 + 0 ≈ 73.9.
                p_op_hei = 0.13 * HPF0 + 2 + Zuschlag_FBH + Q_KGV + Q_ZVV + Q_ZVS

                Dim P_nenn_hei As Single
                ' Example: 0.2778 * 73.9 * 1.74 ≈ 35.7; this nominal power feeds both v_Pumpe_Heiz
                ' and the monthly energy diff_L_HPF.
                P_nenn_hei = 0.2778 * p_op_hei * V_HK_m

                'Bestimmung des Volumenstroms in kg/s
                Dim v_Pumpe_Heiz As Single
                ' Smaller nominal powers give larger factors: with 35.7 the root term is
                ' √(200/35.7) ≈ 2.37, so v_Pumpe_Heiz ≈ (1.25 + 2.37) * 1 ≈ 3.62.
                v_Pumpe_Heiz = (1.25 + (200 / P_nenn_hei) ^ 0.5) * lambda_f

                'Berechnung der mittleren relativen Pumpenleistung
                Dim f_Pump As Single

                ' Relative pump power from pump management; a value outside 0..2 leaves f_Pump at
                ' zero, which zeroes the monthly pump energy.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Pumpenmanagement
                    Case 0 'nicht vorhanden
                        f_Pump = 1
                    Case 1 'geschwindigkeitsgeregelte Pumpe vorhanden
                        f_Pump = 0.75
                    Case 2 'Differenzdruck ermittelte Regelung inkl. Volumenstromregelung
                        f_Pump = 0.45
                End Select

                'Berechnung des Zuschläge der Überstromventile inkl. deren Hilfsenergieverbrauch
                Dim beta_h_d As VarErgebnisse
                ' beta_h_d is a working copy of the precomputed monthly load factors of the chosen
                ' use; the copy is raised when overflow valves exist.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Without overflow valves the factors are taken over unchanged.
                        If DLL_Zone.Heizung(DLL_Anlagennummer).Ueberstromventiele_vorhanden = False Then       'Hier wurde Anlagentechnik als Grundlage genommen
                            beta_h_d = .Beta_h_d_Normal
                        Else

                            Dim delta_p_regel As Single
                            ' Fixed control pressure difference used in the overflow valve
                            ' surcharge below.
                            delta_p_regel = 20

                            beta_h_d = .Beta_h_d_Normal

                            ' Each month the remaining gap to 1 is closed by the share 0.02 * .Q_N
                            ' / V_HK_m; example: beta 0.5 with a share of 0.1 becomes 0.5 +
                            ' 0.5*0.1 = 0.55.
                            beta_h_d.Januar = beta_h_d.Januar + (1 - beta_h_d.Januar) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.Februar = beta_h_d.Februar + (1 - beta_h_d.Februar) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.Maerz = beta_h_d.Maerz + (1 - beta_h_d.Maerz) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.April = beta_h_d.April + (1 - beta_h_d.April) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.Mai = beta_h_d.Mai + (1 - beta_h_d.Mai) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.Juni = beta_h_d.Juni + (1 - beta_h_d.Juni) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.Juli = beta_h_d.Juli + (1 - beta_h_d.Juli) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.August = beta_h_d.August + (1 - beta_h_d.August) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.September = beta_h_d.September + (1 - beta_h_d.September) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.Oktober = beta_h_d.Oktober + (1 - beta_h_d.Oktober) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.November = beta_h_d.November + (1 - beta_h_d.November) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.Dezember = beta_h_d.Dezember + (1 - beta_h_d.Dezember) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                        End If
                    Case VarNutzung.WE
                        ' WE branch: same logic applied to the WE load factors.
                        If DLL_Zone.Heizung(DLL_Anlagennummer).Ueberstromventiele_vorhanden = False Then
                            beta_h_d = .Beta_h_d_WE
                        Else

                            Dim delta_p_regel As Single
                            delta_p_regel = 20

                            beta_h_d = .Beta_h_d_WE

                            ' Same monthly surcharge as in the Nutz branch.
                            beta_h_d.Januar = beta_h_d.Januar + (1 - beta_h_d.Januar) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.Februar = beta_h_d.Februar + (1 - beta_h_d.Februar) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.Maerz = beta_h_d.Maerz + (1 - beta_h_d.Maerz) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.April = beta_h_d.April + (1 - beta_h_d.April) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.Mai = beta_h_d.Mai + (1 - beta_h_d.Mai) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.Juni = beta_h_d.Juni + (1 - beta_h_d.Juni) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.Juli = beta_h_d.Juli + (1 - beta_h_d.Juli) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.August = beta_h_d.August + (1 - beta_h_d.August) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.September = beta_h_d.September + (1 - beta_h_d.September) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.Oktober = beta_h_d.Oktober + (1 - beta_h_d.Oktober) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.November = beta_h_d.November + (1 - beta_h_d.November) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                            beta_h_d.Dezember = beta_h_d.Dezember + (1 - beta_h_d.Dezember) * (((delta_p_regel * 0.001 * .Q_N) / (V_HK_m)))
                        End If
                End Select

                'Berechnung der Hilfsenergie
                Dim diff_L_HPF0 As VarErgebnisse
                ' The reciprocal of beta is taken only for positive values; months with zero or
                ' negative beta get a pump factor of zero instead of a division by zero.
                If beta_h_d.Januar > 0 Then
                    ' Example: v_Pumpe_Heiz 3.62, f_a 0.25, f_p 0.75, beta 0.5: 3.62 * (0.25 +
                    ' 0.75 * 2) ≈ 6.33.
                    diff_L_HPF0.Januar = v_Pumpe_Heiz * (f_a + f_p * (beta_h_d.Januar) ^ (-1))
                Else
                    diff_L_HPF0.Januar = 0
                End If
                If beta_h_d.Februar > 0 Then
                    diff_L_HPF0.Februar = v_Pumpe_Heiz * (f_a + f_p * (beta_h_d.Februar) ^ (-1))
                Else
                    diff_L_HPF0.Februar = 0
                End If
                If beta_h_d.Maerz > 0 Then
                    diff_L_HPF0.Maerz = v_Pumpe_Heiz * (f_a + f_p * (beta_h_d.Maerz) ^ (-1))
                Else
                    diff_L_HPF0.Maerz = 0
                End If
                If beta_h_d.April > 0 Then
                    diff_L_HPF0.April = v_Pumpe_Heiz * (f_a + f_p * (beta_h_d.April) ^ (-1))
                Else
                    diff_L_HPF0.April = 0
                End If
                If beta_h_d.Mai > 0 Then
                    diff_L_HPF0.Mai = v_Pumpe_Heiz * (f_a + f_p * (beta_h_d.Mai) ^ (-1))
                Else
                    diff_L_HPF0.Mai = 0
                End If
                If beta_h_d.Juni > 0 Then
                    diff_L_HPF0.Juni = v_Pumpe_Heiz * (f_a + f_p * (beta_h_d.Juni) ^ (-1))
                Else
                    diff_L_HPF0.Juni = 0
                End If
                If beta_h_d.Juli > 0 Then
                    diff_L_HPF0.Juli = v_Pumpe_Heiz * (f_a + f_p * (beta_h_d.Juli) ^ (-1))
                Else
                    diff_L_HPF0.Juli = 0
                End If
                If beta_h_d.August > 0 Then
                    diff_L_HPF0.August = v_Pumpe_Heiz * (f_a + f_p * (beta_h_d.August) ^ (-1))
                Else
                    diff_L_HPF0.August = 0
                End If
                If beta_h_d.September > 0 Then
                    diff_L_HPF0.September = v_Pumpe_Heiz * (f_a + f_p * (beta_h_d.September) ^ (-1))
                Else
                    diff_L_HPF0.September = 0
                End If
                If beta_h_d.Oktober > 0 Then
                    diff_L_HPF0.Oktober = v_Pumpe_Heiz * (f_a + f_p * (beta_h_d.Oktober) ^ (-1))
                Else
                    diff_L_HPF0.Oktober = 0
                End If
                If beta_h_d.November > 0 Then
                    diff_L_HPF0.November = v_Pumpe_Heiz * (f_a + f_p * (beta_h_d.November) ^ (-1))
                Else
                    diff_L_HPF0.November = 0
                End If
                If beta_h_d.Dezember > 0 Then
                    diff_L_HPF0.Dezember = v_Pumpe_Heiz * (f_a + f_p * (beta_h_d.Dezember) ^ (-1))
                Else
                    diff_L_HPF0.Dezember = 0
                End If

                'Energiebedarf pro Jahr unterschiedliche Rohrleitungsverluste abgezogen
                Dim diff_L_HPF As VarErgebnisse

                ' Heating time and operating hours of the chosen use; the heating time scales the
                ' monthly pump energy and both feed the intermittent-operation correction.
                Dim heizzeit As VarErgebnisse
                Dim betriebsstunden As VarErgebnisse

                ' Both series must be prepared before this method runs for the chosen use.
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        heizzeit = DLL_Zone.Heizzeit_Normal
                        betriebsstunden = DLL_Zone.Betriebsstunden_Normal
                    Case VarNutzung.WE
                        heizzeit = DLL_Zone.Heizzeit_WE
                        betriebsstunden = DLL_Zone.Betriebsstunden_WE
                End Select

                'Hier wird der Teil der Stromverbrauchergebnisse nach 6.5.8.2.2
                'ermittelt
                'Heizung und ggf. Heiz-WW müssen außerhalb berechnet werden
                diff_L_HPF.Januar = P_nenn_hei / 1000 * beta_h_d.Januar * ((heizzeit.Januar * f_Pump) * z)
                ' Every month of this block: P_nenn_hei/1000 * beta * heizzeit * f_Pump * z; with
                ' 35.7, beta 0.5, 720 h, f_Pump 1 and z 1 this gives 0.0357 * 0.5 * 720 ≈ 12.9.
                diff_L_HPF.Februar = P_nenn_hei / 1000 * beta_h_d.Februar * ((heizzeit.Februar * f_Pump) * z)
                diff_L_HPF.Maerz = P_nenn_hei / 1000 * beta_h_d.Maerz * ((heizzeit.Maerz * f_Pump) * z)
                diff_L_HPF.April = P_nenn_hei / 1000 * beta_h_d.April * ((heizzeit.April * f_Pump) * z)
                diff_L_HPF.Mai = P_nenn_hei / 1000 * beta_h_d.Mai * ((heizzeit.Mai * f_Pump) * z)
                diff_L_HPF.Juni = P_nenn_hei / 1000 * beta_h_d.Juni * ((heizzeit.Juni * f_Pump) * z)
                diff_L_HPF.Juli = P_nenn_hei / 1000 * beta_h_d.Juli * ((heizzeit.Juli * f_Pump) * z)
                diff_L_HPF.August = P_nenn_hei / 1000 * beta_h_d.August * ((heizzeit.August * f_Pump) * z)
                diff_L_HPF.September = P_nenn_hei / 1000 * beta_h_d.September * ((heizzeit.September * f_Pump) * z)
                diff_L_HPF.Oktober = P_nenn_hei / 1000 * beta_h_d.Oktober * ((heizzeit.Oktober * f_Pump) * z)
                diff_L_HPF.November = P_nenn_hei / 1000 * beta_h_d.November * ((heizzeit.November * f_Pump) * z)
                diff_L_HPF.Dezember = P_nenn_hei / 1000 * beta_h_d.Dezember * ((heizzeit.Dezember * f_Pump) * z)

                'Berechnung monatlicher Energiebedarf pro Monat, unterschiedliche Betriebsstunden abgezogen
                Dim monats_diff_L_HPF As VarErgebnisse
                ' Weight for the hours outside normal operation when intermittent operation is
                ' switched on; remains zero for a type outside 0 and 1.
                Dim intermitt_fakt As Single

                ' For continuous operation the monthly auxiliary energy is the product of the two
                ' factors; example 12.9 * 6.33 ≈ 81.4.
                If DLL_Zone.Heizung(DLL_Anlagennummer).intermittierende_Betriebsweise = False Then
                    ' January product; the other months follow the same pattern.
                    monats_diff_L_HPF.Januar = diff_L_HPF.Januar * diff_L_HPF0.Januar
                    monats_diff_L_HPF.Februar = diff_L_HPF.Februar * diff_L_HPF0.Februar
                    monats_diff_L_HPF.Maerz = diff_L_HPF.Maerz * diff_L_HPF0.Maerz
                    monats_diff_L_HPF.April = diff_L_HPF.April * diff_L_HPF0.April
                    monats_diff_L_HPF.Mai = diff_L_HPF.Mai * diff_L_HPF0.Mai
                    monats_diff_L_HPF.Juni = diff_L_HPF.Juni * diff_L_HPF0.Juni
                    monats_diff_L_HPF.Juli = diff_L_HPF.Juli * diff_L_HPF0.Juli
                    monats_diff_L_HPF.August = diff_L_HPF.August * diff_L_HPF0.August
                    monats_diff_L_HPF.September = diff_L_HPF.September * diff_L_HPF0.September
                    monats_diff_L_HPF.Oktober = diff_L_HPF.Oktober * diff_L_HPF0.Oktober
                    monats_diff_L_HPF.November = diff_L_HPF.November * diff_L_HPF0.November
                    monats_diff_L_HPF.Dezember = diff_L_HPF.Dezember * diff_L_HPF0.Dezember
                Else
                    ' Type 0 gives the off-hours no weight, type 1 gives them 0.6.
                    Select Case DLL_Zone.Heizung(DLL_Anlagennummer).intermittierende_Betriebsweise_Art
                        Case 0
                            ' With weight zero only the operating hours, raised by 3 %, count.
                            intermitt_fakt = 0
                        Case 1
                            ' With 0.6, the off-hours count at 60 % of their length in the
                            ' correction ratio below.
                            intermitt_fakt = 0.6
                    End Select

                    'Rückrechnung auf Betriebstunden
                    If heizzeit.Januar > 0 Then
                        ' Ratio example: betriebsstunden 400, heizzeit 720, factor 0.6: (1.03*400
                        ' + 0.6*320) / 720 ≈ 0.839, applied to the continuous-operation product;
                        ' months with no heating time are not assigned.
                        monats_diff_L_HPF.Januar = diff_L_HPF.Januar * diff_L_HPF0.Januar * ((1.03 * betriebsstunden.Januar + intermitt_fakt * (heizzeit.Januar - betriebsstunden.Januar)) / heizzeit.Januar)
                    End If
                    If heizzeit.Februar > 0 Then
                        monats_diff_L_HPF.Februar = diff_L_HPF.Februar * diff_L_HPF0.Februar * ((1.03 * betriebsstunden.Februar + intermitt_fakt * (heizzeit.Februar - betriebsstunden.Februar)) / heizzeit.Februar)
                    End If
                    If heizzeit.Maerz > 0 Then
                        monats_diff_L_HPF.Maerz = diff_L_HPF.Maerz * diff_L_HPF0.Maerz * ((1.03 * betriebsstunden.Maerz + intermitt_fakt * (heizzeit.Maerz - betriebsstunden.Maerz)) / heizzeit.Maerz)
                    End If
                    If heizzeit.April > 0 Then
                        monats_diff_L_HPF.April = diff_L_HPF.April * diff_L_HPF0.April * ((1.03 * betriebsstunden.April + intermitt_fakt * (heizzeit.April - betriebsstunden.April)) / heizzeit.April)
                    End If
                    If heizzeit.Mai > 0 Then
                        monats_diff_L_HPF.Mai = diff_L_HPF.Mai * diff_L_HPF0.Mai * ((1.03 * betriebsstunden.Mai + intermitt_fakt * (heizzeit.Mai - betriebsstunden.Mai)) / heizzeit.Mai)
                    End If
                    If heizzeit.Juni > 0 Then
                        monats_diff_L_HPF.Juni = diff_L_HPF.Juni * diff_L_HPF0.Juni * ((1.03 * betriebsstunden.Juni + intermitt_fakt * (heizzeit.Juni - betriebsstunden.Juni)) / heizzeit.Juni)
                    End If
                    If heizzeit.Juli > 0 Then
                        monats_diff_L_HPF.Juli = diff_L_HPF.Juli * diff_L_HPF0.Juli * ((1.03 * betriebsstunden.Juli + intermitt_fakt * (heizzeit.Juli - betriebsstunden.Juli)) / heizzeit.Juli)
                    End If
                    If heizzeit.August > 0 Then
                        monats_diff_L_HPF.August = diff_L_HPF.August * diff_L_HPF0.August * ((1.03 * betriebsstunden.August + intermitt_fakt * (heizzeit.August - betriebsstunden.August)) / heizzeit.August)
                    End If
                    If heizzeit.September > 0 Then
                        monats_diff_L_HPF.September = diff_L_HPF.September * diff_L_HPF0.September * ((1.03 * betriebsstunden.September + intermitt_fakt * (heizzeit.September - betriebsstunden.September)) / heizzeit.September)
                    End If
                    If heizzeit.Oktober > 0 Then
                        monats_diff_L_HPF.Oktober = diff_L_HPF.Oktober * diff_L_HPF0.Oktober * ((1.03 * betriebsstunden.Oktober + intermitt_fakt * (heizzeit.Oktober - betriebsstunden.Oktober)) / heizzeit.Oktober)
                    End If
                    If heizzeit.November > 0 Then
                        monats_diff_L_HPF.November = diff_L_HPF.November * diff_L_HPF0.November * ((1.03 * betriebsstunden.November + intermitt_fakt * (heizzeit.November - betriebsstunden.November)) / heizzeit.November)
                    End If
                    If heizzeit.Dezember > 0 Then
                        monats_diff_L_HPF.Dezember = diff_L_HPF.Dezember * diff_L_HPF0.Dezember * ((1.03 * betriebsstunden.Dezember + intermitt_fakt * (heizzeit.Dezember - betriebsstunden.Dezember)) / heizzeit.Dezember)
                    End If
                End If

                'Übernahme der E_l_heiz in die Ergebnisse
                Select Case Nutzung
                    Case VarNutzung.Nutz
                        ' Stores the monthly auxiliary energy of the Nutz use.
                        .Q_h_d_aux_Normal = monats_diff_L_HPF
                    Case VarNutzung.WE
                        ' Stores the monthly auxiliary energy of the WE use.
                        .Q_h_d_aux_WE = monats_diff_L_HPF
                End Select

            Else
                'keine Verteilung vorhanden
                '--------Default Nutz------------
                Select Case Nutzung
                    ' Without a distribution the three Nutz series are set from Nullnummer(0) and
                    ' all length, U-value and pump steps are skipped.
                    Case VarNutzung.Nutz
                        .Q_h_d_Normal = Nullnummer(0)
                        .Q_h_d_l_Normal = Nullnummer(0)
                        .Q_h_d_aux_Normal = Nullnummer(0)

                    ' Same reset for the WE series.
                    Case VarNutzung.WE

                        .Q_h_d_WE = Nullnummer(0)
                        .Q_h_d_l_WE = Nullnummer(0)
                        .Q_h_d_aux_WE = Nullnummer(0)
                End Select
            End If

            End With

        Catch ex As Exception
            ' The error text and stack trace are shown to the user and the method returns without
            ' rethrowing, so callers cannot tell that the results are incomplete.
            MsgBox(ex.Message & "-" & ex.StackTrace)
            Exit Sub
        End Try

    End Sub


End Class
