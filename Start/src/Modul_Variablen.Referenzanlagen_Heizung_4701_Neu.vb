' Rebuilds the in-memory heating and reference-plant data that the rest of the module works on.
' Variablen_Referenzanlagen_Neu picks a set of reference-plant template files by the legislation
' code in VB_Allgemein.Nichtwohnbau_Allgemein. It passes each path, with its slot number, to the
' per-trade XML loaders. Variablen_Anlage_Heizung_4701_Neu sizes and resets the residential
' heating variants in VB_Allgemein.Wohnbau and their single reference variant. Both methods write
' straight into the shared VB_Allgemein structure rather than returning values, so later
' calculations see whatever state the latest call left behind.
Partial Public Module Modul_Variablen



    ''' <summary>
    ''' Reloads every reference plant from the template folder VB_Version.DatenPfadVorlagen. Each
    ''' trade's loop runs from 1 up to that trade's count constant, so a count of 0 loads nothing
    ''' for that trade.
    ''' </summary>
    Public Sub Variablen_Referenzanlagen_Neu()
        'Die Referenzanlagen neu einlesen
        If VB_Version.Typ = 6 Then

            ' The Single loop counter is concatenated into the file name and also passed as the
            ' slot index. With whole-number bounds it prints as "1", "2" and so on, giving names
            ' like Referenz_Heizung_2009_1.NWBH.
            Dim Schleife1 As Single
            ' Legislation codes 5 and 6 use the 2009 template set; 8, 10, 12 and 14 use the 2020
            ' set. A code not listed leaves the previously loaded reference plants unchanged.
            Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung

                ' The trades load in a fixed order: hot water, heating, lighting, air handling,
                ' then cooling. Each trade has its own file extension (.NWBW, .NWBH, .NWBL, .NWBV,
                ' .NWBC), so the right loader reads the right file type.
                Case 5, 6
                    For Schleife1 = 1 To VB_Anzahl_Anlage_Warmwasser_Referenzgebaeude_2009
                        Warmwasser_XML_Laden_als_Referenzanlage(VB_Version.DatenPfadVorlagen & "\Daten\Referenz_Warmwasser_2009_" & Schleife1 & ".NWBW", Schleife1)
                    Next
                    For Schleife1 = 1 To VB_Anzahl_Anlage_Heizung_Referenzgebaeude_2009
                        Heizung_XML_Laden_als_Referenzanlage(VB_Version.DatenPfadVorlagen & "\Daten\Referenz_Heizung_2009_" & Schleife1 & ".NWBH", Schleife1)
                    Next
                    For Schleife1 = 1 To VB_Anzahl_Anlage_Beleuchtung_Referenzgebaeude_2009
                        Beleuchtung_XML_Laden_als_Referenzanlage(VB_Version.DatenPfadVorlagen & "\Daten\Referenz_Beleuchtung_2009_" & Schleife1 & ".NWBL", Schleife1)
                    Next
                    For Schleife1 = 1 To VB_Anzahl_Anlage_Luftaufbereitung_Referenzgebaeude_2009
                        Luftaufbereitung_XML_Laden_als_Referenzanlage(VB_Version.DatenPfadVorlagen & "\Daten\Referenz_Luftaufbereitung_2009_" & Schleife1 & ".NWBV", Schleife1)
                    Next
                    For Schleife1 = 1 To VB_Anzahl_Anlage_Klima_Referenzgebaeude_2009
                        Klima_XML_Laden_als_Referenzanlage(VB_Version.DatenPfadVorlagen & "\Daten\Referenz_Klima_2009_" & Schleife1 & ".NWBC", Schleife1)
                    Next
                    For Schleife1 = 1 To VB_Anzahl_Anlage_KWK_Referenzgebaeude_2009
                    Next


                ' Same sequence as the 2009 branch, but with the 2020 counts and the 2020 file
                ' names.
                Case 8, 10, 12

                    For Schleife1 = 1 To VB_Anzahl_Anlage_Warmwasser_Referenzgebaeude_2020
                        Warmwasser_XML_Laden_als_Referenzanlage(VB_Version.DatenPfadVorlagen & "\Daten\Referenz_Warmwasser_2020_" & Schleife1 & ".NWBW", Schleife1)
                    Next
                    For Schleife1 = 1 To VB_Anzahl_Anlage_Heizung_Referenzgebaeude_2020
                        Heizung_XML_Laden_als_Referenzanlage(VB_Version.DatenPfadVorlagen & "\Daten\Referenz_Heizung_2020_" & Schleife1 & ".NWBH", Schleife1)
                    Next
                    For Schleife1 = 1 To VB_Anzahl_Anlage_Beleuchtung_Referenzgebaeude_2020
                        Beleuchtung_XML_Laden_als_Referenzanlage(VB_Version.DatenPfadVorlagen & "\Daten\Referenz_Beleuchtung_2020_" & Schleife1 & ".NWBL", Schleife1)
                    Next
                    For Schleife1 = 1 To VB_Anzahl_Anlage_Luftaufbereitung_Referenzgebaeude_2020
                        Luftaufbereitung_XML_Laden_als_Referenzanlage(VB_Version.DatenPfadVorlagen & "\Daten\Referenz_Luftaufbereitung_2020_" & Schleife1 & ".NWBV", Schleife1)
                    Next
                    For Schleife1 = 1 To VB_Anzahl_Anlage_Klima_Referenzgebaeude_2020
                        Klima_XML_Laden_als_Referenzanlage(VB_Version.DatenPfadVorlagen & "\Daten\Referenz_Klima_2020_" & Schleife1 & ".NWBC", Schleife1)
                    Next
                    For Schleife1 = 1 To VB_Anzahl_Anlage_KWK_Referenzgebaeude_2020
                    Next


                ' Code 14 repeats the 2020 branch word for word, so a change to the 2020 loading
                ' must be made in both places.
                Case 14

                    For Schleife1 = 1 To VB_Anzahl_Anlage_Warmwasser_Referenzgebaeude_2020
                        Warmwasser_XML_Laden_als_Referenzanlage(VB_Version.DatenPfadVorlagen & "\Daten\Referenz_Warmwasser_2020_" & Schleife1 & ".NWBW", Schleife1)
                    Next
                    For Schleife1 = 1 To VB_Anzahl_Anlage_Heizung_Referenzgebaeude_2020
                        Heizung_XML_Laden_als_Referenzanlage(VB_Version.DatenPfadVorlagen & "\Daten\Referenz_Heizung_2020_" & Schleife1 & ".NWBH", Schleife1)
                    Next
                    For Schleife1 = 1 To VB_Anzahl_Anlage_Beleuchtung_Referenzgebaeude_2020
                        Beleuchtung_XML_Laden_als_Referenzanlage(VB_Version.DatenPfadVorlagen & "\Daten\Referenz_Beleuchtung_2020_" & Schleife1 & ".NWBL", Schleife1)
                    Next
                    For Schleife1 = 1 To VB_Anzahl_Anlage_Luftaufbereitung_Referenzgebaeude_2020
                        Luftaufbereitung_XML_Laden_als_Referenzanlage(VB_Version.DatenPfadVorlagen & "\Daten\Referenz_Luftaufbereitung_2020_" & Schleife1 & ".NWBV", Schleife1)
                    Next
                    For Schleife1 = 1 To VB_Anzahl_Anlage_Klima_Referenzgebaeude_2020
                        Klima_XML_Laden_als_Referenzanlage(VB_Version.DatenPfadVorlagen & "\Daten\Referenz_Klima_2020_" & Schleife1 & ".NWBC", Schleife1)
                    Next
                    For Schleife1 = 1 To VB_Anzahl_Anlage_KWK_Referenzgebaeude_2020
                    Next


            End Select
        End If
    End Sub

    ''' <summary>
    ''' Resets the residential heating variants with indices von through bis to their defaults, and
    ''' resets the reference variant. The loop is inclusive: von=0, bis=2 resets entries 0, 1 and 2.
    ''' If von is greater than bis, neither loop runs.
    ''' </summary>
    Public Sub Variablen_Anlage_Heizung_4701_Neu(von As Single, bis As Single, Erststart As Boolean)
        Dim Schleife1 As Single
        ' Erststart recreates the arrays; without it, the arrays must already exist with an upper
        ' bound of at least bis, or the indexing below throws.
        If Erststart Then
            ' ReDim without Preserve discards all existing variants. The bound
            ' VB_Anzahl_Anlage_Heizung_4701 is the upper index, so the array holds that count plus
            ' one entry, with entry 0 as the base variant.
            ReDim VB_Allgemein.Wohnbau.Heizung(VB_Anzahl_Anlage_Heizung_4701)
            ' The reference building holds exactly one heating variant, at index 0.
            ReDim VB_Allgemein.Wohnbau.Heizung_Referenzgebaeude(0)

            ' The project and reference result arrays for Q_H are sized to the same upper bound as
            ' the variant array, so result slot i lines up with variant i.
            ReDim VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(VB_Anzahl_Anlage_Heizung_4701)
            ReDim VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_H(VB_Anzahl_Anlage_Heizung_4701)
        End If

        ' The Single counter is converted with CInt for indexing. Whole-number bounds are
        ' expected, because CInt rounds any fraction.
        For Schleife1 = von To bis
            With VB_Allgemein.Wohnbau.Heizung(CInt(Schleife1))
                ' Only entry 0 starts with a name and a 100 percent share. Every other reset entry
                ' gets an empty name and 0, so for von=0, bis=2 the shares come out as 100, 0, 0
                ' and still total 100.
                If Schleife1 = 0 Then
                    .Bezeichnung = "Grundvariante"
                    .q_h_Anteil = 100
                Else
                    .Bezeichnung = ""
                    .q_h_Anteil = 0
                End If
                ' The distribution-side settings (q_h_ce_*) return to fixed selector codes.
                ' Regelung starts at 1 while the others start at 0, and the manufacturer values
                ' are cleared.
                .q_h_ce_verfahren = 0
                .q_h_ce_Uebergabesystem = 0
                .q_h_ce_Regelung = 1
                .q_h_ce_Anordnung = 0
                .q_h_ce_Ventilator = False
                .q_h_ce_Hersteller_Verlust = 0
                .q_h_ce_Hersteller_Hilfsenergie = 0

                ' The distribution settings return to fixed selector codes. Every Detailwert value
                ' is cleared and its matching Check flag set to False, so no detail value is
                ' treated as entered after a reset.
                .q_h_d_verfahren = 0
                .q_h_d_Versorgung = 0
                .q_h_d_Verteilung = 1
                .q_h_d_Verteilungsstraenge = 1
                .q_h_d_Systemtemperatur = 2
                .q_h_d_Pumpenregelung_Art = 0
                .q_h_d_Bestand_Baujahr_Umwaelzpumpe = 0
                .q_h_d_Bestand_Zustand_Verteilung = 0
                .q_h_d_Bestand_Verteilsysteme_V = 0
                .q_h_d_Bestand_Verteilsysteme_S = 0
                .q_h_d_Bestand_Verteilsysteme_SL = 0
                .q_h_d_Hersteller_Verlust = 0
                .q_h_d_Hersteller_Hilfsenergie = 0
                .q_h_d_Detailwert_Leistungsaufnahme = 0
                .q_h_d_Detailwert_Laufzeit = 0
                .q_h_d_Detailwert_Horizontal_Laenge = 0
                .q_h_d_Detailwert_Horizontal_Waermedurchgangskoeffizient = 0
                .q_h_d_Detailwert_Horizontal_Umgebungstemperatur = 0
                .q_h_d_Detailwert_Horizontal_Waermeverlustfaktor = 0
                .q_h_d_Detailwert_Strangleitung_Laenge = 0
                .q_h_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient = 0
                .q_h_d_Detailwert_Strangleitung_Umgebungstemperatur = 0
                .q_h_d_Detailwert_Strangleitung_Waermeverlustfaktor = 0
                .q_h_d_Detailwert_Stichleitung_Laenge = 0
                .q_h_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient = 0
                .q_h_d_Detailwert_Stichleitung_Umgebungstemperatur = 0
                .q_h_d_Detailwert_Stichleitung_Waermeverlustfaktor = 0
                .q_h_d_Detailwert_Check_Leistungsaufnahme = False
                .q_h_d_Detailwert_Check_Laufzeit = False
                .q_h_d_Detailwert_Check_Horizontal_Laenge = False
                .q_h_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient = False
                .q_h_d_Detailwert_Check_Horizontal_Umgebungstemperatur = False
                .q_h_d_Detailwert_Check_Horizontal_Waermeverlustfaktor = False
                .q_h_d_Detailwert_Check_Strangleitung_Laenge = False
                .q_h_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient = False
                .q_h_d_Detailwert_Check_Strangleitung_Umgebungstemperatur = False
                .q_h_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor = False
                .q_h_d_Detailwert_Check_Stichleitung_Laenge = False
                .q_h_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient = False
                .q_h_d_Detailwert_Check_Stichleitung_Umgebungstemperatur = False
                .q_h_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor = False

                ' The storage block is reset the same way: selector codes to 0, the buffer and
                ' no-storage flags to False, and detail values and their Check flags cleared.
                .q_h_s_kein_Speicher = False
                .q_h_s_verfahren = 0
                .q_h_s_Aufstellung = 0
                .q_h_s_Systemtemperatur = 0
                .q_h_s_Pufferspeicher = False
                .q_h_s_Detailwert_Bezeichnung = ""
                .q_h_s_Detailwert_Bereitschaftswaermeverlust = 0
                .q_h_s_Detailwert_Speicherinhalt_Hauptteil = 0
                .q_h_s_Detailwert_Nennleistungsaufnahme_Pumpe = 0
                .q_h_s_Detailwert_Check_Bereitschaftswaermeverlust = False
                .q_h_s_Detailwert_Check_Speicherinhalt_Hauptteil = False
                .q_h_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe = False
                .q_h_s_Hersteller_Verlust = 0
                .q_h_s_Hersteller_Hilfsenergie = 0


                ' Generators 1 to 3 and energy carriers 1 to 3 get the same preset codes as the
                ' reference variant below, except energy carrier 1, which is 0 here and 1 in the
                ' reference.
                .q_h_g_verfahren = 0
                .q_h_g_Raumluftunabhaengige_Betriebsweise = False
                .q_h_g_Erzeuger_1 = 18
                .q_h_g_Erzeuger_2 = 1000
                .q_h_g_Erzeuger_3 = 0
                .q_h_g_Energietraeger_1 = 0
                .q_h_g_Energietraeger_2 = 0
                .q_h_g_Energietraeger_3 = 11

                .q_h_g_Berechnung_Deckungsanteil_2 = 0
                .q_h_g_Bivalenztemperatur_2 = 0
                .q_h_g_Deckungsanteil_2 = 0

                .q_h_g_Deckungsanteil_3 = 0
                .q_h_g_Hersteller_Deckungsgrad_1 = 0
                .q_h_g_Hersteller_Deckungsgrad_2 = 0
                .q_h_g_Hersteller_Deckungsgrad_3 = 0
                .q_h_g_Hersteller_Aufwandszahl_1 = 0
                .q_h_g_Hersteller_Aufwandszahl_2 = 0
                .q_h_g_Hersteller_Aufwandszahl_3 = 0
                .q_h_g_Hersteller_Hilfsenergie_1 = 0
                .q_h_g_Hersteller_Hilfsenergie_2 = 0
                .q_h_g_Hersteller_Hilfsenergie_3 = 0
                ' The manufacturer energy-carrier fields start at 1, unlike the other manufacturer
                ' fields, which start at 0.
                .q_h_g_Hersteller_Energietraeger_1 = 1
                .q_h_g_Hersteller_Energietraeger_2 = 1
                .q_h_g_Hersteller_Energietraeger_3 = 1
                .q_h_g_Detailwert_Bezeichnung_1 = ""
                .q_h_g_Detailwert_Bezeichnung_2 = ""
                .q_h_g_Detailwert_Nennwaermeleistung_1 = 0
                .q_h_g_Detailwert_Nennwaermeleistung_2 = 0
                .q_h_g_Detailwert_Teillastwirkungsgrad_1 = 0
                .q_h_g_Detailwert_Teillastwirkungsgrad_2 = 0
                .q_h_g_Detailwert_Bereitschaftswaermeverlust_1 = 0
                .q_h_g_Detailwert_Bereitschaftswaermeverlust_2 = 0

                .q_h_g_Detailwert_Jahresarbeitszahl_1 = 0
                .q_h_g_Detailwert_Jahresarbeitszahl_2 = 0
                .q_h_g_Detailwert_WP_Leistungsaufnahme_1 = 0
                .q_h_g_Detailwert_WP_Leistungsaufnahme_2 = 0

                ' Only generator 1 gets non-zero defaults for flow and return, 55 and 45. Their
                ' Check flags stay False.
                .q_h_g_Detailwert_Vorlauf_1 = 55
                .q_h_g_Detailwert_Ruecklauf_1 = 45

                .q_h_g_Detailwert_Check_Nennwaermeleistung_1 = False
                .q_h_g_Detailwert_Check_Nennwaermeleistung_2 = False
                .q_h_g_Detailwert_Check_Teillastwirkungsgrad_1 = False
                .q_h_g_Detailwert_Check_Teillastwirkungsgrad_2 = False
                .q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_1 = False
                .q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_2 = False
                .q_h_g_Detailwert_Check_Jahresarbeitszahl_1 = False
                .q_h_g_Detailwert_Check_Jahresarbeitszahl_2 = False
                .q_h_g_Detailwert_Check_WP_Leistungsaufnahme_1 = False
                .q_h_g_Detailwert_Check_WP_Leistungsaufnahme_2 = False

                .q_h_g_Detailwert_Check_Vorlauf_1 = False
                .q_h_g_Detailwert_Check_Ruecklauf_1 = False

            End With
        Next
        ' This loop resets the same reference entry 0 once for each index from von to bis. The
        ' result is the same as a single reset, and it is skipped entirely when von is greater
        ' than bis.
        For Schleife1 = von To bis


            ' Only the selector codes and shares are reset for the reference variant. Its
            ' manufacturer and Detailwert fields keep whatever they held before, unless Erststart
            ' just recreated the array.
            With VB_Allgemein.Wohnbau.Heizung_Referenzgebaeude(0)
                .Bezeichnung = "Referenzvariante"
                .q_h_Anteil = 100
                .q_h_ce_verfahren = 0
                .q_h_ce_Uebergabesystem = 0
                .q_h_ce_Regelung = 1
                .q_h_ce_Anordnung = 0
                .q_h_ce_Ventilator = False
                .q_h_d_verfahren = 0
                .q_h_d_Versorgung = 0
                .q_h_d_Verteilung = 1
                .q_h_d_Verteilungsstraenge = 1
                .q_h_d_Systemtemperatur = 2
                .q_h_d_Pumpenregelung_Art = 0

                .q_h_s_kein_Speicher = False
                .q_h_s_verfahren = 0
                .q_h_s_Aufstellung = 0
                .q_h_s_Systemtemperatur = 0
                .q_h_s_Pufferspeicher = False

                .q_h_g_verfahren = 0
                .q_h_g_Raumluftunabhaengige_Betriebsweise = False
                .q_h_g_Erzeuger_1 = 18
                .q_h_g_Erzeuger_2 = 1000
                .q_h_g_Erzeuger_3 = 0
                ' Energy carrier 1 is 1 here, whereas the project variants above get 0.
                .q_h_g_Energietraeger_1 = 1
                .q_h_g_Energietraeger_2 = 0
                .q_h_g_Energietraeger_3 = 11

                .q_h_g_Berechnung_Deckungsanteil_2 = 0
                .q_h_g_Bivalenztemperatur_2 = 0
                .q_h_g_Deckungsanteil_2 = 0

                .q_h_g_Deckungsanteil_3 = 0
            End With
        Next
    End Sub

End Module
