' Computes monthly and annual energy demands for a zone's server room and commercial room areas,
' for either normal use or dwelling use, and writes them into the results record in
' DLL_Zone_Ergebnisse. Berechnung reads room flags, floor areas and balance shares from DLL_Zone,
' and day counts and one factor entry from Konstante, so all three public fields must be assigned
' before it runs. For the chosen usage it zeros that usage's result series and accumulates an
' area-based primary demand (Q_c_p) month by month. It derives the Q_c_f_BW series from Q_c_p
' using the factor pair at index 10, and then the Q_c_f_HW series from Q_c_f_BW. Nullnummer,
' Berechnung_Heizwert and Jahressumme are the per-series helpers for filling, dividing and annual
' totals, and Berechnung_EE_Klassen is invoked last.
Imports DLL_Structure.Class_Structure

''' <summary>
''' The class keeps all state in public fields, so the results of one call stay in
''' DLL_Zone_Ergebnisse until a later call for the same usage overwrites them.
''' </summary>
Public Class Class_18599_7_2018_EZM
    ''' <summary>
    ''' Supplies Anzahl_Tage for each month and the Primaerenergiefaktor array; Berechnung indexes
    ''' entry 10, so the array must reach at least that index.
    ''' </summary>
    Public Konstante As VarKonstante
    ''' <summary>
    ''' Input record: Berechnung reads the room flags, areas, Bilanzanteil_Normal and
    ''' Bilanzanteil_WE from it, and copies its Q_c_b series into the results.
    ''' </summary>
    Public DLL_Zone As VarZonen
    ''' <summary>
    ''' Output record: each Berechnung call rewrites both Q_c_b copies plus only the series of the
    ''' chosen usage.
    ''' </summary>
    Public DLL_Zone_Ergebnisse As VarKlimaErgebnisse
    ''' <summary>
    ''' Each long name has the same value as its short name, so Case VarNutzung.Nutz also matches
    ''' Normalnutzung and Case VarNutzung.WE also matches Wohnungsnutzung. A value other than 1 or 2
    ''' reaches no Case.
    ''' </summary>
    Public Enum VarNutzung As Long
        Nutz = 1
        Normalnutzung = Nutz
        WE = 2
        Wohnungsnutzung = WE
    End Enum

    Public DLL_Referenzgebaeude As Boolean = False

    ''' <summary>
    ''' Has no statements, so calling it leaves all fields and results unchanged.
    ''' </summary>
    Public Sub Clear()
    End Sub

    ''' <summary>
    ''' Fills the results for one usage per call. To get both normal-use and dwelling-use values, a
    ''' caller runs it once with each value, in either order, because each branch resets only its
    ''' own series.
    ''' </summary>
    Public Sub Berechnung(ByVal Nutzung As VarNutzung)
        ' Inside this block a leading dot refers to DLL_Zone, except inside the nested With
        ' DLL_Zone_Ergebnisse blocks, where it refers to the results record.
        With DLL_Zone

            ' Both Q_c_b series are copied regardless of Nutzung, even when the value matches no
            ' Case.
            DLL_Zone_Ergebnisse.Q_c_b_Normal = DLL_Zone.Q_c_b_Normal
            DLL_Zone_Ergebnisse.Q_c_b_WE = DLL_Zone.Q_c_b_WE

            Select Case Nutzung
                Case VarNutzung.Nutz
                    ' Resetting the three normal-use series first means a zone with neither room
                    ' flag ends with zeros, Jahr included. It also keeps a repeated call from
                    ' adding onto an earlier result.
                    DLL_Zone_Ergebnisse.Q_c_f_BW_Normal = Nullnummer(0)      'Endenergiebedarf
                    DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = Nullnummer(0)      'Endenergiebedarf
                    DLL_Zone_Ergebnisse.Q_c_p_Normal = Nullnummer(0)         'Primärenergiebedarf

                    If .Serverraum_vorhanden = True Then
                        ' Each month gets 650 per unit area per year, spread by day count and
                        ' weighted by the normal-use share. For an area of 20, a 31-day January
                        ' and a share of 0.5: 650 × 20 / 365 × 31 × 0.5 ≈ 552.05. If the twelve
                        ' day counts add up to 365, the year totals 650 × area × share.
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Januar = DLL_Zone_Ergebnisse.Q_c_p_Normal.Januar + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Januar * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Februar = DLL_Zone_Ergebnisse.Q_c_p_Normal.Februar + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Februar * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Maerz = DLL_Zone_Ergebnisse.Q_c_p_Normal.Maerz + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Maerz * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.April = DLL_Zone_Ergebnisse.Q_c_p_Normal.April + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.April * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Mai = DLL_Zone_Ergebnisse.Q_c_p_Normal.Mai + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Mai * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Juni = DLL_Zone_Ergebnisse.Q_c_p_Normal.Juni + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Juni * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Juli = DLL_Zone_Ergebnisse.Q_c_p_Normal.Juli + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Juli * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.August = DLL_Zone_Ergebnisse.Q_c_p_Normal.August + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.August * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.September = DLL_Zone_Ergebnisse.Q_c_p_Normal.September + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.September * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Oktober = DLL_Zone_Ergebnisse.Q_c_p_Normal.Oktober + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Oktober * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.November = DLL_Zone_Ergebnisse.Q_c_p_Normal.November + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.November * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Dezember = DLL_Zone_Ergebnisse.Q_c_p_Normal.Dezember + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Dezember * DLL_Zone.Bilanzanteil_Normal
                        ' Jahr is recomputed from the twelve months because Nullnummer left it at
                        ' zero.
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_p_Normal)

                        ' Both factors come from entry 10 of the factor table. They are declared
                        ' inside this If, so the Gewerberaum block below declares its own copies.
                        Dim fHS_HI_Diesel As Single = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                        Dim Faktor_PEGes_Diesel As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                        With DLL_Zone_Ergebnisse
                            ' Dividing by PE / fHS_HI is the same as multiplying by fHS_HI / PE.
                            ' With primary 1200, a PE factor of 1.2 and fHS_HI of 1.06, the month
                            ' gets 1200 × 1.06 / 1.2 = 1060. A zero PE factor makes the divisor
                            ' zero, and the Single division then yields infinity or NaN instead of
                            ' throwing.
                            .Q_c_f_BW_Normal.Januar = .Q_c_f_BW_Normal.Januar + .Q_c_p_Normal.Januar / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.Februar = .Q_c_f_BW_Normal.Februar + .Q_c_p_Normal.Februar / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.Maerz = .Q_c_f_BW_Normal.Maerz + .Q_c_p_Normal.Maerz / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.April = .Q_c_f_BW_Normal.April + .Q_c_p_Normal.April / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.Mai = .Q_c_f_BW_Normal.Mai + .Q_c_p_Normal.Mai / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.Juni = .Q_c_f_BW_Normal.Juni + .Q_c_p_Normal.Juni / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.Juli = .Q_c_f_BW_Normal.Juli + .Q_c_p_Normal.Juli / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.August = .Q_c_f_BW_Normal.August + .Q_c_p_Normal.August / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.September = .Q_c_f_BW_Normal.September + .Q_c_p_Normal.September / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.Oktober = .Q_c_f_BW_Normal.Oktober + .Q_c_p_Normal.Oktober / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.November = .Q_c_f_BW_Normal.November + .Q_c_p_Normal.November / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.Dezember = .Q_c_f_BW_Normal.Dezember + .Q_c_p_Normal.Dezember / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                        End With

                        ' Berechnung_Heizwert divides each month by fHS_HI, so with the numbers
                        ' above 1060 / 1.06 = 1000, which is primary divided by the PE factor
                        ' alone. It replaces the whole Q_c_f_HW series, Jahr included.
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_BW_Normal)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_Normal, fHS_HI_Diesel)

                    End If

                    ' Adds to the same primary series the server room block may already have
                    ' filled, so with both rooms present Q_c_p_Normal holds their sum. The rate
                    ' here is 50 instead of 650 per unit area and year; for example, 50 × 20 / 365
                    ' × 28 × 1 ≈ 76.71 for a 28-day month.
                    If .Gewerberaum_vorhanden = True Then
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Januar = DLL_Zone_Ergebnisse.Q_c_p_Normal.Januar + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Januar * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Februar = DLL_Zone_Ergebnisse.Q_c_p_Normal.Februar + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Februar * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Maerz = DLL_Zone_Ergebnisse.Q_c_p_Normal.Maerz + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Maerz * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.April = DLL_Zone_Ergebnisse.Q_c_p_Normal.April + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.April * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Mai = DLL_Zone_Ergebnisse.Q_c_p_Normal.Mai + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Mai * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Juni = DLL_Zone_Ergebnisse.Q_c_p_Normal.Juni + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Juni * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Juli = DLL_Zone_Ergebnisse.Q_c_p_Normal.Juli + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Juli * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.August = DLL_Zone_Ergebnisse.Q_c_p_Normal.August + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.August * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.September = DLL_Zone_Ergebnisse.Q_c_p_Normal.September + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.September * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Oktober = DLL_Zone_Ergebnisse.Q_c_p_Normal.Oktober + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Oktober * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.November = DLL_Zone_Ergebnisse.Q_c_p_Normal.November + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.November * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Dezember = DLL_Zone_Ergebnisse.Q_c_p_Normal.Dezember + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Dezember * DLL_Zone.Bilanzanteil_Normal
                        DLL_Zone_Ergebnisse.Q_c_p_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_p_Normal)
                        ' Final energy is rebuilt below from the whole primary demand, server room included.
                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal = Nullnummer(0)

                        ' With no server room the rebuilt final demand covers the commercial area
                        ' alone; with one, it covers both. Any Q_c_f_HW series set in the server
                        ' room block is replaced at the end of this block.
                        Dim fHS_HI_Diesel As Single = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                        Dim Faktor_PEGes_Diesel As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                        With DLL_Zone_Ergebnisse
                            .Q_c_f_BW_Normal.Januar = .Q_c_f_BW_Normal.Januar + .Q_c_p_Normal.Januar / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.Februar = .Q_c_f_BW_Normal.Februar + .Q_c_p_Normal.Februar / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.Maerz = .Q_c_f_BW_Normal.Maerz + .Q_c_p_Normal.Maerz / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.April = .Q_c_f_BW_Normal.April + .Q_c_p_Normal.April / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.Mai = .Q_c_f_BW_Normal.Mai + .Q_c_p_Normal.Mai / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.Juni = .Q_c_f_BW_Normal.Juni + .Q_c_p_Normal.Juni / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.Juli = .Q_c_f_BW_Normal.Juli + .Q_c_p_Normal.Juli / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.August = .Q_c_f_BW_Normal.August + .Q_c_p_Normal.August / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.September = .Q_c_f_BW_Normal.September + .Q_c_p_Normal.September / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.Oktober = .Q_c_f_BW_Normal.Oktober + .Q_c_p_Normal.Oktober / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.November = .Q_c_f_BW_Normal.November + .Q_c_p_Normal.November / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_Normal.Dezember = .Q_c_f_BW_Normal.Dezember + .Q_c_p_Normal.Dezember / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                        End With

                        DLL_Zone_Ergebnisse.Q_c_f_BW_Normal.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_BW_Normal)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_Normal = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_Normal, fHS_HI_Diesel)

                    End If

                    'Wohneinheiten
                Case VarNutzung.WE
                    ' The dwelling-use case mirrors the normal-use case but writes only the _WE
                    ' series and weights by Bilanzanteil_WE. The normal-use series keep whatever
                    ' an earlier call left in them.
                    DLL_Zone_Ergebnisse.Q_c_f_BW_WE = Nullnummer(0)      'Endenergiebedarf EZM
                    DLL_Zone_Ergebnisse.Q_c_f_HW_WE = Nullnummer(0)      'Endenergiebedarf EZM
                    DLL_Zone_Ergebnisse.Q_c_p_WE = Nullnummer(0)         'Primärenergiebedarf EZM

                    ' The server room demand is added whenever this flag is set, independent of
                    ' Luftaufbereitung_WE_eingeschaltet.
                    If .Serverraum_vorhanden = True Then
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Januar = DLL_Zone_Ergebnisse.Q_c_p_WE.Januar + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Januar * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Februar = DLL_Zone_Ergebnisse.Q_c_p_WE.Februar + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Februar * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Maerz = DLL_Zone_Ergebnisse.Q_c_p_WE.Maerz + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Maerz * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.April = DLL_Zone_Ergebnisse.Q_c_p_WE.April + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.April * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Mai = DLL_Zone_Ergebnisse.Q_c_p_WE.Mai + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Mai * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Juni = DLL_Zone_Ergebnisse.Q_c_p_WE.Juni + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Juni * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Juli = DLL_Zone_Ergebnisse.Q_c_p_WE.Juli + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Juli * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.August = DLL_Zone_Ergebnisse.Q_c_p_WE.August + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.August * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.September = DLL_Zone_Ergebnisse.Q_c_p_WE.September + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.September * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Oktober = DLL_Zone_Ergebnisse.Q_c_p_WE.Oktober + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Oktober * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.November = DLL_Zone_Ergebnisse.Q_c_p_WE.November + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.November * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Dezember = DLL_Zone_Ergebnisse.Q_c_p_WE.Dezember + 650 * .Serverraum_Flaeche / 365 * Konstante.Anzahl_Tage.Dezember * DLL_Zone.Bilanzanteil_WE
                        DLL_Zone_Ergebnisse.Q_c_p_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_p_WE)

                        ' These are the same entry-10 factors as in the normal-use case, so both
                        ' usages convert primary to final demand identically.
                        Dim fHS_HI_Diesel As Single = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                        Dim Faktor_PEGes_Diesel As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                        With DLL_Zone_Ergebnisse
                            .Q_c_f_BW_WE.Januar = .Q_c_f_BW_WE.Januar + .Q_c_p_WE.Januar / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_WE.Februar = .Q_c_f_BW_WE.Februar + .Q_c_p_WE.Februar / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_WE.Maerz = .Q_c_f_BW_WE.Maerz + .Q_c_p_WE.Maerz / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_WE.April = .Q_c_f_BW_WE.April + .Q_c_p_WE.April / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_WE.Mai = .Q_c_f_BW_WE.Mai + .Q_c_p_WE.Mai / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_WE.Juni = .Q_c_f_BW_WE.Juni + .Q_c_p_WE.Juni / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_WE.Juli = .Q_c_f_BW_WE.Juli + .Q_c_p_WE.Juli / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_WE.August = .Q_c_f_BW_WE.August + .Q_c_p_WE.August / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_WE.September = .Q_c_f_BW_WE.September + .Q_c_p_WE.September / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_WE.Oktober = .Q_c_f_BW_WE.Oktober + .Q_c_p_WE.Oktober / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_WE.November = .Q_c_f_BW_WE.November + .Q_c_p_WE.November / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            .Q_c_f_BW_WE.Dezember = .Q_c_f_BW_WE.Dezember + .Q_c_p_WE.Dezember / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                        End With

                        DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_BW_WE)
                        DLL_Zone_Ergebnisse.Q_c_f_HW_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_WE, fHS_HI_Diesel)

                    End If

                    ' Unlike the normal-use case, the commercial area contributes to dwelling use
                    ' only when this flag is also set. With the flag off, Gewerberaum_vorhanden
                    ' has no effect on the WE series.
                    If .Luftaufbereitung_WE_eingeschaltet = True Then
                        'Luftaufbereitung im Wohngebäude
                        If .Gewerberaum_vorhanden = True Then
                            'Zuluftaufbereitung nach Flächenverteilung auf Gewerbe und Serverraum aufzuteilen
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Januar = DLL_Zone_Ergebnisse.Q_c_p_WE.Januar + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Januar * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Februar = DLL_Zone_Ergebnisse.Q_c_p_WE.Februar + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Februar * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Maerz = DLL_Zone_Ergebnisse.Q_c_p_WE.Maerz + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Maerz * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.April = DLL_Zone_Ergebnisse.Q_c_p_WE.April + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.April * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Mai = DLL_Zone_Ergebnisse.Q_c_p_WE.Mai + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Mai * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Juni = DLL_Zone_Ergebnisse.Q_c_p_WE.Juni + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Juni * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Juli = DLL_Zone_Ergebnisse.Q_c_p_WE.Juli + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Juli * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.August = DLL_Zone_Ergebnisse.Q_c_p_WE.August + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.August * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.September = DLL_Zone_Ergebnisse.Q_c_p_WE.September + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.September * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Oktober = DLL_Zone_Ergebnisse.Q_c_p_WE.Oktober + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Oktober * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.November = DLL_Zone_Ergebnisse.Q_c_p_WE.November + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.November * DLL_Zone.Bilanzanteil_WE
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Dezember = DLL_Zone_Ergebnisse.Q_c_p_WE.Dezember + 50 * .Gewerberaum_Flaeche / 365 * Konstante.Anzahl_Tage.Dezember * DLL_Zone.Bilanzanteil_WE
                            ' The annual primary demand now includes the server room portion, if
                            ' one was added above.
                            DLL_Zone_Ergebnisse.Q_c_p_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_p_WE)
                            ' Final energy is rebuilt below from the whole primary demand, server room included.
                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE = Nullnummer(0)

                            ' Declared again because the server room copies are scoped to the
                            ' earlier If block.
                            Dim fHS_HI_Diesel As Single = Konstante.Primaerenergiefaktor(10).Faktor_fHS_HI
                            Dim Faktor_PEGes_Diesel As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil

                            With DLL_Zone_Ergebnisse
                                .Q_c_f_BW_WE.Januar = .Q_c_f_BW_WE.Januar + .Q_c_p_WE.Januar / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                                .Q_c_f_BW_WE.Februar = .Q_c_f_BW_WE.Februar + .Q_c_p_WE.Februar / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                                .Q_c_f_BW_WE.Maerz = .Q_c_f_BW_WE.Maerz + .Q_c_p_WE.Maerz / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                                .Q_c_f_BW_WE.April = .Q_c_f_BW_WE.April + .Q_c_p_WE.April / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                                .Q_c_f_BW_WE.Mai = .Q_c_f_BW_WE.Mai + .Q_c_p_WE.Mai / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                                .Q_c_f_BW_WE.Juni = .Q_c_f_BW_WE.Juni + .Q_c_p_WE.Juni / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                                .Q_c_f_BW_WE.Juli = .Q_c_f_BW_WE.Juli + .Q_c_p_WE.Juli / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                                .Q_c_f_BW_WE.August = .Q_c_f_BW_WE.August + .Q_c_p_WE.August / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                                .Q_c_f_BW_WE.September = .Q_c_f_BW_WE.September + .Q_c_p_WE.September / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                                .Q_c_f_BW_WE.Oktober = .Q_c_f_BW_WE.Oktober + .Q_c_p_WE.Oktober / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                                .Q_c_f_BW_WE.November = .Q_c_f_BW_WE.November + .Q_c_p_WE.November / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                                .Q_c_f_BW_WE.Dezember = .Q_c_f_BW_WE.Dezember + .Q_c_p_WE.Dezember / (Faktor_PEGes_Diesel / fHS_HI_Diesel)
                            End With

                            DLL_Zone_Ergebnisse.Q_c_f_BW_WE.Jahr = Jahressumme(DLL_Zone_Ergebnisse.Q_c_f_BW_WE)
                            ' Replaces the Q_c_f_HW_WE set in the server room block with one
                            ' derived from the combined final demand.
                            DLL_Zone_Ergebnisse.Q_c_f_HW_WE = Berechnung_Heizwert(DLL_Zone_Ergebnisse.Q_c_f_BW_WE, fHS_HI_Diesel)

                        End If 'Ende: Wohnung

                    End If

            End Select
        End With
        ' Runs after either branch, and also when Nutzung matched no Case, passing the same usage
        ' on.
        Call Berechnung_EE_Klassen(Nutzung)
    End Sub

    ''' <summary>
    ''' Has no statements, so the call from Berechnung changes no results.
    ''' </summary>
    Public Sub Berechnung_EE_Klassen(ByVal Nutzung As VarNutzung)
    End Sub


    ''' <summary>
    ''' Builds a series with all twelve months and Jahr set to Wert. Jahr is not the twelve-month
    ''' sum, so Nullnummer(5) gives a Jahr of 5, not 60. Berechnung calls it only with 0, to reset
    ''' series.
    ''' </summary>
    Public Function Nullnummer(ByVal Wert As Single) As VarErgebnisse
        Nullnummer.Januar = Wert
        Nullnummer.Februar = Wert
        Nullnummer.Maerz = Wert
        Nullnummer.April = Wert
        Nullnummer.Mai = Wert
        Nullnummer.Juni = Wert
        Nullnummer.Juli = Wert
        Nullnummer.August = Wert
        Nullnummer.September = Wert
        Nullnummer.Oktober = Wert
        Nullnummer.November = Wert
        Nullnummer.Dezember = Wert
        Nullnummer.Jahr = Wert
    End Function

    ''' <summary>
    ''' Divides every month by Faktor and then sums the quotients for Jahr, never reading Wert.Jahr.
    ''' Wert is only read, and the result is a new series. A zero Faktor gives infinity or NaN for
    ''' each month rather than an exception.
    ''' </summary>
    Public Function Berechnung_Heizwert(ByVal Wert As VarErgebnisse, ByVal Faktor As Single) As VarErgebnisse
        Berechnung_Heizwert.Januar = Wert.Januar / Faktor
        Berechnung_Heizwert.Februar = Wert.Februar / Faktor
        Berechnung_Heizwert.Maerz = Wert.Maerz / Faktor
        Berechnung_Heizwert.April = Wert.April / Faktor
        Berechnung_Heizwert.Mai = Wert.Mai / Faktor
        Berechnung_Heizwert.Juni = Wert.Juni / Faktor
        Berechnung_Heizwert.Juli = Wert.Juli / Faktor
        Berechnung_Heizwert.August = Wert.August / Faktor
        Berechnung_Heizwert.September = Wert.September / Faktor
        Berechnung_Heizwert.Oktober = Wert.Oktober / Faktor
        Berechnung_Heizwert.November = Wert.November / Faktor
        Berechnung_Heizwert.Dezember = Wert.Dezember / Faktor
        ' Jahr is the sum of the divided months, which can differ from the input's Jahr divided by
        ' Faktor by Single rounding.
        Berechnung_Heizwert.Jahr = Jahressumme(Berechnung_Heizwert)
    End Function

    ''' <summary>
    ''' Adds the twelve monthly values in Single precision and never reads Jahr, so callers use it
    ''' to refresh Jahr after changing the months.
    ''' </summary>
    Public Function Jahressumme(ByVal Wert As VarErgebnisse) As Single
        Jahressumme = Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + _
                      Wert.Juni + Wert.Juli + Wert.August + Wert.September + _
                      Wert.Oktober + Wert.November + Wert.Dezember
    End Function

End Class
