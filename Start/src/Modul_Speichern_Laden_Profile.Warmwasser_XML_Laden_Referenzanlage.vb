' Reads a hot-water XML file and writes its values into the entry of
' VB_Warmwasser_Referenzgebaeude selected by Nummer. The reader walks the nodes in document order.
' Each element name other than the localized label becomes the current key in XML_Object. A later
' non-empty text node is then written into the field that the key selects. Option Strict Off lets
' each text string be assigned to fields of any type, with the conversion done at run time. The
' reader is closed in a Finally block, so the file is released whether loading ends normally or by
' an exception.
Option Strict Off
Option Explicit On

Imports DLL_Structure
Imports Infragistics.Win.UltraWinEditors
Imports DLL_Structure.Class_Structure

Partial Module Modul_Speichern_Laden_Profile


#Region "Referenzanlage"

#Region "HTML"

#End Region

#Region "XML"

    ''' <summary>
    ''' Nummer is a Single but is used as an array index, so Visual Basic converts it to Integer by
    ''' rounding half to even; for example, 2.5 selects entry 2 and 3.5 selects entry 4.
    ''' </summary>
    Public Sub Warmwasser_XML_Laden_als_Referenzanlage(Datei As String, Nummer As Single)

        ' Receives the attributes of the label element one after another, so only the last
        ' attribute's value remains; the assignment converts the text to Single at run time and
        ' throws if it is not numeric.
        Dim XML_Wert As Single = 0
        ' Keeps the name of the most recently opened element between nodes, so a text node is
        ' matched to whichever element opened last before it.
        Dim XML_Object As String = ""
        Dim XML_Wert_String As String = ""


        Dim xmlreader = New Xml.XmlTextReader(Datei)
        ' With no resolver, external resources referenced by the document, such as an external
        ' DTD, are not fetched while reading.
        xmlreader.XmlResolver = Nothing
        Dim xmlrdr As Xml.XmlReader = xmlreader
        Try
        ' Each Read advances one node, covering start elements, text, end elements and whitespace,
        ' until the end of the file.
        While xmlrdr.Read
            If xmlrdr.NodeType = Xml.XmlNodeType.Element Then
                ' The label name comes from MySprache applied to a setting, so it depends on the
                ' active language; this element only supplies attributes and never becomes the
                ' key, so any text directly inside it is applied under the key set before it.
                If xmlrdr.Name = MySprache(My.Settings.Beschriftung_Warmwasser) Then
                    If xmlrdr.AttributeCount > 0 Then
                        ' This moves the reader onto the attribute nodes; the following Read call
                        ' returns to normal node order after the element.
                        While xmlrdr.MoveToNextAttribute
                            XML_Wert = xmlrdr.Value
                        End While
                    End If
                Else
                    ' A non-empty name replaces the key; a new key takes effect only once a text
                    ' node follows it.
                    If xmlrdr.Name <> "" Then
                        XML_Object = xmlrdr.Name
                    End If
                End If

            End If
            ' Only nodes of type Text are applied, so CDATA sections, whitespace and comments
            ' never change a field.
            If xmlrdr.NodeType = Xml.XmlNodeType.Text Then
                If xmlrdr.Value <> "" Then
                    XML_Wert_String = xmlrdr.Value
                    With VB_Warmwasser_Referenzgebaeude(Nummer)
                        ' Keys are matched by exact, case-sensitive string; the root element and
                        ' any unknown names fall through without effect. Fields whose key is
                        ' absent from the file keep their previous values, because nothing is
                        ' reset before loading.
                        Select Case XML_Object


                            ' For example, <W00>True</W00> sets Aktiv from the text "True"; text
                            ' that cannot be converted to the field's type throws, and the
                            ' exception leaves the Sub after the Finally block closes the reader.
                            Case "W00"
                                .Aktiv = XML_Wert_String
                            Case "W01"
                                .Bezeichnung = XML_Wert_String
                            Case "W02"
                                .Speicher_vorhanden = XML_Wert_String
                            Case "W03"
                                .Solaranlage_vorhanden = XML_Wert_String
                            Case "W04"
                                .Verteilung_Art_Berechnung = XML_Wert_String
                            Case "W05"
                                .Verteilung_Zirkulation = XML_Wert_String
                            Case "W06"
                                .Verteilung_Zirkulationspumpe = XML_Wert_String
                            Case "W07"
                                .Verteilung_Installationswand = XML_Wert_String
                            Case "W08"
                                .Verteilung_Dezentral = XML_Wert_String
                            Case "W09"
                                .Verteilleitungen_Typ = XML_Wert_String
                            Case "W10"
                                .Strangleitungen_Typ = XML_Wert_String
                            Case "W11"
                                .Stichleitungen_Typ = XML_Wert_String
                            Case "W12"
                                .Speicher_Typ = XML_Wert_String
                            Case "W13"
                                .Speicher_Zone = XML_Wert_String
                            Case "W14"
                                .Speicher_Baujahr_1 = XML_Wert_String
                            Case "W15"
                                .Speicher_Baujahr_2 = XML_Wert_String
                            Case "W16"
                                .Speicher_Baujahr_3 = XML_Wert_String
                            Case "W17"
                                .Speicher_Aufstellung = XML_Wert_String
                            Case "W18"
                                .Speicher_Elektrospeichertyp = XML_Wert_String
                            Case "W19"
                                .Speicher_selber_Raum = XML_Wert_String
                            Case "W20"
                                .Solar_Anlagentyp = XML_Wert_String
                            Case "W21"
                                .Solar_Kollektortyp = XML_Wert_String
                            Case "W22"
                                .Solar_Baujahr = XML_Wert_String
                            Case "W23"
                                .Solar_Neigung = XML_Wert_String
                            Case "W24"
                                .Solar_Ausrichtung = XML_Wert_String
                            Case "W25"
                                .Erzeuger_Typ = XML_Wert_String
                            Case "W26"
                                .Erzeuger_Energietraeger = XML_Wert_String
                            Case "W27"
                                .Erzeuger_Zone = XML_Wert_String
                            Case "W28"
                                .Referenzanlage = XML_Wert_String
                            Case "W29"
                                .Erzeuger_Fernwaerme_Art_Hausstation = XML_Wert_String
                            Case "W30"
                                .Erzeuger_Fernwaerme_Daemmklasse = XML_Wert_String
                            Case "W31"
                                .Verteilung_Gruppe_Berechnung = XML_Wert_String
                            Case "W32"
                                .Leitungsverlegung = XML_Wert_String
                            Case "W33"
                                .Verteilung_Gruppe_Dezentral_Berechnung = XML_Wert_String
                            Case "W34"
                                .Gleicher_Erzeuger_Heizung = XML_Wert_String
                            Case "W35"
                                .Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung = XML_Wert_String



                            ' Numbering continues here with the heat-pump, district-heating,
                            ' decentral distribution and manual solar fields.
                            Case "W36"
                                .Erzeuger_Fernwaerme_Hausstation_Aufstellung = XML_Wert_String
                            Case "W37"
                                .Erzeuger_Fernwaerme_Vorlauftemperaturregelung = XML_Wert_String
                            Case "W38"
                                .Erzeuger_WP_Betriebsmodus = XML_Wert_String
                            Case "W39"
                                .Erzeuger_WP_Baujahr = XML_Wert_String
                            Case "W40"
                                .Solar_Anlagenart = XML_Wert_String

                            Case "W41"
                                .Verteilung_Dezentral_Typ = XML_Wert_String

                            Case "W42"
                                .Verteilung_Dezentral_Regelung = XML_Wert_String

                            Case "W43"
                                .Solar_Manuell_Kollektorflaeche = XML_Wert_String

                            Case "W44"
                                .Solar_Manuell_Speichervolumen_Bereitschaftsteil = XML_Wert_String
                            Case "W45"
                                .Solar_Manuell_Speichervolumen_Solarteil = XML_Wert_String

                            Case "W46"
                                .Solar_Manuell_Kollektorflaeche_Aktiv = XML_Wert_String
                            Case "W47"
                                .Solar_Manuell_Speichervolumen_Bereitschaftsteil_Aktiv = XML_Wert_String
                            Case "W48"
                                .Solar_Manuell_Speichervolumen_Solarteil_Aktiv = XML_Wert_String
                            Case "W49"
                                .Erzeuger_WP_Heizleistung_Aktiv = XML_Wert_String
                            Case "W50"
                                .Erzeuger_WP_Heizleistung = XML_Wert_String
                            Case "W51"
                                .Uebergabe_Korrektur_Waermebedarf = XML_Wert_String
                                'Neu Wärmepumpe 2026
                            Case "W52"
                                ' W62 is listed after W52 but is matched independently, because
                                ' Select Case compares the key with each Case until one is equal,
                                ' so the order of Cases does not change any result.
                                .Erzeuger_WP_Baujahr_2026_alle_anderen = XML_Wert_String
                            Case "W62"
                                .Erzeuger_WP_Baujahr_2026_Luft_Wasser = XML_Wert_String
                            Case "W53"
                                ' W53 to W61 fill the EE2024 group, first for the solar system and
                                ' then for the heat generator, each with active flag, generator,
                                ' energy carrier and assignment; W60 is the energy-carrier share.
                                .EE2024_Aktiv_Solaranlage = XML_Wert_String
                            Case "W54"
                                .EE2024_Heizwaermeerzeuger_Solaranlage = XML_Wert_String
                            Case "W55"
                                .EE2024_Energietraeger_Solaranlage = XML_Wert_String
                            Case "W56"
                                .EE2024_Zuordnung_Solaranlage = XML_Wert_String
                            Case "W57"
                                .EE2024_Aktiv_Waermeerzeuger = XML_Wert_String
                            Case "W58"
                                .EE2024_Heizwaermeerzeuger_Waermeerzeuger = XML_Wert_String
                            Case "W59"
                                .EE2024_Energietraeger_Waermeerzeuger = XML_Wert_String
                            Case "W60"
                                .EE2024_Energietraeger_Anteil_Waermeerzeuger = XML_Wert_String
                            Case "W61"
                                .EE2024_Zuordnung_Waermeerzeuger = XML_Wert_String


                        End Select
                    End With
                End If
            End If


        End While
        Finally
        ' This runs on every exit path, including conversion exceptions raised inside the loop, so
        ' the file handle opened by the reader does not stay locked.
        xmlrdr.Close()
        xmlrdr = Nothing
        End Try


    End Sub

#End Region

#End Region

End Module
