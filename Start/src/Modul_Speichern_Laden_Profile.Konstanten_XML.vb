' Mirrors program-wide constant tables (primary-energy factors, glazing, frames, spacers) to and
' from XML files in a Daten folder. Each save method walks its array from index 0 to the matching
' count inclusive and writes one entry element per item, carrying an Nr attribute and one child
' element per field with a short code tag. The loaders stream the file with an XmlTextReader and
' write each text value into the array slot named by the last Nr attribute seen. Field codes must
' stay identical between a save method and its loader, because the loader matches on the tag
' string alone. Values go through CStr on save and CSng, CBool or CInt on load, so both sides
' depend on the current culture's number format.
Option Strict Off
Option Explicit On

Imports System.Xml

Imports Steuerelement_Grafik_Anlage
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabbedMdi


Partial Module Modul_Speichern_Laden_Profile


    ''' <summary>
    ''' Overwrites PE_Faktoren.xml under the template data path with every primary-energy factor
    ''' entry, one entry element per array slot.
    ''' </summary>
    Public Sub PE_Faktoren_XML_Speichern()
        Dim path As String = VB_Version.DatenPfadVorlagen & "\Daten\PE_Faktoren.xml"

        ' Encoding.Default picks the system's default code page, so the file is read back
        ' correctly with the same default encoding.
        Dim objXmlTextWriter As New XmlTextWriter(path, System.Text.Encoding.Default)

        objXmlTextWriter.WriteStartDocument()


        ' The root element shares the entry element's name; the loader tells them apart only
        ' because the root carries no attribute, so renaming either one means changing the loader
        ' test too.
        objXmlTextWriter.WriteStartElement("PE_Faktoren")


        Dim g As Single
        ' The upper bound is inclusive, so a count of 5 writes six entries, Nr 0 to 5.
        For g = 0 To VB_Anzahl_Primaerenergiefaktoren
            With VB_Konstante.Primaerenergiefaktor(g)
                objXmlTextWriter.WriteStartElement("PE_Faktoren")
                ' Under Option Strict Off the Single counter is converted to text implicitly;
                ' whole numbers such as 3 are written as "3", which the loader turns back into the
                ' index.
                objXmlTextWriter.WriteAttributeString("Nr", g)

                XML_Schreiben(objXmlTextWriter, "P01", CStr(.PE_Faktor_Insgesamt))
                XML_Schreiben(objXmlTextWriter, "P02", CStr(.PE_Faktor_Erneuerbarer_Anteil))
                XML_Schreiben(objXmlTextWriter, "P03", CStr(.Faktor_fHS_HI))
                XML_Schreiben(objXmlTextWriter, "P04", CStr(.Faktor_CO2))
                XML_Schreiben(objXmlTextWriter, "P05", CStr(.Faktor_SO2))
                XML_Schreiben(objXmlTextWriter, "P06", CStr(.Faktor_NO2))
                XML_Schreiben(objXmlTextWriter, "P07", CStr(.Faktor_CO))
                XML_Schreiben(objXmlTextWriter, "P08", CStr(.Grundpreis))
                XML_Schreiben(objXmlTextWriter, "P09", CStr(.Verbrauchskosten))
                XML_Schreiben(objXmlTextWriter, "P10", CStr(.Heizwert))
                XML_Schreiben(objXmlTextWriter, "P11", .Einheit)
                ' The boolean is written as True or False text so CBool can parse it back; codes
                ' P12 to P14 are not written.
                XML_Schreiben(objXmlTextWriter, "P15", CStr(.PE_Faktor_eigener_Wert))

                objXmlTextWriter.WriteEndElement()
            End With
        Next g

        ' Closes the root element opened before the loop, which keeps the document well formed for
        ' the loader.
        objXmlTextWriter.WriteEndElement()
        objXmlTextWriter.WriteEndDocument()
        objXmlTextWriter.Close()
    End Sub
    ''' <summary>
    ''' Reads PE_Faktoren.xml as a forward-only stream and copies each field back into
    ''' VB_Konstante.Primaerenergiefaktor at the index given by the entry's Nr attribute. Slots and
    ''' fields that are not in the file keep their current values.
    ''' </summary>
    Public Sub PE_Faktoren_XML_Laden()
        Dim reader As XmlReader = Nothing
        Try
            Dim XML_Datei_Anfang As String = VB_Version.DatenPfadVorlagen & "\Daten\PE_Faktoren.xml"


            Dim CurElement As String = ""
            ' Holds the current target index; it stays -1 until the first entry element with an
            ' attribute has been read.
            Dim g As Single = -1
            Dim ElementText As String = ""
            ' Clearing the resolver stops the reader from fetching external resources such as DTDs
            ' referenced by the file.
            reader = New XmlTextReader(XML_Datei_Anfang) With {.XmlResolver = Nothing}
            While reader.Read()
                Select Case reader.NodeType
                    Case XmlNodeType.Element
                        ' Both the root and each entry use this name, but only entries have
                        ' attributes, so reading the root leaves g unchanged.
                        If reader.Name = "PE_Faktoren" Then

                            If reader.AttributeCount > 0 Then
                                ' Every attribute is read as the index, so the last attribute on
                                ' the element wins; a non-numeric value makes CSng throw, and the
                                ' Catch block ends the load.
                                While reader.MoveToNextAttribute()
                                    g = CSng(reader.Value)
                                End While
                            End If
                        Else
                            ' Any other element name becomes the field code for the text that
                            ' follows; the name is not reset at end tags.
                            If reader.Name <> "" Then
                                CurElement = reader.Name
                            End If
                        End If

                    Case XmlNodeType.Text
                        ' An element with no content produces no Text node, so the field it names
                        ' keeps its previous value.
                        If reader.Value <> "" Then
                            ElementText = reader.Value

                            ' The Single index is converted to an integer array index; for example
                            ' "2" read from Nr writes into slot 2.
                            With VB_Konstante.Primaerenergiefaktor(g)
                                Select Case CurElement
                                    ' P00 is accepted and ignored, so a file that contains it
                                    ' loads without error.
                                    Case "P00"
                                    Case "P01" : .PE_Faktor_Insgesamt = CSng(ElementText)
                                    Case "P02" : .PE_Faktor_Erneuerbarer_Anteil = CSng(ElementText)
                                    Case "P03" : .Faktor_fHS_HI = CSng(ElementText)
                                    Case "P04" : .Faktor_CO2 = CSng(ElementText)
                                    Case "P05" : .Faktor_SO2 = CSng(ElementText)
                                    Case "P06" : .Faktor_NO2 = CSng(ElementText)
                                    Case "P07" : .Faktor_CO = CSng(ElementText)
                                    Case "P08" : .Grundpreis = CSng(ElementText)
                                    Case "P09" : .Verbrauchskosten = CSng(ElementText)
                                    Case "P10" : .Heizwert = CSng(ElementText)
                                    Case "P11" : .Einheit = ElementText
                                    ' CBool accepts the True or False text written by the save
                                    ' method.
                                    Case "P15" : .PE_Faktor_eigener_Wert = CBool(ElementText)
                                End Select
                            End With
                        End If
                End Select
            End While

            ' Clearing the variable after Close keeps the Catch block from closing the reader a
            ' second time.
            reader.Close() : reader = Nothing
        Catch exp As Exception
            ' Any failure, such as a missing file, a bad number or an index outside the array, is
            ' swallowed. Entries read before the failure stay assigned and the rest keep their old
            ' values.
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites Verglasung.xml under the template data path with every glazing entry, including
    ''' the per-index total g-values.
    ''' </summary>
    Public Sub Verglasung_XML_Speichern()
        Dim path As String = VB_Version.DatenPfadVorlagen & "\Daten\Verglasung.xml"

        Dim objXmlTextWriter As New XmlTextWriter(path, System.Text.Encoding.Default)

        objXmlTextWriter.WriteStartDocument()


        objXmlTextWriter.WriteStartElement("Verglasung")


        Dim g As Single
        For g = 0 To VB_Anzahl_Verglasung
            With VB_Konstante.Verglasung(g)
                objXmlTextWriter.WriteStartElement("Verglasung")
                objXmlTextWriter.WriteAttributeString("Nr", g)

                XML_Schreiben(objXmlTextWriter, "V00", .Name)
                XML_Schreiben(objXmlTextWriter, "V01", CStr(.UWert))
                XML_Schreiben(objXmlTextWriter, "V02", CStr(.GWert))
                XML_Schreiben(objXmlTextWriter, "V03", CStr(.Teta_D65))
                XML_Schreiben(objXmlTextWriter, "V04", CStr(.Teta_e))
                ' Tag numbers are not array indices: V05 to V17 hold GWert_tot(1) to
                ' GWert_tot(13), so V05 maps to index 1.
                XML_Schreiben(objXmlTextWriter, "V05", CStr(.GWert_tot(1)))
                XML_Schreiben(objXmlTextWriter, "V06", CStr(.GWert_tot(2)))
                XML_Schreiben(objXmlTextWriter, "V07", CStr(.GWert_tot(3)))
                XML_Schreiben(objXmlTextWriter, "V08", CStr(.GWert_tot(4)))
                XML_Schreiben(objXmlTextWriter, "V09", CStr(.GWert_tot(5)))
                XML_Schreiben(objXmlTextWriter, "V10", CStr(.GWert_tot(6)))
                XML_Schreiben(objXmlTextWriter, "V11", CStr(.GWert_tot(7)))
                XML_Schreiben(objXmlTextWriter, "V12", CStr(.GWert_tot(8)))
                XML_Schreiben(objXmlTextWriter, "V13", CStr(.GWert_tot(9)))
                XML_Schreiben(objXmlTextWriter, "V14", CStr(.GWert_tot(10)))
                XML_Schreiben(objXmlTextWriter, "V15", CStr(.GWert_tot(11)))
                XML_Schreiben(objXmlTextWriter, "V16", CStr(.GWert_tot(12)))
                XML_Schreiben(objXmlTextWriter, "V17", CStr(.GWert_tot(13)))
                ' V18 is the sun-protection flag placed between the g-value codes, so the
                ' remaining g-values continue at V19.
                XML_Schreiben(objXmlTextWriter, "V18", CStr(.Sonnenschutzverglasung))
                ' V19 to V22 carry GWert_tot(14) to GWert_tot(17), for example V19 maps to index
                ' 14.
                XML_Schreiben(objXmlTextWriter, "V19", CStr(.GWert_tot(14)))
                XML_Schreiben(objXmlTextWriter, "V20", CStr(.GWert_tot(15)))
                XML_Schreiben(objXmlTextWriter, "V21", CStr(.GWert_tot(16)))
                XML_Schreiben(objXmlTextWriter, "V22", CStr(.GWert_tot(17)))
                ' Glastyp is an integer and is read back with CInt.
                XML_Schreiben(objXmlTextWriter, "V23", CStr(.Glastyp))


                objXmlTextWriter.WriteEndElement()
            End With
        Next g

        objXmlTextWriter.WriteEndElement()
        objXmlTextWriter.WriteEndDocument()
        objXmlTextWriter.Close()
    End Sub
    ''' <summary>
    ''' Reads glazing entries with the same rules as PE_Faktoren_XML_Laden. This method reads from
    ''' the template data folder.
    ''' </summary>
    Public Sub Verglasung_XML_Laden()
        Dim reader As XmlReader = Nothing
        Try
            Dim XML_Datei_Anfang As String = VB_Version.DatenPfadVorlagen & "\Daten\Verglasung.xml"


            Dim CurElement As String = ""
            Dim g As Single = -1
            Dim ElementText As String = ""
            reader = New XmlTextReader(XML_Datei_Anfang) With {.XmlResolver = Nothing}
            While reader.Read()
                Select Case reader.NodeType
                    Case XmlNodeType.Element
                        ' The loader's entry-name test must match the element name written in
                        ' Verglasung_XML_Speichern.
                        If reader.Name = "Verglasung" Then

                            If reader.AttributeCount > 0 Then
                                While reader.MoveToNextAttribute()
                                    g = CSng(reader.Value)
                                End While
                            End If
                        Else
                            If reader.Name <> "" Then
                                CurElement = reader.Name
                            End If
                        End If

                    Case XmlNodeType.Text
                        If reader.Value <> "" Then
                            ElementText = reader.Value

                            ' Writes go to the glazing slot given by the last Nr attribute read,
                            ' so a field that appears before any entry targets index -1.
                            With VB_Konstante.Verglasung(g)
                                Select Case CurElement
                                    Case "V00" : .Name = ElementText
                                    Case "V01" : .UWert = CSng(ElementText)
                                    Case "V02" : .GWert = CSng(ElementText)
                                    Case "V03" : .Teta_D65 = CSng(ElementText)
                                    Case "V04" : .Teta_e = CSng(ElementText)
                                    Case "V05" : .GWert_tot(1) = CSng(ElementText)
                                    Case "V06" : .GWert_tot(2) = CSng(ElementText)
                                    Case "V07" : .GWert_tot(3) = CSng(ElementText)
                                    Case "V08" : .GWert_tot(4) = CSng(ElementText)
                                    Case "V09" : .GWert_tot(5) = CSng(ElementText)
                                    Case "V10" : .GWert_tot(6) = CSng(ElementText)
                                    Case "V11" : .GWert_tot(7) = CSng(ElementText)
                                    Case "V12" : .GWert_tot(8) = CSng(ElementText)
                                    Case "V13" : .GWert_tot(9) = CSng(ElementText)
                                    Case "V14" : .GWert_tot(10) = CSng(ElementText)
                                    Case "V15" : .GWert_tot(11) = CSng(ElementText)
                                    Case "V16" : .GWert_tot(12) = CSng(ElementText)
                                    Case "V17" : .GWert_tot(13) = CSng(ElementText)
                                    ' V18 is the only boolean in this table; any other code here
                                    ' that is not a name or an integer goes through CSng.
                                    Case "V18" : .Sonnenschutzverglasung = CBool(ElementText)
                                    Case "V19" : .GWert_tot(14) = CSng(ElementText)
                                    Case "V20" : .GWert_tot(15) = CSng(ElementText)
                                    Case "V21" : .GWert_tot(16) = CSng(ElementText)
                                    Case "V22" : .GWert_tot(17) = CSng(ElementText)
                                    ' Codes not listed here are ignored, so extra tags in the file
                                    ' do not stop the load.
                                    Case "V23" : .Glastyp = CInt(ElementText)
                                End Select
                            End With
                        End If
                End Select
            End While

            ' Errors are handled exactly as in the primary-energy loader, with partial results
            ' kept.
            reader.Close() : reader = Nothing
        Catch exp As Exception
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes Rahmen.xml to the Daten folder beside the application executable, not the template
    ''' data path used for the factor and glazing files.
    ''' </summary>
    Public Sub Rahmen_XML_Speichern()

        Dim path As String = My.Application.Info.DirectoryPath & "\Daten\Rahmen.xml"

        Dim objXmlTextWriter As New XmlTextWriter(path, System.Text.Encoding.Default)

        objXmlTextWriter.WriteStartDocument()


        objXmlTextWriter.WriteStartElement("Rahmen")


        Dim g As Single
        ' Each frame entry carries only a name (R00) and a U-value (R01).
        For g = 0 To VB_Anzahl_Rahmen
            With VB_Konstante.Rahmen(g)
                objXmlTextWriter.WriteStartElement("Rahmen")
                objXmlTextWriter.WriteAttributeString("Nr", g)

                XML_Schreiben(objXmlTextWriter, "R00", .Name)
                XML_Schreiben(objXmlTextWriter, "R01", CStr(.UWert))

                objXmlTextWriter.WriteEndElement()
            End With
        Next g

        objXmlTextWriter.WriteEndElement()
        objXmlTextWriter.WriteEndDocument()
        objXmlTextWriter.Close()
    End Sub
    ''' <summary>
    ''' Reads Rahmen.xml from the application directory, the same place Rahmen_XML_Speichern writes
    ''' it.
    ''' </summary>
    Public Sub Rahmen_XML_Laden()
        Dim reader As XmlReader = Nothing
        Try
            Dim XML_Datei_Anfang As String = My.Application.Info.DirectoryPath & "\Daten\Rahmen.xml"


            Dim CurElement As String = ""
            Dim g As Single = -1
            Dim ElementText As String = ""
            reader = New XmlTextReader(XML_Datei_Anfang) With {.XmlResolver = Nothing}
            While reader.Read()
                Select Case reader.NodeType
                    Case XmlNodeType.Element
                        ' As in the other loaders, the root and the entries share the name Rahmen;
                        ' only the attribute on the entries moves the target index.
                        If reader.Name = "Rahmen" Then

                            If reader.AttributeCount > 0 Then
                                While reader.MoveToNextAttribute()
                                    g = CSng(reader.Value)
                                End While
                            End If
                        Else
                            If reader.Name <> "" Then
                                CurElement = reader.Name
                            End If
                        End If

                    Case XmlNodeType.Text
                        If reader.Value <> "" Then
                            ElementText = reader.Value

                            With VB_Konstante.Rahmen(g)
                                Select Case CurElement
                                    ' A frame name made up only of characters the reader returns
                                    ' as whitespace arrives as a Whitespace node, not Text, and is
                                    ' not applied.
                                    Case "R00"
                                        .Name = ElementText
                                    Case "R01"
                                        .UWert = CSng(ElementText)
                                End Select
                            End With
                        End If
                End Select
            End While

            ' Closes the reader after a full pass; an exception skips this line and is handled in
            ' the Catch block.
            reader.Close() : reader = Nothing
        Catch exp As Exception
            If reader IsNot Nothing Then reader.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes Abstandshalter.xml to the application's Daten folder with a name (A00) and U-value
    ''' (A01) per spacer, in the same layout as the frame file.
    ''' </summary>
    Public Sub Abstandshalter_XML_Speichern()

        Dim path As String = My.Application.Info.DirectoryPath & "\Daten\Abstandshalter.xml"

        Dim objXmlTextWriter As New XmlTextWriter(path, System.Text.Encoding.Default)

        objXmlTextWriter.WriteStartDocument()


        objXmlTextWriter.WriteStartElement("Abstandshalter")


        Dim g As Single
        ' Inclusive bound as in the other save methods, so VB_Anzahl_Abstandshalter + 1 entries
        ' are written.
        For g = 0 To VB_Anzahl_Abstandshalter
            With VB_Konstante.Abstandshalter(g)
                objXmlTextWriter.WriteStartElement("Abstandshalter")
                objXmlTextWriter.WriteAttributeString("Nr", g)

                XML_Schreiben(objXmlTextWriter, "A00", .Name)
                XML_Schreiben(objXmlTextWriter, "A01", CStr(.UWert))

                objXmlTextWriter.WriteEndElement()
            End With
        Next g

        objXmlTextWriter.WriteEndElement()
        objXmlTextWriter.WriteEndDocument()
        ' Closing the writer flushes the buffered output and releases the file.
        objXmlTextWriter.Close()
    End Sub
End Module
