' Reads one hot-water profile from an XML file into the entry of VB_Warmwasser selected by Nummer,
' using a forward-only XmlTextReader. Each element start tag records its name as the current
' field. The text node that follows is then matched by that name against a fixed table of codes
' W00 to W62 and stored in the matching member. The element whose name equals the label built from
' MySprache and a settings value is handled apart, by reading its attributes instead. With Option
' Strict Off, the Single index and any conversion from text to the member types happen implicitly
' at runtime.
Option Strict Off
Option Explicit On
Partial Module Modul_Speichern_Laden_Profile


    ''' <summary>
    ''' Datei is passed straight to the reader as the source to open. Nummer selects the target
    ''' entry and is converted implicitly to the index type, so a fractional value is rounded.
    ''' Members whose code does not occur in the file keep whatever value the entry already held.
    ''' </summary>
    Public Sub Warmwasser_XML_Laden(ByVal Datei As String, ByVal Nummer As Single)

        ' Receives the numeric attribute values of the label element; with several attributes each
        ' one overwrites the previous, so only the last survives.
        Dim Wert As Single

        ' Carries the name of the most recent start tag across reads, linking each text node to
        ' the element opened before it; an end tag does not clear it.
        Dim Feld As String
        ' Holds the content of the current text node until the Select Case below stores it.
        Dim Buchstabe As String
        '------------------------------------------------------------------------

        Wert = 0
        Feld = ""
        Buchstabe = ""
        '------------------------------------------------------------------------

        Dim myXmlTextReader As System.Xml.XmlTextReader = New System.Xml.XmlTextReader(Datei)
        ' Clearing the resolver stops the reader from fetching external DTDs or entities
        ' referenced in the file, so only the file's own content is parsed.
        myXmlTextReader.XmlResolver = Nothing
        With myXmlTextReader
            Try

            ' Parse the file node by node.
            Do While .Read

                ' Only Element and Text nodes are acted on. Under the reader's default settings,
                ' whitespace between tags arrives as a Whitespace node type and is skipped, as are
                ' end tags, comments and declarations.
                Select Case .NodeType

                    Case Xml.XmlNodeType.Element

                        ' The name to match is computed at runtime and compared as a whole string;
                        ' any element name that differs goes to the Else branch and becomes the
                        ' current field.
                        If .Name = MySprache(My.Settings.Beschriftung_Warmwasser) Then

                            If .AttributeCount > 0 Then

                                Do While .MoveToNextAttribute

                                    ' Each attribute value must convert to Single. Text that CSng
                                    ' cannot parse raises an exception that ends the load, and the
                                    ' Finally block still closes the reader.
                                    Wert = CSng(.Value)

                                Loop

                            End If

                        Else

                            ' Names of enclosing container elements are remembered here as well,
                            ' but they match no code below, so text placed directly in them is not
                            ' stored.
                            If (.Name) <> "" Then Feld = (.Name) 'Merken des Feldes

                        End If

                    ' A text node follows its element's start tag. For example,
                    ' <W01>Speicher</W01> first sets Feld to "W01" in the Element branch, then
                    ' delivers the Text node "Speicher", which is written to Bezeichnung.
                    Case Xml.XmlNodeType.Text

                        ' An element written as <W05/> or <W05></W05> yields no non-empty text, so
                        ' the member keeps its previous value rather than being set to an empty
                        ' string.
                        If (.Value) <> "" Then

                            Buchstabe = (.Value) 'Merken der Buchstaben

                            ' The entry is addressed afresh for every stored text node, so an
                            ' index outside the range of VB_Warmwasser raises an exception on the
                            ' first value rather than at the start.
                            With VB_Warmwasser(Nummer)

                                ' Each code maps to exactly one member. A Feld with no matching
                                ' code, such as an unknown or container element name, falls
                                ' through without any assignment.
                                Select Case Feld

                                    Case "W00"

                                        .Aktiv = Buchstabe

                                    Case "W01"

                                        .Bezeichnung = Buchstabe

                                    Case "W02"

                                        .Speicher_vorhanden = Buchstabe

                                    Case "W03"

                                        .Solaranlage_vorhanden = Buchstabe

                                    Case "W04"

                                        .Verteilung_Art_Berechnung = Buchstabe

                                    Case "W05"

                                        .Verteilung_Zirkulation = Buchstabe

                                    Case "W06"

                                        .Verteilung_Zirkulationspumpe = Buchstabe

                                    Case "W07"

                                        .Verteilung_Installationswand = Buchstabe

                                    Case "W08"

                                        .Verteilung_Dezentral = Buchstabe

                                    Case "W09"

                                        .Verteilleitungen_Typ = Buchstabe

                                    Case "W10"

                                        .Strangleitungen_Typ = Buchstabe

                                    Case "W11"

                                        .Stichleitungen_Typ = Buchstabe

                                    Case "W12"

                                        .Speicher_Typ = Buchstabe

                                    Case "W13"

                                        .Speicher_Zone = Buchstabe

                                    Case "W14"

                                        .Speicher_Baujahr_1 = Buchstabe

                                    Case "W15"

                                        .Speicher_Baujahr_2 = Buchstabe

                                    Case "W16"

                                        .Speicher_Baujahr_3 = Buchstabe

                                    Case "W17"

                                        .Speicher_Aufstellung = Buchstabe

                                    Case "W18"

                                        .Speicher_Elektrospeichertyp = Buchstabe

                                    Case "W19"

                                        .Speicher_selber_Raum = Buchstabe

                                    Case "W20"

                                        .Solar_Anlagentyp = Buchstabe

                                    Case "W21"

                                        .Solar_Kollektortyp = Buchstabe

                                    Case "W22"

                                        .Solar_Baujahr = Buchstabe

                                    Case "W23"

                                        .Solar_Neigung = Buchstabe

                                    Case "W24"

                                        .Solar_Ausrichtung = Buchstabe

                                    Case "W25"

                                        .Erzeuger_Typ = Buchstabe

                                    Case "W26"

                                        .Erzeuger_Energietraeger = Buchstabe

                                    Case "W27"

                                        .Erzeuger_Zone = Buchstabe

                                    Case "W28"

                                        .Referenzanlage = Buchstabe

                                    Case "W29"

                                        .Erzeuger_Fernwaerme_Art_Hausstation = Buchstabe

                                    Case "W30"

                                        .Erzeuger_Fernwaerme_Daemmklasse = Buchstabe


                                    Case "W31"

                                        .Verteilung_Gruppe_Berechnung = Buchstabe

                                    Case "W32"

                                        .Leitungsverlegung = Buchstabe

                                    Case "W33"

                                        .Verteilung_Gruppe_Dezentral_Berechnung = Buchstabe

                                    Case "W34"

                                        .Gleicher_Erzeuger_Heizung = Buchstabe

                                    Case "W35"

                                        .Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung = Buchstabe

                                    Case "W36"

                                        .Erzeuger_Fernwaerme_Hausstation_Aufstellung = Buchstabe

                                    Case "W37"

                                        .Erzeuger_Fernwaerme_Vorlauftemperaturregelung = Buchstabe

                                    Case "W38"

                                        .Erzeuger_WP_Betriebsmodus = Buchstabe

                                    Case "W39"

                                        .Erzeuger_WP_Baujahr = Buchstabe

                                    Case "W40"

                                        .Solar_Anlagenart = Buchstabe

                                    Case "W41"

                                        .Verteilung_Dezentral_Typ = Buchstabe

                                    Case "W42"

                                        .Verteilung_Dezentral_Regelung = Buchstabe

                                    Case "W43"

                                        .Solar_Manuell_Kollektorflaeche = Buchstabe

                                    Case "W44"

                                        .Solar_Manuell_Speichervolumen_Bereitschaftsteil = Buchstabe

                                    Case "W45"

                                        .Solar_Manuell_Speichervolumen_Solarteil = Buchstabe

                                    Case "W46"

                                        .Solar_Manuell_Kollektorflaeche_Aktiv = Buchstabe

                                    Case "W47"

                                        .Solar_Manuell_Speichervolumen_Bereitschaftsteil_Aktiv = Buchstabe

                                    Case "W48"

                                        .Solar_Manuell_Speichervolumen_Solarteil_Aktiv = Buchstabe

                                    Case "W49"

                                        .Erzeuger_WP_Heizleistung_Aktiv = Buchstabe

                                    Case "W50"

                                        .Erzeuger_WP_Heizleistung = Buchstabe

                                    Case "W51"

                                        .Uebergabe_Korrektur_Waermebedarf = Buchstabe

                                    Case "W52"

                                        .Erzeuger_WP_Baujahr_2026_alle_anderen = Buchstabe

                                    ' W62 sits between W52 and W53. Because every code is
                                    ' distinct, the position of a case has no effect on which
                                    ' member is written.
                                    Case "W62"

                                        .Erzeuger_WP_Baujahr_2026_Luft_Wasser = Buchstabe


                                    ' Codes W53 to W61 fill the EE2024 members, first for the
                                    ' solar system and then for the heat generator.
                                    Case "W53"

                                        .EE2024_Aktiv_Solaranlage = Buchstabe

                                    Case "W54"

                                        .EE2024_Heizwaermeerzeuger_Solaranlage = Buchstabe

                                    Case "W55"

                                        .EE2024_Energietraeger_Solaranlage = Buchstabe

                                    Case "W56"

                                        .EE2024_Zuordnung_Solaranlage = Buchstabe

                                    Case "W57"

                                        .EE2024_Aktiv_Waermeerzeuger = Buchstabe

                                    Case "W58"

                                        .EE2024_Heizwaermeerzeuger_Waermeerzeuger = Buchstabe

                                    Case "W59"

                                        .EE2024_Energietraeger_Waermeerzeuger = Buchstabe

                                    Case "W60"

                                        .EE2024_Energietraeger_Anteil_Waermeerzeuger = Buchstabe

                                    Case "W61"

                                        .EE2024_Zuordnung_Waermeerzeuger = Buchstabe


                                End Select

                            End With

                        End If

                End Select
            Loop

            ' Releases the file, whether or not the document was read without an exception.
            Finally
            .Close()
            End Try

        End With

    End Sub
End Module
