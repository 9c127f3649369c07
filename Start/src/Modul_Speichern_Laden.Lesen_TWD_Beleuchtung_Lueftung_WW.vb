' Five private routines copy one loaded value into a field of one element of a module-level
' collection, chosen by BauteilNr: transparent insulation parts, lighting, air handling, dwelling
' ventilation and hot water. Each call gets the raw text Wert and a running number LaufendeNr that
' picks the target field. Only subtype "00" is handled, and SchichtNr is never read. Numeric
' fields go through XML_Laden_Single, while text and flag fields take Wert as it is. An unknown
' number or subtype leaves the element untouched, so the caller can pass records in any order, and
' a value read later for the same field replaces the earlier one.
Partial Module Modul_Speichern_Laden
    ''' <summary>
    ''' Running numbers 1 to 21 each fill one field of the selected element. Any other number, or a
    ''' subtype other than "00", changes nothing and raises no error. Example: LaufendeNr 5 stores
    ''' XML_Laden_Single(Wert) in UWert, while LaufendeNr 22 is ignored.
    ''' </summary>
    Private Sub Datensatz_Lesen_BT_TWD(Wert As String, LaufendeNr As Single, SchichtNr As Single, UnterTyp As String, BauteilNr As Single)
        ' The With block selects the element once, so every assignment in the Select lands on that
        ' same BauteilNr entry.
        With VB_BT_TWD(BauteilNr)
            Select Case UnterTyp
                Case "00"
                    ' LaufendeNr is a Single compared against whole-number labels, so a fractional
                    ' number such as 5.5 matches no case and is dropped.
                    Select Case LaufendeNr
                        ' Numbers 1, 2, 4, 8 and 11 keep Wert as text, so a formula string or
                        ' direction code is stored without parsing. Every other number in this
                        ' block is converted first.
                        Case 1 : .Bezeichnung = Wert
                        Case 2 : .Aktiv = Wert
                        Case 3 : .Flaeche = XML_Laden_Single(Wert)
                        Case 4 : .Flaeche_Formel = Wert
                        Case 5 : .UWert = XML_Laden_Single(Wert)
                        Case 6 : .UeWert = XML_Laden_Single(Wert)
                        Case 7 : .FX = XML_Laden_Single(Wert)
                        Case 8 : .Himmelsrichtung = Wert
                        Case 9 : .RSI = XML_Laden_Single(Wert)
                        Case 10 : .RSE = XML_Laden_Single(Wert)
                        Case 11 : .Berechnung_Fensterflaechenanteil = Wert
                        Case 12 : .Faktor_Fx = XML_Laden_Single(Wert)
                        Case 13 : .Oberflaeche = XML_Laden_Single(Wert)
                        Case 14 : .Absorptionskoeffizient = XML_Laden_Single(Wert)
                        Case 15 : .Emissionsgrad = XML_Laden_Single(Wert)
                        Case 16 : .Formfaktor = XML_Laden_Single(Wert)
                        Case 17 : .Energiedurchlassgrad = XML_Laden_Single(Wert)
                        Case 18 : .Abstralungskoeffizient = XML_Laden_Single(Wert)
                        Case 19 : .Temperaturdifferenz = XML_Laden_Single(Wert)
                        Case 20 : .Verschattung = XML_Laden_Single(Wert)
                        Case 21 : .Rahmenanteil = XML_Laden_Single(Wert)
                    End Select

            End Select
        End With
    End Sub
    ''' <summary>
    ''' Running numbers come in groups: 1 to 6 hold general settings, 10 to 32 hold three lighting
    ''' slots, and 40 and 41 hold the last two values. Numbers in the gaps, such as 7 to 9 or 13 to
    ''' 19, are ignored.
    ''' </summary>
    Private Sub Datensatz_Lesen_Beleuchtung(Wert As String, LaufendeNr As Single, SchichtNr As Single, UnterTyp As String, BauteilNr As Single)
        With VB_Beleuchtung(BauteilNr)
            Select Case UnterTyp
                Case "00"
                    Select Case LaufendeNr
                        Case 1 : .Bezeichnung = Wert
                        Case 2 : .Aktiv = Wert
                        Case 3 : .Berechnungsart = Wert
                        Case 4 : .Bewertungsleistung = XML_Laden_Single(Wert)
                        ' The presence detector value is stored as text, while the control system
                        ' value beside it is parsed as a number.
                        Case 5 : .Praesenzmelder = Wert
                        Case 6 : .Kontrollsystem = XML_Laden_Single(Wert)
                        ' The three slots share one layout: slot n uses n*10 for
                        ' Beleuchtungsart_n, n*10+1 for Lampenart_n and n*10+2 for Anteil_n.
                        ' Example: slot 2 reads numbers 20, 21 and 22.
                        Case 10 : .Beleuchtungsart_1 = XML_Laden_Single(Wert)
                        Case 11 : .Lampenart_1 = XML_Laden_Single(Wert)
                        Case 12 : .Anteil_1 = XML_Laden_Single(Wert)
                        Case 20 : .Beleuchtungsart_2 = XML_Laden_Single(Wert)
                        Case 21 : .Lampenart_2 = XML_Laden_Single(Wert)
                        Case 22 : .Anteil_2 = XML_Laden_Single(Wert)
                        Case 30 : .Beleuchtungsart_3 = XML_Laden_Single(Wert)
                        Case 31 : .Lampenart_3 = XML_Laden_Single(Wert)
                        Case 32 : .Anteil_3 = XML_Laden_Single(Wert)

                        Case 40 : .Referenzanlage = XML_Laden_Single(Wert)
                        Case 41 : .Monatsverteilung = XML_Laden_Single(Wert)

                    End Select

            End Select
        End With
    End Sub
    ''' <summary>
    ''' Numbers 1 to 40 are mapped, but 17 to 19, 23, 24 and 27 have no case, so records with those
    ''' numbers have no effect.
    ''' </summary>
    Private Sub Datensatz_Lesen_Luftaufbereitung(Wert As String, LaufendeNr As Single, SchichtNr As Single, UnterTyp As String, BauteilNr As Single)
        With VB_Luftaufbereitung(BauteilNr)
            Select Case UnterTyp
                Case "00"
                    Select Case LaufendeNr
                        Case 1 : .Bezeichnung = Wert
                        Case 2 : .Aktiv = Wert
                        Case 3 : .RLT_Anlagentyp = XML_Laden_Single(Wert)
                        Case 4 : .RLT_Deckung_Kuehlleistung = XML_Laden_Single(Wert)
                        Case 5 : .Anlagenspezifische_Zulufttemperatur = XML_Laden_Single(Wert)
                        Case 6 : .Feuchteanforderung = XML_Laden_Single(Wert)
                        Case 7 : .Befeuchter_Typ = XML_Laden_Single(Wert)
                        Case 8 : .WRG_Typ = XML_Laden_Single(Wert)
                        Case 9 : .WRG_Groesse = XML_Laden_Single(Wert)
                        ' Numbers 10, 11, 15 and 16 are presence flags stored as text, while the
                        ' temperatures between them are parsed.
                        Case 10 : .Waermerueckgewinnung_vorhanden = Wert
                        Case 11 : .Heizregister_vorhanden = Wert
                        Case 12 : .Auslegungstemperaturen = XML_Laden_Single(Wert)
                        Case 13 : .Vorlauftemperatur = XML_Laden_Single(Wert)
                        Case 14 : .Ruecklauftemperatur = XML_Laden_Single(Wert)
                        Case 15 : .Kuehlregister_vorhanden = Wert
                        Case 16 : .Befeuchter_vorhanden = Wert


                        ' The two fan-present flags are stored as text.
                        Case 20 : .Zuluftventilator_vorhanden = Wert
                        Case 21 : .Abluftventilator_vorhanden = Wert
                        Case 22 : .Referenzanlage = XML_Laden_Single(Wert)
                        ' Supply air uses 25 and 26 and exhaust air uses 28 and 29, so the two
                        ' share the same pressure-loss-then-efficiency layout.
                        Case 25 : .Gesamtdruckverlust_Zuluft = XML_Laden_Single(Wert)
                        Case 26 : .Gesamtwirkungsgrad_Zuluft = XML_Laden_Single(Wert)
                        Case 28 : .Gesamtdruckverlust_Abluft = XML_Laden_Single(Wert)
                        Case 29 : .Gesamtwirkungsgrad_Abluft = XML_Laden_Single(Wert)
                        ' Flags 30 and 32 are stored as text and each precedes its numeric power
                        ' value, 31 and 33.
                        Case 30 : .Leistungsaufnahme_Zuluft_vorhanden = Wert
                        Case 31 : .Leistungsaufnahme_Zuluft = XML_Laden_Single(Wert)
                        Case 32 : .Leistungsaufnahme_Abluft_vorhanden = Wert
                        Case 33 : .Leistungsaufnahme_Abluft = XML_Laden_Single(Wert)


                        ' Numbers 34 to 36 hold the energy carriers for the suffixes h, c and m,
                        ' and all three are parsed as numbers.
                        Case 34 : .Energietraeger_h = XML_Laden_Single(Wert)
                        Case 35 : .Energietraeger_c = XML_Laden_Single(Wert)
                        Case 36 : .Energietraeger_m = XML_Laden_Single(Wert)
                        Case 37 : .Nutzungsgrad_Uebergabe_Heizen = XML_Laden_Single(Wert)
                        Case 38 : .Nutzungsgrad_Uebergabe_Kuehlen = XML_Laden_Single(Wert)
                        Case 39 : .Verteilung_Lage = XML_Laden_Single(Wert)
                        Case 40 : .Verteilung_Oberflaeche = XML_Laden_Single(Wert)
                    End Select

            End Select
        End With
    End Sub
    ''' <summary>
    ''' Only numbers 1 to 3 and 10 to 14 are mapped, and any other number is ignored.
    ''' </summary>
    Private Sub Datensatz_Lesen_Wohnungslueftung(Wert As String, LaufendeNr As Single, SchichtNr As Single, UnterTyp As String, BauteilNr As Single)
        With VB_Wohnungslueftung(BauteilNr)
            Select Case UnterTyp
                Case "00"
                    Select Case LaufendeNr
                        Case 1 : .Bezeichnung = Wert
                        Case 2 : .Aktiv = Wert
                        Case 3 : .WLA_Anlagentyp = XML_Laden_Single(Wert)
                        ' Numbers 10 to 12 carry the WLA_1 prefix and describe the single unit
                        ' this reader fills.
                        Case 10 : .WLA_1_Ventilatortyp = XML_Laden_Single(Wert)
                        Case 11 : .WLA_1_Betriebsart = XML_Laden_Single(Wert)
                        Case 12 : .WLA_1_Baujahr = XML_Laden_Single(Wert)
                        Case 13 : .n_exch_mth = XML_Laden_Single(Wert)
                        Case 14 : .Anteil_Gesamtvolumen = XML_Laden_Single(Wert)


                    End Select
            End Select
        End With
    End Sub
    ''' <summary>
    ''' The hot water record is the largest. Numbers 1 to 66 are mapped except 27 to 29, and text
    ''' and numeric fields are mixed.
    ''' </summary>
    Private Sub Datensatz_Lesen_Warmwasser(Wert As String, LaufendeNr As Single, SchichtNr As Single, UnterTyp As String, BauteilNr As Single)
        With VB_Warmwasser(BauteilNr)
            Select Case UnterTyp
                Case "00"
                    Select Case LaufendeNr
                        Case 1 : .Bezeichnung = Wert
                        Case 2 : .Aktiv = Wert
                        ' Flags such as Speicher_vorhanden (3), Solaranlage_vorhanden (11) and
                        ' Speicher_selber_Raum (20) keep Wert as text.
                        Case 3 : .Speicher_vorhanden = Wert
                        Case 4 : .Speicher_Typ = XML_Laden_Single(Wert)
                        Case 5 : .Speicher_Zone = XML_Laden_Single(Wert)
                        ' The storage year of construction is spread over three fields, read from
                        ' numbers 6, 7 and 8.
                        Case 6 : .Speicher_Baujahr_1 = XML_Laden_Single(Wert)
                        Case 7 : .Speicher_Baujahr_2 = XML_Laden_Single(Wert)
                        Case 8 : .Speicher_Baujahr_3 = XML_Laden_Single(Wert)
                        Case 9 : .Speicher_Aufstellung = XML_Laden_Single(Wert)
                        Case 10 : .Speicher_Elektrospeichertyp = XML_Laden_Single(Wert)
                        Case 11 : .Solaranlage_vorhanden = Wert
                        Case 12 : .Solar_Anlagentyp = XML_Laden_Single(Wert)
                        Case 13 : .Solar_Kollektortyp = XML_Laden_Single(Wert)
                        Case 14 : .Solar_Baujahr = XML_Laden_Single(Wert)
                        Case 15 : .Solar_Neigung = XML_Laden_Single(Wert)
                        Case 16 : .Solar_Ausrichtung = XML_Laden_Single(Wert)
                        Case 17 : .Erzeuger_Typ = XML_Laden_Single(Wert)
                        Case 18 : .Erzeuger_Energietraeger = XML_Laden_Single(Wert)
                        Case 19 : .Erzeuger_Zone = XML_Laden_Single(Wert)
                        Case 20 : .Speicher_selber_Raum = Wert
                        ' Numbers 21 to 23 are manual numeric values. Their text flags follow at
                        ' 24 to 26, each three numbers after its value: 21 pairs with 24.
                        Case 21 : .Solar_Manuell_Kollektorflaeche = XML_Laden_Single(Wert)
                        Case 22 : .Solar_Manuell_Speichervolumen_Bereitschaftsteil = XML_Laden_Single(Wert)
                        Case 23 : .Solar_Manuell_Speichervolumen_Solarteil = XML_Laden_Single(Wert)
                        Case 24 : .Solar_Manuell_Kollektorflaeche_Aktiv = Wert
                        Case 25 : .Solar_Manuell_Speichervolumen_Bereitschaftsteil_Aktiv = Wert
                        Case 26 : .Solar_Manuell_Speichervolumen_Solarteil_Aktiv = Wert
                        ' Numbers 30 to 37 describe distribution and are all parsed as numbers.
                        Case 30 : .Verteilleitungen_Typ = XML_Laden_Single(Wert)
                        Case 31 : .Strangleitungen_Typ = XML_Laden_Single(Wert)
                        Case 32 : .Stichleitungen_Typ = XML_Laden_Single(Wert)
                        Case 33 : .Verteilung_Art_Berechnung = XML_Laden_Single(Wert)
                        Case 34 : .Verteilung_Zirkulation = XML_Laden_Single(Wert)
                        Case 35 : .Verteilung_Installationswand = XML_Laden_Single(Wert)
                        Case 36 : .Verteilung_Dezentral = XML_Laden_Single(Wert)
                        Case 37 : .Verteilung_Zirkulationspumpe = XML_Laden_Single(Wert)


                        Case 38 : .Referenzanlage = XML_Laden_Single(Wert)
                        Case 39 : .Erzeuger_Fernwaerme_Art_Hausstation = XML_Laden_Single(Wert)
                        Case 40 : .Erzeuger_Fernwaerme_Daemmklasse = XML_Laden_Single(Wert)
                        ' Numbers 41 and 43 are stored as text, while 42, between them, is parsed.
                        Case 41 : .Verteilung_Gruppe_Berechnung = Wert
                        Case 42 : .Leitungsverlegung = XML_Laden_Single(Wert)

                        Case 43 : .Verteilung_Gruppe_Dezentral_Berechnung = Wert
                        Case 44 : .Gleicher_Erzeuger_Heizung = Wert
                        Case 45 : .Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung = Wert


                        Case 46 : .Erzeuger_Fernwaerme_Hausstation_Aufstellung = Wert
                        Case 47 : .Erzeuger_Fernwaerme_Vorlauftemperaturregelung = Wert
                        Case 48 : .Erzeuger_WP_Betriebsmodus = Wert
                        ' Erzeuger_WP_Baujahr (49) is stored as text, but Solar_Baujahr (14) is
                        ' parsed as a number.
                        Case 49 : .Erzeuger_WP_Baujahr = Wert
                        Case 50 : .Solar_Anlagenart = Wert
                        Case 51 : .Verteilung_Dezentral_Typ = Wert
                        Case 52 : .Verteilung_Dezentral_Regelung = Wert
                        ' Flag 53 is stored as text and is followed by its numeric heat output at
                        ' 54.
                        Case 53 : .Erzeuger_WP_Heizleistung_Aktiv = Wert
                        Case 54 : .Erzeuger_WP_Heizleistung = XML_Laden_Single(Wert)
                        Case 55 : .Uebergabe_Korrektur_Waermebedarf = Wert
                        ' Case 56 and Case 66 stand before 57 in the source. Select Case matches
                        ' by value, and every label here is distinct, so source order does not
                        ' change which field a number reaches.
                        Case 56
                            .Erzeuger_WP_Baujahr_2026_alle_anderen = Wert


                            'EnEV2024-----------------------------------------------------------------------------
                        Case 66
                            .Erzeuger_WP_Baujahr_2026_Luft_Wasser = Wert

                        ' Numbers 57 to 60 fill the solar group and 61 to 65 fill the heat
                        ' generator group. In this block, only the share at 64 is parsed as a
                        ' number.
                        Case 57
                            .EE2024_Aktiv_Solaranlage = Wert
                        Case 58
                            .EE2024_Heizwaermeerzeuger_Solaranlage = Wert
                        Case 59
                            .EE2024_Energietraeger_Solaranlage = Wert
                        Case 60
                            .EE2024_Zuordnung_Solaranlage = Wert
                        Case 61
                            .EE2024_Aktiv_Waermeerzeuger = Wert
                        Case 62
                            .EE2024_Heizwaermeerzeuger_Waermeerzeuger = Wert
                        Case 63
                            .EE2024_Energietraeger_Waermeerzeuger = Wert
                        Case 64
                            ' The share is the only numeric field in the EE2024 block, so it alone
                            ' goes through XML_Laden_Single.
                            .EE2024_Energietraeger_Anteil_Waermeerzeuger = XML_Laden_Single(Wert)
                        Case 65
                            .EE2024_Zuordnung_Waermeerzeuger = Wert

                            ''EnEV2024-Ende---------------------------------------

                    End Select

            End Select
        End With
    End Sub
End Module
