' Computes a building's heating energy demand by a monthly balance, storing every intermediate
' series and total on DLL_Wohnbau.Ergebnisse_Projekt. Berechnung_MBV first derives the ventilation
' coefficient HV. It then spreads HT and HV over the months with the climate zone's loss factors,
' adds internal, solar, transparent-insulation and sunspace gains, and adds opaque, night-setback,
' transmission and ventilation losses. From the gain/loss ratio and a storage index it gets a
' monthly utilisation factor, and from that the monthly and annual heating demand. The helper
' functions each sum one component type's per-building-element monthly results starting from
' Nullnummer(0).
Imports DLL_Structure.Class_Structure

Partial Public Class Class_4108_6





    ''' <summary>
    ''' Reads Ergebnisse_Projekt.HT, which this method does not set, so HT must already hold its
    ''' value when this is called; the steps run in order because each later series is built from
    ''' the earlier ones.
    ''' </summary>
    Public Sub Berechnung_MBV()


        ''Luftvolumen
        With DLL_Wohnbau

            ' The air volume factor is 0.8 when Gebaeude_Vollgeschosse is False and 0.76 when
            ' True; it scales the gross volume in every HV formula below.
            Select Case .Gebaeude_Vollgeschosse
                Case False : .Ergebnisse_Projekt.MBV.Luftvolumen = 0.8
                Case True : .Ergebnisse_Projekt.MBV.Luftvolumen = 0.76
            End Select


            ' The air-change rate is 0.6 for case 0, 0.7 for case 1 and 1 for case 2, and HV is
            ' 0.34 times air volume factor times rate times gross volume; any other value leaves
            ' both Luftwechselrate and HV as they were before the call.
            Select Case .Dichtheitspruefung

                'Dichtheitspruefung 
                '0 = ja
                '1 = Qualitatssicherungsnachweis
                '2 = nein

                Case 0
                    .Ergebnisse_Projekt.Luftwechselrate = 0.6
                    ' Example: factor 0.8, rate 0.6 and Bruttovolumen 500 give HV = 0.8 * 0.34 *
                    ' 0.6 * 500 = 81.6; this value stands unless the ventilation branch below
                    ' replaces it.
                    .Ergebnisse_Projekt.HV = CSng(.Ergebnisse_Projekt.MBV.Luftvolumen * 0.34 * .Ergebnisse_Projekt.Luftwechselrate * .Bruttovolumen)

                    ' With mechanical ventilation (Be_Entlueftung 2), the rate and HV are
                    ' recomputed as a blend, weighted by the ventilated share
                    ' Be_Entlueftung_Anteil in percent. The unventilated part uses 0.6 and the
                    ' ventilated part uses 0.55.
                    Select Case .Be_Entlueftung
                        Case 2 ''kontrollierte Lüftungsanlage (Luftdicht / unterschied mit und ohne WRG nicht berücksichtigt) 
                            .Ergebnisse_Projekt.Luftwechselrate = 0
                            ' Example: Anteil 40 gives 0.6 * 0.6 + 0.55 * 0.4 = 0.36 + 0.22 =
                            ' 0.58; Anteil 0 returns the plain 0.6 and 100 gives 0.55.
                            .Ergebnisse_Projekt.Luftwechselrate += 0.6 * (1 - .Be_Entlueftung_Anteil / 100)
                            .Ergebnisse_Projekt.Luftwechselrate += 0.55 * (.Be_Entlueftung_Anteil / 100)

                            .Ergebnisse_Projekt.HV = 0
                            ' HV is split the same way rather than derived from the blended rate,
                            ' so each share is rounded to Single separately before being added.
                            .Ergebnisse_Projekt.HV += CSng((.Ergebnisse_Projekt.MBV.Luftvolumen * 0.34 * 0.6 * .Bruttovolumen * (1 - .Be_Entlueftung_Anteil / 100)))
                            .Ergebnisse_Projekt.HV += CSng((.Ergebnisse_Projekt.MBV.Luftvolumen * 0.34 * 0.55 * .Bruttovolumen * (.Be_Entlueftung_Anteil / 100)))

                    End Select

                Case 1
                    .Ergebnisse_Projekt.Luftwechselrate = 0.7

                    .Ergebnisse_Projekt.HV = CSng(.Ergebnisse_Projekt.MBV.Luftvolumen * 0.34 * .Ergebnisse_Projekt.Luftwechselrate * .Bruttovolumen)

                Case 2
                    .Ergebnisse_Projekt.Luftwechselrate = 1
                    .Ergebnisse_Projekt.HV = CSng(.Ergebnisse_Projekt.MBV.Luftvolumen * 0.34 * .Ergebnisse_Projekt.Luftwechselrate * .Bruttovolumen)


            End Select



        End With



        ''HT 
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HT.Januar = DLL_Wohnbau.Ergebnisse_Projekt.HT * Konstante.Klimazone.Verlustkonstante.Januar

        ' Each monthly transmission loss is HT times that month's Verlustkonstante for the climate
        ' zone, January included.
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HT.Februar = DLL_Wohnbau.Ergebnisse_Projekt.HT * Konstante.Klimazone.Verlustkonstante.Februar
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HT.Maerz = DLL_Wohnbau.Ergebnisse_Projekt.HT * Konstante.Klimazone.Verlustkonstante.Maerz
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HT.April = DLL_Wohnbau.Ergebnisse_Projekt.HT * Konstante.Klimazone.Verlustkonstante.April
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HT.Mai = DLL_Wohnbau.Ergebnisse_Projekt.HT * Konstante.Klimazone.Verlustkonstante.Mai
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HT.Juni = DLL_Wohnbau.Ergebnisse_Projekt.HT * Konstante.Klimazone.Verlustkonstante.Juni
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HT.Juli = DLL_Wohnbau.Ergebnisse_Projekt.HT * Konstante.Klimazone.Verlustkonstante.Juli
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HT.August = DLL_Wohnbau.Ergebnisse_Projekt.HT * Konstante.Klimazone.Verlustkonstante.August
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HT.September = DLL_Wohnbau.Ergebnisse_Projekt.HT * Konstante.Klimazone.Verlustkonstante.September
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HT.Oktober = DLL_Wohnbau.Ergebnisse_Projekt.HT * Konstante.Klimazone.Verlustkonstante.Oktober
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HT.November = DLL_Wohnbau.Ergebnisse_Projekt.HT * Konstante.Klimazone.Verlustkonstante.November
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HT.Dezember = DLL_Wohnbau.Ergebnisse_Projekt.HT * Konstante.Klimazone.Verlustkonstante.Dezember


        ' The annual value is the sum of the twelve months, and QT mirrors it for the project
        ' totals.
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HT.Jahr = Jahressumme(DLL_Wohnbau.Ergebnisse_Projekt.MBV.HT)
        DLL_Wohnbau.Ergebnisse_Projekt.QT = DLL_Wohnbau.Ergebnisse_Projekt.MBV.HT.Jahr

        ''HV 
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HV.Januar = DLL_Wohnbau.Ergebnisse_Projekt.HV * Konstante.Klimazone.Verlustkonstante.Januar

        ' Monthly ventilation losses use the same loss factors as transmission, applied to the HV
        ' chosen above.
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HV.Februar = DLL_Wohnbau.Ergebnisse_Projekt.HV * Konstante.Klimazone.Verlustkonstante.Februar
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HV.Maerz = DLL_Wohnbau.Ergebnisse_Projekt.HV * Konstante.Klimazone.Verlustkonstante.Maerz
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HV.April = DLL_Wohnbau.Ergebnisse_Projekt.HV * Konstante.Klimazone.Verlustkonstante.April
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HV.Mai = DLL_Wohnbau.Ergebnisse_Projekt.HV * Konstante.Klimazone.Verlustkonstante.Mai
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HV.Juni = DLL_Wohnbau.Ergebnisse_Projekt.HV * Konstante.Klimazone.Verlustkonstante.Juni
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HV.Juli = DLL_Wohnbau.Ergebnisse_Projekt.HV * Konstante.Klimazone.Verlustkonstante.Juli
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HV.August = DLL_Wohnbau.Ergebnisse_Projekt.HV * Konstante.Klimazone.Verlustkonstante.August
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HV.September = DLL_Wohnbau.Ergebnisse_Projekt.HV * Konstante.Klimazone.Verlustkonstante.September
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HV.Oktober = DLL_Wohnbau.Ergebnisse_Projekt.HV * Konstante.Klimazone.Verlustkonstante.Oktober
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HV.November = DLL_Wohnbau.Ergebnisse_Projekt.HV * Konstante.Klimazone.Verlustkonstante.November
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HV.Dezember = DLL_Wohnbau.Ergebnisse_Projekt.HV * Konstante.Klimazone.Verlustkonstante.Dezember


        ' QV mirrors the annual ventilation loss in the same way QT does for transmission.
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.HV.Jahr = Jahressumme(DLL_Wohnbau.Ergebnisse_Projekt.MBV.HV)
        DLL_Wohnbau.Ergebnisse_Projekt.QV = DLL_Wohnbau.Ergebnisse_Projekt.MBV.HV.Jahr


        ''Interne Gewinne
        Dim Dim_Qi As Single


        ' Internal gains are 5 per unit of ANutz before the monthly gain factor; for example,
        ' ANutz 120 gives 600 times each month's Gewinnkonstante.
        Dim_Qi = 5 * DLL_Wohnbau.ANutz
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.QI.Januar = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.Januar
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.QI.Februar = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.Februar
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.QI.Maerz = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.Maerz
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.QI.April = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.April
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.QI.Mai = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.Mai
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.QI.Juni = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.Juni
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.QI.Juli = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.Juli
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.QI.August = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.August
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.QI.September = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.September
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.QI.Oktober = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.Oktober
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.QI.November = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.November
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.QI.Dezember = Dim_Qi * Konstante.Klimazone.Gewinnkonstante.Dezember

        ' The annual internal gain is summed from the months and copied to QI below.
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.QI.Jahr = Jahressumme(DLL_Wohnbau.Ergebnisse_Projekt.MBV.QI)

        DLL_Wohnbau.Ergebnisse_Projekt.QI = DLL_Wohnbau.Ergebnisse_Projekt.MBV.QI.Jahr


        ''Solare Gewinne
        ''Fenster
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Fenster_Solar = Berechnung_Fenster_Solar()
        ' Each component's Jahr field is filled right after its monthly series is produced, so the
        ' totals read below are current.
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Fenster_Solar.Jahr = Jahressumme(DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Fenster_Solar)

        ''Dachfenster
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Dachfenster_Solar = Berechnung_Dachfenster_Solar()
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Dachfenster_Solar.Jahr = Jahressumme(DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Dachfenster_Solar)

        ' QS counts only window and roof-window solar gains; transparent insulation and sunspace
        ' gains enter Gewinne but not QS.
        DLL_Wohnbau.Ergebnisse_Projekt.QS = DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Fenster_Solar.Jahr +
                                                    DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Dachfenster_Solar.Jahr


        ''Sonstige Bauteile

        ''Wand
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Wand_Opak = Berechnung_Wand_Opak()
        ' The opaque wall, ceiling and roof results come back through Negieren, and they are added
        ' into Verluste below, not into Gewinne.
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Wand_Opak.Jahr = Jahressumme(DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Wand_Opak)

        ''Decke
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Decke_Opak = Berechnung_Decke_Opak()
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Decke_Opak.Jahr = Jahressumme(DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Decke_Opak)

        ''Dach
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Dach_Opak = Berechnung_Dach_Opak()
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Dach_Opak.Jahr = Jahressumme(DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Dach_Opak)


        ''twd
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_TWD = Berechnung_TWD()
        ' Transparent-insulation gains are summed per element like the window gains and are not
        ' negated.
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_TWD.Jahr = Jahressumme(DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_TWD)

        ''wintergarten
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Wintergarten = Berechnung_Wintergarten()
        ' The sunspace series comes from Berechnung_Wintergarten and goes into the gains total.
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Wintergarten.Jahr = Jahressumme(DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Wintergarten)

        '''Verluste
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.Verluste_Nachtabschaltung = Berechnung_Nachtabschaltung()
        ' The night-setback series is added into the losses total below.
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.Verluste_Nachtabschaltung.Jahr = Jahressumme(DLL_Wohnbau.Ergebnisse_Projekt.MBV.Verluste_Nachtabschaltung)

        ''Gewinne
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne = Addition(DLL_Wohnbau.Ergebnisse_Projekt.MBV.QI,
                                                                             DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Fenster_Solar,
                                                                             DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Dachfenster_Solar,
                                                                             DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_TWD,
                                                                             DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Wintergarten)
        ' Gewinne holds internal, window, roof-window, transparent-insulation and sunspace gains
        ' per month, with its Jahr recomputed after Addition.
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne.Jahr = Jahressumme(DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne)

        ''Verluste
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.Verluste = Addition(DLL_Wohnbau.Ergebnisse_Projekt.MBV.HT,
                                                                                DLL_Wohnbau.Ergebnisse_Projekt.MBV.HV,
                                                                                DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Wand_Opak,
                                                                                DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Decke_Opak,
                                                                                DLL_Wohnbau.Ergebnisse_Projekt.MBV.Gewinne_Dach_Opak,
                                                                                DLL_Wohnbau.Ergebnisse_Projekt.MBV.Verluste_Nachtabschaltung)
        ' Verluste combines transmission, ventilation, the three opaque series and night setback;
        ' the opaque series keep the sign Negieren gave them.
        DLL_Wohnbau.Ergebnisse_Projekt.MBV.Verluste.Jahr = Jahressumme(DLL_Wohnbau.Ergebnisse_Projekt.MBV.Verluste)

        '''Berechnung der Verluste

        ''''MONATSBILANZVERFAHREN - 5.4.5

        ''Jahresenergiebedarf

        ''Standortkonstanten

        ''----ÜBERNOMMEN bei Endsumme---

        ''Wirksame Speicherfähigkeit
        Dim Dim_C_Wirk As Single
        ' Dim_Tau and Dim_C_Index start at 0, so a Bauart other than 0 or 1 with CWirk False
        ' leaves Tau at 0 and the index at 1.
        Dim Dim_Tau As Single
        Dim Dim_C_Index As Single

        With DLL_Wohnbau.Ergebnisse_Projekt

            ' The results are reset first, so a project with no gross volume reports zero demand
            ' instead of values left over from an earlier run.
            .Q_h_m2 = 0
            .Q_h_a = 0


            ' Without a positive gross volume, no utilisation factor or monthly demand is
            ' computed, and both demand values stay 0.
            If DLL_Wohnbau.Bruttovolumen > 0 Then

                With DLL_Wohnbau

                    ' The storage capacity per unit of gross volume is 50 for Bauart 0 and 15 for
                    ' Bauart 1, unless CWirk is True, in which case the user's CWirk_Wert is used.
                    Select Case .CWirk
                        Case False
                            Select Case .Bauart
                                Case 0
                                    Dim_C_Wirk = 50 * .Bruttovolumen
                                    ' Tau is the storage capacity divided by the total loss
                                    ' coefficient HT + HV; example: 50 * 500 / 250 gives Tau 100.
                                    Dim_Tau = 50 * .Bruttovolumen / (.Ergebnisse_Projekt.HT + .Ergebnisse_Projekt.HV)

                                Case 1
                                    Dim_C_Wirk = 15 * .Bruttovolumen
                                    Dim_Tau = 15 * .Bruttovolumen / (.Ergebnisse_Projekt.HT + .Ergebnisse_Projekt.HV)
                            End Select

                        Case True
                            Dim_C_Wirk = .CWirk_Wert * .Bruttovolumen
                            Dim_Tau = .CWirk_Wert * .Bruttovolumen / (.Ergebnisse_Projekt.HT + .Ergebnisse_Projekt.HV)
                    End Select

                    ' The storage index grows linearly with Tau; Tau 100 gives 1 + 100 / 16 =
                    ' 7.25, which is passed to Berechnung_Eta for every month.
                    Dim_C_Index = 1 + Dim_Tau / 16

                End With


                ''Gamma
                .MBV.Gamma = Dividieren(.MBV.Gewinne, .MBV.Verluste)


                ''Nähergungswerte 5.4.2 S 13 VOLL 
                .MBV.Eta.Januar = Berechnung_Eta(.MBV.Gamma.Januar, Dim_C_Index)
                ' Each month's utilisation factor comes from that month's Gamma, the gains divided
                ' by the losses through Dividieren, and the one storage index shared by all
                ' months.
                .MBV.Eta.Februar = Berechnung_Eta(.MBV.Gamma.Februar, Dim_C_Index)
                .MBV.Eta.Maerz = Berechnung_Eta(.MBV.Gamma.Maerz, Dim_C_Index)
                .MBV.Eta.April = Berechnung_Eta(.MBV.Gamma.April, Dim_C_Index)
                .MBV.Eta.Mai = Berechnung_Eta(.MBV.Gamma.Mai, Dim_C_Index)
                .MBV.Eta.Juni = Berechnung_Eta(.MBV.Gamma.Juni, Dim_C_Index)
                .MBV.Eta.Juli = Berechnung_Eta(.MBV.Gamma.Juli, Dim_C_Index)
                .MBV.Eta.August = Berechnung_Eta(.MBV.Gamma.August, Dim_C_Index)
                .MBV.Eta.September = Berechnung_Eta(.MBV.Gamma.September, Dim_C_Index)
                .MBV.Eta.Oktober = Berechnung_Eta(.MBV.Gamma.Oktober, Dim_C_Index)
                .MBV.Eta.November = Berechnung_Eta(.MBV.Gamma.November, Dim_C_Index)
                .MBV.Eta.Dezember = Berechnung_Eta(.MBV.Gamma.Dezember, Dim_C_Index)


                ' The monthly heating demand is derived from that month's losses, gains and
                ' utilisation factor; the annual demand is the sum of these twelve values.
                .MBV.HWB.Januar = Berechnung_HWB(.MBV.Verluste.Januar, .MBV.Gewinne.Januar, .MBV.Eta.Januar)
                .MBV.HWB.Februar = Berechnung_HWB(.MBV.Verluste.Februar, .MBV.Gewinne.Februar, .MBV.Eta.Februar)
                .MBV.HWB.Maerz = Berechnung_HWB(.MBV.Verluste.Maerz, .MBV.Gewinne.Maerz, .MBV.Eta.Maerz)
                .MBV.HWB.April = Berechnung_HWB(.MBV.Verluste.April, .MBV.Gewinne.April, .MBV.Eta.April)
                .MBV.HWB.Mai = Berechnung_HWB(.MBV.Verluste.Mai, .MBV.Gewinne.Mai, .MBV.Eta.Mai)
                .MBV.HWB.Juni = Berechnung_HWB(.MBV.Verluste.Juni, .MBV.Gewinne.Juni, .MBV.Eta.Juni)
                .MBV.HWB.Juli = Berechnung_HWB(.MBV.Verluste.Juli, .MBV.Gewinne.Juli, .MBV.Eta.Juli)
                .MBV.HWB.August = Berechnung_HWB(.MBV.Verluste.August, .MBV.Gewinne.August, .MBV.Eta.August)
                .MBV.HWB.September = Berechnung_HWB(.MBV.Verluste.September, .MBV.Gewinne.September, .MBV.Eta.September)
                .MBV.HWB.Oktober = Berechnung_HWB(.MBV.Verluste.Oktober, .MBV.Gewinne.Oktober, .MBV.Eta.Oktober)
                .MBV.HWB.November = Berechnung_HWB(.MBV.Verluste.November, .MBV.Gewinne.November, .MBV.Eta.November)
                .MBV.HWB.Dezember = Berechnung_HWB(.MBV.Verluste.Dezember, .MBV.Gewinne.Dezember, .MBV.Eta.Dezember)

                .MBV.HWB.Jahr = Jahressumme(.MBV.HWB)

                ' Q_h_a takes the computed annual demand, and Q_h_m2 divides it by ANutz only when
                ' ANutz is positive, otherwise staying 0.
                .Q_h_a = .MBV.HWB.Jahr
                .Q_h_m2 = 0
                If DLL_Wohnbau.ANutz > 0 Then .Q_h_m2 = .Q_h_a / DLL_Wohnbau.ANutz


                ' A manual heating demand per unit of ANutz overrides both computed results. Q_h_a
                ' becomes that value times ANutz; for example, 50 with ANutz 120 gives 6000.
                If DLL_Wohnbau.Manuell_Heizwaermebedarf_Check Then
                    .Q_h_a = DLL_Wohnbau.Manuell_Heizwaermebedarf_Wert * DLL_Wohnbau.ANutz
                    .Q_h_m2 = DLL_Wohnbau.Manuell_Heizwaermebedarf_Wert
                End If


            End If

        End With


    End Sub

    ''' <summary>
    ''' Sums SolarErgebnisse over all windows, starting from Nullnummer(0).
    ''' </summary>
    Function Berechnung_Fenster_Solar() As VarErgebnisse

        Dim Erg As New VarErgebnisse
        Erg = Nullnummer(0)

        ' The For bound is inclusive, so indices 0 through DLL_Anzahl_Fenster are read; a Single
        ' counter is converted with CInt for indexing, and a negative bound skips the loop and
        ' returns Nullnummer(0).
        For i_Fenster As Single = 0 To DLL_Anzahl_Fenster
            Erg = Addition(Erg, DLL_Bauteil_Fenster(CInt(i_Fenster)).SolarErgebnisse)
        Next

        Return Erg

    End Function

    ''' <summary>
    ''' Sums SolarErgebnisse over roof windows 0 through DLL_Anzahl_Dachfenster inclusive, the same
    ''' way as for windows.
    ''' </summary>
    Function Berechnung_Dachfenster_Solar() As VarErgebnisse

        Dim Erg As New VarErgebnisse
        Erg = Nullnummer(0)

        For i_Fenster As Single = 0 To DLL_Anzahl_Dachfenster
            Erg = Addition(Erg, DLL_Bauteil_Dachfenster(CInt(i_Fenster)).SolarErgebnisse)
        Next

        Return Erg

    End Function


    ''' <summary>
    ''' Sums OpakErgebnisse over walls 0 through DLL_Anzahl_Wand inclusive, then applies Negieren
    ''' before returning.
    ''' </summary>
    Function Berechnung_Wand_Opak() As VarErgebnisse


        Dim Erg As New VarErgebnisse
        Erg = Nullnummer(0)

        For i_Bauteil As Single = 0 To DLL_Anzahl_Wand
            Erg = Addition(Erg, DLL_Bauteil_Wand(CInt(i_Bauteil)).OpakErgebnisse)
        Next

        ' The sign set here is the one Berechnung_MBV adds into Verluste, so changing it changes
        ' the direction in which opaque results move the losses.
        Erg = Negieren(Erg)

        Return Erg

    End Function

    ''' <summary>
    ''' Sums OpakErgebnisse over ceilings 0 through DLL_Anzahl_Decke inclusive and applies Negieren,
    ''' like the wall version.
    ''' </summary>
    Function Berechnung_Decke_Opak() As VarErgebnisse

        Dim Erg As New VarErgebnisse
        Erg = Nullnummer(0)

        For i_Bauteil As Single = 0 To DLL_Anzahl_Decke
            Erg = Addition(Erg, DLL_Bauteil_Decke(CInt(i_Bauteil)).OpakErgebnisse)
        Next

        Erg = Negieren(Erg)

        Return Erg

    End Function

    ''' <summary>
    ''' Sums OpakErgebnisse over roofs 0 through DLL_Anzahl_Dach inclusive and applies Negieren,
    ''' like the wall version.
    ''' </summary>
    Function Berechnung_Dach_Opak() As VarErgebnisse

        Dim Erg As New VarErgebnisse
        Erg = Nullnummer(0)

        For i_Bauteil As Single = 0 To DLL_Anzahl_Dach
            Erg = Addition(Erg, DLL_Bauteil_Dach(CInt(i_Bauteil)).OpakErgebnisse)
        Next

        Erg = Negieren(Erg)

        Return Erg

    End Function

    ''' <summary>
    ''' Sums the transparent-insulation results over elements 0 through DLL_Anzahl_TWD inclusive,
    ''' starting from Nullnummer(0).
    ''' </summary>
    Function Berechnung_TWD() As VarErgebnisse

        Dim Erg As VarErgebnisse
        Erg = Nullnummer(0)

        For i_TWD As Single = 0 To DLL_Anzahl_TWD
            ' The field read here is Solar_Ergebnisse rather than SolarErgebnisse, and the sum is
            ' returned without Negieren because it counts as a gain.
            Erg = Addition(Erg, DLL_Bauteil_TWD(CInt(i_TWD)).Solar_Ergebnisse)
        Next

        Return Erg

    End Function

End Class
