' Writes the current energy-certificate project to an XML file in one of three layouts:
' residential with the 4108/4701 demand values, residential with 18599 demand values, and
' non-residential with 18599 demand values. Each sub creates the file and emits the same outer
' frame: the root element with the n1 namespace declaration, building data, then
' Energieausweis-Daten with project data. It then writes a building-specific block, and finally
' the modernisation recommendations and the program name and version. Section helpers such as the
' component and plant writers append into whatever element is currently open, so the nesting in
' the file follows the order of WriteStartElement calls, helper calls and WriteEndElement calls.
' The values written directly in these subs are read from stored results on VB_Allgemein and
' VB_Wohnbau_18599, not computed here.
Partial Module Modul_Speichern_Laden

    ''' <summary>
    ''' Writes a residential certificate whose demand values come from the 4108/4701 results held in
    ''' VB_Allgemein.Wohnbau; Datei is the full target path.
    ''' </summary>
    Public Sub Daten_EnEV_WB_4108_XML_2016_speichern(ByVal Datei As String)

        ' The XmlTextWriter creates the file, or truncates an existing one, and encodes it as
        ' UTF-8 with a byte-order mark; WriteStartDocument then emits the XML declaration.
        Dim Datei_schreiben As New Xml.XmlTextWriter(Datei, System.Text.Encoding.UTF8)
        Datei_schreiben.WriteStartDocument()
        Datei_schreiben.WriteStartElement("n1:EnEV-Energieausweis")
        ' The n1 prefix is declared only here on the root; every element name below carries the
        ' prefix literally, so all of them resolve against this namespace.
        Datei_schreiben.WriteAttributeString("xmlns:n1", "https://energieausweis.dibt.de/schema/Kontrollsystem_Versionsstand_2016-06-30.xsd")
        ' False requests the residential form of the building data; the non-residential writer
        ' passes True.
        XML_2016_Gebauededaten_Schreiben(Datei_schreiben, False)

        Datei_schreiben.WriteStartElement("n1:Energieausweis-Daten")
        ' EnEV version and legal date are fixed attribute values, identical in all three writers.
        Datei_schreiben.WriteAttributeString("EnEV-Version", "2013")
        Datei_schreiben.WriteAttributeString("Rechtsstand", "2016-01-01")
        XML_2016_Projektdaten_Schreiben(Datei_schreiben)

        ' Wohngebaeude and the Bedarfswerte element opened next stay open until the two
        ' WriteEndElement calls after the summer heat protection flag.
        Datei_schreiben.WriteStartElement("n1:Wohngebaeude")
        XML_Schreiben(Datei_schreiben, "n1:Gebaeudetyp", VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp_WB_Wert)
        XML_Schreiben(Datei_schreiben, "n1:Anzahl-Wohneinheiten", Wert_Schreiben(VB_Allgemein.Energieausweis.Randbedingung_Anzahl_Wohneinheiten, 0))
        XML_Schreiben(Datei_schreiben, "n1:Gebaeudenutzflaeche", Wert_Schreiben(VB_Allgemein.Wohnbau.ANutz, 0))

        Datei_schreiben.WriteStartElement("n1:Bedarfswerte-4108-4701")
        XML_Schreiben(Datei_schreiben, "n1:Wohngebaeude-Anbaugrad", VB_Allgemein.Energieausweis.Randbedingung_Anbaugrad_Wert)
        XML_Schreiben(Datei_schreiben, "n1:Bruttovolumen", Wert_Schreiben(VB_Allgemein.Wohnbau.Bruttovolumen, 0))
        XML_Schreiben(Datei_schreiben, "n1:durchschnittliche-Geschosshoehe", Wert_Schreiben(VB_Allgemein.Wohnbau.Geschosshoehe, 2))
        ' Opaque, transparent and roof components are written inside Bedarfswerte in that order;
        ' moving a call moves its elements in the file.
        XML_2016_Bauteil_Opak_Schreiben(Datei_schreiben)
        XML_2016_Bauteil_Transparent_Schreiben(Datei_schreiben)
        XML_2016_Bauteil_Dach_Schreiben(Datei_schreiben)
        ' The second argument to Wert_Schreiben differs per field (0 for areas, volumes, heat
        ' quantities and renewable electricity, 2 for storey height and the specific transmission
        ' values, 3 for the thermal-bridge surcharge, 1 for energy demands), so keep it when
        ' moving a line.
        XML_Schreiben(Datei_schreiben, "n1:Waermebrueckenzuschlag", Wert_Schreiben(VB_Allgemein.Wohnbau.Waermebrueckenfaktor_Wert, 3))
        XML_Schreiben(Datei_schreiben, "n1:Transmissionswaermeverlust", Wert_Schreiben(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.QT, 0))
        ' Dichtheitspruefung maps 0, 1 and 2 to the three text values; there is no Case Else, so
        ' any other number writes no Luftdichtheit element at all.
        Select Case VB_Allgemein.Wohnbau.Dichtheitspruefung
            Case 0
                XML_Schreiben(Datei_schreiben, "n1:Luftdichtheit", "geprüft")
            Case 1
                XML_Schreiben(Datei_schreiben, "n1:Luftdichtheit", "normal")
            Case 2
                XML_Schreiben(Datei_schreiben, "n1:Luftdichtheit", "undicht")
        End Select

        XML_Schreiben(Datei_schreiben, "n1:Lueftungswaermeverlust", Wert_Schreiben(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.QV, 0))
        XML_Schreiben(Datei_schreiben, "n1:Solare-Waermegewinne", Wert_Schreiben(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.QS, 0))
        XML_Schreiben(Datei_schreiben, "n1:Interne-Waermegewinne", Wert_Schreiben(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.QI, 0))
        ' Heating and hot-water plant sections come from the 4701-specific helpers; the 18599
        ' writer calls its own counterparts at the same point.
        XML_2016_Heizungsanlage_4701_Schreiben(Datei_schreiben)
        XML_2016_Trinkwasseranlage_4701_Schreiben(Datei_schreiben)

        ' Flags are written as the lowercase literals true and false; Boolean.ToString would give
        ' True or False instead.
        If VB_Allgemein.Energieausweis.Check_Vereinfachte_Datenaufnahme Then
            XML_Schreiben(Datei_schreiben, "n1:Vereinfachte-Datenaufnahme", "true")
        Else
            XML_Schreiben(Datei_schreiben, "n1:Vereinfachte-Datenaufnahme", "false")
        End If

        ' From here on the values come from VB_Allgemein.Bewertung, the assessment results read by
        ' both residential writers.
        XML_Schreiben(Datei_schreiben, "n1:spezifischer-Transmissionswaermeverlust-Ist", Wert_Schreiben(VB_Allgemein.Bewertung.HT_vorh, 2))
        XML_Schreiben(Datei_schreiben, "n1:spezifischer-Transmissionswaermeverlust-Hoechstwert", Wert_Schreiben(VB_Allgemein.Bewertung.HT_zul, 2))
        XML_Schreiben(Datei_schreiben, "n1:angerechneter-lokaler-erneuerbarer-Strom", Wert_Schreiben(VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr, 0))
        XML_Schreiben(Datei_schreiben, "n1:Endenergiebedarf-Waerme-AN", Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_Waerme_Jahr, 1))

        XML_Schreiben(Datei_schreiben, "n1:Endenergiebedarf-Hilfsenergie-AN", Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_Hilfe_Jahr, 1))
        XML_Schreiben(Datei_schreiben, "n1:Primaerenergiebedarf", Wert_Schreiben(VB_Allgemein.Bewertung.Q_p_vorh_Jahr, 1))
        ' The new-building limit is read from Q_p_zul_Jahr, whereas the non-residential writer
        ' fills the same element from Q_p_Neubau_Jahr.
        XML_Schreiben(Datei_schreiben, "n1:Primaerenergiebedarf-Hoechstwert-Neubau", Wert_Schreiben(VB_Allgemein.Bewertung.Q_p_zul_Jahr, 1))
        XML_Schreiben(Datei_schreiben, "n1:Primaerenergiebedarf-Hoechstwert-Bestand", Wert_Schreiben(VB_Allgemein.Bewertung.Q_p_Altbau_Jahr, 1))
        ' The efficiency class is passed as stored, without going through Wert_Schreiben.
        XML_Schreiben(Datei_schreiben, "n1:Energieeffizienzklasse", VB_Allgemein.Bewertung.Energieeffizienzklasse)
        XML_2016_EEWaermeG_Schreiben(Datei_schreiben)

        If VB_Allgemein.Energieausweis.Check_Sommerlicher_WS Then
            XML_Schreiben(Datei_schreiben, "n1:Sommerlicher-Waermeschutz", "true")
        Else
            XML_Schreiben(Datei_schreiben, "n1:Sommerlicher-Waermeschutz", "false")
        End If

        ' These two calls close Bedarfswerte-4108-4701 and Wohngebaeude, provided the helper calls
        ' above close everything they open; the recommendations that follow then become children
        ' of Energieausweis-Daten.
        Datei_schreiben.WriteEndElement()
        Datei_schreiben.WriteEndElement()
        XML_2016_Modernisierungsempfehlung_Schreiben(Datei_schreiben)

        ' The program name is followed by the version number in parentheses.
        XML_Schreiben(Datei_schreiben, "n1:Softwarehersteller-Programm-Version", VB_Version.Programmname & " (" & VB_Version.Versionsnummer & ")")
        ' The last two end calls close Energieausweis-Daten and the root element.
        Datei_schreiben.WriteEndElement()
        Datei_schreiben.WriteEndElement()


        ' WriteEndDocument closes any element still open, and Close flushes and releases the file;
        ' the file on disk may be incomplete until Close has run.
        Datei_schreiben.WriteEndDocument()
        Datei_schreiben.Close()

    End Sub

    ''' <summary>
    ''' Uses the same frame and element sequence as the 4108 writer. Building sizes and heat-balance
    ''' terms come from the 18599 residential model, and some element names change: sinks and
    ''' sources replace losses and gains, and transfer coefficient replaces loss.
    ''' </summary>
    Public Sub Daten_EnEV_WB_18599_XML_2016_speichern(ByVal Datei As String)

        Dim Datei_schreiben As New Xml.XmlTextWriter(Datei, System.Text.Encoding.UTF8)
        Datei_schreiben.WriteStartDocument()
        Datei_schreiben.WriteStartElement("n1:EnEV-Energieausweis")
        Datei_schreiben.WriteAttributeString("xmlns:n1", "https://energieausweis.dibt.de/schema/Kontrollsystem_Versionsstand_2016-06-30.xsd")
        XML_2016_Gebauededaten_Schreiben(Datei_schreiben, False)

        Datei_schreiben.WriteStartElement("n1:Energieausweis-Daten")
        Datei_schreiben.WriteAttributeString("EnEV-Version", "2013")
        Datei_schreiben.WriteAttributeString("Rechtsstand", "2016-01-01")
        XML_2016_Projektdaten_Schreiben(Datei_schreiben)

        Datei_schreiben.WriteStartElement("n1:Wohngebaeude")
        XML_Schreiben(Datei_schreiben, "n1:Gebaeudetyp", VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp_WB_Wert)
        XML_Schreiben(Datei_schreiben, "n1:Anzahl-Wohneinheiten", Wert_Schreiben(VB_Allgemein.Energieausweis.Randbedingung_Anzahl_Wohneinheiten, 0))
        ' Floor area and gross volume are the totals of the 18599 model; the storey height below
        ' is read from VB_Wohnbau_18599 directly, not through VB_Allgemein.
        XML_Schreiben(Datei_schreiben, "n1:Gebaeudenutzflaeche", Wert_Schreiben(VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche, 0))

        Datei_schreiben.WriteStartElement("n1:Bedarfswerte-18599")
        XML_Schreiben(Datei_schreiben, "n1:Wohngebaeude-Anbaugrad", VB_Allgemein.Energieausweis.Randbedingung_Anbaugrad_Wert)
        XML_Schreiben(Datei_schreiben, "n1:Bruttovolumen", Wert_Schreiben(VB_Allgemein.Wohnbau_18599.Gesamtbruttovolumen, 0))
        XML_Schreiben(Datei_schreiben, "n1:durchschnittliche-Geschosshoehe", Wert_Schreiben(VB_Wohnbau_18599.Hoehe, 2))
        XML_2016_Bauteil_Opak_Schreiben(Datei_schreiben)
        XML_2016_Bauteil_Transparent_Schreiben(Datei_schreiben)
        XML_2016_Bauteil_Dach_Schreiben(Datei_schreiben)
        XML_Schreiben(Datei_schreiben, "n1:Waermebrueckenzuschlag", Wert_Schreiben(VB_Allgemein.Wohnbau_18599.Waermebrueckenfaktor_Wert, 3))
        ' Sinks and sources take the Jahr member of each term's Value from the Normal balance
        ' objects Q_sink_Normal and Q_source_Normal.
        XML_Schreiben(Datei_schreiben, "n1:Transmissionswaermesenken", Wert_Schreiben(VB_Wohnbau_18599.Q_sink_Normal.Q_T.Value.Jahr, 0))
        Select Case VB_Wohnbau_18599.Einstufung_der_Dichtheit
            Case 0
                XML_Schreiben(Datei_schreiben, "n1:Luftdichtheit", "Gebäudekategorie I")
            Case 1
                XML_Schreiben(Datei_schreiben, "n1:Luftdichtheit", "Gebäudekategorie II")
            Case 2
                XML_Schreiben(Datei_schreiben, "n1:Luftdichtheit", "Gebäudekategorie III")
            Case 3
                XML_Schreiben(Datei_schreiben, "n1:Luftdichtheit", "Gebäudekategorie IV")
        End Select

        XML_Schreiben(Datei_schreiben, "n1:Lueftungswaermesenken", Wert_Schreiben(VB_Wohnbau_18599.Q_sink_Normal.Q_V.Value.Jahr, 0))
        XML_Schreiben(Datei_schreiben, "n1:Waermequellen-durch-solare-Einstrahlung", Wert_Schreiben(VB_Wohnbau_18599.Q_source_Normal.Q_S.Value.Jahr, 0))
        XML_Schreiben(Datei_schreiben, "n1:Interne-Waermequellen", Wert_Schreiben(VB_Wohnbau_18599.Q_source_Normal.Q_L_source.Value.Jahr, 0))
        ' The 18599 residential plant helpers take the place of the 4701 ones, at the same
        ' position in the sequence.
        XML_2016_Heizungsanlage_WB_18599_Schreiben(Datei_schreiben)
        XML_2016_Trinkwasseranlage_WB_18599_Schreiben(Datei_schreiben)

        If VB_Allgemein.Energieausweis.Check_Vereinfachte_Datenaufnahme Then
            XML_Schreiben(Datei_schreiben, "n1:Vereinfachte-Datenaufnahme", "true")
        Else
            XML_Schreiben(Datei_schreiben, "n1:Vereinfachte-Datenaufnahme", "false")
        End If

        XML_Schreiben(Datei_schreiben, "n1:spezifischer-Transmissionswaermetransferkoeffizient-Ist", Wert_Schreiben(VB_Allgemein.Bewertung.HT_vorh, 2))
        XML_Schreiben(Datei_schreiben, "n1:spezifischer-Transmissionswaermetransferkoeffizient-Hoechstwert", Wert_Schreiben(VB_Allgemein.Bewertung.HT_zul, 2))
        XML_Schreiben(Datei_schreiben, "n1:angerechneter-lokaler-erneuerbarer-Strom", Wert_Schreiben(VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr, 0))
        XML_Schreiben(Datei_schreiben, "n1:Endenergiebedarf-Waerme-AN", Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_Waerme_Jahr, 1))
        XML_Schreiben(Datei_schreiben, "n1:Endenergiebedarf-Hilfsenergie-AN", Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_Hilfe_Jahr, 1))
        ' Unlike the 4108 writer, the actual primary energy is written under the element name
        ' ending in -AN.
        XML_Schreiben(Datei_schreiben, "n1:Primaerenergiebedarf-AN", Wert_Schreiben(VB_Allgemein.Bewertung.Q_p_vorh_Jahr, 1))
        XML_Schreiben(Datei_schreiben, "n1:Primaerenergiebedarf-Hoechstwert-Neubau", Wert_Schreiben(VB_Allgemein.Bewertung.Q_p_zul_Jahr, 1))
        XML_Schreiben(Datei_schreiben, "n1:Primaerenergiebedarf-Hoechstwert-Bestand", Wert_Schreiben(VB_Allgemein.Bewertung.Q_p_Altbau_Jahr, 1))
        XML_Schreiben(Datei_schreiben, "n1:Energieeffizienzklasse", VB_Allgemein.Bewertung.Energieeffizienzklasse)

        XML_2016_EEWaermeG_Schreiben(Datei_schreiben)

        If VB_Allgemein.Energieausweis.Check_Sommerlicher_WS Then
            XML_Schreiben(Datei_schreiben, "n1:Sommerlicher-Waermeschutz", "true")
        Else
            XML_Schreiben(Datei_schreiben, "n1:Sommerlicher-Waermeschutz", "false")
        End If

        ' Closes Bedarfswerte-18599 and Wohngebaeude before the recommendations, as in the 4108
        ' writer.
        Datei_schreiben.WriteEndElement()
        Datei_schreiben.WriteEndElement()
        XML_2016_Modernisierungsempfehlung_Schreiben(Datei_schreiben)

        XML_Schreiben(Datei_schreiben, "n1:Softwarehersteller-Programm-Version", VB_Version.Programmname & " (" & VB_Version.Versionsnummer & ")")
        Datei_schreiben.WriteEndElement()
        Datei_schreiben.WriteEndElement()


        Datei_schreiben.WriteEndDocument()
        Datei_schreiben.Close()

    End Sub

    ''' <summary>
    ''' Randbedingung_Berechnungsart selects the data source: 0 reads the Nichtwohnbau totals and 1
    ''' reads the Nichtwohnbau_Einzonengebaeude totals, and the same value sets the Ein-Zonen-Modell
    ''' flag. For example, with 1 the floor area, volume and thermal-bridge surcharge all come from
    ''' the single-zone object and Ein-Zonen-Modell is written as true.
    ''' </summary>
    Public Sub Daten_EnEV_NWB_18599_XML_2016_speichern(ByVal Datei As String)

        Dim Datei_schreiben As New Xml.XmlTextWriter(Datei, System.Text.Encoding.UTF8)
        Datei_schreiben.WriteStartDocument()
        Datei_schreiben.WriteStartElement("n1:EnEV-Energieausweis")
        Datei_schreiben.WriteAttributeString("xmlns:n1", "https://energieausweis.dibt.de/schema/Kontrollsystem_Versionsstand_2016-06-30.xsd")
        ' True requests the non-residential form of the building data.
        XML_2016_Gebauededaten_Schreiben(Datei_schreiben, True)

        Datei_schreiben.WriteStartElement("n1:Energieausweis-Daten")
        Datei_schreiben.WriteAttributeString("EnEV-Version", "2013")
        Datei_schreiben.WriteAttributeString("Rechtsstand", "2016-01-01")
        XML_2016_Projektdaten_Schreiben(Datei_schreiben)

        Datei_schreiben.WriteStartElement("n1:Nichtwohngebaeude")
        ' The building-type value is converted with ToString here, whereas the residential writers
        ' pass their type value directly.
        XML_Schreiben(Datei_schreiben, "n1:Hauptnutzung-Gebaeudekategorie", VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp_Wert.ToString)

        ' A Berechnungsart other than 0 or 1 omits this element and also the Bruttovolumen,
        ' Waermebrueckenzuschlag and Ein-Zonen-Modell elements chosen by the same switch below.
        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
            Case 0
                XML_Schreiben(Datei_schreiben, "n1:Nettogrundflaeche", Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 0))
            Case 1
                XML_Schreiben(Datei_schreiben, "n1:Nettogrundflaeche", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 0))
        End Select

        Datei_schreiben.WriteStartElement("n1:Bedarfswerte-NWG")

        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
            Case 0
                XML_Schreiben(Datei_schreiben, "n1:Bruttovolumen", Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Gesamtbruttovolumen, 0))
            Case 1
                XML_Schreiben(Datei_schreiben, "n1:Bruttovolumen", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtbruttovolumen, 0))
        End Select

        XML_2016_Bauteil_Opak_Schreiben(Datei_schreiben)
        XML_2016_Bauteil_Transparent_Schreiben(Datei_schreiben)
        XML_2016_Bauteil_Dach_Schreiben(Datei_schreiben)

        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
            Case 0
                XML_Schreiben(Datei_schreiben, "n1:Waermebrueckenzuschlag", Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Waermebrueckenfaktor_Wert, 3))
            Case 1
                XML_Schreiben(Datei_schreiben, "n1:Waermebrueckenzuschlag", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Waermebrueckenfaktor_Wert, 3))
        End Select

        ' Writes the mean U-value check result as the literal false or true.
        Select Case VB_Allgemein.Bewertung.U_Durchschnitt_Erfuellt
            Case False
                XML_Schreiben(Datei_schreiben, "n1:mittlere-Waermedurchgangskoeffizienten", "false")
            Case True
                XML_Schreiben(Datei_schreiben, "n1:mittlere-Waermedurchgangskoeffizienten", "true")
        End Select

        XML_Schreiben(Datei_schreiben, "n1:Transmissionswaermesenken", Wert_Schreiben(50, 0))
        XML_Schreiben(Datei_schreiben, "n1:Luftdichtheit", "Gebäudekategorie I")
        ' Zone, heating, hot-water, cooling and air-handling sections follow in this order, each
        ' appended inside Bedarfswerte-NWG.
        XML_2016_Zone_18599_Schreiben(Datei_schreiben)
        XML_2016_Heizungsanlage_NWB_18599_Schreiben(Datei_schreiben)
        XML_2016_Trinkwasseranlage_NWB_18599_Schreiben(Datei_schreiben)
        XML_2016_Kaelte_NWB_18599_Schreiben(Datei_schreiben)
        XML_2016_RLT_NWB_18599_Schreiben(Datei_schreiben)

        ' Both automation-level elements are written as the fixed class C.
        XML_Schreiben(Datei_schreiben, "n1:Automatisierungsgrad", "C")
        XML_Schreiben(Datei_schreiben, "n1:Automatisierungsgrad-Technisches-Gebaeudemanagement", "C")
        XML_Schreiben(Datei_schreiben, "n1:angerechneter-lokaler-erneuerbarer-Strom", Wert_Schreiben(VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr, 0))

        ' Energy-carrier details go between the renewable electricity value and the demand figures
        ' per net floor area.
        XML_2016_Energietraeger_NWB_18599_Schreiben(Datei_schreiben)

        XML_Schreiben(Datei_schreiben, "n1:Endenergiebedarf-Waerme-NGF", Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_Waerme_Jahr, 1))
        ' Electricity end-energy per net floor area is filled from Q_f_Hilfe_Jahr, the field the
        ' residential writers use for auxiliary energy.
        XML_Schreiben(Datei_schreiben, "n1:Endenergiebedarf-Strom-NGF", Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_Hilfe_Jahr, 1))
        XML_Schreiben(Datei_schreiben, "n1:Primaerenergiebedarf-NGF", Wert_Schreiben(VB_Allgemein.Bewertung.Q_p_vorh_Jahr, 1))
        XML_Schreiben(Datei_schreiben, "n1:Primaerenergiebedarf-Hoechstwert-Neubau", Wert_Schreiben(VB_Allgemein.Bewertung.Q_p_Neubau_Jahr, 1))
        XML_Schreiben(Datei_schreiben, "n1:Primaerenergiebedarf-Hoechstwert-Bestand", Wert_Schreiben(VB_Allgemein.Bewertung.Q_p_Altbau_Jahr, 1))

        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
            Case 0
                XML_Schreiben(Datei_schreiben, "n1:Ein-Zonen-Modell", "false")
            Case 1
                XML_Schreiben(Datei_schreiben, "n1:Ein-Zonen-Modell", "true")
        End Select

        If VB_Allgemein.Energieausweis.Check_Vereinfachte_Datenaufnahme Then XML_Schreiben(Datei_schreiben, "n1:Vereinfachte-Datenaufnahme", "true") Else XML_Schreiben(Datei_schreiben, "n1:Vereinfachte-Datenaufnahme", "false")
        ' The 18599-1 simplifications flag is written as false for every project.
        XML_Schreiben(Datei_schreiben, "n1:Vereinfachungen-18599-1-D", "false")
        XML_2016_EEWaermeG_Schreiben(Datei_schreiben)

        If VB_Allgemein.Energieausweis.Check_Sommerlicher_WS Then
            XML_Schreiben(Datei_schreiben, "n1:Sommerlicher-Waermeschutz", "true")
        Else
            XML_Schreiben(Datei_schreiben, "n1:Sommerlicher-Waermeschutz", "false")
        End If
        ' Closes Bedarfswerte-NWG and Nichtwohngebaeude before the recommendations, matching the
        ' residential writers.
        Datei_schreiben.WriteEndElement()
        Datei_schreiben.WriteEndElement()
        XML_2016_Modernisierungsempfehlung_Schreiben(Datei_schreiben)
        XML_Schreiben(Datei_schreiben, "n1:Softwarehersteller-Programm-Version", VB_Version.Programmname & " (" & VB_Version.Versionsnummer & ")")
        Datei_schreiben.WriteEndElement()
        Datei_schreiben.WriteEndElement()


        Datei_schreiben.WriteEndDocument()
        Datei_schreiben.Close()

    End Sub

End Module
