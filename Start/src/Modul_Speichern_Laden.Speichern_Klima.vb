' Writes one cooling-system record from the VB_Klima store into an already open XML document as a
' "Klima" element numbered by its slot. The index selects the record, and an empty Bezeichnung
' drops the record entirely. Otherwise every field goes through XML_Schreiben under its own key
' string, in a fixed order. The caller must hand over a writer positioned where a child element is
' allowed; the method opens and closes its own element, so the surrounding nesting stays balanced.
Partial Module Modul_Speichern_Laden

#Region "Speichern der einzelnen Projekt-Komponenten"

#Region "Klima"

    ''' <summary>
    ''' WertZZ is both the index into VB_Klima and the number stamped into the element and every
    ''' key. Xw is left at the same nesting depth it arrived at.
    ''' </summary>
    Private Sub Daten_Speichern_Klima(ByVal WertZZ As Single, ByVal Xw As System.Xml.XmlTextWriter)

        ' Prefix shared by all keys of this component, so its entries can be told apart from other
        ' components' entries written by the same XML_Schreiben helper.
        Dim Komponente As String = "KL"

        'Auslesen der Werte in Ram_ (Shared-Variablen-Feld)
        Dim RamKlima As DLL_Structure.Class_Structure.VarKlima = VB_Klima(WertZZ)

        ' A slot without a name counts as unused: nothing, not even an empty element, is written
        ' for it. VB string equality treats Nothing like "", so an unset name also skips the slot.
        If RamKlima.Bezeichnung = "" Then
            Exit Sub
        End If


        ' Everything up to WriteEndElement at the bottom nests inside this element, so the two
        ' calls must stay paired.
        Xw.WriteStartElement("Klima")
        ' The Single index is turned into text implicitly, so an index of 3 is written as Nr="3".
        Xw.WriteAttributeString("Nr", WertZZ)


        ' Keys follow the pattern prefix-index-00-00-NN-x; with WertZZ = 3 this first one reads
        ' "KL-3-00-00-00-x". The index is stored once more as a value here, in addition to the Nr
        ' attribute.
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-00-x", WertZZ)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-01-x", RamKlima.Bezeichnung)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-02-x", RamKlima.Aktiv)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-03-x", RamKlima.Referenzanlage)

        ' Fields that come as a _Direkt/_Indirekt pair get consecutive numbers, direct first, e.g.
        ' 05 and 06 for the two chiller kinds.
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-04-x", RamKlima.Kuehlsystem_Art)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-05-x", RamKlima.Kaeltemaschine_Art_Direkt)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-06-x", RamKlima.Kaeltemaschine_Art_Indirekt)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-07-x", RamKlima.Uebergabe_Verteilung_Kaeltesystem)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-08-x", RamKlima.Uebergabe_Art)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-09-x", RamKlima.Teillastregelung_Direkt)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-10-x", RamKlima.Teillastregelung_Indirekt)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-11-x", RamKlima.Kuehlwassereintritt_Direkt)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-12-x", RamKlima.Kuehlwassereintritt_Indirekt)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-13-x", RamKlima.Kaeltemittel_Direkt)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-14-x", RamKlima.Kaeltemittel_Indirekt)


        ' The NN part is the only thing tying a value to its field in the output. Changing a
        ' number, or reusing one for another field, changes the file format rather than just the
        ' order of lines.
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-15-x", RamKlima.Kuehlwasser_Ein_Austritt_Direkt)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-16-x", RamKlima.Kuehlwasser_Ein_Austritt_Indirekt)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-17-x", RamKlima.Kaltwasseraustrittstemperatur_Direkt)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-18-x", RamKlima.Kaltwasseraustrittstemperatur_Indirekt)

        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-19-x", RamKlima.Heizmedientemperatur_Indirekt)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-20-x", RamKlima.Betriebsart_Pumpen)
        ' Numbers 21 and 23 are not used around here, so keys are not contiguous and must be
        ' matched by exact string, not by position.
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-22-x", RamKlima.Betriebszeit_Pumpen)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-24-x", RamKlima.Kreislauf_Direkt)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-25-x", RamKlima.Kreislauf_Indirekt)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-26-x", RamKlima.Baujahr)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-27-x", RamKlima.Erzeuger_Zone)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-28-x", RamKlima.Adaption_Pumpen)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-29-x", RamKlima.Hydraulischer_Abgleich)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-30-x", RamKlima.Ueberstromeinrichtung)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-31-x", RamKlima.Hydraulische_Entkopplung)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-32-x", RamKlima.Pumpe_Neu_Altbau)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-33-x", RamKlima.Druckverluste_Erzeuger)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-34-x", RamKlima.Druckverluste_Verbraucher)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-35-x", RamKlima.Druckverluste_Uebergabe)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-36-x", RamKlima.Druckverluste_Uebergabeart)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-37-x", RamKlima.Druckverluste_Kuehlturm)

        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-38-x", RamKlima.Druckverluste_Ventile)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-39-x", RamKlima.Druckverluste_Regelventile)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-40-x", RamKlima.Temperaturspreizung)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-41-x", RamKlima.Kaeltetraeger)

        ' The WB_ fields start a separate block at 50, after a jump from 41, keeping them in their
        ' own numeric range apart from the detailed fields above.
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-50-x", RamKlima.WB_Kuehlsystem_Art)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-51-x", RamKlima.WB_Gebaeudetyp_Waermeschutz)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-52-x", RamKlima.WB_Erzeuger_Zone)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-53-x", RamKlima.WB_Baujahr)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-54-x", RamKlima.WB_gesamte_Flaeche_kuehlen)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-55-x", RamKlima.WB_Gekuehlte_Flaeche)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-56-x", RamKlima.WB_Uebergabe_Art)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-57-x", RamKlima.WB_Verteilung_Art)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-58-x", RamKlima.WB_Kaeltemaschine_Art_Aktive_Kuehlung)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-59-x", RamKlima.WB_Regelung_Aktive_Kuehlung)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-60-x", RamKlima.WB_Kaeltemaschine_Art_Passive_Kuehlung)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-61-x", RamKlima.WB_Nennkaelteleistung)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-62-x", RamKlima.WB_Lage_Verteilung)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-63-x", RamKlima.WB_Verteilung_Pumpe_vorhanden)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-64-x", RamKlima.WB_Verteilung_Pumpenleistung)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-65-x", RamKlima.WB_Verteilung_Ventilator_vorhanden)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-66-x", RamKlima.WB_Verteilung_Ventilatorleistung)

        ' Active and passive generation use parallel groups (67–71 and 72–79). The passive group
        ' adds a fan with its power and air change, so the two groups differ in length.
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-67-x", RamKlima.WB_Erzeugung_Aktiv_Regelung_vorhanden)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-68-x", RamKlima.WB_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-69-x", RamKlima.WB_Erzeugung_Aktiv_Regelung_Leistung_Standby)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-70-x", RamKlima.WB_Erzeuger_Aktiv_Pumpe_vorhanden)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-71-x", RamKlima.WB_Erzeuger_Aktiv_Pumpenleistung)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-72-x", RamKlima.WB_Erzeugung_Passiv_Regelung_vorhanden)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-73-x", RamKlima.WB_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-74-x", RamKlima.WB_Erzeugung_Passiv_Regelung_Leistung_Standby)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-75-x", RamKlima.WB_Erzeuger_Passiv_Pumpe_vorhanden)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-76-x", RamKlima.WB_Erzeuger_Passiv_Pumpenleistung)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-77-x", RamKlima.WB_Erzeuger_Passiv_Ventilator_vorhanden)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-78-x", RamKlima.WB_Erzeuger_Passiv_Ventilatorleistung)
        XML_Schreiben(Xw, Komponente & "-" & WertZZ & "-00-00-79-x", RamKlima.WB_Erzeuger_Passiv_Anlagenluftwechsel)

        ' Closes the "Klima" element opened above; it is reached only on the path that wrote the
        ' element, never after the early exit.
        Xw.WriteEndElement()
    End Sub

#End Region

#End Region

End Module
