Option Explicit On
Imports System.Xml
Imports Modul_Variablen.VB_Allgemein

Partial Module Modul_Speichern_Laden_Profile


#Region "Variablen-Handling"
    '---------------------------------------------------------------------------------------------
    '######################################### Variablen Handling #################################
    '---------------------------------------------------------------------------------------------

#Region "Lüftungstechnik aus DENA-Exel bearbeiten"
    '*********************************************************************************************************************
    '--------------------------------------------------------------------------------------------------------------------- 
    '                                       Anlage 4.8 Lüftungstechnische Anlagen 
    '---------------------------------------------------------------------------------------------------------------------
    '*********************************************************************************************************************
    Public Sub Lueftung_4108_XML_Speichern(Optional Datei As String = "", Optional ByVal Nummer As Single = 1)
        '----------------------------------------------------------------------------------------------------
        ' Text  XmlTextWriter (Root) definieren und damit bearbeiten
        Dim write As XmlTextWriter = New XmlTextWriter(Datei, System.Text.Encoding.Default)
        ' WriteStartDocument writes an XML declaration naming the encoding of the writer.
        ' Encoding.Default is the system ANSI code page, and the reader takes the encoding from
        ' this declaration. This keeps umlauts in the text fields readable on load.
        write.WriteStartDocument()                                                          ' XML-Dokumentstart
        write.WriteStartElement("Lueftung4108")                                                        ' XML-Rootelement schreiben
        '----------------------------------------------------------------------------------------------------

