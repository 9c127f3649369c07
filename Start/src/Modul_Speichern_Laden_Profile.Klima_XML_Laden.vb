' Loads the settings of one climate (cooling) system entry from an XML file into the shared
' VB_Klima array. An XmlReader walks the document forward once, and each element name is
' remembered until the text node that follows it. That text is then converted and written to the
' matching field of VB_Klima(Nummer). The name-to-field mapping runs from C00 to C40.
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports DevComponents.DotNetBar
Imports System.Xml

Partial Module Modul_Speichern_Laden_Profile

    ''' <summary>
    ''' Fills the entry VB_Klima(Nummer) from the file at path Datei. Fields whose tags are missing
    ''' from the file keep whatever value they had before.
    ''' </summary>
    Sub Klima_XML_Laden(ByVal Datei As String, ByVal Nummer As Single)

        ' Each attribute of the Klima element overwrites this value, so the last one wins: <Klima
        ' a="1" b="2"> leaves 2.
        Dim Zahl As Single = 0.0
        ' Holds the name of the most recent element other than Klima, which decides the target
        ' field for the next text node.
        Dim Var As String = ""
        Dim Val As String = ""

        ' With the resolver set to Nothing, external resources such as referenced DTDs are not
        ' fetched while parsing.
        Dim xmlR As XmlReader = New XmlTextReader(Datei) With {.XmlResolver = Nothing}

        ' Durchlauf des Dokumentes
        Try
        With xmlR

            Do While .Read()

                ' Elementknoten finden
                Select Case .NodeType
                    Case XmlNodeType.Element
                        If .Name = "Klima" Then
                            If .AttributeCount > 0 Then
                                ' Moves the reader onto each attribute in turn and ends once none
                                ' remain.
                                Do While .MoveToNextAttribute
                                    Zahl = CSng(.Value)
                                Loop
                            End If
                        Else
                            ' Remembers the element name so the text node read next can be routed
                            ' to the right field.
                            If .Name <> "" Then
                                Var = .Name
                            End If
                        End If
                    ' Only Text nodes carry values. Text under Klima itself goes to whichever tag
                    ' was last remembered.
                    Case XmlNodeType.Text
                        If .Value <> "" Then
                            Val = .Value
                            With VB_Klima(Nummer)
                                Select Case Var

                                    ' CBool accepts "True"/"False" as well as numeric text, where
                                    ' any non-zero number gives True.
                                    Case "C00" : .Aktiv = CBool(Val)
                                    Case "C01" : .Bezeichnung = Val
                                    ' CSng parses with the current culture settings, so "1.5" and
                                    ' "1,5" can read differently. Non-numeric text throws, which
                                    ' leaves the fields assigned so far in place.
                                    Case "C02" : .Referenzanlage = CSng(Val)
                                    Case "C03" : .Kuehlsystem_Art = CSng(Val)
                                    Case "C04" : .Kaeltemaschine_Art_Direkt = CSng(Val)
                                    Case "C05" : .Kaeltemaschine_Art_Indirekt = CSng(Val)
                                    Case "C06" : .Uebergabe_Verteilung_Kaeltesystem = CSng(Val)
                                    Case "C07" : .Uebergabe_Art = CSng(Val)
                                    Case "C08" : .Teillastregelung_Direkt = CSng(Val)
                                    Case "C09" : .Teillastregelung_Indirekt = CSng(Val)
                                    Case "C10" : .Kuehlwassereintritt_Direkt = CSng(Val)
                                    Case "C11" : .Kuehlwassereintritt_Indirekt = CSng(Val)
                                    Case "C12" : .Kaeltemittel_Direkt = CSng(Val)
                                    Case "C13" : .Kaeltemittel_Indirekt = CSng(Val)
                                    Case "C14" : .Kuehlwasser_Ein_Austritt_Direkt = CSng(Val)
                                    Case "C15" : .Kuehlwasser_Ein_Austritt_Indirekt = CSng(Val)
                                    Case "C16" : .Kaltwasseraustrittstemperatur_Direkt = CSng(Val)
                                    Case "C17" : .Kaltwasseraustrittstemperatur_Indirekt = CSng(Val)

                                    Case "C18" : .Heizmedientemperatur_Indirekt = CSng(Val)
                                    Case "C19" : .Betriebsart_Pumpen = CSng(Val)
                                    ' C20 and C22 are matched but not stored, and unknown tag
                                    ' names fall through without any effect.
                                    Case "C20"
                                    Case "C21" : .Betriebszeit_Pumpen = CSng(Val)
                                    Case "C22"
                                    Case "C23" : .Kreislauf_Direkt = CSng(Val)
                                    Case "C24" : .Kreislauf_Indirekt = CSng(Val)

                                    Case "C25" : .Baujahr = CSng(Val)
                                    Case "C26" : .Erzeuger_Zone = CSng(Val)
                                    Case "C27" : .Adaption_Pumpen = CSng(Val)
                                    Case "C28" : .Hydraulischer_Abgleich = CSng(Val)
                                    Case "C29" : .Ueberstromeinrichtung = CSng(Val)
                                    Case "C30" : .Hydraulische_Entkopplung = CSng(Val)
                                    Case "C31" : .Pumpe_Neu_Altbau = CSng(Val)

                                    Case "C32" : .Druckverluste_Erzeuger = CSng(Val)
                                    Case "C33" : .Druckverluste_Verbraucher = CSng(Val)
                                    Case "C34" : .Druckverluste_Uebergabe = CSng(Val)
                                    Case "C35" : .Druckverluste_Uebergabeart = CSng(Val)
                                    Case "C36" : .Druckverluste_Kuehlturm = CSng(Val)
                                    Case "C37" : .Druckverluste_Ventile = CSng(Val)

                                    Case "C38" : .Druckverluste_Regelventile = CSng(Val)

                                    Case "C39" : .Temperaturspreizung = CSng(Val)
                                    Case "C40" : .Kaeltetraeger = CSng(Val)

                                End Select
                            End With

                        End If
                End Select

            Loop

        End With
        Finally
            ' Verbindung zu XmlReader schließen
            xmlR.Close()
        End Try

    End Sub

End Module
