' Saves usage profiles, hot-water guideline values and a single lighting record to XML, and loads
' the hot-water guideline values back into the global arrays. Each save routine follows the same
' path: it opens an XmlTextWriter on a file with the platform default encoding and writes a root
' element. It then writes one child element per record with an Nr attribute, hands each field to
' XML_Schreiben under a short tag code, and finally closes the root and the writer. The loader
' streams the file and remembers the current record number and tag name between nodes. It passes
' each text value to RichtwerteWW_Lesen, which uses the tag code to pick the 2018 or the 2023
' array and the field. The saver and the loader must use the same codes.
Imports System.Xml
Imports System.Text
Imports DLL_Structure.Class_Structure

Partial Module Modul_Speichern_Laden_Profile

#Region "Nutzungsprofile XML"

    ''' <summary>
    ''' Writes records 1 through VB_Anzahl_Nutzungsprofil of VB_Zonen_Nutzungsprofil to a fixed file
    ''' under the template data path. Opening the writer on a path creates the file or truncates an
    ''' existing one, so the file always holds only the current in-memory state. Tag codes are
    ''' grouped by topic with gaps (R09, R23–R29, R49, R65–R69 are unused), so any reader must map
    ''' these exact codes rather than assume a running sequence.
    ''' </summary>
    Public Sub Nutzungsprofile_XML_Speichern()

        ' Single serves as both loop counter and array index; it only holds whole numbers here, so
        ' CStr(i) yields plain "1", "2", … for the Nr attribute.
        Dim i As Single
        Dim Datei As String
        ' The separator is added by the concatenation, so the base path is used as given and the
        ' file always lands in its Daten subfolder.
        Datei = VB_Version.DatenPfadVorlagen & "\Daten\Nutzungsprofile.xml"
        ' The encoding follows the platform default, and WriteStartDocument names it in the XML
        ' declaration so a reader can decode the file with the same encoding.
        Dim objXMLWriter As New Xml.XmlTextWriter(Datei, Encoding.Default)
        '[Generate the XML]
        With objXMLWriter
            .WriteStartDocument()
            .WriteStartElement("Nutzungsprofile")
            ' With a count of zero the loop body never runs and the file contains only an empty
            ' Nutzungsprofile root element.
            For i = 1 To VB_Anzahl_Nutzungsprofil
                .WriteStartElement("Nutzungsprofil")
                ' The Nr attribute is the array index, so records are written in index order and
                ' numbered from 1 without gaps.
                .WriteAttributeString("Nr", CStr(i))

                ' The order of these calls fixes the element order inside each Nutzungsprofil
                ' element; the codes, not the order, identify each field.
                XML_Schreiben(objXMLWriter, "R01", VB_Zonen_Nutzungsprofil(i).Bezeichnung)
                XML_Schreiben(objXMLWriter, "R02", VB_Zonen_Nutzungsprofil(i).Aktiv)
                XML_Schreiben(objXMLWriter, "R03", VB_Zonen_Nutzungsprofil(i).Beschreibung)
                XML_Schreiben(objXMLWriter, "R04", VB_Zonen_Nutzungsprofil(i).DIN)

                XML_Schreiben(objXMLWriter, "R05", VB_Zonen_Nutzungsprofil(i).Nummer_2018)
                XML_Schreiben(objXMLWriter, "R06", VB_Zonen_Nutzungsprofil(i).Nutzungsprofil_XML_2018)

                XML_Schreiben(objXMLWriter, "R07", VB_Zonen_Nutzungsprofil(i).Nummer_2023)
                XML_Schreiben(objXMLWriter, "R08", VB_Zonen_Nutzungsprofil(i).Nutzungsprofil_XML_2023)

                XML_Schreiben(objXMLWriter, "R10", VB_Zonen_Nutzungsprofil(i).Taegliche_Nutzungszeit_von)
                XML_Schreiben(objXMLWriter, "R11", VB_Zonen_Nutzungsprofil(i).Taegliche_Nutzungszeit_bis)
                XML_Schreiben(objXMLWriter, "R12", VB_Zonen_Nutzungsprofil(i).Taegliche_Nutzungszeit_Summe)
                XML_Schreiben(objXMLWriter, "R13", VB_Zonen_Nutzungsprofil(i).Jaehrliche_Nutzungstage)
                XML_Schreiben(objXMLWriter, "R14", VB_Zonen_Nutzungsprofil(i).Jaehrliche_Nutzungsstunden_Tag)
                XML_Schreiben(objXMLWriter, "R15", VB_Zonen_Nutzungsprofil(i).Jaehrliche_Nutzungsstunden_Nacht)
                XML_Schreiben(objXMLWriter, "R16", VB_Zonen_Nutzungsprofil(i).Taegliche_Betriebszeit_RLT_von)
                XML_Schreiben(objXMLWriter, "R17", VB_Zonen_Nutzungsprofil(i).Taegliche_Betriebszeit_RLT_bis)
                XML_Schreiben(objXMLWriter, "R18", VB_Zonen_Nutzungsprofil(i).Taegliche_Betriebszeit_RLT_Summe)
                XML_Schreiben(objXMLWriter, "R19", VB_Zonen_Nutzungsprofil(i).Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung)
                XML_Schreiben(objXMLWriter, "R20", VB_Zonen_Nutzungsprofil(i).Taegliche_Betriebszeit_Heizung_von)
                XML_Schreiben(objXMLWriter, "R21", VB_Zonen_Nutzungsprofil(i).Taegliche_Betriebszeit_Heizung_bis)
                XML_Schreiben(objXMLWriter, "R22", VB_Zonen_Nutzungsprofil(i).Taegliche_Betriebszeit_Heizung_Summe)

                XML_Schreiben(objXMLWriter, "R30", VB_Zonen_Nutzungsprofil(i).Raum_Solltemperatur_Heizung)
                XML_Schreiben(objXMLWriter, "R31", VB_Zonen_Nutzungsprofil(i).Raum_Solltemperatur_Kuehlung)
                XML_Schreiben(objXMLWriter, "R32", VB_Zonen_Nutzungsprofil(i).Minimaltemperatur_Auslegung_Heizung)
                XML_Schreiben(objXMLWriter, "R33", VB_Zonen_Nutzungsprofil(i).Maximaltemperatur_Auslegung_Kuehlung)
                XML_Schreiben(objXMLWriter, "R34", VB_Zonen_Nutzungsprofil(i).Temperaturabsenkung_reduzierter_Betrieb)
                XML_Schreiben(objXMLWriter, "R35", VB_Zonen_Nutzungsprofil(i).Feuchteanforderung)
                XML_Schreiben(objXMLWriter, "R36", VB_Zonen_Nutzungsprofil(i).Klimakennwerttabelle_2018)
                XML_Schreiben(objXMLWriter, "R37", VB_Zonen_Nutzungsprofil(i).keine_Kuehlfunktion_Referenzgebaeude)
                XML_Schreiben(objXMLWriter, "R38", VB_Zonen_Nutzungsprofil(i).Klimakennwerttabelle_1_2023)
                XML_Schreiben(objXMLWriter, "R39", VB_Zonen_Nutzungsprofil(i).Klimakennwerttabelle_2_2023)

                XML_Schreiben(objXMLWriter, "R40", VB_Zonen_Nutzungsprofil(i).Luftvolumenstrom_personenbezogen)
                XML_Schreiben(objXMLWriter, "R41", VB_Zonen_Nutzungsprofil(i).Luftvolumenstrom_flaechenbezogen)
                XML_Schreiben(objXMLWriter, "R42", VB_Zonen_Nutzungsprofil(i).Luftvolumenstrom_Luftwechsel_von)
                XML_Schreiben(objXMLWriter, "R43", VB_Zonen_Nutzungsprofil(i).Luftvolumenstrom_Luftwechsel_bis)
                XML_Schreiben(objXMLWriter, "R44", VB_Zonen_Nutzungsprofil(i).Luftvolumenstrom_Luftwechsel_Luft_von)
                XML_Schreiben(objXMLWriter, "R45", VB_Zonen_Nutzungsprofil(i).Luftvolumenstrom_Luftwechsel_Luft_bis)
                XML_Schreiben(objXMLWriter, "R46", VB_Zonen_Nutzungsprofil(i).Mindestaußenluftvolumenstrom_Gebaeude)
                XML_Schreiben(objXMLWriter, "R47", VB_Zonen_Nutzungsprofil(i).Relative_Abwesenheit_RLT)
                XML_Schreiben(objXMLWriter, "R48", VB_Zonen_Nutzungsprofil(i).Teilbetriebsfaktor_Gebaeudebetriebszeit)
                XML_Schreiben(objXMLWriter, "R50", VB_Zonen_Nutzungsprofil(i).Wartungswert_der_Beleuchtung_erforderlich)
                XML_Schreiben(objXMLWriter, "R51", VB_Zonen_Nutzungsprofil(i).Hoehe_der_Nutzebene)
                XML_Schreiben(objXMLWriter, "R52", VB_Zonen_Nutzungsprofil(i).Minderungsfaktor)
                XML_Schreiben(objXMLWriter, "R53", VB_Zonen_Nutzungsprofil(i).relative_Abwesenheit)
                XML_Schreiben(objXMLWriter, "R54", VB_Zonen_Nutzungsprofil(i).Raumindex)
                XML_Schreiben(objXMLWriter, "R55", VB_Zonen_Nutzungsprofil(i).Minderungsfaktor_Betriebszeit)
                XML_Schreiben(objXMLWriter, "R56", VB_Zonen_Nutzungsprofil(i).Uebergeordnete_Nutzung)
                XML_Schreiben(objXMLWriter, "R57", VB_Zonen_Nutzungsprofil(i).Wartungswert_minus_1_Stufe_der_Beleuchtung)
                XML_Schreiben(objXMLWriter, "R58", VB_Zonen_Nutzungsprofil(i).Wartungswert_plus_1_Stufe_der_Beleuchtung)
                XML_Schreiben(objXMLWriter, "R59", VB_Zonen_Nutzungsprofil(i).Wartungswert_plus_2_Stufe_der_Beleuchtung)
                XML_Schreiben(objXMLWriter, "R60", VB_Zonen_Nutzungsprofil(i).Belegungsdichte_gering)
                XML_Schreiben(objXMLWriter, "R61", VB_Zonen_Nutzungsprofil(i).Belegungsdichte_mittel)
                XML_Schreiben(objXMLWriter, "R62", VB_Zonen_Nutzungsprofil(i).Belegungsdichte_hoch)
                XML_Schreiben(objXMLWriter, "R63", VB_Zonen_Nutzungsprofil(i).Anpassungsfaktor_vertikaler_Flaechen)
                XML_Schreiben(objXMLWriter, "R64", VB_Zonen_Nutzungsprofil(i).Nutzung_niedrige_Innentemperatur)
                XML_Schreiben(objXMLWriter, "R70", VB_Zonen_Nutzungsprofil(i).Intern_Personen_Vollnutzung)
                XML_Schreiben(objXMLWriter, "R71", VB_Zonen_Nutzungsprofil(i).Intern_Personen_tief)
                XML_Schreiben(objXMLWriter, "R72", VB_Zonen_Nutzungsprofil(i).Intern_Personen_mittel)
                XML_Schreiben(objXMLWriter, "R73", VB_Zonen_Nutzungsprofil(i).Intern_Personen_hoch)
                XML_Schreiben(objXMLWriter, "R74", VB_Zonen_Nutzungsprofil(i).Intern_Arbeitshilfen_Vollnutzung)
                XML_Schreiben(objXMLWriter, "R75", VB_Zonen_Nutzungsprofil(i).Intern_Arbeitshilfen_tief)
                XML_Schreiben(objXMLWriter, "R76", VB_Zonen_Nutzungsprofil(i).Intern_Arbeitshilfen_mittel)
                XML_Schreiben(objXMLWriter, "R77", VB_Zonen_Nutzungsprofil(i).Intern_Arbeitshilfen_hoch)
                XML_Schreiben(objXMLWriter, "R78", VB_Zonen_Nutzungsprofil(i).Intern_Waermezufuhr_Personen_tief)
                XML_Schreiben(objXMLWriter, "R79", VB_Zonen_Nutzungsprofil(i).Intern_Waermezufuhr_Personen_mittel)
                XML_Schreiben(objXMLWriter, "R80", VB_Zonen_Nutzungsprofil(i).Intern_Waermezufuhr_Personen_hoch)
                XML_Schreiben(objXMLWriter, "R81", VB_Zonen_Nutzungsprofil(i).Intern_Waermezufuhr_Arbeitshilfen_tief)
                XML_Schreiben(objXMLWriter, "R82", VB_Zonen_Nutzungsprofil(i).Intern_Waermezufuhr_Arbeitshilfen_mittel)
                XML_Schreiben(objXMLWriter, "R83", VB_Zonen_Nutzungsprofil(i).Intern_Waermezufuhr_Arbeitshilfen_hoch)
                XML_Schreiben(objXMLWriter, "R84", VB_Zonen_Nutzungsprofil(i).Summand_Automationsgrad_D)
                XML_Schreiben(objXMLWriter, "R85", VB_Zonen_Nutzungsprofil(i).Summand_Automationsgrad_C)
                XML_Schreiben(objXMLWriter, "R86", VB_Zonen_Nutzungsprofil(i).Summand_Automationsgrad_B)
                XML_Schreiben(objXMLWriter, "R87", VB_Zonen_Nutzungsprofil(i).Summand_Automationsgrad_A)
                XML_Schreiben(objXMLWriter, "R88", VB_Zonen_Nutzungsprofil(i).f_adapt_D)
                XML_Schreiben(objXMLWriter, "R89", VB_Zonen_Nutzungsprofil(i).f_adapt_C)
                XML_Schreiben(objXMLWriter, "R90", VB_Zonen_Nutzungsprofil(i).f_adapt_B)
                XML_Schreiben(objXMLWriter, "R91", VB_Zonen_Nutzungsprofil(i).f_adapt_A)
                XML_Schreiben(objXMLWriter, "R92", VB_Zonen_Nutzungsprofil(i).Intern_Waermezufuhr_tief)
                XML_Schreiben(objXMLWriter, "R93", VB_Zonen_Nutzungsprofil(i).Intern_Waermezufuhr_mittel)
                XML_Schreiben(objXMLWriter, "R94", VB_Zonen_Nutzungsprofil(i).Intern_Waermezufuhr_hoch)

                ' Closes the Nutzungsprofil element opened at the top of the loop, so each
                ' record's fields stay inside its own element.
                .WriteEndElement()
            Next
        End With

        '[Close the XmlTextWriter]
        With objXMLWriter
            ' Closes the root element; WriteEndDocument then ends the document, and Close flushes
            ' the buffered output and releases the file.
            .WriteEndElement()
            .WriteEndDocument()
            .Close()
        End With
    End Sub
#End Region


#Region "RichtwerteWW_XML"
    ''' <summary>
    ''' Reads the file written by RichtwerteWW_XML_Speichern node by node and fills
    ''' VB_Richtwerte_WW_2018 and VB_Richtwerte_WW_2023 through RichtwerteWW_Lesen. Fields absent
    ''' from the file keep the values they already had.
    ''' </summary>
    Public Sub RichtwerteWW_XML_Laden()

        ' Nummer and Typ carry state across Read calls: a start element sets them, and the next
        ' text node is stored under them. Nummer starts at 0, so text before the first record
        ' element would go to index 0.
        Dim Nummer As Single = 0
        Dim Typ As String = ""
        Dim Wert As String = ""
        Dim Datei As String = VB_Version.DatenPfadVorlagen & "\Daten\RichtwerteWW.xml"
        ' DtdProcessing.Ignore makes the reader skip a DOCTYPE declaration instead of throwing
        ' when it meets one.
        Dim objXMLReader As Xml.XmlReader = New Xml.XmlTextReader(Datei) With {.DtdProcessing = Xml.DtdProcessing.Ignore}

        With objXMLReader
            Do While .Read
                Select Case .NodeType
                    Case Xml.XmlNodeType.Element
                        ' A record element sets the current number. Every attribute is read and
                        ' the last one wins; with only Nr present, Nummer becomes that record's
                        ' number. A non-numeric value makes CSng throw.
                        If .Name = "RichtwerteWW" Then
                            If .AttributeCount > 0 Then
                                Do While .MoveToNextAttribute
                                    Nummer = CSng(.Value)
                                Loop
                            End If
                        Else
                            ' Every other element, including the Richtwerte root and each field
                            ' tag, becomes the current Typ. The root carries no direct text, so it
                            ' never reaches RichtwerteWW_Lesen.
                            If Not .Name = "" Then
                                Typ = .Name
                            End If
                        End If

                    ' Only Text nodes are handled; whitespace between elements arrives as a
                    ' different node type and is skipped. An empty field element such as <R01/>
                    ' produces no text node, so that field keeps its previous value.
                    Case Xml.XmlNodeType.Text
                        If Not .Value = "" Then
                            Wert = .Value
                            ' Example: <RichtwerteWW Nr="3"><R13>12,5</R13> gives Nummer = 3, Typ
                            ' = "R13" and Wert = "12,5", which ends in
                            ' VB_Richtwerte_WW_2023(3).Nutzungsbezogen_Wert parsed by CSng under
                            ' the current culture.
                            RichtwerteWW_Lesen(Nummer, Typ, Wert)
                        End If
                End Select
            Loop
            ' Closing the reader releases the file so it can be saved again afterwards.
            .Close()
        End With

        objXMLReader = Nothing
    End Sub
    ''' <summary>
    ''' Stores one text value into the record at index Nr. Both Select blocks run on every call, but
    ''' their code sets (R00–R08 and R10–R18) do not overlap, so at most one field is set. Unknown
    ''' codes are ignored. An Nr outside either array's bounds throws before any field is set.
    ''' </summary>
    Public Sub RichtwerteWW_Lesen(ByVal Nr As Single, ByVal Typ As String, ByVal Wert As String)

        ' With on an array element assigns through to the stored element, so the changes persist
        ' in the global array.
        With VB_Richtwerte_WW_2018(Nr)
            Select Case Typ
                Case "R00"
                    ' CBool accepts "True"/"False" and numeric text (zero is False); any other
                    ' text throws InvalidCastException and stops the whole load.
                    .Aktiv = CBool(Wert)
                Case "R01"
                    .Bezeichnung = Wert
                Case "R02"
                    ' Numeric fields are parsed with CSng under the current culture, so the
                    ' decimal separator in the file must match the culture in use when loading.
                    .Nutzungsbezogen_Art = CSng(Wert)
                Case "R03"
                    .Nutzungsbezogen_Wert = CSng(Wert)
                Case "R04"
                    .Flaechenbezogen_Art = CSng(Wert)
                Case "R05"
                    .Flaechenbezogen_Wert = CSng(Wert)
                Case "R06"
                    .Anzahl_Spitzenzapfungen = CSng(Wert)
                Case "R07"
                    .DIN = CBool(Wert)
                Case "R08"
                    .Anwendung = Wert
            End Select
        End With

        ' The 2023 set reuses the same field layout as the 2018 set, with the codes shifted by
        ' ten.
        With VB_Richtwerte_WW_2023(Nr)
            Select Case Typ
                Case "R10"
                    .Aktiv = CBool(Wert)
                Case "R11"
                    .Bezeichnung = Wert
                Case "R12"
                    .Nutzungsbezogen_Art = CSng(Wert)
                Case "R13"
                    .Nutzungsbezogen_Wert = CSng(Wert)
                Case "R14"
                    .Flaechenbezogen_Art = CSng(Wert)
                Case "R15"
                    .Flaechenbezogen_Wert = CSng(Wert)
                Case "R16"
                    .Anzahl_Spitzenzapfungen = CSng(Wert)
                Case "R17"
                    .DIN = CBool(Wert)
                Case "R18"
                    .Anwendung = Wert
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Writes records 1 through VB_Anzahl_RichtwerteWW to the same file that RichtwerteWW_XML_Laden
    ''' reads. Each record element holds both the 2018 and the 2023 entry of the same index, which
    ''' is why the loader separates them by tag code alone.
    ''' </summary>
    Public Sub RichtwerteWW_XML_Speichern()

        Dim i As Single
        Dim Datei As String = VB_Version.DatenPfadVorlagen & "\Daten\RichtwerteWW.xml"
        Dim objXMLWriter As New Xml.XmlTextWriter(Datei, Encoding.Default)
        '[Generate the XML]
        With objXMLWriter
            .WriteStartDocument()
            .WriteStartElement("Richtwerte")
            ' With a count of zero only an empty Richtwerte root is written, and loading such a
            ' file changes nothing.
            For i = 1 To VB_Anzahl_RichtwerteWW

                .WriteStartElement("RichtwerteWW")
                .WriteAttributeString("Nr", CStr(i))
                ' The inner With replaces the implicit target, so the writer has to be passed by
                ' name to XML_Schreiben.
                With VB_Richtwerte_WW_2018(i)
                    XML_Schreiben(objXMLWriter, "R00", .Aktiv)
                    XML_Schreiben(objXMLWriter, "R01", .Bezeichnung)
                    XML_Schreiben(objXMLWriter, "R02", .Nutzungsbezogen_Art)
                    XML_Schreiben(objXMLWriter, "R03", .Nutzungsbezogen_Wert)
                    XML_Schreiben(objXMLWriter, "R04", .Flaechenbezogen_Art)
                    XML_Schreiben(objXMLWriter, "R05", .Flaechenbezogen_Wert)
                    XML_Schreiben(objXMLWriter, "R06", .Anzahl_Spitzenzapfungen)
                    XML_Schreiben(objXMLWriter, "R07", .DIN)
                    XML_Schreiben(objXMLWriter, "R08", .Anwendung)
                End With
                With VB_Richtwerte_WW_2023(i)
                    XML_Schreiben(objXMLWriter, "R10", .Aktiv)
                    XML_Schreiben(objXMLWriter, "R11", .Bezeichnung)
                    XML_Schreiben(objXMLWriter, "R12", .Nutzungsbezogen_Art)
                    XML_Schreiben(objXMLWriter, "R13", .Nutzungsbezogen_Wert)
                    XML_Schreiben(objXMLWriter, "R14", .Flaechenbezogen_Art)
                    XML_Schreiben(objXMLWriter, "R15", .Flaechenbezogen_Wert)
                    XML_Schreiben(objXMLWriter, "R16", .Anzahl_Spitzenzapfungen)
                    XML_Schreiben(objXMLWriter, "R17", .DIN)
                    XML_Schreiben(objXMLWriter, "R18", .Anwendung)
                End With
                ' Ends the RichtwerteWW element, so the loader sees the next record's Nr before
                ' any of that record's fields.
                .WriteEndElement()
            Next
        End With

        '[Close the XmlTextWriter]
        With objXMLWriter
            ' Closes the root, ends the document and releases the file.
            .WriteEndElement()
            .WriteEndDocument()
            .Close()
        End With
    End Sub

    ''' <summary>
    ''' Writes the single lighting record VB_Beleuchtung(Nummer) to a path chosen by the caller,
    ''' creating or overwriting that file. The record element's name comes from MySprache applied to
    ''' a setting, so it can differ between runs, and a reader should not rely on a fixed name.
    ''' </summary>
    Public Sub Beleuchtung_XML_Speichern(ByVal Datei As String,
                                         ByVal Nummer As Single)
        Dim i As Single
        Dim objXMLWriter As New Xml.XmlTextWriter(Datei, Encoding.Default)
        '[Generate the XML]
        With objXMLWriter
            .WriteStartDocument()
            .WriteStartElement("Versorgung")

            ' Inside this With block the implicit target is the lighting record, so the writer
            ' calls below name objXMLWriter explicitly.
            With VB_Beleuchtung(Nummer)
                objXMLWriter.WriteStartElement(MySprache(My.Settings.Beschriftung_Beleuchtung))
                objXMLWriter.WriteAttributeString("Nr", CStr(i))

                ' Lighting fields use a contiguous B00–B16 code range, separate from the R codes
                ' of the other files.
                XML_Schreiben(objXMLWriter, "B00", .Aktiv)
                XML_Schreiben(objXMLWriter, "B01", .Bezeichnung)
                XML_Schreiben(objXMLWriter, "B02", .Berechnungsart)
                XML_Schreiben(objXMLWriter, "B03", .Bewertungsleistung)
                XML_Schreiben(objXMLWriter, "B04", .Praesenzmelder)
                XML_Schreiben(objXMLWriter, "B05", .Anteil_1)
                XML_Schreiben(objXMLWriter, "B06", .Beleuchtungsart_1)
                XML_Schreiben(objXMLWriter, "B07", .Lampenart_1)
                XML_Schreiben(objXMLWriter, "B08", .Anteil_2)
                XML_Schreiben(objXMLWriter, "B09", .Beleuchtungsart_2)
                XML_Schreiben(objXMLWriter, "B10", .Lampenart_2)
                XML_Schreiben(objXMLWriter, "B11", .Anteil_3)
                XML_Schreiben(objXMLWriter, "B12", .Beleuchtungsart_3)
                XML_Schreiben(objXMLWriter, "B13", .Lampenart_3)
                XML_Schreiben(objXMLWriter, "B14", .Referenzanlage)
                XML_Schreiben(objXMLWriter, "B15", .Kontrollsystem)
                XML_Schreiben(objXMLWriter, "B16", .Monatsverteilung)

                ' Ends the record element; the root Versorgung element is closed after the With
                ' blocks.
                objXMLWriter.WriteEndElement()
            End With
        End With

        '[Close the XmlTextWriter]
        With objXMLWriter
            ' Closes the root, ends the document and releases the caller's file.
            .WriteEndElement()
            .WriteEndDocument()
            .Close()
        End With
    End Sub

#End Region

End Module
