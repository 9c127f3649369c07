' Loads a List & Label report object with the energy results of a residential building, which
' means it reads the results from the shared state in VB_Allgemein and writes them as named report
' variables. It covers the project, an optional reference building, the pass/fail checks, the
' auxiliary geometry values and four kinds of images: three project charts, two monthly balance
' charts and an efficiency label. Each image is drawn to a PNG in the temp folder under
' VB_Version.DatenPfadTemp. The next call then loads that PNG by rebuilding its path from the same
' folder and the shared counter VB_Version.Bildnummer. Because of this, drawing must come before
' loading, and the counter must change between drawings that use the same file prefix. The counter
' is raised three times per call, and those increments stay raised even if an error occurs later.
Imports System.Math
Imports System.Data.OleDb
Imports combit.Reporting
Imports System.Globalization.CultureInfo

Partial Public Class Form_Projekt_4108_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Registers all result variables and images on ListLabel_SE for one print run. Variable names
    ''' use dotted groups (Ergebnisse.Projekt, .Referenzgebaeude, .Bewertung, .Nebenrechnungen,
    ''' .Bilder), and report layouts refer to these exact strings.
    ''' </summary>
    Private Sub ListLabel_Ergebnisse_anmelden()

        ' Raises the shared image counter before anything is drawn, so this run's first file names
        ' use a number different from the value the counter held when the call began.
        VB_Version.Bildnummer += 1

        ' Computed once and passed unchanged to all three project charts below, so they receive
        ' the same maximum value.
        Dim Hoechstwert As Single = Berechnung_Hoechstwert_WB_4108()

        ' Any exception from here on ends the whole registration. Variables added before the
        ' failure stay on ListLabel_SE.
        Try

            ' Every .Variables.Add inside this block targets ListLabel_SE, including the calls
            ' placed between the chart and label blocks further down.
            With Me.ListLabel_SE

                ' Per-square-metre values are derived by dividing the stored total by ANutz. For
                ' example, Q_p 12000 with ANutz 150 gives 80. VB's / operator always divides in
                ' floating point, so ANutz = 0 yields Infinity or NaN instead of an exception.
                .Variables.Add("Ergebnisse.Projekt.Q_p_m2", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_p / VB_Allgemein.Wohnbau.ANutz)
                .Variables.Add("Ergebnisse.Projekt.Q_p", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_p)

                .Variables.Add("Ergebnisse.Projekt.Q_f_m2", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_f / VB_Allgemein.Wohnbau.ANutz)
                .Variables.Add("Ergebnisse.Projekt.Q_f", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_f)

                ' Unlike Q_p and Q_f, the heat value per m² is taken as stored rather than divided
                ' here, and the total comes from the separate Q_h_a field.
                .Variables.Add("Ergebnisse.Projekt.Q_h_m2", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_h_m2)
                .Variables.Add("Ergebnisse.Projekt.Q_h", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_h_a)

                .Variables.Add("Ergebnisse.Projekt.HT_vorh", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.HT_vorh)
                .Variables.Add("Ergebnisse.Projekt.Anlagenaufwandszahl", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Anlagenaufwandszahl)

                ' CO2 follows the same pattern as Q_p: total divided by ANutz gives the per-m²
                ' figure.
                .Variables.Add("Ergebnisse.Projekt.CO2_m2", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.CO2 / VB_Allgemein.Wohnbau.ANutz)
                .Variables.Add("Ergebnisse.Projekt.CO2", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.CO2)

                .Variables.Add("Ergebnisse.Projekt.Luftwechselrate", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Luftwechselrate)

                ' The reference building is only filled with real values for Energiegesetz codes
                ' 2, 3, 7, 9, 11 and 13. The same code list decides the label's EnEV flag further
                ' down, so both lists must be changed together.
                Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

                    Case 2, 3, 7, 9, 11, 13
                        ' Aktiv lets the report layout decide whether to show the reference block
                        ' at all.
                        .Variables.Add("Ergebnisse.Referenzgebaeude.Aktiv", True)
                        .Variables.Add("Ergebnisse.Referenzgebaeude.Q_p_m2", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_p / VB_Allgemein.Wohnbau.ANutz)
                        .Variables.Add("Ergebnisse.Referenzgebaeude.Q_p", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_p)

                        .Variables.Add("Ergebnisse.Referenzgebaeude.Q_f_m2", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_f / VB_Allgemein.Wohnbau.ANutz)
                        .Variables.Add("Ergebnisse.Referenzgebaeude.Q_f", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_f)

                        .Variables.Add("Ergebnisse.Referenzgebaeude.Q_h_m2", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_h_m2)
                        .Variables.Add("Ergebnisse.Referenzgebaeude.Q_h", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_h_a)

                        .Variables.Add("Ergebnisse.Referenzgebaeude.HT_vorh", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.HT_vorh)
                        .Variables.Add("Ergebnisse.Referenzgebaeude.Anlagenaufwandszahl", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Anlagenaufwandszahl)

                        .Variables.Add("Ergebnisse.Referenzgebaeude.CO2_m2", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.CO2 / VB_Allgemein.Wohnbau.ANutz)
                        .Variables.Add("Ergebnisse.Referenzgebaeude.CO2", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.CO2)

                        .Variables.Add("Ergebnisse.Referenzgebaeude.Luftwechselrate", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Luftwechselrate)

                    ' For every other code, the same variable names are registered with zero and
                    ' Aktiv = False. As a result, the report finds each Referenzgebaeude variable
                    ' defined whichever branch ran.
                    Case Else
                        .Variables.Add("Ergebnisse.Referenzgebaeude.Aktiv", False)
                        .Variables.Add("Ergebnisse.Referenzgebaeude.Q_p_m2", 0)
                        .Variables.Add("Ergebnisse.Referenzgebaeude.Q_p", 0)

                        .Variables.Add("Ergebnisse.Referenzgebaeude.Q_f_m2", 0)
                        .Variables.Add("Ergebnisse.Referenzgebaeude.Q_f", 0)

                        .Variables.Add("Ergebnisse.Referenzgebaeude.Q_h_m2", 0)
                        .Variables.Add("Ergebnisse.Referenzgebaeude.Q_h", 0)

                        .Variables.Add("Ergebnisse.Referenzgebaeude.HT_vorh", 0)
                        .Variables.Add("Ergebnisse.Referenzgebaeude.Anlagenaufwandszahl", 0)

                        .Variables.Add("Ergebnisse.Referenzgebaeude.CO2_m2", 0)
                        .Variables.Add("Ergebnisse.Referenzgebaeude.CO2", 0)

                        .Variables.Add("Ergebnisse.Referenzgebaeude.Luftwechselrate", 0)

                End Select

                .Variables.Add("Ergebnisse.Bewertung.Q_p_vorh", VB_Allgemein.Bewertung.Q_p_vorh_Jahr)
                .Variables.Add("Ergebnisse.Bewertung.Q_p_zul", VB_Allgemein.Bewertung.Q_p_zul_Jahr)
                .Variables.Add("Ergebnisse.Bewertung.Q_p_Text", VB_Allgemein.Bewertung.Q_p_Bewertung_Text)
                .Variables.Add("Ergebnisse.Bewertung.Q_p_Prozent", VB_Allgemein.Bewertung.Q_p_Prozent)

                ' The flag is False only when the existing value is strictly above the limit, so
                ' equality counts as met. For example, vorh 75 and zul 75 gives True, while vorh
                ' 75.1 gives False.
                If VB_Allgemein.Bewertung.Q_p_vorh_Jahr > VB_Allgemein.Bewertung.Q_p_zul_Jahr Then

                    .Variables.Add("Ergebnisse.Bewertung.Q_p_Erfuellt", False)

                Else

                    .Variables.Add("Ergebnisse.Bewertung.Q_p_Erfuellt", True)

                End If


                .Variables.Add("Ergebnisse.Bewertung.HT_vorh", VB_Allgemein.Bewertung.HT_vorh)
                .Variables.Add("Ergebnisse.Bewertung.HT_zul", VB_Allgemein.Bewertung.HT_zul)
                .Variables.Add("Ergebnisse.Bewertung.HT_Text", VB_Allgemein.Bewertung.HT_Bewertung_Text)
                .Variables.Add("Ergebnisse.Bewertung.HT_Prozent", VB_Allgemein.Bewertung.HT_Prozent)

                ' Same rule for the transmission value: HT_vorh equal to HT_zul still counts as
                ' fulfilled.
                If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul Then

                    .Variables.Add("Ergebnisse.Bewertung.HT_Erfuellt", False)

                Else

                    .Variables.Add("Ergebnisse.Bewertung.HT_Erfuellt", True)

                End If

                ' A second HT limit is checked against the same HT_vorh, so both flags can differ
                ' for one building.
                .Variables.Add("Ergebnisse.Bewertung.HT_zul_2", VB_Allgemein.Bewertung.HT_zul_2)
                .Variables.Add("Ergebnisse.Bewertung.HT_Text_2", VB_Allgemein.Bewertung.HT_Bewertung_Text_2)
                .Variables.Add("Ergebnisse.Bewertung.HT_Prozent_2", VB_Allgemein.Bewertung.HT_Prozent_2)

                ' Compares against HT_zul_2 with the same strict greater-than rule as the first HT
                ' check.
                If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul_2 Then

                    .Variables.Add("Ergebnisse.Bewertung.HT_Erfuellt_2", False)

                Else

                    .Variables.Add("Ergebnisse.Bewertung.HT_Erfuellt_2", True)

                End If

                ' Here the stored yearly value is treated as per m² and multiplied by ANutz to get
                ' the total, the reverse of the Projekt values above. For example, 50 × 150 =
                ' 7500.
                .Variables.Add("Ergebnisse.Bewertung.Q_f_vorh", VB_Allgemein.Bewertung.Q_f_vorh_Jahr * VB_Allgemein.Wohnbau.ANutz)
                .Variables.Add("Ergebnisse.Bewertung.Q_f_vorh_m2", VB_Allgemein.Bewertung.Q_f_vorh_Jahr)
                .Variables.Add("Ergebnisse.Bewertung.Q_f_Strom_P5", VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr)

                ' The efficiency class is passed through exactly as stored in Bewertung.
                .Variables.Add("Ergebnisse.Bewertung.Effizienzklasse", VB_Allgemein.Bewertung.Energieeffizienzklasse)

                .Variables.Add("Ergebnisse.Nebenrechnungen.ANutz", VB_Allgemein.Wohnbau.ANutz)
                .Variables.Add("Ergebnisse.Nebenrechnungen.Bruttovolumen", VB_Allgemein.Wohnbau.Bruttovolumen)

                .Variables.Add("Ergebnisse.Nebenrechnungen.Umfassungsflaeche", VB_Allgemein.Wohnbau.Umfassungsflaeche)
                .Variables.Add("Ergebnisse.Nebenrechnungen.Aussenwandflaeche", VB_Allgemein.Wohnbau.Aussenwandflaeche)
                .Variables.Add("Ergebnisse.Nebenrechnungen.Fensterflaeche", VB_Allgemein.Wohnbau.Fensterflaeche)

                .Variables.Add("Ergebnisse.Nebenrechnungen.Fensterflaeche_ohne_Tuer", VB_Allgemein.Wohnbau.Fensterflaeche_ohne_Tuer)
                .Variables.Add("Ergebnisse.Nebenrechnungen.Tuerflaeche", VB_Allgemein.Wohnbau.Tuerflaeche)

                ' The stored share is a fraction and the report gets a percentage. For example,
                ' 0.23 becomes 23.
                .Variables.Add("Ergebnisse.Nebenrechnungen.Fensterflaechenanteil", VB_Allgemein.Wohnbau.Fensterflaechenanteil * 100)

                .Variables.Add("Ergebnisse.Nebenrechnungen.A_VE", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.A_VE)

                'Primärenergie

                Chart_Projekt_Primaerenergie_4108_zeichnen(Chart1, VB_Version.Bildnummer, Hoechstwert, 900, 350)
                ' Chart1 is drawn for the current Bildnummer at 900×350, then the PNG path is
                ' rebuilt from DatenPfadTemp, "\temp\", a chart-specific prefix and the same
                ' number. All three project charts share one number, and only their prefixes keep
                ' the file names apart.
                .Variables.Add("Ergebnisse.Bilder.Primaerenergie", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Chart_Primaerenergie_Projekt_" & VB_Version.Bildnummer & ".png"))

                'Endenergie

                Chart_Projekt_Endenergie_4108_zeichnen(Chart1, VB_Version.Bildnummer, Hoechstwert, 900, 350)
                ' Reuses Chart1 and the same Bildnummer. The Endenergie prefix separates its file
                ' from the Primaerenergie one.
                .Variables.Add("Ergebnisse.Bilder.Endenergie", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Chart_Endenergie_Projekt_" & VB_Version.Bildnummer & ".png"))

                'Energieträger

                Chart_Projekt_Energietraeger_4108_zeichnen(Chart1, VB_Version.Bildnummer, Hoechstwert, 900, 350)
                ' Third drawing on Chart1 with the same number, again told apart from the others
                ' only by its Energietraeger prefix.
                .Variables.Add("Ergebnisse.Bilder.Energietraeger", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Chart_Energietraeger_Projekt_" & VB_Version.Bildnummer & ".png"))

                'Monatsbilanz

                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Verluste.Januar", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.Januar)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Verluste.Februar", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.Februar)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Verluste.Maerz", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.Maerz)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Verluste.April", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.April)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Verluste.Mai", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.Mai)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Verluste.Juni", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.Juni)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Verluste.Juli", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.Juli)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Verluste.August", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.August)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Verluste.September", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.September)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Verluste.Oktober", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.Oktober)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Verluste.November", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.November)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Verluste.Dezember", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.Dezember)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Verluste.Jahr", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.Jahr)

                ' Monthly gains are published the same way, with twelve months plus Jahr.
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Gewinne.Januar", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.Januar)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Gewinne.Februar", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.Februar)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Gewinne.Maerz", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.Maerz)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Gewinne.April", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.April)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Gewinne.Mai", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.Mai)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Gewinne.Juni", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.Juni)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Gewinne.Juli", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.Juli)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Gewinne.August", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.August)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Gewinne.September", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.September)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Gewinne.Oktober", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.Oktober)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Gewinne.November", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.November)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Gewinne.Dezember", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.Dezember)
                .Variables.Add("Ergebnisse.Projekt.Monatsbilanz.Gewinne.Jahr", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.Jahr)

                ' Monate is a working buffer, refilled for each chart series in turn. Each refill
                ' overwrites all twelve month fields, so no month from the previous series remains
                ' in it.
                Dim Monate As DLL_Structure.Class_Structure.VarErgebnisse

                'Gewinne

                With Monate

                    ' Gains for the project become series 1 of the monthly balance chart.
                    .Januar = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.Januar

                    .Februar = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.Februar

                    .Maerz = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.Maerz

                    .April = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.April

                    .Mai = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.Mai

                    .Juni = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.Juni

                    .Juli = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.Juli

                    .August = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.August

                    .September = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.September

                    .Oktober = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.Oktober

                    .November = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.November

                    .Dezember = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.Dezember

                End With

                ' Series 1 is switched on and given its translated caption through MySprache and a
                ' settings key, then receives the gains months.
                With Chart_P5

                    .Reihe_1_Aktiv = True
                    .Reihe_1_Name = MySprache(My.Settings.Beschriftung_Gewinne)
                    .Reihe_1_Wert = Monate

                End With

                'Verluste

                With Monate

                    ' Losses for the project, the second series of the same chart.
                    .Januar = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.Januar

                    .Februar = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.Februar

                    .Maerz = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.Maerz

                    .April = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.April

                    .Mai = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.Mai

                    .Juni = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.Juni

                    .Juli = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.Juli

                    .August = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.August

                    .September = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.September

                    .Oktober = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.Oktober

                    .November = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.November

                    .Dezember = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.MBV.Verluste.Dezember

                End With

                ' Series 2 carries the losses with its own translated caption.
                With Chart_P5

                    .Reihe_2_Aktiv = True
                    .Reihe_2_Name = MySprache(My.Settings.Beschriftung_Verluste)
                    .Reihe_2_Wert = Monate

                End With

                'Solarstrom

                With Monate

                    ' The third series is filled with zeros for every month.
                    .Januar = 0

                    .Februar = 0

                    .Maerz = 0

                    .April = 0

                    .Mai = 0

                    .Juni = 0

                    .Juli = 0

                    .August = 0

                    .September = 0

                    .Oktober = 0

                    .November = 0

                    .Dezember = 0

                End With

                ' Series 3 is switched off with an empty name and zero months, so nothing from a
                ' previous use of Chart_P5 stays in that series.
                With Chart_P5

                    .Reihe_3_Aktiv = False
                    .Reihe_3_Name = ""
                    .Reihe_3_Wert = Monate

                End With


                With Chart_P5

                    ' The on-screen size and the print size are both set to 900×250, matching the
                    ' width of the project charts above.
                    .Width = 900
                    .Height = 250
                    .SplineTension = 90
                    ' The heading combines the translated monthly balance label with the
                    ' translated project label in parentheses.
                    .Ueberschrift = MySprache(My.Settings.Beschriftung_Monatsbilanz) & " (" & MySprache(My.Settings.Beschriftung_Projekt) & ")"

                    ' Drucknummer and DatenPfad receive the same counter and folder that the image
                    ' path below is built from, which is how the two refer to the same file.
                    .Drucknummer = VB_Version.Bildnummer
                    .DatenPfad = VB_Version.DatenPfadTemp
                    .Druckbreite = 900
                    .Druckhoehe = 250

                    ' Called only after all three series and every setting are assigned, because
                    ' the loaded image below depends on this step.
                    .Chart_erstellen()

                End With

                ' Loads Chart_<Bildnummer>.png from the temp folder for the project balance.
                .Variables.Add("Ergebnisse.Bilder.Gewinne_Verluste", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Chart_" & VB_Version.Bildnummer & ".png"))

                ' Must run before the reference balance chart. Both charts use the plain "Chart_"
                ' prefix, so without a new number the second file would take the first one's name.
                ' For example, counter 5 gives Chart_5.png for the project and Chart_6.png for the
                ' reference building.
                VB_Version.Bildnummer += 1

                'Monatsbilanz Referenzgebäude

                With Monate

                    ' The reference balance is built for every Energiegesetz code, unlike the
                    ' reference variables above. When the reference is inactive, its stored
                    ' monthly values are drawn as they are.
                    .Januar = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne.Januar

                    .Februar = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne.Februar

                    .Maerz = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne.Maerz

                    .April = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne.April

                    .Mai = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne.Mai

                    .Juni = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne.Juni

                    .Juli = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne.Juli

                    .August = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne.August

                    .September = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne.September

                    .Oktober = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne.Oktober

                    .November = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne.November

                    .Dezember = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Gewinne.Dezember

                End With

                ' Series 1 again holds gains, now from the reference building, under the same
                ' caption.
                With Chart_P5

                    .Reihe_1_Aktiv = True
                    .Reihe_1_Name = MySprache(My.Settings.Beschriftung_Gewinne)
                    .Reihe_1_Wert = Monate

                End With

                'Verluste

                With Monate

                    ' Reference losses refill the buffer for series 2.
                    .Januar = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Verluste.Januar

                    .Februar = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Verluste.Februar

                    .Maerz = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Verluste.Maerz

                    .April = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Verluste.April

                    .Mai = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Verluste.Mai

                    .Juni = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Verluste.Juni

                    .Juli = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Verluste.Juli

                    .August = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Verluste.August

                    .September = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Verluste.September

                    .Oktober = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Verluste.Oktober

                    .November = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Verluste.November

                    .Dezember = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.MBV.Verluste.Dezember

                End With

                ' Series 2 gets the reference losses under the losses caption.
                With Chart_P5

                    .Reihe_2_Aktiv = True
                    .Reihe_2_Name = MySprache(My.Settings.Beschriftung_Verluste)
                    .Reihe_2_Wert = Monate

                End With

                'Solarstrom

                With Monate

                    ' Series 3 is cleared to zero again for the reference chart.
                    .Januar = 0

                    .Februar = 0

                    .Maerz = 0

                    .April = 0

                    .Mai = 0

                    .Juni = 0

                    .Juli = 0

                    .August = 0

                    .September = 0

                    .Oktober = 0

                    .November = 0

                    .Dezember = 0

                End With

                ' Series 3 is disabled again, matching the project chart's setup.
                With Chart_P5

                    .Reihe_3_Aktiv = False
                    .Reihe_3_Name = ""
                    .Reihe_3_Wert = Monate

                End With


                With Chart_P5

                    ' Same dimensions as the project balance chart, so both images print at one
                    ' size.
                    .Width = 900
                    .Height = 250
                    .SplineTension = 90
                    ' The heading differs from the project chart only in its parenthesised
                    ' reference building label.
                    .Ueberschrift = MySprache(My.Settings.Beschriftung_Monatsbilanz) & " (" & MySprache(My.Settings.Beschriftung_Referenzgebaeude) & ")"

                    ' Uses the counter raised just above, so this chart and its loaded file share
                    ' the new number.
                    .Drucknummer = VB_Version.Bildnummer
                    .DatenPfad = VB_Version.DatenPfadTemp
                    .Druckbreite = 900
                    .Druckhoehe = 250

                    ' Chart_erstellen runs again with the updated series and number. The image
                    ' load must follow it, as with the project chart.
                    .Chart_erstellen()

                End With

                ' Loads Chart_<Bildnummer>.png for the reference balance, one number above the
                ' project balance file.
                .Variables.Add("Ergebnisse.Bilder.Gewinne_Verluste_Referenzgebaeude", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Chart_" & VB_Version.Bildnummer & ".png"))

                'Effizienzklasse

                Dim Label As New Steuerelement_Grafik_EPass.Steuerelement_WB_Label

                With Label

                    ' Clear is called before any value is set, so the settings below start from
                    ' the control's cleared state.
                    .Clear()

                    .DatenPfad = VB_Version.DatenPfadTemp

                    .Bildname = "Label"

                    ' Wert_vorh and Wert_PE both receive the existing primary energy value, and
                    ' Wert_EE receives the final energy value per m².
                    .Wert_vorh = VB_Allgemein.Bewertung.Q_p_vorh_Jahr

                    ' The new-build and existing-building limits are passed alongside the existing
                    ' value.
                    .Wert_zul_Neubau = VB_Allgemein.Bewertung.Q_p_Neubau_Jahr

                    .Wert_zul_Altbau = VB_Allgemein.Bewertung.Q_p_Altbau_Jahr

                    .Wert_EE = VB_Allgemein.Bewertung.Q_f_vorh_Jahr

                    .Wert_PE = VB_Allgemein.Bewertung.Q_p_vorh_Jahr

                    ' EnEV is set to 1 only for the same six codes that activate the reference
                    ' building. For every other code it is left as Clear left it.
                    Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

                        Case 2, 3, 7, 9, 11, 13

                            .EnEV = 1

                    End Select

                    ' Aktualisieren runs after all values and the EnEV flag are in place, before
                    ' the picture is produced.
                    .Aktualisieren()

                    ' The counter is raised once more, so the label's file number is one above the
                    ' reference chart's. For example, reference chart 6 gives label 7.
                    VB_Version.Bildnummer += 1

                    ' Picture gets the new counter value. The path below joins Bildname "Label",
                    ' an underscore and the same number.
                    .Picture(VB_Version.Bildnummer)

                End With

                ' Loads Label_<Bildnummer>.png, matching the Bildname, the folder and the number
                ' handed to the label control.
                .Variables.Add("Ergebnisse.Bilder.Label", Bild_laden(VB_Version.DatenPfadTemp & "\temp\Label_" & VB_Version.Bildnummer & ".png"))

            End With

        Catch ex As Exception
            ' Any failure is shown in a message box with its message and stack trace instead of
            ' being rethrown, so the caller continues with whatever variables were registered
            ' before the error.
            MsgBox(ex.Message + ex.StackTrace)
        End Try


    End Sub


End Class