#Region "Variablenspeicherung"
        ' Each key pairs with a Case of the same key in Lueftung_4108_XML_Laden. A field is stored
        ' and restored through its key, not by its position. Adding or renaming a field needs both
        ' places changed, and an existing key must never be reused for a different field.
        ' Otherwise old files load into the wrong field.
        With VB_Allgemein.Wohnbau.Lueftung(Nummer)

            XML_Schreiben(write, "L00", .Bezeichnung) 'Bezeichnung
            ' Each value is written as its own child element under the root, with the short key as
            ' the element name. The loader matches these names exactly, including letter case.
            XML_Schreiben(write, "L01", .q_l_Anteil) 'Anteil in %
            XML_Schreiben(write, "L10", .q_l_verfahren) 'vereinfachtes Verfahren
            XML_Schreiben(write, "L11", .q_l_Abluftanlage) 'Abluftanlage vorhanden (i.V.m. vereinfachtem Verfahren und Nachber.)
            XML_Schreiben(write, "L12", .q_l_WRG) 'Anlage mit WRG (i.V.m. vereinfachtem Verfahren und <> Nachber.)
            XML_Schreiben(write, "L13", .q_l_WP) 'Anlage mit Wärmepumpe
            XML_Schreiben(write, "L14", .q_l_HR) 'Anlage mit Heizregister (elek., bzw. Dampf)
            XML_Schreiben(write, "L15", .q_l_Anlagenluftwechsel) 'Anlagenluftwechsel in 1/h
            XML_Schreiben(write, "L16", .q_l_Waermebereitstellungsgrad) 'Wärmebereitstellungsgrad in %
            XML_Schreiben(write, "L17", .q_l_Versorgung) 'Versorgung (WRG + WP + HR)
            XML_Schreiben(write, "L18", .q_l_Ventilator) 'Ventilator (nach Tabelle)
            XML_Schreiben(write, "L19", .q_l_Auslegungstemperatur) 'Auslegungstemperatur (Auswahl)
            XML_Schreiben(write, "L20", .q_l_Waermeverlust) 'Wärmeverlust Abluft (nach Tabelle)
            XML_Schreiben(write, "L21", .q_l_Anordnung) 'Anordnung (nach Tabelle)
            XML_Schreiben(write, "L22", .q_l_Regelung) 'Regelung (nach Tabelle)
            XML_Schreiben(write, "L23", .q_l_WP_Typ) 'Leistungsziffer Wärmepumpe (für Typ)
            XML_Schreiben(write, "L24", .q_L_g_Energietraeger_WP) 'Energieaufwand Stromerzeugung Wärmepumpe 
            XML_Schreiben(write, "L25", .q_L_g_Energietraeger_HR) 'Energieaufwand Stromerzeugung für Heizregister (H.eizstab)
            XML_Schreiben(write, "L50", .FGT_Hersteller) 'In der Raumluft direkt verbrauchte Energie - WRG
            XML_Schreiben(write, "L51", .nA_Hersteller) 'In der Raumluft direkt verbrauchte Energie - WP
            XML_Schreiben(write, "L52", .fG_Hersteller) 'In der Raumluft direkt verbrauchte Energie - HR
            XML_Schreiben(write, "L53", .q_L_g_Hersteller_WRG) 'Leistungscharakteristik Wärmebereitstellung - WRG
            XML_Schreiben(write, "L54", .e_L_g_Hersteller_WRG) 'Stromaufwand - WRG
            XML_Schreiben(write, "L55", .q_L_g_Hersteller_HE_WRG) 'In der Raumluft direkt verbrauchte Energie - WRG
            XML_Schreiben(write, "L56", .q_L_g_Hersteller_WP) 'Leistungscharakteristik Wärmebereitstellung - WP
            XML_Schreiben(write, "L57", .e_L_g_Hersteller_WP) 'Stromaufwand - WP
            XML_Schreiben(write, "L58", .q_L_g_Hersteller_HE_WP) 'In der Raumluft direkt verbrauchte Energie - WP
            XML_Schreiben(write, "L59", .q_L_g_Hersteller_Energietraeger_WP) 'Energieträger-Energieaufwand - WP
            XML_Schreiben(write, "L60", .q_L_g_Hersteller_HR) 'Leistungscharakteristik Wärmebereitstellung - HR
            XML_Schreiben(write, "L61", .e_L_g_Hersteller_HR) 'Stromaufwand - HR
            XML_Schreiben(write, "L62", .q_L_g_Hersteller_HE_HR) 'In der Raumluft direkt verbrauchte Energie - HR
            XML_Schreiben(write, "L63", .q_L_g_Hersteller_Energietraeger_HR) 'Energieträger-Energieaufwand - HR
            XML_Schreiben(write, "L64", .q_L_d_Hersteller) 'Leistungsbedarf Ventilator - Luftbewegung
            XML_Schreiben(write, "L65", .q_L_d_Hersteller_HE) 'In der Raumluft direkt verbrauchte Energie - Ventilator
            XML_Schreiben(write, "L66", .q_L_ce_Hersteller) 'Leistungsbedarf Anlagentechnik in Wh pro täglicher Volllaststunde
            XML_Schreiben(write, "L67", .q_L_ce_Hersteller_HE) 'In der Raumluft direkt verbrauchte Energie - Anlagtetechnik
            XML_Schreiben(write, "L68", .q_h_n_Hersteller) '---Tägliche Volllaststunden---
            XML_Schreiben(write, "L69", .q_l_Anlagenluftwechsel_Detailliert) 'q_L_Detail_Anlagenluftwechsel
            XML_Schreiben(write, "L70", .q_l_Waermebereitstellungsgrad_Detailliert) 'q_l_Detail_Wärmebereitstellungsgrad
            XML_Schreiben(write, "L71", .q_l_Detail_Frostbetrieb_beruecksichtigt) 'Frostbetrieb berücksichtigt
            XML_Schreiben(write, "L72", .q_l_Detail_Schutz_Einfrieren) 'Schutz vor Einfrieren
            XML_Schreiben(write, "L73", .q_l_Detail_Grenz_Temperatur) 'Grenz_Temperatur
            XML_Schreiben(write, "L74", .q_l_Detail_Korrekturfaktor_Laufzeit_Ventilator) 'Korrekturfaktor
            XML_Schreiben(write, "L75", .q_l_Detail_Volumenbezogene_Ventilatorleistung) 'Volumenbezogene Ventilatorleistung des Einzelventilators bei maximalen Gesamtvolumenstrom
            XML_Schreiben(write, "L76", .q_l_Detail_Volumenbezogene_Ventilatorleistung_Check) 'Volumenbezogene Ventilatorleistung Check
            XML_Schreiben(write, "L77", .q_l_Detail_Leistungsbedarf_Regelung_beruecksichtigt) 'Leistungsbedarf der Regelung berücksichtigt
            XML_Schreiben(write, "L78", .q_l_Detail_Leistungsbedarf_Regelung) 'Leistungsbedarf der Regelung
            XML_Schreiben(write, "L80", .q_l_Detail_Grenz_Temperatur_Check) 'Grenz_Temperatur Check
            XML_Schreiben(write, "L81", .q_l_Detail_Bezeichnung) 'Bezeichnung

        End With

