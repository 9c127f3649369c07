' Writes one heating entry from VB_Allgemein.Wohnbau.Heizung to an XML file, one child element per
' field under a single root element. Each element carries a short code from H00 to H183 instead of
' the field name, so the code is the only link between a stored value and its field. Reusing or
' renumbering a code changes what existing files mean to any reader of them. Non-text fields are
' turned into text with CStr, so their written form follows the current culture of the running
' thread.
Imports C1.Win.C1FlexGrid
Imports System.Windows.Forms
Imports System.Xml

Partial Module Modul_Speichern_Laden_Profile


    ''' <summary>
    ''' Datei is the target path, which is created or overwritten. Nummer selects the entry through
    ''' CInt, which rounds half to even, so 1.5 and 2.5 both select entry 2. The file is opened
    ''' before the entry is looked up, so an index outside the collection throws after the target
    ''' file already exists.
    ''' </summary>
    Public Sub Heizung_4108_XML_Speichern(Datei As String, Nummer As Single)
        Dim r As XmlTextWriter
        ' Encoding.Default is the machine's ANSI code page on .NET Framework, so umlauts in the
        ' text fields are stored as that code page's bytes. No Formatting is set, so all elements
        ' end up on one line.
        r = New XmlTextWriter(Datei, System.Text.Encoding.Default)
        ' Writes the XML declaration, including the name of the encoding chosen above.
        r.WriteStartDocument()
        ' Root element that encloses every field element. It stays open until WriteEndElement at
        ' the end of the method.
        r.WriteStartElement("Heizung4108")

        ' CInt converts the Single index before the array access, as described for the parameter.
        With VB_Allgemein.Wohnbau.Heizung(CInt(Nummer))
            ' Each call passes the writer, the element code and the value as text. Bezeichnung is
            ' passed without CStr because it is already handed over as text.
            XML_Schreiben(r, "H00", .Bezeichnung)
            ' CStr formats by the current culture. Under a German culture a value of 0.5 becomes
            ' "0,5", while a Boolean becomes "True" or "False". Reading the file back under a
            ' different culture can therefore misparse the numbers.
            XML_Schreiben(r, "H01", CStr(.q_h_Anteil))
            ' Codes are grouped by tens per section, with unused numbers between the groups. H10
            ' to H16 hold the ce fields, H20 to H32 the d fields, H50 to H56 the s fields and H70
            ' to H93 the g fields.
            XML_Schreiben(r, "H10", CStr(.q_h_ce_verfahren))
            XML_Schreiben(r, "H11", CStr(.q_h_ce_Uebergabesystem))
            XML_Schreiben(r, "H12", CStr(.q_h_ce_Regelung))
            XML_Schreiben(r, "H13", CStr(.q_h_ce_Anordnung))
            XML_Schreiben(r, "H14", CStr(.q_h_ce_Ventilator))
            XML_Schreiben(r, "H15", CStr(.q_h_ce_Hersteller_Verlust))
            XML_Schreiben(r, "H16", CStr(.q_h_ce_Hersteller_Hilfsenergie))
            XML_Schreiben(r, "H20", CStr(.q_h_d_verfahren))
            XML_Schreiben(r, "H21", CStr(.q_h_d_Versorgung))
            XML_Schreiben(r, "H22", CStr(.q_h_d_Verteilung))
            XML_Schreiben(r, "H23", CStr(.q_h_d_Verteilungsstraenge))
            XML_Schreiben(r, "H24", CStr(.q_h_d_Systemtemperatur))
            XML_Schreiben(r, "H25", CStr(.q_h_d_Pumpenregelung_Art))
            XML_Schreiben(r, "H26", CStr(.q_h_d_Bestand_Baujahr_Umwaelzpumpe))
            XML_Schreiben(r, "H27", CStr(.q_h_d_Bestand_Zustand_Verteilung))
            XML_Schreiben(r, "H28", CStr(.q_h_d_Bestand_Verteilsysteme_V))
            XML_Schreiben(r, "H29", CStr(.q_h_d_Bestand_Verteilsysteme_S))
            XML_Schreiben(r, "H30", CStr(.q_h_d_Bestand_Verteilsysteme_SL))
            XML_Schreiben(r, "H31", CStr(.q_h_d_Hersteller_Verlust))
            XML_Schreiben(r, "H32", CStr(.q_h_d_Hersteller_Hilfsenergie))
            ' The storage group starts at H50, leaving H33 to H49 unused.
            XML_Schreiben(r, "H50", CStr(.q_h_s_kein_Speicher))
            XML_Schreiben(r, "H51", CStr(.q_h_s_verfahren))
            XML_Schreiben(r, "H52", CStr(.q_h_s_Aufstellung))
            XML_Schreiben(r, "H53", CStr(.q_h_s_Systemtemperatur))
            XML_Schreiben(r, "H54", CStr(.q_h_s_Pufferspeicher))
            XML_Schreiben(r, "H55", CStr(.q_h_s_Hersteller_Verlust))
            XML_Schreiben(r, "H56", CStr(.q_h_s_Hersteller_Hilfsenergie))
            XML_Schreiben(r, "H70", CStr(.q_h_g_verfahren))
            XML_Schreiben(r, "H71", CStr(.q_h_g_Raumluftunabhaengige_Betriebsweise))
            XML_Schreiben(r, "H72", CStr(.q_h_g_Erzeuger_1))
            XML_Schreiben(r, "H73", CStr(.q_h_g_Erzeuger_2))
            XML_Schreiben(r, "H74", CStr(.q_h_g_Erzeuger_3))
            XML_Schreiben(r, "H75", CStr(.q_h_g_Energietraeger_1))
            XML_Schreiben(r, "H76", CStr(.q_h_g_Energietraeger_2))
            XML_Schreiben(r, "H77", CStr(.q_h_g_Berechnung_Deckungsanteil_2))
            XML_Schreiben(r, "H78", CStr(.q_h_g_Bivalenztemperatur_2))
            XML_Schreiben(r, "H79", CStr(.q_h_g_Deckungsanteil_2))
            XML_Schreiben(r, "H80", CStr(.q_h_g_Energietraeger_3))
            XML_Schreiben(r, "H81", CStr(.q_h_g_Deckungsanteil_3))
            ' The Hersteller values for the three generators come in triples: H82 to H84
            ' Deckungsgrad, H85 to H87 Aufwandszahl, H88 to H90 Hilfsenergie and H91 to H93
            ' Energietraeger.
            XML_Schreiben(r, "H82", CStr(.q_h_g_Hersteller_Deckungsgrad_1))
            XML_Schreiben(r, "H83", CStr(.q_h_g_Hersteller_Deckungsgrad_2))
            XML_Schreiben(r, "H84", CStr(.q_h_g_Hersteller_Deckungsgrad_3))
            XML_Schreiben(r, "H85", CStr(.q_h_g_Hersteller_Aufwandszahl_1))
            XML_Schreiben(r, "H86", CStr(.q_h_g_Hersteller_Aufwandszahl_2))
            XML_Schreiben(r, "H87", CStr(.q_h_g_Hersteller_Aufwandszahl_3))
            XML_Schreiben(r, "H88", CStr(.q_h_g_Hersteller_Hilfsenergie_1))
            XML_Schreiben(r, "H89", CStr(.q_h_g_Hersteller_Hilfsenergie_2))
            XML_Schreiben(r, "H90", CStr(.q_h_g_Hersteller_Hilfsenergie_3))
            XML_Schreiben(r, "H91", CStr(.q_h_g_Hersteller_Energietraeger_1))
            XML_Schreiben(r, "H92", CStr(.q_h_g_Hersteller_Energietraeger_2))
            XML_Schreiben(r, "H93", CStr(.q_h_g_Hersteller_Energietraeger_3))
            ' The distribution detail values H100 to H113 are followed by their Check counterparts
            ' in the same order, so a Check code is the value code plus 14. For example, H100
            ' Leistungsaufnahme pairs with H114 and H113 Stichleitung_Waermeverlustfaktor pairs
            ' with H127.
            XML_Schreiben(r, "H100", CStr(.q_h_d_Detailwert_Leistungsaufnahme))
            XML_Schreiben(r, "H101", CStr(.q_h_d_Detailwert_Laufzeit))
            XML_Schreiben(r, "H102", CStr(.q_h_d_Detailwert_Horizontal_Laenge))
            XML_Schreiben(r, "H103", CStr(.q_h_d_Detailwert_Horizontal_Waermedurchgangskoeffizient))
            XML_Schreiben(r, "H104", CStr(.q_h_d_Detailwert_Horizontal_Umgebungstemperatur))
            XML_Schreiben(r, "H105", CStr(.q_h_d_Detailwert_Horizontal_Waermeverlustfaktor))
            XML_Schreiben(r, "H106", CStr(.q_h_d_Detailwert_Strangleitung_Laenge))
            XML_Schreiben(r, "H107", CStr(.q_h_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient))
            XML_Schreiben(r, "H108", CStr(.q_h_d_Detailwert_Strangleitung_Umgebungstemperatur))
            XML_Schreiben(r, "H109", CStr(.q_h_d_Detailwert_Strangleitung_Waermeverlustfaktor))
            XML_Schreiben(r, "H110", CStr(.q_h_d_Detailwert_Stichleitung_Laenge))
            XML_Schreiben(r, "H111", CStr(.q_h_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient))
            XML_Schreiben(r, "H112", CStr(.q_h_d_Detailwert_Stichleitung_Umgebungstemperatur))
            XML_Schreiben(r, "H113", CStr(.q_h_d_Detailwert_Stichleitung_Waermeverlustfaktor))
            XML_Schreiben(r, "H114", CStr(.q_h_d_Detailwert_Check_Leistungsaufnahme))
            XML_Schreiben(r, "H115", CStr(.q_h_d_Detailwert_Check_Laufzeit))
            XML_Schreiben(r, "H116", CStr(.q_h_d_Detailwert_Check_Horizontal_Laenge))
            XML_Schreiben(r, "H117", CStr(.q_h_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient))
            XML_Schreiben(r, "H118", CStr(.q_h_d_Detailwert_Check_Horizontal_Umgebungstemperatur))
            XML_Schreiben(r, "H119", CStr(.q_h_d_Detailwert_Check_Horizontal_Waermeverlustfaktor))
            XML_Schreiben(r, "H120", CStr(.q_h_d_Detailwert_Check_Strangleitung_Laenge))
            XML_Schreiben(r, "H121", CStr(.q_h_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient))
            XML_Schreiben(r, "H122", CStr(.q_h_d_Detailwert_Check_Strangleitung_Umgebungstemperatur))
            XML_Schreiben(r, "H123", CStr(.q_h_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor))
            XML_Schreiben(r, "H124", CStr(.q_h_d_Detailwert_Check_Stichleitung_Laenge))
            XML_Schreiben(r, "H125", CStr(.q_h_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient))
            XML_Schreiben(r, "H126", CStr(.q_h_d_Detailwert_Check_Stichleitung_Umgebungstemperatur))
            XML_Schreiben(r, "H127", CStr(.q_h_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor))
            ' H139 is the storage detail name and is text, so no CStr is applied. Values H140 to
            ' H142 pair with Check codes H143 to H145, an offset of 3.
            XML_Schreiben(r, "H139", .q_h_s_Detailwert_Bezeichnung)
            XML_Schreiben(r, "H140", CStr(.q_h_s_Detailwert_Bereitschaftswaermeverlust))
            XML_Schreiben(r, "H141", CStr(.q_h_s_Detailwert_Speicherinhalt_Hauptteil))
            XML_Schreiben(r, "H142", CStr(.q_h_s_Detailwert_Nennleistungsaufnahme_Pumpe))
            XML_Schreiben(r, "H143", CStr(.q_h_s_Detailwert_Check_Bereitschaftswaermeverlust))
            XML_Schreiben(r, "H144", CStr(.q_h_s_Detailwert_Check_Speicherinhalt_Hauptteil))
            XML_Schreiben(r, "H145", CStr(.q_h_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe))
            ' The generator detail fields alternate between generator 1 and generator 2. Values
            ' H160 to H165 pair with Check codes H166 to H171, an offset of 6. Jahresarbeitszahl
            ' (H172/H173) pairs with H174/H175, and WP_Leistungsaufnahme (H176/H177) pairs with
            ' H178/H179.
            XML_Schreiben(r, "H158", .q_h_g_Detailwert_Bezeichnung_1)
            XML_Schreiben(r, "H159", .q_h_g_Detailwert_Bezeichnung_2)
            XML_Schreiben(r, "H160", CStr(.q_h_g_Detailwert_Nennwaermeleistung_1))
            XML_Schreiben(r, "H161", CStr(.q_h_g_Detailwert_Nennwaermeleistung_2))
            XML_Schreiben(r, "H162", CStr(.q_h_g_Detailwert_Teillastwirkungsgrad_1))
            XML_Schreiben(r, "H163", CStr(.q_h_g_Detailwert_Teillastwirkungsgrad_2))
            XML_Schreiben(r, "H164", CStr(.q_h_g_Detailwert_Bereitschaftswaermeverlust_1))
            XML_Schreiben(r, "H165", CStr(.q_h_g_Detailwert_Bereitschaftswaermeverlust_2))
            XML_Schreiben(r, "H166", CStr(.q_h_g_Detailwert_Check_Nennwaermeleistung_1))
            XML_Schreiben(r, "H167", CStr(.q_h_g_Detailwert_Check_Nennwaermeleistung_2))
            XML_Schreiben(r, "H168", CStr(.q_h_g_Detailwert_Check_Teillastwirkungsgrad_1))
            XML_Schreiben(r, "H169", CStr(.q_h_g_Detailwert_Check_Teillastwirkungsgrad_2))
            XML_Schreiben(r, "H170", CStr(.q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_1))
            XML_Schreiben(r, "H171", CStr(.q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_2))
            XML_Schreiben(r, "H172", CStr(.q_h_g_Detailwert_Jahresarbeitszahl_1))
            XML_Schreiben(r, "H173", CStr(.q_h_g_Detailwert_Jahresarbeitszahl_2))
            XML_Schreiben(r, "H174", CStr(.q_h_g_Detailwert_Check_Jahresarbeitszahl_1))
            XML_Schreiben(r, "H175", CStr(.q_h_g_Detailwert_Check_Jahresarbeitszahl_2))
            XML_Schreiben(r, "H176", CStr(.q_h_g_Detailwert_WP_Leistungsaufnahme_1))
            XML_Schreiben(r, "H177", CStr(.q_h_g_Detailwert_WP_Leistungsaufnahme_2))
            XML_Schreiben(r, "H178", CStr(.q_h_g_Detailwert_Check_WP_Leistungsaufnahme_1))
            XML_Schreiben(r, "H179", CStr(.q_h_g_Detailwert_Check_WP_Leistungsaufnahme_2))
            ' Vorlauf and Ruecklauf are stored only for generator 1, with their Check flags
            ' following at H182 and H183.
            XML_Schreiben(r, "H180", CStr(.q_h_g_Detailwert_Vorlauf_1))
            XML_Schreiben(r, "H181", CStr(.q_h_g_Detailwert_Ruecklauf_1))
            XML_Schreiben(r, "H182", CStr(.q_h_g_Detailwert_Check_Vorlauf_1))
            XML_Schreiben(r, "H183", CStr(.q_h_g_Detailwert_Check_Ruecklauf_1))
        End With

        ' Closes the root element opened before the With block.
        r.WriteEndElement()
        ' Close flushes the buffered output and releases the file. Without it the end of the
        ' document may never reach the disk and the file stays locked.
        r.Close()

    End Sub

End Module
