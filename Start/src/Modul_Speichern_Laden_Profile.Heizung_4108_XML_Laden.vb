' Reads one heating profile from an XML file and copies each element's text into the matching
' field of the entry selected by Nummer in VB_Allgemein.Wohnbau.Heizung. The reader walks the file
' forward once. Each start element records its name, and the next non-empty text node is routed by
' a Select Case on that name to one field. Codes not listed in the Select Case, and elements
' without text, leave the entry's fields untouched, so values set earlier survive. Any exception
' ends the load silently after the reader is closed, keeping whatever fields were already written.
Imports System.Xml
Partial Module Modul_Speichern_Laden_Profile

    ''' <summary>
    ''' Datei is the path handed to XmlTextReader, and Nummer picks the entry in
    ''' VB_Allgemein.Wohnbau.Heizung that receives the values. Nothing is returned, so the result is
    ''' only visible through that shared entry.
    ''' </summary>
    Public Sub Heizung_4108_XML_Laden(Datei As String, Nummer As Single) '18599
        ' Declared outside the Try so the Catch can still reach it and close the file when reading
        ' fails partway.
        Dim reader As XmlReader = Nothing

        ' The Try covers opening, reading and every field assignment, so a malformed file, a
        ' failed conversion or an invalid Nummer all end in the Catch.
        Try

            ' Objektbezeichnung
            Dim Typ As Single = -1
            ' Name holds the most recently opened child element's name and is not cleared on end
            ' tags, so each text node is attributed to the last start element seen before it.
            Dim Name As String = ""
            ' Bezeichnung carries the raw text of the current node. Where a target field is not a
            ' string, the text is converted on assignment, and text that cannot be converted
            ' throws, which ends the load through the Catch.
            Dim Bezeichnung As String = ""
            ' Setting XmlResolver to Nothing stops the reader from fetching external DTDs or
            ' entities that the file may reference.
            reader = New XmlTextReader(Datei) With {.XmlResolver = Nothing}

            ' Parse the file.
            With reader
                ' Read advances one node at a time in document order and returns False at the end
                ' of the file, which ends the loop.
                While (reader.Read())
                    ' Only Element and Text nodes have any effect. With XmlTextReader, whitespace
                    ' between tags is reported as Whitespace rather than Text, so indentation
                    ' never overwrites a value; comments, CDATA and end tags also fall through.
                    Select Case reader.NodeType
                        Case XmlNodeType.Element
                            ' The root element Heizung4108 is handled separately so that its name
                            ' never becomes the routing key for text.
                            If reader.Name = "Heizung4108" Then
                                If reader.AttributeCount > 0 Then
                                    While reader.MoveToNextAttribute
                                        ' MoveToNextAttribute steps through the attributes in
                                        ' order, so the last attribute's value is the one Typ
                                        ' keeps. Assigning the string to a Single converts it, and
                                        ' a non-numeric attribute throws here before any field is
                                        ' loaded.
                                        Typ = reader.Value
                                    End While
                                End If
                            Else
                                If reader.Name <> "" Then
                                    ' Example: for <H24>70/55</H24>, Name becomes "H24" here, and
                                    ' the following text node "70/55" is routed to
                                    ' q_h_d_Systemtemperatur below.
                                    Name = reader.Name
                                End If
                            End If

                        ' Because Name is never reset, text that sits directly in the root after a
                        ' child's end tag is still written to that child's field.
                        Case XmlNodeType.Text
                            ' An empty element such as <H24/> produces no Text node at all, so its
                            ' field keeps the value it had before loading.
                            If reader.Value <> "" Then
                                Bezeichnung = reader.Value
                                ' The entry is looked up again for every text node. If Heizung is
                                ' indexed by an integer, the Single Nummer is rounded with
                                ' banker's rounding on the way, so 2.5 selects entry 2 and 3.5
                                ' selects entry 4.
                                With VB_Allgemein.Wohnbau.Heizung(Nummer)
                                    ' Names that match no Case, including the unused gaps such as
                                    ' H33 to H49 or H128 to H138, are skipped without error.
                                    Select Case Name

                                        ' Codes are grouped by field prefix: H00 and H01 for the
                                        ' entry itself, H10–H16 for q_h_ce, H20–H32 and H100–H127
                                        ' for q_h_d, H50–H56 and H139–H145 for q_h_s, and H70–H93
                                        ' and H158–H183 for q_h_g. Adding a field needs a code not
                                        ' already used here.
                                        Case "H00" : .Bezeichnung = Bezeichnung
                                        Case "H01" : .q_h_Anteil = Bezeichnung

                                        Case "H10" : .q_h_ce_verfahren = Bezeichnung
                                        Case "H11" : .q_h_ce_Uebergabesystem = Bezeichnung
                                        Case "H12" : .q_h_ce_Regelung = Bezeichnung
                                        Case "H13" : .q_h_ce_Anordnung = Bezeichnung
                                        Case "H14" : .q_h_ce_Ventilator = Bezeichnung
                                        Case "H15" : .q_h_ce_Hersteller_Verlust = Bezeichnung
                                        Case "H16" : .q_h_ce_Hersteller_Hilfsenergie = Bezeichnung

                                        Case "H20" : .q_h_d_verfahren = Bezeichnung
                                        Case "H21" : .q_h_d_Versorgung = Bezeichnung
                                        Case "H22" : .q_h_d_Verteilung = Bezeichnung
                                        Case "H23" : .q_h_d_Verteilungsstraenge = Bezeichnung
                                        Case "H24" : .q_h_d_Systemtemperatur = Bezeichnung
                                        Case "H25" : .q_h_d_Pumpenregelung_Art = Bezeichnung
                                        Case "H26" : .q_h_d_Bestand_Baujahr_Umwaelzpumpe = Bezeichnung
                                        Case "H27" : .q_h_d_Bestand_Zustand_Verteilung = Bezeichnung
                                        Case "H28" : .q_h_d_Bestand_Verteilsysteme_V = Bezeichnung
                                        Case "H29" : .q_h_d_Bestand_Verteilsysteme_S = Bezeichnung
                                        Case "H30" : .q_h_d_Bestand_Verteilsysteme_SL = Bezeichnung
                                        Case "H31" : .q_h_d_Hersteller_Verlust = Bezeichnung
                                        Case "H32" : .q_h_d_Hersteller_Hilfsenergie = Bezeichnung

                                        Case "H50" : .q_h_s_kein_Speicher = Bezeichnung
                                        Case "H51" : .q_h_s_verfahren = Bezeichnung
                                        Case "H52" : .q_h_s_Aufstellung = Bezeichnung
                                        Case "H53" : .q_h_s_Systemtemperatur = Bezeichnung
                                        Case "H54" : .q_h_s_Pufferspeicher = Bezeichnung
                                        Case "H55" : .q_h_s_Hersteller_Verlust = Bezeichnung
                                        Case "H56" : .q_h_s_Hersteller_Hilfsenergie = Bezeichnung

                                        Case "H70" : .q_h_g_verfahren = Bezeichnung
                                        Case "H71" : .q_h_g_Raumluftunabhaengige_Betriebsweise = Bezeichnung
                                        Case "H72" : .q_h_g_Erzeuger_1 = Bezeichnung
                                        Case "H73" : .q_h_g_Erzeuger_2 = Bezeichnung
                                        Case "H74" : .q_h_g_Erzeuger_3 = Bezeichnung
                                        Case "H75" : .q_h_g_Energietraeger_1 = Bezeichnung
                                        Case "H76" : .q_h_g_Energietraeger_2 = Bezeichnung
                                        Case "H77" : .q_h_g_Berechnung_Deckungsanteil_2 = Bezeichnung
                                        Case "H78" : .q_h_g_Bivalenztemperatur_2 = Bezeichnung
                                        Case "H79" : .q_h_g_Deckungsanteil_2 = Bezeichnung
                                        Case "H80" : .q_h_g_Energietraeger_3 = Bezeichnung
                                        Case "H81" : .q_h_g_Deckungsanteil_3 = Bezeichnung
                                        Case "H82" : .q_h_g_Hersteller_Deckungsgrad_1 = Bezeichnung
                                        Case "H83" : .q_h_g_Hersteller_Deckungsgrad_2 = Bezeichnung
                                        Case "H84" : .q_h_g_Hersteller_Deckungsgrad_3 = Bezeichnung
                                        Case "H85" : .q_h_g_Hersteller_Aufwandszahl_1 = Bezeichnung
                                        Case "H86" : .q_h_g_Hersteller_Aufwandszahl_2 = Bezeichnung
                                        Case "H87" : .q_h_g_Hersteller_Aufwandszahl_3 = Bezeichnung
                                        Case "H88" : .q_h_g_Hersteller_Hilfsenergie_1 = Bezeichnung
                                        Case "H89" : .q_h_g_Hersteller_Hilfsenergie_2 = Bezeichnung
                                        Case "H90" : .q_h_g_Hersteller_Hilfsenergie_3 = Bezeichnung
                                        Case "H91" : .q_h_g_Hersteller_Energietraeger_1 = Bezeichnung
                                        Case "H92" : .q_h_g_Hersteller_Energietraeger_2 = Bezeichnung
                                        Case "H93" : .q_h_g_Hersteller_Energietraeger_3 = Bezeichnung

                                        ' Detail values H100–H113 pair with their Check fields
                                        ' H114–H127 at an offset of 14; for example, H102
                                        ' Horizontal_Laenge matches H116 Check_Horizontal_Laenge.
                                        Case "H100" : .q_h_d_Detailwert_Leistungsaufnahme = Bezeichnung
                                        Case "H101" : .q_h_d_Detailwert_Laufzeit = Bezeichnung

                                        Case "H102" : .q_h_d_Detailwert_Horizontal_Laenge = Bezeichnung
                                        Case "H103" : .q_h_d_Detailwert_Horizontal_Waermedurchgangskoeffizient = Bezeichnung
                                        Case "H104" : .q_h_d_Detailwert_Horizontal_Umgebungstemperatur = Bezeichnung
                                        Case "H105" : .q_h_d_Detailwert_Horizontal_Waermeverlustfaktor = Bezeichnung

                                        Case "H106" : .q_h_d_Detailwert_Strangleitung_Laenge = Bezeichnung
                                        Case "H107" : .q_h_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient = Bezeichnung
                                        Case "H108" : .q_h_d_Detailwert_Strangleitung_Umgebungstemperatur = Bezeichnung
                                        Case "H109" : .q_h_d_Detailwert_Strangleitung_Waermeverlustfaktor = Bezeichnung

                                        Case "H110" : .q_h_d_Detailwert_Stichleitung_Laenge = Bezeichnung
                                        Case "H111" : .q_h_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient = Bezeichnung
                                        Case "H112" : .q_h_d_Detailwert_Stichleitung_Umgebungstemperatur = Bezeichnung
                                        Case "H113" : .q_h_d_Detailwert_Stichleitung_Waermeverlustfaktor = Bezeichnung

                                        Case "H114" : .q_h_d_Detailwert_Check_Leistungsaufnahme = Bezeichnung
                                        Case "H115" : .q_h_d_Detailwert_Check_Laufzeit = Bezeichnung

                                        Case "H116" : .q_h_d_Detailwert_Check_Horizontal_Laenge = Bezeichnung
                                        Case "H117" : .q_h_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient = Bezeichnung
                                        Case "H118" : .q_h_d_Detailwert_Check_Horizontal_Umgebungstemperatur = Bezeichnung
                                        Case "H119" : .q_h_d_Detailwert_Check_Horizontal_Waermeverlustfaktor = Bezeichnung

                                        Case "H120" : .q_h_d_Detailwert_Check_Strangleitung_Laenge = Bezeichnung
                                        Case "H121" : .q_h_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient = Bezeichnung
                                        Case "H122" : .q_h_d_Detailwert_Check_Strangleitung_Umgebungstemperatur = Bezeichnung
                                        Case "H123" : .q_h_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor = Bezeichnung

                                        Case "H124" : .q_h_d_Detailwert_Check_Stichleitung_Laenge = Bezeichnung
                                        Case "H125" : .q_h_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient = Bezeichnung
                                        Case "H126" : .q_h_d_Detailwert_Check_Stichleitung_Umgebungstemperatur = Bezeichnung
                                        Case "H127" : .q_h_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor = Bezeichnung

                                        ' The storage details H140–H142 pair with their Check
                                        ' fields H143–H145 at an offset of 3, while H139 only
                                        ' holds a label.
                                        Case "H139" : .q_h_s_Detailwert_Bezeichnung = Bezeichnung
                                        Case "H140" : .q_h_s_Detailwert_Bereitschaftswaermeverlust = Bezeichnung
                                        Case "H141" : .q_h_s_Detailwert_Speicherinhalt_Hauptteil = Bezeichnung
                                        Case "H142" : .q_h_s_Detailwert_Nennleistungsaufnahme_Pumpe = Bezeichnung

                                        Case "H143" : .q_h_s_Detailwert_Check_Bereitschaftswaermeverlust = Bezeichnung
                                        Case "H144" : .q_h_s_Detailwert_Check_Speicherinhalt_Hauptteil = Bezeichnung
                                        Case "H145" : .q_h_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe = Bezeichnung

                                        ' Generator details pair with Check fields in blocks:
                                        ' H160–H165 with H166–H171 at an offset of 6, H172–H173
                                        ' with H174–H175, H176–H177 with H178–H179, and H180–H181
                                        ' with H182–H183.
                                        Case "H158" : .q_h_g_Detailwert_Bezeichnung_1 = Bezeichnung
                                        Case "H159" : .q_h_g_Detailwert_Bezeichnung_2 = Bezeichnung
                                        Case "H160" : .q_h_g_Detailwert_Nennwaermeleistung_1 = Bezeichnung
                                        Case "H161" : .q_h_g_Detailwert_Nennwaermeleistung_2 = Bezeichnung
                                        Case "H162" : .q_h_g_Detailwert_Teillastwirkungsgrad_1 = Bezeichnung
                                        Case "H163" : .q_h_g_Detailwert_Teillastwirkungsgrad_2 = Bezeichnung
                                        Case "H164" : .q_h_g_Detailwert_Bereitschaftswaermeverlust_1 = Bezeichnung
                                        Case "H165" : .q_h_g_Detailwert_Bereitschaftswaermeverlust_2 = Bezeichnung

                                        Case "H166" : .q_h_g_Detailwert_Check_Nennwaermeleistung_1 = Bezeichnung
                                        Case "H167" : .q_h_g_Detailwert_Check_Nennwaermeleistung_2 = Bezeichnung
                                        Case "H168" : .q_h_g_Detailwert_Check_Teillastwirkungsgrad_1 = Bezeichnung
                                        Case "H169" : .q_h_g_Detailwert_Check_Teillastwirkungsgrad_2 = Bezeichnung
                                        Case "H170" : .q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_1 = Bezeichnung
                                        Case "H171" : .q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_2 = Bezeichnung

                                        Case "H172" : .q_h_g_Detailwert_Jahresarbeitszahl_1 = Bezeichnung
                                        Case "H173" : .q_h_g_Detailwert_Jahresarbeitszahl_2 = Bezeichnung
                                        Case "H174" : .q_h_g_Detailwert_Check_Jahresarbeitszahl_1 = Bezeichnung
                                        Case "H175" : .q_h_g_Detailwert_Check_Jahresarbeitszahl_2 = Bezeichnung

                                        Case "H176" : .q_h_g_Detailwert_WP_Leistungsaufnahme_1 = Bezeichnung
                                        Case "H177" : .q_h_g_Detailwert_WP_Leistungsaufnahme_2 = Bezeichnung
                                        Case "H178" : .q_h_g_Detailwert_Check_WP_Leistungsaufnahme_1 = Bezeichnung
                                        Case "H179" : .q_h_g_Detailwert_Check_WP_Leistungsaufnahme_2 = Bezeichnung

                                        Case "H180" : .q_h_g_Detailwert_Vorlauf_1 = Bezeichnung
                                        Case "H181" : .q_h_g_Detailwert_Ruecklauf_1 = Bezeichnung
                                        Case "H182" : .q_h_g_Detailwert_Check_Vorlauf_1 = Bezeichnung
                                        Case "H183" : .q_h_g_Detailwert_Check_Ruecklauf_1 = Bezeichnung

                                    End Select

                                End With
                            End If

                    End Select

                End While
                ' Closing the reader releases the file. After an exception the Catch closes it.
                .Close()
            End With

        Catch ex As Exception
            ' The exception is neither rethrown nor reported, so the caller cannot tell a failed
            ' load from a complete one. Fields assigned before the failing node keep their new
            ' values, and all later fields keep their old ones.
            If reader IsNot Nothing Then reader.Close()

        End Try

    End Sub

End Module
