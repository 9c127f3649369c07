' Writes KfW application confirmation data as XML. Each section method emits one element tree onto
' an XmlWriter supplied by its caller, and reads every value from the shared VB_Allgemein.KfW
' settings and from VB_Version. Numeric settings are turned into fixed code strings through Select
' Case tables, and a setting outside a table's cases writes nothing for that entry. The 2020
' methods write sections only, so the caller must already have opened the document and its root
' element. Daten_KfW_XML_2025_speichern creates the file, opens the root with its namespace
' declarations, calls the 2025 section writers in a fixed order and closes everything. Because the
' writer is forward-only, the order of calls is the order of elements in the file.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Drawing
Imports Infragistics.Win
Imports System.Xml
Imports System.Xml.XPath
Imports Start.Modul_Projekt

Partial Module Modul_Speichern_Laden

#Region "KfW-Programm 261/262 XML-Datei erzeugen"

    ''' <summary>
    ''' Writes a single effizienzhausniveau element at the writer's current position, with no
    ''' wrapper, by mapping the numeric setting by position to a code; for example 14 gives
    ''' EH_40_Plus and 21 gives EH_70_NH. A setting outside 0 to 21 matches no Case and nothing is
    ''' written. Renumbering or inserting a Case changes which code every existing setting produces.
    ''' </summary>
    Public Sub XML_KfW_2020_effizienzhausniveau_Schreiben(ByVal Xw As System.Xml.XmlWriter, _
                                                          ByVal Typ As Integer)

        ' Effizienzhausniveau (Kapitel 3.1.1)
        Select Case VB_Allgemein.KfW.Effizienzhausniveau

            ' Denkmal
            Case 0 : XML_Schreiben(Xw, "effizienzhausniveau", "Denkmal")
            Case 1 : XML_Schreiben(Xw, "effizienzhausniveau", "Denkmal_EE")

            ' From here the codes come in pairs of a base level and its _EE variant, in the order
            ' 100, 85, 70.
            Case 2 : XML_Schreiben(Xw, "effizienzhausniveau", "EH_100")
            Case 3 : XML_Schreiben(Xw, "effizienzhausniveau", "EH_100_EE")
            Case 4 : XML_Schreiben(Xw, "effizienzhausniveau", "EH_85")
            Case 5 : XML_Schreiben(Xw, "effizienzhausniveau", "EH_85_EE")
            Case 6 : XML_Schreiben(Xw, "effizienzhausniveau", "EH_70")
            Case 7 : XML_Schreiben(Xw, "effizienzhausniveau", "EH_70_EE")

                ' Neubau und Sanierung
            Case 8 : XML_Schreiben(Xw, "effizienzhausniveau", "EH_55")
            Case 9 : XML_Schreiben(Xw, "effizienzhausniveau", "EH_55_EE")
            Case 10 : XML_Schreiben(Xw, "effizienzhausniveau", "EH_55_NH")

            Case 11 : XML_Schreiben(Xw, "effizienzhausniveau", "EH_40")
            Case 12 : XML_Schreiben(Xw, "effizienzhausniveau", "EH_40_EE")
            Case 13 : XML_Schreiben(Xw, "effizienzhausniveau", "EH_40_NH")
            Case 14 : XML_Schreiben(Xw, "effizienzhausniveau", "EH_40_Plus")
            ' Cases 15 to 20 repeat the 55 and 40 levels with a _WPB suffix, and 21 adds EH_70_NH
            ' after them, out of sequence.
            Case 15 : XML_Schreiben(Xw, "effizienzhausniveau", "EH_55_WPB")

            Case 16 : XML_Schreiben(Xw, "effizienzhausniveau", "EH_55_EE_WPB")
            Case 17 : XML_Schreiben(Xw, "effizienzhausniveau", "EH_55_NH_WPB")
            Case 18 : XML_Schreiben(Xw, "effizienzhausniveau", "EH_40_WPB")
            Case 19 : XML_Schreiben(Xw, "effizienzhausniveau", "EH_40_EE_WPB")
            Case 20 : XML_Schreiben(Xw, "effizienzhausniveau", "EH_40_NH_WPB")

            Case 21 : XML_Schreiben(Xw, "effizienzhausniveau", "EH_70_NH")
        End Select

    End Sub

    ''' <summary>
    ''' Opens basisangaben, writes three coded choices, then the product name and five measured
    ''' quantities, and closes the element, so the caller receives one balanced subtree. Each coded
    ''' choice is skipped when its setting has no matching Case, while the name and the five
    ''' quantities are always written, each quantity with Wert_Schreiben argument 1.
    ''' </summary>
    Public Sub XML_KfW_2020_basisangaben_Schreiben(ByVal Xw As System.Xml.XmlWriter, _
                                                   ByVal Typ As Integer)

        ' Basisdaten (Kapitel 3.1.2)
        Xw.WriteStartElement("basisangaben")

        ' Berechnungsart
        Select Case VB_Allgemein.KfW.Berechnungsart

            Case 0 : XML_Schreiben(Xw, "berechnungsart", "DIN4108_4701")
            Case 1 : XML_Schreiben(Xw, "berechnungsart", "DIN18599")
        End Select

        ' 	Bauart
        Select Case VB_Allgemein.KfW.Bauart

            Case 0 : XML_Schreiben(Xw, "bauart", "LEICHT")
            Case 1 : XML_Schreiben(Xw, "bauart", "NICHT LEICHT")
        End Select

        ' Gebaeudetyp
        Select Case VB_Allgemein.KfW.Gebaeudetyp

            Case 0 : XML_Schreiben(Xw, "gebauedetyp", "FREISTEHEND")
            Case 1 : XML_Schreiben(Xw, "gebauedetyp", "EINSEITIG ANGEBAUT")
            Case 2 : XML_Schreiben(Xw, "gebauedetyp", "ANDERS GEBAUT")
        End Select

        ' Softproduktname (optional)
        XML_Schreiben(Xw, "softwareprodukt", VB_Version.Programmname & " (" & VB_Version.Versionsnummer & ")")

        ' Gebäudevolumen
        XML_Schreiben(Xw, "gebaeudevolumen", Wert_Schreiben(VB_Allgemein.KfW.Gebaeudevolumen, 1))

        ' Gebäudenutzfläche
        XML_Schreiben(Xw, "gebaeudenutzflaeche", Wert_Schreiben(VB_Allgemein.KfW.Gebaeudenutzflaeche, 1))

        ' Umfassungsfläche
        XML_Schreiben(Xw, "umfassungsflaeche", Wert_Schreiben(VB_Allgemein.KfW.Umfassungsflaeche, 1))

        ' Fensterfläche
        XML_Schreiben(Xw, "fensterflaeche", Wert_Schreiben(VB_Allgemein.KfW.Fensterflaeche, 1))

        ' Aussentürfläche
        XML_Schreiben(Xw, "aussentuerflaeche", Wert_Schreiben(VB_Allgemein.KfW.Aussentuerflaeche, 1))

        ' Pairs with the WriteStartElement at the top; none of the Select blocks leaves the method
        ' early, so each normal run closes basisangaben here.
        Xw.WriteEndElement() ' basisangaben

    End Sub

    ''' <summary>
    ''' Writes energieeffizienzangaben with its children in a fixed order: three comparison groups,
    ''' the thermal bridge choice, an optional solar block, the power generation block and the
    ''' renewable shares. The solar block is left out entirely when its flags are off, whereas the
    ''' groups without a flag are always written, even when their values are zero.
    ''' </summary>
    Public Sub XML_KfW_2020_energieeffizienzangaben_Schreiben(ByVal Xw As System.Xml.XmlWriter, _
                                                              ByVal Typ As Integer)

        ' Kapitel 3.1.3

        Xw.WriteStartElement("energieeffizienzangaben")

        ' Each comparison group pairs the calculated building with the reference building under
        ' the same two child names. The second Wert_Schreiben argument is 1 here, 3 for heat loss
        ' and 0 for savings, so a new field should take the value used by its group.
        Xw.WriteStartElement("jahresprimaerenergiebedarf")
        XML_Schreiben(Xw, "berechnungsobjekt", Wert_Schreiben(VB_Allgemein.KfW.Jahresprimaerenergiebedarf_Objekt, 1))
        XML_Schreiben(Xw, "referenzgebaeude", Wert_Schreiben(VB_Allgemein.KfW.Jahresprimaerenergiebedarf_Referenz, 1))
        Xw.WriteEndElement()

        Xw.WriteStartElement("transmissionswaermeverlust")
        XML_Schreiben(Xw, "berechnungsobjekt", Wert_Schreiben(VB_Allgemein.KfW.Transmissionswaermeverlust_Objekt, 3))
        XML_Schreiben(Xw, "referenzgebaeude", Wert_Schreiben(VB_Allgemein.KfW.Transmissionswaermeverlust_Referenz, 3))
        Xw.WriteEndElement()

        Xw.WriteStartElement("einsparungen")
        XML_Schreiben(Xw, "endenergie", Wert_Schreiben(VB_Allgemein.KfW.Einsparungen_Endenergie, 0))
        XML_Schreiben(Xw, "primaerenergie", Wert_Schreiben(VB_Allgemein.KfW.Einsparungen_Primaerenergie, 0))
        XML_Schreiben(Xw, "co2", Wert_Schreiben(VB_Allgemein.KfW.Einsparungen_CO2, 0))
        Xw.WriteEndElement()

        ' Wärmebrückenansatz
        Xw.WriteStartElement("waermebrueckenansatz")
        ' Chooses between two child names. Setting 0 writes the differentiated value from
        ' settings, while 1 to 4 write a fixed flat-rate literal, so setting 2 writes
        ' pauschalerwert 0.05. Any other setting leaves waermebrueckenansatz empty, because the
        ' start and end calls sit outside the Select.
        Select Case VB_Allgemein.KfW.Waermebrueckenansatz_Pauschalerwert

            Case 0 : XML_Schreiben(Xw, "differenzierterwert", Wert_Schreiben(VB_Allgemein.KfW.Waermebrueckenansatz_Differenzierterwert, 3))
            Case 1 : XML_Schreiben(Xw, "pauschalerwert", "0.03")
            Case 2 : XML_Schreiben(Xw, "pauschalerwert", "0.05")
            Case 3 : XML_Schreiben(Xw, "pauschalerwert", "0.10")
            Case 4 : XML_Schreiben(Xw, "pauschalerwert", "0.15")
        End Select
        Xw.WriteEndElement()

        ' Solarthermische Anlage
        If VB_Allgemein.KfW.Solarthermischeanlage_Trinkwasserbereitung_vorhanden Or _
            VB_Allgemein.KfW.Solarthermischeanlage_Heizungsunterstuetzung_vorhanden Then

            ' Reached when either solar flag is set. The wrapper is opened once, so the two
            ' optional sub-blocks and the collector, heat output and circuit temperature entries
            ' that always follow share the same parent.
            Xw.WriteStartElement("solarthermischeanlage")

            ' Each sub-block depends only on its own flag. With drinking water on and heating
            ' support off, the output holds trinkwasserbereitung, kollektoren, waermeabgabe and
            ' heizkreistemperatur, but no heizungsunterstuetzung.
            If VB_Allgemein.KfW.Solarthermischeanlage_Trinkwasserbereitung_vorhanden Then

                Xw.WriteStartElement("trinkwasserbereitung")
                XML_Schreiben(Xw, "deckungsanteil", Wert_Schreiben(VB_Allgemein.KfW.Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil, 2))
                Xw.WriteEndElement()
            End If

            If VB_Allgemein.KfW.Solarthermischeanlage_Heizungsunterstuetzung_vorhanden Then

                Xw.WriteStartElement("heizungsunterstuetzung")
                XML_Schreiben(Xw, "deckungsanteil", Wert_Schreiben(VB_Allgemein.KfW.Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil, 2))

                ' Branching on the Boolean writes the lowercase literals true and false, instead
                ' of the capitalised text that converting a Boolean to a string would give.
                Select Case VB_Allgemein.KfW.Solarthermischeanlage_Heizungsunterstuetzung_Simulation

                    Case False : XML_Schreiben(Xw, "simulation", "false")
                    ' Together with Case False, this writes "simulation" for either state.
                    Case True : XML_Schreiben(Xw, "simulation", "true")
                End Select
                Xw.WriteEndElement()
            End If

            ' Written whenever the solar wrapper exists, regardless of which of the two flags
            ' opened it.
            Xw.WriteStartElement("kollektoren")
            Select Case VB_Allgemein.KfW.Solarthermischeanlage_Kollektoren_Kollektorenart

                Case 0 : XML_Schreiben(Xw, "kollektorenart", "FLACHKOLLEKTOREN")
                Case 1 : XML_Schreiben(Xw, "kollektorenart", "ROEHRENKOLLEKTOREN")
            End Select
            XML_Schreiben(Xw, "kollektorengroesse", Wert_Schreiben(VB_Allgemein.KfW.Solarthermischeanlage_Kollektoren_Kollektorengroesse, 1))
            Xw.WriteEndElement()

            XML_Schreiben(Xw, "waermeabgabe", Wert_Schreiben(VB_Allgemein.KfW.Solarthermischeanlage_Waermeabgabe, 0))

            ' A setting outside 0 to 2 omits heizkreistemperatur but still closes the wrapper
            ' below.
            Select Case VB_Allgemein.KfW.Solarthermischeanlage_Heizkreistemperatur

                Case 0 : XML_Schreiben(Xw, "heizkreistemperatur", "FUSSBODEN_WAND_35_28")
                Case 1 : XML_Schreiben(Xw, "heizkreistemperatur", "HEIZKOERPER_55")
                Case 2 : XML_Schreiben(Xw, "heizkreistemperatur", "HEIZKOERPER_70")
            End Select

            ' Closes solarthermischeanlage inside the same If that opened it, so the start and end
            ' tags are written together or not at all.
            Xw.WriteEndElement()
        End If

        ' Anlagenstromerzeugung
        Xw.WriteStartElement("anlagenstromerzeugung")

        ' Unlike the solar block, the anlagenstromerzeugung wrapper is always written. Each of the
        ' three plant types appears only when its own flag is set, so with all flags off the
        ' element still holds stromspeicherkapazitaet.
        If VB_Allgemein.KfW.Anlagenstromerzeugung_Photovoltaikanlage_vorhanden Then

            Xw.WriteStartElement("photovoltaikanlage")
            Select Case VB_Allgemein.KfW.Anlagenstromerzeugung_Photovoltaikanlage_Simulation

                Case False : XML_Schreiben(Xw, "simulation", "false")
                ' As above, "simulation" is written for both states of the flag.
                Case True : XML_Schreiben(Xw, "simulation", "true")
            End Select
            ' The three photovoltaic figures use argument 3, the same as the yearly yields of the
            ' wind and combined heat and power entries below.
            XML_Schreiben(Xw, "jahresertrag", Wert_Schreiben(VB_Allgemein.KfW.Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag, 3))
            XML_Schreiben(Xw, "flaeche", Wert_Schreiben(VB_Allgemein.KfW.Anlagenstromerzeugung_Photovoltaikanlage_Flaeche, 3))
            XML_Schreiben(Xw, "peakleistung", Wert_Schreiben(VB_Allgemein.KfW.Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung, 3))
            Xw.WriteEndElement()
        End If

        ' The wind and combined heat and power entries carry only a yearly yield, unlike the
        ' photovoltaic entry, which also has simulation, area and peak power.
        If VB_Allgemein.KfW.Anlagenstromerzeugung_Windkraftanlage_vorhanden Then

            Xw.WriteStartElement("windkraftanlage")
            XML_Schreiben(Xw, "jahresertrag", Wert_Schreiben(VB_Allgemein.KfW.Anlagenstromerzeugung_Windkraftanlage_Jahresertrag, 3))
            Xw.WriteEndElement()
        End If

        If VB_Allgemein.KfW.Anlagenstromerzeugung_KWKanlage_vorhanden Then

            Xw.WriteStartElement("kwkanlage")
            XML_Schreiben(Xw, "jahresertrag", Wert_Schreiben(VB_Allgemein.KfW.Anlagenstromerzeugung_KWKanlage_Jahresertrag, 3))
            Xw.WriteEndElement()
        End If

        ' Written outside the flag checks, so storage capacity is reported whichever plants exist.
        XML_Schreiben(Xw, "stromspeicherkapazitaet", Wert_Schreiben(VB_Allgemein.KfW.Anlagenstromerzeugung_Stromspeicherkapazitaet, 3))
        Xw.WriteEndElement() ' anlagenstromerzeugung

        ' All eight renewable share entries are written without a condition, each with
        ' Wert_Schreiben argument 2, the same as the solar coverage shares.
        Xw.WriteStartElement("eedeckungsanteile")
        XML_Schreiben(Xw, "solarthermie", Wert_Schreiben(VB_Allgemein.KfW.EEdeckungsanteile_Solarthermie, 2))
        XML_Schreiben(Xw, "eigenerzeugungstrom", Wert_Schreiben(VB_Allgemein.KfW.EEdeckungsanteile_Eigenerzeugungstrom, 2))
        XML_Schreiben(Xw, "geothermie", Wert_Schreiben(VB_Allgemein.KfW.EEdeckungsanteile_Geothermie, 2))
        XML_Schreiben(Xw, "umweltwaerme", Wert_Schreiben(VB_Allgemein.KfW.EEdeckungsanteile_Umweltwaerme, 2))
        XML_Schreiben(Xw, "abwaermeabwasser", Wert_Schreiben(VB_Allgemein.KfW.EEdeckungsanteile_Abwaermeabwasser, 2))
        XML_Schreiben(Xw, "verfeuerungfesterbiomasse", Wert_Schreiben(VB_Allgemein.KfW.EEdeckungsanteile_Verfeuerungfesterbiomasse, 2))
        XML_Schreiben(Xw, "verfeuerunggasfoermigebiomasse", Wert_Schreiben(VB_Allgemein.KfW.EEdeckungsanteile_Verfeuerunggasfoermigebiomasse, 2))
        XML_Schreiben(Xw, "fernwaerme", Wert_Schreiben(VB_Allgemein.KfW.EEdeckungsanteile_Fernwaerme, 2))
        Xw.WriteEndElement() ' eedeckungsanteile

        ' Closes the outer element opened at the top. The inner start and end pairs above must
        ' stay balanced, or this call would end the wrong element.
        Xw.WriteEndElement() ' energieeffizienzangaben

    End Sub

    ''' <summary>
    ''' Writes antragstellerangaben with salutation, person data and statistical data, in that
    ''' order. The name fields are passed through as text without Wert_Schreiben, and personendaten
    ''' and statistischedaten are always written, even when their contents are empty or unmatched.
    ''' </summary>
    Public Sub XML_KfW_2020_antragstellerangaben_Schreiben(ByVal Xw As System.Xml.XmlWriter, _
                                                           ByVal Typ As Integer)

        ' Antragstellerangaben (Kapitel 3.1.4)
        Xw.WriteStartElement("antragstellerangaben")

        ' Anrede
        Select Case VB_Allgemein.KfW.Antragstellerangaben_Anrede

            Case 0 : XML_Schreiben(Xw, "anrede", "FRAU")
            Case 1 : XML_Schreiben(Xw, "anrede", "HERR")
            ' Settings 2 and 3 are matched but write nothing, so for them the anrede element is
            ' left out, just as for unmatched values.
            Case 2
            Case 3
        End Select

        ' Personendaten
        Xw.WriteStartElement("personendaten")
        XML_Schreiben(Xw, "vorname", VB_Allgemein.KfW.Antragstellerangaben_Vorname)
        XML_Schreiben(Xw, "name", VB_Allgemein.KfW.Antragstellerangaben_Name)
        Xw.WriteEndElement()

        ' Statistische Daten
        Xw.WriteStartElement("statistischedaten")
        ' Two applicant types add a dependent entry right after antragstellertyp. Type 5 adds
        ' wohnungsbestand from a second setting, and type 6 adds anzahlwohnungen with
        ' Wert_Schreiben argument 0. A type outside 0 to 10 leaves statistischedaten empty.
        Select Case VB_Allgemein.KfW.Antragstellerangaben_Antragstellertyp

            Case 0 : XML_Schreiben(Xw, "antragstellertyp", "BAUTRAEGER")
            Case 1 : XML_Schreiben(Xw, "antragstellertyp", "CONTRACTOR")
            Case 2 : XML_Schreiben(Xw, "antragstellertyp", "HAUSEIGENTUEMER")
            Case 3 : XML_Schreiben(Xw, "antragstellertyp", "MIETER")
            Case 4 : XML_Schreiben(Xw, "antragstellertyp", "VERMIETER_EIGENTUMSWOHNUNGEN")
            Case 5 : XML_Schreiben(Xw, "antragstellertyp", "VERMIETER_OHNE_ETW")

                ' Evaluated only for type 5, so the wohnungsbestand setting has no effect for any
                ' other type. A value outside 0 to 2 writes the type alone.
                Select Case VB_Allgemein.KfW.Antragstellerangaben_Wohnungsbestand

                    Case 0 : XML_Schreiben(Xw, "wohnungsbestand", "UEBER_100")
                    Case 1 : XML_Schreiben(Xw, "wohnungsbestand", "VON_16_BIS_99")
                    Case 2 : XML_Schreiben(Xw, "wohnungsbestand", "UNTER_15")
                End Select

            Case 6 : XML_Schreiben(Xw, "antragstellertyp", "WOHNEIGENTUEMERGEMEINSCHAFT")
                XML_Schreiben(Xw, "anzahlwohnungen", Wert_Schreiben(VB_Allgemein.KfW.Antragstellerangaben_Anzahlwohnungen, 0))

            Case 7 : XML_Schreiben(Xw, "antragstellertyp", "WOHNHEIMBETREIBER")
            Case 8 : XML_Schreiben(Xw, "antragstellertyp", "WOHNUNGSEIGENTUEMER")
            Case 9 : XML_Schreiben(Xw, "antragstellertyp", "KOMMUNALES_UNTERNEHMEN")
            Case 10 : XML_Schreiben(Xw, "antragstellertyp", "KOMMUNALE_GK_GV_ZV")
        End Select

        Xw.WriteEndElement()

        Xw.WriteEndElement() ' antragstellerangaben

    End Sub

#End Region

#Region "KfW-Programm 458 XML-Datei erzeugen"

    ''' <summary>
    ''' Creates the file at Datei, writes the whole document and closes it. Art is passed as 0 to
    ''' every section writer.
    ''' </summary>
    Public Sub Daten_KfW_XML_2025_speichern(ByVal Datei As String, ByVal Typ As Integer)

        ' Encoding.UTF8 writes a byte order mark before the declaration. The XmlTextWriter opens
        ' the file at once and replaces any existing file with the same path.
        Dim Xw As New XmlTextWriter(Datei, System.Text.Encoding.UTF8)
        Xw.WriteStartDocument()
        ' The prefix is part of the element name, and the two xmlns attributes that follow declare
        ' it. They must be written before any child element, because attributes can only be added
        ' while the start tag is still open.
        Xw.WriteStartElement("atb:antragsbestaetigung")
        Xw.WriteAttributeString("xmlns:atb", "http://www.kfw.de/bestaetigungkreditantrag/external")
        Xw.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
        ' Each section writer must leave the writer at the depth it found it; otherwise the later
        ' sections would nest inside an unclosed element.
        XML_KfW_2025_verwendungszweckundzertifizierung_Schreiben(Xw, Typ, 0)
        XML_KfW_2025_investitionsobjekt_Schreiben(Xw, Typ, 0)
        XML_KfW_2025_effizienzhausniveau_Schreiben(Xw, Typ, 0)
        XML_KfW_2025_basisangaben_Schreiben(Xw, Typ, 0)
        XML_KfW_2025_energieeffizienzangaben_Schreiben(Xw, Typ, 0)
        XML_KfW_2025_antragstellerangaben_Schreiben(Xw, Typ, 0)
        ' Closes the root. WriteEndDocument then finishes the document, and Close flushes the
        ' buffered output and releases the file.
        Xw.WriteEndElement()
        Xw.WriteEndDocument()
        Xw.Close()

    End Sub

    Public Sub XML_KfW_2025_verwendungszweckundzertifizierung_Schreiben(ByVal Xw As System.Xml.XmlWriter, _
                                                                        ByVal Typ As Integer, _
                                                                        ByVal Art As Integer)

    End Sub

    ''' <summary>
    ''' Produces the same element list and order as XML_KfW_2020_basisangaben_Schreiben. The two are
    ''' separate copies, so a change in one does not reach the other.
    ''' </summary>
    Public Sub XML_KfW_2025_basisangaben_Schreiben(ByVal Xw As System.Xml.XmlWriter, _
                                                   ByVal Typ As Integer, _
                                                   ByVal Art As Integer)

        ' Basisdaten (Kapitel 3.1.2)
        Xw.WriteStartElement("basisangaben")

        ' Berechnungsart
        Select Case VB_Allgemein.KfW.Berechnungsart

            Case 0 : XML_Schreiben(Xw, "berechnungsart", "DIN4108_4701")
            Case 1 : XML_Schreiben(Xw, "berechnungsart", "DIN18599")
        End Select

        ' 	Bauart
        Select Case VB_Allgemein.KfW.Bauart

            Case 0 : XML_Schreiben(Xw, "bauart", "LEICHT")
            Case 1 : XML_Schreiben(Xw, "bauart", "NICHT LEICHT")
        End Select

        ' Gebaeudetyp
        Select Case VB_Allgemein.KfW.Gebaeudetyp

            Case 0 : XML_Schreiben(Xw, "gebauedetyp", "FREISTEHEND")
            Case 1 : XML_Schreiben(Xw, "gebauedetyp", "EINSEITIG ANGEBAUT")
            Case 2 : XML_Schreiben(Xw, "gebauedetyp", "ANDERS GEBAUT")
        End Select

        ' Softproduktname (optional)
        XML_Schreiben(Xw, "softwareprodukt", VB_Version.Programmname & " (" & VB_Version.Versionsnummer & ")")

        ' Gebäudevolumen
        XML_Schreiben(Xw, "gebaeudevolumen", Wert_Schreiben(VB_Allgemein.KfW.Gebaeudevolumen, 1))

        ' Gebäudenutzfläche
        XML_Schreiben(Xw, "gebaeudenutzflaeche", Wert_Schreiben(VB_Allgemein.KfW.Gebaeudenutzflaeche, 1))

        ' Umfassungsfläche
        XML_Schreiben(Xw, "umfassungsflaeche", Wert_Schreiben(VB_Allgemein.KfW.Umfassungsflaeche, 1))

        ' Fensterfläche
        XML_Schreiben(Xw, "fensterflaeche", Wert_Schreiben(VB_Allgemein.KfW.Fensterflaeche, 1))

        ' Aussentürfläche
        XML_Schreiben(Xw, "aussentuerflaeche", Wert_Schreiben(VB_Allgemein.KfW.Aussentuerflaeche, 1))

        Xw.WriteEndElement() ' basisangaben

    End Sub

    ''' <summary>
    ''' Repeats the 2020 applicant writer case for case, including the branches for salutations 2
    ''' and 3 that write nothing. Edits to either copy do not carry over to the other.
    ''' </summary>
    Public Sub XML_KfW_2025_antragstellerangaben_Schreiben(ByVal Xw As System.Xml.XmlWriter, _
                                                           ByVal Typ As Integer, _
                                                           ByVal Art As Integer)

        ' Antragstellerangaben
        Xw.WriteStartElement("antragstellerangaben")

        ' Anrede
        Select Case VB_Allgemein.KfW.Antragstellerangaben_Anrede

            Case 0 : XML_Schreiben(Xw, "anrede", "FRAU")
            Case 1 : XML_Schreiben(Xw, "anrede", "HERR")
            Case 2
            Case 3
        End Select

        ' Personendaten
        Xw.WriteStartElement("personendaten")
        XML_Schreiben(Xw, "vorname", VB_Allgemein.KfW.Antragstellerangaben_Vorname)
        XML_Schreiben(Xw, "name", VB_Allgemein.KfW.Antragstellerangaben_Name)
        Xw.WriteEndElement()

        ' Statistische Daten
        Xw.WriteStartElement("statistischedaten")
        Select Case VB_Allgemein.KfW.Antragstellerangaben_Antragstellertyp

            Case 0 : XML_Schreiben(Xw, "antragstellertyp", "BAUTRAEGER")
            Case 1 : XML_Schreiben(Xw, "antragstellertyp", "CONTRACTOR")
            Case 2 : XML_Schreiben(Xw, "antragstellertyp", "HAUSEIGENTUEMER")
            Case 3 : XML_Schreiben(Xw, "antragstellertyp", "MIETER")
            Case 4 : XML_Schreiben(Xw, "antragstellertyp", "VERMIETER_EIGENTUMSWOHNUNGEN")
            Case 5 : XML_Schreiben(Xw, "antragstellertyp", "VERMIETER_OHNE_ETW")

                Select Case VB_Allgemein.KfW.Antragstellerangaben_Wohnungsbestand

                    Case 0 : XML_Schreiben(Xw, "wohnungsbestand", "UEBER_100")
                    Case 1 : XML_Schreiben(Xw, "wohnungsbestand", "VON_16_BIS_99")
                    Case 2 : XML_Schreiben(Xw, "wohnungsbestand", "UNTER_15")
                End Select

            Case 6 : XML_Schreiben(Xw, "antragstellertyp", "WOHNEIGENTUEMERGEMEINSCHAFT")
                XML_Schreiben(Xw, "anzahlwohnungen", Wert_Schreiben(VB_Allgemein.KfW.Antragstellerangaben_Anzahlwohnungen, 0))

            Case 7 : XML_Schreiben(Xw, "antragstellertyp", "WOHNHEIMBETREIBER")
            Case 8 : XML_Schreiben(Xw, "antragstellertyp", "WOHNUNGSEIGENTUEMER")
            Case 9 : XML_Schreiben(Xw, "antragstellertyp", "KOMMUNALES_UNTERNEHMEN")
            Case 10 : XML_Schreiben(Xw, "antragstellertyp", "KOMMUNALE_GK_GV_ZV")
        End Select

        Xw.WriteEndElement()

        Xw.WriteEndElement() ' antragstellerangaben

    End Sub

    ''' <summary>
    ''' Writes street, postcode and place as text in this fixed order inside investitionsobjekt,
    ''' without conversion through Wert_Schreiben.
    ''' </summary>
    Public Sub XML_KfW_2025_investitionsobjekt_Schreiben(ByVal Xw As System.Xml.XmlWriter, _
                                                         ByVal Typ As Integer, _
                                                         ByVal Art As Integer)

        Xw.WriteStartElement("investitionsobjekt")
        XML_Schreiben(Xw, "strasseundhausnummer", VB_Allgemein.KfW.Strasseundhausnummer)
        XML_Schreiben(Xw, "plz", VB_Allgemein.KfW.PLZ)
        XML_Schreiben(Xw, "ort", VB_Allgemein.KfW.Ort)
        Xw.WriteEndElement() ' investitionsobjekt

    End Sub

    Public Sub XML_KfW_2025_effizienzhausniveau_Schreiben(ByVal Xw As System.Xml.XmlWriter, _
                                                          ByVal Typ As Integer, _
                                                          ByVal Art As Integer)

    End Sub

    Public Sub XML_KfW_2025_energieeffizienzangaben_Schreiben(ByVal Xw As System.Xml.XmlWriter, _
                                                              ByVal Typ As Integer, _
                                                              ByVal Art As Integer)

        ' Wraps eight subsection writers, each of which opens and closes its own child. The call
        ' order here therefore fixes the order of children, with lebenszyklusanalyse placed
        ' between solarthermischeanlage and waermebrueckenansatz.
        Xw.WriteStartElement("energieeffizienzangaben")

        XML_KfW_2025_jahresprimaerenergiebedarf_Schreiben(Xw, Typ, Art)
        XML_KfW_2025_transmissionswaermeverlust_Schreiben(Xw, Typ, Art)
        XML_KfW_2025_einsparungen_Schreiben(Xw, Typ, Art)
        XML_KfW_2025_solarthermischeanlage_Schreiben(Xw, Typ, Art)
        XML_KfW_2025_lebenszyklusanalyse_Schreiben(Xw, Typ, Art)
        XML_KfW_2025_waermebrueckenansatz_Schreiben(Xw, Typ, Art)
        XML_KfW_2025_anlagenstromerzeugung_Schreiben(Xw, Typ, Art)
        XML_KfW_2025_anlagentechnik_Schreiben(Xw, Typ, Art)

        Xw.WriteEndElement() ' energieeffizienzangaben

    End Sub

    ''' <summary>
    ''' Writes jahresprimaerenergiebedarf as a balanced start and end pair, so the parent is at the
    ''' right depth for the next subsection.
    ''' </summary>
    Public Sub XML_KfW_2025_jahresprimaerenergiebedarf_Schreiben(ByVal Xw As System.Xml.XmlWriter, _
                                                                  ByVal Typ As Integer, _
                                                                  ByVal Art As Integer)

        Xw.WriteStartElement("jahresprimaerenergiebedarf")
        Xw.WriteEndElement()

    End Sub

    Public Sub XML_KfW_2025_transmissionswaermeverlust_Schreiben(ByVal Xw As System.Xml.XmlWriter, _
                                                                 ByVal Typ As Integer, _
                                                                 ByVal Art As Integer)

        Xw.WriteStartElement("transmissionswaermeverlust")
        Xw.WriteEndElement()

    End Sub

    Public Sub XML_KfW_2025_einsparungen_Schreiben(ByVal Xw As System.Xml.XmlWriter, _
                                                   ByVal Typ As Integer, _
                                                   ByVal Art As Integer)

        Xw.WriteStartElement("einsparungen")
        Xw.WriteEndElement()

    End Sub

    Public Sub XML_KfW_2025_solarthermischeanlage_Schreiben(ByVal Xw As System.Xml.XmlWriter, _
                                                            ByVal Typ As Integer, _
                                                            ByVal Art As Integer)

        Xw.WriteStartElement("solarthermischeanlage")
        Xw.WriteEndElement()

    End Sub

    Public Sub XML_KfW_2025_lebenszyklusanalyse_Schreiben(ByVal Xw As System.Xml.XmlWriter, _
                                                          ByVal Typ As Integer, _
                                                          ByVal Art As Integer)

        Xw.WriteStartElement("lebenszyklusanalyse")
        Xw.WriteEndElement()

    End Sub

    Public Sub XML_KfW_2025_waermebrueckenansatz_Schreiben(ByVal Xw As System.Xml.XmlWriter, _
                                                           ByVal Typ As Integer, _
                                                           ByVal Art As Integer)

        Xw.WriteStartElement("waermebrueckenansatz")
        Xw.WriteEndElement()

    End Sub

    Public Sub XML_KfW_2025_anlagenstromerzeugung_Schreiben(ByVal Xw As System.Xml.XmlWriter, _
                                                            ByVal Typ As Integer, _
                                                            ByVal Art As Integer)

        Xw.WriteStartElement("anlagenstromerzeugung")
        Xw.WriteEndElement()

    End Sub


    ''' <summary>
    ''' Last child of energieeffizienzangaben. Its end call must come before the parent's
    ''' WriteEndElement in XML_KfW_2025_energieeffizienzangaben_Schreiben.
    ''' </summary>
    Public Sub XML_KfW_2025_anlagentechnik_Schreiben(ByVal Xw As System.Xml.XmlWriter, _
                                                     ByVal Typ As Integer, _
                                                     ByVal Art As Integer)

        Xw.WriteStartElement("anlagentechnik")
        Xw.WriteEndElement()

    End Sub

#End Region

End Module