#End Region


        '----------------------------------------------------------------------------------------------------
        write.WriteEndElement()
        ' Close flushes the buffered output and releases the file. Without it the file can be left
        ' incomplete, and it stays locked until the writer is collected.
        write.Close()
    End Sub
    ''' <summary>
    ''' Reads a file written by Lueftung_4108_XML_Speichern into Wohnbau.Lueftung(Nummer). Only
    ''' element and text nodes are looked at, so a value stored as CDATA or inside an attribute
    ''' would be skipped.
    ''' </summary>
    Public Sub Lueftung_4108_XML_Laden(ByVal Datei As String, ByVal Nummer As Single)
        Dim reader As XmlReader = Nothing
        Try
            Dim value As Single = -1
            Dim Wert As String = ""
            Dim ElementID As String = ""

            ' XmlTextReader decodes entities such as &amp; in text nodes. Names containing such
            ' characters come back exactly as they were written.
            reader = New XmlTextReader(Datei) With {.XmlResolver = Nothing}
            With reader
                ' Parse the file and read each of the nodes.
                While (.Read())
                    ' Whitespace between elements arrives as its own node type, not as Text.
                    ' Indentation in the file therefore never overwrites a field.
                    Select Case .NodeType
                        Case XmlNodeType.Element

                            ' The root element carries no value of its own and must not become
                            ' ElementID. Otherwise a text node directly under the root would be
                            ' matched against "Lueftung4108".
                            If .Name = "Lueftung4108" Then

                                ' The save routine writes the root without attributes, so this
                                ' loop only runs for files produced some other way.
                                If .AttributeCount > 0 Then
                                    While .MoveToNextAttribute()
                                        value = .Value
                                    End While

                                End If
                            Else
                                If .Name <> "" Then
                                    ElementID = .Name
                                End If
                            End If
                        Case XmlNodeType.Text
                            ' An empty element produces no text node at all, so this branch is
                            ' never reached for it. A blank Bezeichnung saved to the file
                            ' therefore does not blank the loaded one.
                            If .Value <> "" Then
                                Wert = .Value
                                ' Values are written straight into the existing
                                ' Wohnbau.Lueftung(Nummer) entry, and nothing is cleared first. A
                                ' key missing from the file, an unknown key, or an empty element
                                ' leaves that field with whatever it held before the load.
                                With VB_Allgemein.Wohnbau.Lueftung(Nummer)
                                    ' ElementID keeps the name of the last opened element and is
                                    ' never reset at its end tag. Any text node is therefore
                                    ' written to the field of the most recent key. This relies on
                                    ' the file holding text only inside key elements, as the save
                                    ' routine writes it.
                                    Select Case ElementID
                                        Case "L00"
                                            .Bezeichnung = Wert
                                        Case "L01"
                                            ' CSng parses with the current culture, so the decimal
                                            ' separator must match the one the value was written
                                            ' with. Text that is not a number throws, and the load
                                            ' stops at the catch below.
                                            .q_l_Anteil = CSng(Wert)
                                        Case "L10"
                                            .q_l_verfahren = CSng(Wert)
                                        Case "L11"
                                            ' CBool accepts "True"/"False" in any letter case and
                                            ' also numeric text, where any nonzero number gives
                                            ' True. Any other text throws.
                                            .q_l_Abluftanlage = CBool(Wert)
                                        Case "L12"
                                            .q_l_WRG = CBool(Wert)
                                        Case "L13"
                                            .q_l_WP = CBool(Wert)
                                        Case "L14"
                                            .q_l_HR = CBool(Wert)
                                        Case "L15"
                                            .q_l_Anlagenluftwechsel = CSng(Wert)
                                        Case "L16"
                                            .q_l_Waermebereitstellungsgrad = CSng(Wert)
                                        Case "L17"
                                            .q_l_Versorgung = CSng(Wert)
                                        Case "L18"
                                            .q_l_Ventilator = CSng(Wert)
                                        Case "L19"
                                            .q_l_Auslegungstemperatur = CSng(Wert)
                                        Case "L20"
                                            .q_l_Waermeverlust = CSng(Wert)
                                        Case "L21"
                                            .q_l_Anordnung = CSng(Wert)
                                        Case "L22"
                                            .q_l_Regelung = CSng(Wert)
                                        Case "L23"
                                            .q_l_WP_Typ = CSng(Wert)
                                        Case "L24"
                                            .q_L_g_Energietraeger_WP = CSng(Wert) 'Energieaufwand Stromerzeugung Wärmepumpe 
                                        Case "L25"
                                            .q_L_g_Energietraeger_HR = CSng(Wert) 'Energieaufwand Stromerzeugung für Heizregister (H.eizstab)
                                        Case "L50"
                                            .FGT_Hersteller = CSng(Wert) 'In der Raumluft direkt verbrauchte Energie 
                                        Case "L51"
                                            .nA_Hersteller = CSng(Wert) 'In der Raumluft direkt verbrauchte Energie - WP
                                        Case "L52"
                                            .fG_Hersteller = CSng(Wert) 'In der Raumluft direkt verbrauchte Energie - HR
                                        Case "L53"
                                            .q_L_g_Hersteller_WRG = CSng(Wert) 'Leistungscharakteristik Wärmebereitstellung - WRG
                                        Case "L54"
                                            .e_L_g_Hersteller_WRG = CSng(Wert) 'Stromaufwand - WRG
                                        Case "L55"
                                            .q_L_g_Hersteller_HE_WRG = CSng(Wert) 'In der Raumluft direkt verbrauchte Energie - WRG
                                        Case "L56"
                                            .q_L_g_Hersteller_WP = CSng(Wert) 'Leistungscharakteristik Wärmebereitstellung - WP
                                        Case "L57"
                                            .e_L_g_Hersteller_WP = CSng(Wert) 'Stromaufwand - WP
                                        Case "L58"
                                            .q_L_g_Hersteller_HE_WP = CSng(Wert) 'In der Raumluft direkt verbrauchte Energie - WP
                                        Case "L59"
                                            .q_L_g_Hersteller_Energietraeger_WP = CSng(Wert) 'Energieträger-Energieaufwand - WP
                                        Case "L60"
                                            .q_L_g_Hersteller_HR = CSng(Wert) 'Leistungscharakteristik Wärmebereitstellung - HR
                                        Case "L61"
                                            .e_L_g_Hersteller_HR = CSng(Wert) 'Stromaufwand - HR
                                        Case "L62"
                                            .q_L_g_Hersteller_HE_HR = CSng(Wert) 'In der Raumluft direkt verbrauchte Energie - HR
                                        Case "L63"
                                            .q_L_g_Hersteller_Energietraeger_HR = CSng(Wert) 'Energieträger-Energieaufwand - HR
                                        Case "L64"
                                            .q_L_d_Hersteller = CSng(Wert) 'Leistungsbedarf Ventilator - Luftbewegung
                                        Case "L65"
                                            .q_L_d_Hersteller_HE = CSng(Wert) 'In der Raumluft direkt verbrauchte Energie - Ventilator
                                        Case "L66"
                                            .q_L_ce_Hersteller = CSng(Wert) 'Leistungsbedarf Anlagentechnik in Wh pro täglicher Volllaststunde
                                        Case "L67"
                                            .q_L_ce_Hersteller_HE = CSng(Wert) 'In der Raumluft direkt verbrauchte Energie - Anlagtetechnik
                                        Case "L68"
                                            .q_h_n_Hersteller = CSng(Wert) '---Tägliche Volllaststunden---
                                        Case "L69"
                                            .q_l_Anlagenluftwechsel_Detailliert = CSng(Wert) 'Feldname: q_L_Detail_Anlagenluftwechsel FormelZuordnungBezeichnung: "Anlagenluftwechsel"
                                        Case "L70"
                                            .q_l_Waermebereitstellungsgrad_Detailliert = CSng(Wert) 'Feldname: q_l_Detail_Wärmebereitstellungsgrad FormelZuordnungBezeichnung: "Wärmebereitstellungsgrad"
                                        Case "L71"
                                            .q_l_Detail_Frostbetrieb_beruecksichtigt = CBool(Wert) 'Feldname: q_l_Detail_Frostbetrieb_beruecksichtigt
                                        Case "L72"
                                            .q_l_Detail_Schutz_Einfrieren = CSng(Wert) 'Feldname: q_l_Detail_Schutz_Einfrieren FormelZuordnungBezeichnung: "Schutz_Einfrieren"
                                        Case "L73"
                                            .q_l_Detail_Grenz_Temperatur = CSng(Wert) 'Feldname: q_l_Detail_Grenz_Temperatur FormelZuordnungBezeichnung: "Temperatur"
                                        Case "L74"
                                            .q_l_Detail_Korrekturfaktor_Laufzeit_Ventilator = CSng(Wert) 'Feldname: q_l_Detail_Korrekturfaktor_Laufzeit_Ventilator FormelZuordnungBezeichnung: "Laufzeit"
                                        Case "L75"
                                            .q_l_Detail_Volumenbezogene_Ventilatorleistung = CSng(Wert) 'Feldname: q_l_Detail_Volumenbezogene_Ventilatorleistung
                                        Case "L76"
                                            .q_l_Detail_Volumenbezogene_Ventilatorleistung_Check = CBool(Wert) 'Feldname: q_l_Detail_Volumenbezogene_Ventilatorleistung_Check FormelZuordnungBezeichnung: "Check"
                                        Case "L77"
                                            .q_l_Detail_Leistungsbedarf_Regelung_beruecksichtigt = CBool(Wert) 'Feldname: q_l_Detail_Leistungsbedarf_Regelung_beruecksichtigt FormelZuordnungBezeichnung: "Regelung berücksichtigt"
                                        Case "L78"
                                            .q_l_Detail_Leistungsbedarf_Regelung = CSng(Wert) 'Feldname: q_l_Detail_Leistungsbedarf_Regelung FormelZuordnungBezeichnung: "Leistungsbedarf"
                                        Case "L79"
                                        Case "L80"
                                            .q_l_Detail_Grenz_Temperatur_Check = CBool(Wert) 'Feldname: q_l_Detail_Grenz_Temperatur_Check FormelZuordnungBezeichnung: "Temperatur"
                                        Case "L81"
                                            ' The text is taken as is with no conversion, so
                                            ' leading or trailing spaces inside the element are
                                            ' kept in the name.
                                            .q_l_Detail_Bezeichnung = Wert 'Feldname: q_l_Detail_Bezeichnung FormelZuordnungBezeichnung: "BezeichnungText"
                                    End Select
                                End With
                            End If


                    End Select


                End While
                ' If an exception is thrown, control skips this line and the catch closes the reader.
                .Close()
            End With

        Catch ex As Exception
            If reader IsNot Nothing Then reader.Close()

        End Try
    End Sub

#End Region


#End Region


End Module
