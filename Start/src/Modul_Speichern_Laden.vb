' Writes two XML files for an external PDF program: a control file and a GEG data record.
' Daten_Steuerdatei_speichern fills a control file in one pass from the shared VB_Allgemein,
' VB_Konstante and VB_Version data. It also copies the project photo and the signature image into
' the common Pictures folder and records the copies' paths. Daten_GEG_XML_2020_2023_2024_speichern
' builds the data record by calling the XML_2020_2023_2024_* writers in a fixed order on one
' writer. Some of those writers open elements that only the caller closes, so the call order and
' the closing WriteEndElement calls must stay matched.
Imports System.IO
Imports System.Xml
Imports System.Text
Imports Start.Modul_Variablen

Partial Module Modul_Speichern_Laden

    '----------------------------------------------------------------------------------------------------------
    'Datensteuerdatei für das PDF-Programm aufbereiten und speichern
    '----------------------------------------------------------------------------------------------------------
    Public Sub Daten_Steuerdatei_speichern(Datei As String, Art As Integer, Typ As Integer, GEG As Integer,
                                           Importdatei As String, Pfad_Ausgabedatei As String, Ausgabedatei As String)

        ' Builds the control file as root with three sections in order: daten (building facts,
        ' file names, image paths), Steuerung (what the PDF program should do) and
        ' Datenregistratur (registration number). Every value is written as an element through
        ' XML_Schreiben. A section is closed before the next one opens, so the order of the
        ' WriteEndElement calls sets the nesting.
        Dim UNC_Pictures_Path As String

        ' Image copies go to the machine-wide common Pictures folder rather than next to the
        ' project, so the PDF program receives a plain path to a readable copy.
        UNC_Pictures_Path = Environment.GetFolderPath(Environment.SpecialFolder.CommonPictures)

        Dim Foto_Projekt_NewURI As String = ""
        Dim Foto_Projekt_Extension As String = ""
        Dim Foto_Projekt_Filename As String = ""
        Dim Foto_Projekt_Filename_alt As String = ""

        Dim Unterschrift_Aussteller_NewURI As String = ""
        Dim Unterschrift_Aussteller_Extension As String = ""
        Dim Unterschrift_Aussteller_Filename As String = ""
        Dim Unterschrift_Aussteller_Filename_alt As String = ""

        ' The XmlTextWriter creates the file at Datei, or truncates an existing one, and writes
        ' UTF-8. Using disposes it even if a copy or lookup below throws, which leaves a partial
        ' file.
        Using XmlWrt = New XmlTextWriter(Datei, Encoding.UTF8)

        XmlWrt.WriteStartDocument() 'XML-declaration
        XmlWrt.WriteStartElement("root")

        XmlWrt.WriteStartElement("daten")

        ' A GEG value other than 2020, 2023, 2024 or 2026 writes no Gesetzesgrundlage element at
        ' all. 2026 maps to the GModG label, not a GEG label.
        Select Case GEG
            Case 2020
                XML_Schreiben(XmlWrt, "Gesetzesgrundlage", "GEG-2020")
            Case 2023
                XML_Schreiben(XmlWrt, "Gesetzesgrundlage", "GEG-2023")
            Case 2024
                XML_Schreiben(XmlWrt, "Gesetzesgrundlage", "GEG-2024")
            Case 2026
                XML_Schreiben(XmlWrt, "Gesetzesgrundlage", "GModG-2026")
        End Select

        ' Going through ToShortDateString and back through CDate drops the time of day before
        ' Datum_XML formats the date. Both conversions use the current culture, so the round trip
        ' stays consistent on one machine.
        XML_Schreiben(XmlWrt, "Ausstellungsdatum", Datum_XML(CDate(VB_Allgemein.Energieausweis.Ausstellungsdatum.ToShortDateString)))
        XML_Schreiben(XmlWrt, "Bundesland", VB_Allgemein.Projektadressen.Objekt_Bundesland_Text.ToString)
        XML_Schreiben(XmlWrt, "Postleitzahl", VB_Allgemein.Projektadressen.Objekt_PLZ.ToString)

        ' Typ 0 and 1 are both residential and 2 is non-residential. Any other Typ writes no
        ' Gebaeudeart and, in the next Select, no Neubau either.
        Select Case Typ
            Case 0, 1
                XML_Schreiben(XmlWrt, "Gebaeudeart", "Wohngebäude")
            Case 2
                XML_Schreiben(XmlWrt, "Gebaeudeart", "Nichtwohngebäude")
        End Select

        XML_Schreiben(XmlWrt, "Berechnungsart", "Energiebedarfsausweis")

        ' Neubau is "1" only when the matching Anlass_der_Berechnung is 0, otherwise "0". Which
        ' data object is read depends on Typ, so each calculation method keeps its own occasion
        ' value.
        Select Case Typ
            Case 0 'Bedarfsausweis (DIN V 4108-6 und DIN V 4701-10) --> Version 4.2.3 vom 30.Juni 2005
                If VB_Allgemein.Wohnbau.Anlass_der_Berechnung = 0 Then
                    XML_Schreiben(XmlWrt, "Neubau", "1")
                Else
                    XML_Schreiben(XmlWrt, "Neubau", "0")
                End If

            Case 1 'Bedarfsausweis (DIN V 18599-01, -02, -04, -05, -06 und -10) --> Version 4.3.1 vom 7. Februar 2007
                If VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung = 0 Then
                    XML_Schreiben(XmlWrt, "Neubau", "1")
                Else
                    XML_Schreiben(XmlWrt, "Neubau", "0")
                End If

            Case 2 'Nichtwohngebäudegebäude
                ' For non-residential buildings the source depends on
                ' Randbedingung_Berechnungsart: 0 reads the multi-zone object and 1 reads the
                ' single-zone object. Any other value leaves Neubau out.
                Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
                    Case 0
                        If VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung = 0 Then
                            XML_Schreiben(XmlWrt, "Neubau", "1")
                        Else
                            XML_Schreiben(XmlWrt, "Neubau", "0")
                        End If
                    Case 1 'Einzonengebäude --> Version 4.4.2 vom 15. Oktober 2008
                        If VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Anlass_der_Berechnung = 0 Then
                            XML_Schreiben(XmlWrt, "Neubau", "1")
                        Else
                            XML_Schreiben(XmlWrt, "Neubau", "0")
                        End If
                End Select
        End Select

        XML_Schreiben(XmlWrt, "Importdatei", Importdatei)
        XML_Schreiben(XmlWrt, "Ausgabepfad", Pfad_Ausgabedatei)
        XML_Schreiben(XmlWrt, "Ausgabedatei", Ausgabedatei)

        Dim Guid_Code As String

        ' One GUID per call is shared by the photo copy and the signature copy, so both files from
        ' one export carry the same suffix. A new call gets a new GUID, so copies from earlier
        ' exports are never reused or overwritten.
        Guid_Code = Guid.NewGuid.ToString

        ' A blank path or a missing file both lead to an empty Bild-Projekt element. The element
        ' is always present, only its content varies.
        If VB_Allgemein.Projektadressen.Objekt_Foto <> "" And System.IO.File.Exists(VB_Allgemein.Projektadressen.Objekt_Foto) = True Then

            Dim Foto_Projekt_Info As New FileInfo(VB_Allgemein.Projektadressen.Objekt_Foto)

            Foto_Projekt_Extension = Foto_Projekt_Info.Extension
            Foto_Projekt_Filename_alt = Foto_Projekt_Info.Name
            ' The name is the file name with its extension cut off the end. For example,
            ' "Haus.jpg" has Extension ".jpg" (length 4) and Name length 8, so Remove(4, 4) gives
            ' "Haus" and the copy becomes "<Pictures>\Haus_Projekt_<guid>.jpg".
            Foto_Projekt_Filename = Foto_Projekt_Filename_alt.Remove(Foto_Projekt_Filename_alt.Length - Foto_Projekt_Extension.Length, Foto_Projekt_Extension.Length)
            Foto_Projekt_NewURI = UNC_Pictures_Path & "\" & Foto_Projekt_Filename & "_Projekt_" & Guid_Code & Foto_Projekt_Extension

            ' The True argument lets CopyFile replace an existing file of the same name instead of
            ' throwing. An I/O failure here still ends the sub with the XML unfinished.
            My.Computer.FileSystem.CopyFile(VB_Allgemein.Projektadressen.Objekt_Foto, Foto_Projekt_NewURI, True)

            XML_Schreiben(XmlWrt, "Bild-Projekt", Foto_Projekt_NewURI)

        Else
            XML_Schreiben(XmlWrt, "Bild-Projekt", "")
        End If

        ' Bild-Aussteller is always written empty; only the project photo and the signature are
        ' copied.
        XML_Schreiben(XmlWrt, "Bild-Aussteller", "")

        If VB_Allgemein.Projektadressen.Bild_Unterschrift <> "" And System.IO.File.Exists(VB_Allgemein.Projektadressen.Bild_Unterschrift) = True Then

            Dim Unterschrift_Aussteller_Info As New FileInfo(VB_Allgemein.Projektadressen.Bild_Unterschrift)

            Unterschrift_Aussteller_Extension = Unterschrift_Aussteller_Info.Extension
            Unterschrift_Aussteller_Filename_alt = Unterschrift_Aussteller_Info.Name
            ' Same name handling as the photo, with "_Unterschrift_" as the marker. For "sig.png"
            ' this gives "<Pictures>\sig_Unterschrift_<guid>.png".
            Unterschrift_Aussteller_Filename = Unterschrift_Aussteller_Filename_alt.Remove(Unterschrift_Aussteller_Filename_alt.Length - Unterschrift_Aussteller_Extension.Length, Unterschrift_Aussteller_Extension.Length)
            Unterschrift_Aussteller_NewURI = UNC_Pictures_Path & "\" & Unterschrift_Aussteller_Filename & "_Unterschrift_" & Guid_Code & Unterschrift_Aussteller_Extension

            My.Computer.FileSystem.CopyFile(VB_Allgemein.Projektadressen.Bild_Unterschrift, Unterschrift_Aussteller_NewURI, True)

            XML_Schreiben(XmlWrt, "Bild-Unterschrift", Unterschrift_Aussteller_NewURI)

        Else
            XML_Schreiben(XmlWrt, "Bild-Unterschrift", "")
        End If

        ' Closes daten so that Steuerung becomes its sibling under root, not its child.
        XmlWrt.WriteEndElement()

        '--> Steuerung
        XmlWrt.WriteStartElement("Steuerung")

        ' Art 0, 1 and 2 ask for a PDF to be generated and opened, differing only in Methode. Art
        ' 5 only registers data and turns both PDF flags off. Any other Art writes none of these
        ' three elements.
        Select Case Art
            Case 0
                XML_Schreiben(XmlWrt, "Methode", "Energieausweis-Vorschau-ohne-Pruefung")
                XML_Schreiben(XmlWrt, "PDF-erzeugen", "True")
                XML_Schreiben(XmlWrt, "PDF-oeffnen", "True")
            Case 1
                XML_Schreiben(XmlWrt, "Methode", "Energieausweis-Endgueltig")
                XML_Schreiben(XmlWrt, "PDF-erzeugen", "True")
                XML_Schreiben(XmlWrt, "PDF-oeffnen", "True")
            Case 2
                XML_Schreiben(XmlWrt, "Methode", "Energieausweis-Komplett")
                XML_Schreiben(XmlWrt, "PDF-erzeugen", "True")
                XML_Schreiben(XmlWrt, "PDF-oeffnen", "True")
            Case 5
                XML_Schreiben(XmlWrt, "Methode", "Datenregistratur")
                XML_Schreiben(XmlWrt, "PDF-erzeugen", "False")
                XML_Schreiben(XmlWrt, "PDF-oeffnen", "False")
        End Select

        XML_Schreiben(XmlWrt, "Ausgabequalitaet", CStr(1))

        XML_Schreiben(XmlWrt, "Anwendung-beenden", "False")
        XML_Schreiben(XmlWrt, "Anwendung-minimieren", "False")

        ' The Sandbox flag follows the development switch in VB_Version, so development builds
        ' mark the control file accordingly. Testdaten is always "False".
        If VB_Version.Entwicklung = True Then
            XML_Schreiben(XmlWrt, "Sandbox", "True")
        Else
            XML_Schreiben(XmlWrt, "Sandbox", "False")
        End If
        XML_Schreiben(XmlWrt, "Testdaten", "False")

        XmlWrt.WriteEndElement()

        '--> Datenregistratur
        XmlWrt.WriteStartElement("Datenregistratur")

        ' The registration number is written as its ToString text, so an empty or unset value
        ' still produces the element.
        XML_Schreiben(XmlWrt, "Registriernummer", VB_Allgemein.Energieausweis.Registriernummer.ToString)

        XmlWrt.WriteEndElement()

        ' Closes root. Together with the three section closings this balances every
        ' WriteStartElement opened in this sub.
        XmlWrt.WriteEndElement() '--> Root

        XmlWrt.WriteEndDocument()

        XmlWrt.Close()
        End Using

    End Sub


    Public Sub Daten_GEG_XML_2020_2023_2024_speichern(Datei As String, Typ As Integer, GEG As Integer)

        ' Unlike the control file, this writer is not in a Using block; it is released only by the
        ' Close at the end. The order of the calls below fixes the element order of the record:
        ' building data, then the Energieausweis-Daten block with project data, building-type data
        ' and recommendations, then the software line.
        Dim XmlWrt = New XmlTextWriter(Datei, Encoding.UTF8)

        XmlWrt.WriteStartDocument() 'XML-declaration

        ' Opens n1:GEG-Energieausweis and leaves it open. It is closed by the last WriteEndElement
        ' here, so every helper below writes inside it.
        XML_2020_2023_2024_Startsequenz_Kontrollschema_Schreiben(XmlWrt, GEG)

        ' Typ 0 and 1 write the residential building data, and Typ 2 adds the non-residential
        ' diagram block. An unknown Typ skips both this part and the building-type part below.
        Select Case Typ
            Case 0
                XML_2020_2023_2024_Gebaeudedaten_Schreiben(XmlWrt, False, GEG)
            Case 1
                XML_2020_2023_2024_Gebaeudedaten_Schreiben(XmlWrt, False, GEG)
            Case 2
                XML_2020_2023_2024_Gebaeudedaten_Schreiben(XmlWrt, True, GEG)
        End Select

        ' Opens n1:Energieausweis-Daten with its attributes and leaves it open. It must come after
        ' the self-closing building data so that both become children of the root element.
        XML_2020_2023_2024_Startsequenz_Energieausweis_Daten_Schreiben(XmlWrt, GEG)

        XML_2020_2023_2024_Projektdaten_Schreiben(XmlWrt, GEG)

        ' The residential writer gets Typ 0 or 1 passed through to tell the two calculation
        ' methods apart. The non-residential writer needs only GEG.
        Select Case Typ
            Case 0
                XML_2020_2023_2024_Wohngebaeude_Schreiben(XmlWrt, 0, GEG)
            Case 1
                XML_2020_2023_2024_Wohngebaeude_Schreiben(XmlWrt, 1, GEG)
            Case 2
                XML_2020_2023_2024_Nichtwohngebaeude_Schreiben(XmlWrt, GEG)
        End Select

        XML_2020_2023_2024_Modernisierungsempfehlung_Schreiben(XmlWrt)

        ' Written inside Energieausweis-Daten as "Herstellername - Programmname (Versionsnummer)",
        ' for example "A - B (1.0)".
        XML_Schreiben(XmlWrt, "n1:Softwarehersteller-Programm-Version", VB_Version.Herstellername & " - " & VB_Version.Programmname & " (" & VB_Version.Versionsnummer & ")")

        ' These two closings match the elements left open by the two Startsequenz helpers,
        ' innermost first.
        XmlWrt.WriteEndElement() '--> Energieausweis-Daten
        XmlWrt.WriteEndElement() '--> GEG-Energieausweis

        XmlWrt.WriteEndDocument()

        XmlWrt.Close()

    End Sub


    '----------------------------------------------------------------------------------------------------------
    'GEG-Datensatz für das PDF-Programm aufbereiten und speichern - GEG 2020/2023/2024
    '----------------------------------------------------------------------------------------------------------
    Public Sub XML_2020_2023_2024_Startsequenz_Kontrollschema_Schreiben(Xw As XmlWriter, GEG As Integer)

        ' Opens the root element with the n1 prefix in its name and declares that prefix through
        ' an explicit xmlns:n1 attribute. The caller must close the element. A GEG value below
        ' 2024 other than 2020 or 2023 gets no namespace declaration.
        Xw.WriteStartElement("n1:GEG-Energieausweis")
        Select Case GEG
            Case 2020
                Xw.WriteAttributeString("xmlns:n1", "https://energieausweis.dibt.de/schema/Kontrollsystem-GEG-2020_V1_0.xsd")
            Case 2023
                Xw.WriteAttributeString("xmlns:n1", "https://energieausweis.dibt.de/schema/Kontrollsystem-GEG-2023_V1_0.xsd")
            ' Every GEG from 2024 on, 2026 included, uses the 2024 schema.
            Case Is >= 2024 '>= 2024
                Xw.WriteAttributeString("xmlns:n1", "https://energieausweis.dibt.de/schema/Kontrollsystem-GEG-2024_V1_0.xsd")
        End Select

    End Sub


    Public Sub XML_2020_2023_2024_Startsequenz_Energieausweis_Daten_Schreiben(Xw As XmlWriter, GEG As Integer)

        ' Left open for the caller to close. All attributes must be written before any child
        ' element, which is why this sub only writes attributes.
        Xw.WriteStartElement("n1:Energieausweis-Daten")

        ' Unlike the schema and Rechtsstand choices below, this label needs an exact match: 2025,
        ' for example, writes no Gesetzesgrundlage attribute.
        Select Case GEG
            Case 2020
                Xw.WriteAttributeString("Gesetzesgrundlage", "GEG-2020")
            Case 2023
                Xw.WriteAttributeString("Gesetzesgrundlage", "GEG-2023")
            Case 2024
                Xw.WriteAttributeString("Gesetzesgrundlage", "GEG-2024")
            Case 2026
                Xw.WriteAttributeString("Gesetzesgrundlage", "GModG-2026")
        End Select

        ' Rechtsstand_Grund selects one of five fixed texts for values 0 to 4. Any other value
        ' omits the attribute.
        Select Case VB_Allgemein.Energieausweis.Rechtsstand_Grund
            Case 0
                Xw.WriteAttributeString("Rechtsstand-Grund", "Bauantrag bei genehmigungspflichtigen Vorhaben (Ausstellungsanlässe Neubau und Modernisierung)")
            Case 1
                Xw.WriteAttributeString("Rechtsstand-Grund", "Bauanzeige bei anzeigepflichtigen Vorhaben (Ausstellungsanlässe Neubau und Modernisierung)")
            Case 2
                Xw.WriteAttributeString("Rechtsstand-Grund", "Baubeginn (Ausstellungsanlass Modernisierung)")
            Case 3
                Xw.WriteAttributeString("Rechtsstand-Grund", "Wunsch des Bauherrn neues Recht anzuwenden (gemäß GEG § 111 Absatz 3)")
            Case 4
                Xw.WriteAttributeString("Rechtsstand-Grund", "Ausweisausstellung (bei Verbrauchsausweisen und alle anderen Fälle)")
        End Select

        ' The date uses the same ranges as the schema choice, so 2026 gets the same Rechtsstand as
        ' 2024.
        Select Case GEG
            Case 2020
                Xw.WriteAttributeString("Rechtsstand", "2020-08-08")
            Case 2023
                Xw.WriteAttributeString("Rechtsstand", "2022-07-28")
            Case Is >= 2024
                Xw.WriteAttributeString("Rechtsstand", "2023-10-16")
        End Select

    End Sub


    Public Sub XML_2020_2023_2024_Gebaeudedaten_Schreiben(Xw As XmlWriter, Nichtwohnbau As Boolean, GEG As Integer)

        ' Opens and closes its own element, so the caller can write the next sibling right after
        ' it. Every text field passes through String_Schreiben, each with its own pair of numbers.
        Xw.WriteStartElement("n1:Gebaeudebezogene-Daten")

        XML_Schreiben(Xw, "n1:Projektbezeichnung-Aussteller", String_Schreiben(VB_Allgemein.Projektadressen.Bauvorhaben, 0, 1024))

        ' Street and house number are joined with a single space before String_Schreiben sees them
        ' as one value.
        XML_Schreiben(Xw, "n1:Gebaeudeadresse-Strasse-Nr", String_Schreiben(VB_Allgemein.Projektadressen.Objekt_Strasse.ToString & " " & VB_Allgemein.Projektadressen.Objekt_Hausnummer.ToString, 1, 40))

        XML_Schreiben(Xw, "n1:Gebaeudeadresse-Postleitzahl", VB_Allgemein.Projektadressen.Objekt_PLZ.ToString)

        XML_Schreiben(Xw, "n1:Gebaeudeadresse-Ort", String_Schreiben(VB_Allgemein.Projektadressen.Objekt_Ort.ToString, 1, 35))

        XML_Schreiben(Xw, "n1:Ausstellervorname", String_Schreiben(VB_Konstante.Firmendaten.Name_2.ToString, 1, 60))
        XML_Schreiben(Xw, "n1:Ausstellername", String_Schreiben(VB_Konstante.Firmendaten.Name_3.ToString, 1, 60))
        XML_Schreiben(Xw, "n1:Aussteller-Bezeichnung", String_Schreiben(VB_Konstante.Firmendaten.Name_1.ToString, 0, 60))

        XML_Schreiben(Xw, "n1:Aussteller-Strasse-Nr", String_Schreiben(VB_Konstante.Firmendaten.Strasse.ToString, 0, 60))
        XML_Schreiben(Xw, "n1:Aussteller-PLZ", VB_Konstante.Firmendaten.PLZ.ToString)
        XML_Schreiben(Xw, "n1:Aussteller-Ort", String_Schreiben(VB_Konstante.Firmendaten.Ort.ToString, 0, 35))

        ' These flags are written as lowercase "true"/"false", unlike the "True"/"False" used in
        ' the control file.
        If VB_Allgemein.Energieausweis.Check_Weitere_Informationen = True Then
            XML_Schreiben(Xw, "n1:Zusatzinfos-beigefuegt", "true")
        Else
            XML_Schreiben(Xw, "n1:Zusatzinfos-beigefuegt", "false")
        End If

        XML_Schreiben(Xw, "n1:Angaben-erhaeltlich", String_Schreiben(VB_Allgemein.Energieausweis.Angaben_erhaeltlich, 5, 200))

        XML_Schreiben(Xw, "n1:Ergaenzdende-Erlaeuterungen", String_Schreiben(VB_Allgemein.Projektadressen.Objekt_Bemerkung, 0, 2500))

        ' The renewable-energy remarks element is added only from GEG 2024 on, so older records
        ' keep their element set.
        If GEG >= 2024 Then XML_Schreiben(Xw, "n1:Ergaenzdende-Erlaeuterungen-EE", String_Schreiben(VB_Allgemein.ErneuerbareEnergien_ab_2024.Ergaenzende_Erlaeuterungen_EE, 0, 2500))

        If Nichtwohnbau = True Then

            ' Holds fifteen area-related values: useful, final and primary energy, each for
            ' heating, hot water, lighting, ventilation and cooling. An unknown
            ' Randbedingung_Berechnungsart writes this element empty.
            Xw.WriteStartElement("n1:NWG-Diagramm-Daten")

            Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
                Case 0
                    ' Each value is the annual quantity divided by the total net floor area,
                    ' passed to Wert_Schreiben with 2 and then turned into text. For example,
                    ' Q_h_b.Jahr = 50000 with Gesamtnettoflaeche = 1000 gives 50.
                    XML_Schreiben(Xw, "n1:Nutzenergiebedarf-Heizung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_h_b.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Nutzenergiebedarf-Trinkwarmwasser-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_w_b.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Nutzenergiebedarf-Beleuchtung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_l_b.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Nutzenergiebedarf-Lueftung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_v_b.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Nutzenergiebedarf-Kuehlung-Befeuchtung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_c_b.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 2)))

                    ' Final energy is read from the Q_*_f_HW quantities, not from a separate
                    ' final-energy field.
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Heizung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_h_f_HW.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Trinkwarmwasser-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_w_f_HW.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Beleuchtung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_l_f_HW.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Lueftung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_v_f_HW.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Kuehlung-Befeuchtung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_c_f_HW.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 2)))

                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Heizung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_h_p.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Trinkwarmwasser-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_w_p.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Beleuchtung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_l_p.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Lueftung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_v_p.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Kuehlung-Befeuchtung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_c_p.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 2)))

                ' The same fifteen element names in the same order, read from the single-zone
                ' object, so the PDF program sees one layout for both calculation methods.
                Case 1 'Einzonengebäude
                    XML_Schreiben(Xw, "n1:Nutzenergiebedarf-Heizung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_h_b.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Nutzenergiebedarf-Trinkwarmwasser-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_w_b.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Nutzenergiebedarf-Beleuchtung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_l_b.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Nutzenergiebedarf-Lueftung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_v_b.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Nutzenergiebedarf-Kuehlung-Befeuchtung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_c_b.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 2)))

                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Heizung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_h_f_HW.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Trinkwarmwasser-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_w_f_HW.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Beleuchtung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_l_f_HW.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Lueftung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_v_f_HW.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Kuehlung-Befeuchtung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_c_f_HW.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 2)))

                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Heizung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_h_p.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Trinkwarmwasser-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_w_p.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Beleuchtung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_l_p.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Lueftung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_v_p.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 2)))
                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Kuehlung-Befeuchtung-Diagramm", CStr(Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_c_p.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 2)))
            End Select

            ' Closes NWG-Diagramm-Daten only inside the Nichtwohnbau branch, matching the start
            ' element written there.
            Xw.WriteEndElement() '--> NWG-Diagramm-Daten
        End If

        ' Closes Gebaeudebezogene-Daten, which this sub opened, leaving the writer back at the
        ' root level.
        Xw.WriteEndElement() '--> Gebaeudebezogene-Daten

    End Sub

End Module
