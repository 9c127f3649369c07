' Estimates the monthly and yearly yield of an array of modules from their peak power, module
' count, tilt, orientation and mounting type. The caller assigns Konstante and the public inputs,
' which Clear can fill with defaults, and then calls Berechnung. Berechnung gets per-month
' irradiation values for the tilt and orientation from Strahlungsintensitaet and turns them into
' monthly totals. It sums those totals into a yearly figure, spreads that figure back over the
' months with fixed shares, and scales the result by installed power and a mounting factor into
' DLL_Ergebnis. Nullnummer builds a VarErgebnisse with every month and the year set to one value.
Imports DLL_Structure.Class_Structure

Public Class Class_15316_4_6

    ''' <summary>
    ''' Must be assigned before Berechnung runs, because both Berechnung and Strahlungsintensitaet
    ''' read Anzahl_Tage, Klimazone and the orientation tables from it; Clear does not touch it.
    ''' </summary>
    Public Konstante As VarKonstante
    'x01 Speicher mit bekanntem Stromertrag
    Public DLL_Flaeche_Modul As Single ' Input (m²) Bruttofläche eines Moduls
    Public DLL_Anzahl_Modul As Integer ' Input (-) Anzahl Module
    ''' <summary>
    ''' Together with DLL_Anzahl_Modul this forms the installed power in kW that scales every
    ''' monthly result in Berechnung.
    ''' </summary>
    Public DLL_Peakleistung_Modul As Single ' Input (Wp) Spitzenleistung eines Moduls, standardisiert bei 1000 W/m², 25 °C, AM=1,5
    ''' <summary>
    ''' Only 0, 1 and 2 are matched in Berechnung; any other value leaves the factor and its label
    ''' as they were after the previous run.
    ''' </summary>
    Public DLL_Art_Gebaeudeintegration As Integer ' Input (0-2)
    Public DLL_Neigung As Integer ' Input Modulneigung (°)
    ''' <summary>
    ''' Passed unchanged to Strahlungsintensitaet, which selects the matching orientation table; a
    ''' value outside -7..0 matches no case there and none in Berechnung.
    ''' </summary>
    Public DLL_Himmelsrichtung As Integer ' Input Ausrichtung des Moduls (-7 N; -6 W; -5 S; -4 O; -3 NW; -2 SW; -1 NO; 0 SO)
    ''' <summary>
    ''' Per-month values returned by Strahlungsintensitaet for the current tilt and orientation,
    ''' kept after Berechnung finishes.
    ''' </summary>
    Private DLL_Strahlungsintensitaet_M As VarErgebnisse ' Auf Kollektorfläche bezogene Sonneneinstrahlung in Wh/(m²d)  (m)
    ''' <summary>
    ''' Holds monthly totals first and is then overwritten with the yearly total spread by fixed
    ''' monthly shares; only its Jahr value passes through both steps.
    ''' </summary>
    Private DLL_Strahlungsintensitaet_h As VarErgebnisse
    ''' <summary>
    ''' Persists between calls, so it keeps the last matched mounting factor (0 before any match)
    ''' when DLL_Art_Gebaeudeintegration is out of range.
    ''' </summary>
    Private DLL_Gebaeudeintegrationsfaktor As Single ' (-)
    'x02 Ergebnis
    Public DLL_Ergebnis As VarErgebnisse
    'x03 Weitere Ausgabe
    Public DLL_Himmelsrichtung_Lang As String
    ''' <summary>
    ''' Label for the chosen mounting type, written by Berechnung alongside the factor.
    ''' </summary>
    Public DLL_Art_Gebaeudeintegration_Lang As String

#Region "Sub Clear"
    ''' <summary>
    ''' Resets only the six inputs to a default array (10 modules of 220 Wp, 30° tilt, south,
    ''' unventilated); results, labels and Konstante keep their values.
    ''' </summary>
    Public Sub Clear()
        DLL_Flaeche_Modul = 1.67 'Input (m²) Bruttofläche eines Moduls
        DLL_Anzahl_Modul = 10 ' Input (-) Anzahl Module
        DLL_Peakleistung_Modul = 220 ' Input (Wp) Spitzenleistung eines Moduls, standardisiert bei 1000 W/m², 25 °C, AM=1,5
        DLL_Art_Gebaeudeintegration = 0 'Input (0-2)
        DLL_Neigung = 30 ' Input Modulneigung (°)
        DLL_Himmelsrichtung = -5 ' Input Ausrichtung des Moduls (-7 N; -6 W; -5 S; -4 O; -3 NW; -2 SW; -1 NO; 0 SO)

    End Sub
#End Region

#Region "Sub Berechnung"
    ''' <summary>
    ''' Fills DLL_Ergebnis, DLL_Himmelsrichtung_Lang and DLL_Art_Gebaeudeintegration_Lang from the
    ''' current inputs. The steps run in order: irradiation on the tilted plane, monthly totals,
    ''' yearly sum, mounting factor, fixed seasonal redistribution, then yield.
    ''' </summary>
    Public Sub Berechnung()
        ' Any exception is caught and discarded, so the output fields can be left holding values
        ' from a partly finished run.
        Try


            'x01 Strahlungsintensitäten auf dem Kollektor
            Dim Solar_M As VarErgebnisse = Strahlungsintensitaet(DLL_Neigung, DLL_Himmelsrichtung)
            ' The tilt is an Integer here and is widened to the Single parameter of
            ' Strahlungsintensitaet.
            DLL_Strahlungsintensitaet_M = Solar_M
            ' Each month multiplies the interpolated value by 0.024 and by the number of days from
            ' Konstante, e.g. 100 in a 31-day month gives 100 * 0.024 * 31 = 74.4.
            DLL_Strahlungsintensitaet_h.Januar = DLL_Strahlungsintensitaet_M.Januar * 0.024 * Konstante.Anzahl_Tage.Januar
            DLL_Strahlungsintensitaet_h.Februar = DLL_Strahlungsintensitaet_M.Februar * 0.024 * Konstante.Anzahl_Tage.Februar
            DLL_Strahlungsintensitaet_h.Maerz = DLL_Strahlungsintensitaet_M.Maerz * 0.024 * Konstante.Anzahl_Tage.Maerz
            DLL_Strahlungsintensitaet_h.April = DLL_Strahlungsintensitaet_M.April * 0.024 * Konstante.Anzahl_Tage.April
            DLL_Strahlungsintensitaet_h.Mai = DLL_Strahlungsintensitaet_M.Mai * 0.024 * Konstante.Anzahl_Tage.Mai
            DLL_Strahlungsintensitaet_h.Juni = DLL_Strahlungsintensitaet_M.Juni * 0.024 * Konstante.Anzahl_Tage.Juni
            DLL_Strahlungsintensitaet_h.Juli = DLL_Strahlungsintensitaet_M.Juli * 0.024 * Konstante.Anzahl_Tage.Juli
            DLL_Strahlungsintensitaet_h.August = DLL_Strahlungsintensitaet_M.August * 0.024 * Konstante.Anzahl_Tage.August
            DLL_Strahlungsintensitaet_h.September = DLL_Strahlungsintensitaet_M.September * 0.024 * Konstante.Anzahl_Tage.September
            DLL_Strahlungsintensitaet_h.Oktober = DLL_Strahlungsintensitaet_M.Oktober * 0.024 * Konstante.Anzahl_Tage.Oktober
            DLL_Strahlungsintensitaet_h.November = DLL_Strahlungsintensitaet_M.November * 0.024 * Konstante.Anzahl_Tage.November
            DLL_Strahlungsintensitaet_h.Dezember = DLL_Strahlungsintensitaet_M.Dezember * 0.024 * Konstante.Anzahl_Tage.Dezember

            ' The yearly sum is the only figure from the tilt-specific monthly values that reaches
            ' the result, because the months are overwritten further down.
            DLL_Strahlungsintensitaet_h.Jahr = DLL_Strahlungsintensitaet_h.Januar + DLL_Strahlungsintensitaet_h.Februar + DLL_Strahlungsintensitaet_h.Maerz + _
            DLL_Strahlungsintensitaet_h.April + DLL_Strahlungsintensitaet_h.Mai + DLL_Strahlungsintensitaet_h.Juni + _
            DLL_Strahlungsintensitaet_h.Juli + DLL_Strahlungsintensitaet_h.August + DLL_Strahlungsintensitaet_h.September + _
            DLL_Strahlungsintensitaet_h.Oktober + DLL_Strahlungsintensitaet_h.November + DLL_Strahlungsintensitaet_h.Dezember


            'x02 Gebäudeintegrationsfaktor
            Select Case DLL_Art_Gebaeudeintegration
                ' Better-ventilated mountings receive a higher factor (0.7, 0.75, 0.8), which
                ' multiplies every monthly yield directly.
                Case 0
                    '    Unbelüftete Module : unbelüftete Module, zum Beispiel bei  direkt auf  Dachpfannen  montierten  Elementen,
                    '    sowie bei Fenster -  und Fassadenelementen,
                    DLL_Gebaeudeintegrationsfaktor = 0.7
                    DLL_Art_Gebaeudeintegration_Lang = "Unbelüftete Module"
                Case 1
                    '    Mäßig belüftete Module : mäßig belüftete Module auf „Kaltdächern“ oder senkrecht montierte Module mit
                    '    zweckmäßiger Belüftung oder Isolierung; Reflexionsprobleme benachbarter Dachflächen oder Fassaden
                    DLL_Gebaeudeintegrationsfaktor = 0.75
                    DLL_Art_Gebaeudeintegration_Lang = "Mäßig belüftete Module"
                Case 2
                    '    Stark belüftete Module : stark belüftete Module, zum Beispiel auf Ständern montiert
                    DLL_Gebaeudeintegrationsfaktor = 0.8
                    DLL_Art_Gebaeudeintegration_Lang = "Stark belüftete Module"
            End Select

            'x02 Himmelsrichtung
            Select Case DLL_Himmelsrichtung
                ' The orientation label is read from application settings by the same codes that
                ' Strahlungsintensitaet uses to pick its table.
                Case -7
                    DLL_Himmelsrichtung_Lang = My.Settings.HR_Nord
                Case -6
                    DLL_Himmelsrichtung_Lang = My.Settings.HR_West
                Case -5
                    DLL_Himmelsrichtung_Lang = My.Settings.HR_Sued
                Case -4
                    DLL_Himmelsrichtung_Lang = My.Settings.HR_Ost
                Case -3
                    DLL_Himmelsrichtung_Lang = My.Settings.HR_Nord_West
                Case -2
                    DLL_Himmelsrichtung_Lang = My.Settings.HR_Sued_West
                Case -1
                    DLL_Himmelsrichtung_Lang = My.Settings.HR_Nord_Ost
                Case 0
                    DLL_Himmelsrichtung_Lang = My.Settings.HR_Sued_Ost
            End Select

            'axx2 Jahreszeitliche Verteilung der Strahlung
            DLL_Strahlungsintensitaet_h.Januar = DLL_Strahlungsintensitaet_h.Jahr * 0.027
            DLL_Strahlungsintensitaet_h.Februar = DLL_Strahlungsintensitaet_h.Jahr * 0.032
            DLL_Strahlungsintensitaet_h.Maerz = DLL_Strahlungsintensitaet_h.Jahr * 0.069
            DLL_Strahlungsintensitaet_h.April = DLL_Strahlungsintensitaet_h.Jahr * 0.137
            DLL_Strahlungsintensitaet_h.Mai = DLL_Strahlungsintensitaet_h.Jahr * 0.123
            DLL_Strahlungsintensitaet_h.Juni = DLL_Strahlungsintensitaet_h.Jahr * 0.134
            DLL_Strahlungsintensitaet_h.Juli = DLL_Strahlungsintensitaet_h.Jahr * 0.142
            DLL_Strahlungsintensitaet_h.August = DLL_Strahlungsintensitaet_h.Jahr * 0.118
            DLL_Strahlungsintensitaet_h.September = DLL_Strahlungsintensitaet_h.Jahr * 0.107
            DLL_Strahlungsintensitaet_h.Oktober = DLL_Strahlungsintensitaet_h.Jahr * 0.07
            DLL_Strahlungsintensitaet_h.November = DLL_Strahlungsintensitaet_h.Jahr * 0.033
            DLL_Strahlungsintensitaet_h.Dezember = DLL_Strahlungsintensitaet_h.Jahr * 0.008

            'x03 Jahreszeitliche Verteilung des Ergebnisses
            DLL_Ergebnis = Nullnummer(0.0)
            ' Installed power in kW times monthly irradiation times the mounting factor. With the
            ' defaults, 220 * 10 / 1000 = 2.2 kW and 2.2 * 0.7 = 1.54, so a month of 74.4 yields
            ' about 114.6.
            DLL_Ergebnis.Januar = DLL_Strahlungsintensitaet_h.Januar * (DLL_Peakleistung_Modul * DLL_Anzahl_Modul / 1000) * DLL_Gebaeudeintegrationsfaktor
            DLL_Ergebnis.Februar = DLL_Strahlungsintensitaet_h.Februar * (DLL_Peakleistung_Modul * DLL_Anzahl_Modul / 1000) * DLL_Gebaeudeintegrationsfaktor
            DLL_Ergebnis.Maerz = DLL_Strahlungsintensitaet_h.Maerz * (DLL_Peakleistung_Modul * DLL_Anzahl_Modul / 1000) * DLL_Gebaeudeintegrationsfaktor
            DLL_Ergebnis.April = DLL_Strahlungsintensitaet_h.April * (DLL_Peakleistung_Modul * DLL_Anzahl_Modul / 1000) * DLL_Gebaeudeintegrationsfaktor
            DLL_Ergebnis.Mai = DLL_Strahlungsintensitaet_h.Mai * (DLL_Peakleistung_Modul * DLL_Anzahl_Modul / 1000) * DLL_Gebaeudeintegrationsfaktor
            DLL_Ergebnis.Juni = DLL_Strahlungsintensitaet_h.Juni * (DLL_Peakleistung_Modul * DLL_Anzahl_Modul / 1000) * DLL_Gebaeudeintegrationsfaktor
            DLL_Ergebnis.Juli = DLL_Strahlungsintensitaet_h.Juli * (DLL_Peakleistung_Modul * DLL_Anzahl_Modul / 1000) * DLL_Gebaeudeintegrationsfaktor
            DLL_Ergebnis.August = DLL_Strahlungsintensitaet_h.August * (DLL_Peakleistung_Modul * DLL_Anzahl_Modul / 1000) * DLL_Gebaeudeintegrationsfaktor
            DLL_Ergebnis.September = DLL_Strahlungsintensitaet_h.September * (DLL_Peakleistung_Modul * DLL_Anzahl_Modul / 1000) * DLL_Gebaeudeintegrationsfaktor
            DLL_Ergebnis.Oktober = DLL_Strahlungsintensitaet_h.Oktober * (DLL_Peakleistung_Modul * DLL_Anzahl_Modul / 1000) * DLL_Gebaeudeintegrationsfaktor
            DLL_Ergebnis.November = DLL_Strahlungsintensitaet_h.November * (DLL_Peakleistung_Modul * DLL_Anzahl_Modul / 1000) * DLL_Gebaeudeintegrationsfaktor
            DLL_Ergebnis.Dezember = DLL_Strahlungsintensitaet_h.Dezember * (DLL_Peakleistung_Modul * DLL_Anzahl_Modul / 1000) * DLL_Gebaeudeintegrationsfaktor
            ' The yearly result is recomputed as the sum of the twelve monthly results rather than
            ' taken from the yearly irradiation.
            DLL_Ergebnis.Jahr = DLL_Ergebnis.Januar + DLL_Ergebnis.Februar + DLL_Ergebnis.Maerz + _
            DLL_Ergebnis.April + DLL_Ergebnis.Mai + DLL_Ergebnis.Juni + _
            DLL_Ergebnis.Juli + DLL_Ergebnis.August + DLL_Ergebnis.September + _
            DLL_Ergebnis.Oktober + DLL_Ergebnis.November + DLL_Ergebnis.Dezember

        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Function Strahlungsintensitaet"
    ''' <summary>
    ''' Picks the tabulated series for 0°, 30°, 45°, 60° and 90° tilt for the given orientation and
    ''' interpolates linearly between the two that bracket Neigung, month by month. Only those
    ''' tables feed the result; Jahr of the returned value is not set.
    ''' </summary>
    Public Function Strahlungsintensitaet(ByVal Neigung As Single, ByVal Himmelsrichtung As Single) As VarErgebnisse

        ' Declared outside the Try so that it is returned even when an exception interrupts the
        ' filling of the months.
        Dim Wert As VarErgebnisse

        Try

            ' Receives the five tilt series for the selected orientation; Solar_0 comes from the
            ' shared Klimazone entry in every case, since a flat module has no orientation.
            Dim Solar As VarSolar
            Dim Horizontal_Januar, Horizontal_Juli, Horizontal_September, Hilf_Januar, Hilf_Juli, Hilf_September As Single
            ' Himmelsrichtung is a Single here but is compared against the whole-number codes of
            ' the inputs.
            Select Case Himmelsrichtung
                Case -7 'Nord
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.N.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.N.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.N.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.N.Solar_90

                    Horizontal_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Horizontal_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Horizontal_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Hilf_Januar = Konstante.Strahlungsintensitaet.N.Januar
                    Hilf_Juli = Konstante.Strahlungsintensitaet.N.Juli
                    Hilf_September = Konstante.Strahlungsintensitaet.N.September

                Case -1 'Nord-Ost
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.NO.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.NO.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.NO.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.NO.Solar_90

                    Horizontal_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Horizontal_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Horizontal_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Hilf_Januar = Konstante.Strahlungsintensitaet.NO.Januar
                    Hilf_Juli = Konstante.Strahlungsintensitaet.NO.Juli
                    Hilf_September = Konstante.Strahlungsintensitaet.NO.September

                Case -3 'Nord-West
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.NW.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.NW.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.NW.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.NW.Solar_90

                    Horizontal_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Horizontal_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Horizontal_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Hilf_Januar = Konstante.Strahlungsintensitaet.NW.Januar
                    Hilf_Juli = Konstante.Strahlungsintensitaet.NW.Juli
                    Hilf_September = Konstante.Strahlungsintensitaet.NW.September

                Case -4 'Ost
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.O.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.O.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.O.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.O.Solar_90

                    Horizontal_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Horizontal_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Horizontal_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Hilf_Januar = Konstante.Strahlungsintensitaet.O.Januar
                    Hilf_Juli = Konstante.Strahlungsintensitaet.O.Juli
                    Hilf_September = Konstante.Strahlungsintensitaet.O.September

                Case -6 'West
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.W.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.W.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.W.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.W.Solar_90

                    Horizontal_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Horizontal_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Horizontal_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Hilf_Januar = Konstante.Strahlungsintensitaet.W.Januar
                    Hilf_Juli = Konstante.Strahlungsintensitaet.W.Juli
                    Hilf_September = Konstante.Strahlungsintensitaet.W.September

                Case 0 'Süd-Ost
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.SO.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.SO.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.SO.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.SO.Solar_90

                    Horizontal_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Horizontal_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Horizontal_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Hilf_Januar = Konstante.Strahlungsintensitaet.SO.Januar
                    Hilf_Juli = Konstante.Strahlungsintensitaet.SO.Juli
                    Hilf_September = Konstante.Strahlungsintensitaet.SO.September

                Case -2 'Süd-West
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.SW.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.SW.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.SW.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.SW.Solar_90

                    Horizontal_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Horizontal_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Horizontal_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Hilf_Januar = Konstante.Strahlungsintensitaet.SW.Januar
                    Hilf_Juli = Konstante.Strahlungsintensitaet.SW.Juli
                    Hilf_September = Konstante.Strahlungsintensitaet.SW.September

                Case -5 'Süd
                    Solar.Solar_0 = Konstante.Klimazone.Solar_0
                    Solar.Solar_30 = Konstante.Klimazone.S.Solar_30
                    Solar.Solar_45 = Konstante.Klimazone.S.Solar_45
                    Solar.Solar_60 = Konstante.Klimazone.S.Solar_60
                    Solar.Solar_90 = Konstante.Klimazone.S.Solar_90

                    Horizontal_Januar = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Horizontal_Juli = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Horizontal_September = Konstante.Strahlungsintensitaet.Horizontal.September

                    Hilf_Januar = Konstante.Strahlungsintensitaet.S.Januar
                    Hilf_Juli = Konstante.Strahlungsintensitaet.S.Juli
                    Hilf_September = Konstante.Strahlungsintensitaet.S.September


            End Select
            '___________________________________
            Dim x_M, y_M As Single
            Dim Solarx, Solary As VarErgebnisse
            ' Each branch sets x_M to the width of the tilt interval and y_M to its lower bound,
            ' with Solarx and Solary as the series at those two ends. A tilt below 0 or above 90
            ' matches no branch, leaving x_M at 0 and both series unset.
            If Neigung >= 0 And Neigung <= 30 Then
                x_M = 30
                y_M = 0
                Solarx = Solar.Solar_0
                Solary = Solar.Solar_30
            End If

            ' The bounds use > on the lower end, so a tilt of exactly 30, 45 or 60 falls into the
            ' lower interval and lands on its upper series.
            If Neigung > 30 And Neigung <= 45 Then
                x_M = 15
                y_M = 30
                Solarx = Solar.Solar_30
                Solary = Solar.Solar_45
            End If
            If Neigung > 45 And Neigung <= 60 Then
                x_M = 15
                y_M = 45
                Solarx = Solar.Solar_45
                Solary = Solar.Solar_60
            End If
            If Neigung > 60 And Neigung <= 90 Then
                x_M = 30
                y_M = 60
                Solarx = Solar.Solar_60
                Solary = Solar.Solar_90
            End If

            ' Linear interpolation: the fraction (Neigung - y_M) / x_M moves from Solarx toward
            ' Solary. At 40° this gives fraction (40 - 30) / 15 = 2/3, so with 100 at 30° and 85
            ' at 45° the value is 100 - 15 * 2/3 = 90.
            Wert.Januar = Solarx.Januar - (Solarx.Januar - Solary.Januar) / x_M * (Neigung - y_M)
            ' A negative interpolated value is replaced by its magnitude; the same check follows
            ' every month.
            If Wert.Januar < 0 Then Wert.Januar = Wert.Januar * -1
            Wert.Februar = Solarx.Februar - (Solarx.Februar - Solary.Februar) / x_M * (Neigung - y_M)
            If Wert.Februar < 0 Then Wert.Februar = Wert.Februar * -1
            Wert.Maerz = Solarx.Maerz - (Solarx.Maerz - Solary.Maerz) / x_M * (Neigung - y_M)
            If Wert.Maerz < 0 Then Wert.Maerz = Wert.Maerz * -1
            Wert.April = Solarx.April - (Solarx.April - Solary.April) / x_M * (Neigung - y_M)
            If Wert.April < 0 Then Wert.April = Wert.April * -1
            Wert.Mai = Solarx.Mai - (Solarx.Mai - Solary.Mai) / x_M * (Neigung - y_M)
            If Wert.Mai < 0 Then Wert.Mai = Wert.Mai * -1
            Wert.Juni = Solarx.Juni - (Solarx.Juni - Solary.Juni) / x_M * (Neigung - y_M)
            If Wert.Juni < 0 Then Wert.Juni = Wert.Juni * -1
            Wert.Juli = Solarx.Juli - (Solarx.Juli - Solary.Juli) / x_M * (Neigung - y_M)
            If Wert.Juli < 0 Then Wert.Juli = Wert.Juli * -1
            Wert.August = Solarx.August - (Solarx.August - Solary.August) / x_M * (Neigung - y_M)
            If Wert.August < 0 Then Wert.August = Wert.August * -1
            Wert.September = Solarx.September - (Solarx.September - Solary.September) / x_M * (Neigung - y_M)
            If Wert.September < 0 Then Wert.September = Wert.September * -1
            Wert.Oktober = Solarx.Oktober - (Solarx.Oktober - Solary.Oktober) / x_M * (Neigung - y_M)
            If Wert.Oktober < 0 Then Wert.Oktober = Wert.Oktober * -1
            Wert.November = Solarx.November - (Solarx.November - Solary.November) / x_M * (Neigung - y_M)
            If Wert.November < 0 Then Wert.November = Wert.November * -1
            Wert.Dezember = Solarx.Dezember - (Solarx.Dezember - Solary.Dezember) / x_M * (Neigung - y_M)
            If Wert.Dezember < 0 Then Wert.Dezember = Wert.Dezember * -1

        Catch ex As Exception

        End Try
        ' Returned after the Try as well, so after a caught exception the caller receives whatever
        ' months had been filled so far.
        Return Wert
    End Function
#End Region

#Region "Function Nullnummer"
    ''' <summary>
    ''' Sets all twelve months and Jahr to the same value; Berechnung uses it with 0 to clear
    ''' DLL_Ergebnis before filling it.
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
#End Region

End Class
