' Runs a complete online calculation and then checks the inputs for plausibility. Alles_Berechnen
' uses VB_Version.Typ (6 for non-residential, 7 for residential) and the selected energy law to
' choose one fixed chain of steps. Each chain sets primary energy factors and, on the DIN 4108
' paths, heating periods and indoor temperatures, then builds monthly climate constants, runs the
' element, building, summer protection and cost steps, and picks the result gauges on
' Form_Zentrale_2. Plausibilitaetspruefung then rebuilds the error TreeView and opens or closes a
' docking pane according to the error count. The module has no fields of its own; everything it
' writes lives in the shared VB_Allgemein and VB_Konstante structures, so values from one run
' remain for the next.
Imports Start.Modul_Sprache
Module Modul_Berechnung
    ''' <summary>
    ''' Entry point for a full recalculation. It works only through shared state: each branch writes
    ''' factors and climate constants that the later calls in the same branch read, so the order of
    ''' calls inside a branch matters. It finishes by calling Plausibilitaetspruefung, which
    ''' rebuilds the error list for the same Typ and law.
    ''' </summary>
    Public Sub Alles_Berechnen()
        'Sub hier eingefügt, um eine Chance zu haben
        If VB_Version.Onlineberechnung Then
            ' Typ 6 reads the non-residential law from Nichtwohnbau_Allgemein and Typ 7 reads the
            ' residential law from Wohnbau_Allgemein. Any other Typ skips every calculation
            ' branch, but Plausibilitaetspruefung still runs after this Select.
            Select Case VB_Version.Typ
                Case 6
                    ' Only the law values 5, 6, 8, 10, 12 and 14 have a branch. Any other value,
                    ' for example 7, runs no calculation and sets no gauge, yet the plausibility
                    ' check still follows.
                    Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                        Case 5
                            ' Every branch in this method calls Scrollbalken_setzen with 1 at or
                            ' near its start and with 0 as its last step, so the two calls bracket
                            ' the whole calculation.
                            Scrollbalken_setzen(1)
                            ' In the DIN V 18599 branches the primary energy factors are set
                            ' before any calculation step, so the grid, PV, CHP and biogas entries
                            ' already hold the values for the chosen year when the element and
                            ' building routines run.
                            Primaerenergie_setzen(2014)
                            ' This branch does not call Innentemperatur_WB_setzen. The loss
                            ' constants are therefore built from whatever indoor temperatures
                            ' VB_Konstante.Klimazone currently holds, for example the values left
                            ' by an earlier residential DIN 4108 run.
                            Verlustkonstante_Klima_berechnen()
                            ' All non-residential branches call the same element routine before
                            ' the law-specific building routine. Only the building routine changes
                            ' with the law: the 2014 routine for laws 5 and 6, the 2018 routine
                            ' for 8, 10 and 12, and the 2025 routine for 14.
                            Bauteile_NWB_18599_Berechnen()
                            Berechnen_NWB_18599_2014() 'NWG_Monat 18599 wird im Berechnungsverfahren NWG_Monat 18599 auch berücksichtigt.
                            ' The summer heat protection routine takes a year argument. Laws 5 and
                            ' 6 pass 2012, and laws 8 and later pass 2020.
                            Modul_Berechnung_Sommerlicher_Waermeschutz.Sommerliche_Waermeschutz_Berechnen(2012)
                            ' A Charttyp other than 0 or 1 sets no gauge. The branch still ends
                            ' normally.
                            Select Case VB_Version.Charttyp
                                Case 0 '"Endenergie"
                                    Call Gauge_setzen(1)
                                Case 1 '"Primärenergie"
                                    Call Gauge_setzen(6)
                            End Select
                            Scrollbalken_setzen(0)
                        ' Differs from law 5 only in the primary energy year, 2016 instead of
                        ' 2014. That changes the grid factors from 3 / 2.4 to 2.8 / 1.8 unless the
                        ' user entered own values.
                        Case 6
                            Scrollbalken_setzen(1)
                            Primaerenergie_setzen(2016)
                            Verlustkonstante_Klima_berechnen()
                            Bauteile_NWB_18599_Berechnen()
                            Berechnen_NWB_18599_2014() 'NWG_Monat 18599 wird im Berechnungsverfahren NWG_Monat 18599 auch berücksichtigt.
                            Modul_Berechnung_Sommerlicher_Waermeschutz.Sommerliche_Waermeschutz_Berechnen(2012)
                            Select Case VB_Version.Charttyp
                                Case 0 '"Endenergie"
                                    Call Gauge_setzen(1)
                                Case 1 '"Primärenergie"
                                    Call Gauge_setzen(6)
                            End Select
                            Scrollbalken_setzen(0)
                        ' From here on, the non-residential branches use the 2018 building
                        ' routine, summer protection year 2020 and a different gauge pair. Law 8
                        ' shows gauges 11 and 12.
                        Case 8
                            Scrollbalken_setzen(1)
                            Primaerenergie_setzen(2020)
                            Verlustkonstante_Klima_berechnen()
                            Bauteile_NWB_18599_Berechnen()
                            Berechnen_NWB_18599_2018() 'NWG_Monat 18599 wird im Berechnungsverfahren NWG_Monat 18599 auch berücksichtigt.
                            Modul_Berechnung_Sommerlicher_Waermeschutz.Sommerliche_Waermeschutz_Berechnen(2020)
                            Select Case VB_Version.Charttyp
                                Case 0 '"Endenergie"
                                    Call Gauge_setzen(11)
                                Case 1 '"Primärenergie"
                                    Call Gauge_setzen(12)
                            End Select
                            Scrollbalken_setzen(0)
                        ' Laws 10 and 12 run identical steps and show gauges 17 and 18. They
                        ' differ only in the primary energy year, 2023 versus 2024, and
                        ' Primaerenergie_setzen treats both years alike.
                        Case 10
                            Scrollbalken_setzen(1)
                            Primaerenergie_setzen(2023)
                            Verlustkonstante_Klima_berechnen()
                            Bauteile_NWB_18599_Berechnen()
                            Berechnen_NWB_18599_2018() 'NWG_Monat 18599 wird im Berechnungsverfahren NWG_Monat 18599 auch berücksichtigt.
                            Modul_Berechnung_Sommerlicher_Waermeschutz.Sommerliche_Waermeschutz_Berechnen(2020)
                            Select Case VB_Version.Charttyp
                                Case 0 '"Endenergie"
                                    Call Gauge_setzen(17)
                                Case 1 '"Primärenergie"
                                    Call Gauge_setzen(18)
                            End Select
                            Scrollbalken_setzen(0)
                        Case 12
                            Scrollbalken_setzen(1)
                            Primaerenergie_setzen(2024)
                            Verlustkonstante_Klima_berechnen()
                            Bauteile_NWB_18599_Berechnen()
                            Berechnen_NWB_18599_2018() 'NWG_Monat 18599 wird im Berechnungsverfahren NWG_Monat 18599 auch berücksichtigt.
                            Modul_Berechnung_Sommerlicher_Waermeschutz.Sommerliche_Waermeschutz_Berechnen(2020)
                            Select Case VB_Version.Charttyp
                                Case 0 '"Endenergie"
                                    Call Gauge_setzen(17)
                                Case 1 '"Primärenergie"
                                    Call Gauge_setzen(18)
                            End Select
                            Scrollbalken_setzen(0)
                        ' The newest non-residential path uses the 2026 factors (grid 2.2 / 1.5)
                        ' and the 2025 building routine. It keeps the summer protection year 2020
                        ' and gauges 17 and 18.
                        Case 14
                            Scrollbalken_setzen(1)
                            Primaerenergie_setzen(2026)
                            Verlustkonstante_Klima_berechnen()
                            Bauteile_NWB_18599_Berechnen()
                            Berechnen_NWB_18599_2025() 'NWG_Monat 18599 wird im Berechnungsverfahren NWG_Monat 18599 auch berücksichtigt.
                            Modul_Berechnung_Sommerlicher_Waermeschutz.Sommerliche_Waermeschutz_Berechnen(2020)
                            Select Case VB_Version.Charttyp
                                Case 0 '"Endenergie"
                                    Call Gauge_setzen(17)
                                Case 1 '"Primärenergie"
                                    Call Gauge_setzen(18)
                            End Select
                            Scrollbalken_setzen(0)
                    End Select
                Case 7
                    ' The three Ifs rewrite older law codes into the shared setting before the
                    ' Select: 0 and 1 become 7, and 4 becomes 8. They run in sequence, so a 0
                    ' changes to 7 and is not changed again by the later tests. Because the
                    ' rewritten value is stored, the setting keeps the new code after this run and
                    ' in the plausibility check.
                    If VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 0 Then
                        VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 7
                    End If
                    If VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 1 Then
                        VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 7
                    End If
                    If VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 4 Then
                        VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 8
                    End If
                    ' The values 2, 3, 7, 9, 11 and 13 run the DIN 4108-6 / DIN 4701 chain, and 5,
                    ' 6, 8, 10, 12 and 14 run the DIN V 18599 chain. Any other value calculates
                    ' nothing here.
                    Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                        Case 2 'DIN_ 4108-6 - Regeln im Themenfeld Wohnbauten vor 2009 und gültig bis 2013
                            ' The reference heating flag is set to 0 for laws 2 and 3 and to 1 for
                            ' laws 7, 11 and 13. Law 9 does not set it, so it keeps whatever value
                            ' an earlier run or input left.
                            VB_Allgemein.Wohnbau.Heizung_Referenzgebaeude(0).q_h_g_Energietraeger_1 = 0
                            Scrollbalken_setzen(1)
                            ' Heating periods and indoor temperatures must be written before
                            ' Verlustkonstante_Klima_berechnen, because that routine reads
                            ' Innentemperatur. Called the other way round, the loss constants
                            ' would still hold the previous temperatures.
                            Zeitperioden_WB_setzen()
                            Innentemperatur_WB_setzen()
                            Verlustkonstante_Klima_berechnen()
                            Bauteile_WB_4108_Berechnen()
                            ' In the DIN 4108 branches except law 9, the factors are set after the
                            ' element step but before Berechnen_WB_4108. Every routine from the
                            ' building calculation onward therefore sees the factors for the
                            ' chosen year.
                            Primaerenergie_setzen(2014)
                            ' The chain computes DIN 4108 and DIN 4701 each for the building and
                            ' then for its reference building, then the totals for both. Only
                            ' after that come the PV, HT_Zul and Bewertung steps, then costs and
                            ' summer protection. Every DIN 4108 branch keeps this order.
                            Berechnen_WB_4108()
                            Berechnen_WB_4108_2009_Referenzgebaeude()
                            Berechnen_WB_4701()
                            Berechnen_WB_4701_Referenzgebaeude()
                            Berechnen_WB_4108_Gesamtergebnisse()
                            Berechnen_WB_4108_Gesamtergebnisse_Referenzgebaeude()
                            Berechnen_WB_4108_Strom_PV()
                            Berechnen_WB_4108_HT_Zul()
                            Berechnen_WB_4108_Bewertung()
                            ' Argument 0 selects the residential cost total. Only the residential
                            ' branches call the cost summation; the non-residential branches do
                            ' not.
                            Berechnen_Gesamtergebnisse_Investitionskosten(0)
                            Sommerliche_Waermeschutz_Berechnen(2012)

                            Select Case VB_Version.Charttyp
                                Case 0 '"Endenergie"
                                    Call Gauge_setzen(2)
                                Case 1 '"Primärenergie"
                                    Call Gauge_setzen(3)
                            End Select
                            Scrollbalken_setzen(0)
                        ' Identical to law 2 except that it uses the 2016 primary energy factors.
                        ' Both show gauges 2 and 3.
                        Case 3 'EnEV 2009 Wohnbau mit KfW-55_Standard -Regeln im Themenfeld Wohnbauten vor 2009 und gültig bis 2013
                            VB_Allgemein.Wohnbau.Heizung_Referenzgebaeude(0).q_h_g_Energietraeger_1 = 0
                            Scrollbalken_setzen(1)
                            Zeitperioden_WB_setzen()
                            Innentemperatur_WB_setzen()
                            Verlustkonstante_Klima_berechnen()
                            Bauteile_WB_4108_Berechnen()
                            Primaerenergie_setzen(2016)
                            Berechnen_WB_4108()
                            Berechnen_WB_4108_2009_Referenzgebaeude()
                            Berechnen_WB_4701()
                            Berechnen_WB_4701_Referenzgebaeude()
                            Berechnen_WB_4108_Gesamtergebnisse()
                            Berechnen_WB_4108_Gesamtergebnisse_Referenzgebaeude()
                            Berechnen_WB_4108_Strom_PV()
                            Berechnen_WB_4108_HT_Zul()
                            Berechnen_WB_4108_Bewertung()
                            Berechnen_Gesamtergebnisse_Investitionskosten(0)
                            Sommerliche_Waermeschutz_Berechnen(2012)
                            Select Case VB_Version.Charttyp
                                Case 0 '"Endenergie"
                                    Call Gauge_setzen(2)
                                Case 1 '"Primärenergie"
                                    Call Gauge_setzen(3)
                            End Select
                            Scrollbalken_setzen(0)
                        ' The residential DIN V 18599 branches do not set heating periods or
                        ' indoor temperatures. They set the factors first and then run the
                        ' element, building and PV routines for the 2014 generation.
                        Case 5 'EnEV 2009 Wohnbau -Regeln im Themenfeld Wohnbauten vor 2009 und vor GEG und gültig bis 2015
                            Scrollbalken_setzen(1)
                            Primaerenergie_setzen(2014)
                            Verlustkonstante_Klima_berechnen()
                            Bauteile_WB_18599_Berechnen()
                            Berechnen_WB_18599_2014()
                            Berechnen_WB_18599_Strom_PV_2014()
                            Modul_Berechnung_Sommerlicher_Waermeschutz.Sommerliche_Waermeschutz_Berechnen(2012)
                            Berechnen_Gesamtergebnisse_Investitionskosten(0)
                            Select Case VB_Version.Charttyp
                                Case 0 '"Endenergie"
                                    Call Gauge_setzen(4)
                                Case 1 '"Primärenergie"
                                    Call Gauge_setzen(5)
                            End Select
                            Scrollbalken_setzen(0)
                        ' Same steps as law 5, but with the 2016 primary energy factors.
                        Case 6 'EnEV 2009 Wohnbau -Regeln im Themenfeld Wohnbauten vor 2009 und vor GEG und gültig bis 2015
                            Scrollbalken_setzen(1)
                            Primaerenergie_setzen(2016)
                            Verlustkonstante_Klima_berechnen()
                            Bauteile_WB_18599_Berechnen()
                            Berechnen_WB_18599_2014()
                            Berechnen_WB_18599_Strom_PV_2014()
                            Modul_Berechnung_Sommerlicher_Waermeschutz.Sommerliche_Waermeschutz_Berechnen(2012)
                            Berechnen_Gesamtergebnisse_Investitionskosten(0)
                            Select Case VB_Version.Charttyp
                                Case 0 '"Endenergie"
                                    Call Gauge_setzen(4)
                                Case 1 '"Primärenergie"
                                    Call Gauge_setzen(5)
                            End Select
                            Scrollbalken_setzen(0)
                        ' The first DIN 4108 branch using the 2018 PV routine and summer
                        ' protection year 2020. It shows gauges 7 and 8, which pick an extension
                        ' view for building types 3 and 4.
                        Case 7 'DIN_ 4108-6 - Regeln im Themenfeld Wohnbauten nach 2010 und gültig bis 2015
                            VB_Allgemein.Wohnbau.Heizung_Referenzgebaeude(0).q_h_g_Energietraeger_1 = 1
                            Scrollbalken_setzen(1)
                            Zeitperioden_WB_setzen()
                            Innentemperatur_WB_setzen()
                            Verlustkonstante_Klima_berechnen()
                            Bauteile_WB_4108_Berechnen()
                            Primaerenergie_setzen(2020)
                            Berechnen_WB_4108()
                            Berechnen_WB_4108_2009_Referenzgebaeude()
                            Berechnen_WB_4701()
                            Berechnen_WB_4701_Referenzgebaeude()
                            Berechnen_WB_4108_Gesamtergebnisse()
                            Berechnen_WB_4108_Gesamtergebnisse_Referenzgebaeude()
                            Berechnen_WB_4108_Strom_PV_2018()
                            Berechnen_WB_4108_HT_Zul()
                            Berechnen_WB_4108_Bewertung()
                            Berechnen_Gesamtergebnisse_Investitionskosten(0)
                            Sommerliche_Waermeschutz_Berechnen(2020)
                            Select Case VB_Version.Charttyp
                                Case 0 '"Endenergie"
                                    Call Gauge_setzen(7)
                                Case 1 '"Primärenergie"
                                    Call Gauge_setzen(8)
                            End Select
                            Scrollbalken_setzen(0)
                        ' Unlike laws 5 and 6, this branch runs summer protection before the cost
                        ' summation. Laws 10, 12 and 14 keep this later order.
                        Case 8 'EnEV 2016 Wohnbau -Regeln im Themenfeld Wohnbauten nach 2010 und gültig ab 2016
                            Scrollbalken_setzen(1)
                            Primaerenergie_setzen(2020)
                            Verlustkonstante_Klima_berechnen()
                            Bauteile_WB_18599_Berechnen()
                            Berechnen_WB_18599_2018()
                            Berechnen_WB_18599_Strom_PV_2018()
                            Sommerliche_Waermeschutz_Berechnen(2020)
                            Berechnen_Gesamtergebnisse_Investitionskosten(0)
                            Select Case VB_Version.Charttyp
                                Case 0 '"Endenergie"
                                    Call Gauge_setzen(9)
                                Case 1 '"Primärenergie"
                                    Call Gauge_setzen(10)
                            End Select
                            Scrollbalken_setzen(0)
                        ' The only DIN 4108 branch that sets the factors before
                        ' Scrollbalken_setzen and before the period and temperature steps. The
                        ' override below is therefore applied after the year's defaults, not
                        ' replaced by them.
                        Case 9 'DIN_ 4108-6 - Regeln im Themenfeld Wohnbauten nach 2015
                            Primaerenergie_setzen(2023)
                            Scrollbalken_setzen(1)
                            Zeitperioden_WB_setzen()
                            Innentemperatur_WB_setzen()
                            Verlustkonstante_Klima_berechnen()
                            Bauteile_WB_4108_Berechnen()
                            ' Like Primaerenergie_setzen, this assignment tests
                            ' PE_Faktor_eigener_Wert. In this case the renewable share of entry 10
                            ' is 1.8 from here on, unless a user value was entered.
                            If Not VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_eigener_Wert Then VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil = 1.8
                            Berechnen_WB_4108()
                            Berechnen_WB_4108_2009_Referenzgebaeude()
                            Berechnen_WB_4701()
                            Berechnen_WB_4701_Referenzgebaeude()
                            Berechnen_WB_4108_Gesamtergebnisse()
                            Berechnen_WB_4108_Gesamtergebnisse_Referenzgebaeude()
                            Berechnen_WB_4108_Strom_PV_2018()
                            Berechnen_WB_4108_HT_Zul()
                            Berechnen_WB_4108_Bewertung()
                            Berechnen_Gesamtergebnisse_Investitionskosten(0)
                            Sommerliche_Waermeschutz_Berechnen(2020)
                            Select Case VB_Version.Charttyp
                                Case 0 '"Endenergie"
                                    Call Gauge_setzen(13)
                                Case 1 '"Primärenergie"
                                    Call Gauge_setzen(14)
                            End Select
                            Scrollbalken_setzen(0)
                        ' Same steps as law 8, but with the 2023 factors and gauges 15 and 16.
                        Case 10 'GEG 2017 Wohnbau -Regeln im Themenfeld Wohnbauten nach 2015
                            Scrollbalken_setzen(1)
                            Primaerenergie_setzen(2023)
                            Verlustkonstante_Klima_berechnen()
                            Bauteile_WB_18599_Berechnen()
                            Berechnen_WB_18599_2018()
                            Berechnen_WB_18599_Strom_PV_2018()
                            Sommerliche_Waermeschutz_Berechnen(2020)
                            Berechnen_Gesamtergebnisse_Investitionskosten(0)
                            Select Case VB_Version.Charttyp
                                Case 0 '"Endenergie"
                                    Call Gauge_setzen(15)
                                Case 1 '"Primärenergie"
                                    Call Gauge_setzen(16)
                            End Select
                            Scrollbalken_setzen(0)
                        ' Runs the same chain as law 9 with the 2024 factors, and also sets the
                        ' reference heating flag to 1. Both show gauges 13 and 14.
                        Case 11 'EnEV 2016 Wohnbau -Regeln im Themenfeld Wohnbauten nach 2015
                            VB_Allgemein.Wohnbau.Heizung_Referenzgebaeude(0).q_h_g_Energietraeger_1 = 1
                            Scrollbalken_setzen(1)
                            Zeitperioden_WB_setzen()
                            Innentemperatur_WB_setzen()
                            Verlustkonstante_Klima_berechnen()
                            Bauteile_WB_4108_Berechnen()
                            Primaerenergie_setzen(2024)
                            Berechnen_WB_4108()
                            Berechnen_WB_4108_2009_Referenzgebaeude()
                            Berechnen_WB_4701()
                            Berechnen_WB_4701_Referenzgebaeude()
                            Berechnen_WB_4108_Gesamtergebnisse()
                            Berechnen_WB_4108_Gesamtergebnisse_Referenzgebaeude()
                            Berechnen_WB_4108_Strom_PV_2018()
                            Berechnen_WB_4108_HT_Zul()
                            Berechnen_WB_4108_Bewertung()
                            Berechnen_Gesamtergebnisse_Investitionskosten(0)
                            Sommerliche_Waermeschutz_Berechnen(2020)
                            Select Case VB_Version.Charttyp
                                Case 0 '"Endenergie"
                                    Call Gauge_setzen(13)
                                Case 1 '"Primärenergie"
                                    Call Gauge_setzen(14)
                            End Select
                            Scrollbalken_setzen(0)
                        ' Same steps as law 10. Only the factor year differs (2024), and
                        ' Primaerenergie_setzen handles it in the same case as 2023.
                        Case 12 'GEG 2017 Wohnbau -Regeln im Themenfeld Wohnbauten nach 2015
                            Scrollbalken_setzen(1)
                            Primaerenergie_setzen(2024)
                            Verlustkonstante_Klima_berechnen()
                            Bauteile_WB_18599_Berechnen()
                            Berechnen_WB_18599_2018()
                            Berechnen_WB_18599_Strom_PV_2018()
                            Sommerliche_Waermeschutz_Berechnen(2020)
                            Berechnen_Gesamtergebnisse_Investitionskosten(0)
                            Select Case VB_Version.Charttyp
                                Case 0 '"Endenergie"
                                    Call Gauge_setzen(15)
                                Case 1 '"Primärenergie"
                                    Call Gauge_setzen(16)
                            End Select
                            Scrollbalken_setzen(0)
                        ' Uses the 2026 factors and the 2023 PV routine. All other steps and
                        ' gauges 13 and 14 match laws 9 and 11.
                        Case 13 'GEG 2020 Wohnbau -Regeln im Themenfeld Wohnbauten nach 2023
                            VB_Allgemein.Wohnbau.Heizung_Referenzgebaeude(0).q_h_g_Energietraeger_1 = 1 'Mit EWÄ_und Gas_Brennwert
                            Scrollbalken_setzen(1)
                            Zeitperioden_WB_setzen()
                            Innentemperatur_WB_setzen()
                            Verlustkonstante_Klima_berechnen()
                            Bauteile_WB_4108_Berechnen()
                            Primaerenergie_setzen(2026)
                            Berechnen_WB_4108()
                            Berechnen_WB_4108_2009_Referenzgebaeude()
                            Berechnen_WB_4701()
                            Berechnen_WB_4701_Referenzgebaeude()
                            Berechnen_WB_4108_Gesamtergebnisse()
                            Berechnen_WB_4108_Gesamtergebnisse_Referenzgebaeude()
                            Berechnen_WB_4108_Strom_PV_2023()
                            Berechnen_WB_4108_HT_Zul()
                            Berechnen_WB_4108_Bewertung()
                            Berechnen_Gesamtergebnisse_Investitionskosten(0)
                            Sommerliche_Waermeschutz_Berechnen(2020)
                            Select Case VB_Version.Charttyp
                                Case 0 '"Endenergie"
                                    Call Gauge_setzen(13)
                                Case 1 '"Primärenergie"
                                    Call Gauge_setzen(14)
                            End Select
                            Scrollbalken_setzen(0)
                        ' Residential counterpart of non-residential law 14: the 2026 factors with
                        ' the 2025 building and PV routines, shown on gauges 15 and 16.
                        Case 14 'GEG 2024 Wohnbau -Regeln im Themenfeld Wohnbauten nach 2025
                            Scrollbalken_setzen(1)
                            Primaerenergie_setzen(2026)
                            Verlustkonstante_Klima_berechnen()
                            Bauteile_WB_18599_Berechnen()
                            Berechnen_WB_18599_2025()
                            Berechnen_WB_18599_Strom_PV_2025()
                            Sommerliche_Waermeschutz_Berechnen(2020)
                            Berechnen_Gesamtergebnisse_Investitionskosten(0)
                            Select Case VB_Version.Charttyp
                                Case 0 '"Endenergie"
                                    Call Gauge_setzen(15)
                                Case 1 '"Primärenergie"
                                    Call Gauge_setzen(16)
                            End Select
                            Scrollbalken_setzen(0)
                    End Select
            End Select
            ' Runs after every branch, including the cases where no branch matched. The error tree
            ' is therefore always rebuilt from the current inputs and the rewritten law code.
            Call Plausibilitaetspruefung()
        End If
    End Sub
    ''' <summary>
    ''' Writes default primary energy factors into four entries of the shared
    ''' VB_Konstante.Primaerenergiefaktor table: 10, 13, 14 and 16. Every assignment is guarded by
    ''' PE_Faktor_eigener_Wert, so an entry the user set by hand keeps its values for every year.
    ''' </summary>
    Private Sub Primaerenergie_setzen(ByVal Gesetz As Integer)
        'Setzen der Primärenergiefaktoren
        Select Case Gesetz
            Case 2014
                ' For 2014 the grid entry gets a total of 3 and a renewable share of 2.4. For
                ' example, an unset entry that held 2.2 / 1.5 from a 2026 run is reset to 3 / 2.4.
                With VB_Konstante.Primaerenergiefaktor(10) '"Strom aus Netz"
                    If Not .PE_Faktor_eigener_Wert Then
                        .PE_Faktor_Insgesamt = 3
                        .PE_Faktor_Erneuerbarer_Anteil = 2.4
                    End If
                End With
                With VB_Konstante.Primaerenergiefaktor(13) '"Strom aus eigener PV"
                    If Not .PE_Faktor_eigener_Wert Then
                        .PE_Faktor_Insgesamt = 1.1
                        .PE_Faktor_Erneuerbarer_Anteil = 0.3
                    End If
                End With
                With VB_Konstante.Primaerenergiefaktor(14) '"Strom aus KWK"
                    If Not .PE_Faktor_eigener_Wert Then
                        .PE_Faktor_Insgesamt = 1.1
                        .PE_Faktor_Erneuerbarer_Anteil = 1.1
                    End If
                End With
                '17.09.2024
                'Biogas unterliegt nicht der Aufwandszahl eg
                'Biogas ist nicht mehr öffentlicher Netzbezug, siehe auch Gas
                With VB_Konstante.Primaerenergiefaktor(16) ' - "gasförmige Biomasse"
                    If Not .PE_Faktor_eigener_Wert Then
                        .PE_Faktor_Insgesamt = 1.1
                        .PE_Faktor_Erneuerbarer_Anteil = 0.3
                    End If
                End With

            ' Compared with 2014, only the grid entry changes, to 2.8 / 1.8. PV, CHP and biogas
            ' stay at 1.1 with shares of 0.3, 1.1 and 0.3.
            Case 2016, 2020, 2023, 2024
                With VB_Konstante.Primaerenergiefaktor(10) '"Strom aus Netz"
                    If Not .PE_Faktor_eigener_Wert Then
                        .PE_Faktor_Insgesamt = 2.8
                        .PE_Faktor_Erneuerbarer_Anteil = 1.8
                    End If
                End With
                With VB_Konstante.Primaerenergiefaktor(13) '"Strom aus eigener PV"
                    If Not .PE_Faktor_eigener_Wert Then
                        .PE_Faktor_Insgesamt = 1.1
                        .PE_Faktor_Erneuerbarer_Anteil = 0.3
                    End If
                End With
                With VB_Konstante.Primaerenergiefaktor(14) '"Strom aus KWK"
                    If Not .PE_Faktor_eigener_Wert Then
                        .PE_Faktor_Insgesamt = 1.1
                        .PE_Faktor_Erneuerbarer_Anteil = 1.1
                    End If
                End With
                '17.09.2024
                'Biogas unterliegt nicht der Aufwandszahl eg
                'Biogas ist nicht mehr öffentlicher Netzbezug, siehe auch Gas
                With VB_Konstante.Primaerenergiefaktor(16) ' - "gasförmige Biomasse"
                    If Not .PE_Faktor_eigener_Wert Then
                        .PE_Faktor_Insgesamt = 1.1
                        .PE_Faktor_Erneuerbarer_Anteil = 0.3
                    End If
                End With

            ' Residential laws 13 and 14 and non-residential law 14 call this year.
            Case 2026
                ' For 2026 the grid entry drops to 2.2 / 1.5. The PV, CHP and biogas entries all
                ' become 1.4 with a renewable share of 0.4, so CHP no longer matches its earlier
                ' 1.1 / 1.1.
                With VB_Konstante.Primaerenergiefaktor(10) '"Strom aus Netz"
                    If Not .PE_Faktor_eigener_Wert Then
                        .PE_Faktor_Insgesamt = 2.2
                        .PE_Faktor_Erneuerbarer_Anteil = 1.5
                    End If
                End With
                With VB_Konstante.Primaerenergiefaktor(13) '"Strom aus eigener PV"
                    If Not .PE_Faktor_eigener_Wert Then
                        .PE_Faktor_Insgesamt = 1.4
                        .PE_Faktor_Erneuerbarer_Anteil = 0.4
                    End If
                End With
                With VB_Konstante.Primaerenergiefaktor(14) '"Strom aus KWK"
                    If Not .PE_Faktor_eigener_Wert Then
                        .PE_Faktor_Insgesamt = 1.4
                        .PE_Faktor_Erneuerbarer_Anteil = 0.4
                    End If
                End With
                '17.09.2024
                'Biogas unterliegt nicht der Aufwandszahl eg
                'Biogas ist nicht mehr öffentlicher Netzbezug, siehe auch Gas
                With VB_Konstante.Primaerenergiefaktor(16) ' - "gasförmige Biomasse"
                    If Not .PE_Faktor_eigener_Wert Then
                        .PE_Faktor_Insgesamt = 1.4
                        .PE_Faktor_Erneuerbarer_Anteil = 0.4
                    End If
                End With

            Case 2021

            Case 2022

            Case 2025
        End Select
    End Sub

    ''' <summary>
    ''' Alles_Berechnen calls this with 1 before a calculation branch and with 0 after it. The value
    ''' is only examined when Masterformular_Nummer is 1.
    ''' </summary>
    Private Sub Scrollbalken_setzen(ByVal Wert As Integer)
        Select Case VB_Version.Masterformular_Nummer
            Case 0
            Case 1
                If Wert > 0 Then
                Else
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Maps a gauge code from Alles_Berechnen to the Form_Zentrale_2 action that shows the matching
    ''' result gauges. A second pass then chooses the non-residential or residential energy class
    ''' scale. Codes 1, 6, 11, 12, 17 and 18 come from non-residential branches; 2 to 5, 7 to 10 and
    ''' 13 to 16 come from residential ones.
    ''' </summary>
    Private Sub Gauge_setzen(ByVal Wert As Integer)
        'Gauges werden (wenn Sie aktiv sein sollen und ein Ergebnis vorliegt) nur angzeigt, wenn das Formelelement TabStop=true und Visible=true ist.
        'TabStop=true -> Gauge kann aktiviert werden
        'Visible  = true -> Gauge ist sichtbar
        Select Case Wert
            Case 0 'Dann ist nur der Gauge der Kohleart angezeigt bzw. aktiv
            Case 1
                Form_Zentrale_2.Aktion_Gauge_Ergebnisse_NWB_18599_2014_2016()
            Case 2 'Die Gauges der DIN 4108-6 Ergebnisse bzw. das Gauge der Kohleart sind angezeigt bzw. aktiv.
                Form_Zentrale_2.Aktion_Gauge_Ergebnisse_WB_4108_2014_2016()
            Case 3 'Die Gauges der DIN 4108-6 Ergebnisse bzw. das Gauge der Kohleart sind angezeigt bzw. aktiv.
                Form_Zentrale_2.Aktion_Gauge_Ergebnisse_WB_4108_2014_2016_KFW()
            Case 4 'Die GaugesEnEV_2014_2014_2016_E, EnEV_2014_2014_2016_P, und Gauge_GebaeudeWohnbau der EnEV Ergebnisse bzw. das
            'Gauge der Kohleart sind angezeigt bzw. aktiv.
                Form_Zentrale_2.Aktion_Gauge_Ergebnisse_WB_18599_2014_2016()
            Case 5 'Die GaugesEnEV_2014_2014_2016_E, EnEV_2014_2014_2016_P, und Gauge_GebaeudeWohnbau der EnEV Ergebnisse bzw. das
            'Gauge der Kohleart sind angezeigt bzw. aktiv.
                Form_Zentrale_2.Aktion_Gauge_Ergebnisse_WB_18599_2014_2016_KFW()
            Case 6
                Form_Zentrale_2.Aktion_Gauge_Ergebnisse_NWB_18599_2014_2016_KFW()
            Case 7 'Die GauguesDIN_4108_2020_2025_Neubau_E, GauguesDIN_4108_2020_2025_Neubau_Q, GauguesDIN_4108_2020_2025_Neubau_EnEV
            'und GauguesDIN_4108_2020_2025_Neubau_pv der DIN_4108_GEG_2020 Neubau Ergebnisse bzw. das Gauge der Kohleart sind angezeigt bzw. aktiv.
                If VB_Allgemein.Wohnbau.Gebaeudetyp = 3 Or VB_Allgemein.Wohnbau.Gebaeudetyp = 4 Then
                    Form_Zentrale_2.Aktion_Gauge_Ergebnisse_WB_4108_2020_2025_Anbau()
                Else
                    Form_Zentrale_2.Aktion_Gauge_Ergebnisse_WB_4108_2020_2025()
                End If
            Case 8 'Die Gauge_Bestand_DIN_4108_2020_2025_E, Gauge_Bestand_DIN_4108_2020_2025_Q, Gauge_Bestand_DIN_4108_2020_2025_EnEV
            'und Gauge_Bestand_DIN_4108_2020_2025_pv der DIN_4108_2014_Bestand Ergebnisse bzw. das Gauge der Kohleart sind angezeigt bzw. aktiv.
                If VB_Allgemein.Wohnbau.Gebaeudetyp = 3 Or VB_Allgemein.Wohnbau.Gebaeudetyp = 4 Then
                    Form_Zentrale_2.Aktion_Gauge_Ergebnisse_WB_4108_2020_2025_Anbau()
                Else
                    Form_Zentrale_2.Aktion_Gauge_Ergebnisse_WB_4108_2020_2025_KFW()
                End If
            Case 9 'Die GaugesEnEV_2014_2020_2025_E, EnEV_2014_2020 2025_P, und Gauge_GebaeudeWohnbau der EnEV Ergebnisse bzw. das
            'Gauge der Kohleart sind angezeigt bzw. aktiv.
                Form_Zentrale_2.Aktion_Gauge_Ergebnisse_WB_18599_2020_2025()
            Case 10 'Die GaugesEnEV_2014_2020_2025_E, EnEV_2014_2020 2025_P, und Gauge_GebaeudeWohnbau der EnEV Ergebnisse bzw. das
            'Gauge der Kohleart sind angezeigt bzw. aktiv.
                Form_Zentrale_2.Aktion_Gauge_Ergebnisse_WB_18599_2020_2025_KFW()
            Case 11 'Die GaugesNWB_18599_2020_2023_E, NWB_18599_2020_2023_P, und NWB_18599_2020_2023_Faktor_fP der EnEV Ergebnisse bzw. das
            'Gauge der Kohleart sind angezeigt bzw. aktiv.
                Form_Zentrale_2.Aktion_Gauge_Ergebnisse_NWB_18599_2020_2025()
            Case 12 'Die GaugesNWB_18599_2020_2023_E, NWB_18599_2020_2023_P, und NWB_18599_2020_2023_Faktor_fP der EnEV Ergebnisse bzw. das
            'Gauge der Kohleart sind angezeigt bzw. aktiv.
                Form_Zentrale_2.Aktion_Gauge_Ergebnisse_NWB_18599_2020_2025_KFW()
            Case 13 'Die GauguesDIN_4108_2020_2025_Neubau_E, GauguesDIN_4108_2020_2025_Neubau_Q, GauguesDIN_4108_2020_2025_Neubau_EnEV
            'und GauguesDIN_4108_2020_2025_Neubau_pv der DIN_4108_GEG_2020 Neubau Ergebnisse bzw. das Gauge der Kohleart sind angezeigt bzw. aktiv.
                If VB_Allgemein.Wohnbau.Gebaeudetyp = 3 Or VB_Allgemein.Wohnbau.Gebaeudetyp = 4 Then
                    Form_Zentrale_2.Aktion_Gauge_Ergebnisse_WB_4108_2020_2025_Anbau()
                Else
                    Form_Zentrale_2.Aktion_Gauge_Ergebnisse_WB_4108_2020_2025()
                End If
            Case 14 'Die Gauge_Bestand_DIN_4108_2020_2025_E, Gauge_Bestand_DIN_4108_2020_2025_Q, Gauge_Bestand_DIN_4108_2020_2025_EnEV
            'und Gauge_Bestand_DIN_4108_2020_2025_pv der DIN_4108_2014_Bestand Ergebnisse bzw. das Gauge der Kohleart sind angezeigt bzw. aktiv.
                If VB_Allgemein.Wohnbau.Gebaeudetyp = 3 Or VB_Allgemein.Wohnbau.Gebaeudetyp = 4 Then
                    Form_Zentrale_2.Aktion_Gauge_Ergebnisse_WB_4108_2020_2025_Anbau()
                Else
                    Form_Zentrale_2.Aktion_Gauge_Ergebnisse_WB_4108_2020_2025_KFW()
                End If
            Case 15 'Die GaugesEnEV_2014_2020_2025_E, EnEV_2014_2020 2025_P, und Gauge_GebaeudeWohnbau der EnEV Ergebnisse bzw. das
            'Gauge der Kohleart sind angezeigt bzw. aktiv.
                Form_Zentrale_2.Aktion_Gauge_Ergebnisse_WB_18599_2020_2025()
            Case 16 'Die GaugesEnEV_2014_2020_2025_E, EnEV_2014_2020 2025_P, und Gauge_GebaeudeWohnbau der EnEV Ergebnisse bzw. das
            'Gauge der Kohleart sind angezeigt bzw. aktiv.
                Form_Zentrale_2.Aktion_Gauge_Ergebnisse_WB_18599_2020_2025_KFW()
            Case 17 'Die DIN_V_18599_Beiblatt_2 Ergebnisse aufgrund der Randbedingung Berechnungsart bzw. das Gauge der Kohleart sind angezeigt bzw. aktiv.
                ' The calculation mode decides between the regular and the extension gauges. Modes
                ' 0 and 1 show the regular gauges and mode 3 the Anbau gauges; mode 2 or any other
                ' value calls no gauge action, but the scale below is still set.
                Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
                    Case 0, 1 'vereinfachte Auswertung
                        Form_Zentrale_2.Aktion_Gauge_Ergebnisse_NWB_18599_2020_2025()
                    Case 3 'Anbau / Änderung
                        Form_Zentrale_2.Aktion_Gauge_Ergebnisse_NWB_18599_2020_2025_Anbau()
                End Select
            Case 18 'Die DIN_V_18599_Beiblatt_2 Ergebnisse aufgrund der Randbedingung Berechnungsart bzw. das Gauge der Kohleart sind angezeigt bzw. aktiv.
                Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
                    Case 0, 1 'vereinfachte Auswertung
                        Form_Zentrale_2.Aktion_Gauge_Ergebnisse_NWB_18599_2020_2025_KFW()
                    Case 3 'Anbau / Änderung
                        Form_Zentrale_2.Aktion_Gauge_Ergebnisse_NWB_18599_2020_2025_Anbau()
                End Select
        End Select
        'Die Skala der Energieklasse anzeigen bzw. aktiv setzen
        Select Case Wert
            Case 0, 1, 6, 11, 12, 17, 18 'Nur NWG_Monat Energieklassen
                Form_Zentrale_2.Aktion_Skala_Energie_NWB()
            Case 2, 3, 4, 5, 7, 8, 9, 10, 13, 14, 15, 16
                Form_Zentrale_2.Aktion_Skala_Energie_WB()
                ' For building types 3 and 4 the residential label and energy class button are
                ' hidden, and for all other types they are shown again. This undoes an earlier
                ' hide when the type changes.
                If VB_Allgemein.Wohnbau.Gebaeudetyp = 3 Or VB_Allgemein.Wohnbau.Gebaeudetyp = 4 Then 'Reihenhaus oder Doppelhaus
                    Form_Zentrale_2.Steuerelement_WB_Label.Visible = False
                    Form_Zentrale_2.Button_Energieklassen_WB.Visible = False
                Else
                    Form_Zentrale_2.Steuerelement_WB_Label.Visible = True
                    Form_Zentrale_2.Button_Energieklassen_WB.Visible = True
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Fills the three period lengths that the DIN 4108 / 4701 routines read from VB_Konstante. A
    ''' manual value is used only when its check flag is True; otherwise the defaults are 185 days
    ''' for new buildings, 275 for existing ones and 350 for drinking water. The plausibility check
    ''' reports the manual flags when Anlass_der_Berechnung_Typ is 0 or 1.
    ''' </summary>
    Private Sub Zeitperioden_WB_setzen()
        'Heizperiode_Neubau
        If VB_Allgemein.Wohnbau.Manuell_Heizperiode_Neubau_Check = True Then
            VB_Konstante.Dauer_Heizperiode_4701_10 = VB_Allgemein.Wohnbau.Manuell_Heizperiode_Neubau_Wert
        Else
            VB_Konstante.Dauer_Heizperiode_4701_10 = 185 'Tage
        End If
        'Heizperiode_Bestand
        If VB_Allgemein.Wohnbau.Manuell_Heizperiode_Bestand_Check = True Then
            VB_Konstante.Dauer_Heizperiode_4701_12 = VB_Allgemein.Wohnbau.Manuell_Heizperiode_Bestand_Wert
        Else
            VB_Konstante.Dauer_Heizperiode_4701_12 = 275 'Tage
        End If
        'Trinkwasserperiode
        If VB_Allgemein.Wohnbau.Manuell_Trinkwasserperiode_Check = True Then
            VB_Konstante.Dauer_Trinkwasserperiode_4701_10 = VB_Allgemein.Wohnbau.Manuell_Trinkwasserperiode_Wert
        Else
            VB_Konstante.Dauer_Trinkwasserperiode_4701_10 = 350 'Tage
        End If
    End Sub
    ''' <summary>
    ''' Sets all twelve monthly indoor temperatures and the yearly value to one number: the manual
    ''' value when its check flag is set, otherwise 19. Because the months are equal, the monthly
    ''' loss constants below differ only through outside temperature and day count.
    ''' </summary>
    Private Sub Innentemperatur_WB_setzen()
        If VB_Allgemein.Wohnbau.Manuell_Innentemperatur_Check = True Then
            With VB_Konstante.Klimazone.Innentemperatur
                .Januar = VB_Allgemein.Wohnbau.Manuell_Innentemperatur_Wert
                .Februar = VB_Allgemein.Wohnbau.Manuell_Innentemperatur_Wert
                .Maerz = VB_Allgemein.Wohnbau.Manuell_Innentemperatur_Wert
                .April = VB_Allgemein.Wohnbau.Manuell_Innentemperatur_Wert
                .Mai = VB_Allgemein.Wohnbau.Manuell_Innentemperatur_Wert
                .Juni = VB_Allgemein.Wohnbau.Manuell_Innentemperatur_Wert
                .Juli = VB_Allgemein.Wohnbau.Manuell_Innentemperatur_Wert
                .August = VB_Allgemein.Wohnbau.Manuell_Innentemperatur_Wert
                .September = VB_Allgemein.Wohnbau.Manuell_Innentemperatur_Wert
                .Oktober = VB_Allgemein.Wohnbau.Manuell_Innentemperatur_Wert
                .November = VB_Allgemein.Wohnbau.Manuell_Innentemperatur_Wert
                .Dezember = VB_Allgemein.Wohnbau.Manuell_Innentemperatur_Wert
                .Jahr = VB_Allgemein.Wohnbau.Manuell_Innentemperatur_Wert
            End With
        Else
            With VB_Konstante.Klimazone.Innentemperatur
                .Januar = 19
                .Februar = 19
                .Maerz = 19
                .April = 19
                .Mai = 19
                .Juni = 19
                .Juli = 19
                .August = 19
                .September = 19
                .Oktober = 19
                .November = 19
                .Dezember = 19
                .Jahr = 19
            End With
        End If
    End Sub
    ''' <summary>
    ''' Builds a monthly loss constant from the indoor-outdoor temperature difference times the days
    ''' in the month times 0.024. For example, January with 19 inside, -1 outside and 31 days gives
    ''' (19 - (-1)) * 31 * 0.024 = 14.88. A month warmer outside than inside yields a negative
    ''' value; nothing clamps it. No yearly value is computed.
    ''' </summary>
    Private Sub Verlustkonstante_Klima_berechnen()
        With VB_Konstante.Klimazone
            .Verlustkonstante.Januar = (.Innentemperatur.Januar - .Aussentemperatur.Januar) * VB_Konstante.Anzahl_Tage.Januar * 0.024
            .Verlustkonstante.Februar = (.Innentemperatur.Februar - .Aussentemperatur.Februar) * VB_Konstante.Anzahl_Tage.Februar * 0.024
            .Verlustkonstante.Maerz = (.Innentemperatur.Maerz - .Aussentemperatur.Maerz) * VB_Konstante.Anzahl_Tage.Maerz * 0.024
            .Verlustkonstante.April = (.Innentemperatur.April - .Aussentemperatur.April) * VB_Konstante.Anzahl_Tage.April * 0.024
            .Verlustkonstante.Mai = (.Innentemperatur.Mai - .Aussentemperatur.Mai) * VB_Konstante.Anzahl_Tage.Mai * 0.024
            .Verlustkonstante.Juni = (.Innentemperatur.Juni - .Aussentemperatur.Juni) * VB_Konstante.Anzahl_Tage.Juni * 0.024
            .Verlustkonstante.Juli = (.Innentemperatur.Juli - .Aussentemperatur.Juli) * VB_Konstante.Anzahl_Tage.Juli * 0.024
            .Verlustkonstante.August = (.Innentemperatur.August - .Aussentemperatur.August) * VB_Konstante.Anzahl_Tage.August * 0.024
            .Verlustkonstante.September = (.Innentemperatur.September - .Aussentemperatur.September) * VB_Konstante.Anzahl_Tage.September * 0.024
            .Verlustkonstante.Oktober = (.Innentemperatur.Oktober - .Aussentemperatur.Oktober) * VB_Konstante.Anzahl_Tage.Oktober * 0.024
            .Verlustkonstante.November = (.Innentemperatur.November - .Aussentemperatur.November) * VB_Konstante.Anzahl_Tage.November * 0.024
            .Verlustkonstante.Dezember = (.Innentemperatur.Dezember - .Aussentemperatur.Dezember) * VB_Konstante.Anzahl_Tage.Dezember * 0.024
            ' The gain constants depend only on the day count. For example, 30 days gives 0.024 *
            ' 30 = 0.72, whatever the temperatures are.
            .Gewinnkonstante.Januar = 0.024 * VB_Konstante.Anzahl_Tage.Januar
            .Gewinnkonstante.Februar = 0.024 * VB_Konstante.Anzahl_Tage.Februar
            .Gewinnkonstante.Maerz = 0.024 * VB_Konstante.Anzahl_Tage.Maerz
            .Gewinnkonstante.April = 0.024 * VB_Konstante.Anzahl_Tage.April
            .Gewinnkonstante.Mai = 0.024 * VB_Konstante.Anzahl_Tage.Mai
            .Gewinnkonstante.Juni = 0.024 * VB_Konstante.Anzahl_Tage.Juni
            .Gewinnkonstante.Juli = 0.024 * VB_Konstante.Anzahl_Tage.Juli
            .Gewinnkonstante.August = 0.024 * VB_Konstante.Anzahl_Tage.August
            .Gewinnkonstante.September = 0.024 * VB_Konstante.Anzahl_Tage.September
            .Gewinnkonstante.Oktober = 0.024 * VB_Konstante.Anzahl_Tage.Oktober
            .Gewinnkonstante.November = 0.024 * VB_Konstante.Anzahl_Tage.November
            .Gewinnkonstante.Dezember = 0.024 * VB_Konstante.Anzahl_Tage.Dezember
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the plausibility tree from scratch and counts the problems found. Each problem adds
    ''' one red node and raises Ja_Fehler_vorhanden by one. The final count decides whether the
    ''' docking pane opens. The checks depend on VB_Version.Typ and, for residential projects, on
    ''' the same law groups used by Alles_Berechnen.
    ''' </summary>
    Public Sub Plausibilitaetspruefung()
        Dim Sektion_Wert As Single
        Dim Sektion_BT As Single
        'Eine Pluasibilitätsprüfung ist immer durchzuführen.
        'Dazu ist das UltraDockingfenster Plausibilitaetspruefung verantwortlich.
        'Die Oberfläche ist nicht immer aktiviert (Mehrfachprojekt eingestellt),
        ' bzw. die Oberfläche kann momentan nicht aktiviert werden (keine Wärmebrücke eingestellt).

        'Die Oberfläche TreeView_Plausibilitaetspruefung darf nur aktiviert werden, wenn Sie auch freigegeben ist in der Anzahl der Fehlerausgaben
        Dim Ja_Fehler_vorhanden As Single
        ' Declared as Single, and the count is only compared with zero. Any value above zero opens
        ' the pane.
        Ja_Fehler_vorhanden = 0.0F
        Try
            ' Clearing first means nodes from the previous run never pile up. For a Typ other than
            ' 6 or 7 the tree stays empty and the pane is left as it was.
            Call TreeView_Plausibilitaetspruefung_zuruecksetzen()
            Select Case VB_Version.Typ
                Case 6
                    'Start der Plausibilitätsprüfung
                    With Form_Zentrale_2.TreeView_Plausibilitaetspruefung
                        'Anzeige der Überschrift "Plausibilitätsprüfung" im TreeView
                        Call TreeView_Plausibilitaetspruefung_Ueberschrift_setzen(MySprache(My.Settings.Meldung_Plausibilitätspruefung), "Ueberschrift")

                        Dim Anzahl_Zonen As Single
                        Dim Volumen As Single
                        Dim Anzahl_BT As Single
                        ' Mode 0 checks every zone from 1 to VB_Anzahl_Zonen. Zone index 0 is
                        ' never examined.
                        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then
                            Anzahl_Zonen = VB_Anzahl_Zonen
                            'Überprüfung der Brutto Grundflächen, Nettoraumfläche und BruttoRminfläche aller Zonen
                            For Sektion_Wert = 1 To Anzahl_Zonen
                                ' A zone whose four values add up to 0 is treated as unused and
                                ' skipped. Otherwise, a single zero among them is reported. For
                                ' example, gross area 100, net area 90, gross volume 0 and
                                ' ventilation volume 250 sum to 440, so the zero volume produces a
                                ' node named "Volumen Z" plus the zone number.
                                Volumen = VB_Zonen(Sektion_Wert).Bruttoflaeche + VB_Zonen(Sektion_Wert).Nettoflaeche + VB_Zonen(Sektion_Wert).Bruttovolumen + VB_Zonen(Sektion_Wert).Lueftungsvolumen
                                If Not Volumen = 0.0F Then
                                    If VB_Zonen(Sektion_Wert).Bruttoflaeche = 0 Or _
                                       VB_Zonen(Sektion_Wert).Nettoflaeche = 0 Or _
                                       VB_Zonen(Sektion_Wert).Bruttovolumen = 0 Or _
                                       VB_Zonen(Sektion_Wert).Lueftungsvolumen = 0 Then
                                        Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Beschriftung_Plausibilitaet_Flaeche_Volumen_fehlt) & Sektion_Wert & ")", "Volumen Z" & Sektion_Wert)
                                        Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                    End If
                                End If
                            Next Sektion_Wert
                        End If
                        ' Mode 1 applies the same four-value rule to the single-zone model and
                        ' names its node "Volumen EZM".
                        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then 'Einzonengebäude
                            Volumen = VB_Einzonengebaeude.Bruttoflaeche + VB_Einzonengebaeude.Nettoflaeche + VB_Einzonengebaeude.Bruttovolumen + VB_Einzonengebaeude.Lueftungsvolumen
                            If Not Volumen = 0.0F Then
                                If VB_Einzonengebaeude.Bruttoflaeche = 0 Or _
                                    VB_Einzonengebaeude.Nettoflaeche = 0 Or _
                                    VB_Einzonengebaeude.Bruttovolumen = 0 Or _
                                    VB_Einzonengebaeude.Lueftungsvolumen = 0 Then
                                    Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Beschriftung_Plausibilitaet_Flaeche_Volumen_fehlt) & "EZM)", "Volumen EZM")
                                    Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                End If
                            End If
                        End If

                        'Überprüfung der Wärmeströme Sohlenumfang
                        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then
                            Dim Anzahl_Einheiten_Sohle_vorhanden As Single
                            Anzahl_Zonen = VB_Anzahl_Zonen
                            For Sektion_Wert = 1 To Anzahl_Zonen
                                Anzahl_Einheiten_Sohle_vorhanden = 0
                                If VB_Zonen(Sektion_Wert).Sohlenumfang = 0 Then
                                    Anzahl_BT = VB_Anzahl_BT_Sohle
                                    For Sektion_BT = 1 To Anzahl_BT
                                        With VB_BT_Sohle(Sektion_BT)
                                            If Not .Bezeichnung = "" Then
                                                If .Zone1 = Sektion_Wert Or .Zone2 = Sektion_Wert Then
                                                    Anzahl_Einheiten_Sohle_vorhanden = Anzahl_Einheiten_Sohle_vorhanden + 1
                                                End If
                                            End If
                                        End With
                                    Next Sektion_BT
                                    Anzahl_BT = VB_Anzahl_BT_Keller
                                    For Sektion_BT = 1 To Anzahl_BT
                                        With VB_BT_Keller(Sektion_BT)
                                            If Not .Bezeichnung = "" Then
                                                If .Zone1 = Sektion_Wert Or .Zone2 = Sektion_Wert Then
                                                    Anzahl_Einheiten_Sohle_vorhanden = Anzahl_Einheiten_Sohle_vorhanden + 1
                                                End If
                                            End If
                                        End With
                                    Next Sektion_BT
                                    If Anzahl_Einheiten_Sohle_vorhanden > 0 Then
                                        Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_Sohlenumfang_fehlt) & " - Zone: " & Sektion_Wert, "Umfang - Zone: " & Sektion_Wert)
                                        Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                    End If
                                End If
                            Next Sektion_Wert
                        End If
                        'Überprüfung der Wärmeströme - negative Wandflächen
                        Anzahl_BT = VB_Anzahl_BT_Wand
                        For Sektion_BT = 1 To Anzahl_BT
                            With VB_BT_Wand(Sektion_BT)
                                If Not .Bezeichnung = "" Then
                                    If .Flaeche - .Abzugsflaeche < 0 Then
                                        Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_negative_Wandfläche) & " - Wand Nr: " & Sektion_BT, "Wand Nr: " & Sektion_BT)
                                        Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                    End If
                                End If
                            End With
                        Next Sektion_BT
                        ' Roofs use the same message text as walls. Only the suffix "Dach Nr:" and
                        ' the node name tell them apart.
                        Anzahl_BT = VB_Anzahl_BT_Dach
                        For Sektion_BT = 1 To Anzahl_BT
                            With VB_BT_Dach(Sektion_BT)
                                If Not .Bezeichnung = "" Then
                                    If .Flaeche - .Abzugsflaeche < 0 Then
                                        Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_negative_Wandfläche) & " - Dach Nr: " & Sektion_BT, "Dach Nr: " & Sektion_BT)
                                        Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                    End If
                                End If
                            End With
                        Next Sektion_BT

                        'Überprüfung der Sohlenfläche FX
                        Dim Fehler_vorhanden As Single = 0
                        Anzahl_BT = VB_Anzahl_BT_Sohle
                        For Sektion_BT = 1 To Anzahl_BT
                            With VB_BT_Sohle(Sektion_BT)
                                If Not .Bezeichnung = "" Then
                                    If .FX = 0 Then
                                        Fehler_vorhanden = Fehler_vorhanden + 1
                                    End If
                                End If
                            End With
                        Next Sektion_BT
                        Anzahl_BT = VB_Anzahl_BT_Keller
                        For Sektion_BT = 1 To Anzahl_BT
                            With VB_BT_Keller(Sektion_BT)
                                If Not .Bezeichnung = "" Then
                                    If .FX = 0 Then
                                        Fehler_vorhanden = Fehler_vorhanden + 1
                                    End If
                                End If
                            End With
                        Next Sektion_BT
                        If Fehler_vorhanden > 0 Then
                            Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_Sohle_FX_fehlt), "Fx-Sohle")
                            Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                        End If

                        'Das TreeView Plausibilitaetspruefung aktivieren
                        Call TreeView_Plausibilitaetspruefung_Aktivieren(Ja_Fehler_vorhanden)
                    End With
                Case 7 'DIN_4108-6 und EnEV mit Wohnbau
                    'Start der Plausibilitätsprüfung DIN 4108-6 und EnEV Wohnbau
                    Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                        Case 2, 3, 7, 9, 11, 13
                            With Form_Zentrale_2.TreeView_Plausibilitaetspruefung
                                'Anzeige der Überschrift "Plausibilitätsprüfung" im TreeView
                                Call TreeView_Plausibilitaetspruefung_Ueberschrift_setzen(MySprache(My.Settings.Meldung_Plausibilitätspruefung), "Ueberschrift")


                                'Überprüfung ob ein Fehler vorliegt
                                If VB_Allgemein.Wohnbau.Bruttovolumen = 0 Then
                                    Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_kein_Bruttovolumen), "Bruttovolumen")
                                    Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                End If
                                'Überprüfung ob die Geschosshöhe nicht O.K.
                                If VB_Allgemein.Wohnbau.Geschosshoehe < 1.8 Then
                                    Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_Geschosshoehe_gering), "Geschosshoehe")
                                    Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                End If

                                'Überprüfung ob ein Fehler vorliegt
                                If (VB_Allgemein.Wohnbau.Dichtheitspruefung = 1 Or VB_Allgemein.Wohnbau.Dichtheitspruefung = 2) And VB_Allgemein.Wohnbau.Lueftung(0).q_l_WRG = True Then
                                    Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_WRG_Dichtheitspruefung), "WRG und Dichtheitsprüfung")
                                    Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                End If

                                'Überprüfen, ob der richtige Sonnenschutz (für Förderprogramme) gewählt wurde
                                Dim Anzahl_Fenster_mit_flexiblen_Sonnenschutz As Integer
                                Anzahl_Fenster_mit_flexiblen_Sonnenschutz = 0
                                ' For Anlass_der_Berechnung_Typ 0 or 1, every named window and
                                ' roof window with a Sonnenschutz_Art other than 0 is counted. Any
                                ' count above zero produces a single KfW shading node.
                                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung_Typ
                                    Case 0, 1 '"Berechnung für das Bauvorhaben, [Einzelbauteilverfahren]" 'Berechnung für das Bauvorhaben, 'Endenergie'[vereinfachtes Verfahren], 'Primärenergie'[vereinfachtes Verfahren]

                                        For Sektion_BT = 1 To VB_Anzahl_BT_Fenster
                                            With VB_BT_Fenster(Sektion_BT)
                                                If .Bezeichnung <> "" Then
                                                    If .Sonnenschutz_Art <> 0 Then
                                                        Anzahl_Fenster_mit_flexiblen_Sonnenschutz = Anzahl_Fenster_mit_flexiblen_Sonnenschutz + 1
                                                    End If
                                                End If
                                            End With
                                        Next Sektion_BT
                                        For Sektion_BT = 1 To VB_Anzahl_BT_Dachfenster
                                            With VB_BT_Dachfenster(Sektion_BT)
                                                If .Bezeichnung <> "" Then
                                                    If .Sonnenschutz_Art <> 0 Then
                                                        Anzahl_Fenster_mit_flexiblen_Sonnenschutz = Anzahl_Fenster_mit_flexiblen_Sonnenschutz + 1
                                                    End If
                                                End If
                                            End With
                                        Next Sektion_BT
                                        If Anzahl_Fenster_mit_flexiblen_Sonnenschutz > 0 Then
                                            Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_KfW_Sonnenschutz), "KfW Sonnenschutz")
                                            Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                        End If
                                End Select
                                ' These two checks apply only to Anlass_der_Berechnung_Typ 1.
                                ' Electric hot water and a missing night setback each add their
                                ' own node.
                                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung_Typ
                                    Case 1 '*******Anstelle: Berechnung für Förderprogramme, 'Endenergie'[vereinfachtes Verfahren], 'Primärenergie'[vereinfachtes Verfahren]
                                        'Überprüfung ob ein Fehler vorliegt
                                        If VB_Allgemein.Wohnbau.Warmwasserbereitung_Strom = True Then
                                            Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_KfW_Warmwasser_Strom), "KfW Warmwasser Strom")
                                            Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                        End If
                                        'Überprüfung ob ein Fehler vorliegt
                                        If VB_Allgemein.Wohnbau.Nachtabschaltung = False Then
                                            Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_KfW_Nachtabschaltung), "KfW Nachtabschaltung")
                                            Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                        End If
                                End Select
                                'Überprüfung ob ein Fehler vorliegt
                                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung_Typ
                                    Case 1 '*******Berechnung für Förderprogramme, 'Endenergie'[vereinfachtes Verfahren], 'Primärenergie'[vereinfachtes Verfahren]
                                        ' Each law has its own set of Foerderbedingungen values
                                        ' that are reported. Law 9 flags 0 to 6, law 7 flags 0 to
                                        ' 5, law 3 flags 0 to 3 and law 2 flags 4 and 5; laws 11
                                        ' and 13 flag nothing. For example, law 7 with value 6
                                        ' passes, while law 9 with value 6 is reported.
                                        Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                                            Case 13 'GEG 2020
                                                'Keine Bedingung bekannt.
                                            Case 11 'GEG 2017
                                                'Keine Bedingung bekannt.
                                            Case 9 'EnEV 2016
                                                'Hier werden die Förderbedingungen [KfW-Effizienzhaus 20] (0),...,[BEG programmunabhängig] (6) abgefragt
                                                Select Case VB_Allgemein.Wohnbau.Foerderbedingungen
                                                    Case 0, 1, 2, 3, 4, 5, 6
                                                        Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_KfW_EnEV_Foerderprogramm), "KfW Auswahl")
                                                        Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                                End Select
                                            Case 7 'EnEV 2013 mit KfW-Neubauten
                                                Select Case VB_Allgemein.Wohnbau.Foerderbedingungen
                                                    Case 0, 1, 2, 3, 4, 5
                                                        Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_KfW_EnEV_Foerderprogramm), "KfW Auswahl")
                                                        Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                                End Select
                                            Case 3 'EnEV 2009 mit KfW-55-Standard
                                                Select Case VB_Allgemein.Wohnbau.Foerderbedingungen
                                                    Case 0, 1, 2, 3
                                                        Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_KfW_EnEV_Foerderprogramm), "KfW Auswahl")
                                                        Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                                End Select
                                            Case 0, 2
                                                Select Case VB_Allgemein.Wohnbau.Foerderbedingungen
                                                    Case 4, 5
                                                        Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_KfW_EnEV_Foerderprogramm), "KfW Auswahl")
                                                        Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                                End Select
                                        End Select

                                End Select
                                'Überprüfung ob ein Fehler vorliegt
                                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung_Typ

                                    ' For Anlass_der_Berechnung_Typ 0 or 1 the manual overrides
                                    ' are reported: indoor temperature, the three periods, and the
                                    ' heating or hot water demand. The three checks share one
                                    ' message text but use different node names, so each can
                                    ' appear as a separate node.
                                    Case 0, 1
                                        If VB_Allgemein.Wohnbau.Manuell_Innentemperatur_Check = True Then
                                            Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_Auswahl_Manuelle_Gebauededaten_unzulaessig), "Innentemperatur")
                                            Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                        End If
                                End Select
                                'Überprüfung ob ein Fehler vorliegt
                                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung_Typ

                                    Case 0, 1
                                        If VB_Allgemein.Wohnbau.Manuell_Heizperiode_Neubau_Check = True Or _
                                           VB_Allgemein.Wohnbau.Manuell_Heizperiode_Bestand_Check = True Or _
                                           VB_Allgemein.Wohnbau.Manuell_Trinkwasserperiode_Check = True Then
                                            Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_Auswahl_Manuelle_Gebauededaten_unzulaessig), "Zeitperioden")
                                            Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                        End If
                                End Select
                                'Überprüfung ob ein Fehler vorliegt
                                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung_Typ

                                    Case 0, 1
                                        If VB_Allgemein.Wohnbau.Manuell_Heizwaermebedarf_Check = True Or VB_Allgemein.Wohnbau.Manuell_Trinwasserwaermebedarf_Check = True Then
                                            Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_Auswahl_Manuelle_Gebauededaten_unzulaessig), "Manuelle_Gebaeudedaten")
                                            Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                        End If
                                End Select

                                'Überprüfung der Wärmeströme - negative Wandflächen
                                Dim Anzahl_BT As Single
                                ' The same negative wall and roof area checks as in the
                                ' non-residential part, run for the DIN 4108 residential laws.
                                Anzahl_BT = VB_Anzahl_BT_Wand
                                For Sektion_BT = 1 To Anzahl_BT
                                    With VB_BT_Wand(Sektion_BT)
                                        If Not .Bezeichnung = "" Then
                                            If .Flaeche - .Abzugsflaeche < 0 Then
                                                Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_negative_Wandfläche) & " - Wand Nr: " & Sektion_BT, "Wand Nr: " & Sektion_BT)
                                                Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                            End If
                                        End If
                                    End With
                                Next Sektion_BT
                                Anzahl_BT = VB_Anzahl_BT_Dach
                                For Sektion_BT = 1 To Anzahl_BT
                                    With VB_BT_Dach(Sektion_BT)
                                        If Not .Bezeichnung = "" Then
                                            If .Flaeche - .Abzugsflaeche < 0 Then
                                                Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_negative_Wandfläche) & " - Dach Nr: " & Sektion_BT, "Dach Nr: " & Sektion_BT)
                                                Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                            End If
                                        End If
                                    End With
                                Next Sektion_BT

                                'Das TreeView Plausibilitaetspruefung aktivieren
                                Call TreeView_Plausibilitaetspruefung_Aktivieren(Ja_Fehler_vorhanden)
                            End With
                        ' The DIN V 18599 residential path reads its inputs from Wohnbau_18599
                        ' rather than Wohnbau. The window, manual data, height and WRG checks of
                        ' the DIN 4108 path are not part of it.
                        Case 5, 6, 8, 10, 12, 14 'Nur EnEV 2014 bzw. DIN 18599 relevant
                            With Form_Zentrale_2.TreeView_Plausibilitaetspruefung
                                'Anzeige der Überschrift "Plausibilitätsprüfung" im TreeView
                                Call TreeView_Plausibilitaetspruefung_Ueberschrift_setzen(MySprache(My.Settings.Meldung_Plausibilitätspruefung), "Ueberschrift")

                                ' The funding checks run only when this structure's
                                ' Anlass_der_Berechnung_Typ is 1. Laws 10, 8, 6 and 5 use the same
                                ' value sets as laws 9, 7, 3 and 2 above; laws 12 and 14 add
                                ' nothing.
                                If VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung_Typ = 1 Then
                                    'Überprüfen, ob der Förderbedingung gewählt ist.
                                    Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                                        Case 14 'GEG 2020
                                            'Keine Bedingung bekannt.
                                        Case 12 'GEG 2017
                                            'Keine Bedingung bekannt.
                                        Case 10 'EnEV 2016
                                            'Hier werden die Förderbedingungen [KfW-Effizienzhaus 20] (0),...,[BEG programmunabhängig] (6) abgefragt
                                            Select Case VB_Allgemein.Wohnbau_18599.Foerderbedingungen
                                                Case 0, 1, 2, 3, 4, 5, 6
                                                    Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_KfW_EnEV_Foerderprogramm), "KfW Auswahl")
                                                    Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                            End Select
                                        Case 8 'EnEV 2013 mit KfW-Neubauten
                                            Select Case VB_Allgemein.Wohnbau_18599.Foerderbedingungen
                                                Case 0, 1, 2, 3, 4, 5
                                                    Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_KfW_EnEV_Foerderprogramm), "KfW Auswahl")
                                                    Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                            End Select
                                        Case 6 'EnEV 2009 mit KfW-55-Standard
                                            Select Case VB_Allgemein.Wohnbau_18599.Foerderbedingungen
                                                Case 0, 1, 2, 3
                                                    Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_KfW_EnEV_Foerderprogramm), "KfW Auswahl")
                                                    Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                            End Select
                                        Case 5
                                            Select Case VB_Allgemein.Wohnbau_18599.Foerderbedingungen
                                                Case 4, 5 'Anstelle [KfW-Effizienzhaus 55] (4),[KfW-Effizienzhaus 70] (5) stehen [KfW-Effizienzhaus ohne Kühlung] (4),[KfW-Effizienzhaus ohne Kühlung] (5)
                                                    Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_KfW_EnEV_Foerderprogramm), "KfW Auswahl")
                                                    Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                            End Select
                                    End Select
                                End If
                                'Überprüfung der Wärmeströme - negative Wandflächen
                                Dim Anzahl_BT As Single
                                Anzahl_BT = VB_Anzahl_BT_Wand
                                For Sektion_BT = 1 To Anzahl_BT
                                    With VB_BT_Wand(Sektion_BT)
                                        If Not .Bezeichnung = "" Then
                                            If .Flaeche - .Abzugsflaeche < 0 Then
                                                Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_negative_Wandfläche) & " - Wand Nr: " & Sektion_BT, "Wand Nr: " & Sektion_BT)
                                                Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                            End If
                                        End If
                                    End With
                                Next Sektion_BT
                                Anzahl_BT = VB_Anzahl_BT_Dach
                                For Sektion_BT = 1 To Anzahl_BT
                                    With VB_BT_Dach(Sektion_BT)
                                        If Not .Bezeichnung = "" Then
                                            If .Flaeche - .Abzugsflaeche < 0 Then
                                                Call TreeView_Plausibilitaetspruefung_Eintrag_setzen(MySprache(My.Settings.Meldung_negative_Wandfläche) & " - Dach Nr: " & Sektion_BT, "Dach Nr: " & Sektion_BT)
                                                Ja_Fehler_vorhanden = Ja_Fehler_vorhanden + 1
                                            End If
                                        End If
                                    End With
                                Next Sektion_BT

                                'Das TreeView Plausibilitaetspruefung aktivieren
                                Call TreeView_Plausibilitaetspruefung_Aktivieren(Ja_Fehler_vorhanden)
                            End With
                    End Select
            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Clears the tree only when Masterformular_Nummer is 1. With any other value, the later node
    ''' calls also add nothing, so the tree stays empty.
    ''' </summary>
    Private Sub TreeView_Plausibilitaetspruefung_zuruecksetzen()
        'Reset the TreeView_Plausibilitaetspruefung control
        Select Case VB_Version.Masterformular_Nummer
            Case 0
            Case 1
                Form_Zentrale_2.TreeView_Plausibilitaetspruefung.Nodes.Clear()
        End Select
    End Sub

    ''' <summary>
    ''' Adds the blue heading node with white text. Nodes.Add returns the new node, which is then
    ''' named so it can be found by key.
    ''' </summary>
    Private Sub TreeView_Plausibilitaetspruefung_Ueberschrift_setzen(ByVal Text As String, ByVal Name As String)
        Select Case VB_Version.Masterformular_Nummer
            Case 0
            Case 1
                Dim TreeNode_Main As System.Windows.Forms.TreeNode
                With Form_Zentrale_2.TreeView_Plausibilitaetspruefung
                    TreeNode_Main = .Nodes.Add(Text)
                    TreeNode_Main.Name = Name
                    TreeNode_Main.ForeColor = Color.White
                    TreeNode_Main.BackColor = Color.Blue
                End With
        End Select
    End Sub
    ''' <summary>
    ''' Adds one red entry node under the tree's top level, next to the heading rather than beneath
    ''' it. Its Name is the key given by the caller, such as "Wand Nr: 3".
    ''' </summary>
    Private Sub TreeView_Plausibilitaetspruefung_Eintrag_setzen(ByVal Text As String, ByVal Name As String)
        Select Case VB_Version.Masterformular_Nummer
            Case 0
            Case 1
                Dim TreeNode_Main As System.Windows.Forms.TreeNode
                With Form_Zentrale_2.TreeView_Plausibilitaetspruefung
                    TreeNode_Main = .Nodes.Add(Text)
                    TreeNode_Main.Name = Name
                    TreeNode_Main.ForeColor = Color.Red
                End With
        End Select

    End Sub
    ''' <summary>
    ''' Closes the docking pane at index 2 when the count is 0 and opens it otherwise. A run with no
    ''' errors therefore hides a pane that an earlier run had opened.
    ''' </summary>
    Private Sub TreeView_Plausibilitaetspruefung_Aktivieren(ByVal Anzahl_Fehler As Single)
        Select Case VB_Version.Masterformular_Nummer
            Case 0
            Case 1
                With Form_Zentrale_2.UltraDockManager1
                    If Anzahl_Fehler = 0 Then '	Pluasibilitätsprüfung wird vorerst nicht angezeigt
                        .ControlPanes(2).Closed = True
                    Else '	Pluasibilitätsprüfung wird  angezeigt
                        .ControlPanes(2).Closed = False
                    End If
                End With
        End Select
    End Sub
    ''' <summary>
    ''' Adds fifteen shared cost items, nine element costs and six system costs, into the result
    ''' total of the selected building kind, then copies that total to Gesamtkosten. Any Typ other
    ''' than 0 or 1 changes nothing.
    ''' </summary>
    Public Sub Berechnen_Gesamtergebnisse_Investitionskosten(ByVal Typ As Integer)
        Select Case Typ
            Case 0 'Wohnbau 'Gesamtergebnisse_Investitionskosten_Wohnbau
                ' The total is reset to 0 first, so repeated runs never accumulate. For example,
                ' wall 1000 plus windows 500 with all other items 0 gives 1500 on every call.
                VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten = 0
                'Bauteile
                VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten + VB_Allgemein.Investitionskosten.Bauteil_Wand
                VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten + VB_Allgemein.Investitionskosten.Bauteil_Fenster
                VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten + VB_Allgemein.Investitionskosten.Bauteil_Sohle
                VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten + VB_Allgemein.Investitionskosten.Bauteil_Decke
                VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten + VB_Allgemein.Investitionskosten.Bauteil_Dach
                VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten + VB_Allgemein.Investitionskosten.Bauteil_Dachfenster
                VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten + VB_Allgemein.Investitionskosten.Bauteil_Abseite
                VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten + VB_Allgemein.Investitionskosten.Bauteil_Keller
                VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten + VB_Allgemein.Investitionskosten.Bauteil_Umlage
                'Anlagen
                VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten + VB_Allgemein.Investitionskosten.Anlage_Warmwasser
                VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten + VB_Allgemein.Investitionskosten.Anlage_Heizung
                VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten + VB_Allgemein.Investitionskosten.Anlage_Lueftung
                VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten + VB_Allgemein.Investitionskosten.Anlage_Klima
                VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten + VB_Allgemein.Investitionskosten.Anlage_Beleuchtung
                VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten + VB_Allgemein.Investitionskosten.Anlage_Umlage
                'Gesamtkosten
                VB_Allgemein.Investitionskosten.Gesamtkosten = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Investitionskosten
            ' The non-residential sum uses the same fifteen items but writes into
            ' Nichtwohnbau.Investitionskosten. Alles_Berechnen never passes 1, so this path runs
            ' only when another caller asks for it.
            Case 1 'Nichtwohnbau 'Gesamtergebnisse_Investitionskosten_NichtWohnbau
                VB_Allgemein.Nichtwohnbau.Investitionskosten = 0
                'Bauteile
                VB_Allgemein.Nichtwohnbau.Investitionskosten = VB_Allgemein.Nichtwohnbau.Investitionskosten + VB_Allgemein.Investitionskosten.Bauteil_Wand
                VB_Allgemein.Nichtwohnbau.Investitionskosten = VB_Allgemein.Nichtwohnbau.Investitionskosten + VB_Allgemein.Investitionskosten.Bauteil_Fenster
                VB_Allgemein.Nichtwohnbau.Investitionskosten = VB_Allgemein.Nichtwohnbau.Investitionskosten + VB_Allgemein.Investitionskosten.Bauteil_Sohle
                VB_Allgemein.Nichtwohnbau.Investitionskosten = VB_Allgemein.Nichtwohnbau.Investitionskosten + VB_Allgemein.Investitionskosten.Bauteil_Decke
                VB_Allgemein.Nichtwohnbau.Investitionskosten = VB_Allgemein.Nichtwohnbau.Investitionskosten + VB_Allgemein.Investitionskosten.Bauteil_Dach
                VB_Allgemein.Nichtwohnbau.Investitionskosten = VB_Allgemein.Nichtwohnbau.Investitionskosten + VB_Allgemein.Investitionskosten.Bauteil_Dachfenster
                VB_Allgemein.Nichtwohnbau.Investitionskosten = VB_Allgemein.Nichtwohnbau.Investitionskosten + VB_Allgemein.Investitionskosten.Bauteil_Abseite
                VB_Allgemein.Nichtwohnbau.Investitionskosten = VB_Allgemein.Nichtwohnbau.Investitionskosten + VB_Allgemein.Investitionskosten.Bauteil_Keller
                VB_Allgemein.Nichtwohnbau.Investitionskosten = VB_Allgemein.Nichtwohnbau.Investitionskosten + VB_Allgemein.Investitionskosten.Bauteil_Umlage
                'Anlagen
                VB_Allgemein.Nichtwohnbau.Investitionskosten = VB_Allgemein.Nichtwohnbau.Investitionskosten + VB_Allgemein.Investitionskosten.Anlage_Warmwasser
                VB_Allgemein.Nichtwohnbau.Investitionskosten = VB_Allgemein.Nichtwohnbau.Investitionskosten + VB_Allgemein.Investitionskosten.Anlage_Heizung
                VB_Allgemein.Nichtwohnbau.Investitionskosten = VB_Allgemein.Nichtwohnbau.Investitionskosten + VB_Allgemein.Investitionskosten.Anlage_Lueftung
                VB_Allgemein.Nichtwohnbau.Investitionskosten = VB_Allgemein.Nichtwohnbau.Investitionskosten + VB_Allgemein.Investitionskosten.Anlage_Klima
                VB_Allgemein.Nichtwohnbau.Investitionskosten = VB_Allgemein.Nichtwohnbau.Investitionskosten + VB_Allgemein.Investitionskosten.Anlage_Beleuchtung
                VB_Allgemein.Nichtwohnbau.Investitionskosten = VB_Allgemein.Nichtwohnbau.Investitionskosten + VB_Allgemein.Investitionskosten.Anlage_Umlage
                ' Gesamtkosten is overwritten by whichever Typ ran last, so it holds one building
                ' kind's total, never a combined one.
                VB_Allgemein.Investitionskosten.Gesamtkosten = VB_Allgemein.Nichtwohnbau.Investitionskosten
        End Select
    End Sub

End Module
