' Saves one matching set of building-services data as an XML file. The hot-water, heating and
' ventilation entries at the same index Nummer are read from VB_Allgemein.Wohnbau and written in
' that order under one root element Anlage4108. Each value goes through XML_Schreiben, together
' with the open writer and a short tag. The tag's letter marks the section (W, H, L), and its
' number orders the field within that section. The writer is opened at the start of the call and
' closed at its end, so the file is complete only after the method returns normally. The tag
' strings are the only thing that identifies a field in the file, so changing a tag or reusing a
' number changes the file format.
Partial Module Modul_Speichern_Laden_Profile

    ''' <summary>
    ''' Datei is the path of the output file. Nummer selects the entry in Warmwasser, Heizung and
    ''' Lueftung, and the same index is used for all three, so the three sections of one file always
    ''' come from the same position.
    ''' </summary>
    Public Sub Anlage_4108_XML_Speichern(ByVal Datei As String, ByVal Nummer As Single)
        ' Opening an XmlTextWriter on a path creates the file, or truncates it if it already
        ' exists, so the old contents are gone from this line on, even if a later step fails. No
        ' Formatting is set, so the elements are written without indentation.
        Dim XMLWriter As New System.Xml.XmlTextWriter(Datei, System.Text.Encoding.Default)
        ' Writes the XML declaration, which names the writer's encoding. It has to come before any
        ' element, because the writer rejects it once content has been written.
        XMLWriter.WriteStartDocument()
        ' Every element written by XML_Schreiben in the three blocks below becomes a child of this
        ' root, which stays open until WriteEndElement near the end.
        XMLWriter.WriteStartElement("Anlage4108")

        ' The With block looks up Warmwasser(Nummer) once, and every dotted member up to End With
        ' is read from that entry.
        With VB_Allgemein.Wohnbau.Warmwasser(Nummer)
            ' Each section opens the same way, with the entry's name and then its share: W00/W01
            ' here, H00/H01 for heating and L00/L01 for ventilation.
            XML_Schreiben(XMLWriter, "W00", .Bezeichnung)
            XML_Schreiben(XMLWriter, "W01", .q_tw_Anteil)

            ' W10 to W21 hold the q_tw_d group. The numbering then jumps to W50 and later to W70,
            ' so each group owns a range of tag numbers, and a new field can take a free number
            ' inside its group's range without moving the others.
            XML_Schreiben(XMLWriter, "W10", .q_tw_d_verfahren)
            XML_Schreiben(XMLWriter, "W11", .q_tw_d_system)
            XML_Schreiben(XMLWriter, "W12", .q_tw_d_Zirkulation)
            XML_Schreiben(XMLWriter, "W13", .q_tw_d_thermischer_huelle)
            XML_Schreiben(XMLWriter, "W14", .q_tw_d_Installationswand)
            XML_Schreiben(XMLWriter, "W15", .q_tw_d_system_pro_Strang)
            XML_Schreiben(XMLWriter, "W16", .q_tw_d_Bestand_Verteilsysteme_V)
            XML_Schreiben(XMLWriter, "W17", .q_tw_d_Bestand_Verteilsysteme_S)
            XML_Schreiben(XMLWriter, "W18", .q_tw_d_Bestand_Verteilsysteme_SL)
            XML_Schreiben(XMLWriter, "W19", .q_tw_d_Hersteller_Verlust)
            XML_Schreiben(XMLWriter, "W20", .q_tw_d_Hersteller_Gutschrift)
            XML_Schreiben(XMLWriter, "W21", .q_tw_d_Hersteller_Hilfsenergie)

            ' W50 to W57 hold the q_tw_s group. Like the q_tw_d group, it ends with the three
            ' Hersteller values Verlust, Gutschrift and Hilfsenergie, in that order.
            XML_Schreiben(XMLWriter, "W50", .q_tw_s_kein_Speicher)
            XML_Schreiben(XMLWriter, "W51", .q_tw_s_verfahren)
            XML_Schreiben(XMLWriter, "W52", .q_tw_s_Speicherart)
            XML_Schreiben(XMLWriter, "W53", .q_tw_s_thermischer_huelle)
            XML_Schreiben(XMLWriter, "W54", .q_tw_s_Nachheizung)
            XML_Schreiben(XMLWriter, "W55", .q_tw_s_Hersteller_Verlust)
            XML_Schreiben(XMLWriter, "W56", .q_tw_s_Hersteller_Gutschrift)
            XML_Schreiben(XMLWriter, "W57", .q_tw_s_Hersteller_Hilfsenergie)

            ' From W71 the generator fields come as triples for indices 1, 2 and 3 on consecutive
            ' numbers. For example, W77, W78 and W79 are Hersteller_Deckungsgrad_1, _2 and _3, and
            ' the next triple starts at W80.
            XML_Schreiben(XMLWriter, "W70", .q_tw_g_verfahren)
            XML_Schreiben(XMLWriter, "W71", .q_tw_g_Erzeuger_1)
            XML_Schreiben(XMLWriter, "W72", .q_tw_g_Erzeuger_2)
            XML_Schreiben(XMLWriter, "W73", .q_tw_g_Erzeuger_3)
            XML_Schreiben(XMLWriter, "W74", .q_tw_g_Energietraeger_1)
            XML_Schreiben(XMLWriter, "W75", .q_tw_g_Energietraeger_2)
            XML_Schreiben(XMLWriter, "W76", .q_tw_g_Energietraeger_3)
            XML_Schreiben(XMLWriter, "W77", .q_tw_g_Hersteller_Deckungsgrad_1)
            XML_Schreiben(XMLWriter, "W78", .q_tw_g_Hersteller_Deckungsgrad_2)
            XML_Schreiben(XMLWriter, "W79", .q_tw_g_Hersteller_Deckungsgrad_3)
            XML_Schreiben(XMLWriter, "W80", .q_tw_g_Hersteller_Aufwandszahl_1)
            XML_Schreiben(XMLWriter, "W81", .q_tw_g_Hersteller_Aufwandszahl_2)
            XML_Schreiben(XMLWriter, "W82", .q_tw_g_Hersteller_Aufwandszahl_3)
            XML_Schreiben(XMLWriter, "W83", .q_tw_g_Hersteller_Hilfsenergie_1)
            XML_Schreiben(XMLWriter, "W84", .q_tw_g_Hersteller_Hilfsenergie_2)
            XML_Schreiben(XMLWriter, "W85", .q_tw_g_Hersteller_Hilfsenergie_3)
            XML_Schreiben(XMLWriter, "W86", .q_tw_g_Hersteller_Energietraeger_1)
            XML_Schreiben(XMLWriter, "W87", .q_tw_g_Hersteller_Energietraeger_2)
            XML_Schreiben(XMLWriter, "W88", .q_tw_g_Hersteller_Energietraeger_3)

            ' W99 to W102 exist only for generator 2. Generators 1 and 3 have no matching fields
            ' in this section.
            XML_Schreiben(XMLWriter, "W99", .q_tw_g_Erz_2_Art)
            XML_Schreiben(XMLWriter, "W100", .q_tw_g_Erz_2_Kollektortyp)
            XML_Schreiben(XMLWriter, "W101", .q_tw_g_Erz_2_Neigung)
            XML_Schreiben(XMLWriter, "W102", .q_tw_g_Erz_2_Ausrichtung)

            'Detailwerte:
            XML_Schreiben(XMLWriter, "W200", .q_tw_d_Detailwert_Leistungsaufnahme)
            ' Together with W200 above, this block writes fourteen values, then their fourteen
            ' Check fields in the same order. A value and its Check therefore differ by 14: W203
            ' Horizontal_Waermedurchgangskoeffizient pairs with W217. A new value needs its Check
            ' at the same position in the second half.
            XML_Schreiben(XMLWriter, "W201", .q_tw_d_Detailwert_Laufzeit)
            XML_Schreiben(XMLWriter, "W202", .q_tw_d_Detailwert_Horizontal_Laenge)
            XML_Schreiben(XMLWriter, "W203", .q_tw_d_Detailwert_Horizontal_Waermedurchgangskoeffizient)
            XML_Schreiben(XMLWriter, "W204", .q_tw_d_Detailwert_Horizontal_Umgebungstemperatur)
            XML_Schreiben(XMLWriter, "W205", .q_tw_d_Detailwert_Horizontal_Waermeverlustfaktor)
            XML_Schreiben(XMLWriter, "W206", .q_tw_d_Detailwert_Strangleitung_Laenge)
            XML_Schreiben(XMLWriter, "W207", .q_tw_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient)
            XML_Schreiben(XMLWriter, "W208", .q_tw_d_Detailwert_Strangleitung_Umgebungstemperatur)
            XML_Schreiben(XMLWriter, "W209", .q_tw_d_Detailwert_Strangleitung_Waermeverlustfaktor)
            XML_Schreiben(XMLWriter, "W210", .q_tw_d_Detailwert_Stichleitung_Laenge)
            XML_Schreiben(XMLWriter, "W211", .q_tw_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient)
            XML_Schreiben(XMLWriter, "W212", .q_tw_d_Detailwert_Stichleitung_Umgebungstemperatur)
            XML_Schreiben(XMLWriter, "W213", .q_tw_d_Detailwert_Stichleitung_Waermeverlustfaktor)
            XML_Schreiben(XMLWriter, "W214", .q_tw_d_Detailwert_Check_Leistungsaufnahme)
            XML_Schreiben(XMLWriter, "W215", .q_tw_d_Detailwert_Check_Laufzeit)
            XML_Schreiben(XMLWriter, "W216", .q_tw_d_Detailwert_Check_Horizontal_Laenge)
            XML_Schreiben(XMLWriter, "W217", .q_tw_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient)
            XML_Schreiben(XMLWriter, "W218", .q_tw_d_Detailwert_Check_Horizontal_Umgebungstemperatur)
            XML_Schreiben(XMLWriter, "W219", .q_tw_d_Detailwert_Check_Horizontal_Waermeverlustfaktor)
            XML_Schreiben(XMLWriter, "W220", .q_tw_d_Detailwert_Check_Strangleitung_Laenge)
            XML_Schreiben(XMLWriter, "W221", .q_tw_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient)
            XML_Schreiben(XMLWriter, "W222", .q_tw_d_Detailwert_Check_Strangleitung_Umgebungstemperatur)
            XML_Schreiben(XMLWriter, "W223", .q_tw_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor)
            XML_Schreiben(XMLWriter, "W224", .q_tw_d_Detailwert_Check_Stichleitung_Laenge)
            XML_Schreiben(XMLWriter, "W225", .q_tw_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient)
            XML_Schreiben(XMLWriter, "W226", .q_tw_d_Detailwert_Check_Stichleitung_Umgebungstemperatur)
            XML_Schreiben(XMLWriter, "W227", .q_tw_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor)

            ' W249 writes the storage detail name ahead of its numbers. The four values W250 to
            ' W253 then pair with the Checks W254 to W257, an offset of 4; for example, W251
            ' Speicherinhalt_Hauptteil pairs with W255.
            XML_Schreiben(XMLWriter, "W249", .q_tw_s_Detailwert_Bezeichnung)
            XML_Schreiben(XMLWriter, "W250", .q_tw_s_Detailwert_Bereitschaftswaermeverlust)
            XML_Schreiben(XMLWriter, "W251", .q_tw_s_Detailwert_Speicherinhalt_Hauptteil)
            XML_Schreiben(XMLWriter, "W252", .q_tw_s_Detailwert_Speicherinhalt_Solarteil)
            XML_Schreiben(XMLWriter, "W253", .q_tw_s_Detailwert_Nennleistungsaufnahme_Pumpe)
            XML_Schreiben(XMLWriter, "W254", .q_tw_s_Detailwert_Check_Bereitschaftswaermeverlust)
            XML_Schreiben(XMLWriter, "W255", .q_tw_s_Detailwert_Check_Speicherinhalt_Hauptteil)
            XML_Schreiben(XMLWriter, "W256", .q_tw_s_Detailwert_Check_Speicherinhalt_Solarteil)
            XML_Schreiben(XMLWriter, "W257", .q_tw_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe)

            ' Generator 1 has eight detail values, W300 to W307, followed by eight Checks, W308 to
            ' W315, an offset of 8. For example, W305 Jahresarbeitszahl pairs with W313.
            XML_Schreiben(XMLWriter, "W300", .q_tw_g_Erz_1_Detailwert_Kesselnennwaermeleistung)
            XML_Schreiben(XMLWriter, "W301", .q_tw_g_Erz_1_Detailwert_Kesselwirkungsgrad)
            XML_Schreiben(XMLWriter, "W302", .q_tw_g_Erz_1_Detailwert_Bereitschaftswaermeverlust)
            XML_Schreiben(XMLWriter, "W303", .q_tw_g_Erz_1_Detailwert_Kesselleistungsaufnahme)
            XML_Schreiben(XMLWriter, "W304", .q_tw_g_Erz_1_Detailwert_Erzeugerwirkungsgrad)
            XML_Schreiben(XMLWriter, "W305", .q_tw_g_Erz_1_Detailwert_Jahresarbeitszahl)
            XML_Schreiben(XMLWriter, "W306", .q_tw_g_Erz_1_Detailwert_Leistungszahl)
            XML_Schreiben(XMLWriter, "W307", .q_tw_g_Erz_1_Detailwert_Bezugswassertemperatur)
            XML_Schreiben(XMLWriter, "W308", .q_tw_g_Erz_1_Detailwert_Check_Kesselnennwaermeleistung)
            XML_Schreiben(XMLWriter, "W309", .q_tw_g_Erz_1_Detailwert_Check_Kesselwirkungsgrad)
            XML_Schreiben(XMLWriter, "W310", .q_tw_g_Erz_1_Detailwert_Check_Bereitschaftswaermeverlust)
            XML_Schreiben(XMLWriter, "W311", .q_tw_g_Erz_1_Detailwert_Check_Kesselleistungsaufnahme)
            XML_Schreiben(XMLWriter, "W312", .q_tw_g_Erz_1_Detailwert_Check_Erzeugerwirkungsgrad)
            XML_Schreiben(XMLWriter, "W313", .q_tw_g_Erz_1_Detailwert_Check_Jahresarbeitszahl)
            XML_Schreiben(XMLWriter, "W314", .q_tw_g_Erz_1_Detailwert_Check_Leistungszahl)
            XML_Schreiben(XMLWriter, "W315", .q_tw_g_Erz_1_Detailwert_Check_Bezugswassertemperatur)

            ' Generator 2 has seven values, W316 to W322, and seven Checks, W323 to W329, an
            ' offset of 7. For example, W319 Koeffizient_k1 pairs with W326.
            XML_Schreiben(XMLWriter, "W316", .q_tw_g_Erz_2_Detailwert_Kollektorflaeche)
            XML_Schreiben(XMLWriter, "W317", .q_tw_g_Erz_2_Detailwert_Rohrlaenge)
            XML_Schreiben(XMLWriter, "W318", .q_tw_g_Erz_2_Detailwert_Konversionsfaktor)
            XML_Schreiben(XMLWriter, "W319", .q_tw_g_Erz_2_Detailwert_Koeffizient_k1)
            XML_Schreiben(XMLWriter, "W320", .q_tw_g_Erz_2_Detailwert_Koeffizient_k2)
            XML_Schreiben(XMLWriter, "W321", .q_tw_g_Erz_2_Detailwert_Waermekapazitaet)
            XML_Schreiben(XMLWriter, "W322", .q_tw_g_Erz_2_Detailwert_Einstrahlk_IAM_50)
            XML_Schreiben(XMLWriter, "W323", .q_tw_g_Erz_2_Detailwert_Check_Kollektorflaeche)
            XML_Schreiben(XMLWriter, "W324", .q_tw_g_Erz_2_Detailwert_Check_Rohrlaenge)
            XML_Schreiben(XMLWriter, "W325", .q_tw_g_Erz_2_Detailwert_Check_Konversionsfaktor)
            XML_Schreiben(XMLWriter, "W326", .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k1)
            XML_Schreiben(XMLWriter, "W327", .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k2)
            XML_Schreiben(XMLWriter, "W328", .q_tw_g_Erz_2_Detailwert_Check_Waermekapazitaet)
            XML_Schreiben(XMLWriter, "W329", .q_tw_g_Erz_2_Detailwert_Check_Einstrahlk_IAM_50)

            ' Generator 3 has a single detail value and its Check, on adjacent tags.
            XML_Schreiben(XMLWriter, "W330", .q_tw_g_Erz_3_Detailwert_Deckungsanteil)
            XML_Schreiben(XMLWriter, "W331", .q_tw_g_Erz_3_Detailwert_Check_Deckungsanteil)

            ' The detail names for generators 1 and 2 are written last, after all the numeric
            ' details rather than beside their own blocks. Their place in the file follows this
            ' call order.
            XML_Schreiben(XMLWriter, "W332", .q_tw_g_Erz_1_Detailwert_Bezeichnung)
            XML_Schreiben(XMLWriter, "W333", .q_tw_g_Erz_2_Detailwert_Bezeichnung)

        End With

        ' The heating section reads Heizung at the same index as hot water. It uses the H prefix
        ' and has group ranges starting at H10, H20, H50 and H70.
        With VB_Allgemein.Wohnbau.Heizung(Nummer)
            XML_Schreiben(XMLWriter, "H00", .Bezeichnung)
            XML_Schreiben(XMLWriter, "H01", .q_h_Anteil)

            ' H10 to H16 form the q_h_ce group, which has no counterpart in the hot-water section.
            ' Its last two fields are the Hersteller Verlust and Hilfsenergie values.
            XML_Schreiben(XMLWriter, "H10", .q_h_ce_verfahren)
            XML_Schreiben(XMLWriter, "H11", .q_h_ce_Uebergabesystem)
            XML_Schreiben(XMLWriter, "H12", .q_h_ce_Regelung)
            XML_Schreiben(XMLWriter, "H13", .q_h_ce_Anordnung)
            XML_Schreiben(XMLWriter, "H14", .q_h_ce_Ventilator)
            XML_Schreiben(XMLWriter, "H15", .q_h_ce_Hersteller_Verlust)
            XML_Schreiben(XMLWriter, "H16", .q_h_ce_Hersteller_Hilfsenergie)

            ' H20 to H32 form the q_h_d group. H28 to H30 write the Bestand_Verteilsysteme V, S
            ' and SL fields in the same order as W16 to W18 in the hot-water section.
            XML_Schreiben(XMLWriter, "H20", .q_h_d_verfahren)
            XML_Schreiben(XMLWriter, "H21", .q_h_d_Versorgung)
            XML_Schreiben(XMLWriter, "H22", .q_h_d_Verteilung)
            XML_Schreiben(XMLWriter, "H23", .q_h_d_Verteilungsstraenge)
            XML_Schreiben(XMLWriter, "H24", .q_h_d_Systemtemperatur)
            XML_Schreiben(XMLWriter, "H25", .q_h_d_Pumpenregelung_Art)
            XML_Schreiben(XMLWriter, "H26", .q_h_d_Bestand_Baujahr_Umwaelzpumpe)
            XML_Schreiben(XMLWriter, "H27", .q_h_d_Bestand_Zustand_Verteilung)
            XML_Schreiben(XMLWriter, "H28", .q_h_d_Bestand_Verteilsysteme_V)
            XML_Schreiben(XMLWriter, "H29", .q_h_d_Bestand_Verteilsysteme_S)
            XML_Schreiben(XMLWriter, "H30", .q_h_d_Bestand_Verteilsysteme_SL)
            XML_Schreiben(XMLWriter, "H31", .q_h_d_Hersteller_Verlust)
            XML_Schreiben(XMLWriter, "H32", .q_h_d_Hersteller_Hilfsenergie)

            ' Unlike the hot-water storage group W50 to W57, this group has no Gutschrift field,
            ' so its Hersteller pair ends at H56.
            XML_Schreiben(XMLWriter, "H50", .q_h_s_kein_Speicher)
            XML_Schreiben(XMLWriter, "H51", .q_h_s_verfahren)
            XML_Schreiben(XMLWriter, "H52", .q_h_s_Aufstellung)
            XML_Schreiben(XMLWriter, "H53", .q_h_s_Systemtemperatur)
            XML_Schreiben(XMLWriter, "H54", .q_h_s_Pufferspeicher)
            XML_Schreiben(XMLWriter, "H55", .q_h_s_Hersteller_Verlust)
            XML_Schreiben(XMLWriter, "H56", .q_h_s_Hersteller_Hilfsenergie)

            ' The heating generator fields are not clean triples. H75 and H76 are the first two
            ' energy carriers, and H77 to H79 add data for generator 2. Only then does H80 write
            ' Energietraeger_3, with H81 as Deckungsanteil_3. From H82 the Hersteller fields go
            ' back to triples of _1, _2 and _3.
            XML_Schreiben(XMLWriter, "H70", .q_h_g_verfahren)
            XML_Schreiben(XMLWriter, "H71", .q_h_g_Raumluftunabhaengige_Betriebsweise)
            XML_Schreiben(XMLWriter, "H72", .q_h_g_Erzeuger_1)
            XML_Schreiben(XMLWriter, "H73", .q_h_g_Erzeuger_2)
            XML_Schreiben(XMLWriter, "H74", .q_h_g_Erzeuger_3)
            XML_Schreiben(XMLWriter, "H75", .q_h_g_Energietraeger_1)
            XML_Schreiben(XMLWriter, "H76", .q_h_g_Energietraeger_2)
            XML_Schreiben(XMLWriter, "H77", .q_h_g_Berechnung_Deckungsanteil_2)
            XML_Schreiben(XMLWriter, "H78", .q_h_g_Bivalenztemperatur_2)
            XML_Schreiben(XMLWriter, "H79", .q_h_g_Deckungsanteil_2)
            XML_Schreiben(XMLWriter, "H80", .q_h_g_Energietraeger_3)
            XML_Schreiben(XMLWriter, "H81", .q_h_g_Deckungsanteil_3)
            XML_Schreiben(XMLWriter, "H82", .q_h_g_Hersteller_Deckungsgrad_1)
            XML_Schreiben(XMLWriter, "H83", .q_h_g_Hersteller_Deckungsgrad_2)
            XML_Schreiben(XMLWriter, "H84", .q_h_g_Hersteller_Deckungsgrad_3)
            XML_Schreiben(XMLWriter, "H85", .q_h_g_Hersteller_Aufwandszahl_1)
            XML_Schreiben(XMLWriter, "H86", .q_h_g_Hersteller_Aufwandszahl_2)
            XML_Schreiben(XMLWriter, "H87", .q_h_g_Hersteller_Aufwandszahl_3)
            XML_Schreiben(XMLWriter, "H88", .q_h_g_Hersteller_Hilfsenergie_1)
            XML_Schreiben(XMLWriter, "H89", .q_h_g_Hersteller_Hilfsenergie_2)
            XML_Schreiben(XMLWriter, "H90", .q_h_g_Hersteller_Hilfsenergie_3)
            XML_Schreiben(XMLWriter, "H91", .q_h_g_Hersteller_Energietraeger_1)
            XML_Schreiben(XMLWriter, "H92", .q_h_g_Hersteller_Energietraeger_2)
            XML_Schreiben(XMLWriter, "H93", .q_h_g_Hersteller_Energietraeger_3)

            'Detailwerte:
            XML_Schreiben(XMLWriter, "H100", .q_h_d_Detailwert_Leistungsaufnahme)
            ' Together with H100 above, the heating distribution details follow the hot-water
            ' layout W200 to W227, shifted to H100 to H127. There are fourteen values, then
            ' fourteen Checks at an offset of 14; for example, H106 Strangleitung_Laenge pairs
            ' with H120.
            XML_Schreiben(XMLWriter, "H101", .q_h_d_Detailwert_Laufzeit)
            XML_Schreiben(XMLWriter, "H102", .q_h_d_Detailwert_Horizontal_Laenge)
            XML_Schreiben(XMLWriter, "H103", .q_h_d_Detailwert_Horizontal_Waermedurchgangskoeffizient)
            XML_Schreiben(XMLWriter, "H104", .q_h_d_Detailwert_Horizontal_Umgebungstemperatur)
            XML_Schreiben(XMLWriter, "H105", .q_h_d_Detailwert_Horizontal_Waermeverlustfaktor)
            XML_Schreiben(XMLWriter, "H106", .q_h_d_Detailwert_Strangleitung_Laenge)
            XML_Schreiben(XMLWriter, "H107", .q_h_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient)
            XML_Schreiben(XMLWriter, "H108", .q_h_d_Detailwert_Strangleitung_Umgebungstemperatur)
            XML_Schreiben(XMLWriter, "H109", .q_h_d_Detailwert_Strangleitung_Waermeverlustfaktor)
            XML_Schreiben(XMLWriter, "H110", .q_h_d_Detailwert_Stichleitung_Laenge)
            XML_Schreiben(XMLWriter, "H111", .q_h_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient)
            XML_Schreiben(XMLWriter, "H112", .q_h_d_Detailwert_Stichleitung_Umgebungstemperatur)
            XML_Schreiben(XMLWriter, "H113", .q_h_d_Detailwert_Stichleitung_Waermeverlustfaktor)
            XML_Schreiben(XMLWriter, "H114", .q_h_d_Detailwert_Check_Leistungsaufnahme)
            XML_Schreiben(XMLWriter, "H115", .q_h_d_Detailwert_Check_Laufzeit)
            XML_Schreiben(XMLWriter, "H116", .q_h_d_Detailwert_Check_Horizontal_Laenge)
            XML_Schreiben(XMLWriter, "H117", .q_h_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient)
            XML_Schreiben(XMLWriter, "H118", .q_h_d_Detailwert_Check_Horizontal_Umgebungstemperatur)
            XML_Schreiben(XMLWriter, "H119", .q_h_d_Detailwert_Check_Horizontal_Waermeverlustfaktor)
            XML_Schreiben(XMLWriter, "H120", .q_h_d_Detailwert_Check_Strangleitung_Laenge)
            XML_Schreiben(XMLWriter, "H121", .q_h_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient)
            XML_Schreiben(XMLWriter, "H122", .q_h_d_Detailwert_Check_Strangleitung_Umgebungstemperatur)
            XML_Schreiben(XMLWriter, "H123", .q_h_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor)
            XML_Schreiben(XMLWriter, "H124", .q_h_d_Detailwert_Check_Stichleitung_Laenge)
            XML_Schreiben(XMLWriter, "H125", .q_h_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient)
            XML_Schreiben(XMLWriter, "H126", .q_h_d_Detailwert_Check_Stichleitung_Umgebungstemperatur)
            XML_Schreiben(XMLWriter, "H127", .q_h_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor)

            ' H139 is the storage detail name. The three values H140 to H142 pair with the Checks
            ' H143 to H145, an offset of 3. This block has no Solarteil field, so it is one pair
            ' shorter than W250 to W257.
            XML_Schreiben(XMLWriter, "H139", .q_h_s_Detailwert_Bezeichnung)
            XML_Schreiben(XMLWriter, "H140", .q_h_s_Detailwert_Bereitschaftswaermeverlust)
            XML_Schreiben(XMLWriter, "H141", .q_h_s_Detailwert_Speicherinhalt_Hauptteil)
            XML_Schreiben(XMLWriter, "H142", .q_h_s_Detailwert_Nennleistungsaufnahme_Pumpe)
            XML_Schreiben(XMLWriter, "H143", .q_h_s_Detailwert_Check_Bereitschaftswaermeverlust)
            XML_Schreiben(XMLWriter, "H144", .q_h_s_Detailwert_Check_Speicherinhalt_Hauptteil)
            XML_Schreiben(XMLWriter, "H145", .q_h_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe)

            ' The heating generator details are interleaved, writing _1 and then _2 on consecutive
            ' tags. For H160 to H165 the Checks come six tags later, so H160 Nennwaermeleistung_1
            ' pairs with H166. The Jahresarbeitszahl and WP_Leistungsaufnahme pairs put their
            ' Checks two tags later: H172 pairs with H174 and H176 with H178.
            XML_Schreiben(XMLWriter, "H158", .q_h_g_Detailwert_Bezeichnung_1)
            XML_Schreiben(XMLWriter, "H159", .q_h_g_Detailwert_Bezeichnung_2)
            XML_Schreiben(XMLWriter, "H160", .q_h_g_Detailwert_Nennwaermeleistung_1)
            XML_Schreiben(XMLWriter, "H161", .q_h_g_Detailwert_Nennwaermeleistung_2)
            XML_Schreiben(XMLWriter, "H162", .q_h_g_Detailwert_Teillastwirkungsgrad_1)
            XML_Schreiben(XMLWriter, "H163", .q_h_g_Detailwert_Teillastwirkungsgrad_2)
            XML_Schreiben(XMLWriter, "H164", .q_h_g_Detailwert_Bereitschaftswaermeverlust_1)
            XML_Schreiben(XMLWriter, "H165", .q_h_g_Detailwert_Bereitschaftswaermeverlust_2)
            XML_Schreiben(XMLWriter, "H166", .q_h_g_Detailwert_Check_Nennwaermeleistung_1)
            XML_Schreiben(XMLWriter, "H167", .q_h_g_Detailwert_Check_Nennwaermeleistung_2)
            XML_Schreiben(XMLWriter, "H168", .q_h_g_Detailwert_Check_Teillastwirkungsgrad_1)
            XML_Schreiben(XMLWriter, "H169", .q_h_g_Detailwert_Check_Teillastwirkungsgrad_2)
            XML_Schreiben(XMLWriter, "H170", .q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_1)
            XML_Schreiben(XMLWriter, "H171", .q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_2)
            XML_Schreiben(XMLWriter, "H172", .q_h_g_Detailwert_Jahresarbeitszahl_1)
            XML_Schreiben(XMLWriter, "H173", .q_h_g_Detailwert_Jahresarbeitszahl_2)
            XML_Schreiben(XMLWriter, "H174", .q_h_g_Detailwert_Check_Jahresarbeitszahl_1)
            XML_Schreiben(XMLWriter, "H175", .q_h_g_Detailwert_Check_Jahresarbeitszahl_2)
            XML_Schreiben(XMLWriter, "H176", .q_h_g_Detailwert_WP_Leistungsaufnahme_1)
            XML_Schreiben(XMLWriter, "H177", .q_h_g_Detailwert_WP_Leistungsaufnahme_2)
            XML_Schreiben(XMLWriter, "H178", .q_h_g_Detailwert_Check_WP_Leistungsaufnahme_1)
            XML_Schreiben(XMLWriter, "H179", .q_h_g_Detailwert_Check_WP_Leistungsaufnahme_2)
            ' Vorlauf and Ruecklauf are written only for generator 1. Their Checks follow two tags
            ' later, at H182 and H183.
            XML_Schreiben(XMLWriter, "H180", .q_h_g_Detailwert_Vorlauf_1)
            XML_Schreiben(XMLWriter, "H181", .q_h_g_Detailwert_Ruecklauf_1)
            XML_Schreiben(XMLWriter, "H182", .q_h_g_Detailwert_Check_Vorlauf_1)
            XML_Schreiben(XMLWriter, "H183", .q_h_g_Detailwert_Check_Ruecklauf_1)

        End With

        ' The ventilation section reads Lueftung at the same index. It has no group ranges like W
        ' and H: one run goes from L10 to L25, and another starts at L50.
        With VB_Allgemein.Wohnbau.Lueftung(Nummer)
            XML_Schreiben(XMLWriter, "L00", .Bezeichnung)
            XML_Schreiben(XMLWriter, "L01", .q_l_Anteil)

            XML_Schreiben(XMLWriter, "L10", .q_l_verfahren)
            XML_Schreiben(XMLWriter, "L11", .q_l_Abluftanlage)
            XML_Schreiben(XMLWriter, "L12", .q_l_WRG)
            XML_Schreiben(XMLWriter, "L13", .q_l_WP)
            XML_Schreiben(XMLWriter, "L14", .q_l_HR)
            XML_Schreiben(XMLWriter, "L15", .q_l_Anlagenluftwechsel)
            XML_Schreiben(XMLWriter, "L16", .q_l_Waermebereitstellungsgrad)
            XML_Schreiben(XMLWriter, "L17", .q_l_Versorgung)
            XML_Schreiben(XMLWriter, "L18", .q_l_Ventilator)
            XML_Schreiben(XMLWriter, "L19", .q_l_Auslegungstemperatur)
            XML_Schreiben(XMLWriter, "L20", .q_l_Waermeverlust)
            XML_Schreiben(XMLWriter, "L21", .q_l_Anordnung)
            XML_Schreiben(XMLWriter, "L22", .q_l_Regelung)
            XML_Schreiben(XMLWriter, "L23", .q_l_WP)
            XML_Schreiben(XMLWriter, "L24", .q_L_g_Energietraeger_WP)
            XML_Schreiben(XMLWriter, "L25", .q_L_g_Energietraeger_HR)
            ' L53 to L63 write the WRG (L53 to L55), WP (L56 to L59) and HR (L60 to L63) sets,
            ' each as q, e and HE values in that order. The WP and HR sets also add a Hersteller
            ' energy carrier.
            XML_Schreiben(XMLWriter, "L50", .FGT_Hersteller)
            XML_Schreiben(XMLWriter, "L51", .nA_Hersteller)
            XML_Schreiben(XMLWriter, "L52", .fG_Hersteller)
            XML_Schreiben(XMLWriter, "L53", .q_L_g_Hersteller_WRG)
            XML_Schreiben(XMLWriter, "L54", .e_L_g_Hersteller_WRG)
            XML_Schreiben(XMLWriter, "L55", .q_L_g_Hersteller_HE_WRG)
            XML_Schreiben(XMLWriter, "L56", .q_L_g_Hersteller_WP)
            XML_Schreiben(XMLWriter, "L57", .e_L_g_Hersteller_WP)
            XML_Schreiben(XMLWriter, "L58", .q_L_g_Hersteller_HE_WP)
            XML_Schreiben(XMLWriter, "L59", .q_L_g_Hersteller_Energietraeger_WP)
            XML_Schreiben(XMLWriter, "L60", .q_L_g_Hersteller_HR)
            XML_Schreiben(XMLWriter, "L61", .e_L_g_Hersteller_HR)
            XML_Schreiben(XMLWriter, "L62", .q_L_g_Hersteller_HE_HR)
            XML_Schreiben(XMLWriter, "L63", .q_L_g_Hersteller_Energietraeger_HR)
            XML_Schreiben(XMLWriter, "L64", .q_L_d_Hersteller)
            XML_Schreiben(XMLWriter, "L65", .q_L_d_Hersteller_HE)
            XML_Schreiben(XMLWriter, "L66", .q_L_ce_Hersteller)
            XML_Schreiben(XMLWriter, "L67", .q_L_ce_Hersteller_HE)
            XML_Schreiben(XMLWriter, "L68", .q_h_n_Hersteller)
            ' L69 and L70 are the Detailliert counterparts of L15 Anlagenluftwechsel and L16
            ' Waermebereitstellungsgrad.
            XML_Schreiben(XMLWriter, "L69", .q_l_Anlagenluftwechsel_Detailliert)
            XML_Schreiben(XMLWriter, "L70", .q_l_Waermebereitstellungsgrad_Detailliert)
            XML_Schreiben(XMLWriter, "L71", .q_l_Detail_Frostbetrieb_beruecksichtigt)
            XML_Schreiben(XMLWriter, "L72", .q_l_Detail_Schutz_Einfrieren)
            XML_Schreiben(XMLWriter, "L73", .q_l_Detail_Grenz_Temperatur)
            XML_Schreiben(XMLWriter, "L74", .q_l_Detail_Korrekturfaktor_Laufzeit_Ventilator)
            XML_Schreiben(XMLWriter, "L75", .q_l_Detail_Volumenbezogene_Ventilatorleistung)
            ' L76 is the Check for L75. The Check for L73 Grenz_Temperatur comes only at L80,
            ' after the Regelung pair L77/L78, and no L79 tag is written.
            XML_Schreiben(XMLWriter, "L76", .q_l_Detail_Volumenbezogene_Ventilatorleistung_Check)
            XML_Schreiben(XMLWriter, "L77", .q_l_Detail_Leistungsbedarf_Regelung_beruecksichtigt)
            XML_Schreiben(XMLWriter, "L78", .q_l_Detail_Leistungsbedarf_Regelung)
            XML_Schreiben(XMLWriter, "L80", .q_l_Detail_Grenz_Temperatur_Check)
            ' The ventilation detail name is the last element in the file, after all of the
            ' section's detail values.
            XML_Schreiben(XMLWriter, "L81", .q_l_Detail_Bezeichnung)
        End With


        ' Closes the Anlage4108 root. It must follow the last XML_Schreiben call, because anything
        ' written after it would fall outside the root and the document would no longer be
        ' well-formed.
        XMLWriter.WriteEndElement()
        ' Close flushes the buffered output and releases the file. Until it runs, the file on disk
        ' may be incomplete.
        XMLWriter.Close()

    End Sub

End Module
