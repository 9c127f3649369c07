' Reads the usage-profile XML file and passes each text node to Nutzungsprofil_Lesen, together
' with the latest Nutzungsprofil attribute value and the latest element name.
Imports System.Xml
Partial Module Modul_Speichern_Laden_Profile

  Sub Nutzungsprofile_XML_Laden()
    Dim Wert As Single = 0
    Dim Name As String = "", Inhalt As String = ""
    Dim ProfilDatei As String = VB_Version.DatenPfadVorlagen & "\Daten\Nutzungsprofile.xml"
    ' With XmlResolver set to Nothing, external entities and DTDs are not fetched.
    Dim XML_Objekt As XmlReader = New XmlTextReader(ProfilDatei) With {.XmlResolver = Nothing}
    With XML_Objekt
      While .Read
        Select Case .NodeType
          Case XmlNodeType.Element
            If .Name = "Nutzungsprofil" Then
              If .AttributeCount > 0 Then
                While .MoveToNextAttribute
                  ' If there are several attributes, only the last one's value stays in Wert.
                  Wert = CSng(.Value)
                End While
              End If
            Else
              If .Name <> "" Then
                Name = .Name
              End If
            End If
          Case XmlNodeType.Text
            If .Value <> "" Then
              Inhalt = .Value
              ' Wert and Name carry over between nodes, so later profiles reuse earlier values
              ' until they are replaced.
              Call Nutzungsprofil_Lesen(Wert, Name, Inhalt)
            End If
        End Select
      End While
      .Close()
    End With
  End Sub

End Module
