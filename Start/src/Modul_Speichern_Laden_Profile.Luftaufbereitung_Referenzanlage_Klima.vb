' Reads one air-handling plant record from an XML file into an entry of
' VB_Luftaufbereitung_Referenzgebaeude, and writes one cooling record from VB_Klima to a new XML
' file. Loading streams the file node by node, remembers the name of each start element, and
' stores the next text node in the field mapped to that tag. Because of this, the order of tags,
' not the element nesting, decides where each value goes. Saving writes a fixed root element
' holding one child element, whose tags are emitted in a set order through XML_Schreiben. Both
' routines take the record index as a Single, and both rely on Option Strict Off to convert
' implicitly between text and field types.
Option Strict Off
Option Explicit On

Imports Steuerelement_Grafik_Anlage.Grafik_Anlage
Imports DLL_Structure.Class_Structure
Imports System.Xml



Partial Module Modul_Speichern_Laden_Profile

#Region "Speichern und Laden von XML - Datein"

    ''' <summary>
    ''' Nummer selects the target entry; an index outside the array raises an exception only when
    ''' the first text value is assigned. Fields whose tags are absent from the file keep whatever
    ''' values they held before the call.
    ''' </summary>
    Public Sub Luftaufbereitung_XML_Laden_als_Referenzanlage(ByVal Datei As String, ByVal Nummer As Single)
        Dim Nr As Single = 0
        Dim Elementname As String = ""
        Dim Wert As String = ""
        ' XmlTextReader opens the file while it is being constructed, so a missing or locked file
        ' throws here, before the Try, where no reader exists yet to close.
        Dim DokumentLesen As XmlReader = New Xml.XmlTextReader(Datei)
        Try
        Do While (DokumentLesen.Read())
            Select Case DokumentLesen.NodeType
                Case Xml.XmlNodeType.Element
                    ' The plant element is recognised by its localized caption from MySprache. A
                    ' file written under a different caption setting is not matched here, and its
                    ' plant element name is then taken as an ordinary value tag instead.
                    If DokumentLesen.Name = MySprache(My.Settings.Beschriftung_Luftaufbereitung) Then
                        If DokumentLesen.AttributeCount > 0 Then
                            Do While (DokumentLesen.MoveToNextAttribute())
                                ' Each attribute overwrites Nr after converting its text to
                                ' Single, so when there are several attributes, the last one wins.
                                ' Non-numeric attribute text throws here.
                                Nr = DokumentLesen.Value      ' Nummer der Referenzanlage
                            Loop
                        End If
                    Else
                        If DokumentLesen.Name <> "" Then
                            ' The name stays set until the next start element, because end tags do
                            ' not clear it. Any text that follows a closing tag before another
                            ' element opens would still go to this field.
                            Elementname = DokumentLesen.Name    ' Beschriftung
                        End If
                    End If
                Case Xml.XmlNodeType.Text
                    ' XmlTextReader reports the whitespace between tags as Whitespace nodes, not
                    ' Text, so only real content reaches the assignments. An element with empty
                    ' content produces no Text node and leaves its field unchanged.
                    If DokumentLesen.Value <> "" Then
                        Wert = DokumentLesen.Value
                        ' The Single index is rounded to an Integer, with halves rounding to even:
                        ' Nummer 2.5 indexes entry 2, and 3.5 indexes entry 4.
                        With VB_Luftaufbereitung_Referenzgebaeude(Nummer)
                            ' Elementname holds the name of the most recent start element other
                            ' than the plant element. Each text node is therefore assigned by the
                            ' tag that opened just before it. Tags not listed here, such as L13, L16
                            ' and L17, are read and ignored.
                            Select Case Elementname
                                ' With Option Strict Off, each assignment converts the text to the
                                ' field's type at run time. Text that cannot be converted raises
                                ' an exception that leaves this Sub after Close.
                                Case "L00" : .Aktiv = Wert
                                Case "L01" : .Bezeichnung = Wert
                                Case "L02" : .RLT_Anlagentyp = Wert
                                Case "L03" : .RLT_Deckung_Kuehlleistung = Wert
                                Case "L04" : .Waermerueckgewinnung_vorhanden = Wert
                                Case "L05" : .WRG_Typ = Wert
                                Case "L06" : .WRG_Groesse = Wert
                                Case "L07" : .Heizregister_vorhanden = Wert
                                Case "L08" : .Auslegungstemperaturen = Wert
                                Case "L09" : .Vorlauftemperatur = Wert
                                Case "L10" : .Ruecklauftemperatur = Wert
                                Case "L11" : .Kuehlregister_vorhanden = Wert
                                Case "L12" : .Befeuchter_vorhanden = Wert
                                Case "L14" : .Befeuchter_Typ = Wert
                                Case "L15" : .Feuchteanforderung = Wert
                                Case "L18" : .Zuluftventilator_vorhanden = Wert
                                Case "L19" : .Gesamtdruckverlust_Zuluft = Wert
                                Case "L20" : .Gesamtwirkungsgrad_Zuluft = Wert
                                Case "L21" : .Leistungsaufnahme_Zuluft_vorhanden = Wert
                                Case "L22" : .Leistungsaufnahme_Zuluft = Wert
                                Case "L23" : .Anlagenspezifische_Zulufttemperatur = Wert
                                Case "L24" : .Abluftventilator_vorhanden = Wert
                                Case "L25" : .Gesamtdruckverlust_Abluft = Wert
                                Case "L26" : .Gesamtwirkungsgrad_Abluft = Wert
                                Case "L27" : .Leistungsaufnahme_Abluft_vorhanden = Wert
                                Case "L28" : .Leistungsaufnahme_Abluft = Wert
                                Case "L29" : .Referenzanlage = Wert
                                Case "L30" : .Energietraeger_h = Wert
                                Case "L31" : .Energietraeger_c = Wert
                                Case "L32" : .Energietraeger_m = Wert
                                Case "L33" : .Nutzungsgrad_Uebergabe_Heizen = Wert
                                Case "L34" : .Nutzungsgrad_Uebergabe_Kuehlen = Wert
                                Case "L35" : .Verteilung_Lage = Wert
                                Case "L36" : .Verteilung_Oberflaeche = Wert

                            End Select
                        End With
                    End If
            End Select
        Loop
        Finally
        ' Runs both when the loop ends normally and when a parse or conversion error occurs, so
        ' the file handle is released before the exception reaches the caller.
        DokumentLesen.Close() : DokumentLesen = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Creates the file at Datei, replacing any existing file there. Unlike the loader, there is no
    ''' Try/Finally around the writer.
    ''' </summary>
    Public Sub Klima_XML_Speichern(ByVal Datei As String, ByVal Nummer As Single)
        Dim h As Single
        ' Encoding.Default is the system ANSI code page on .NET Framework. Its name goes into the
        ' XML declaration written by WriteStartDocument, and readers need that name to decode
        ' non-ASCII text correctly.
        Dim MyXmlTextWriter As XmlTextWriter = New XmlTextWriter(Datei, System.Text.Encoding.Default)
        MyXmlTextWriter.WriteStartDocument()                     ' XML Anfang
        MyXmlTextWriter.WriteStartElement("Versorgung")          ' Datei-Anfang
        With VB_Klima(Nummer)
            MyXmlTextWriter.WriteStartElement("Klima") 'DA
            ' h is never assigned, so it keeps its initial value 0 and the attribute is written as
            ' "0". Nummer itself is not stored in the file.
            MyXmlTextWriter.WriteAttributeString("Nr", h)

            ' Tags are written in this fixed order, and C20 and C22 never appear in the output.
            ' The tag-to-field pairing here must match whatever code reads these files back.
            XML_Schreiben(MyXmlTextWriter, "C00", .Aktiv)                                                    'AA
            XML_Schreiben(MyXmlTextWriter, "C01", .Bezeichnung)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C02", .Referenzanlage)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C03", .Kuehlsystem_Art)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C04", .Kaeltemaschine_Art_Direkt)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C05", .Kaeltemaschine_Art_Indirekt)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C06", .Uebergabe_Verteilung_Kaeltesystem)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C07", .Uebergabe_Art)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C08", .Teillastregelung_Direkt)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C09", .Teillastregelung_Indirekt)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C10", .Kuehlwassereintritt_Direkt)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C11", .Kuehlwassereintritt_Indirekt)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C12", .Kaeltemittel_Direkt)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C13", .Kaeltemittel_Indirekt)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C14", .Kuehlwasser_Ein_Austritt_Direkt)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C15", .Kuehlwasser_Ein_Austritt_Indirekt)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C16", .Kaltwasseraustrittstemperatur_Direkt)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C17", .Kaltwasseraustrittstemperatur_Indirekt)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C18", .Heizmedientemperatur_Indirekt)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C19", .Betriebsart_Pumpen)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C21", .Betriebszeit_Pumpen)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C23", .Kreislauf_Direkt)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C24", .Kreislauf_Indirekt)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C25", .Baujahr)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C26", .Erzeuger_Zone)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C27", .Adaption_Pumpen)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C28", .Hydraulischer_Abgleich)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C29", .Ueberstromeinrichtung)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C30", .Hydraulische_Entkopplung)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C31", .Pumpe_Neu_Altbau)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C32", .Druckverluste_Erzeuger)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C33", .Druckverluste_Verbraucher)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C34", .Druckverluste_Uebergabe)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C35", .Druckverluste_Uebergabeart)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C36", .Druckverluste_Kuehlturm)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C37", .Druckverluste_Ventile)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C38", .Druckverluste_Regelventile)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C39", .Temperaturspreizung)                                              'AA
            XML_Schreiben(MyXmlTextWriter, "C40", .Kaeltetraeger)                                              'AA

            ' Closes the Klima element, which is the only child written under Versorgung.
            MyXmlTextWriter.WriteEndElement() 'DE
        End With
        MyXmlTextWriter.WriteEndElement() ' Datei-Ende
        ' WriteEndDocument would also close any element still left open, so the document is
        ' complete even if an end call above were missing.
        MyXmlTextWriter.WriteEndDocument() ' XML Ende
        ' Close flushes the buffered output and releases the file. Without it, the file could
        ' remain empty or truncated and stay locked.
        MyXmlTextWriter.Close()
    End Sub

#End Region


End Module
