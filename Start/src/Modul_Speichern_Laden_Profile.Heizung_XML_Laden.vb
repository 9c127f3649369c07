' Loads the saved settings of one heating system from an XML profile file into the shared
' VB_Heizung array, overwriting fields of the entry selected by Nummer. Heizung_XML_Laden streams
' the file node by node, remembers the name of the latest element start tag, and when a non-empty
' text node follows, dispatches on that name (codes such as H00 to H151) to the matching field.
' The element whose name equals the localized heating label is handled differently: its attributes
' are read instead of its name being recorded. Only fields whose codes appear in the file with
' text are written, so the entry must already exist and keeps its prior values for anything
' absent.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Menu

Imports System.Math
Imports DLL_18599
Imports System.Drawing


Partial Module Modul_Speichern_Laden_Profile

#Region "Heizung_XML_Laden"
    ''' <summary>
    ''' Nummer selects the VB_Heizung entry to fill; being a Single, it is turned into an integer
    ''' index by Visual Basic's implicit conversion, so callers pass whole numbers, and an index
    ''' outside the array raises an exception once the first field is assigned. Datei is handed
    ''' straight to XmlTextReader as a path or URL. Nothing is returned; the effect is the change to
    ''' the shared entry, and any parse or conversion error propagates to the caller after the
    ''' reader is closed.
    ''' </summary>
    Sub Heizung_XML_Laden(ByVal Datei As String, Nummer As Single)

        ' Receives the attribute values of the heating label element; each attribute overwrites
        ' the previous one, so the last attribute wins, and because the variable is a Single, a
        ' non-numeric attribute value raises a conversion exception.
        Dim ElementValue As Single = 0
        ' Holds the name of the most recently opened element other than the heating label; it is
        ' not cleared at end tags, so every text node is attributed to the nearest preceding start
        ' tag.
        Dim ElementName As String = ""
        ' Only the latest text value is kept, and it is consumed at once by the Select Case on
        ' ElementName.
        Dim ElementText As String = ""

        Dim reader As System.Xml.XmlReader
        ' The text reader streams the file forward in one pass, so nodes arrive in document order
        ' and the whole file is never held in memory.
        Dim textReader As New System.Xml.XmlTextReader(Datei)
        ' Setting the resolver to Nothing stops the reader from fetching external DTDs or entities
        ' referenced by the file, so only the file's own content is parsed.
        textReader.XmlResolver = Nothing
        reader = textReader

        ' Auslesen der Werte und überschreiben
        With reader
            ' Try/Finally without Catch: errors still reach the caller, but the file is closed on
            ' every path out of the loop.
            Try
            ' Read returns False at the end of the document; element and text nodes are handled,
            ' and every other node kind, including end tags, comments and whitespace, falls
            ' through the Select Case untouched.
            Do While .Read()

                ' Each field therefore takes two steps: its start tag sets ElementName, and the
                ' text node read next supplies the value.
                Select Case .NodeType
                    Case System.Xml.XmlNodeType.Element

                        ' The heating label element is recognized by comparing its name with the
                        ' text MySprache returns for My.Settings.Beschriftung_Heizung; a file
                        ' whose label element is named differently has that element recorded in
                        ' ElementName like any other, where it matches no code below.
                        If Not .Name = MySprache(My.Settings.Beschriftung_Heizung) Then
                            If .Name <> "" Then
                                ElementName = .Name
                            End If
                        Else
                            If .AttributeCount > 0 Then
                                ' MoveToNextAttribute walks the attributes in order and leaves the
                                ' reader on the last one; the next Read then moves on to the
                                ' following node, so the attribute walk does not skip any element
                                ' content.
                                Do While .MoveToNextAttribute() = True
                                    ElementValue = .Value
                                Loop
                            End If
                        End If

                    Case System.Xml.XmlNodeType.Text

                        ' Empty elements produce no text node, and this check skips any empty
                        ' value, so a field is overwritten only when its element carries text; for
                        ' example <H01></H01> keeps the previous Bezeichnung.
                        If .Value <> "" Then
                            ElementText = .Value

                            ' Where a field is not a String, the assignment converts the text
                            ' through Visual Basic's implicit conversion, so a value that does not
                            ' fit the field's type raises an exception and ends the load with the
                            ' earlier fields already written. Names with no Case, such as H59,
                            ' H64, H68 or anything unknown, are ignored because there is no Case
                            ' Else.
                            Select Case ElementName
                                Case "H00" : VB_Heizung(Nummer).Aktiv = ElementText
                                ' Example: for <H01>Heizung Nord</H01> the start tag sets
                                ' ElementName to "H01", and the following text node "Heizung Nord"
                                ' is written to Bezeichnung of entry Nummer.
                                Case "H01" : VB_Heizung(Nummer).Bezeichnung = ElementText
                                Case "H02" : VB_Heizung(Nummer).Uebergabe_vorhanden = ElementText
                                Case "H03" : VB_Heizung(Nummer).Verteilung_vorhanden = ElementText
                                Case "H04" : VB_Heizung(Nummer).Speicher_vorhanden = ElementText
                                Case "H05" : VB_Heizung(Nummer).Solaranlage_vorhanden = ElementText
                                Case "H06" : VB_Heizung(Nummer).Uebergabe_Typ = ElementText
                                Case "H07" : VB_Heizung(Nummer).Heizkreisanordnung_1 = ElementText
                                Case "H08" : VB_Heizung(Nummer).Uebertemperatur_1 = ElementText
                                Case "H09" : VB_Heizung(Nummer).Regelung_Art_1 = ElementText
                                Case "H10" : VB_Heizung(Nummer).Anzahl_Antriebe_1 = ElementText
                                Case "H11" : VB_Heizung(Nummer).intermittierende_Betriebsweise_1 = ElementText
                                Case "H12" : VB_Heizung(Nummer).Waermetraegermedium_2 = ElementText
                                Case "H13" : VB_Heizung(Nummer).Flaechenheizung_System_2 = ElementText
                                Case "H14" : VB_Heizung(Nummer).Regelung_Art_Wasser_2 = ElementText
                                Case "H15" : VB_Heizung(Nummer).Regelung_Art_Elektro_2 = ElementText
                                Case "H16" : VB_Heizung(Nummer).Daemmung_Art_2 = ElementText
                                Case "H17" : VB_Heizung(Nummer).Anzahl_Antriebe_2 = ElementText
                                Case "H18" : VB_Heizung(Nummer).intermittierende_Betriebsweise_2 = ElementText
                                Case "H19" : VB_Heizung(Nummer).Heizkreisanordnung_3 = ElementText
                                Case "H20" : VB_Heizung(Nummer).Elektroheizung_Art_3 = ElementText
                                Case "H21" : VB_Heizung(Nummer).Regelung_Art_Direktheizung_3 = ElementText
                                Case "H22" : VB_Heizung(Nummer).Regelung_Art_Speicherheizung_3 = ElementText
                                Case "H23" : VB_Heizung(Nummer).Anzahl_Antriebe_3 = ElementText
                                Case "H24" : VB_Heizung(Nummer).intermittierende_Betriebsweise_3 = ElementText
                                Case "H25" : VB_Heizung(Nummer).Luftheizung_Art_4 = ElementText
                                Case "H26" : VB_Heizung(Nummer).Regelguete_4 = ElementText
                                Case "H27" : VB_Heizung(Nummer).Anzahl_Antriebe_4 = ElementText
                                Case "H28" : VB_Heizung(Nummer).Hallenheizung_Art_5 = ElementText
                                Case "H29" : VB_Heizung(Nummer).Regelung_Art_5 = ElementText
                                Case "H30" : VB_Heizung(Nummer).Raumhoehe_5 = ElementText
                                Case "H31" : VB_Heizung(Nummer).Hallenheizung_System_5 = ElementText
                                Case "H32" : VB_Heizung(Nummer).Anordnung_Luftauslaesse_5 = ElementText
                                Case "H33" : VB_Heizung(Nummer).Luftverteilung_Art_5 = ElementText
                                Case "H34" : VB_Heizung(Nummer).indirektes_System_Art_5 = ElementText
                                Case "H35" : VB_Heizung(Nummer).direktes_System_Art_5 = ElementText
                                Case "H36" : VB_Heizung(Nummer).Waermestrahlers_Art_5 = ElementText
                                Case "H37" : VB_Heizung(Nummer).Fussbodenheizung_Art_5 = ElementText
                                Case "H38" : VB_Heizung(Nummer).Antriebe_Art_1 = ElementText
                                Case "H39" : VB_Heizung(Nummer).Anzahl_Ventilatoren_1 = ElementText
                                Case "H40" : VB_Heizung(Nummer).Anzahl_Pumpen_1 = ElementText
                                Case "H41" : VB_Heizung(Nummer).Antriebe_Art_2 = ElementText
                                Case "H42" : VB_Heizung(Nummer).Anzahl_Ventilatoren_2 = ElementText
                                Case "H43" : VB_Heizung(Nummer).Anzahl_Pumpen_2 = ElementText
                                Case "H44" : VB_Heizung(Nummer).Antriebe_Art_3 = ElementText
                                Case "H45" : VB_Heizung(Nummer).Anzahl_Ventilatoren_3 = ElementText
                                Case "H46" : VB_Heizung(Nummer).Anzahl_Pumpen_3 = ElementText
                                Case "H47" : VB_Heizung(Nummer).Antriebe_Art_4 = ElementText
                                Case "H48" : VB_Heizung(Nummer).Anzahl_Ventilatoren_4 = ElementText
                                Case "H49" : VB_Heizung(Nummer).Anzahl_Pumpen_4 = ElementText
                                Case "H50" : VB_Heizung(Nummer).Anzahl_Geraete_5 = ElementText
                                Case "H51" : VB_Heizung(Nummer).Netzform = ElementText
                                Case "H52" : VB_Heizung(Nummer).Verteilleitungen = ElementText
                                Case "H53" : VB_Heizung(Nummer).Strangleitungen = ElementText
                                Case "H54" : VB_Heizung(Nummer).Anbindeleitungen = ElementText
                                Case "H55" : VB_Heizung(Nummer).Auslegung_Heizungspumpe = ElementText
                                Case "H56" : VB_Heizung(Nummer).Pumpenregelung = ElementText
                                Case "H57" : VB_Heizung(Nummer).Pumpenmanagement = ElementText
                                Case "H58" : VB_Heizung(Nummer).Ueberstromventiele_vorhanden = ElementText
                                Case "H60" : VB_Heizung(Nummer).intermittierende_Betriebsweise = ElementText
                                Case "H61" : VB_Heizung(Nummer).Wasserinhalt_kleiner_150 = ElementText
                                Case "H62" : VB_Heizung(Nummer).Speicher_selber_Raum = ElementText
                                Case "H63" : VB_Heizung(Nummer).Speicher_Zone = ElementText
                                Case "H65" : VB_Heizung(Nummer).Auswahl_Auslegungstemperaturen = ElementText
                                Case "H66" : VB_Heizung(Nummer).Vorlauftemperatur = ElementText
                                Case "H67" : VB_Heizung(Nummer).Ruecklauftemperatur = ElementText
                                Case "H69" : VB_Heizung(Nummer).Erzeuger_Typ = ElementText
                                Case "H70" : VB_Heizung(Nummer).Erzeuger_Energietraeger = ElementText
                                Case "H71" : VB_Heizung(Nummer).Erzeuger_Zone = ElementText
                                Case "H72" : VB_Heizung(Nummer).Referenzanlage = ElementText
                                Case "H73" : VB_Heizung(Nummer).Verteilleitungen_Zone = ElementText
                                Case "H74" : VB_Heizung(Nummer).Erzeuger_Fernwaerme_Hausstation = ElementText
                                Case "H75" : VB_Heizung(Nummer).Erzeuger_Fernwaerme_Daemmklasse = ElementText
                                ' H76 is matched with an empty branch, so its text is read and
                                ' discarded without touching the entry.
                                Case "H76"
                                Case "H77" : VB_Heizung(Nummer).Geblaeseunterstuetzte_Feuerung = ElementText
                                Case "H78" : VB_Heizung(Nummer).hydraulischer_Abgleich_Auswahl = ElementText
                                Case "H79" : VB_Heizung(Nummer).WP_Art_Beheizung = ElementText
                                Case "H80" : VB_Heizung(Nummer).WP_Heizgrenztemperatur = ElementText
                                Case "H81" : VB_Heizung(Nummer).WP_Baujahr = ElementText
                                Case "H82" : VB_Heizung(Nummer).WP_Warmeverteilsystem = ElementText
                                Case "H83" : VB_Heizung(Nummer).WP_Eigenschaften_Flaechenheizung = ElementText
                                Case "H84" : VB_Heizung(Nummer).WP_Verlegeabstand = ElementText
                                Case "H85" : VB_Heizung(Nummer).WP_Wassergehalt = ElementText
                                ' H86 likewise has an empty branch and leaves the entry unchanged.
                                Case "H86"
                                Case "H87" : VB_Heizung(Nummer).WP_Betriebsmodus = ElementText
                                Case "H88" : VB_Heizung(Nummer).WP_Bivalenztemperatur = ElementText
                                Case "H89" : VB_Heizung(Nummer).WP_Abschalttemperatur = ElementText
                                ' H90 to H92 are also matched with empty branches; their text is
                                ' skipped.
                                Case "H90"
                                Case "H91"
                                Case "H92"
                                Case "H93" : VB_Heizung(Nummer).Waermemengenzaehler_vorhanden = ElementText
                                Case "H94" : VB_Heizung(Nummer).Strangamaturen_vorhanden = ElementText
                                Case "H95" : VB_Heizung(Nummer).intermittierende_Betriebsweise_Art = ElementText
                                Case "H96" : VB_Heizung(Nummer).Speicher_Typ = ElementText
                                Case "H97" : VB_Heizung(Nummer).Kesselregulierung = ElementText
                                Case "H98" : VB_Heizung(Nummer).gleicher_Erzeuger_wie_Trinkwarmwasser = ElementText
                                Case "H99" : VB_Heizung(Nummer).WP_EVU_Abschaltzeit = ElementText
                                Case "H100" : VB_Heizung(Nummer).Solar_Anlagengroesse = ElementText
                                Case "H101" : VB_Heizung(Nummer).Solar_Neigung = ElementText
                                Case "H102" : VB_Heizung(Nummer).Solar_Ausrichtung = ElementText
                                Case "H103" : VB_Heizung(Nummer).Solar_Kollektortyp = ElementText
                                Case "H104" : VB_Heizung(Nummer).Solar_Baujahr = ElementText
                                Case "H105" : VB_Heizung(Nummer).Verteilung_Art_Berechnung = ElementText
                                Case "H106" : VB_Heizung(Nummer).Verteilung_Gruppe_Berechnung = ElementText
                                Case "H107" : VB_Heizung(Nummer).Erzeuger_Fernwaerme_Hausuebergabestation = ElementText
                                Case "H108" : VB_Heizung(Nummer).Erzeuger_Fernwaerme_Vorlauftemperaturregelung = ElementText
                                Case "H109" : VB_Heizung(Nummer).Solar_Anlagenart = ElementText
                                Case "H110" : VB_Heizung(Nummer).Einzelraumregelsystem_1 = ElementText
                                Case "H111" : VB_Heizung(Nummer).Zertifizierte_Produkte_1 = ElementText
                                Case "H112" : VB_Heizung(Nummer).erhoehte_Strahlung_1 = ElementText
                                Case "H113" : VB_Heizung(Nummer).Einzelraumregelsystem_2 = ElementText
                                Case "H114" : VB_Heizung(Nummer).Zertifizierte_Produkte_2 = ElementText
                                Case "H115" : VB_Heizung(Nummer).erhoehte_Strahlung_2 = ElementText
                                Case "H116" : VB_Heizung(Nummer).hydraulischer_Abgleich_Ein_Rohr_System = ElementText
                                Case "H117" : VB_Heizung(Nummer).hydraulischer_Abgleich_Zwei_Rohr_System = ElementText
                                Case "H118" : VB_Heizung(Nummer).hydraulischer_Anzahl_Heizkoerper = ElementText
                                Case "H119" : VB_Heizung(Nummer).Zertifizierte_Produkte_5 = ElementText
                                Case "H120" : VB_Heizung(Nummer).Hilfsenergie_System_5 = ElementText
                                Case "H121" : VB_Heizung(Nummer).Hilfsenergie_Art_System_dezentral_5 = ElementText
                                Case "H122" : VB_Heizung(Nummer).Hilfsenergie_Art_System_zentral_5 = ElementText
                                Case "H123" : VB_Heizung(Nummer).WP_Heizleistung_Aktiv = ElementText
                                Case "H124" : VB_Heizung(Nummer).WP_Heizleistung = ElementText
                                Case "H125" : VB_Heizung(Nummer).Zu_Abluft_vorhanden_1 = ElementText
                                Case "H126" : VB_Heizung(Nummer).Induktionsgeraete_vorhanden_1 = ElementText
                                Case "H127" : VB_Heizung(Nummer).Zu_Abluft_vorhanden_2 = ElementText
                                Case "H128" : VB_Heizung(Nummer).WP_Berechnungsart = ElementText
                                Case "H129" : VB_Heizung(Nummer).WP_Regelung = ElementText
                                Case "H130" : VB_Heizung(Nummer).WP_Baujahr_2026_Luft_Wasser = ElementText
                                ' H140 sits between H130 and H131; the codes are all distinct
                                ' strings, so their order in the Select Case has no effect on
                                ' which field is set.
                                Case "H140" : VB_Heizung(Nummer).WP_Baujahr_2026_alle_anderen = ElementText
                                Case "H131" : VB_Heizung(Nummer).EE2024_Aktiv_Solaranlage = ElementText
                                Case "H132" : VB_Heizung(Nummer).EE2024_Heizwaermeerzeuger_Solaranlage = ElementText
                                Case "H133" : VB_Heizung(Nummer).EE2024_Energietraeger_Solaranlage = ElementText
                                Case "H134" : VB_Heizung(Nummer).EE2024_Zuordnung_Solaranlage = ElementText
                                Case "H135" : VB_Heizung(Nummer).EE2024_Aktiv_Waermeerzeuger = ElementText
                                Case "H136" : VB_Heizung(Nummer).EE2024_Heizwaermeerzeuger_Waermeerzeuger = ElementText
                                Case "H137" : VB_Heizung(Nummer).EE2024_Energietraeger_Waermeerzeuger = ElementText
                                Case "H138" : VB_Heizung(Nummer).EE2024_Energietraeger_Anteil_Waermeerzeuger = ElementText
                                Case "H139" : VB_Heizung(Nummer).EE2024_Zuordnung_Waermeerzeuger = ElementText

                                ' After H140 the codes jump to H150 and H151; names H141 to H149
                                ' match no Case and are ignored.
                                Case "H150" : VB_Heizung(Nummer).Energieeffizienzindex_Pumpe_EEI = ElementText
                                Case "H151" : VB_Heizung(Nummer).Energieeffizienzindex_Pumpe_EEI_Wert = ElementText
                            End Select

                        End If

                End Select
            Loop
            Finally
            ' Closing here runs on both normal completion and exceptions, releasing the file
            ' before control returns to the caller.
            .Close()
            End Try
        End With

        ' Only clears the local variable; the reader was already closed in the Finally block.
        reader = Nothing

    End Sub
#End Region

End Module
