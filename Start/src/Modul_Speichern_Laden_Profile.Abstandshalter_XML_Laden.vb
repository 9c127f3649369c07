' Loads spacer data from Daten\Abstandshalter.xml in the application folder into
' VB_Konstante.Abstandshalter, reading the file node by node with an XmlReader. An Abstandshalter
' element sets the current array index, the next element name picks the field, and the text that
' follows is written into that entry. Any error ends loading quietly, and entries already read
' keep their values.
Partial Module Modul_Speichern_Laden_Profile
    Public Sub Abstandshalter_XML_Laden()
        Try
            Dim NodeIndex As Single = -1
            Dim NodeName As String = ""
            Dim NodeInnerText As String = ""
            Dim sDatei As String = My.Application.Info.DirectoryPath & "\Daten\Abstandshalter.xml"

            Using reader As Xml.XmlReader = New Xml.XmlTextReader(sDatei)
            With reader
                Do While .Read()
                    Select Case .NodeType
                        Case Xml.XmlNodeType.Element
                            If .Name = "Abstandshalter" Then
                                If .AttributeCount > 0 Then
                                    Do While .MoveToNextAttribute
                                        ' Each attribute is converted in turn, so the last one
                                        ' sets the index; an attribute value of "3" sends the
                                        ' following text to entry 3.
                                        NodeIndex = CSng(.Value)
                                    Loop
                                End If
                            Else
                                If .Name <> "" Then
                                    ' The name stays in effect until the next element starts, so
                                    ' only text under A00 or A01 changes a field.
                                    NodeName = .Name
                                End If
                            End If
                        Case Xml.XmlNodeType.Text
                            If .Value <> "" Then
                                NodeInnerText = .Value
                                With VB_Konstante.Abstandshalter(CInt(NodeIndex))
                                    Select Case NodeName
                                        Case "A00"
                                            .Name = NodeInnerText
                                        Case "A01"
                                            .UWert = CSng(NodeInnerText)
                                    End Select
                                End With
                            End If
                    End Select
                Loop
                .Close()
            End With
            End Using
        Catch ex As Exception
        End Try
    End Sub

End Module
