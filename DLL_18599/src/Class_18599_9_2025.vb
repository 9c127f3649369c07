' Estimates the monthly and annual electricity yield of a photovoltaic array. The caller fills
' Konstante and the public DLL_ inputs, where Clear supplies a default layout, and then calls
' Berechnung. Berechnung asks Strahlungsintensitaet for tilt-interpolated daily irradiation for
' the chosen orientation, scales it to monthly totals, picks a system performance factor and a
' peak power, and multiplies these into DLL_Ergebnis. It also fills the _Lang texts describing the
' chosen options. Intermediate values sit in private fields that persist between calls, and
' exceptions in either method are swallowed, leaving results at whatever was last assigned.
Imports DLL_Structure

Public Class Class_18599_9_2025
    ''' <summary>
    ''' Must hold the climate zone, the irradiation tables and the days per month before Berechnung
    ''' runs, because every monthly step reads from it.
    ''' </summary>
    Public Konstante As Class_Structure.VarKonstante

    ''' <summary>
    ''' Inputs set by the caller before Berechnung; the integer ones are codes that select table
    ''' rows in Berechnung and Strahlungsintensitaet.
    ''' </summary>
    Public DLL_Flaeche_Modul As Single
    Public DLL_Anzahl_Modul As Int32
    ''' <summary>
    ''' 0 takes peak power from the module rating times the module count; 1 takes it from the
    ''' cell-type coefficient times the total area.
    ''' </summary>
    Public DLL_Berechnung_Peakleistung As Int32
    Public DLL_Peakleistung_Modul As Single
    Public DLL_Technologie As Int32
    Public DLL_Zelltyp As Int32
    Public DLL_Art_Gebaeudeintegration As Int32
    ''' <summary>
    ''' Tilt in degrees; only 0 to 90 falls into an interpolation band in Strahlungsintensitaet.
    ''' </summary>
    Public DLL_Neigung As Int32
    ''' <summary>
    ''' Orientation code: -7 north, -6 west, -5 south, -4 east, -3 north-west, -2 south-west, -1
    ''' north-east, 0 south-east.
    ''' </summary>
    Public DLL_Himmelsrichtung As Int32

    ''' <summary>
    ''' Working values kept between calls. When a selector code matches no case, the factor or
    ''' coefficient from the previous run stays in use, or 0 on a fresh instance.
    ''' </summary>
    Private DLL_Strahlungsintensitaet_I_SOL As Class_Structure.VarErgebnisse
    Private DLL_Strahlungsintensitaet_E_SOL As Class_Structure.VarErgebnisse
    ''' <summary>
    ''' Multiplies every monthly yield; chosen from the integration type and the technology.
    ''' </summary>
    Private DLL_Systemleistungsfaktor As Single
    Private DLL_Peakleistungskoeffizient As Single

    ''' <summary>
    ''' Outputs written by Berechnung.
    ''' </summary>
    Public DLL_Flaeche As Single
    Public DLL_Peakleistung As Single
    ''' <summary>
    ''' Peak power reduced to 90 %; this value, not DLL_Peakleistung, feeds the monthly yield.
    ''' </summary>
    Public DLL_Peakleistung_25 As Single
    Public DLL_Ergebnis As Class_Structure.VarErgebnisse

    ''' <summary>
    ''' Display texts set during Berechnung; each keeps its earlier value when its code matches no
    ''' case.
    ''' </summary>
    Public DLL_Himmelsrichtung_Lang As String
    Public DLL_Art_Gebaeudeintegration_Lang As String
    Public DLL_Technologie_Lang As String
    Public DLL_Zelltyp_Lang As String

    ''' <summary>
    ''' Sets a default array of ten modules of 1.67 m² and 220 W, unventilated, 30° tilt,
    ''' orientation code 0. Technology, cell type and the peak power method keep their current
    ''' values.
    ''' </summary>
    Public Sub Clear()
        DLL_Flaeche_Modul = 1.67
        DLL_Anzahl_Modul = 10
        DLL_Peakleistung_Modul = 220
        DLL_Art_Gebaeudeintegration = 0
        DLL_Neigung = 30
        DLL_Himmelsrichtung = 0
    End Sub

    ''' <summary>
    ''' The order of steps matters. E_SOL is built from I_SOL, peak power method 1 needs DLL_Flaeche
    ''' computed just before it, and the final product needs E_SOL, the reduced peak power and the
    ''' performance factor.
    ''' </summary>
    Public Sub Berechnung()
        Try

            'Sonneneinstrahlung in kWh/m2d
            DLL_Strahlungsintensitaet_I_SOL = Strahlungsintensitaet(DLL_Neigung, DLL_Himmelsrichtung)

            'Sonneneinstrahlung in kWh/m2
            With DLL_Strahlungsintensitaet_E_SOL
                ' Monthly value = daily value × 0.024 × days in the month, e.g. 100 with 31 days
                ' gives 100 × 0.024 × 31 = 74.4.
                .Januar = DLL_Strahlungsintensitaet_I_SOL.Januar * 0.024 * Konstante.Anzahl_Tage.Januar
                .Februar = DLL_Strahlungsintensitaet_I_SOL.Februar * 0.024 * Konstante.Anzahl_Tage.Februar
                .Maerz = DLL_Strahlungsintensitaet_I_SOL.Maerz * 0.024 * Konstante.Anzahl_Tage.Maerz
                .April = DLL_Strahlungsintensitaet_I_SOL.April * 0.024 * Konstante.Anzahl_Tage.April
                .Mai = DLL_Strahlungsintensitaet_I_SOL.Mai * 0.024 * Konstante.Anzahl_Tage.Mai
                .Juni = DLL_Strahlungsintensitaet_I_SOL.Juni * 0.024 * Konstante.Anzahl_Tage.Juni
                .Juli = DLL_Strahlungsintensitaet_I_SOL.Juli * 0.024 * Konstante.Anzahl_Tage.Juli
                .August = DLL_Strahlungsintensitaet_I_SOL.August * 0.024 * Konstante.Anzahl_Tage.August
                .September = DLL_Strahlungsintensitaet_I_SOL.September * 0.024 * Konstante.Anzahl_Tage.September
                .Oktober = DLL_Strahlungsintensitaet_I_SOL.Oktober * 0.024 * Konstante.Anzahl_Tage.Oktober
                .November = DLL_Strahlungsintensitaet_I_SOL.November * 0.024 * Konstante.Anzahl_Tage.November
                .Dezember = DLL_Strahlungsintensitaet_I_SOL.Dezember * 0.024 * Konstante.Anzahl_Tage.Dezember
                ' Jahr sums the already converted months.
                .Jahr = Jahressumme(DLL_Strahlungsintensitaet_E_SOL)
            End With

            'Art der Gebäudeintegration
            '•	Unbelüftete Module: Bei praktisch geschlossener Bauweise, ohne Lüftung zwischen Modulrahmen und Untergrund bzw. geringen Abständen zwischen Einzelmodulen (nur für Deutschland unter Einschränkungen gültig, wie sie in der Einleitung beschrieben sind)
            '•	Wenig belüftete Module: Bei einer Belüftung zwischen den Modulen in den Gebäudeecken (ebenfalls nur für Deutschland gültig)
            '•	Stark belüftete Module: Bei Belüftung zwischen Modulrahmen/-gestell und Untergrund sowie zwischen den Kollektoren/Solarmodulen (weltweit gültig)
            Select Case DLL_Art_Gebaeudeintegration
                ' Each integration type picks a performance factor by technology. A technology
                ' code outside 0 to 2 still sets the integration text but keeps the previous
                ' factor.
                Case 0
                'unbelüftete Module
                Select Case DLL_Technologie
                    ' With the unventilated crystalline factor 0.7, switching to code 2 scales
                    ' every month's yield by 0.9 / 0.7 ≈ 1.29.
                    Case 0
                        DLL_Systemleistungsfaktor = 0.7
                        DLL_Technologie_Lang = "Kristallin, CIS, CdTe"
                    Case 1
                        DLL_Systemleistungsfaktor = 0.75
                        DLL_Technologie_Lang = "Amorph (triple), HIT"
                    Case 2
                        DLL_Systemleistungsfaktor = 0.9
                        DLL_Technologie_Lang = "Organisch"
                End Select
                DLL_Art_Gebaeudeintegration_Lang = "Unbelüftete Module"
                Case 1
                    'mäßig belüftete Module
                    Select Case DLL_Technologie
                        Case 0
                            DLL_Systemleistungsfaktor = 0.75
                            DLL_Technologie_Lang = "Kristallin, CIS, CdTe"
                        Case 1
                            DLL_Systemleistungsfaktor = 0.77
                            DLL_Technologie_Lang = "Amorph (triple), HIT"
                        Case 2
                            DLL_Systemleistungsfaktor = 0.89
                            DLL_Technologie_Lang = "Organisch"
                    End Select
                DLL_Art_Gebaeudeintegration_Lang = "Mäßig belüftete Module"
                Case 2
                    'stark belüftete Module
                    Select Case DLL_Technologie
                        Case 0
                            DLL_Systemleistungsfaktor = 0.8
                            DLL_Technologie_Lang = "Kristallin, CIS, CdTe"
                        Case 1
                            DLL_Systemleistungsfaktor = 0.8
                            DLL_Technologie_Lang = "Amorph (triple), HIT"
                        Case 2
                            DLL_Systemleistungsfaktor = 0.88
                            DLL_Technologie_Lang = "Organisch"
                    End Select
                DLL_Art_Gebaeudeintegration_Lang = "Stark belüftete Module"
            End Select
            'Gesamtfläche der Solarmodule
            DLL_Flaeche = DLL_Flaeche_Modul * DLL_Anzahl_Modul

            'Peakleistung Solarmodule
            Select Case DLL_Berechnung_Peakleistung
                ' Module rating in W divided by 1000 times the count, e.g. 220 / 1000 × 10 = 2.2.
                Case 0
                    DLL_Peakleistung = (DLL_Peakleistung_Modul / 1000) * DLL_Anzahl_Modul
                    DLL_Zelltyp_Lang = "Herstellerangaben"
                ' Coefficient times the total area computed just above, e.g. 0.182 × (1.67 × 10) =
                ' 3.0394. An unknown cell code reuses the previous coefficient, and a method code
                ' other than 0 or 1 leaves DLL_Peakleistung unchanged.
                Case 1
                    Select Case DLL_Zelltyp
                        Case 0
                            DLL_Peakleistungskoeffizient = 0.135
                            DLL_Zelltyp_Lang = "Monokristallines Silizium (bis 2016)"
                        Case 1
                            DLL_Peakleistungskoeffizient = 0.182
                            DLL_Zelltyp_Lang = "Monokristallines Silizium (ab 2017)"
                        Case 2
                            DLL_Peakleistungskoeffizient = 0.125
                            DLL_Zelltyp_Lang = "Polykristallines Silizium (bis 2016)"
                        Case 3
                            DLL_Peakleistungskoeffizient = 0.166
                            DLL_Zelltyp_Lang = "Polykristallines Silizium (ab 2017)"
                    End Select
                    DLL_Peakleistung = DLL_Peakleistungskoeffizient * DLL_Flaeche
            End Select

            ' Example: 2.2 becomes 1.98.
            DLL_Peakleistung_25 = DLL_Peakleistung * 0.9

            'Texte
            Select Case DLL_Himmelsrichtung
                ' Only maps the orientation code to a display text from application settings; code
                ' 0 gives the south-east text, matching the south-east tables used for code 0 in
                ' Strahlungsintensitaet.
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

            'Berechnung Energiegewinn
            'Stromgewinn Eel,PV:
            'Der vertikale Immissionspeakfluss E_SOL ging bereits in Halbmonatswerten, in kWh/m2h und in Abhängigkeit von der Himmelsorientierung in die Faktorberechnung von Tabelle 10 ein. Dennoch werden die Ergebnisse immer als Monatswerte ausgegeben und wie folgt berechnet.

            DLL_Ergebnis = Nullnummer(0)

            'Tabelle 11 – Faktoren für die Berechnung des Stromgewinns Eel,PV
            'Energetischen Wirkungsgrad des Systems beinhaltet: Energetischen Wirkungsgrad des Wechselrichters sowie Wirtungsgrad der Verkabelung und sonstige Verluste
            'für Deutschland η_cal = 1 // für alle Anderen Regionen müssen 0,8 angesetzt werden
            DLL_Ergebnis.Januar = DLL_Strahlungsintensitaet_E_SOL.Januar * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
            ' Every month uses the same product of irradiation, reduced peak power and performance
            ' factor, e.g. 74.4 × 1.98 × 0.7 ≈ 103.12.
            DLL_Ergebnis.Februar = DLL_Strahlungsintensitaet_E_SOL.Februar * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
            DLL_Ergebnis.Maerz = DLL_Strahlungsintensitaet_E_SOL.Maerz * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
            DLL_Ergebnis.April = DLL_Strahlungsintensitaet_E_SOL.April * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
            DLL_Ergebnis.Mai = DLL_Strahlungsintensitaet_E_SOL.Mai * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
            DLL_Ergebnis.Juni = DLL_Strahlungsintensitaet_E_SOL.Juni * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
            DLL_Ergebnis.Juli = DLL_Strahlungsintensitaet_E_SOL.Juli * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
            DLL_Ergebnis.August = DLL_Strahlungsintensitaet_E_SOL.August * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
            DLL_Ergebnis.September = DLL_Strahlungsintensitaet_E_SOL.September * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
            DLL_Ergebnis.Oktober = DLL_Strahlungsintensitaet_E_SOL.Oktober * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
            DLL_Ergebnis.November = DLL_Strahlungsintensitaet_E_SOL.November * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1
            DLL_Ergebnis.Dezember = DLL_Strahlungsintensitaet_E_SOL.Dezember * DLL_Peakleistung_25 * DLL_Systemleistungsfaktor / 1

            ' Because DLL_Ergebnis was reset to zero first, a run that fails before this line
            ' leaves Jahr at 0 and the unreached months at 0.
            DLL_Ergebnis.Jahr = Jahressumme(DLL_Ergebnis)
            ' Reached only on success; a failure anywhere above ends the call through the empty
            ' Catch with the fields partly updated.
            Exit Sub

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns daily irradiation per month for a tilted surface. It picks the orientation's tilt
    ''' rows from Konstante.Klimazone, then interpolates each month linearly between the two
    ''' tabulated tilts that bracket Neigung. Jahr is not set and stays 0.
    ''' </summary>
    Public Function Strahlungsintensitaet(Neigung As Single, Himmelsrichtung As Single) As Class_Structure.VarErgebnisse
        Dim Erg As Class_Structure.VarErgebnisse
        Dim Solar As Class_Structure.VarSolar
        Dim Strahlung_Horizontal_Jan As Single
        Dim Strahlung_Horizontal_Jul As Single
        Dim Strahlung_Horizontal_Sep As Single
        Dim Strahlung_Vertikal_Jan As Single
        Dim Strahlung_Vertikal_Jul As Single
        Dim Strahlung_Vertikal_Sep As Single
        Dim Menge As Single
        Dim Neigung_Start As Single
        Dim Solar_Start As Class_Structure.VarErgebnisse
        Dim Solar_End As Class_Structure.VarErgebnisse

        Try

            ' Himmelsrichtung is a Single, but only the whole codes -7 to 0 match. Any other value
            ' leaves Solar at its default, so every month comes out 0 for a tilt within 0 to 90.
            Select Case Himmelsrichtung
                Case -7
                    'Norden
                    With Solar
                        ' The 0° row is the same for every orientation; only the 30°, 45°, 60° and
                        ' 90° rows differ per direction.
                        .Solar_0 = Konstante.Klimazone.Solar_0
                        .Solar_30 = Konstante.Klimazone.N.Solar_30
                        .Solar_45 = Konstante.Klimazone.N.Solar_45
                        .Solar_60 = Konstante.Klimazone.N.Solar_60
                        .Solar_90 = Konstante.Klimazone.N.Solar_90
                    End With
                    Strahlung_Horizontal_Jan = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Strahlung_Horizontal_Jul = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Strahlung_Horizontal_Sep = Konstante.Strahlungsintensitaet.Horizontal.September
                    Strahlung_Vertikal_Jan = Konstante.Strahlungsintensitaet.N.Januar
                    Strahlung_Vertikal_Jul = Konstante.Strahlungsintensitaet.N.Juli
                    Strahlung_Vertikal_Sep = Konstante.Strahlungsintensitaet.N.September
                Case -1
                    'Nord-Ost
                    With Solar
                        .Solar_0 = Konstante.Klimazone.Solar_0
                        .Solar_30 = Konstante.Klimazone.NO.Solar_30
                        .Solar_45 = Konstante.Klimazone.NO.Solar_45
                        .Solar_60 = Konstante.Klimazone.NO.Solar_60
                        .Solar_90 = Konstante.Klimazone.NO.Solar_90
                    End With
                    Strahlung_Horizontal_Jan = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Strahlung_Horizontal_Jul = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Strahlung_Horizontal_Sep = Konstante.Strahlungsintensitaet.Horizontal.September
                    Strahlung_Vertikal_Jan = Konstante.Strahlungsintensitaet.NO.Januar
                    Strahlung_Vertikal_Jul = Konstante.Strahlungsintensitaet.NO.Juli
                    Strahlung_Vertikal_Sep = Konstante.Strahlungsintensitaet.NO.September
                Case -3
                    'Nord-West
                    With Solar
                        .Solar_0 = Konstante.Klimazone.Solar_0
                        .Solar_30 = Konstante.Klimazone.NW.Solar_30
                        .Solar_45 = Konstante.Klimazone.NW.Solar_45
                        .Solar_60 = Konstante.Klimazone.NW.Solar_60
                        .Solar_90 = Konstante.Klimazone.NW.Solar_90
                    End With
                    Strahlung_Horizontal_Jan = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Strahlung_Horizontal_Jul = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Strahlung_Horizontal_Sep = Konstante.Strahlungsintensitaet.Horizontal.September
                    Strahlung_Vertikal_Jan = Konstante.Strahlungsintensitaet.NW.Januar
                    Strahlung_Vertikal_Jul = Konstante.Strahlungsintensitaet.NW.Juli
                    Strahlung_Vertikal_Sep = Konstante.Strahlungsintensitaet.NW.September
                Case -4
                    'Ost
                    With Solar
                        .Solar_0 = Konstante.Klimazone.Solar_0
                        .Solar_30 = Konstante.Klimazone.O.Solar_30
                        .Solar_45 = Konstante.Klimazone.O.Solar_45
                        .Solar_60 = Konstante.Klimazone.O.Solar_60
                        .Solar_90 = Konstante.Klimazone.O.Solar_90
                    End With
                    Strahlung_Horizontal_Jan = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Strahlung_Horizontal_Jul = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Strahlung_Horizontal_Sep = Konstante.Strahlungsintensitaet.Horizontal.September
                    Strahlung_Vertikal_Jan = Konstante.Strahlungsintensitaet.O.Januar
                    Strahlung_Vertikal_Jul = Konstante.Strahlungsintensitaet.O.Juli
                    Strahlung_Vertikal_Sep = Konstante.Strahlungsintensitaet.O.September
                Case -6
                    'West
                    With Solar
                        .Solar_0 = Konstante.Klimazone.Solar_0
                        .Solar_30 = Konstante.Klimazone.W.Solar_30
                        .Solar_45 = Konstante.Klimazone.W.Solar_45
                        .Solar_60 = Konstante.Klimazone.W.Solar_60
                        .Solar_90 = Konstante.Klimazone.W.Solar_90
                    End With
                    Strahlung_Horizontal_Jan = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Strahlung_Horizontal_Jul = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Strahlung_Horizontal_Sep = Konstante.Strahlungsintensitaet.Horizontal.September
                    Strahlung_Vertikal_Jan = Konstante.Strahlungsintensitaet.W.Januar
                    Strahlung_Vertikal_Jul = Konstante.Strahlungsintensitaet.W.Juli
                    Strahlung_Vertikal_Sep = Konstante.Strahlungsintensitaet.W.September
                Case 0
                    'Süd-Ost
                    With Solar
                        .Solar_0 = Konstante.Klimazone.Solar_0
                        .Solar_30 = Konstante.Klimazone.SO.Solar_30
                        .Solar_45 = Konstante.Klimazone.SO.Solar_45
                        .Solar_60 = Konstante.Klimazone.SO.Solar_60
                        .Solar_90 = Konstante.Klimazone.SO.Solar_90
                    End With
                    Strahlung_Horizontal_Jan = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Strahlung_Horizontal_Jul = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Strahlung_Horizontal_Sep = Konstante.Strahlungsintensitaet.Horizontal.September
                    Strahlung_Vertikal_Jan = Konstante.Strahlungsintensitaet.SO.Januar
                    Strahlung_Vertikal_Jul = Konstante.Strahlungsintensitaet.SO.Juli
                    Strahlung_Vertikal_Sep = Konstante.Strahlungsintensitaet.SO.September
                Case -2
                    'Süd-West
                    With Solar
                        .Solar_0 = Konstante.Klimazone.Solar_0
                        .Solar_30 = Konstante.Klimazone.SW.Solar_30
                        .Solar_45 = Konstante.Klimazone.SW.Solar_45
                        .Solar_60 = Konstante.Klimazone.SW.Solar_60
                        .Solar_90 = Konstante.Klimazone.SW.Solar_90
                    End With
                    Strahlung_Horizontal_Jan = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Strahlung_Horizontal_Jul = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Strahlung_Horizontal_Sep = Konstante.Strahlungsintensitaet.Horizontal.September
                    Strahlung_Vertikal_Jan = Konstante.Strahlungsintensitaet.SW.Januar
                    Strahlung_Vertikal_Jul = Konstante.Strahlungsintensitaet.SW.Juli
                    Strahlung_Vertikal_Sep = Konstante.Strahlungsintensitaet.SW.September
                Case -5
                    'Süd
                    With Solar
                        .Solar_0 = Konstante.Klimazone.Solar_0
                        .Solar_30 = Konstante.Klimazone.S.Solar_30
                        .Solar_45 = Konstante.Klimazone.S.Solar_45
                        .Solar_60 = Konstante.Klimazone.S.Solar_60
                        .Solar_90 = Konstante.Klimazone.S.Solar_90
                    End With
                    Strahlung_Horizontal_Jan = Konstante.Strahlungsintensitaet.Horizontal.Januar
                    Strahlung_Horizontal_Jul = Konstante.Strahlungsintensitaet.Horizontal.Juli
                    Strahlung_Horizontal_Sep = Konstante.Strahlungsintensitaet.Horizontal.September
                    Strahlung_Vertikal_Jan = Konstante.Strahlungsintensitaet.S.Januar
                    Strahlung_Vertikal_Jul = Konstante.Strahlungsintensitaet.S.Juli
                    Strahlung_Vertikal_Sep = Konstante.Strahlungsintensitaet.S.September
            End Select

            'Strahlungsintensität in Abhängigkeit der Dachneigung bestimmen
            If (Neigung >= 0) And (Neigung <= 30) Then
                Menge = 30
                Neigung_Start = 0
                Solar_Start = Solar.Solar_0
                Solar_End = Solar.Solar_30
            End If
            If (Neigung > 30) And (Neigung <= 45) Then
                Menge = 15
                Neigung_Start = 30
                Solar_Start = Solar.Solar_30
                Solar_End = Solar.Solar_45
            End If
            If (Neigung > 45) And (Neigung <= 60) Then
                Menge = 15
                Neigung_Start = 45
                Solar_Start = Solar.Solar_45
                Solar_End = Solar.Solar_60
            End If
            If (Neigung > 60) And (Neigung <= 90) Then
                Menge = 30
                Neigung_Start = 60
                Solar_Start = Solar.Solar_60
                Solar_End = Solar.Solar_90
            End If

            With Erg
                ' Computes start − (start − end) / Menge × (Neigung − Neigung_Start). For example,
                ' tilt 40 with Solar_30 = 120 and Solar_45 = 105 gives 120 − 15 / 15 × 10 = 110.
                .Januar = Solar_Start.Januar - ((Solar_Start.Januar - Solar_End.Januar) / Menge * (Neigung - Neigung_Start))
                ' A negative result is replaced by its absolute value; each month below does the
                ' same.
                If .Januar < 0 Then .Januar = .Januar * -1

                .Februar = Solar_Start.Februar - ((Solar_Start.Februar - Solar_End.Februar) / Menge * (Neigung - Neigung_Start))
                If .Februar < 0 Then .Februar = .Februar * -1

                .Maerz = Solar_Start.Maerz - ((Solar_Start.Maerz - Solar_End.Maerz) / Menge * (Neigung - Neigung_Start))
                If .Maerz < 0 Then .Maerz = .Maerz * -1

                .April = Solar_Start.April - ((Solar_Start.April - Solar_End.April) / Menge * (Neigung - Neigung_Start))
                If .April < 0 Then .April = .April * -1

                .Mai = Solar_Start.Mai - ((Solar_Start.Mai - Solar_End.Mai) / Menge * (Neigung - Neigung_Start))
                If .Mai < 0 Then .Mai = .Mai * -1

                .Juni = Solar_Start.Juni - ((Solar_Start.Juni - Solar_End.Juni) / Menge * (Neigung - Neigung_Start))
                If .Juni < 0 Then .Juni = .Juni * -1

                .Juli = Solar_Start.Juli - ((Solar_Start.Juli - Solar_End.Juli) / Menge * (Neigung - Neigung_Start))
                If .Juli < 0 Then .Juli = .Juli * -1

                .August = Solar_Start.August - ((Solar_Start.August - Solar_End.August) / Menge * (Neigung - Neigung_Start))
                If .August < 0 Then .August = .August * -1

                .September = Solar_Start.September - ((Solar_Start.September - Solar_End.September) / Menge * (Neigung - Neigung_Start))
                If .September < 0 Then .September = .September * -1

                .Oktober = Solar_Start.Oktober - ((Solar_Start.Oktober - Solar_End.Oktober) / Menge * (Neigung - Neigung_Start))
                If .Oktober < 0 Then .Oktober = .Oktober * -1

                .November = Solar_Start.November - ((Solar_Start.November - Solar_End.November) / Menge * (Neigung - Neigung_Start))
                If .November < 0 Then .November = .November * -1

                .Dezember = Solar_Start.Dezember - ((Solar_Start.Dezember - Solar_End.Dezember) / Menge * (Neigung - Neigung_Start))
                If .Dezember < 0 Then .Dezember = .Dezember * -1
            End With

        Catch ex As Exception
        End Try
        ' Returned even after a caught exception, carrying the months filled so far and zeros for
        ' the rest.
        Return Erg
    End Function
    ''' <summary>
    ''' Fills all twelve months and Jahr with Wert; Berechnung calls it with 0 to reset DLL_Ergebnis
    ''' before the monthly products are written.
    ''' </summary>
    Public Function Nullnummer(Wert As Single) As Class_Structure.VarErgebnisse
        Dim Erg As Class_Structure.VarErgebnisse
        With Erg
            .Januar = Wert
            .Februar = Wert
            .Maerz = Wert
            .April = Wert
            .Mai = Wert
            .Juni = Wert
            .Juli = Wert
            .August = Wert
            .September = Wert
            .Oktober = Wert
            .November = Wert
            .Dezember = Wert
            .Jahr = Wert
            Return Erg
        End With
    End Function

    ''' <summary>
    ''' Sums only the twelve months and ignores Jahr, so it works on values whose Jahr is stale or
    ''' unset, as in Berechnung where Jahr is assigned from it.
    ''' </summary>
    Public Function Jahressumme(Wert As Class_Structure.VarErgebnisse) As Single
        Return Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + Wert.September + Wert.Oktober + Wert.November + Wert.Dezember
    End Function

End Class
