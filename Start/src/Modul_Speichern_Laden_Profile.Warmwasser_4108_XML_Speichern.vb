' Saves one hot-water record from the shared VB_Allgemein.Wohnbau.Warmwasser collection into its
' own XML file. The single method opens an XmlTextWriter on the given path and writes a root
' element named Warmwasser4108. It then passes the writer, a short tag from W00 to W333, and one
' field of the selected record to XML_Schreiben for every field. Tags are grouped by number range:
' q_tw_d fields from W10, q_tw_s fields from W50, q_tw_g fields from W70, and detail values with
' their Check fields from W200 up.
Imports System.Xml

Partial Module Modul_Speichern_Laden_Profile

#Region "Warmwasser"

    ''' <summary>
    ''' Datei is the target path and Nummer selects the record. Nummer is declared as Single but is
    ''' only ever used as an index, after conversion by CInt.
    ''' </summary>
    Public Sub Warmwasser_4108_XML_Speichern(ByVal Datei As String, _
                                                    ByVal Nummer As Single)

        ' The XmlTextWriter(String, Encoding) constructor creates the file, or truncates an
        ' existing one, so an earlier save to the same path is replaced. Encoding.Default is the
        ' system's default encoding, and WriteStartDocument names that encoding in the XML
        ' declaration.
        Dim writer As New XmlTextWriter(Datei, System.Text.Encoding.Default)
        writer.WriteStartDocument()
        ' Every element that XML_Schreiben writes goes inside this root until WriteEndElement
        ' closes it.
        writer.WriteStartElement("Warmwasser4108")

        ' CInt rounds to the nearest integer and sends halves to the even one. So Nummer 2.4
        ' selects entry 2, 2.5 also selects entry 2, and 3.5 selects entry 4; fractions are not
        ' simply cut off.
        With VB_Allgemein.Wohnbau.Warmwasser(CInt(Nummer))

            ' Every call shares the same writer, so the elements appear inside the root in the
            ' order of these calls.
            XML_Schreiben(writer, "W00", .Bezeichnung)
            XML_Schreiben(writer, "W01", .q_tw_Anteil)

            ' W10 to W21 hold the q_tw_d fields. Numbers W22 to W49 are not used by this method.
            XML_Schreiben(writer, "W10", .q_tw_d_verfahren)
            XML_Schreiben(writer, "W11", .q_tw_d_system)
            XML_Schreiben(writer, "W12", .q_tw_d_Zirkulation)
            XML_Schreiben(writer, "W13", .q_tw_d_thermischer_huelle)
            XML_Schreiben(writer, "W14", .q_tw_d_Installationswand)
            XML_Schreiben(writer, "W15", .q_tw_d_system_pro_Strang)
            XML_Schreiben(writer, "W16", .q_tw_d_Bestand_Verteilsysteme_V)
            XML_Schreiben(writer, "W17", .q_tw_d_Bestand_Verteilsysteme_S)
            XML_Schreiben(writer, "W18", .q_tw_d_Bestand_Verteilsysteme_SL)
            XML_Schreiben(writer, "W19", .q_tw_d_Hersteller_Verlust)
            XML_Schreiben(writer, "W20", .q_tw_d_Hersteller_Gutschrift)
            XML_Schreiben(writer, "W21", .q_tw_d_Hersteller_Hilfsenergie)

            ' W50 to W57 hold the q_tw_s fields, starting with the flag for having no storage.
            XML_Schreiben(writer, "W50", .q_tw_s_kein_Speicher)
            XML_Schreiben(writer, "W51", .q_tw_s_verfahren)
            XML_Schreiben(writer, "W52", .q_tw_s_Speicherart)
            XML_Schreiben(writer, "W53", .q_tw_s_thermischer_huelle)
            XML_Schreiben(writer, "W54", .q_tw_s_Nachheizung)
            XML_Schreiben(writer, "W55", .q_tw_s_Hersteller_Verlust)
            XML_Schreiben(writer, "W56", .q_tw_s_Hersteller_Gutschrift)
            XML_Schreiben(writer, "W57", .q_tw_s_Hersteller_Hilfsenergie)

            ' W70 to W88 hold three parallel q_tw_g sets, one per generator index 1 to 3.
            ' Numbering runs by property, then by index: W71 to W73 are Erzeuger 1 to 3, W74 to
            ' W76 are Energietraeger 1 to 3, and so on up to W86 to W88.
            XML_Schreiben(writer, "W70", .q_tw_g_verfahren)
            XML_Schreiben(writer, "W71", .q_tw_g_Erzeuger_1)
            XML_Schreiben(writer, "W72", .q_tw_g_Erzeuger_2)
            XML_Schreiben(writer, "W73", .q_tw_g_Erzeuger_3)
            XML_Schreiben(writer, "W74", .q_tw_g_Energietraeger_1)
            XML_Schreiben(writer, "W75", .q_tw_g_Energietraeger_2)
            XML_Schreiben(writer, "W76", .q_tw_g_Energietraeger_3)
            XML_Schreiben(writer, "W77", .q_tw_g_Hersteller_Deckungsgrad_1)
            XML_Schreiben(writer, "W78", .q_tw_g_Hersteller_Deckungsgrad_2)
            XML_Schreiben(writer, "W79", .q_tw_g_Hersteller_Deckungsgrad_3)
            XML_Schreiben(writer, "W80", .q_tw_g_Hersteller_Aufwandszahl_1)
            XML_Schreiben(writer, "W81", .q_tw_g_Hersteller_Aufwandszahl_2)
            XML_Schreiben(writer, "W82", .q_tw_g_Hersteller_Aufwandszahl_3)
            XML_Schreiben(writer, "W83", .q_tw_g_Hersteller_Hilfsenergie_1)
            XML_Schreiben(writer, "W84", .q_tw_g_Hersteller_Hilfsenergie_2)
            XML_Schreiben(writer, "W85", .q_tw_g_Hersteller_Hilfsenergie_3)
            XML_Schreiben(writer, "W86", .q_tw_g_Hersteller_Energietraeger_1)
            XML_Schreiben(writer, "W87", .q_tw_g_Hersteller_Energietraeger_2)
            XML_Schreiben(writer, "W88", .q_tw_g_Hersteller_Energietraeger_3)
            ' After W88 the numbering jumps to W99. W99 to W102 hold settings that exist only for
            ' generator 2.
            XML_Schreiben(writer, "W99", .q_tw_g_Erz_2_Art)
            XML_Schreiben(writer, "W100", .q_tw_g_Erz_2_Kollektortyp)
            XML_Schreiben(writer, "W101", .q_tw_g_Erz_2_Neigung)
            XML_Schreiben(writer, "W102", .q_tw_g_Erz_2_Ausrichtung)

            ' W200 to W213 hold the q_tw_d detail values. Their Check fields follow at W214 to
            ' W227 in the same order, so each pair is 14 apart; for example, W203
            ' Horizontal_Waermedurchgangskoeffizient pairs with W217.
            XML_Schreiben(writer, "W200", .q_tw_d_Detailwert_Leistungsaufnahme)
            XML_Schreiben(writer, "W201", .q_tw_d_Detailwert_Laufzeit)
            XML_Schreiben(writer, "W202", .q_tw_d_Detailwert_Horizontal_Laenge)
            XML_Schreiben(writer, "W203", .q_tw_d_Detailwert_Horizontal_Waermedurchgangskoeffizient)
            XML_Schreiben(writer, "W204", .q_tw_d_Detailwert_Horizontal_Umgebungstemperatur)
            XML_Schreiben(writer, "W205", .q_tw_d_Detailwert_Horizontal_Waermeverlustfaktor)
            XML_Schreiben(writer, "W206", .q_tw_d_Detailwert_Strangleitung_Laenge)
            XML_Schreiben(writer, "W207", .q_tw_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient)
            XML_Schreiben(writer, "W208", .q_tw_d_Detailwert_Strangleitung_Umgebungstemperatur)
            XML_Schreiben(writer, "W209", .q_tw_d_Detailwert_Strangleitung_Waermeverlustfaktor)
            XML_Schreiben(writer, "W210", .q_tw_d_Detailwert_Stichleitung_Laenge)
            XML_Schreiben(writer, "W211", .q_tw_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient)
            XML_Schreiben(writer, "W212", .q_tw_d_Detailwert_Stichleitung_Umgebungstemperatur)
            XML_Schreiben(writer, "W213", .q_tw_d_Detailwert_Stichleitung_Waermeverlustfaktor)

            ' The Check block must keep the exact order of the value block above it, or the fixed
            ' offset of 14 between a value and its check no longer holds.
            XML_Schreiben(writer, "W214", .q_tw_d_Detailwert_Check_Leistungsaufnahme)
            XML_Schreiben(writer, "W215", .q_tw_d_Detailwert_Check_Laufzeit)
            XML_Schreiben(writer, "W216", .q_tw_d_Detailwert_Check_Horizontal_Laenge)
            XML_Schreiben(writer, "W217", .q_tw_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient)
            XML_Schreiben(writer, "W218", .q_tw_d_Detailwert_Check_Horizontal_Umgebungstemperatur)
            XML_Schreiben(writer, "W219", .q_tw_d_Detailwert_Check_Horizontal_Waermeverlustfaktor)
            XML_Schreiben(writer, "W220", .q_tw_d_Detailwert_Check_Strangleitung_Laenge)
            XML_Schreiben(writer, "W221", .q_tw_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient)
            XML_Schreiben(writer, "W222", .q_tw_d_Detailwert_Check_Strangleitung_Umgebungstemperatur)
            XML_Schreiben(writer, "W223", .q_tw_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor)
            XML_Schreiben(writer, "W224", .q_tw_d_Detailwert_Check_Stichleitung_Laenge)
            XML_Schreiben(writer, "W225", .q_tw_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient)
            XML_Schreiben(writer, "W226", .q_tw_d_Detailwert_Check_Stichleitung_Umgebungstemperatur)
            XML_Schreiben(writer, "W227", .q_tw_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor)

            ' W249, the storage detail label, has no check counterpart. W250 to W253 pair with
            ' W254 to W257 at an offset of 4; for example, W251 Speicherinhalt_Hauptteil pairs
            ' with W255.
            XML_Schreiben(writer, "W249", .q_tw_s_Detailwert_Bezeichnung)
            XML_Schreiben(writer, "W250", .q_tw_s_Detailwert_Bereitschaftswaermeverlust)
            XML_Schreiben(writer, "W251", .q_tw_s_Detailwert_Speicherinhalt_Hauptteil)
            XML_Schreiben(writer, "W252", .q_tw_s_Detailwert_Speicherinhalt_Solarteil)
            XML_Schreiben(writer, "W253", .q_tw_s_Detailwert_Nennleistungsaufnahme_Pumpe)

            XML_Schreiben(writer, "W254", .q_tw_s_Detailwert_Check_Bereitschaftswaermeverlust)
            XML_Schreiben(writer, "W255", .q_tw_s_Detailwert_Check_Speicherinhalt_Hauptteil)
            XML_Schreiben(writer, "W256", .q_tw_s_Detailwert_Check_Speicherinhalt_Solarteil)
            XML_Schreiben(writer, "W257", .q_tw_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe)

            ' Detail values for generator 1 use W300 to W307. Their checks use W308 to W315 at an
            ' offset of 8; for example, W305 Jahresarbeitszahl pairs with W313.
            XML_Schreiben(writer, "W300", .q_tw_g_Erz_1_Detailwert_Kesselnennwaermeleistung)
            XML_Schreiben(writer, "W301", .q_tw_g_Erz_1_Detailwert_Kesselwirkungsgrad)
            XML_Schreiben(writer, "W302", .q_tw_g_Erz_1_Detailwert_Bereitschaftswaermeverlust)
            XML_Schreiben(writer, "W303", .q_tw_g_Erz_1_Detailwert_Kesselleistungsaufnahme)
            XML_Schreiben(writer, "W304", .q_tw_g_Erz_1_Detailwert_Erzeugerwirkungsgrad)
            XML_Schreiben(writer, "W305", .q_tw_g_Erz_1_Detailwert_Jahresarbeitszahl)
            XML_Schreiben(writer, "W306", .q_tw_g_Erz_1_Detailwert_Leistungszahl)
            XML_Schreiben(writer, "W307", .q_tw_g_Erz_1_Detailwert_Bezugswassertemperatur)

            XML_Schreiben(writer, "W308", .q_tw_g_Erz_1_Detailwert_Check_Kesselnennwaermeleistung)
            XML_Schreiben(writer, "W309", .q_tw_g_Erz_1_Detailwert_Check_Kesselwirkungsgrad)
            XML_Schreiben(writer, "W310", .q_tw_g_Erz_1_Detailwert_Check_Bereitschaftswaermeverlust)
            XML_Schreiben(writer, "W311", .q_tw_g_Erz_1_Detailwert_Check_Kesselleistungsaufnahme)
            XML_Schreiben(writer, "W312", .q_tw_g_Erz_1_Detailwert_Check_Erzeugerwirkungsgrad)
            XML_Schreiben(writer, "W313", .q_tw_g_Erz_1_Detailwert_Check_Jahresarbeitszahl)
            XML_Schreiben(writer, "W314", .q_tw_g_Erz_1_Detailwert_Check_Leistungszahl)
            XML_Schreiben(writer, "W315", .q_tw_g_Erz_1_Detailwert_Check_Bezugswassertemperatur)

            ' Detail values for generator 2 use W316 to W322. Their checks use W323 to W329 at an
            ' offset of 7; for example, W319 Koeffizient_k1 pairs with W326.
            XML_Schreiben(writer, "W316", .q_tw_g_Erz_2_Detailwert_Kollektorflaeche)
            XML_Schreiben(writer, "W317", .q_tw_g_Erz_2_Detailwert_Rohrlaenge)
            XML_Schreiben(writer, "W318", .q_tw_g_Erz_2_Detailwert_Konversionsfaktor)
            XML_Schreiben(writer, "W319", .q_tw_g_Erz_2_Detailwert_Koeffizient_k1)
            XML_Schreiben(writer, "W320", .q_tw_g_Erz_2_Detailwert_Koeffizient_k2)
            XML_Schreiben(writer, "W321", .q_tw_g_Erz_2_Detailwert_Waermekapazitaet)
            XML_Schreiben(writer, "W322", .q_tw_g_Erz_2_Detailwert_Einstrahlk_IAM_50)

            XML_Schreiben(writer, "W323", .q_tw_g_Erz_2_Detailwert_Check_Kollektorflaeche)
            XML_Schreiben(writer, "W324", .q_tw_g_Erz_2_Detailwert_Check_Rohrlaenge)
            XML_Schreiben(writer, "W325", .q_tw_g_Erz_2_Detailwert_Check_Konversionsfaktor)
            XML_Schreiben(writer, "W326", .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k1)
            XML_Schreiben(writer, "W327", .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k2)
            XML_Schreiben(writer, "W328", .q_tw_g_Erz_2_Detailwert_Check_Waermekapazitaet)
            XML_Schreiben(writer, "W329", .q_tw_g_Erz_2_Detailwert_Check_Einstrahlk_IAM_50)

            ' Generator 3 has a single detail value, and its check sits right next to it.
            XML_Schreiben(writer, "W330", .q_tw_g_Erz_3_Detailwert_Deckungsanteil)
            XML_Schreiben(writer, "W331", .q_tw_g_Erz_3_Detailwert_Check_Deckungsanteil)

            ' The detail labels for generators 1 and 2 take the highest tags, after all the
            ' numeric blocks, not beside their own groups. Generator 3 has no label here.
            XML_Schreiben(writer, "W332", .q_tw_g_Erz_1_Detailwert_Bezeichnung)
            XML_Schreiben(writer, "W333", .q_tw_g_Erz_2_Detailwert_Bezeichnung)

        End With


        ' This closes the Warmwasser4108 root. It has to come after the last XML_Schreiben call,
        ' because any element written after it would sit outside the single root.
        writer.WriteEndElement()
        ' Close flushes buffered output to the file and releases it. Until this runs, the file may
        ' be incomplete and stay open.
        writer.Close()

    End Sub

#End Region

End Module
