' Calculates a monthly heat balance for the reference building and writes every intermediate and
' final value into DLL_Wohnbau.Ergebnisse_Referenzgebaeude. The main Sub first derives the
' ventilation coefficient HV from an air change rate and the gross volume. It then spreads HT and
' HV over twelve months with the climate zone's loss constants, and internal gains with its gain
' constants. The Referenzgebaeude helper functions add up the per-component reference results from
' the component arrays, negating the opaque ones, and the Sub combines everything into monthly
' gains and losses. It turns these into Gamma, Eta and HWB, then an annual demand Q_h_a and its
' value per ANutz, Q_h_m2; HT and the per-component results must already be filled, since they are
' only read here.
Partial Public Class Class_4108_6

    ''' <summary>
    ''' Each block reads what the block before it wrote: HV must exist before the monthly HV, all
    ''' gain and loss parts before Gewinne and Verluste, and those before Gamma, Eta and HWB, so the
    ''' order of the blocks cannot be changed freely.
    ''' </summary>
    Public Sub Berechnung_MBV_Referenzgebaeude()

        With DLL_Wohnbau
            ' The factor chosen here (0.8 when Gebaeude_Vollgeschosse is False, 0.76 when True)
            ' multiplies every HV formula below, so it has to be set before either ventilation
            ' branch runs.
            Select Case .Gebaeude_Vollgeschosse
                Case False
                    .Ergebnisse_Referenzgebaeude.MBV.Luftvolumen = 0.8
                Case True
                    .Ergebnisse_Referenzgebaeude.MBV.Luftvolumen = 0.76
            End Select
        End With

        ' Dim_Qi is only assigned further down, inside the monthly block, and is used only for the
        ' internal gains QI.
        Dim Dim_Qi As Single

        ' Without DLL_Referenz_Anbau a fixed rate of 0.55 is used regardless of
        ' Dichtheitspruefung. Example: Luftvolumen 0.8 and Bruttovolumen 500 give HV = 0.8 * 0.34
        ' * 0.55 * 500 = 74.8.
        If DLL_Referenz_Anbau = False Then
            With DLL_Wohnbau

                .Ergebnisse_Referenzgebaeude.Luftwechselrate = 0.55
                .Ergebnisse_Referenzgebaeude.HV = .Ergebnisse_Referenzgebaeude.MBV.Luftvolumen * 0.34 * .Ergebnisse_Referenzgebaeude.Luftwechselrate * .Bruttovolumen * 1


            End With
        Else
            With DLL_Wohnbau

                ' Dichtheitspruefung 0, 1 and 2 select rates of 0.6, 0.7 and 1; any other value
                ' matches no Case, so Luftwechselrate and HV keep whatever they held before this
                ' call.
                Select Case .Dichtheitspruefung

                    Case 0

                        .Ergebnisse_Referenzgebaeude.Luftwechselrate = 0.6
                        .Ergebnisse_Referenzgebaeude.HV = .Ergebnisse_Referenzgebaeude.MBV.Luftvolumen * 0.34 * .Ergebnisse_Referenzgebaeude.Luftwechselrate * .Bruttovolumen

                        ' Only Be_Entlueftung = 2 changes the 0.6 result: the share
                        ' Be_Entlueftung_Anteil (in percent) is rated at 0.55 and the rest at 0.6.
                        ' Example: Anteil 40 gives a rate of 0.6 * 0.6 + 0.55 * 0.4 = 0.58.
                        Select Case .Be_Entlueftung
                            Case 2
                                ' HV already holds the plain 0.6 value from above, so it is reset
                                ' before the two weighted parts are added; without the reset that
                                ' value would be counted twice.
                                .Ergebnisse_Referenzgebaeude.HV = 0
                                .Ergebnisse_Referenzgebaeude.HV += .Ergebnisse_Referenzgebaeude.MBV.Luftvolumen * 0.34 * 0.6 * .Bruttovolumen * (1 - .Be_Entlueftung_Anteil / 100)
                                .Ergebnisse_Referenzgebaeude.HV += .Ergebnisse_Referenzgebaeude.MBV.Luftvolumen * 0.34 * 0.55 * .Bruttovolumen * (.Be_Entlueftung_Anteil / 100)

                                ' The rate is rebuilt with the same weights as HV, so afterwards
                                ' HV still equals Luftvolumen * 0.34 * Luftwechselrate *
                                ' Bruttovolumen.
                                .Ergebnisse_Referenzgebaeude.Luftwechselrate = 0
                                .Ergebnisse_Referenzgebaeude.Luftwechselrate += 0.6 * (1 - .Be_Entlueftung_Anteil / 100)
                                .Ergebnisse_Referenzgebaeude.Luftwechselrate += 0.55 * (.Be_Entlueftung_Anteil / 100)


                        End Select

                    Case 1
                        .Ergebnisse_Referenzgebaeude.Luftwechselrate = 0.7
                        .Ergebnisse_Referenzgebaeude.HV = .Ergebnisse_Referenzgebaeude.MBV.Luftvolumen * 0.34 * .Ergebnisse_Referenzgebaeude.Luftwechselrate * .Bruttovolumen

                    Case 2
                        .Ergebnisse_Referenzgebaeude.Luftwechselrate = 1
                        .Ergebnisse_Referenzgebaeude.HV = .Ergebnisse_Referenzgebaeude.MBV.Luftvolumen * 0.34 * .Ergebnisse_Referenzgebaeude.Luftwechselrate * .Bruttovolumen

                End Select

            End With
        End If



        With DLL_Wohnbau
            ' Each monthly transmission value is the single HT coefficient times that month's
            ' Verlustkonstante of the climate zone; HT itself is not calculated in this Sub and
            ' must be set beforehand.
            .Ergebnisse_Referenzgebaeude.MBV.HT.Januar = .Ergebnisse_Referenzgebaeude.HT * Konstante.Klimazone.Verlustkonstante.Januar
            .Ergebnisse_Referenzgebaeude.MBV.HT.Februar = .Ergebnisse_Referenzgebaeude.HT * Konstante.Klimazone.Verlustkonstante.Februar
            .Ergebnisse_Referenzgebaeude.MBV.HT.Maerz = .Ergebnisse_Referenzgebaeude.HT * Konstante.Klimazone.Verlustkonstante.Maerz
            .Ergebnisse_Referenzgebaeude.MBV.HT.April = .Ergebnisse_Referenzgebaeude.HT * Konstante.Klimazone.Verlustkonstante.April
            .Ergebnisse_Referenzgebaeude.MBV.HT.Mai = .Ergebnisse_Referenzgebaeude.HT * Konstante.Klimazone.Verlustkonstante.Mai
            .Ergebnisse_Referenzgebaeude.MBV.HT.Juni = .Ergebnisse_Referenzgebaeude.HT * Konstante.Klimazone.Verlustkonstante.Juni
            .Ergebnisse_Referenzgebaeude.MBV.HT.Juli = .Ergebnisse_Referenzgebaeude.HT * Konstante.Klimazone.Verlustkonstante.Juli
            .Ergebnisse_Referenzgebaeude.MBV.HT.August = .Ergebnisse_Referenzgebaeude.HT * Konstante.Klimazone.Verlustkonstante.August
            .Ergebnisse_Referenzgebaeude.MBV.HT.September = .Ergebnisse_Referenzgebaeude.HT * Konstante.Klimazone.Verlustkonstante.September
            .Ergebnisse_Referenzgebaeude.MBV.HT.Oktober = .Ergebnisse_Referenzgebaeude.HT * Konstante.Klimazone.Verlustkonstante.Oktober
            .Ergebnisse_Referenzgebaeude.MBV.HT.November = .Ergebnisse_Referenzgebaeude.HT * Konstante.Klimazone.Verlustkonstante.November
            .Ergebnisse_Referenzgebaeude.MBV.HT.Dezember = .Ergebnisse_Referenzgebaeude.HT * Konstante.Klimazone.Verlustkonstante.Dezember
            ' Jahr is filled only after all twelve months, because Jahressumme reads the monthly
            ' fields of the structure; QT takes that annual total.
            .Ergebnisse_Referenzgebaeude.MBV.HT.Jahr = Jahressumme(.Ergebnisse_Referenzgebaeude.MBV.HT)
            .Ergebnisse_Referenzgebaeude.QT = .Ergebnisse_Referenzgebaeude.MBV.HT.Jahr

            ' The monthly ventilation values use the HV from the branch above with the same loss
            ' constants as HT, so changing HV after this point would not reach the monthly
            ' figures.
            .Ergebnisse_Referenzgebaeude.MBV.HV.Januar = .Ergebnisse_Referenzgebaeude.HV * Konstante.Klimazone.Verlustkonstante.Januar
            .Ergebnisse_Referenzgebaeude.MBV.HV.Februar = .Ergebnisse_Referenzgebaeude.HV * Konstante.Klimazone.Verlustkonstante.Februar
            .Ergebnisse_Referenzgebaeude.MBV.HV.Maerz = .Ergebnisse_Referenzgebaeude.HV * Konstante.Klimazone.Verlustkonstante.Maerz
            .Ergebnisse_Referenzgebaeude.MBV.HV.April = .Ergebnisse_Referenzgebaeude.HV * Konstante.Klimazone.Verlustkonstante.April
            .Ergebnisse_Referenzgebaeude.MBV.HV.Mai = .Ergebnisse_Referenzgebaeude.HV * Konstante.Klimazone.Verlustkonstante.Mai
            .Ergebnisse_Referenzgebaeude.MBV.HV.Juni = .Ergebnisse_Referenzgebaeude.HV * Konstante.Klimazone.Verlustkonstante.Juni
            .Ergebnisse_Referenzgebaeude.MBV.HV.Juli = .Ergebnisse_Referenzgebaeude.HV * Konstante.Klimazone.Verlustkonstante.Juli
            .Ergebnisse_Referenzgebaeude.MBV.HV.August = .Ergebnisse_Referenzgebaeude.HV * Konstante.Klimazone.Verlustkonstante.August
            .Ergebnisse_Referenzgebaeude.MBV.HV.September = .Ergebnisse_Referenzgebaeude.HV * Konstante.Klimazone.Verlustkonstante.September
            .Ergebnisse_Referenzgebaeude.MBV.HV.Oktober = .Ergebnisse_Referenzgebaeude.HV * Konstante.Klimazone.Verlustkonstante.Oktober
            .Ergebnisse_Referenzgebaeude.MBV.HV.November = .Ergebnisse_Referenzgebaeude.HV * Konstante.Klimazone.Verlustkonstante.November
            .Ergebnisse_Referenzgebaeude.MBV.HV.Dezember = .Ergebnisse_Referenzgebaeude.HV * Konstante.Klimazone.Verlustkonstante.Dezember
            .Ergebnisse_Referenzgebaeude.MBV.HV.Jahr = Jahressumme(.Ergebnisse_Referenzgebaeude.MBV.HV)
            .Ergebnisse_Referenzgebaeude.QV = .Ergebnisse_Referenzgebaeude.MBV.HV.Jahr

            ' Dim_Qi holds the base for internal gains, 5 * ANutz. Example: ANutz 150 gives 750,
            ' which is then scaled by each month's Gewinnkonstante.
            Dim_Qi = 5 * .ANutz

            .Ergebnisse_Referenzgebaeude.MBV.QI.Januar = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.Januar
            .Ergebnisse_Referenzgebaeude.MBV.QI.Februar = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.Februar
            .Ergebnisse_Referenzgebaeude.MBV.QI.Maerz = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.Maerz
            .Ergebnisse_Referenzgebaeude.MBV.QI.April = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.April
            .Ergebnisse_Referenzgebaeude.MBV.QI.Mai = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.Mai
            .Ergebnisse_Referenzgebaeude.MBV.QI.Juni = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.Juni
            .Ergebnisse_Referenzgebaeude.MBV.QI.Juli = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.Juli
            .Ergebnisse_Referenzgebaeude.MBV.QI.August = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.August
            .Ergebnisse_Referenzgebaeude.MBV.QI.September = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.September
            .Ergebnisse_Referenzgebaeude.MBV.QI.Oktober = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.Oktober
            .Ergebnisse_Referenzgebaeude.MBV.QI.November = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.November
            .Ergebnisse_Referenzgebaeude.MBV.QI.Dezember = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.Dezember
            ' QI.Jahr is summed from the months scaled by Gewinnkonstante, not by the loss
            ' constants used for HT and HV.
            .Ergebnisse_Referenzgebaeude.MBV.QI.Jahr = Jahressumme(.Ergebnisse_Referenzgebaeude.MBV.QI)
            .Ergebnisse_Referenzgebaeude.QI = .Ergebnisse_Referenzgebaeude.MBV.QI.Jahr

            ' Every helper returns a twelve-month structure; its Jahr is summed here from the
            ' months rather than taken from the helper's result.
            .Ergebnisse_Referenzgebaeude.MBV.Gewinne_Fenster_Solar = Berechnung_Fenster_Solar_Referenzgebaeude()
            .Ergebnisse_Referenzgebaeude.MBV.Gewinne_Fenster_Solar.Jahr = Jahressumme(.Ergebnisse_Referenzgebaeude.MBV.Gewinne_Fenster_Solar)

            .Ergebnisse_Referenzgebaeude.MBV.Gewinne_Dachfenster_Solar = Berechnung_Dachfenster_Solar_Referenzgebaeude()
            .Ergebnisse_Referenzgebaeude.MBV.Gewinne_Dachfenster_Solar.Jahr = Jahressumme(.Ergebnisse_Referenzgebaeude.MBV.Gewinne_Dachfenster_Solar)

            ' The opaque wall, ceiling and roof results arrive already negated by their helpers
            ' and are later added into Verluste, so a positive opaque result per component lowers
            ' the monthly losses.
            .Ergebnisse_Referenzgebaeude.MBV.Gewinne_Wand_Opak = Berechnung_Wand_Opak_Referenzgebaeude()
            .Ergebnisse_Referenzgebaeude.MBV.Gewinne_Wand_Opak.Jahr = Jahressumme(.Ergebnisse_Referenzgebaeude.MBV.Gewinne_Wand_Opak)

            .Ergebnisse_Referenzgebaeude.MBV.Gewinne_Decke_Opak = Berechnung_Decke_Opak_Referenzgebaeude()
            .Ergebnisse_Referenzgebaeude.MBV.Gewinne_Decke_Opak.Jahr = Jahressumme(.Ergebnisse_Referenzgebaeude.MBV.Gewinne_Decke_Opak)

            .Ergebnisse_Referenzgebaeude.MBV.Gewinne_Dach_Opak = Berechnung_Dach_Opak_Referenzgebaeude()
            .Ergebnisse_Referenzgebaeude.MBV.Gewinne_Dach_Opak.Jahr = Jahressumme(.Ergebnisse_Referenzgebaeude.MBV.Gewinne_Dach_Opak)

            .Ergebnisse_Referenzgebaeude.MBV.Gewinne_TWD = Berechnung_TWD_Referenzgebaeude()
            .Ergebnisse_Referenzgebaeude.MBV.Gewinne_TWD.Jahr = Jahressumme(.Ergebnisse_Referenzgebaeude.MBV.Gewinne_TWD)

            .Ergebnisse_Referenzgebaeude.MBV.Gewinne_Wintergarten = Berechnung_Wintergarten_Referenzgebaeude()
            .Ergebnisse_Referenzgebaeude.MBV.Gewinne_Wintergarten.Jahr = Jahressumme(.Ergebnisse_Referenzgebaeude.MBV.Gewinne_Wintergarten)

            ' Nachtabschaltung is summed to an annual value like the other parts and goes into
            ' Verluste, not Gewinne.
            .Ergebnisse_Referenzgebaeude.MBV.Verluste_Nachtabschaltung = Berechnung_Nachtabschaltung_Referenzgebaeude()
            .Ergebnisse_Referenzgebaeude.MBV.Verluste_Nachtabschaltung.Jahr = Jahressumme(.Ergebnisse_Referenzgebaeude.MBV.Verluste_Nachtabschaltung)

            ' Gewinne adds QI, window and roof-window solar, TWD and Wintergarten month by month;
            ' the opaque parts are deliberately absent here because they are counted on the loss
            ' side.
            .Ergebnisse_Referenzgebaeude.MBV.Gewinne = Addition(.Ergebnisse_Referenzgebaeude.MBV.QI, .Ergebnisse_Referenzgebaeude.MBV.Gewinne_Fenster_Solar, .Ergebnisse_Referenzgebaeude.MBV.Gewinne_Dachfenster_Solar, .Ergebnisse_Referenzgebaeude.MBV.Gewinne_TWD, .Ergebnisse_Referenzgebaeude.MBV.Gewinne_Wintergarten)
            .Ergebnisse_Referenzgebaeude.MBV.Gewinne.Jahr = Jahressumme(.Ergebnisse_Referenzgebaeude.MBV.Gewinne)

            ' Verluste adds HT, HV, the three negated opaque parts and Nachtabschaltung; Gamma
            ' below divides Gewinne by this structure, so both must be complete first.
            .Ergebnisse_Referenzgebaeude.MBV.Verluste = Addition(.Ergebnisse_Referenzgebaeude.MBV.HT, .Ergebnisse_Referenzgebaeude.MBV.HV, .Ergebnisse_Referenzgebaeude.MBV.Gewinne_Wand_Opak, .Ergebnisse_Referenzgebaeude.MBV.Gewinne_Decke_Opak, .Ergebnisse_Referenzgebaeude.MBV.Gewinne_Dach_Opak, .Ergebnisse_Referenzgebaeude.MBV.Verluste_Nachtabschaltung)
            .Ergebnisse_Referenzgebaeude.MBV.Verluste.Jahr = Jahressumme(.Ergebnisse_Referenzgebaeude.MBV.Verluste)
        End With

        Dim Massenbezug As Single
        Dim Aktivierungskoeffizient As Single
        Dim Massezahl As Single

        With DLL_Wohnbau

            ' Both results are cleared first, so that a Bruttovolumen of 0 or less skips the whole
            ' block and leaves 0 instead of values from an earlier run.
            .Ergebnisse_Referenzgebaeude.Q_h_m2 = 0
            .Ergebnisse_Referenzgebaeude.Q_h_a = 0

            If .Bruttovolumen > 0 Then

                ' The heat capacity per gross volume is 50 for Bauart 0 and 15 for Bauart 1, or
                ' CWirk_Wert when CWirk is True. Massezahl divides that capacity by HT + HV; any
                ' other Bauart leaves Massezahl at 0, giving a coefficient of 1.
                Select Case .CWirk
                    Case False
                        Select Case .Bauart
                            Case 0
                                Massenbezug = 50 * .Bruttovolumen
                                Massezahl = (50 * .Bruttovolumen) / (.Ergebnisse_Referenzgebaeude.HT + .Ergebnisse_Referenzgebaeude.HV)
                            Case 1
                                Massenbezug = 15 * .Bruttovolumen
                                Massezahl = (15 * .Bruttovolumen) / (.Ergebnisse_Referenzgebaeude.HT + .Ergebnisse_Referenzgebaeude.HV)
                        End Select
                    Case True
                        Massenbezug = .CWirk_Wert * .Bruttovolumen
                        Massezahl = (.CWirk_Wert * .Bruttovolumen) / (.Ergebnisse_Referenzgebaeude.HT + .Ergebnisse_Referenzgebaeude.HV)
                End Select


                ' Example: Bauart 0, Bruttovolumen 500, HT 150 and HV 100 give Massezahl = 25000 /
                ' 250 = 100 and Aktivierungskoeffizient = 1 + 100 / 16 = 7.25.
                Aktivierungskoeffizient = 1 + Massezahl / 16

                ' Gamma is Gewinne divided by Verluste per month. Each month's Eta is then derived
                ' from its own Gamma, while the single Aktivierungskoeffizient is shared by all
                ' twelve months.
                .Ergebnisse_Referenzgebaeude.MBV.Gamma = Dividieren(.Ergebnisse_Referenzgebaeude.MBV.Gewinne, .Ergebnisse_Referenzgebaeude.MBV.Verluste)

                .Ergebnisse_Referenzgebaeude.MBV.Eta.Januar = Berechnung_Eta(.Ergebnisse_Referenzgebaeude.MBV.Gamma.Januar, Aktivierungskoeffizient)
                .Ergebnisse_Referenzgebaeude.MBV.Eta.Februar = Berechnung_Eta(.Ergebnisse_Referenzgebaeude.MBV.Gamma.Februar, Aktivierungskoeffizient)
                .Ergebnisse_Referenzgebaeude.MBV.Eta.Maerz = Berechnung_Eta(.Ergebnisse_Referenzgebaeude.MBV.Gamma.Maerz, Aktivierungskoeffizient)
                .Ergebnisse_Referenzgebaeude.MBV.Eta.April = Berechnung_Eta(.Ergebnisse_Referenzgebaeude.MBV.Gamma.April, Aktivierungskoeffizient)
                .Ergebnisse_Referenzgebaeude.MBV.Eta.Mai = Berechnung_Eta(.Ergebnisse_Referenzgebaeude.MBV.Gamma.Mai, Aktivierungskoeffizient)
                .Ergebnisse_Referenzgebaeude.MBV.Eta.Juni = Berechnung_Eta(.Ergebnisse_Referenzgebaeude.MBV.Gamma.Juni, Aktivierungskoeffizient)
                .Ergebnisse_Referenzgebaeude.MBV.Eta.Juli = Berechnung_Eta(.Ergebnisse_Referenzgebaeude.MBV.Gamma.Juli, Aktivierungskoeffizient)
                .Ergebnisse_Referenzgebaeude.MBV.Eta.August = Berechnung_Eta(.Ergebnisse_Referenzgebaeude.MBV.Gamma.August, Aktivierungskoeffizient)
                .Ergebnisse_Referenzgebaeude.MBV.Eta.September = Berechnung_Eta(.Ergebnisse_Referenzgebaeude.MBV.Gamma.September, Aktivierungskoeffizient)
                .Ergebnisse_Referenzgebaeude.MBV.Eta.Oktober = Berechnung_Eta(.Ergebnisse_Referenzgebaeude.MBV.Gamma.Oktober, Aktivierungskoeffizient)
                .Ergebnisse_Referenzgebaeude.MBV.Eta.November = Berechnung_Eta(.Ergebnisse_Referenzgebaeude.MBV.Gamma.November, Aktivierungskoeffizient)
                .Ergebnisse_Referenzgebaeude.MBV.Eta.Dezember = Berechnung_Eta(.Ergebnisse_Referenzgebaeude.MBV.Gamma.Dezember, Aktivierungskoeffizient)

                ' Each month's HWB comes from that month's losses, gains and Eta through
                ' Berechnung_HWB; Jahr is summed only after all twelve are set and becomes Q_h_a.
                .Ergebnisse_Referenzgebaeude.MBV.HWB.Januar = Berechnung_HWB(.Ergebnisse_Referenzgebaeude.MBV.Verluste.Januar, .Ergebnisse_Referenzgebaeude.MBV.Gewinne.Januar, .Ergebnisse_Referenzgebaeude.MBV.Eta.Januar)
                .Ergebnisse_Referenzgebaeude.MBV.HWB.Februar = Berechnung_HWB(.Ergebnisse_Referenzgebaeude.MBV.Verluste.Februar, .Ergebnisse_Referenzgebaeude.MBV.Gewinne.Februar, .Ergebnisse_Referenzgebaeude.MBV.Eta.Februar)
                .Ergebnisse_Referenzgebaeude.MBV.HWB.Maerz = Berechnung_HWB(.Ergebnisse_Referenzgebaeude.MBV.Verluste.Maerz, .Ergebnisse_Referenzgebaeude.MBV.Gewinne.Maerz, .Ergebnisse_Referenzgebaeude.MBV.Eta.Maerz)
                .Ergebnisse_Referenzgebaeude.MBV.HWB.April = Berechnung_HWB(.Ergebnisse_Referenzgebaeude.MBV.Verluste.April, .Ergebnisse_Referenzgebaeude.MBV.Gewinne.April, .Ergebnisse_Referenzgebaeude.MBV.Eta.April)
                .Ergebnisse_Referenzgebaeude.MBV.HWB.Mai = Berechnung_HWB(.Ergebnisse_Referenzgebaeude.MBV.Verluste.Mai, .Ergebnisse_Referenzgebaeude.MBV.Gewinne.Mai, .Ergebnisse_Referenzgebaeude.MBV.Eta.Mai)
                .Ergebnisse_Referenzgebaeude.MBV.HWB.Juni = Berechnung_HWB(.Ergebnisse_Referenzgebaeude.MBV.Verluste.Juni, .Ergebnisse_Referenzgebaeude.MBV.Gewinne.Juni, .Ergebnisse_Referenzgebaeude.MBV.Eta.Juni)
                .Ergebnisse_Referenzgebaeude.MBV.HWB.Juli = Berechnung_HWB(.Ergebnisse_Referenzgebaeude.MBV.Verluste.Juli, .Ergebnisse_Referenzgebaeude.MBV.Gewinne.Juli, .Ergebnisse_Referenzgebaeude.MBV.Eta.Juli)
                .Ergebnisse_Referenzgebaeude.MBV.HWB.August = Berechnung_HWB(.Ergebnisse_Referenzgebaeude.MBV.Verluste.August, .Ergebnisse_Referenzgebaeude.MBV.Gewinne.August, .Ergebnisse_Referenzgebaeude.MBV.Eta.August)
                .Ergebnisse_Referenzgebaeude.MBV.HWB.September = Berechnung_HWB(.Ergebnisse_Referenzgebaeude.MBV.Verluste.September, .Ergebnisse_Referenzgebaeude.MBV.Gewinne.September, .Ergebnisse_Referenzgebaeude.MBV.Eta.September)
                .Ergebnisse_Referenzgebaeude.MBV.HWB.Oktober = Berechnung_HWB(.Ergebnisse_Referenzgebaeude.MBV.Verluste.Oktober, .Ergebnisse_Referenzgebaeude.MBV.Gewinne.Oktober, .Ergebnisse_Referenzgebaeude.MBV.Eta.Oktober)
                .Ergebnisse_Referenzgebaeude.MBV.HWB.November = Berechnung_HWB(.Ergebnisse_Referenzgebaeude.MBV.Verluste.November, .Ergebnisse_Referenzgebaeude.MBV.Gewinne.November, .Ergebnisse_Referenzgebaeude.MBV.Eta.November)
                .Ergebnisse_Referenzgebaeude.MBV.HWB.Dezember = Berechnung_HWB(.Ergebnisse_Referenzgebaeude.MBV.Verluste.Dezember, .Ergebnisse_Referenzgebaeude.MBV.Gewinne.Dezember, .Ergebnisse_Referenzgebaeude.MBV.Eta.Dezember)
                .Ergebnisse_Referenzgebaeude.MBV.HWB.Jahr = Jahressumme(.Ergebnisse_Referenzgebaeude.MBV.HWB)

                .Ergebnisse_Referenzgebaeude.Q_h_a = .Ergebnisse_Referenzgebaeude.MBV.HWB.Jahr

                .Ergebnisse_Referenzgebaeude.Q_h_m2 = 0
                ' Q_h_m2 is divided only when ANutz is positive; otherwise it stays at 0 rather
                ' than causing a division by zero.
                If .ANutz > 0 Then .Ergebnisse_Referenzgebaeude.Q_h_m2 = .Ergebnisse_Referenzgebaeude.Q_h_a / .ANutz

            End If
        End With

    End Sub

    ''' <summary>
    ''' Starts from Nullnummer(0) and adds each window's SolarErgebnisse_Referenz for indices 0
    ''' through DLL_Anzahl_Fenster inclusive, so slot 0 is always added when the count is 0. The
    ''' array needs at least DLL_Anzahl_Fenster + 1 entries; a negative count returns just the
    ''' starting value.
    ''' </summary>
    Public Function Berechnung_Fenster_Solar_Referenzgebaeude() As DLL_Structure.Class_Structure.VarErgebnisse

        Berechnung_Fenster_Solar_Referenzgebaeude = Nullnummer(0)

        ' The loop counter is a Single and is converted to an integer index for each array access.
        For Lauf As Single = 0 To DLL_Anzahl_Fenster
            Berechnung_Fenster_Solar_Referenzgebaeude = Addition(Berechnung_Fenster_Solar_Referenzgebaeude, DLL_Bauteil_Fenster(Lauf).SolarErgebnisse_Referenz)
        Next

    End Function

    ''' <summary>
    ''' Same accumulation for roof windows, indices 0 through DLL_Anzahl_Dachfenster inclusive,
    ''' without a sign change because the result feeds Gewinne.
    ''' </summary>
    Public Function Berechnung_Dachfenster_Solar_Referenzgebaeude() As DLL_Structure.Class_Structure.VarErgebnisse

        Berechnung_Dachfenster_Solar_Referenzgebaeude = Nullnummer(0)

        For Lauf As Single = 0 To DLL_Anzahl_Dachfenster
            Berechnung_Dachfenster_Solar_Referenzgebaeude = Addition(Berechnung_Dachfenster_Solar_Referenzgebaeude, DLL_Bauteil_Dachfenster(Lauf).SolarErgebnisse_Referenz)
        Next

    End Function

    ''' <summary>
    ''' Adds OpakErgebnisse_Referenz of walls 0 through DLL_Anzahl_Wand inclusive, then flips the
    ''' sign of the total before returning it.
    ''' </summary>
    Public Function Berechnung_Wand_Opak_Referenzgebaeude() As DLL_Structure.Class_Structure.VarErgebnisse

        Berechnung_Wand_Opak_Referenzgebaeude = Nullnummer(0)

        For Lauf As Single = 0 To DLL_Anzahl_Wand
            Berechnung_Wand_Opak_Referenzgebaeude = Addition(Berechnung_Wand_Opak_Referenzgebaeude, DLL_Bauteil_Wand(Lauf).OpakErgebnisse_Referenz)
        Next

        ' Negieren flips the sign of the summed structure, so that adding it into Verluste
        ' subtracts the opaque wall result from the losses.
        Berechnung_Wand_Opak_Referenzgebaeude = Negieren(Berechnung_Wand_Opak_Referenzgebaeude)

    End Function

    ''' <summary>
    ''' Ceiling counterpart of the wall helper: sums OpakErgebnisse_Referenz of ceilings 0 through
    ''' DLL_Anzahl_Decke inclusive, then negates the total.
    ''' </summary>
    Public Function Berechnung_Decke_Opak_Referenzgebaeude() As DLL_Structure.Class_Structure.VarErgebnisse

        Berechnung_Decke_Opak_Referenzgebaeude = Nullnummer(0)

        For Lauf As Single = 0 To DLL_Anzahl_Decke
            Berechnung_Decke_Opak_Referenzgebaeude = Addition(Berechnung_Decke_Opak_Referenzgebaeude, DLL_Bauteil_Decke(Lauf).OpakErgebnisse_Referenz)
        Next

        ' The sign is flipped for the same reason as for walls, because the result goes into
        ' Verluste.
        Berechnung_Decke_Opak_Referenzgebaeude = Negieren(Berechnung_Decke_Opak_Referenzgebaeude)

    End Function

    ''' <summary>
    ''' Roof counterpart: sums OpakErgebnisse_Referenz of roofs 0 through DLL_Anzahl_Dach inclusive,
    ''' then negates the total.
    ''' </summary>
    Public Function Berechnung_Dach_Opak_Referenzgebaeude() As DLL_Structure.Class_Structure.VarErgebnisse

        Berechnung_Dach_Opak_Referenzgebaeude = Nullnummer(0)

        For Lauf As Single = 0 To DLL_Anzahl_Dach
            Berechnung_Dach_Opak_Referenzgebaeude = Addition(Berechnung_Dach_Opak_Referenzgebaeude, DLL_Bauteil_Dach(Lauf).OpakErgebnisse_Referenz)
        Next

        ' After negation the roof total enters Verluste with its sign reversed, like the wall and
        ' ceiling totals.
        Berechnung_Dach_Opak_Referenzgebaeude = Negieren(Berechnung_Dach_Opak_Referenzgebaeude)

    End Function

    ''' <summary>
    ''' Sums Solar_Ergebnisse_Referenz of TWD components 0 through DLL_Anzahl_TWD inclusive without
    ''' negation, since the result is added to Gewinne.
    ''' </summary>
    Public Function Berechnung_TWD_Referenzgebaeude() As DLL_Structure.Class_Structure.VarErgebnisse

        Berechnung_TWD_Referenzgebaeude = Nullnummer(0)

        For Lauf As Single = 0 To DLL_Anzahl_TWD
            Berechnung_TWD_Referenzgebaeude = Addition(Berechnung_TWD_Referenzgebaeude, DLL_Bauteil_TWD(Lauf).Solar_Ergebnisse_Referenz)
        Next


    End Function

End Class
