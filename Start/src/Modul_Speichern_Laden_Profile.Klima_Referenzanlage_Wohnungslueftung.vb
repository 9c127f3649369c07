' Reads and writes single numbered records as small XML files. One loader fills an element of
' VB_Klima_Referenzgebaeude, and a save/load pair handles VB_Wohnungslueftung. Saving writes a
' "Versorgung" root holding one record element with an "Nr" attribute and one child element per
' field, each named by a fixed code. Loading walks the reader node by node, remembers the latest
' element name, and assigns the next non-empty text node to the field that code maps to. Nummer
' picks the array slot in both directions, and values pass through CStr, CBool and CSng, so they
' must parse under the same culture when read back.
Imports System.Xml
Imports System.Text
Partial Module Modul_Speichern_Laden_Profile

    ''' <summary>
    ''' Loads a cooling record from Datei into the slot given by Nummer, where element codes C00 to
    ''' C40 map to fields. Fields with no matching element in the file keep whatever value the slot
    ''' already had.
    ''' </summary>
    Sub Klima_XML_Laden_als_Referenzanlage(ByVal Datei As String, ByVal Nummer As Single)

        ' Takes each attribute value of the "Klima" element in turn, so after the attribute loop
        ' it holds the last one. The implicit conversion from the attribute string to Single
        ' throws if that text is not numeric.
        Dim intNr As Single
        ' Holds the name of the most recently opened element. It is never reset at end tags, so it
        ' decides which field the next text node is written to.
        Dim strbez As String = ""
        Dim strwert As String = ""

        ' No external resources are resolved while the file is read.
        'Erstellen eines XmlTextReader-Objekts
        Dim xmlread As XmlReader = New XmlTextReader(Datei) With {.XmlResolver = Nothing}

        'Einlesen der Daten
        With xmlread
            ' The Finally block below closes the file even when a read or a conversion throws; the
            ' exception still reaches the caller.
            Try
            'Knoten der Reihe nach einlesen
            Do While .Read()

                Select Case .NodeType

                    'hat der Knoten einen Namen
                    Case XmlNodeType.Element

                        'handelt es sich um den Datensatz?
                        If .Name = "Klima" Then
                            'ja, dann alle Attribute einlesen
                            If .AttributeCount > 0 Then
                                ' Moves the reader onto each attribute in turn. The next Read then
                                ' continues with the node after the element.
                                Do While .MoveToNextAttribute
                                    intNr = .Value
                                Loop
                            End If
                        Else
                            ' Any element other than the record itself, including the root,
                            ' becomes the current key. Names that match no Case below are simply
                            ' ignored.
                            If .Name <> "" Then
                                'Name des Knotens merken 
                                strbez = .Name
                            End If
                        End If

                        'Element mit Text
                    Case XmlNodeType.Text
                        ' Whitespace between elements arrives as a different node type, so only
                        ' real element text reaches this point. Empty text is skipped, which
                        ' leaves the field unchanged.
                        If .Value <> "" Then
                            strwert = CStr(.Value)
                            ' CInt rounds Nummer to the nearest integer, with halves going to the
                            ' even value, so 2.5 selects slot 2 and 3.5 selects slot 4. An index
                            ' outside the array throws before any field is set.
                            With VB_Klima_Referenzgebaeude(CInt(Nummer))

                                ' Fields are assigned one by one as the file is read. If a
                                ' conversion fails partway through, the fields already read keep
                                ' their new values.
                                Select Case strbez

                                    Case "C00"
                                        ' CBool accepts "True"/"False" text as written by CStr,
                                        ' and it also accepts numeric text, where any non-zero
                                        ' value gives True.
                                        .Aktiv = CBool(strwert)
                                    Case "C01"
                                        .Bezeichnung = strwert
                                    Case "C02"
                                        .Referenzanlage = CSng(strwert)
                                    Case "C03"
                                        .Kuehlsystem_Art = CSng(strwert)
                                    Case "C04"
                                        .Kaeltemaschine_Art_Direkt = CSng(strwert)
                                    Case "C05"
                                        .Kaeltemaschine_Art_Indirekt = CSng(strwert)
                                    Case "C06"
                                        .Uebergabe_Verteilung_Kaeltesystem = CSng(strwert)
                                    Case "C07"
                                        .Uebergabe_Art = CSng(strwert)
                                    Case "C08"
                                        .Teillastregelung_Direkt = CSng(strwert)
                                    Case "C09"
                                        .Teillastregelung_Indirekt = CSng(strwert)
                                    Case "C10"
                                        .Kuehlwassereintritt_Direkt = CSng(strwert)
                                    Case "C11"
                                        .Kuehlwassereintritt_Indirekt = CSng(strwert)
                                    Case "C12"
                                        .Kaeltemittel_Direkt = CSng(strwert)
                                    Case "C13"
                                        .Kaeltemittel_Indirekt = CSng(strwert)
                                    Case "C14"
                                        .Kuehlwasser_Ein_Austritt_Direkt = CSng(strwert)
                                    Case "C15"
                                        .Kuehlwasser_Ein_Austritt_Indirekt = CSng(strwert)
                                    Case "C16"
                                        .Kaltwasseraustrittstemperatur_Direkt = CSng(strwert)
                                    Case "C17"
                                        .Kaltwasseraustrittstemperatur_Indirekt = CSng(strwert)
                                    Case "C18"
                                        .Heizmedientemperatur_Indirekt = CSng(strwert)
                                    Case "C19"
                                        .Betriebsart_Pumpen = CSng(strwert)
                                    ' Codes C20 and C22 are recognised, but their text is dropped
                                    ' and no field changes.
                                    Case "C20"
                                    Case "C21"
                                        .Betriebszeit_Pumpen = CSng(strwert)
                                    Case "C22"
                                    Case "C23"
                                        .Kreislauf_Direkt = CSng(strwert)
                                    Case "C24"
                                        .Kreislauf_Indirekt = CSng(strwert)
                                    Case "C25"
                                        .Baujahr = CSng(strwert)
                                    Case "C26"
                                        .Erzeuger_Zone = CSng(strwert)
                                    Case "C27"
                                        .Adaption_Pumpen = CSng(strwert)
                                    Case "C28"
                                        .Hydraulischer_Abgleich = CSng(strwert)
                                    Case "C29"
                                        .Ueberstromeinrichtung = CSng(strwert)
                                    Case "C30"
                                        .Hydraulische_Entkopplung = CSng(strwert)
                                    Case "C31"
                                        .Pumpe_Neu_Altbau = CSng(strwert)
                                    Case "C32"
                                        .Druckverluste_Erzeuger = CSng(strwert)
                                    Case "C33"
                                        .Druckverluste_Verbraucher = CSng(strwert)
                                    Case "C34"
                                        .Druckverluste_Uebergabe = CSng(strwert)
                                    Case "C35"
                                        .Druckverluste_Uebergabeart = CSng(strwert)
                                    Case "C36"
                                        .Druckverluste_Kuehlturm = CSng(strwert)
                                    Case "C37"
                                        .Druckverluste_Ventile = CSng(strwert)
                                    Case "C38"
                                        .Druckverluste_Regelventile = CSng(strwert)
                                    Case "C39"
                                        .Temperaturspreizung = CSng(strwert)
                                    Case "C40"
                                        .Kaeltetraeger = CSng(strwert)

                                End Select

                            End With
                        End If

                End Select

            Loop

            Finally
            ' Setting the variable to Nothing after Close stops any further use of the disposed
            ' reader in this method.
            xmlread.Close()
            xmlread = Nothing
            End Try

        End With

    End Sub

    ''' <summary>
    ''' Writes the ventilation record in slot Nummer to Datei, replacing any existing file. The
    ''' layout matches what Wohnungslueftung_XML_Laden reads: a root, one "Wohnungslueftung"
    ''' element, and children WL00 to WL06.
    ''' </summary>
    Sub Wohnungslueftung_XML_Speichern(ByVal Datei As String, ByVal Nummer As Single)
        ' intNr is not assigned here, so the Nr attribute always carries its default value,
        ' written as "0". The loader ignores this attribute when choosing the slot.
        Dim intNr As Single

        'Anlegen eines Textwriters
        Dim xmlwrite As XmlTextWriter = New XmlTextWriter(Datei, Encoding.Default)

        'XML-Datei erstellen
        With xmlwrite

            'XML-Kopf schreiben
            .WriteStartDocument()

            'Root-Element erstellen
            .WriteStartElement("Versorgung")

            ' Uses the same rounding rule as the loaders, so saving and then loading with the same
            ' Nummer reaches the same slot.
            With VB_Wohnungslueftung(CInt(Nummer))

                'Element mit Attribut erstellen
                xmlwrite.WriteStartElement("Wohnungslueftung") 'erstes Kind

                'Attribute anheften
                xmlwrite.WriteAttributeString("Nr", CStr(intNr))

                'Element anlegen
                'Element-Kindknoten anfügen
                XML_Schreiben(xmlwrite, "WL00", CStr(.Aktiv))
                ' Each code written here must match a Case in Wohnungslueftung_XML_Laden.
                ' Otherwise the value is stored in the file but never restored.
                XML_Schreiben(xmlwrite, "WL01", CStr(.Bezeichnung))
                XML_Schreiben(xmlwrite, "WL02", CStr(.WLA_Anlagentyp))
                XML_Schreiben(xmlwrite, "WL03", CStr(.WLA_1_Ventilatortyp))
                XML_Schreiben(xmlwrite, "WL04", CStr(.WLA_1_Betriebsart))
                XML_Schreiben(xmlwrite, "WL05", CStr(.WLA_1_Baujahr))
                ' The last child written. Adding a field means adding a code both here and in the
                ' loader.
                XML_Schreiben(xmlwrite, "WL06", CStr(.n_exch_mth))


                'Das Element schließen
                xmlwrite.WriteEndElement()

            End With

            'Das Hauptelement der XML-Datei sabschließen
            .WriteEndElement()

            'Dokument schließen
            .WriteEndDocument()

            'Streamwriter schließen
            .Close()

        End With

    End Sub

    ''' <summary>
    ''' Loads a ventilation record from Datei into slot Nummer. It follows the same node-by-node
    ''' pattern as the cooling loader, with codes WL00 to WL06.
    ''' </summary>
    Sub Wohnungslueftung_XML_Laden(ByVal Datei As String, ByVal Nummer As Single)

        ' Takes each "Wohnungslueftung" attribute value in turn, with the same numeric conversion
        ' as in the cooling loader.
        Dim intNr As Single
        ' Remembers the latest element name, which routes the next text node to a field.
        Dim strbez As String = ""
        Dim strwert As String = ""

        'Erstellen eines XmlTextReader-Objekts
        Dim xmlread As XmlReader = New XmlTextReader(Datei) With {.XmlResolver = Nothing}

        'Einlesen der Daten
        With xmlread
            ' Closing happens in Finally, so a malformed file or a bad value still releases the
            ' file before the exception propagates.
            Try
            'Knoten der Reihe nach einlesen
            Do While .Read()

                ' Only start tags and text nodes matter here. End tags, whitespace and the XML
                ' declaration fall through without effect.
                Select Case .NodeType

                    'hat der Knoten einen Namen
                    Case XmlNodeType.Element

                        'handelt es sich um den Datensatz?
                        If .Name = "Wohnungslueftung" Then
                            'ja, dann alle Attribute einlesen
                            If .AttributeCount > 0 Then
                                ' Iterates the record element's attributes; the following Read
                                ' resumes at its first child.
                                Do While .MoveToNextAttribute
                                    intNr = .Value
                                Loop
                            End If
                        Else
                            ' The root "Versorgung" also sets the key briefly, but the first child
                            ' element overwrites it before any text is seen.
                            If .Name <> "" Then
                                'Name des Knotens merken 
                                strbez = .Name
                            End If
                        End If

                        'Element mit Text
                    Case XmlNodeType.Text
                        ' Text that is empty leaves the current field as it was.
                        If .Value <> "" Then
                            strwert = CStr(.Value)
                            ' Rounds Nummer as CInt does, for example 1.5 to 2, and throws if the
                            ' slot is outside the array.
                            With VB_Wohnungslueftung(CInt(Nummer))

                                ' Text under an unknown code is discarded. Values read before a
                                ' failed conversion stay in the slot.
                                Select Case strbez

                                    Case "WL00"
                                        .Aktiv = CBool(strwert)
                                    Case "WL01"
                                        .Bezeichnung = strwert
                                    Case "WL02"
                                        .WLA_Anlagentyp = CSng(strwert)
                                    Case "WL03"
                                        .WLA_1_Ventilatortyp = CSng(strwert)
                                    Case "WL04"
                                        .WLA_1_Betriebsart = CSng(strwert)
                                    Case "WL05"
                                        .WLA_1_Baujahr = CSng(strwert)
                                    Case "WL06"
                                        ' CSng parses using the current culture, so a file written
                                        ' where the decimal separator differs may fail here or
                                        ' give a different number.
                                        .n_exch_mth = CSng(strwert)

                                End Select

                            End With
                        End If

                End Select

            Loop

            Finally
            ' Runs on success and on failure, so the file is never left open by this method.
            xmlread.Close()
            xmlread = Nothing
            End Try

        End With

    End Sub

End Module
