' Writes the whole project into one XML file: a root element, then one block per data area, each
' filled by a section routine that appends to the shared XmlTextWriter. The entry routine owns the
' writer, fixes the order of the sections and loops over the module-level counts, passing each
' section routine the current index. The section routines only open and close their own element,
' so they must run between the root's start and its end. Values are written through XML_Schreiben
' under coded keys built from a prefix, a record index and a field number.
Imports DLL_Structure

Partial Module Modul_Speichern_Laden

    ''' <summary>
    ''' Datei is the target path, and the XmlTextWriter constructor creates the file or overwrites
    ''' an existing one. Sections become direct children of the root in exactly the order of the
    ''' calls below, so moving a call moves that block within the file.
    ''' </summary>
    Sub Daten_Speichern_Neu(ByVal Datei As String)


        ' Zähler is a Single and the indexed routines take their index as a Single. Whole values
        ' such as 3 still turn into "3" when they are concatenated into keys.
        Dim Zähler As Single
        ' The file is written in UTF-16. The writer holds the file open until Close, which runs
        ' even when a section call raises an exception, so the file is always released.
        Dim Xw = New Xml.XmlTextWriter(Datei, System.Text.Encoding.Unicode)
        ' The Try starts only after the writer exists. If the constructor fails, for example on a
        ' bad path, the exception propagates and there is nothing to close.
        Try
        ' Writes the XML declaration, which must come before any element. WriteEndDocument at the
        ' end closes whatever elements are still open.
        Xw.WriteStartDocument()

        'Anfangs-Schlüsselwort
        Xw.WriteStartElement(MySprache(My.Settings.Beschriftung_Projekt))

        'Speicherroutinen aufrufen
        Call Daten_Speichern_Version(Xw)
        ' Version and general data are single blocks written before any of the indexed groups.
        Call Daten_Speichern_Allgemein(Xw)

        ' Most record groups here are 1-based: the loop runs from 1 to the count, so a count of 0
        ' writes nothing and index 0 of these arrays is never saved. With VB_Anzahl_Nutzungsprofil
        ' = 3, the profile routine runs for 1, 2 and 3.
        For Zähler = 1 To VB_Anzahl_Nutzungsprofil
            Call Daten_Speichern_Nutzungsprofil(Zähler, Xw)
        Next

        For Zähler = 1 To VB_Anzahl_Bauteilaufbauten
            Call Daten_Speichern_Bauteilaufbauten(Zähler, Xw)
        Next

        For Zähler = 1 To VB_Anzahl_Referenzfenster
            Call Daten_Speichern_Referenzfenster(Zähler, Xw)
        Next

        For Zähler = 1 To VB_Anzahl_Zonen
            Call Daten_Speichern_Zone(Zähler, Xw)
        Next

        ' These three sections take no index and are written once each, between the zones and the
        ' building-component groups.
        Call Daten_Speichern_Ein_Zonen_Modell(Xw)
        Call Daten_Speichern_Anbau(Xw)

        Call Daten_Speichern_WB_18599(Xw)

        For Zähler = 1 To VB_Anzahl_BT_Wand
            Call Daten_Speichern_BT_Wand(Zähler, Xw)
        Next

        For Zähler = 1 To VB_Anzahl_BT_Sohle
            Call Daten_Speichern_BT_Sohle(Zähler, Xw)
        Next

        For Zähler = 1 To VB_Anzahl_BT_Decke
            Call Daten_Speichern_BT_Decke(Zähler, Xw)
        Next

        For Zähler = 1 To VB_Anzahl_BT_Dach
            Call Daten_Speichern_BT_Dach(Zähler, Xw)
        Next

        For Zähler = 1 To VB_Anzahl_BT_Keller
            Call Daten_Speichern_BT_Keller(Zähler, Xw)
        Next

        For Zähler = 1 To VB_Anzahl_BT_Abseite
            Call Daten_Speichern_BT_Abseite(Zähler, Xw)
        Next

        For Zähler = 1 To VB_Anzahl_BT_Fenster
            Call Daten_Speichern_BT_Fenster(Zähler, Xw)
        Next

        For Zähler = 1 To VB_Anzahl_BT_Dachfenster
            Call Daten_Speichern_BT_Dachfenster(Zähler, Xw)
        Next

        For Zähler = 1 To VB_Anzahl_BT_Raum
            Call Daten_Speichern_BT_Raum(Zähler, Xw)
        Next

        For Zähler = 1 To VB_Anzahl_BT_Wintergarten
            Call Daten_Speichern_BT_Wintergarten(Zähler, Xw)
        Next

        For Zähler = 1 To VB_Anzahl_BT_TWD
            Call Daten_Speichern_BT_TWD(Zähler, Xw)
        Next

        For Zähler = 1 To VB_Anzahl_Anlage_Beleuchtung
            Call Daten_Speichern_Beleuchtung(Zähler, Xw)
        Next

        For Zähler = 1 To VB_Anzahl_Anlage_Luftaufbereitung
            Call Daten_Speichern_Luftaufbereitung(Zähler, Xw)
        Next

        For Zähler = 1 To VB_Anzahl_Anlage_Wohnungslueftung
            Call Daten_Speichern_Wohnungslueftung(Zähler, Xw)
        Next

        For Zähler = 1 To VB_Anzahl_Anlage_Warmwasser
            Call Daten_Speichern_Warmwasser(Zähler, Xw)
        Next

        For Zähler = 1 To VB_Anzahl_Anlage_Heizung
            Call Daten_Speichern_Heizung(Zähler, Xw)
        Next

        For Zähler = 1 To VB_Anzahl_Anlage_Klima
            ' This overload takes an index. It is a different call from the single-argument
            ' Daten_Speichern_Klima written near the end for the climate station.
            Call Daten_Speichern_Klima(Zähler, Xw)
        Next

        ' The 4701 system groups start at 0, so index 0 is saved as well and each group writes
        ' count + 1 records. A count of 0 still writes one record, and a count of 2 calls the
        ' routine for 0, 1 and 2.
        For Zähler = 0 To VB_Anzahl_Anlage_Warmwasser_4701
            Call Daten_Speichern_Warmwasser_4701(Zähler, Xw)
        Next

        For Zähler = 0 To VB_Anzahl_Anlage_Heizung_4701
            Call Daten_Speichern_Heizung_4701(Zähler, Xw)
        Next

        For Zähler = 0 To VB_Anzahl_Anlage_Lueftung_4701
            Call Daten_Speichern_Lueftung_4701(Zähler, Xw)
        Next

        ' The 4701 climate group has no count variable, so this loop runs exactly once, for index
        ' 0.
        For Zähler = 0 To 0
            Call Daten_Speichern_Klima_4701(Zähler, Xw)
        Next

        ' The summer heat-protection header is written once, followed by its rooms, which are
        ' 1-based like the groups above.
        Call Daten_Speichern_Sommerlicher_Waermeschutz(Xw)
        For Zähler = 1 To VB_Anzahl_Sommerlicher_Waermeschutz_Raum
            Call Daten_Speichern_Sommerlicher_Waermeschutz_Raum(Zähler, Xw)
        Next

        '... Primärenergiefaktoren
        For Zähler = 0 To VB_Anzahl_Primaerenergiefaktoren
            ' The constant tables (primary energy factors, glazing, frames, spacers) are 0-based
            ' like the 4701 groups, so each writes count + 1 entries, including index 0.
            Call Daten_Speichern_Konstanten_PE_Faktoren(Zähler, Xw)
        Next

        '... Verglasung
        For Zähler = 0 To VB_Anzahl_Verglasung
            Call Daten_Speichern_Konstanten_Verglasung(Zähler, Xw)
        Next

        '... Rahmen
        For Zähler = 0 To VB_Anzahl_Rahmen
            Call Daten_Speichern_Konstanten_Rahmen(Zähler, Xw)
        Next

        '... Abstandshalter
        For Zähler = 0 To VB_Anzahl_Abstandshalter
            Call Daten_Speichern_Konstanten_Abstandshalter(Zähler, Xw)
        Next

        'Klimastation
        Call Daten_Speichern_Klima(Xw)

        'Berechnungsergebnisse
        Call Daten_Speichern_Berechnungsergebnisse(Xw)

        'Abschluss
        Xw.WriteEndElement()
        ' Ends the root and any element a section left open, then finishes the document. When a
        ' section throws, these two calls are skipped, so the file keeps only what was written
        ' before the failure.
        Xw.WriteEndDocument()
        Finally
        Xw.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Writes one Version element holding the six identification values of VB_Version. Each value
    ''' sits under a VS key whose fifth group, 01 to 06, marks the field.
    ''' </summary>
    Private Sub Daten_Speichern_Version(ByVal Xw As System.Xml.XmlTextWriter)

        Dim VarVersion = New Modul_Variablen.VarVersion
        VarVersion = VB_Version

        Xw.WriteStartElement("Version")
        'Kennung 
        Call XML_Schreiben(Xw, "VS-00-00-00-01-x", VarVersion.Kennung)

        'Herstellername
        Call XML_Schreiben(Xw, "VS-00-00-00-02-x", VarVersion.Herstellername)

        'Versions-Nummer
        Call XML_Schreiben(Xw, "VS-00-00-00-03-x", VarVersion.Versionsnummer)

        'Programm-Name
        Call XML_Schreiben(Xw, "VS-00-00-00-04-x", VarVersion.Programmname)

        'Lizenznummer 
        Call XML_Schreiben(Xw, "VS-00-00-00-05-x", VarVersion.Lizenznummer)

        'Lizenzname 
        Call XML_Schreiben(Xw, "VS-00-00-00-06-x", VarVersion.Lizenzname)

        ' Closing Version here keeps the next section from being nested inside it.
        Xw.WriteEndElement()


    End Sub


    ''' <summary>
    ''' Writes the usage profile at position WertZZ of VB_Zonen_Nutzungsprofil as one Nutzungsprofil
    ''' element. Every key has the form prefix-index-00-00-field-x, so for WertZZ = 2 the
    ''' Bezeichnung is stored under NP-2-00-00-01-x.
    ''' </summary>
    Private Sub Daten_Speichern_Nutzungsprofil(ByVal WertZZ As Single, ByVal Xw As System.Xml.XmlTextWriter)

        ' Strang is the key prefix shared by every value this section writes.
        Dim Strang As String = "NP"
        Dim VarZonenNutzungsprofil = New Class_Structure.VarZonenNutzungsprofil
        VarZonenNutzungsprofil = VB_Zonen_Nutzungsprofil(WertZZ)

        ' A profile without a Bezeichnung is treated as unused and gets no element. Profile
        ' numbers in the file can therefore have gaps, and the index is carried by the Nr
        ' attribute and the keys rather than by the element's position.
        If VarZonenNutzungsprofil.Bezeichnung = "" Then Exit Sub

        With VarZonenNutzungsprofil

            Xw.WriteStartElement("Nutzungsprofil")
            ' WriteAttributeString takes a String, so the Single index is converted implicitly.
            ' Index 4 is written as Nr="4".
            Xw.WriteAttributeString("Nr", WertZZ)
            ' Field 00 repeats the index as a value of its own, in addition to the Nr attribute.
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-00-x", WertZZ)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-01-x", .Bezeichnung)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-02-x", .Aktiv)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-03-x", .Beschreibung)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-04-x", .DIN)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-05-x", .Nummer_2018)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-06-x", .Nutzungsprofil_XML_2018)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-07-x", .Nummer_2023)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-08-x", .Nutzungsprofil_XML_2023)
            ' Field numbers are fixed per value and not contiguous. In this routine 09, 23 to 27,
            ' 38 to 39, 49 and 65 to 69 are never written, so a new field needs a number that is
            ' free within this prefix.
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-10-x", .Taegliche_Nutzungszeit_von)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-11-x", .Taegliche_Nutzungszeit_bis)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-12-x", .Taegliche_Nutzungszeit_Summe)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-13-x", .Jaehrliche_Nutzungstage)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-14-x", .Jaehrliche_Nutzungsstunden_Tag)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-15-x", .Jaehrliche_Nutzungsstunden_Nacht)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-16-x", .Taegliche_Betriebszeit_RLT_von)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-17-x", .Taegliche_Betriebszeit_RLT_bis)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-18-x", .Taegliche_Betriebszeit_RLT_Summe)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-19-x", .Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-20-x", .Taegliche_Betriebszeit_Heizung_von)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-21-x", .Taegliche_Betriebszeit_Heizung_bis)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-22-x", .Taegliche_Betriebszeit_Heizung_Summe)

            ' Fields 28 to 37 hold the climate tables, set-point and design temperatures, setback,
            ' humidity and the reference-building cooling flag.
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-28-x", .Klimakennwerttabelle_1_2023)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-29-x", .Klimakennwerttabelle_2_2023)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-30-x", .Raum_Solltemperatur_Heizung)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-31-x", .Raum_Solltemperatur_Kuehlung)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-32-x", .Minimaltemperatur_Auslegung_Heizung)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-33-x", .Maximaltemperatur_Auslegung_Kuehlung)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-34-x", .Temperaturabsenkung_reduzierter_Betrieb)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-35-x", .Feuchteanforderung)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-36-x", .Klimakennwerttabelle_2018)
            call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-37-x", .keine_Kuehlfunktion_Referenzgebaeude)


            ' Fields 40 to 48 hold air volume flows, air-change ranges, minimum outside air and
            ' the RLT absence and part-operation factors.
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-40-x", .Luftvolumenstrom_personenbezogen)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-41-x", .Luftvolumenstrom_flaechenbezogen)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-42-x", .Luftvolumenstrom_Luftwechsel_von)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-43-x", .Luftvolumenstrom_Luftwechsel_bis)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-44-x", .Luftvolumenstrom_Luftwechsel_Luft_von)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-45-x", .Luftvolumenstrom_Luftwechsel_Luft_bis)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-46-x", .Mindestaußenluftvolumenstrom_Gebaeude)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-47-x", .Relative_Abwesenheit_RLT)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-48-x", .Teilbetriebsfaktor_Gebaeudebetriebszeit)

            ' Fields 50 to 64 hold lighting maintenance values at several steps, usage plane
            ' height, reduction factors, room index, occupancy densities and related usage flags.
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-50-x", .Wartungswert_der_Beleuchtung_erforderlich)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-51-x", .Hoehe_der_Nutzebene)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-52-x", .Minderungsfaktor)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-53-x", .relative_Abwesenheit)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-54-x", .Raumindex)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-55-x", .Minderungsfaktor_Betriebszeit)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-56-x", .Uebergeordnete_Nutzung)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-57-x", .Wartungswert_minus_1_Stufe_der_Beleuchtung)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-58-x", .Wartungswert_plus_1_Stufe_der_Beleuchtung)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-59-x", .Wartungswert_plus_2_Stufe_der_Beleuchtung)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-60-x", .Belegungsdichte_gering)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-61-x", .Belegungsdichte_mittel)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-62-x", .Belegungsdichte_hoch)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-63-x", .Anpassungsfaktor_vertikaler_Flaechen)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-64-x", .Nutzung_niedrige_Innentemperatur)

            ' Fields 70 to 94 hold internal loads for people and work equipment at full, low,
            ' medium and high use, plus the A to D automation summands and f_adapt factors.
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-70-x", .Intern_Personen_Vollnutzung)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-71-x", .Intern_Personen_tief)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-72-x", .Intern_Personen_mittel)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-73-x", .Intern_Personen_hoch)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-74-x", .Intern_Arbeitshilfen_Vollnutzung)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-75-x", .Intern_Arbeitshilfen_tief)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-76-x", .Intern_Arbeitshilfen_mittel)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-77-x", .Intern_Arbeitshilfen_hoch)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-78-x", .Intern_Waermezufuhr_Personen_tief)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-79-x", .Intern_Waermezufuhr_Personen_mittel)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-80-x", .Intern_Waermezufuhr_Personen_hoch)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-81-x", .Intern_Waermezufuhr_Arbeitshilfen_tief)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-82-x", .Intern_Waermezufuhr_Arbeitshilfen_mittel)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-83-x", .Intern_Waermezufuhr_Arbeitshilfen_hoch)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-84-x", .Summand_Automationsgrad_D)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-85-x", .Summand_Automationsgrad_C)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-86-x", .Summand_Automationsgrad_B)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-87-x", .Summand_Automationsgrad_A)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-88-x", .f_adapt_D)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-89-x", .f_adapt_C)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-90-x", .f_adapt_B)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-91-x", .f_adapt_A)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-92-x", .Intern_Waermezufuhr_tief)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-93-x", .Intern_Waermezufuhr_mittel)
            Call XML_Schreiben(Xw, Strang & "-" & WertZZ & "-00-00-94-x", .Intern_Waermezufuhr_hoch)


            ' Ends this profile's element. Without it, the next profile or section would be nested
            ' inside this one instead of sitting beside it under the root.
            Xw.WriteEndElement()

        End With

    End Sub


End Module
