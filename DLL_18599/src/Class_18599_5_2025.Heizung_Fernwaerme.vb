Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_5_2025

    ''' <summary>
    ''' Fills the district-heating generator results for one usage, normal or weekend, of the
    ''' heating system chosen by DLL_Anlagennummer. The public fields must be set before the call.
    ''' An exception ends the calculation and leaves any results written up to that point in place.
    ''' </summary>
    Public Sub Berechnung_Heizung_Fernwaerme(ByVal Nutzung As VarNutzung)
        ' This is the weight of the station flow temperature in the monthly mix, and the rest (1
        ' minus it) goes to the floored monthly input. As a local it starts at 0 on every call, so
        ' an unmatched station type cannot reuse a weight from an earlier system.
        Dim Wirkungsgrad_Fernwaerme As Single
        ' This holds the insulation coefficient times the cube root of Q_N. This single number
        ' scales every month of whichever usage is written, so a value of 0 here gives 0 for the
        ' whole year.
        Dim Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation As Single
        ' The coefficient picked by station type and insulation class. It stays 0 when either the
        ' station type or the insulation class finds no match.
        Dim Stromkennzahl_nach_Tabelle As Single
        ' These per-month values are subtracted from the mixed temperature in the final formula.
        ' They come from the usage's generator input, or from Tabelle_20_unbeheizt when the
        ' generator zone is unheated.
        Dim Anteil_Original As VarErgebnisse
        ' The per-month input read from V_HK_m_g of the chosen usage. It enters the calculation
        ' only after being raised to at least 20.
        Dim Uebergabestrang_Verlust As VarErgebnisse
        ' The floored copy of the previous array, one value per month. It is the only term of the
        ' mix that changes from month to month.
        Dim Verteilung_Temperatur_V2 As VarErgebnisse
        ' One value for the whole year, set by the station type. For an unknown station type both
        ' it and the weight stay 0, and the mix then equals the floored input, because 0 * 0 + 1 *
        ' V2 = V2.
        Dim Verteilung_Temperatur_V3 As Single
        ' The per-month mixed temperature. All twelve months are computed before either usage
        ' block reads them.
        Dim Ruecklauftemperatur_Raum As VarErgebnisse
        Try
            ' Every member written with a leading dot below reads from or writes to
            ' DLL_Zone_Ergebnisse. The system settings are read through
            ' DLL_Zone.Heizung(DLL_Anlagennummer), which the caller must set to a valid index
            ' before the call.
            With DLL_Zone_Ergebnisse
                ' Only Nutz and WE select inputs, and every output below is likewise written only
                ' for these two values.
                If Nutzung = VarNutzung.Nutz Then
                    ' This reads the class-level field for normal use. When the generator zone is
                    ' unheated, the table lookup a few lines further down overwrites it.
                    Anteil_Original = DLL_v_i_Erzeuger_Normal
                    ' This per-usage temperature is floored at 20 before the mixing step, so lower
                    ' values never reach the mix.
                    Uebergabestrang_Verlust = .V_HK_m_g_Normal
                End If

                ' This is a separate If rather than ElseIf. The two tests cannot both hold, so at
                ' most one usage's inputs are loaded, and with any other Nutzung neither block
                ' runs.
                If Nutzung = VarNutzung.WE Then
                    Anteil_Original = DLL_v_i_Erzeuger_WE
                    Uebergabestrang_Verlust = .V_HK_m_g_WE
                End If

                ' Must follow the Nutzung assignments. For an unheated generator zone the table
                ' result replaces the per-usage input, for normal and weekend use alike.
                If DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Zone = VarBeheizt.unbeheizt Then Anteil_Original = Tabelle_20_unbeheizt()

                ' Only district heating is calculated here. For any other generator type the
                ' method leaves the results untouched.
                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Typ
                    ' Erzeuger_Typ is compared here with a VarWaermeverteilung member. The
                    ' coefficient lookup, the mixing, the monthly results, the auxiliary energy
                    ' and the station losses all sit inside this one case.
                    Case VarWaermeverteilung.Fernwaerme
                        ' Each station type fixes the flow temperature, the mixing weight and, per
                        ' insulation class, the coefficient. An unmatched station type or
                        ' insulation class leaves these at zero, so the coefficient product is
                        ' zero and every month's result is zero.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Fernwaerme_Hausstation
                            ' Flow temperature 105 with weight 0.6 gives a mix of 63 plus 0.4
                            ' times the floored input. For example, an input of 50 gives 63 + 20 =
                            ' 83.
                            Case VarFernwaerme_Hausstation.Hausstation_ohne_Pumpe_Differenzdruck_Regelung_Anlage_ohne_Fordervolumenregeling_fuer_Thermische_Solaranlagen
                                Verteilung_Temperatur_V3 = 105
                                Wirkungsgrad_Fernwaerme = 0.6
                                ' In each station type the coefficient rises from class A to class
                                ' D. For any given class it also falls from this first station
                                ' type down to the last one listed, for example class A goes 3.5,
                                ' 3.1, 2.8, 2.6.
                                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse
                                    Case Fernwaerme_Daemmklasse.Daemmklasse_A : Stromkennzahl_nach_Tabelle = 3.5
                                    Case Fernwaerme_Daemmklasse.Daemmklasse_B : Stromkennzahl_nach_Tabelle = 4
                                    Case Fernwaerme_Daemmklasse.Daemmklasse_C : Stromkennzahl_nach_Tabelle = 4.4
                                    Case Fernwaerme_Daemmklasse.Daemmklasse_D : Stromkennzahl_nach_Tabelle = 4.9
                                End Select
                            ' Flow temperature 150 with weight 0.4 gives a mix of 60 plus 0.6
                            ' times the floored input. At the floor of 20 that is 60 + 12 = 72.
                            Case VarFernwaerme_Hausstation.Hausstation_mit_Pumpe_mit_Drehzahlregelung
                                Verteilung_Temperatur_V3 = 150
                                Wirkungsgrad_Fernwaerme = 0.4
                                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse
                                    Case Fernwaerme_Daemmklasse.Daemmklasse_A : Stromkennzahl_nach_Tabelle = 3.1
                                    Case Fernwaerme_Daemmklasse.Daemmklasse_B : Stromkennzahl_nach_Tabelle = 3.5
                                    Case Fernwaerme_Daemmklasse.Daemmklasse_C : Stromkennzahl_nach_Tabelle = 3.9
                                    Case Fernwaerme_Daemmklasse.Daemmklasse_D : Stromkennzahl_nach_Tabelle = 4.3
                                End Select
                            ' Flow temperature 110 with weight 0.5 splits the mix evenly. At the
                            ' floor of 20 that is 55 + 0.5 * 20 = 65, and an input of 40 gives 75.
                            Case VarFernwaerme_Hausstation.Hausstation_mit_Pumpe_mit_Differenzdruck_Regelung_Anlage_mit_Fordervolumenregelung_fuer_Thermische_Solaranlagen_
                                Verteilung_Temperatur_V3 = 110
                                Wirkungsgrad_Fernwaerme = 0.5
                                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse
                                    Case Fernwaerme_Daemmklasse.Daemmklasse_A : Stromkennzahl_nach_Tabelle = 2.8
                                    Case Fernwaerme_Daemmklasse.Daemmklasse_B : Stromkennzahl_nach_Tabelle = 3.2
                                    Case Fernwaerme_Daemmklasse.Daemmklasse_C : Stromkennzahl_nach_Tabelle = 3.5
                                    Case Fernwaerme_Daemmklasse.Daemmklasse_D : Stromkennzahl_nach_Tabelle = 3.9
                                End Select
                            ' This type has the highest flow temperature, 180, with weight 0.4. At
                            ' the floor of 20 that gives 72 + 0.6 * 20 = 84, the largest mixed
                            ' temperature of the four types.
                            Case VarFernwaerme_Hausstation.Hausstation_mit_Pumpe_mit_Differenzdruckregelung
                                Verteilung_Temperatur_V3 = 180
                                Wirkungsgrad_Fernwaerme = 0.4
                                Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Fernwaerme_Daemmklasse
                                    Case Fernwaerme_Daemmklasse.Daemmklasse_A : Stromkennzahl_nach_Tabelle = 2.6
                                    Case Fernwaerme_Daemmklasse.Daemmklasse_B : Stromkennzahl_nach_Tabelle = 3
                                    Case Fernwaerme_Daemmklasse.Daemmklasse_C : Stromkennzahl_nach_Tabelle = 3.3
                                    Case Fernwaerme_Daemmklasse.Daemmklasse_D : Stromkennzahl_nach_Tabelle = 3.7
                                End Select
                        End Select

                        ' Coefficient times the cube root of Q_N; for example coefficient 4 with
                        ' Q_N 1000 gives 4 * 10 = 40. A Q_N of 0 gives 0. A negative Q_N makes
                        ' Math.Pow return NaN, which then carries into every month.
                        Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation = Stromkennzahl_nach_Tabelle * Math.Pow(.Q_N, 1 / 3) 'Tabelle_Fernwaerme_Gradtagszahl_Temperatur

                        'Mindestens 20 °C ansetzen
                        Verteilung_Temperatur_V2.Januar = Math.Max(Uebergabestrang_Verlust.Januar, 20)
                        ' Math.Max keeps the larger of the two values. An input of 15 becomes 20
                        ' and an input of 35 stays 35, and every month gets the same floor.
                        Verteilung_Temperatur_V2.Februar = Math.Max(Uebergabestrang_Verlust.Februar, 20)
                        Verteilung_Temperatur_V2.Maerz = Math.Max(Uebergabestrang_Verlust.Maerz, 20)
                        Verteilung_Temperatur_V2.April = Math.Max(Uebergabestrang_Verlust.April, 20)
                        Verteilung_Temperatur_V2.Mai = Math.Max(Uebergabestrang_Verlust.Mai, 20)
                        Verteilung_Temperatur_V2.Juni = Math.Max(Uebergabestrang_Verlust.Juni, 20)
                        Verteilung_Temperatur_V2.Juli = Math.Max(Uebergabestrang_Verlust.Juli, 20)
                        Verteilung_Temperatur_V2.August = Math.Max(Uebergabestrang_Verlust.August, 20)
                        Verteilung_Temperatur_V2.September = Math.Max(Uebergabestrang_Verlust.September, 20)
                        Verteilung_Temperatur_V2.Oktober = Math.Max(Uebergabestrang_Verlust.Oktober, 20)
                        Verteilung_Temperatur_V2.November = Math.Max(Uebergabestrang_Verlust.November, 20)
                        Verteilung_Temperatur_V2.Dezember = Math.Max(Uebergabestrang_Verlust.Dezember, 20)

                        'Mischung Heizkörper Übergabestation Verteilpumpe Primärkreis
                        Ruecklauftemperatur_Raum.Januar = Verteilung_Temperatur_V3 * Wirkungsgrad_Fernwaerme + (1 - Wirkungsgrad_Fernwaerme) * Verteilung_Temperatur_V2.Januar
                        ' Every month is a weighted mean of the station temperature and the
                        ' floored return; for example 105 * 0.6 + (1 - 0.6) * 20 = 63 + 8 = 71.
                        Ruecklauftemperatur_Raum.Februar = Verteilung_Temperatur_V3 * Wirkungsgrad_Fernwaerme + (1 - Wirkungsgrad_Fernwaerme) * Verteilung_Temperatur_V2.Februar
                        ' Flow temperature and weight are fixed for the year, so months differ
                        ' only through the floored input. With the 150 / 0.4 station type, an
                        ' input of 35 gives 60 + 0.6 * 35 = 81.
                        Ruecklauftemperatur_Raum.Maerz = Verteilung_Temperatur_V3 * Wirkungsgrad_Fernwaerme + (1 - Wirkungsgrad_Fernwaerme) * Verteilung_Temperatur_V2.Maerz
                        Ruecklauftemperatur_Raum.April = Verteilung_Temperatur_V3 * Wirkungsgrad_Fernwaerme + (1 - Wirkungsgrad_Fernwaerme) * Verteilung_Temperatur_V2.April
                        Ruecklauftemperatur_Raum.Mai = Verteilung_Temperatur_V3 * Wirkungsgrad_Fernwaerme + (1 - Wirkungsgrad_Fernwaerme) * Verteilung_Temperatur_V2.Mai
                        Ruecklauftemperatur_Raum.Juni = Verteilung_Temperatur_V3 * Wirkungsgrad_Fernwaerme + (1 - Wirkungsgrad_Fernwaerme) * Verteilung_Temperatur_V2.Juni
                        Ruecklauftemperatur_Raum.Juli = Verteilung_Temperatur_V3 * Wirkungsgrad_Fernwaerme + (1 - Wirkungsgrad_Fernwaerme) * Verteilung_Temperatur_V2.Juli
                        Ruecklauftemperatur_Raum.August = Verteilung_Temperatur_V3 * Wirkungsgrad_Fernwaerme + (1 - Wirkungsgrad_Fernwaerme) * Verteilung_Temperatur_V2.August
                        Ruecklauftemperatur_Raum.September = Verteilung_Temperatur_V3 * Wirkungsgrad_Fernwaerme + (1 - Wirkungsgrad_Fernwaerme) * Verteilung_Temperatur_V2.September
                        Ruecklauftemperatur_Raum.Oktober = Verteilung_Temperatur_V3 * Wirkungsgrad_Fernwaerme + (1 - Wirkungsgrad_Fernwaerme) * Verteilung_Temperatur_V2.Oktober
                        Ruecklauftemperatur_Raum.November = Verteilung_Temperatur_V3 * Wirkungsgrad_Fernwaerme + (1 - Wirkungsgrad_Fernwaerme) * Verteilung_Temperatur_V2.November
                        Ruecklauftemperatur_Raum.Dezember = Verteilung_Temperatur_V3 * Wirkungsgrad_Fernwaerme + (1 - Wirkungsgrad_Fernwaerme) * Verteilung_Temperatur_V2.Dezember

                        ' Only the block matching Nutzung writes results. The other usage's fields
                        ' in DLL_Zone_Ergebnisse keep whatever they held before.
                        If Nutzung = VarNutzung.Nutz Then
                            ' Each month is the coefficient times the gap between the mixed
                            ' temperature and the reference input, scaled by the month's share of
                            ' a 365-day year. Example: 40 * (71 - 20) * 31 / 365 ≈ 173.3. Nothing
                            ' clamps the gap, so a reference above the mixed temperature yields a
                            ' negative month.
                            .Q_h_g_Normal.Januar = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.Januar - Anteil_Original.Januar) * Konstante.Anzahl_Tage.Januar / 365
                            ' Each month uses its own day count from Konstante.Anzahl_Tage over a
                            ' fixed 365. For February with 28 days, coefficient 40 and a gap of
                            ' 51, the result is 40 * 51 * 28 / 365 ≈ 156.5.
                            .Q_h_g_Normal.Februar = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.Februar - Anteil_Original.Februar) * Konstante.Anzahl_Tage.Februar / 365
                            .Q_h_g_Normal.Maerz = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.Maerz - Anteil_Original.Maerz) * Konstante.Anzahl_Tage.Maerz / 365
                            .Q_h_g_Normal.April = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.April - Anteil_Original.April) * Konstante.Anzahl_Tage.April / 365
                            .Q_h_g_Normal.Mai = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.Mai - Anteil_Original.Mai) * Konstante.Anzahl_Tage.Mai / 365
                            .Q_h_g_Normal.Juni = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.Juni - Anteil_Original.Juni) * Konstante.Anzahl_Tage.Juni / 365
                            .Q_h_g_Normal.Juli = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.Juli - Anteil_Original.Juli) * Konstante.Anzahl_Tage.Juli / 365
                            .Q_h_g_Normal.August = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.August - Anteil_Original.August) * Konstante.Anzahl_Tage.August / 365
                            .Q_h_g_Normal.September = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.September - Anteil_Original.September) * Konstante.Anzahl_Tage.September / 365
                            .Q_h_g_Normal.Oktober = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.Oktober - Anteil_Original.Oktober) * Konstante.Anzahl_Tage.Oktober / 365
                            .Q_h_g_Normal.November = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.November - Anteil_Original.November) * Konstante.Anzahl_Tage.November / 365
                            .Q_h_g_Normal.Dezember = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.Dezember - Anteil_Original.Dezember) * Konstante.Anzahl_Tage.Dezember / 365

                            ' Months whose demand share is at most 1, including exactly 1 and 0,
                            ' are set to zero. The exception is a generator shared with hot water
                            ' where the heating share is computed; there the computed values
                            ' stand.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).gleicher_Erzeuger_wie_Trinkwarmwasser
                                Case VarGleicherErzeugerTWW.Ja_aber_gesonderte_Stromzaehlung, VarGleicherErzeugerTWW.Nein
                                    ' The test reads the heating demand share, not the computed
                                    ' result. A share of 1.5 keeps the computed month, while a
                                    ' share of 1, 0 or any negative value clears it.
                                    If .Q_h_b_Anteil_Normal.Januar <= 1 Then .Q_h_g_Normal.Januar = 0
                                    If .Q_h_b_Anteil_Normal.Februar <= 1 Then .Q_h_g_Normal.Februar = 0
                                    If .Q_h_b_Anteil_Normal.Maerz <= 1 Then .Q_h_g_Normal.Maerz = 0
                                    If .Q_h_b_Anteil_Normal.April <= 1 Then .Q_h_g_Normal.April = 0
                                    If .Q_h_b_Anteil_Normal.Mai <= 1 Then .Q_h_g_Normal.Mai = 0
                                    If .Q_h_b_Anteil_Normal.Juni <= 1 Then .Q_h_g_Normal.Juni = 0
                                    If .Q_h_b_Anteil_Normal.Juli <= 1 Then .Q_h_g_Normal.Juli = 0
                                    If .Q_h_b_Anteil_Normal.August <= 1 Then .Q_h_g_Normal.August = 0
                                    If .Q_h_b_Anteil_Normal.September <= 1 Then .Q_h_g_Normal.September = 0
                                    If .Q_h_b_Anteil_Normal.Oktober <= 1 Then .Q_h_g_Normal.Oktober = 0
                                    If .Q_h_b_Anteil_Normal.November <= 1 Then .Q_h_g_Normal.November = 0
                                    If .Q_h_b_Anteil_Normal.Dezember <= 1 Then .Q_h_g_Normal.Dezember = 0
                                ' This case is empty, so the computed months stand. A value not
                                ' listed in either case also skips the clearing and keeps them.
                                Case VarGleicherErzeugerTWW.Ja_und_Heizungsanteil_berechnen
                            End Select
                        End If

                        ' This uses the same formula as the normal block. The mixed temperatures
                        ' here come from V_HK_m_g_WE, and the subtracted values come from
                        ' DLL_v_i_Erzeuger_WE or the unheated table.
                        If Nutzung = VarNutzung.WE Then
                            ' Only the weekend results are written here. Q_h_g_Normal keeps
                            ' whatever an earlier call for normal use stored.
                            .Q_h_g_WE.Januar = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.Januar - Anteil_Original.Januar) * Konstante.Anzahl_Tage.Januar / 365
                            .Q_h_g_WE.Februar = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.Februar - Anteil_Original.Februar) * Konstante.Anzahl_Tage.Februar / 365
                            .Q_h_g_WE.Maerz = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.Maerz - Anteil_Original.Maerz) * Konstante.Anzahl_Tage.Maerz / 365
                            .Q_h_g_WE.April = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.April - Anteil_Original.April) * Konstante.Anzahl_Tage.April / 365
                            .Q_h_g_WE.Mai = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.Mai - Anteil_Original.Mai) * Konstante.Anzahl_Tage.Mai / 365
                            .Q_h_g_WE.Juni = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.Juni - Anteil_Original.Juni) * Konstante.Anzahl_Tage.Juni / 365
                            .Q_h_g_WE.Juli = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.Juli - Anteil_Original.Juli) * Konstante.Anzahl_Tage.Juli / 365
                            .Q_h_g_WE.August = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.August - Anteil_Original.August) * Konstante.Anzahl_Tage.August / 365
                            .Q_h_g_WE.September = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.September - Anteil_Original.September) * Konstante.Anzahl_Tage.September / 365
                            .Q_h_g_WE.Oktober = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.Oktober - Anteil_Original.Oktober) * Konstante.Anzahl_Tage.Oktober / 365
                            .Q_h_g_WE.November = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.November - Anteil_Original.November) * Konstante.Anzahl_Tage.November / 365
                            .Q_h_g_WE.Dezember = Tabelle_Fernwaerme_Gradtagszahl_Temperatur_Uebergabestation * (Ruecklauftemperatur_Raum.Dezember - Anteil_Original.Dezember) * Konstante.Anzahl_Tage.Dezember / 365

                            ' Same zeroing rule as for normal use, applied to the weekend demand
                            ' share.
                            Select Case DLL_Zone.Heizung(DLL_Anlagennummer).gleicher_Erzeuger_wie_Trinkwarmwasser
                                Case VarGleicherErzeugerTWW.Ja_aber_gesonderte_Stromzaehlung, VarGleicherErzeugerTWW.Nein
                                    ' The test uses Q_h_b_Anteil_WE, so weekend months are cleared
                                    ' independently of the normal months. A month can be cleared
                                    ' here while the same month of normal use keeps its value.
                                    If .Q_h_b_Anteil_WE.Januar <= 1 Then .Q_h_g_WE.Januar = 0
                                    If .Q_h_b_Anteil_WE.Februar <= 1 Then .Q_h_g_WE.Februar = 0
                                    If .Q_h_b_Anteil_WE.Maerz <= 1 Then .Q_h_g_WE.Maerz = 0
                                    If .Q_h_b_Anteil_WE.April <= 1 Then .Q_h_g_WE.April = 0
                                    If .Q_h_b_Anteil_WE.Mai <= 1 Then .Q_h_g_WE.Mai = 0
                                    If .Q_h_b_Anteil_WE.Juni <= 1 Then .Q_h_g_WE.Juni = 0
                                    If .Q_h_b_Anteil_WE.Juli <= 1 Then .Q_h_g_WE.Juli = 0
                                    If .Q_h_b_Anteil_WE.August <= 1 Then .Q_h_g_WE.August = 0
                                    If .Q_h_b_Anteil_WE.September <= 1 Then .Q_h_g_WE.September = 0
                                    If .Q_h_b_Anteil_WE.Oktober <= 1 Then .Q_h_g_WE.Oktober = 0
                                    If .Q_h_b_Anteil_WE.November <= 1 Then .Q_h_g_WE.November = 0
                                    If .Q_h_b_Anteil_WE.Dezember <= 1 Then .Q_h_g_WE.Dezember = 0
                                ' This case is empty, as in the normal block, so the weekend
                                ' months computed above stand.
                                Case VarGleicherErzeugerTWW.Ja_und_Heizungsanteil_berechnen
                            End Select
                        End If

                        ' Auxiliary energy depends only on the flow-temperature control mode, not
                        ' on the monthly results. Any other mode leaves the earlier value in
                        ' place.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Fernwaerme_Vorlauftemperaturregelung
                            ' Constant control passes 10 to Nullnummer and weather-compensated
                            ' control passes 0. Only the auxiliary result of the chosen usage is
                            ' replaced.
                            Case Fernwaerme_Vorlauftemperaturregelung.konstant
                                If Nutzung = VarNutzung.Nutz Then .Q_h_g_aux_Normal = Nullnummer(10)
                                If Nutzung = VarNutzung.WE Then .Q_h_g_aux_WE = Nullnummer(10)
                            ' The auxiliary result does not depend on the station type, the
                            ' insulation class or the monthly temperatures. Only this control
                            ' setting and Nutzung decide it.
                            Case Fernwaerme_Vorlauftemperaturregelung.witterungsgefuehrt
                                If Nutzung = VarNutzung.Nutz Then .Q_h_g_aux_Normal = Nullnummer(0)
                                If Nutzung = VarNutzung.WE Then .Q_h_g_aux_WE = Nullnummer(0)
                        End Select

                        ' Runs after the zeroing above, so months cleared for low demand also
                        ' carry zero station losses. With a house station the losses equal the
                        ' generator result itself; without one they are zero.
                        Select Case DLL_Zone.Heizung(DLL_Anlagennummer).Erzeuger_Fernwaerme_Hausuebergabestation
                            ' The losses are taken from the finished generator result. Any change
                            ' made to Q_h_g above, including the clearing of low-demand months,
                            ' therefore also appears in the losses.
                            Case Fernwaerme_Hausuebergabestation.vorhanden
                                If Nutzung = VarNutzung.Nutz Then .Q_h_g_l_Normal = .Q_h_g_Normal
                                If Nutzung = VarNutzung.WE Then .Q_h_g_l_WE = .Q_h_g_WE
                            ' With no station, the losses of the chosen usage are replaced. Any
                            ' other value of Erzeuger_Fernwaerme_Hausuebergabestation leaves the
                            ' earlier losses of both usages untouched.
                            Case Fernwaerme_Hausuebergabestation.nicht_vorhanden
                                If Nutzung = VarNutzung.Nutz Then .Q_h_g_l_Normal = Nullnummer(0)
                                If Nutzung = VarNutzung.WE Then .Q_h_g_l_WE = Nullnummer(0)
                        End Select
                End Select

            End With

        Catch ex As Exception
            ' A bare Throw rethrows the caught exception with its original stack trace. Nothing is
            ' logged or rolled back, so the Catch adds no handling of its own.
            Throw
        End Try
    End Sub

End Class
