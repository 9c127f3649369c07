' Saves and loads one air-handling record, VB_Luftaufbereitung(Nummer), as a small XML file.
' Luftaufbereitung_XML_Speichern writes each field as a child element with a short code from L00
' to L36 inside a localized wrapper element under the root "Versorgung".
' Luftaufbereitung_XML_Laden reads the file back as a stream. It remembers the last element name
' it met and assigns each non-empty text node to the field mapped to that code. The two
' Select/With blocks must keep the same code-to-field pairs, including the unused codes L13, L16
' and L17, or saved files will load into the wrong fields.
Imports System.Xml

Partial Module Modul_Speichern_Laden_Profile

    ''' <summary>
    ''' Writes the record at index Nummer to Datei, creating or overwriting it, with one element per
    ''' field in code order.
    ''' </summary>
    Public Sub Luftaufbereitung_XML_Speichern(Datei As String, Nummer As Single)

        Dim Index As Single

        ' Encoding.Default is the system's default encoding; WriteStartDocument records its name
        ' in the XML declaration, so the reader in Luftaufbereitung_XML_Laden can pick it up from
        ' there.
        Dim thisXmlTextWriter As New XmlTextWriter(Datei, System.Text.Encoding.Default)

        thisXmlTextWriter.WriteStartDocument()
        thisXmlTextWriter.WriteStartElement("Versorgung")

        With VB_Luftaufbereitung(Nummer)
            ' The wrapper's element name comes from the current language's label, so loading only
            ' recognizes it when the same label text is active.
            thisXmlTextWriter.WriteStartElement(MySprache(My.Settings.Beschriftung_Luftaufbereitung))
            ' Index is not assigned before this point, so the Nr attribute holds its default value
            ' of 0.
            thisXmlTextWriter.WriteAttributeString("Nr", Index)
            ' XML_Schreiben writes each value under its code tag, for example field WRG_Typ under
            ' "L05".
            XML_Schreiben(thisXmlTextWriter, "L00", .Aktiv)
            XML_Schreiben(thisXmlTextWriter, "L01", .Bezeichnung)
            XML_Schreiben(thisXmlTextWriter, "L02", .RLT_Anlagentyp)
            XML_Schreiben(thisXmlTextWriter, "L03", .RLT_Deckung_Kuehlleistung)
            XML_Schreiben(thisXmlTextWriter, "L04", .Waermerueckgewinnung_vorhanden)
            XML_Schreiben(thisXmlTextWriter, "L05", .WRG_Typ)
            XML_Schreiben(thisXmlTextWriter, "L06", .WRG_Groesse)
            XML_Schreiben(thisXmlTextWriter, "L07", .Heizregister_vorhanden)
            XML_Schreiben(thisXmlTextWriter, "L08", .Auslegungstemperaturen)
            XML_Schreiben(thisXmlTextWriter, "L09", .Vorlauftemperatur)
            XML_Schreiben(thisXmlTextWriter, "L10", .Ruecklauftemperatur)
            XML_Schreiben(thisXmlTextWriter, "L11", .Kuehlregister_vorhanden)
            XML_Schreiben(thisXmlTextWriter, "L12", .Befeuchter_vorhanden)
            XML_Schreiben(thisXmlTextWriter, "L14", .Befeuchter_Typ)
            XML_Schreiben(thisXmlTextWriter, "L15", .Feuchteanforderung)
            XML_Schreiben(thisXmlTextWriter, "L18", .Zuluftventilator_vorhanden)
            XML_Schreiben(thisXmlTextWriter, "L19", .Gesamtdruckverlust_Zuluft)
            XML_Schreiben(thisXmlTextWriter, "L20", .Gesamtwirkungsgrad_Zuluft)
            XML_Schreiben(thisXmlTextWriter, "L21", .Leistungsaufnahme_Zuluft_vorhanden)
            XML_Schreiben(thisXmlTextWriter, "L22", .Leistungsaufnahme_Zuluft)
            XML_Schreiben(thisXmlTextWriter, "L23", .Anlagenspezifische_Zulufttemperatur)

            XML_Schreiben(thisXmlTextWriter, "L24", .Abluftventilator_vorhanden)
            XML_Schreiben(thisXmlTextWriter, "L25", .Gesamtdruckverlust_Abluft)
            XML_Schreiben(thisXmlTextWriter, "L26", .Gesamtwirkungsgrad_Abluft)
            XML_Schreiben(thisXmlTextWriter, "L27", .Leistungsaufnahme_Abluft_vorhanden)
            XML_Schreiben(thisXmlTextWriter, "L28", .Leistungsaufnahme_Abluft)
            XML_Schreiben(thisXmlTextWriter, "L29", .Referenzanlage)
            XML_Schreiben(thisXmlTextWriter, "L30", .Energietraeger_h)
            XML_Schreiben(thisXmlTextWriter, "L31", .Energietraeger_c)
            XML_Schreiben(thisXmlTextWriter, "L32", .Energietraeger_m)
            XML_Schreiben(thisXmlTextWriter, "L33", .Nutzungsgrad_Uebergabe_Heizen)
            XML_Schreiben(thisXmlTextWriter, "L34", .Nutzungsgrad_Uebergabe_Kuehlen)
            XML_Schreiben(thisXmlTextWriter, "L35", .Verteilung_Lage)
            XML_Schreiben(thisXmlTextWriter, "L36", .Verteilung_Oberflaeche)
            thisXmlTextWriter.WriteEndElement()


        End With

        ' Closes the root "Versorgung" after the wrapper element, which was closed by the
        ' WriteEndElement inside the With block.
        thisXmlTextWriter.WriteEndElement()
        thisXmlTextWriter.WriteEndDocument()


        ' Close flushes the buffered output to disk; without it the file can stay incomplete or
        ' locked.
        thisXmlTextWriter.Close()

    End Sub

    ''' <summary>
    ''' Fills the fields of VB_Luftaufbereitung(Nummer) from Datei. Fields whose codes are absent
    ''' from the file keep their current values.
    ''' </summary>
    Public Sub Luftaufbereitung_XML_Laden(Datei As String, Nummer As Single)

        Dim Index As Single
        Dim Versorgung As String
        Dim Art As String


        Index = 0
        Versorgung = ""
        Art = ""

        Dim thisXmlReader As XmlReader
        ' DtdProcessing.Ignore skips any DOCTYPE in the file instead of processing it.
        thisXmlReader = New XmlTextReader(Datei) With {.DtdProcessing = DtdProcessing.Ignore}


        Try
        With thisXmlReader
            Do While .Read()

                Select Case .NodeType

                    Case XmlNodeType.Element
                        ' An element other than the localized wrapper, including the root
                        ' "Versorgung", becomes the current code. Whitespace between elements is
                        ' not of type Text, so a text node is paired with the element just opened.
                        ' For example, <L05>3</L05> sets Versorgung to "L05" and the text "3"
                        ' follows.
                        If Not (.Name = MySprache(My.Settings.Beschriftung_Luftaufbereitung)) Then
                            If Not (.Name = "") Then Versorgung = .Name
                        Else
                            If .AttributeCount > 0 Then
                                ' Each attribute of the wrapper is parsed with CSng, so Index ends
                                ' up holding the last one, for example 0 from Nr="0". A
                                ' non-numeric attribute throws here.
                                While .MoveToNextAttribute
                                    Index = CSng(.Value)
                                End While
                            End If
                        End If


                    Case XmlNodeType.Text

                        ' Empty text is skipped, so a field whose saved value is empty keeps its
                        ' previous value.
                        If Not (.Value = "") Then
                            Art = .Value


                            With VB_Luftaufbereitung(Nummer)

                                ' Continuing the example, code "L05" with text "3" sets WRG_Typ to
                                ' 3. Codes that are not listed, such as the root name, are
                                ' ignored. A text that does not convert with CBool or CSng throws
                                ' and stops the load part-way through.
                                Select Case Versorgung
                                    Case "L00" : .Aktiv = CBool(Art)
                                    Case "L01" : .Bezeichnung = Art
                                    Case "L02" : .RLT_Anlagentyp = CSng(Art)
                                    Case "L03" : .RLT_Deckung_Kuehlleistung = CSng(Art)
                                    Case "L04" : .Waermerueckgewinnung_vorhanden = CBool(Art)
                                    Case "L05" : .WRG_Typ = CSng(Art)
                                    Case "L06" : .WRG_Groesse = CSng(Art)
                                    Case "L07" : .Heizregister_vorhanden = CBool(Art)
                                    Case "L08" : .Auslegungstemperaturen = CSng(Art)
                                    Case "L09" : .Vorlauftemperatur = CSng(Art)
                                    Case "L10" : .Ruecklauftemperatur = CSng(Art)
                                    Case "L11" : .Kuehlregister_vorhanden = CBool(Art)
                                    Case "L12" : .Befeuchter_vorhanden = CBool(Art)
                                    Case "L14" : .Befeuchter_Typ = CSng(Art)
                                    Case "L15" : .Feuchteanforderung = CSng(Art)
                                    Case "L18" : .Zuluftventilator_vorhanden = CBool(Art)
                                    Case "L19" : .Gesamtdruckverlust_Zuluft = CSng(Art)
                                    Case "L20" : .Gesamtwirkungsgrad_Zuluft = CSng(Art)
                                    Case "L21" : .Leistungsaufnahme_Zuluft_vorhanden = CBool(Art)
                                    Case "L22" : .Leistungsaufnahme_Zuluft = CSng(Art)
                                    Case "L23" : .Anlagenspezifische_Zulufttemperatur = CSng(Art)

                                    Case "L24" : .Abluftventilator_vorhanden = CBool(Art)
                                    Case "L25" : .Gesamtdruckverlust_Abluft = CSng(Art)
                                    Case "L26" : .Gesamtwirkungsgrad_Abluft = CSng(Art)
                                    Case "L27" : .Leistungsaufnahme_Abluft_vorhanden = CBool(Art)
                                    Case "L28" : .Leistungsaufnahme_Abluft = CSng(Art)
                                    Case "L29" : .Referenzanlage = CSng(Art)

                                    Case "L30" : .Energietraeger_h = CSng(Art)
                                    Case "L31" : .Energietraeger_c = CSng(Art)
                                    Case "L32" : .Energietraeger_m = CSng(Art)
                                    Case "L33" : .Nutzungsgrad_Uebergabe_Heizen = CSng(Art)
                                    Case "L34" : .Nutzungsgrad_Uebergabe_Kuehlen = CSng(Art)
                                    Case "L35" : .Verteilung_Lage = CSng(Art)
                                    Case "L36" : .Verteilung_Oberflaeche = CSng(Art)

                                End Select
                            End With
                        End If
                End Select

            Loop
            ' Closes the reader after a normal finish of the loop.
            .Close()
        End With
        Finally
            ' Also closes the reader when a conversion throws, so the file is released before the
            ' exception leaves this method.
            thisXmlReader.Close()
        End Try

    End Sub

End Module
