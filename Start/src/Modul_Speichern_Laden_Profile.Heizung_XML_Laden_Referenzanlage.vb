' Loads one heating system of the reference building from an XML file into the shared array
' VB_Heizung_Referenzgebaeude, at the entry chosen by Nummer. A forward-only reader walks every
' node in document order. Element nodes record the current element name, and each following
' non-empty text node is converted and written to the field that name maps to through the H-code
' table. Elements whose name is the localized heating label act as headings: their attributes are
' read but do not change the target field. Fields whose codes do not appear in the file keep their
' prior values. Option Strict Off permits the implicit String-to-Single and Single-to-Integer
' conversions used below.
Option Strict Off
Option Explicit On

Imports DLL_Structure.Class_Structure
Imports Start.Modul_Variablen
Imports System.Xml

Partial Module Modul_Speichern_Laden_Profile

    ''' <summary>
    ''' Datei is the path handed to the reader. Nummer is a Single but is used as an array index, so
    ''' it is implicitly converted to Integer with rounding to even, e.g. 2.5 selects entry 2 and
    ''' 3.5 selects entry 4.
    ''' </summary>
    Public Sub Heizung_XML_Laden_als_Referenzanlage(ByVal Datei As String, ByVal Nummer As Single)
        ' Receives the attribute values of the heading element through an implicit
        ' String-to-Single conversion, so a non-numeric attribute raises InvalidCastException and
        ' ends the load.
        Dim Wert_Temp As Single = 0
        ' Elementname carries state across loop iterations because an element and its text arrive
        ' from separate Read calls. It starts empty, so text before the first named element
        ' matches no case and is ignored.
        Dim Elementname As String = ""
        Dim Text As String = ""
        ' Setting XmlResolver to Nothing stops the reader from fetching external DTDs or entities
        ' that the file references.
        Dim Reader As System.Xml.XmlReader = New System.Xml.XmlTextReader(Datei) With {.XmlResolver = Nothing}

        With Reader
            Try

            ' Read advances one node at a time and returns False at the end of the document.
            ' Malformed XML raises XmlException, which propagates to the caller after the Finally
            ' block has run.
            Do While .Read()
                Select Case .NodeType
                    Case XmlNodeType.Element
                        ' The heading name comes from MySprache for the heating caption setting,
                        ' so which element counts as the heading depends on that lookup, not on a
                        ' fixed string.
                        If .Name = MySprache(My.Settings.Beschriftung_Heizung) Then
                            If .AttributeCount > 0 Then
                                ' Each attribute overwrites Wert_Temp, so the last one wins:
                                ' attributes "1" and "3" leave 3. The reader is left on an
                                ' attribute, and the next Read moves on from there.
                                While .MoveToNextAttribute()
                                    Wert_Temp = .Value
                                End While
                            End If
                        Else
                            ' Elementname is not changed when a heading element is met, so text
                            ' placed directly inside a heading is routed by the previously
                            ' recorded element name.
                            If .Name <> "" Then
                                Elementname = .Name
                            End If
                        End If
                    ' With the default whitespace handling of XmlTextReader, indentation between
                    ' elements is reported as Whitespace nodes rather than Text, so it never
                    ' reaches the field mapping.
                    Case XmlNodeType.Text
                        ' An empty element yields no text to assign. The guard leaves that field
                        ' with its previous value instead of attempting a conversion of an empty
                        ' string, which CBool, CSng and CInt would reject.
                        If .Value <> "" Then
                            Text = .Value
                            ' The array entry is re-selected for every text node, so each value
                            ' lands in the same entry given by the converted Nummer.
                            With VB_Heizung_Referenzgebaeude(Nummer)
                                ' Codes are matched as exact strings, so their order here does not
                                ' matter, e.g. H140 listed after H130 still matches. Codes without
                                ' a case, such as H59, H64 or H68, and any unrelated element
                                ' names, fall through and are skipped.
                                Select Case Elementname
                                    ' CBool accepts "True"/"False" and numeric text, where "0"
                                    ' gives False and "1" gives True. Any other text throws
                                    ' InvalidCastException, and the fields written before it stay
                                    ' in place, so a failed load can leave the entry partly
                                    ' updated.
                                    Case "H00" : .Aktiv = CBool(Text)
                                    Case "H01" : .Bezeichnung = Text
                                    Case "H02" : .Uebergabe_vorhanden = CBool(Text)
                                    Case "H03" : .Verteilung_vorhanden = CBool(Text)
                                    Case "H04" : .Speicher_vorhanden = CBool(Text)
                                    Case "H05" : .Solaranlage_vorhanden = CBool(Text)
                                    ' CSng parses with the current culture, so the decimal
                                    ' separator expected in the file follows the machine settings.
                                    ' Under German culture, for instance, "1,5" is read as 1.5.
                                    Case "H06" : .Uebergabe_Typ = CSng(Text)
                                    Case "H07" : .Heizkreisanordnung_1 = CSng(Text)
                                    Case "H08" : .Uebertemperatur_1 = CSng(Text)
                                    Case "H09" : .Regelung_Art_1 = CSng(Text)
                                    Case "H10" : .Anzahl_Antriebe_1 = CSng(Text)
                                    Case "H11" : .intermittierende_Betriebsweise_1 = CBool(Text)
                                    Case "H12" : .Waermetraegermedium_2 = CSng(Text)
                                    Case "H13" : .Flaechenheizung_System_2 = CSng(Text)
                                    Case "H14" : .Regelung_Art_Wasser_2 = CSng(Text)
                                    Case "H15" : .Regelung_Art_Elektro_2 = CSng(Text)
                                    Case "H16" : .Daemmung_Art_2 = CSng(Text)
                                    Case "H17" : .Anzahl_Antriebe_2 = CSng(Text)
                                    Case "H18" : .intermittierende_Betriebsweise_2 = CBool(Text)
                                    Case "H19" : .Heizkreisanordnung_3 = CSng(Text)
                                    Case "H20" : .Elektroheizung_Art_3 = CSng(Text)
                                    Case "H21" : .Regelung_Art_Direktheizung_3 = CSng(Text)
                                    Case "H22" : .Regelung_Art_Speicherheizung_3 = CSng(Text)
                                    Case "H23" : .Anzahl_Antriebe_3 = CSng(Text)
                                    Case "H24" : .intermittierende_Betriebsweise_3 = CBool(Text)
                                    Case "H25" : .Luftheizung_Art_4 = CSng(Text)
                                    Case "H26" : .Regelguete_4 = CSng(Text)
                                    Case "H27" : .Anzahl_Antriebe_4 = CSng(Text)
                                    Case "H28" : .Hallenheizung_Art_5 = CSng(Text)
                                    Case "H29" : .Regelung_Art_5 = CSng(Text)
                                    Case "H30" : .Raumhoehe_5 = CSng(Text)
                                    Case "H31" : .Hallenheizung_System_5 = CSng(Text)
                                    Case "H32" : .Anordnung_Luftauslaesse_5 = CSng(Text)
                                    Case "H33" : .Luftverteilung_Art_5 = CSng(Text)
                                    Case "H34" : .indirektes_System_Art_5 = CSng(Text)
                                    Case "H35" : .direktes_System_Art_5 = CSng(Text)
                                    Case "H36" : .Waermestrahlers_Art_5 = CSng(Text)
                                    Case "H37" : .Fussbodenheizung_Art_5 = CSng(Text)
                                    Case "H38" : .Antriebe_Art_1 = CSng(Text)
                                    Case "H39" : .Anzahl_Ventilatoren_1 = CSng(Text)
                                    Case "H40" : .Anzahl_Pumpen_1 = CSng(Text)
                                    Case "H41" : .Antriebe_Art_2 = CSng(Text)
                                    Case "H42" : .Anzahl_Ventilatoren_2 = CSng(Text)
                                    Case "H43" : .Anzahl_Pumpen_2 = CSng(Text)
                                    Case "H44" : .Antriebe_Art_3 = CSng(Text)
                                    Case "H45" : .Anzahl_Ventilatoren_3 = CSng(Text)
                                    Case "H46" : .Anzahl_Pumpen_3 = CSng(Text)
                                    Case "H47" : .Antriebe_Art_4 = CSng(Text)
                                    Case "H48" : .Anzahl_Ventilatoren_4 = CSng(Text)
                                    Case "H49" : .Anzahl_Pumpen_4 = CSng(Text)
                                    Case "H50" : .Anzahl_Geraete_5 = CSng(Text)
                                    Case "H51" : .Netzform = CSng(Text)
                                    Case "H52" : .Verteilleitungen = CSng(Text)
                                    Case "H53" : .Strangleitungen = CSng(Text)
                                    Case "H54" : .Anbindeleitungen = CSng(Text)
                                    Case "H55" : .Auslegung_Heizungspumpe = CSng(Text)
                                    Case "H56" : .Pumpenregelung = CSng(Text)
                                    Case "H57" : .Pumpenmanagement = CSng(Text)
                                    Case "H58" : .Ueberstromventiele_vorhanden = CBool(Text)
                                    Case "H60" : .intermittierende_Betriebsweise = CBool(Text)
                                    Case "H61" : .Wasserinhalt_kleiner_150 = CBool(Text)
                                    Case "H62" : .Speicher_selber_Raum = CBool(Text)
                                    Case "H63" : .Speicher_Zone = CSng(Text)
                                    Case "H65" : .Auswahl_Auslegungstemperaturen = CSng(Text)
                                    Case "H66" : .Vorlauftemperatur = CSng(Text)
                                    Case "H67" : .Ruecklauftemperatur = CSng(Text)
                                    Case "H69" : .Erzeuger_Typ = CSng(Text)
                                    Case "H70" : .Erzeuger_Energietraeger = CSng(Text)
                                    Case "H71" : .Erzeuger_Zone = CSng(Text)
                                    Case "H72" : .Referenzanlage = CSng(Text)
                                    Case "H73" : .Verteilleitungen_Zone = CSng(Text)
                                    Case "H74" : .Erzeuger_Fernwaerme_Hausstation = CSng(Text)
                                    Case "H75" : .Erzeuger_Fernwaerme_Daemmklasse = CSng(Text)
                                    ' H76 is recognized but assigns nothing, so its text is read
                                    ' and discarded. H86 and H90 to H92 below behave the same way.
                                    Case "H76"
                                    Case "H77" : .Geblaeseunterstuetzte_Feuerung = CBool(Text)
                                    ' CInt rounds fractional text half to even, so a stored 2.5
                                    ' becomes 2 and 3.5 becomes 4, and the text must parse in the
                                    ' current culture.
                                    Case "H78" : .hydraulischer_Abgleich_Auswahl = CInt(Text)
                                    Case "H79" : .WP_Art_Beheizung = CInt(Text)
                                    Case "H80" : .WP_Heizgrenztemperatur = CInt(Text)
                                    Case "H81" : .WP_Baujahr = CInt(Text)
                                    Case "H82" : .WP_Warmeverteilsystem = CInt(Text)
                                    Case "H83" : .WP_Eigenschaften_Flaechenheizung = CInt(Text)
                                    Case "H84" : .WP_Verlegeabstand = CInt(Text)
                                    Case "H85" : .WP_Wassergehalt = CInt(Text)
                                    Case "H86"
                                    ' WP_Betriebsmodus is read with CSng, while the neighboring
                                    ' heat pump codes use CInt, so a fractional value here is kept
                                    ' rather than rounded.
                                    Case "H87" : .WP_Betriebsmodus = CSng(Text)
                                    Case "H88" : .WP_Bivalenztemperatur = CInt(Text)
                                    Case "H89" : .WP_Abschalttemperatur = CInt(Text)
                                    Case "H90"
                                    Case "H91"
                                    Case "H92"
                                    Case "H93" : .Waermemengenzaehler_vorhanden = CBool(Text)
                                    Case "H94" : .Strangamaturen_vorhanden = CBool(Text)
                                    Case "H95" : .intermittierende_Betriebsweise_Art = CInt(Text)
                                    Case "H96" : .Speicher_Typ = CInt(Text)
                                    Case "H97" : .Kesselregulierung = CBool(Text)
                                    Case "H98" : .gleicher_Erzeuger_wie_Trinkwarmwasser = CInt(Text)
                                    Case "H99" : .WP_EVU_Abschaltzeit = CSng(Text)
                                    Case "H100" : .Solar_Anlagengroesse = CInt(Text)
                                    Case "H101" : .Solar_Neigung = CInt(Text)
                                    Case "H102" : .Solar_Ausrichtung = CInt(Text)
                                    Case "H103" : .Solar_Kollektortyp = CInt(Text)
                                    Case "H104" : .Solar_Baujahr = CInt(Text)
                                    Case "H105" : .Verteilung_Art_Berechnung = CInt(Text)
                                    Case "H106" : .Verteilung_Gruppe_Berechnung = CInt(Text)
                                    Case "H107" : .Erzeuger_Fernwaerme_Hausuebergabestation = CInt(Text)
                                    Case "H108" : .Erzeuger_Fernwaerme_Vorlauftemperaturregelung = CInt(Text)
                                    Case "H109" : .Solar_Anlagenart = CInt(Text)
                                    Case "H110" : .Einzelraumregelsystem_1 = CInt(Text)
                                    Case "H111" : .Zertifizierte_Produkte_1 = CBool(Text)
                                    Case "H112" : .erhoehte_Strahlung_1 = CBool(Text)
                                    Case "H113" : .Einzelraumregelsystem_2 = CInt(Text)
                                    Case "H114" : .Zertifizierte_Produkte_2 = CBool(Text)
                                    Case "H115" : .erhoehte_Strahlung_2 = CBool(Text)
                                    Case "H116" : .hydraulischer_Abgleich_Ein_Rohr_System = CInt(Text)
                                    Case "H117" : .hydraulischer_Abgleich_Zwei_Rohr_System = CInt(Text)
                                    Case "H118" : .hydraulischer_Anzahl_Heizkoerper = CInt(Text)
                                    Case "H119" : .Zertifizierte_Produkte_5 = CBool(Text)
                                    Case "H120" : .Hilfsenergie_System_5 = CSng(Text)
                                    Case "H121" : .Hilfsenergie_Art_System_dezentral_5 = CSng(Text)
                                    Case "H122" : .Hilfsenergie_Art_System_zentral_5 = CSng(Text)
                                    Case "H123" : .WP_Heizleistung_Aktiv = CBool(Text)
                                    Case "H124" : .WP_Heizleistung = CSng(Text)
                                    Case "H125" : .Zu_Abluft_vorhanden_1 = CBool(Text)
                                    Case "H126" : .Induktionsgeraete_vorhanden_1 = CBool(Text)
                                    Case "H127" : .Zu_Abluft_vorhanden_2 = CBool(Text)
                                    Case "H128" : .WP_Berechnungsart = CInt(Text)
                                    Case "H129" : .WP_Regelung = CInt(Text)
                                    Case "H130" : .WP_Baujahr_2026_Luft_Wasser = CInt(Text)
                                    ' H140 belongs to the same heat pump construction-year pair as
                                    ' H130, which is why it sits here rather than in numeric
                                    ' order.
                                    Case "H140" : .WP_Baujahr_2026_alle_anderen = CInt(Text)
                                    Case "H131" : .EE2024_Aktiv_Solaranlage = CBool(Text)
                                    Case "H132" : .EE2024_Heizwaermeerzeuger_Solaranlage = CInt(Text)
                                    Case "H133" : .EE2024_Energietraeger_Solaranlage = CInt(Text)
                                    Case "H134" : .EE2024_Zuordnung_Solaranlage = CInt(Text)
                                    Case "H135" : .EE2024_Aktiv_Waermeerzeuger = CBool(Text)
                                    Case "H136" : .EE2024_Heizwaermeerzeuger_Waermeerzeuger = CInt(Text)
                                    Case "H137" : .EE2024_Energietraeger_Waermeerzeuger = CInt(Text)
                                    Case "H138" : .EE2024_Energietraeger_Anteil_Waermeerzeuger = CSng(Text)
                                    Case "H139" : .EE2024_Zuordnung_Waermeerzeuger = CInt(Text)
                                    ' H150 switches the pump efficiency index on or off, and its
                                    ' value follows in H151.
                                    Case "H150" : .Energieeffizienzindex_Pumpe_EEI = CBool(Text)
                                    ' H151 is the only code assigned the raw text without an
                                    ' explicit conversion function. Any conversion to the field's
                                    ' type happens implicitly under Option Strict Off.
                                    Case "H151" : .Energieeffizienzindex_Pumpe_EEI_Wert = Text
                                End Select

                            End With
                        End If
                End Select
            Loop
            Finally
            ' The reader is closed when the loop ends, also when a conversion throws.
            .Close()
            End Try
        End With
    End Sub

End Module
