' Reads one saved system profile from an XML file into slot Nummer of the hot-water, heating and
' ventilation records under VB_Allgemein.Wohnbau. A single forward pass with an XmlTextReader
' remembers the name of the most recently opened element. For each non-empty text node, it offers
' that name to three Select Case tables whose codes begin with W, H and L, so each text lands in
' at most one member. The root element Anlage4108 is handled apart: its attributes are read, and
' its name never becomes the current element. Option Strict Off lets the text be assigned as a
' String and converted implicitly where a member has another type, and any failure ends the pass
' silently, leaving the values already copied in place.
Option Strict Off
Option Explicit On

Imports System.ComponentModel.Design
Imports System.ComponentModel.Design.Serialization
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Windows.Forms
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Schema


Partial Module Modul_Speichern_Laden_Profile


    '13.12.2010 Datei einlesen
    Public Sub Anlage_4108_XML_Laden(ByVal Datei As String, ByVal Nummer As Single)
        ' The outer Try has an empty Catch, so no exception leaves this Sub. A missing or
        ' unreadable file, malformed XML, an attribute or text that does not convert, or an index
        ' outside any of the three collections all just end the load. The caller gets no signal of
        ' failure. Members assigned before the failing node keep their new values, while later
        ' ones keep whatever the slot held before, so a partial load is possible.
        Try

            'lokale Variablen
            Dim Lese_Rohdaten As Single = -1
            ' Element holds the name of the most recently opened element other than the root. It
            ' is set on each start tag and never cleared on an end tag, so it keeps its value
            ' until the next start tag. It starts empty, so text met before any child element
            ' matches no code.
            Dim Element As String = ""
            ' Wert carries the current text node's value as a String into the three Select Case
            ' tables below; it is overwritten on each non-empty text node and read only in that
            ' same step.
            Dim Wert As String = ""

            'Laden der Anlagendaten
            Dim objReader As System.Xml.XmlReader
            ' Setting XmlResolver to Nothing stops the reader from resolving external resources
            ' such as a referenced DTD or external entities, so only the named file itself is
            ' read. Datei is passed as the reader's URL, which also accepts a plain file path.
            objReader = New System.Xml.XmlTextReader(Datei) With {.XmlResolver = Nothing}

            ' The inner Try/Finally closes the reader and releases the file even when a node in
            ' the middle of the file throws; the exception then still reaches the outer Catch.
            Try

            ' Inside this With a leading dot means objReader, but inside the nested With blocks
            ' further down it means the record being filled, so reader members such as .Value and
            ' .Name can only be reached outside those nested blocks.
            With objReader
                ' One forward pass; Read returns False at the end of the document. Because the
                ' pass never goes back, a code that appears twice in a file is simply assigned
                ' twice and the last occurrence wins.
                Do While .Read()
                    ' Only start tags and text nodes are acted on. End tags, comments, whitespace
                    ' nodes, CDATA sections and processing instructions fall through this Select
                    ' Case untouched. A text node is always interpreted with the name saved from
                    ' the start tag read before it.
                    Select Case .NodeType
                        Case XmlNodeType.Element
                            ' Einlesen der Attribute
                            If .Name = "Anlage4108" Then
                                ' Attributes are read only on the root element Anlage4108;
                                ' attributes on any other element are ignored. .Name is the
                                ' qualified name, so a root written with a namespace prefix would
                                ' not match here and would be treated like an ordinary element.
                                If .AttributeCount > 0 Then
                                    ' Loop over each attribute
                                    Do While .MoveToNextAttribute()
                                        ' Each attribute value overwrites Lese_Rohdaten, so only
                                        ' the last attribute remains: with a="1" b="7" it ends as
                                        ' 7. Lese_Rohdaten is a Single and Option Strict is Off,
                                        ' so the String is converted implicitly. A value that is
                                        ' not a number throws InvalidCastException, which ends the
                                        ' whole load through the outer Catch before any child
                                        ' element is read. Leaving the reader positioned on an
                                        ' attribute is harmless, because the next Read moves on to
                                        ' the node after the start tag.
                                        Lese_Rohdaten = .Value
                                    Loop
                                End If
                            Else
                                ' Any start tag other than the root replaces the current element
                                ' name, including container elements whose names match no code. A
                                ' prefixed name such as p:W00 keeps its prefix in .Name and
                                ' therefore matches nothing.
                                If Not .Name = "" Then
                                    Element = .Name
                                End If

                            End If


                        ' Because Element is not cleared on end tags, text that follows a closing
                        ' tag inside a parent is credited to the element that closed. In
                        ' <G><W01>40</W01>60</G> the member for W01 is first set from 40 and then
                        ' overwritten with 60.
                        Case XmlNodeType.Text
                            ' An empty element such as <W00/> or <W00></W00> produces no text node
                            ' at all, so the matching member keeps its previous value rather than
                            ' being cleared.
                            If Not .Value = "" Then
                                ' Copying the text into Wert here matters: inside the nested With
                                ' blocks below, a leading dot refers to the record, so .Value
                                ' would no longer reach the reader.
                                Wert = .Value

                                ' All three With blocks run for every non-empty text, each
                                ' evaluating its collection with Nummer. A code matches in at most
                                ' one table because the tables use the distinct prefixes W, H and
                                ' L. Nummer must still be a valid index for all three, or the load
                                ' stops at the first non-empty text node. Where the index is
                                ' Integer-typed, Option Strict Off converts the Single by rounding
                                ' to nearest with ties to even, so 2.5 selects 2 and 3.5 selects
                                ' 4.
                                With VB_Allgemein.Wohnbau.Warmwasser(Nummer)
                                    'Anlage 4701
                                    Select Case Element
                                        ' Codes are matched by exact string. A code in the file
                                        ' that appears in none of the three tables is ignored
                                        ' without notice. Renumbering a code here means files
                                        ' written with the old code no longer fill that member.
                                        ' Assigning Wert to a member that is not a String relies
                                        ' on implicit conversion, and text that cannot be
                                        ' converted throws and ends the load at that point.
                                        Case "W00"
                                            .Bezeichnung = Wert
                                        ' W00 and W01 fill Bezeichnung and the Anteil member;
                                        ' H00/H01 and L00/L01 fill the same two kinds of member in
                                        ' the heating and ventilation records.
                                        Case "W01"
                                            .q_tw_Anteil = Wert
                                        ' W10 to W21 fill the q_tw_d_ members in the order listed;
                                        ' no code from W22 to W49 is matched.
                                        Case "W10"
                                            .q_tw_d_verfahren = Wert
                                        Case "W11"
                                            .q_tw_d_system = Wert
                                        Case "W12"
                                            .q_tw_d_Zirkulation = Wert
                                        Case "W13"
                                            .q_tw_d_thermischer_huelle = Wert
                                        Case "W14"
                                            .q_tw_d_Installationswand = Wert
                                        Case "W15"
                                            .q_tw_d_system_pro_Strang = Wert
                                        Case "W16"
                                            .q_tw_d_Bestand_Verteilsysteme_V = Wert
                                        Case "W17"
                                            .q_tw_d_Bestand_Verteilsysteme_S = Wert
                                        Case "W18"
                                            .q_tw_d_Bestand_Verteilsysteme_SL = Wert
                                        Case "W19"
                                            .q_tw_d_Hersteller_Verlust = Wert
                                        Case "W20"
                                            .q_tw_d_Hersteller_Gutschrift = Wert
                                        Case "W21"
                                            .q_tw_d_Hersteller_Hilfsenergie = Wert
                                        ' W50 to W57 fill the q_tw_s_ members; no code from W58 to
                                        ' W69 is matched.
                                        Case "W50"
                                            .q_tw_s_kein_Speicher = Wert
                                        Case "W51"
                                            .q_tw_s_verfahren = Wert
                                        Case "W52"
                                            .q_tw_s_Speicherart = Wert
                                        Case "W53"
                                            .q_tw_s_thermischer_huelle = Wert
                                        Case "W54"
                                            .q_tw_s_Nachheizung = Wert
                                        Case "W55"
                                            .q_tw_s_Hersteller_Verlust = Wert
                                        Case "W56"
                                            .q_tw_s_Hersteller_Gutschrift = Wert
                                        Case "W57"
                                            .q_tw_s_Hersteller_Hilfsenergie = Wert
                                        ' W70 fills q_tw_g_verfahren. W71 to W88 fill q_tw_g_
                                        ' members in six runs of three, numbered _1, _2 and _3:
                                        ' W71 to W73, W74 to W76, W77 to W79, W80 to W82, W83 to
                                        ' W85 and W86 to W88.
                                        Case "W70"
                                            .q_tw_g_verfahren = Wert
                                        Case "W71"
                                            .q_tw_g_Erzeuger_1 = Wert
                                        Case "W72"
                                            .q_tw_g_Erzeuger_2 = Wert
                                        Case "W73"
                                            .q_tw_g_Erzeuger_3 = Wert
                                        Case "W74"
                                            .q_tw_g_Energietraeger_1 = Wert
                                        Case "W75"
                                            .q_tw_g_Energietraeger_2 = Wert
                                        Case "W76"
                                            .q_tw_g_Energietraeger_3 = Wert
                                        Case "W77"
                                            .q_tw_g_Hersteller_Deckungsgrad_1 = Wert
                                        Case "W78"
                                            .q_tw_g_Hersteller_Deckungsgrad_2 = Wert
                                        Case "W79"
                                            .q_tw_g_Hersteller_Deckungsgrad_3 = Wert
                                        Case "W80"
                                            .q_tw_g_Hersteller_Aufwandszahl_1 = Wert
                                        Case "W81"
                                            .q_tw_g_Hersteller_Aufwandszahl_2 = Wert
                                        Case "W82"
                                            .q_tw_g_Hersteller_Aufwandszahl_3 = Wert
                                        Case "W83"
                                            .q_tw_g_Hersteller_Hilfsenergie_1 = Wert
                                        Case "W84"
                                            .q_tw_g_Hersteller_Hilfsenergie_2 = Wert
                                        Case "W85"
                                            .q_tw_g_Hersteller_Hilfsenergie_3 = Wert
                                        Case "W86"
                                            .q_tw_g_Hersteller_Energietraeger_1 = Wert
                                        Case "W87"
                                            .q_tw_g_Hersteller_Energietraeger_2 = Wert
                                        Case "W88"
                                            .q_tw_g_Hersteller_Energietraeger_3 = Wert
                                        ' W99 to W102 fill four q_tw_g_Erz_2_ members. These codes
                                        ' lie between the W88 block and W200, and since matching
                                        ' is by exact string, their place in this Select Case has
                                        ' no effect on which member is set.
                                        Case "W99" ' 13.12.2010 flüssiges Brennwertgerät Anlage 4108
                                            .q_tw_g_Erz_2_Art = Wert
                                        Case "W100" ' 13.12.2010 flüssiges Brennwertgerät Anlage 4108
                                            .q_tw_g_Erz_2_Kollektortyp = Wert
                                        Case "W101" ' 13.12.2010 flüssiges Brennwertgerät Anlage 4108
                                            .q_tw_g_Erz_2_Neigung = Wert
                                        Case "W102" ' 13.12.2010 flüssiges Brennwertgerät Anlage 4108
                                            .q_tw_g_Erz_2_Ausrichtung = Wert
                                        ' W200 to W213 fill fourteen q_tw_d_Detailwert_ members,
                                        ' and W214 to W227 fill their Check_ variants in the same
                                        ' order. Each Check_ code is therefore its detail code
                                        ' plus 14; for example, Laufzeit is W201 and its Check_
                                        ' counterpart is W215.
                                        Case "W200"
                                            .q_tw_d_Detailwert_Leistungsaufnahme = Wert
                                        Case "W201"
                                            .q_tw_d_Detailwert_Laufzeit = Wert
                                        Case "W202"
                                            .q_tw_d_Detailwert_Horizontal_Laenge = Wert
                                        Case "W203"
                                            .q_tw_d_Detailwert_Horizontal_Waermedurchgangskoeffizient = Wert
                                        Case "W204"
                                            .q_tw_d_Detailwert_Horizontal_Umgebungstemperatur = Wert
                                        Case "W205"
                                            .q_tw_d_Detailwert_Horizontal_Waermeverlustfaktor = Wert
                                        Case "W206"
                                            .q_tw_d_Detailwert_Strangleitung_Laenge = Wert
                                        Case "W207"
                                            .q_tw_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient = Wert
                                        Case "W208"
                                            .q_tw_d_Detailwert_Strangleitung_Umgebungstemperatur = Wert
                                        Case "W209"
                                            .q_tw_d_Detailwert_Strangleitung_Waermeverlustfaktor = Wert
                                        Case "W210"
                                            .q_tw_d_Detailwert_Stichleitung_Laenge = Wert
                                        Case "W211"
                                            .q_tw_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient = Wert
                                        Case "W212"
                                            .q_tw_d_Detailwert_Stichleitung_Umgebungstemperatur = Wert
                                        Case "W213"
                                            .q_tw_d_Detailwert_Stichleitung_Waermeverlustfaktor = Wert
                                        Case "W214"
                                            .q_tw_d_Detailwert_Check_Leistungsaufnahme = Wert
                                        Case "W215"
                                            .q_tw_d_Detailwert_Check_Laufzeit = Wert
                                        Case "W216"
                                            .q_tw_d_Detailwert_Check_Horizontal_Laenge = Wert
                                        Case "W217"
                                            .q_tw_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient = Wert
                                        Case "W218"
                                            .q_tw_d_Detailwert_Check_Horizontal_Umgebungstemperatur = Wert
                                        Case "W219"
                                            .q_tw_d_Detailwert_Check_Horizontal_Waermeverlustfaktor = Wert
                                        Case "W220"
                                            .q_tw_d_Detailwert_Check_Strangleitung_Laenge = Wert
                                        Case "W221"
                                            .q_tw_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient = Wert
                                        Case "W222"
                                            .q_tw_d_Detailwert_Check_Strangleitung_Umgebungstemperatur = Wert
                                        Case "W223"
                                            .q_tw_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor = Wert
                                        Case "W224"
                                            .q_tw_d_Detailwert_Check_Stichleitung_Laenge = Wert
                                        Case "W225"
                                            .q_tw_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient = Wert
                                        Case "W226"
                                            .q_tw_d_Detailwert_Check_Stichleitung_Umgebungstemperatur = Wert
                                        Case "W227"
                                            .q_tw_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor = Wert
                                        ' W249 fills the storage Bezeichnung, which has no Check_
                                        ' partner. The four members at W250 to W253 are paired
                                        ' with Check_ members at W254 to W257, an offset of 4.
                                        Case "W249"
                                            .q_tw_s_Detailwert_Bezeichnung = Wert
                                        Case "W250"
                                            .q_tw_s_Detailwert_Bereitschaftswaermeverlust = Wert
                                        Case "W251"
                                            .q_tw_s_Detailwert_Speicherinhalt_Hauptteil = Wert
                                        Case "W252"
                                            .q_tw_s_Detailwert_Speicherinhalt_Solarteil = Wert
                                        Case "W253"
                                            .q_tw_s_Detailwert_Nennleistungsaufnahme_Pumpe = Wert
                                        Case "W254"
                                            .q_tw_s_Detailwert_Check_Bereitschaftswaermeverlust = Wert
                                        Case "W255"
                                            .q_tw_s_Detailwert_Check_Speicherinhalt_Hauptteil = Wert
                                        Case "W256"
                                            .q_tw_s_Detailwert_Check_Speicherinhalt_Solarteil = Wert
                                        Case "W257"
                                            .q_tw_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe = Wert
                                        ' W300 to W307 fill eight q_tw_g_Erz_1_Detailwert_
                                        ' members, and W308 to W315 fill their Check_ variants in
                                        ' the same order, an offset of 8. For instance,
                                        ' Jahresarbeitszahl is W305 and its Check_ member is W313.
                                        Case "W300"
                                            .q_tw_g_Erz_1_Detailwert_Kesselnennwaermeleistung = Wert
                                        Case "W301"
                                            .q_tw_g_Erz_1_Detailwert_Kesselwirkungsgrad = Wert
                                        Case "W302"
                                            .q_tw_g_Erz_1_Detailwert_Bereitschaftswaermeverlust = Wert
                                        Case "W303"
                                            .q_tw_g_Erz_1_Detailwert_Kesselleistungsaufnahme = Wert
                                        Case "W304"
                                            .q_tw_g_Erz_1_Detailwert_Erzeugerwirkungsgrad = Wert
                                        Case "W305"
                                            .q_tw_g_Erz_1_Detailwert_Jahresarbeitszahl = Wert
                                        Case "W306"
                                            .q_tw_g_Erz_1_Detailwert_Leistungszahl = Wert
                                        Case "W307"
                                            .q_tw_g_Erz_1_Detailwert_Bezugswassertemperatur = Wert
                                        Case "W308"
                                            .q_tw_g_Erz_1_Detailwert_Check_Kesselnennwaermeleistung = Wert
                                        Case "W309"
                                            .q_tw_g_Erz_1_Detailwert_Check_Kesselwirkungsgrad = Wert
                                        Case "W310"
                                            .q_tw_g_Erz_1_Detailwert_Check_Bereitschaftswaermeverlust = Wert
                                        Case "W311"
                                            .q_tw_g_Erz_1_Detailwert_Check_Kesselleistungsaufnahme = Wert
                                        Case "W312"
                                            .q_tw_g_Erz_1_Detailwert_Check_Erzeugerwirkungsgrad = Wert
                                        Case "W313"
                                            .q_tw_g_Erz_1_Detailwert_Check_Jahresarbeitszahl = Wert
                                        Case "W314"
                                            .q_tw_g_Erz_1_Detailwert_Check_Leistungszahl = Wert
                                        Case "W315"
                                            .q_tw_g_Erz_1_Detailwert_Check_Bezugswassertemperatur = Wert
                                        ' W316 to W322 fill seven q_tw_g_Erz_2_Detailwert_
                                        ' members, and W323 to W329 fill their Check_ variants, an
                                        ' offset of 7. So Koeffizient_k1 is W319 and its Check_
                                        ' member is W326.
                                        Case "W316"
                                            .q_tw_g_Erz_2_Detailwert_Kollektorflaeche = Wert
                                        Case "W317"
                                            .q_tw_g_Erz_2_Detailwert_Rohrlaenge = Wert
                                        Case "W318"
                                            .q_tw_g_Erz_2_Detailwert_Konversionsfaktor = Wert
                                        Case "W319"
                                            .q_tw_g_Erz_2_Detailwert_Koeffizient_k1 = Wert
                                        Case "W320"
                                            .q_tw_g_Erz_2_Detailwert_Koeffizient_k2 = Wert
                                        Case "W321"
                                            .q_tw_g_Erz_2_Detailwert_Waermekapazitaet = Wert
                                        Case "W322"
                                            .q_tw_g_Erz_2_Detailwert_Einstrahlk_IAM_50 = Wert
                                        Case "W323"
                                            .q_tw_g_Erz_2_Detailwert_Check_Kollektorflaeche = Wert
                                        Case "W324"
                                            .q_tw_g_Erz_2_Detailwert_Check_Rohrlaenge = Wert
                                        Case "W325"
                                            .q_tw_g_Erz_2_Detailwert_Check_Konversionsfaktor = Wert
                                        Case "W326"
                                            .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k1 = Wert
                                        Case "W327"
                                            .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k2 = Wert
                                        Case "W328"
                                            .q_tw_g_Erz_2_Detailwert_Check_Waermekapazitaet = Wert
                                        Case "W329"
                                            .q_tw_g_Erz_2_Detailwert_Check_Einstrahlk_IAM_50 = Wert
                                        ' W330 and W331 form the single detail/Check_ pair for
                                        ' Erz_3, an offset of 1.
                                        Case "W330"
                                            .q_tw_g_Erz_3_Detailwert_Deckungsanteil = Wert
                                        Case "W331"
                                            .q_tw_g_Erz_3_Detailwert_Check_Deckungsanteil = Wert
                                        ' The Bezeichnung members of Erz_1 and Erz_2 have codes
                                        ' W332 and W333 after the Check_ blocks, outside the
                                        ' offset pattern of their groups.
                                        Case "W332"
                                            .q_tw_g_Erz_1_Detailwert_Bezeichnung = Wert
                                        Case "W333"
                                            .q_tw_g_Erz_2_Detailwert_Bezeichnung = Wert
                                    End Select


                                End With

                                ' The heating table runs on the same text node as the hot-water
                                ' table. Every code above begins with W and every code here with
                                ' H, so at most one of the two assigns anything. Heizung(Nummer)
                                ' is still evaluated for W and L codes.
                                With VB_Allgemein.Wohnbau.Heizung(Nummer)
                                    'Anlage 4701
                                    Select Case Element
                                        Case "H00"
                                            .Bezeichnung = Wert
                                        Case "H01"
                                            .q_h_Anteil = Wert
                                        ' H10 to H16 fill the q_h_ce_ members, and H20 to H32 fill
                                        ' the q_h_d_ members; no code from H17 to H19 or from H33
                                        ' to H49 is matched.
                                        Case "H10"
                                            .q_h_ce_verfahren = Wert
                                        Case "H11"
                                            .q_h_ce_Uebergabesystem = Wert
                                        Case "H12"
                                            .q_h_ce_Regelung = Wert
                                        Case "H13"
                                            .q_h_ce_Anordnung = Wert
                                        Case "H14"
                                            .q_h_ce_Ventilator = Wert
                                        Case "H15"
                                            .q_h_ce_Hersteller_Verlust = Wert
                                        Case "H16"
                                            .q_h_ce_Hersteller_Hilfsenergie = Wert
                                        Case "H20"
                                            .q_h_d_verfahren = Wert
                                        Case "H21"
                                            .q_h_d_Versorgung = Wert
                                        Case "H22"
                                            .q_h_d_Verteilung = Wert
                                        Case "H23"
                                            .q_h_d_Verteilungsstraenge = Wert
                                        Case "H24"
                                            .q_h_d_Systemtemperatur = Wert
                                        Case "H25"
                                            .q_h_d_Pumpenregelung_Art = Wert
                                        Case "H26"
                                            .q_h_d_Bestand_Baujahr_Umwaelzpumpe = Wert
                                        Case "H27"
                                            .q_h_d_Bestand_Zustand_Verteilung = Wert
                                        Case "H28"
                                            .q_h_d_Bestand_Verteilsysteme_V = Wert
                                        Case "H29"
                                            .q_h_d_Bestand_Verteilsysteme_S = Wert
                                        Case "H30"
                                            .q_h_d_Bestand_Verteilsysteme_SL = Wert
                                        Case "H31"
                                            .q_h_d_Hersteller_Verlust = Wert
                                        Case "H32"
                                            .q_h_d_Hersteller_Hilfsenergie = Wert
                                        ' H50 to H56 fill the q_h_s_ members; no code from H57 to
                                        ' H69 is matched.
                                        Case "H50"
                                            .q_h_s_kein_Speicher = Wert
                                        Case "H51"
                                            .q_h_s_verfahren = Wert
                                        Case "H52"
                                            .q_h_s_Aufstellung = Wert
                                        Case "H53"
                                            .q_h_s_Systemtemperatur = Wert
                                        Case "H54"
                                            .q_h_s_Pufferspeicher = Wert
                                        Case "H55"
                                            .q_h_s_Hersteller_Verlust = Wert
                                        Case "H56"
                                            .q_h_s_Hersteller_Hilfsenergie = Wert
                                        ' H70 to H93 fill the q_h_g_ members, but not in straight
                                        ' triples as in the hot-water block. H75 and H76 fill
                                        ' Energietraeger_1 and _2, and H77 to H79 fill three more
                                        ' _2 members. H80 and H81 fill Energietraeger_3 and
                                        ' Deckungsanteil_3, and then come the Hersteller_ triples
                                        ' from H82 to H93.
                                        Case "H70"
                                            .q_h_g_verfahren = Wert
                                        Case "H71"
                                            .q_h_g_Raumluftunabhaengige_Betriebsweise = Wert
                                        Case "H72"
                                            .q_h_g_Erzeuger_1 = Wert
                                        Case "H73"
                                            .q_h_g_Erzeuger_2 = Wert
                                        Case "H74"
                                            .q_h_g_Erzeuger_3 = Wert
                                        Case "H75"
                                            .q_h_g_Energietraeger_1 = Wert
                                        Case "H76"
                                            .q_h_g_Energietraeger_2 = Wert
                                        Case "H77"
                                            .q_h_g_Berechnung_Deckungsanteil_2 = Wert
                                        Case "H78"
                                            .q_h_g_Bivalenztemperatur_2 = Wert
                                        Case "H79"
                                            .q_h_g_Deckungsanteil_2 = Wert
                                        Case "H80"
                                            .q_h_g_Energietraeger_3 = Wert
                                        Case "H81"
                                            .q_h_g_Deckungsanteil_3 = Wert
                                        Case "H82"
                                            .q_h_g_Hersteller_Deckungsgrad_1 = Wert
                                        Case "H83"
                                            .q_h_g_Hersteller_Deckungsgrad_2 = Wert
                                        Case "H84"
                                            .q_h_g_Hersteller_Deckungsgrad_3 = Wert
                                        Case "H85"
                                            .q_h_g_Hersteller_Aufwandszahl_1 = Wert
                                        Case "H86"
                                            .q_h_g_Hersteller_Aufwandszahl_2 = Wert
                                        Case "H87"
                                            .q_h_g_Hersteller_Aufwandszahl_3 = Wert
                                        Case "H88"
                                            .q_h_g_Hersteller_Hilfsenergie_1 = Wert
                                        Case "H89"
                                            .q_h_g_Hersteller_Hilfsenergie_2 = Wert
                                        Case "H90"
                                            .q_h_g_Hersteller_Hilfsenergie_3 = Wert
                                        Case "H91"
                                            .q_h_g_Hersteller_Energietraeger_1 = Wert
                                        Case "H92"
                                            .q_h_g_Hersteller_Energietraeger_2 = Wert
                                        Case "H93"
                                            .q_h_g_Hersteller_Energietraeger_3 = Wert
                                        ' H100 to H113 fill q_h_d_Detailwert_ members, and H114 to
                                        ' H127 fill their Check_ variants in the same order, the
                                        ' same offset of 14 as W200 and W214. For example,
                                        ' Stichleitung_Laenge is H110 and its Check_ member is
                                        ' H124.
                                        Case "H100"
                                            .q_h_d_Detailwert_Leistungsaufnahme = Wert
                                        Case "H101"
                                            .q_h_d_Detailwert_Laufzeit = Wert
                                        Case "H102"
                                            .q_h_d_Detailwert_Horizontal_Laenge = Wert
                                        Case "H103"
                                            .q_h_d_Detailwert_Horizontal_Waermedurchgangskoeffizient = Wert
                                        Case "H104"
                                            .q_h_d_Detailwert_Horizontal_Umgebungstemperatur = Wert
                                        Case "H105"
                                            .q_h_d_Detailwert_Horizontal_Waermeverlustfaktor = Wert
                                        Case "H106"
                                            .q_h_d_Detailwert_Strangleitung_Laenge = Wert
                                        Case "H107"
                                            .q_h_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient = Wert
                                        Case "H108"
                                            .q_h_d_Detailwert_Strangleitung_Umgebungstemperatur = Wert
                                        Case "H109"
                                            .q_h_d_Detailwert_Strangleitung_Waermeverlustfaktor = Wert
                                        Case "H110"
                                            .q_h_d_Detailwert_Stichleitung_Laenge = Wert
                                        Case "H111"
                                            .q_h_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient = Wert
                                        Case "H112"
                                            .q_h_d_Detailwert_Stichleitung_Umgebungstemperatur = Wert
                                        Case "H113"
                                            .q_h_d_Detailwert_Stichleitung_Waermeverlustfaktor = Wert
                                        Case "H114"
                                            .q_h_d_Detailwert_Check_Leistungsaufnahme = Wert
                                        Case "H115"
                                            .q_h_d_Detailwert_Check_Laufzeit = Wert
                                        Case "H116"
                                            .q_h_d_Detailwert_Check_Horizontal_Laenge = Wert
                                        Case "H117"
                                            .q_h_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient = Wert
                                        Case "H118"
                                            .q_h_d_Detailwert_Check_Horizontal_Umgebungstemperatur = Wert
                                        Case "H119"
                                            .q_h_d_Detailwert_Check_Horizontal_Waermeverlustfaktor = Wert
                                        Case "H120"
                                            .q_h_d_Detailwert_Check_Strangleitung_Laenge = Wert
                                        Case "H121"
                                            .q_h_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient = Wert
                                        Case "H122"
                                            .q_h_d_Detailwert_Check_Strangleitung_Umgebungstemperatur = Wert
                                        Case "H123"
                                            .q_h_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor = Wert
                                        Case "H124"
                                            .q_h_d_Detailwert_Check_Stichleitung_Laenge = Wert
                                        Case "H125"
                                            .q_h_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient = Wert
                                        Case "H126"
                                            .q_h_d_Detailwert_Check_Stichleitung_Umgebungstemperatur = Wert
                                        Case "H127"
                                            .q_h_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor = Wert
                                        ' H139 fills the storage Bezeichnung. H140 to H142 fill
                                        ' three q_h_s_Detailwert_ members whose Check_ variants
                                        ' follow at H143 to H145, an offset of 3. No code from
                                        ' H128 to H138 is matched.
                                        Case "H139"
                                            .q_h_s_Detailwert_Bezeichnung = Wert
                                        Case "H140"
                                            .q_h_s_Detailwert_Bereitschaftswaermeverlust = Wert
                                        Case "H141"
                                            .q_h_s_Detailwert_Speicherinhalt_Hauptteil = Wert
                                        Case "H142"
                                            .q_h_s_Detailwert_Nennleistungsaufnahme_Pumpe = Wert
                                        Case "H143"
                                            .q_h_s_Detailwert_Check_Bereitschaftswaermeverlust = Wert
                                        Case "H144"
                                            .q_h_s_Detailwert_Check_Speicherinhalt_Hauptteil = Wert
                                        Case "H145"
                                            .q_h_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe = Wert
                                        ' From H158 the q_h_g_Detailwert_ members come in _1/_2
                                        ' pairs on consecutive codes, with the _1 member on the
                                        ' even code: H158/H159 for Bezeichnung, H160/H161 for
                                        ' Nennwaermeleistung, and so on up to H165.
                                        Case "H158"
                                            .q_h_g_Detailwert_Bezeichnung_1 = Wert
                                        Case "H159"
                                            .q_h_g_Detailwert_Bezeichnung_2 = Wert
                                        Case "H160"
                                            .q_h_g_Detailwert_Nennwaermeleistung_1 = Wert
                                        Case "H161"
                                            .q_h_g_Detailwert_Nennwaermeleistung_2 = Wert
                                        Case "H162"
                                            .q_h_g_Detailwert_Teillastwirkungsgrad_1 = Wert
                                        Case "H163"
                                            .q_h_g_Detailwert_Teillastwirkungsgrad_2 = Wert
                                        Case "H164"
                                            .q_h_g_Detailwert_Bereitschaftswaermeverlust_1 = Wert
                                        Case "H165"
                                            .q_h_g_Detailwert_Bereitschaftswaermeverlust_2 = Wert
                                        ' H166 to H171 are the Check_ variants of H160 to H165, an
                                        ' offset of 6, again alternating _1 and _2.
                                        Case "H166"
                                            .q_h_g_Detailwert_Check_Nennwaermeleistung_1 = Wert
                                        Case "H167"
                                            .q_h_g_Detailwert_Check_Nennwaermeleistung_2 = Wert
                                        Case "H168"
                                            .q_h_g_Detailwert_Check_Teillastwirkungsgrad_1 = Wert
                                        Case "H169"
                                            .q_h_g_Detailwert_Check_Teillastwirkungsgrad_2 = Wert
                                        Case "H170"
                                            .q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_1 = Wert
                                        Case "H171"
                                            .q_h_g_Detailwert_Check_Bereitschaftswaermeverlust_2 = Wert
                                        ' H172 to H179 run in groups of four: two values for _1
                                        ' and _2, then their two Check_ variants offset by 2. The
                                        ' first group, H172 to H175, is for Jahresarbeitszahl, and
                                        ' the second, H176 to H179, for WP_Leistungsaufnahme.
                                        Case "H172"
                                            .q_h_g_Detailwert_Jahresarbeitszahl_1 = Wert
                                        Case "H173"
                                            .q_h_g_Detailwert_Jahresarbeitszahl_2 = Wert
                                        Case "H174"
                                            .q_h_g_Detailwert_Check_Jahresarbeitszahl_1 = Wert
                                        Case "H175"
                                            .q_h_g_Detailwert_Check_Jahresarbeitszahl_2 = Wert
                                        Case "H176"
                                            .q_h_g_Detailwert_WP_Leistungsaufnahme_1 = Wert
                                        Case "H177"
                                            .q_h_g_Detailwert_WP_Leistungsaufnahme_2 = Wert
                                        Case "H178"
                                            .q_h_g_Detailwert_Check_WP_Leistungsaufnahme_1 = Wert
                                        Case "H179"
                                            .q_h_g_Detailwert_Check_WP_Leistungsaufnahme_2 = Wert
                                        ' H180 to H183 exist only for generator _1: Vorlauf and
                                        ' Ruecklauf at H180 and H181, and their Check_ variants at
                                        ' H182 and H183.
                                        Case "H180"
                                            .q_h_g_Detailwert_Vorlauf_1 = Wert
                                        Case "H181"
                                            .q_h_g_Detailwert_Ruecklauf_1 = Wert
                                        Case "H182"
                                            .q_h_g_Detailwert_Check_Vorlauf_1 = Wert
                                        Case "H183"
                                            .q_h_g_Detailwert_Check_Ruecklauf_1 = Wert
                                    End Select
                                End With

                                ' The ventilation table is the third evaluated for each text node,
                                ' so Lueftung(Nummer) must also be a valid index for the load to
                                ' continue past the first text.
                                With VB_Allgemein.Wohnbau.Lueftung(Nummer)
                                    'Anlage 4701
                                    Select Case Element
                                        Case "L00"
                                            .Bezeichnung = Wert
                                        Case "L01"
                                            .q_l_Anteil = Wert
                                        ' L10 to L25 fill the general ventilation members. L24 and
                                        ' L25 use a q_L_g_ prefix with a capital L, but Visual
                                        ' Basic names are not case-sensitive, so the case only
                                        ' affects reading.
                                        Case "L10"
                                            .q_l_verfahren = Wert
                                        Case "L11"
                                            .q_l_Abluftanlage = Wert
                                        Case "L12"
                                            .q_l_WRG = Wert
                                        Case "L13"
                                            .q_l_WP = Wert
                                        Case "L14"
                                            .q_l_HR = Wert
                                        Case "L15"
                                            .q_l_Anlagenluftwechsel = Wert
                                        Case "L16"
                                            .q_l_Waermebereitstellungsgrad = Wert
                                        Case "L17"
                                            .q_l_Versorgung = Wert
                                        Case "L18"
                                            .q_l_Ventilator = Wert
                                        Case "L19"
                                            .q_l_Auslegungstemperatur = Wert
                                        Case "L20"
                                            .q_l_Waermeverlust = Wert
                                        Case "L21"
                                            .q_l_Anordnung = Wert
                                        Case "L22"
                                            .q_l_Regelung = Wert
                                        Case "L23"
                                            .q_l_WP_Typ = Wert
                                        Case "L24"
                                            .q_L_g_Energietraeger_WP = Wert
                                        Case "L25"
                                            .q_L_g_Energietraeger_HR = Wert
                                        ' L50 to L68 fill the Hersteller members. This includes
                                        ' three without a q_ prefix (FGT_Hersteller,
                                        ' nA_Hersteller, fG_Hersteller) and three e_L_g_ members.
                                        ' The WRG, WP and HR groups take the runs L53 to L55, L56
                                        ' to L59 and L60 to L63.
                                        Case "L50"
                                            .FGT_Hersteller = Wert
                                        Case "L51"
                                            .nA_Hersteller = Wert
                                        Case "L52"
                                            .fG_Hersteller = Wert
                                        Case "L53"
                                            .q_L_g_Hersteller_WRG = Wert
                                        Case "L54"
                                            .e_L_g_Hersteller_WRG = Wert
                                        Case "L55"
                                            .q_L_g_Hersteller_HE_WRG = Wert
                                        Case "L56"
                                            .q_L_g_Hersteller_WP = Wert
                                        Case "L57"
                                            .e_L_g_Hersteller_WP = Wert
                                        Case "L58"
                                            .q_L_g_Hersteller_HE_WP = Wert
                                        Case "L59"
                                            .q_L_g_Hersteller_Energietraeger_WP = Wert
                                        Case "L60"
                                            .q_L_g_Hersteller_HR = Wert
                                        Case "L61"
                                            .e_L_g_Hersteller_HR = Wert
                                        Case "L62"
                                            .q_L_g_Hersteller_HE_HR = Wert
                                        Case "L63"
                                            .q_L_g_Hersteller_Energietraeger_HR = Wert
                                        Case "L64"
                                            .q_L_d_Hersteller = Wert
                                        Case "L65"
                                            .q_L_d_Hersteller_HE = Wert
                                        Case "L66"
                                            .q_L_ce_Hersteller = Wert
                                        Case "L67"
                                            .q_L_ce_Hersteller_HE = Wert
                                        Case "L68"
                                            .q_h_n_Hersteller = Wert
                                        ' L69 to L81 fill the detailed ventilation members. L76
                                        ' and L80 set _Check members for L75 and L73, offsets of 1
                                        ' and 7, so the fixed detail/Check_ offsets of the W and H
                                        ' tables do not hold here.
                                        Case "L69"
                                            .q_l_Anlagenluftwechsel_Detailliert = Wert
                                        Case "L70"
                                            .q_l_Waermebereitstellungsgrad_Detailliert = Wert
                                        Case "L71"
                                            .q_l_Detail_Frostbetrieb_beruecksichtigt = Wert
                                        Case "L72"
                                            .q_l_Detail_Schutz_Einfrieren = Wert
                                        Case "L73"
                                            .q_l_Detail_Grenz_Temperatur = Wert
                                        Case "L74"
                                            .q_l_Detail_Korrekturfaktor_Laufzeit_Ventilator = Wert
                                        Case "L75"
                                            .q_l_Detail_Volumenbezogene_Ventilatorleistung = Wert
                                        Case "L76"
                                            .q_l_Detail_Volumenbezogene_Ventilatorleistung_Check = Wert
                                        Case "L77"
                                            .q_l_Detail_Leistungsbedarf_Regelung_beruecksichtigt = Wert
                                        Case "L78"
                                            .q_l_Detail_Leistungsbedarf_Regelung = Wert
                                        Case "L79"
                                        Case "L80"
                                            .q_l_Detail_Grenz_Temperatur_Check = Wert
                                        Case "L81"
                                            .q_l_Detail_Bezeichnung = Wert
                                    End Select

                                End With

                            End If


                    End Select
                Loop
                ' Closing the reader after the last node releases the file on the normal path.
                .Close()

            End With
            Finally
                ' Runs on both the normal and the exception path. On the normal path the reader
                ' was already closed above, and calling Close again on a closed XmlTextReader does
                ' nothing further.
                objReader.Close()
            End Try
        Catch ex As Exception
        End Try
    End Sub



End Module
