' Reads lighting settings from an XML file into either the building's or the reference building's
' lighting entry, and writes one hot-water entry to an XML file. The two lighting loaders differ
' only in the collection they fill. Both stream the file node by node, remember the name of the
' last element opened, and store the text that follows in the field mapped to that short code (B00
' to B16). The saver writes a root element, a section element named by the localized caption, and
' one child per field with codes W00 to W62 through XML_Schreiben. The three routines share no
' state other than the collections they read or fill.
Partial Module Modul_Speichern_Laden_Profile


    ''' <summary>
    ''' The entry is not reset before loading. A field whose element is missing or empty yields no
    ''' text node, so it keeps whatever value the entry at Nummer already had. Element codes outside
    ''' B00 to B16 are read but ignored.
    ''' </summary>
    Sub Beleuchtung_XML_Laden(ByVal Datei As String, ByVal Nummer As Single)
        Dim Nr As Single = 0
        Dim Eintrag As String = ""
        Dim Wert As String = ""
        Dim xmlDoc As System.Xml.XmlReader

        ' Setting XmlResolver to Nothing stops the reader from fetching external DTDs or entities
        ' referenced by the file.
        xmlDoc = New System.Xml.XmlTextReader(Datei) With {.XmlResolver = Nothing}

        With xmlDoc
            ' The Finally closes the file even when reading fails, for example on malformed XML or
            ' a non-numeric attribute. The exception still reaches the caller, and fields assigned
            ' before the failure stay changed.
            Try
            Do While .Read

                Select Case .NodeType
                    Case System.Xml.XmlNodeType.Element
                        ' The section element is recognized by its localized caption. If the file
                        ' was written under another caption, this check fails and the section name
                        ' only lands in Eintrag. The first child element then overwrites Eintrag,
                        ' so the fields still load.
                        If .Name = MySprache(My.Settings.Beschriftung_Beleuchtung) Then
                            If .AttributeCount > 0 Then
                                While .MoveToNextAttribute()
                                    Nr = CSng(.Value)
                                End While
                            End If
                        Else
                            If .Name <> "" Then
                                ' Eintrag keeps the most recently opened element name, even past
                                ' closing tags, so each text node is credited to the last start
                                ' tag seen. Example: <B01>Office</B01> sets Eintrag to B01, and
                                ' the text node then stores Office in Bezeichnung.
                                Eintrag = .Name
                            End If
                        End If

                    ' Only Text nodes are handled. Whitespace between elements arrives as separate
                    ' whitespace node types, and CDATA sections are ignored, so indentation cannot
                    ' overwrite a field.
                    Case System.Xml.XmlNodeType.Text
                        If .Value <> "" Then
                            Wert = .Value
                            ' The raw string is assigned to each field, and any conversion to the
                            ' field's type happens implicitly on assignment.
                            With VB_Beleuchtung(Nummer)
                                Select Case Eintrag
                                    Case "B00" : .Aktiv = Wert
                                    Case "B01" : .Bezeichnung = Wert
                                    Case "B02" : .Berechnungsart = Wert
                                    Case "B03" : .Bewertungsleistung = Wert
                                    Case "B04" : .Praesenzmelder = Wert
                                    Case "B05" : .Anteil_1 = Wert
                                    Case "B06" : .Beleuchtungsart_1 = Wert
                                    Case "B07" : .Lampenart_1 = Wert
                                    Case "B08" : .Anteil_2 = Wert
                                    Case "B09" : .Beleuchtungsart_2 = Wert
                                    Case "B10" : .Lampenart_2 = Wert
                                    Case "B11" : .Anteil_3 = Wert
                                    Case "B12" : .Beleuchtungsart_3 = Wert
                                    Case "B13" : .Lampenart_3 = Wert
                                    Case "B14" : .Referenzanlage = Wert
                                    Case "B15" : .Kontrollsystem = Wert
                                    Case "B16" : .Monatsverteilung = Wert
                                End Select
                            End With
                        End If
                End Select
            Loop
            Finally
            .Close()
            End Try
        End With
        xmlDoc = Nothing
    End Sub

    ''' <summary>
    ''' Parses exactly like Beleuchtung_XML_Laden but fills VB_Beleuchtung_Referenzgebaeude at
    ''' Nummer, so a lighting file can be loaded as the reference building's entry. Any change to
    ''' the code mapping has to be made in both routines, or the two will read the format
    ''' differently.
    ''' </summary>
    Sub Beleuchtung_XML_Laden_als_Referenzanlage(ByVal Datei As String, ByVal Nummer As Single)
        Dim Nr As Single = 0
        Dim Eintrag As String = ""
        Dim Wert As String = ""
        Dim xmlDoc As System.Xml.XmlReader

        xmlDoc = New System.Xml.XmlTextReader(Datei) With {.XmlResolver = Nothing}

        With xmlDoc
            Try
            Do While .Read

                Select Case .NodeType
                    Case System.Xml.XmlNodeType.Element
                        If .Name = MySprache(My.Settings.Beschriftung_Beleuchtung) Then
                            If .AttributeCount > 0 Then
                                While .MoveToNextAttribute()
                                    Nr = CSng(.Value)
                                End While
                            End If
                        Else
                            If .Name <> "" Then
                                Eintrag = .Name
                            End If
                        End If

                    Case System.Xml.XmlNodeType.Text
                        If .Value <> "" Then
                            Wert = .Value
                            With VB_Beleuchtung_Referenzgebaeude(Nummer)
                                Select Case Eintrag
                                    Case "B00" : .Aktiv = Wert
                                    Case "B01" : .Bezeichnung = Wert
                                    Case "B02" : .Berechnungsart = Wert
                                    Case "B03" : .Bewertungsleistung = Wert
                                    Case "B04" : .Praesenzmelder = Wert
                                    Case "B05" : .Anteil_1 = Wert
                                    Case "B06" : .Beleuchtungsart_1 = Wert
                                    Case "B07" : .Lampenart_1 = Wert
                                    Case "B08" : .Anteil_2 = Wert
                                    Case "B09" : .Beleuchtungsart_2 = Wert
                                    Case "B10" : .Lampenart_2 = Wert
                                    Case "B11" : .Anteil_3 = Wert
                                    Case "B12" : .Beleuchtungsart_3 = Wert
                                    Case "B13" : .Lampenart_3 = Wert
                                    Case "B14" : .Referenzanlage = Wert
                                    Case "B15" : .Kontrollsystem = Wert
                                    Case "B16" : .Monatsverteilung = Wert
                                End Select
                            End With
                        End If
                End Select
            Loop
            Finally
            .Close()
            End Try
        End With
        xmlDoc = Nothing
    End Sub




    ''' <summary>
    ''' Writes the hot-water entry at Nummer as a complete XML document, replacing any file at
    ''' Datei. The layout has the same shape the lighting loaders read for their own section: a
    ''' root, a captioned section with an Nr attribute, then one element per field.
    ''' </summary>
    Sub Warmwasser_XML_Speichern(ByVal Datei As String, ByVal Nummer As Single)
        Dim Nr As Single
        Dim xtw As System.Xml.XmlTextWriter
        ' Encoding.Default is the platform's default encoding. The XML declaration written next
        ' names that encoding, so readers decode the file with it.
        xtw = New System.Xml.XmlTextWriter(Datei, System.Text.Encoding.Default)

        xtw.WriteStartDocument()
        xtw.WriteStartElement("Versorgung")

        Dim E As DLL_Structure.Class_Structure.VarWarmwasser

        E = VB_Warmwasser(Nummer)

        xtw.WriteStartElement(MySprache(My.Settings.Beschriftung_Warmwasser))
        xtw.WriteAttributeString("Nr", Nr)

        ' Each call emits one child element named by the code, with the field's value as its
        ' content. The codes define the file format, so renumbering one changes which element a
        ' value is stored under.
        XML_Schreiben(xtw, "W00", E.Aktiv)
        XML_Schreiben(xtw, "W01", E.Bezeichnung)

        XML_Schreiben(xtw, "W02", E.Speicher_vorhanden)
        XML_Schreiben(xtw, "W03", E.Solaranlage_vorhanden)

        XML_Schreiben(xtw, "W04", E.Verteilung_Art_Berechnung)
        XML_Schreiben(xtw, "W05", E.Verteilung_Zirkulation)
        XML_Schreiben(xtw, "W06", E.Verteilung_Zirkulationspumpe)
        XML_Schreiben(xtw, "W07", E.Verteilung_Installationswand)
        XML_Schreiben(xtw, "W08", E.Verteilung_Dezentral)

        XML_Schreiben(xtw, "W09", E.Verteilleitungen_Typ)
        XML_Schreiben(xtw, "W10", E.Strangleitungen_Typ)
        XML_Schreiben(xtw, "W11", E.Stichleitungen_Typ)

        XML_Schreiben(xtw, "W12", E.Speicher_Typ)
        XML_Schreiben(xtw, "W13", E.Speicher_Zone)
        XML_Schreiben(xtw, "W14", E.Speicher_Baujahr_1)
        XML_Schreiben(xtw, "W15", E.Speicher_Baujahr_2)
        XML_Schreiben(xtw, "W16", E.Speicher_Baujahr_3)
        XML_Schreiben(xtw, "W17", E.Speicher_Aufstellung)
        XML_Schreiben(xtw, "W18", E.Speicher_Elektrospeichertyp)
        XML_Schreiben(xtw, "W19", E.Speicher_selber_Raum)

        XML_Schreiben(xtw, "W20", E.Solar_Anlagentyp)
        XML_Schreiben(xtw, "W21", E.Solar_Kollektortyp)
        XML_Schreiben(xtw, "W22", E.Solar_Baujahr)
        XML_Schreiben(xtw, "W23", E.Solar_Neigung)
        XML_Schreiben(xtw, "W24", E.Solar_Ausrichtung)

        XML_Schreiben(xtw, "W25", E.Erzeuger_Typ)
        XML_Schreiben(xtw, "W26", E.Erzeuger_Energietraeger)
        XML_Schreiben(xtw, "W27", E.Erzeuger_Zone)
        XML_Schreiben(xtw, "W28", E.Referenzanlage)
        XML_Schreiben(xtw, "W29", E.Erzeuger_Fernwaerme_Art_Hausstation)
        XML_Schreiben(xtw, "W30", E.Erzeuger_Fernwaerme_Daemmklasse)

        XML_Schreiben(xtw, "W31", E.Verteilung_Gruppe_Berechnung)
        XML_Schreiben(xtw, "W32", E.Leitungsverlegung)
        XML_Schreiben(xtw, "W33", E.Verteilung_Gruppe_Dezentral_Berechnung)

        XML_Schreiben(xtw, "W34", E.Gleicher_Erzeuger_Heizung)
        XML_Schreiben(xtw, "W35", E.Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung)

        XML_Schreiben(xtw, "W36", E.Erzeuger_Fernwaerme_Hausstation_Aufstellung)
        XML_Schreiben(xtw, "W37", E.Erzeuger_Fernwaerme_Vorlauftemperaturregelung)

        XML_Schreiben(xtw, "W38", E.Erzeuger_WP_Betriebsmodus)
        XML_Schreiben(xtw, "W39", E.Erzeuger_WP_Baujahr)

        XML_Schreiben(xtw, "W40", E.Solar_Anlagenart)
        XML_Schreiben(xtw, "W41", E.Verteilung_Dezentral_Typ)

        XML_Schreiben(xtw, "W42", E.Verteilung_Dezentral_Regelung)

        XML_Schreiben(xtw, "W43", E.Solar_Manuell_Kollektorflaeche)
        XML_Schreiben(xtw, "W44", E.Solar_Manuell_Speichervolumen_Bereitschaftsteil)
        XML_Schreiben(xtw, "W45", E.Solar_Manuell_Speichervolumen_Solarteil)

        XML_Schreiben(xtw, "W46", E.Solar_Manuell_Kollektorflaeche_Aktiv)
        XML_Schreiben(xtw, "W47", E.Solar_Manuell_Speichervolumen_Bereitschaftsteil_Aktiv)
        XML_Schreiben(xtw, "W48", E.Solar_Manuell_Speichervolumen_Solarteil_Aktiv)

        XML_Schreiben(xtw, "W49", E.Erzeuger_WP_Heizleistung_Aktiv)
        XML_Schreiben(xtw, "W50", E.Erzeuger_WP_Heizleistung)

        XML_Schreiben(xtw, "W51", E.Uebergabe_Korrektur_Waermebedarf)

        XML_Schreiben(xtw, "W52", E.Erzeuger_WP_Baujahr_2026_alle_anderen)
        ' W62 is written directly after W52, so the element order in the file is not numeric. A
        ' reader that matches by element name, as the lighting loaders do, is unaffected by this
        ' order.
        XML_Schreiben(xtw, "W62", E.Erzeuger_WP_Baujahr_2026_Luft_Wasser)

        XML_Schreiben(xtw, "W53", E.EE2024_Aktiv_Solaranlage)
        XML_Schreiben(xtw, "W54", E.EE2024_Heizwaermeerzeuger_Solaranlage)
        XML_Schreiben(xtw, "W55", E.EE2024_Energietraeger_Solaranlage)
        XML_Schreiben(xtw, "W56", E.EE2024_Zuordnung_Solaranlage)

        XML_Schreiben(xtw, "W57", E.EE2024_Aktiv_Waermeerzeuger)
        XML_Schreiben(xtw, "W58", E.EE2024_Heizwaermeerzeuger_Waermeerzeuger)
        XML_Schreiben(xtw, "W59", E.EE2024_Energietraeger_Waermeerzeuger)
        XML_Schreiben(xtw, "W60", E.EE2024_Energietraeger_Anteil_Waermeerzeuger)
        XML_Schreiben(xtw, "W61", E.EE2024_Zuordnung_Waermeerzeuger)


        ' The first call closes the captioned section and the second closes Versorgung.
        ' WriteEndDocument then closes anything still open, and Close flushes the buffered output
        ' to the file.
        xtw.WriteEndElement()
        xtw.WriteEndElement()
        xtw.WriteEndDocument()
        xtw.Close()
    End Sub


End Module
