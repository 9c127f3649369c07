' Loads one hot-water profile from an XML file into the in-memory entry
' VB_Allgemein.Wohnbau.Warmwasser(Nummer), reading the document forward-only with an
' XmlTextReader. Each element name is remembered as the current key, and the next non-empty text
' node is converted with CSng or CBool, or kept as a string, and written to the field that the key
' selects. Only fields whose tags occur in the file are written, so any value not present keeps
' whatever the entry already held. Option Strict Off is what lets the attribute value, a String,
' be assigned to a Single without an explicit conversion. Any error ends loading without reaching
' the caller.
Option Strict Off
Option Explicit On

Imports DLL_Structure.Class_Structure

Partial Module Modul_Speichern_Laden_Profile

    ''' <summary>
    ''' Datei is the path handed to the reader, and Nummer picks which Warmwasser entry receives the
    ''' values. The routine returns nothing and reports no failure, so a caller cannot tell a
    ''' partial load from a complete one.
    ''' </summary>
    Public Sub Warmwasser_4108_XML_Laden(ByVal Datei As String, ByVal Nummer As Single)

        ' Declared outside the Try and set to Nothing so the Finally block can test it even when
        ' the reader was never created.
        Dim Lesen4108 As System.Xml.XmlReader = Nothing
        ' Every failure inside, from an unreadable file to a value that cannot be converted, is
        ' caught and discarded below, so fields set before the failure keep their new values while
        ' later ones keep their old ones.
        Try

            ' Receives the attribute values of the Warmwasser4108 element; under Option Strict Off
            ' each String is converted to Single on assignment.
            Dim Attributwert As Single = -1.0F
            ' Holds the name of the most recently opened element; it is not cleared at end tags,
            ' so a text node is always matched against the last element seen before it.
            Dim Key As String = ""
            ' Last non-empty text content read, converted per key inside the dispatch below.
            Dim Value As String = ""


            '#############################################################################################################
            ' With no XmlResolver, DTD or external entity references in the file are not fetched.
            Lesen4108 = New System.Xml.XmlTextReader(Datei) With {.XmlResolver = Nothing}

            ' All reader calls below go through this With block, so a leading dot refers to
            ' Lesen4108, except inside the nested With, where it refers to the Warmwasser entry.
            With Lesen4108
                ' Read advances one node at a time and returns False at the end of the document,
                ' which ends the loop; a malformed document makes it throw instead, jumping to the
                ' Catch.
                Do While .Read
                    ' Only Element and Text nodes are handled; comments, whitespace and end tags
                    ' fall through without effect.
                    Select Case .NodeType
                        Case System.Xml.XmlNodeType.Element
                            ' The element named Warmwasser4108 is not used as a key; its
                            ' attributes are read instead. Every other element's name becomes the
                            ' key for the text that follows it.
                            If .Name = "Warmwasser4108" Then
                                If .AttributeCount > 0 Then
                                    ' MoveToNextAttribute steps through the attributes in document
                                    ' order, so after the loop Attributwert holds the last one; a
                                    ' value that cannot be read as a number throws here and aborts
                                    ' the whole load. The next Read continues with the node after
                                    ' the element.
                                    While .MoveToNextAttribute()
                                        Attributwert = .Value
                                    End While
                                End If
                            Else
                                ' A non-empty name replaces the previous key, so nested or sibling
                                ' elements each take over as soon as they open.
                                If Not .Name = "" Then
                                    Key = .Name
                                End If
                            End If

                        Case System.Xml.XmlNodeType.Text
                            ' Empty or self-closing elements produce no text node, so their fields
                            ' are left untouched rather than cleared; this guard also skips any
                            ' empty text value.
                            If Not .Value = "" Then
                                Value = .Value

                                ' Every assignment below writes into this one entry, replacing
                                ' only the field named by the current key.
                                With VB_Allgemein.Wohnbau.Warmwasser(Nummer)

                                    ' Keys are matched as exact strings; a key with no Case,
                                    ' including an element that only wraps others, is ignored.
                                    ' CSng parses with the current culture, so the decimal
                                    ' separator expected depends on the culture the program runs
                                    ' under, and text that does not parse throws and ends the
                                    ' load.
                                    Select Case Key

                                        ' W00 to W21 fill the description, q_tw_Anteil and the
                                        ' q_tw_d fields; text fields are stored as read.
                                        Case "W00"
                                            .Bezeichnung = Value
                                        Case "W01"
                                            .q_tw_Anteil = CSng(Value)
                                        Case "W10"
                                            .q_tw_d_verfahren = CSng(Value)
                                        Case "W11"
                                            .q_tw_d_system = CSng(Value)
                                        Case "W12"
                                            .q_tw_d_Zirkulation = CSng(Value)
                                        Case "W13"
                                            .q_tw_d_thermischer_huelle = CSng(Value)
                                        Case "W14"
                                            ' CBool accepts True or False in any letter case, and
                                            ' numeric text where any nonzero number gives True, so
                                            ' both "True" and "1" set this flag while "0" clears
                                            ' it.
                                            .q_tw_d_Installationswand = CBool(Value)
                                        Case "W15"
                                            .q_tw_d_system_pro_Strang = CSng(Value)
                                        Case "W16"
                                            .q_tw_d_Bestand_Verteilsysteme_V = CSng(Value) 'neu 08.05.2011
                                        Case "W17"
                                            .q_tw_d_Bestand_Verteilsysteme_S = CSng(Value)
                                        Case "W18"
                                            .q_tw_d_Bestand_Verteilsysteme_SL = CSng(Value)
                                        Case "W19"
                                            .q_tw_d_Hersteller_Verlust = CSng(Value)
                                        Case "W20"
                                            .q_tw_d_Hersteller_Gutschrift = CSng(Value)
                                        Case "W21"
                                            .q_tw_d_Hersteller_Hilfsenergie = CSng(Value)

                                        ' W50 to W57 fill the q_tw_s fields; W50 is a flag read
                                        ' through CBool, the rest are numbers.
                                        Case "W50"
                                            .q_tw_s_kein_Speicher = CBool(Value) ' neu 12.05.2011
                                        Case "W51"
                                            .q_tw_s_verfahren = CSng(Value)
                                        Case "W52"
                                            .q_tw_s_Speicherart = CSng(Value)
                                        Case "W53"
                                            .q_tw_s_thermischer_huelle = CSng(Value)
                                        Case "W54"
                                            .q_tw_s_Nachheizung = CSng(Value)
                                        Case "W55"
                                            .q_tw_s_Hersteller_Verlust = CSng(Value)
                                        Case "W56"
                                            .q_tw_s_Hersteller_Gutschrift = CSng(Value)
                                        Case "W57"
                                            .q_tw_s_Hersteller_Hilfsenergie = CSng(Value)

                                        ' W70 to W88 fill the q_tw_g fields, with suffixes _1, _2
                                        ' and _3 for three parallel entries of each quantity; keys
                                        ' W89 to W98 have no case and are skipped.
                                        Case "W70"
                                            .q_tw_g_verfahren = CSng(Value)
                                        Case "W71"
                                            .q_tw_g_Erzeuger_1 = CSng(Value)
                                        Case "W72"
                                            .q_tw_g_Erzeuger_2 = CSng(Value)
                                        ' W99 to W102 fill settings for Erz_2 only; no keys in
                                        ' this group exist for Erz_1 or Erz_3.
                                        Case "W73"
                                            .q_tw_g_Erzeuger_3 = CSng(Value)
                                        Case "W74"
                                            .q_tw_g_Energietraeger_1 = CSng(Value)
                                        Case "W75"
                                            .q_tw_g_Energietraeger_2 = CSng(Value)
                                        Case "W76"
                                            .q_tw_g_Energietraeger_3 = CSng(Value)
                                        Case "W77"
                                            .q_tw_g_Hersteller_Deckungsgrad_1 = CSng(Value)
                                        Case "W78"
                                            .q_tw_g_Hersteller_Deckungsgrad_2 = CSng(Value)
                                        Case "W79"
                                            .q_tw_g_Hersteller_Deckungsgrad_3 = CSng(Value)
                                        Case "W80"
                                            .q_tw_g_Hersteller_Aufwandszahl_1 = CSng(Value)
                                        Case "W81"
                                            .q_tw_g_Hersteller_Aufwandszahl_2 = CSng(Value)
                                        Case "W82"
                                            .q_tw_g_Hersteller_Aufwandszahl_3 = CSng(Value)
                                        Case "W83"
                                            .q_tw_g_Hersteller_Hilfsenergie_1 = CSng(Value)
                                        Case "W84"
                                            .q_tw_g_Hersteller_Hilfsenergie_2 = CSng(Value)
                                        Case "W85"
                                            .q_tw_g_Hersteller_Hilfsenergie_3 = CSng(Value)
                                        Case "W86"
                                            .q_tw_g_Hersteller_Energietraeger_1 = CSng(Value)
                                        Case "W87"
                                            .q_tw_g_Hersteller_Energietraeger_2 = CSng(Value)
                                        Case "W88"
                                            .q_tw_g_Hersteller_Energietraeger_3 = CSng(Value)

                                        Case "W99"
                                            .q_tw_g_Erz_2_Art = CSng(Value)
                                        Case "W100"
                                            .q_tw_g_Erz_2_Kollektortyp = CSng(Value)
                                        Case "W101"
                                            .q_tw_g_Erz_2_Neigung = CSng(Value)
                                        Case "W102"
                                            .q_tw_g_Erz_2_Ausrichtung = CSng(Value)

                                        ' From W200 on the keys hold detail values: W200 to W213
                                        ' are numbers, and W214 to W227 are CBool flags in the
                                        ' same field order, each flag paired with the number
                                        ' fourteen keys before it, e.g. W216 with W202 for
                                        ' Horizontal_Laenge.
                                        Case "W200"
                                            .q_tw_d_Detailwert_Leistungsaufnahme = CSng(Value)
                                        Case "W201"
                                            .q_tw_d_Detailwert_Laufzeit = CSng(Value)
                                        Case "W202"
                                            .q_tw_d_Detailwert_Horizontal_Laenge = CSng(Value)
                                        Case "W203"
                                            .q_tw_d_Detailwert_Horizontal_Waermedurchgangskoeffizient = CSng(Value)
                                        Case "W204"
                                            .q_tw_d_Detailwert_Horizontal_Umgebungstemperatur = CSng(Value)
                                        Case "W205"
                                            .q_tw_d_Detailwert_Horizontal_Waermeverlustfaktor = CSng(Value)
                                        Case "W206"
                                            .q_tw_d_Detailwert_Strangleitung_Laenge = CSng(Value)
                                        Case "W207"
                                            .q_tw_d_Detailwert_Strangleitung_Waermedurchgangskoeffizient = CSng(Value)
                                        Case "W208"
                                            .q_tw_d_Detailwert_Strangleitung_Umgebungstemperatur = CSng(Value)
                                        Case "W209"
                                            .q_tw_d_Detailwert_Strangleitung_Waermeverlustfaktor = CSng(Value)
                                        Case "W210"
                                            .q_tw_d_Detailwert_Stichleitung_Laenge = CSng(Value)
                                        Case "W211"
                                            .q_tw_d_Detailwert_Stichleitung_Waermedurchgangskoeffizient = CSng(Value)
                                        Case "W212"
                                            .q_tw_d_Detailwert_Stichleitung_Umgebungstemperatur = CSng(Value)
                                        Case "W213"
                                            .q_tw_d_Detailwert_Stichleitung_Waermeverlustfaktor = CSng(Value)


                                            ' Check Verluste Verteilung System
                                        Case "W214"
                                            .q_tw_d_Detailwert_Check_Leistungsaufnahme = CBool(Value) 'NEU  1.0.5
                                        Case "W215"
                                            .q_tw_d_Detailwert_Check_Laufzeit = CBool(Value)
                                        Case "W216"
                                            .q_tw_d_Detailwert_Check_Horizontal_Laenge = CBool(Value)
                                        Case "W217"
                                            .q_tw_d_Detailwert_Check_Horizontal_Waermedurchgangskoeffizient = CBool(Value)
                                        Case "W218"
                                            .q_tw_d_Detailwert_Check_Horizontal_Umgebungstemperatur = CBool(Value)
                                        Case "W219"
                                            .q_tw_d_Detailwert_Check_Horizontal_Waermeverlustfaktor = CBool(Value)
                                        Case "W220"
                                            .q_tw_d_Detailwert_Check_Strangleitung_Laenge = CBool(Value)
                                        Case "W221"
                                            .q_tw_d_Detailwert_Check_Strangleitung_Waermedurchgangskoeffizient = CBool(Value)
                                        Case "W222"
                                            .q_tw_d_Detailwert_Check_Strangleitung_Umgebungstemperatur = CBool(Value)
                                        Case "W223"
                                            .q_tw_d_Detailwert_Check_Strangleitung_Waermeverlustfaktor = CBool(Value)
                                        Case "W224"
                                            .q_tw_d_Detailwert_Check_Stichleitung_Laenge = CBool(Value)
                                        Case "W225"
                                            .q_tw_d_Detailwert_Check_Stichleitung_Waermedurchgangskoeffizient = CBool(Value)
                                        Case "W226"
                                            .q_tw_d_Detailwert_Check_Stichleitung_Umgebungstemperatur = CBool(Value)
                                        Case "W227"
                                            .q_tw_d_Detailwert_Check_Stichleitung_Waermeverlustfaktor = CBool(Value)

                                        ' W249 to W257 cover the q_tw_s detail values: W249 is
                                        ' text, W250 to W253 are numbers and W254 to W257 their
                                        ' flags, offset by four, e.g. W251 with W255 for
                                        ' Speicherinhalt_Hauptteil.
                                        Case "W249"
                                            .q_tw_s_Detailwert_Bezeichnung = Value
                                        Case "W250"
                                            .q_tw_s_Detailwert_Bereitschaftswaermeverlust = CSng(Value)
                                        Case "W251"
                                            .q_tw_s_Detailwert_Speicherinhalt_Hauptteil = CSng(Value)
                                        Case "W252"
                                            .q_tw_s_Detailwert_Speicherinhalt_Solarteil = CSng(Value)
                                        Case "W253"
                                            .q_tw_s_Detailwert_Nennleistungsaufnahme_Pumpe = CSng(Value)
                                        Case "W254"
                                            .q_tw_s_Detailwert_Check_Bereitschaftswaermeverlust = CBool(Value)
                                        Case "W255"
                                            .q_tw_s_Detailwert_Check_Speicherinhalt_Hauptteil = CBool(Value)
                                        Case "W256"
                                            .q_tw_s_Detailwert_Check_Speicherinhalt_Solarteil = CBool(Value)
                                        Case "W257"
                                            .q_tw_s_Detailwert_Check_Nennleistungsaufnahme_Pumpe = CBool(Value)

                                        ' For Erz_1, W300 to W307 are numbers and W308 to W315 the
                                        ' matching flags, offset by eight, e.g. W300 with W308 for
                                        ' Kesselnennwaermeleistung.
                                        Case "W300"
                                            .q_tw_g_Erz_1_Detailwert_Kesselnennwaermeleistung = CSng(Value)
                                        Case "W301"
                                            .q_tw_g_Erz_1_Detailwert_Kesselwirkungsgrad = CSng(Value)
                                        Case "W302"
                                            .q_tw_g_Erz_1_Detailwert_Bereitschaftswaermeverlust = CSng(Value)
                                        Case "W303"
                                            .q_tw_g_Erz_1_Detailwert_Kesselleistungsaufnahme = CSng(Value)
                                        Case "W304"
                                            .q_tw_g_Erz_1_Detailwert_Erzeugerwirkungsgrad = CSng(Value)
                                        Case "W305"
                                            .q_tw_g_Erz_1_Detailwert_Jahresarbeitszahl = CSng(Value)
                                        Case "W306"
                                            .q_tw_g_Erz_1_Detailwert_Leistungszahl = CSng(Value)
                                        Case "W307"
                                            .q_tw_g_Erz_1_Detailwert_Bezugswassertemperatur = CSng(Value)
                                        Case "W308"
                                            .q_tw_g_Erz_1_Detailwert_Check_Kesselnennwaermeleistung = CBool(Value)
                                        Case "W309"
                                            .q_tw_g_Erz_1_Detailwert_Check_Kesselwirkungsgrad = CBool(Value)
                                        Case "W310"
                                            .q_tw_g_Erz_1_Detailwert_Check_Bereitschaftswaermeverlust = CBool(Value)
                                        Case "W311"
                                            .q_tw_g_Erz_1_Detailwert_Check_Kesselleistungsaufnahme = CBool(Value)
                                        Case "W312"
                                            .q_tw_g_Erz_1_Detailwert_Check_Erzeugerwirkungsgrad = CBool(Value)
                                        Case "W313"
                                            .q_tw_g_Erz_1_Detailwert_Check_Jahresarbeitszahl = CBool(Value)
                                        Case "W314"
                                            .q_tw_g_Erz_1_Detailwert_Check_Leistungszahl = CBool(Value)
                                        Case "W315"
                                            .q_tw_g_Erz_1_Detailwert_Check_Bezugswassertemperatur = CBool(Value)

                                        ' For Erz_2, W316 to W322 are numbers and W323 to W329 the
                                        ' matching flags, offset by seven, e.g. W319 with W326 for
                                        ' Koeffizient_k1.
                                        Case "W316"
                                            .q_tw_g_Erz_2_Detailwert_Kollektorflaeche = CSng(Value)
                                        Case "W317"
                                            .q_tw_g_Erz_2_Detailwert_Rohrlaenge = CSng(Value)
                                        Case "W318"
                                            .q_tw_g_Erz_2_Detailwert_Konversionsfaktor = CSng(Value)
                                        Case "W319"
                                            .q_tw_g_Erz_2_Detailwert_Koeffizient_k1 = CSng(Value)
                                        Case "W320"
                                            .q_tw_g_Erz_2_Detailwert_Koeffizient_k2 = CSng(Value)
                                        Case "W321"
                                            .q_tw_g_Erz_2_Detailwert_Waermekapazitaet = CSng(Value)
                                        Case "W322"
                                            .q_tw_g_Erz_2_Detailwert_Einstrahlk_IAM_50 = CSng(Value)
                                        Case "W323"
                                            .q_tw_g_Erz_2_Detailwert_Check_Kollektorflaeche = CBool(Value)
                                        Case "W324"
                                            .q_tw_g_Erz_2_Detailwert_Check_Rohrlaenge = CBool(Value)
                                        Case "W325"
                                            .q_tw_g_Erz_2_Detailwert_Check_Konversionsfaktor = CBool(Value)
                                        Case "W326"
                                            .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k1 = CBool(Value)
                                        Case "W327"
                                            .q_tw_g_Erz_2_Detailwert_Check_Koeffizient_k2 = CBool(Value)
                                        Case "W328"
                                            .q_tw_g_Erz_2_Detailwert_Check_Waermekapazitaet = CBool(Value)
                                        Case "W329"
                                            .q_tw_g_Erz_2_Detailwert_Check_Einstrahlk_IAM_50 = CBool(Value)
                                        ' W330 and W331 are the single value and its flag kept for
                                        ' Erz_3.
                                        Case "W330"
                                            .q_tw_g_Erz_3_Detailwert_Deckungsanteil = CSng(Value)
                                        Case "W331"
                                            .q_tw_g_Erz_3_Detailwert_Check_Deckungsanteil = CBool(Value)
                                        ' W332 and W333 store text for Erz_1 and Erz_2 and, unlike
                                        ' the keys around them, are not converted.
                                        Case "W332"
                                            .q_tw_g_Erz_1_Detailwert_Bezeichnung = Value
                                        Case "W333"
                                            .q_tw_g_Erz_2_Detailwert_Bezeichnung = Value
                                    End Select
                                End With

                            End If

                    End Select

                Loop

            End With

            ' On a complete read the reader is closed here, which releases the file.
            Lesen4108.Close()
            ' Clearing the variable makes the Finally block skip a second Close on this path.
            Lesen4108 = Nothing


        Catch ex As Exception

        Finally
            ' Still set only when an exception skipped the lines above; closing here releases the
            ' file even though loading stopped part way.
            If Lesen4108 IsNot Nothing Then
                Lesen4108.Close()
            End If
        End Try

    End Sub

End Module
