' Writes building data held in memory to XML through an XmlTextWriter. One routine writes the
' single residential-building record VB_Wohnbau_18599 as a "WB_18599" element. The other writes
' one entry of the VB_BT_Wand array as a "Wand" element. Both follow the same steps: skip the
' record if its Bezeichnung is empty, open an element with an Nr attribute, hand every field to
' XML_Schreiben under a composed key, then close the element. Because each call writes one
' complete element, a caller can place it wherever the writer accepts a child element.
Imports DLL_Structure
Imports Steuerelement_Grafik_Anlage
Imports System.Xml
Imports System.Xml.XPath
Imports DLL_18599


Partial Module Modul_Speichern_Laden


#Region "Private Methodes"

  ':Titel: Daten_Speichern_WB_18599
  ':Beschreibung: Allgemeine Raumdaten definieren
  Private Sub Daten_Speichern_WB_18599(ByVal Xw As System.Xml.XmlTextWriter)

    ' The fixed part "00" serves both as the Nr attribute and as the second segment of every key.
    ' For example, "WB-" & "00" & "-00-00-05-x" gives "WB-00-00-00-05-x", the key for
    ' Lueftungsvolumen.
    Dim VB_ID_Lang_Teil As String = "00"
    ' VB_Wohnbau_18599 is a single record rather than an array, so one call writes at most one
    ' WB_18599 element.
    With VB_Wohnbau_18599

      'Subknoten kopieren
      If .Bezeichnung = "" Then Exit Sub
      ' The empty-Bezeichnung check runs before this start tag, so a skipped record writes nothing
      ' at all and never leaves an element open on the writer.
      Xw.WriteStartElement("WB_18599")
      Xw.WriteAttributeString("Nr", VB_ID_Lang_Teil)

      'Stammdaten
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-00-x", VB_ID_Lang_Teil)
      ' Each key ends in a two- or three-digit field index followed by "-x". The index, not the
      ' order of the calls, is what separates one field from another in the written data.
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-01-x", .Bezeichnung)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-02-x", .Aktiv)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-03-x", .Bruttoflaeche)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-04-x", .Bruttovolumen)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-05-x", .Lueftungsvolumen)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-06-x", .Flaeche_Volumen_durch_Raum)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-07-x", .Nutzungsprofil_Normal_Nr)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-08-x", .Bauart)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-09-x", .Bauart_Wert)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-10-x", .Laenge)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-11-x", .Breite)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-12-x", .Hoehe)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-13-x", .Geschosse)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-14-x", .Nachtabschaltung_Nutzungstage)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-15-x", .Nachtabschaltung_Nicht_Nutzungstage)
      ' Only slot 0 of Warmwasser_Nr and Heizung_Nr is written here, at indices 16 and 17. Slots 1
      ' to 4 of both arrays are written much later under the 150 and 160 ranges.
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-16-x", .Warmwasser_Nr(0))
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-17-x", .Heizung_Nr(0))
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-18-x", .Luftaufbereitung_Nr)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-19-x", .Beleuchtung_Nr)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-20-x", .Klima_Nr)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-21-x", .KWK_Nr)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-22-x", .Wohnungslueftung_Nr)

      ' Indices continue one by one from 23 through 72. Fields that belong together in meaning,
      ' such as the air-exchange values at 32 to 35, are simply numbered in sequence.
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-23-x", .Bemerkung)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-24-x", .Mindestaussenluftvolumenstrom)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-25-x", .Personenbelegung)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-26-x", .Fensterlueftung_Art)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-27-x", .Fassaden_Wind)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-28-x", .Windabschirmungsklasse)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-29-x", .Dichtheitspruefung_erfolgt)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-30-x", .Einstufung_der_Dichtheit)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-31-x", .Einstufung_der_Dichtheit_Wert)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-32-x", .Luftaustausch_vorhanden)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-33-x", .Luftaustausch_Zone)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-34-x", .Luftaustausch_Zuluftvolumen_Wert)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-35-x", .Luftaustausch_Abluftvolumen_Wert)

      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-36-x", .Sohlenumfang)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-37-x", .RichtwerteWW_Nutzung)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-38-x", .RichtwerteWW_Bezug)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-39-x", .Waermezufuhr)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-40-x", .Anzahl_Personen)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-41-x", .Konditonierung)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-42-x", .Luftaufbereitung_WE_eingeschaltet)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-43-x", .Beleuchtung_WE_eingeschaltet)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-44-x", .Klima_WE_eingeschaltet)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-45-x", .Berechnung_Aktiv_Personen_Normal)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-46-x", .Berechnung_Aktiv_Personen_WE)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-47-x", .Berechnung_Aktiv_Personen_WE_Wert)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-48-x", .Berechnung_Aktiv_Geraete_Normal)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-49-x", .Berechnung_Aktiv_Geraete_WE)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-50-x", .Berechnung_Aktiv_Geraete_WE_Wert)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-51-x", .Berechnung_Aktiv_Stofftransport_Normal)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-52-x", .Berechnung_Aktiv_Stofftransport_WE)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-53-x", .Berechnung_Aktiv_Stofftransport_WE_Wert)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-54-x", .Nutzungsprofil_WE_Nr)

      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-55-x", .Nettoflaeche)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-56-x", .Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE)

      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-57-x", .Aussenluftdurchlaesse_vorhanden)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-58-x", .Nutzungsbedingter_Mindestaußenluftwechsel)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-59-x", .Nutzflaeche)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-60-x", .Anzahl_Wohneinheiten)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-61-x", .Nettoflaeche_je_Wohneinheit)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-62-x", .RichtwerteWW_Menge_Nutzungsbezug)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-63-x", .Raum_Solltemperatur)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-64-x", .Serverraum_vorhanden)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-65-x", .Serverraum_Flaeche)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-66-x", .Gewerberaum_vorhanden)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-67-x", .Gewerberaum_Flaeche)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-68-x", .Nutzungsbezogen_Wert)

      ' The "_WE_eingeschaltet" flags for heating, apartment ventilation, hot water and KWK are
      ' written at 69 to 72. The matching flags for Luftaufbereitung, Beleuchtung and Klima sit
      ' earlier, at 42 to 44.
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-69-x", .Heizung_WE_eingeschaltet)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-70-x", .Wohnungslueftung_WE_eingeschaltet)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-71-x", .Warmwasser_WE_eingeschaltet)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-72-x", .KWK_WE_eingeschaltet)
      ' Here the index jumps from 72 to 76. Gaps recur later (78 to 79, 94, 103 to 149).
      ' Renumbering an existing key would change the key written for that field.
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-76-x", .RichtwerteWW_Bezugsflaeche_Aktiv)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-77-x", .RichtwerteWW_Bezugsflaeche)

      ' The nested Heizung_Detailwerte members are written flat into the same WB_18599 element,
      ' under indices 80 to 91 and 93. No child element is created for them. Wochenendnutzung at
      ' 92 sits between them.
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-80-x", .Heizung_Detailwerte.Laenge_Steigleitung)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-81-x", .Heizung_Detailwerte.Laenge_Strangleitung)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-82-x", .Heizung_Detailwerte.Laenge_Anbindeleitung)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-83-x", .Heizung_Detailwerte.Laenge_Steigleitung_Aktiv)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-84-x", .Heizung_Detailwerte.Laenge_Strangleitung_Aktiv)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-85-x", .Heizung_Detailwerte.Laenge_Anbindeleitung_Aktiv)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-86-x", .Heizung_Detailwerte.UWert_Steigleitung)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-87-x", .Heizung_Detailwerte.UWert_Strangleitung)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-88-x", .Heizung_Detailwerte.UWert_Anbindeleitung)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-89-x", .Heizung_Detailwerte.UWert_Steigleitung_Aktiv)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-90-x", .Heizung_Detailwerte.UWert_Strangleitung_Aktiv)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-91-x", .Heizung_Detailwerte.UWert_Anbindeleitung_Aktiv)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-92-x", .Wochenendnutzung)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-93-x", .Heizung_Detailwerte.Uebergabe_nicht_vorhanden_Aktiv)
      ' Index 94 is skipped. The block from 95 to 102 holds flags and renovation-related
      ' dimensions.
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-95-x", .Max_2WE_beh_Keller)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-96-x", .Flaechen_Volumen_nach_EnEV)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-97-x", .Anteil_mitbenutzte_Flaeche_aktiv)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-98-x", .Nettoflaeche_San)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-99-x", .Laenge_San)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-100-x", .Hoehe_San)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-101-x", .Geschosse_San)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-102-x", .Gebaeudeautomation)


      ' Warmwasser_Nr slots 1 to 4 go to 150 to 153, and Warmwasser_Anteil slots 0 to 4 go to 154
      ' to 158. Both arrays are read up to index 4, so each needs at least five elements or this
      ' line throws.
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-150-x", .Warmwasser_Nr(1))
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-151-x", .Warmwasser_Nr(2))
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-152-x", .Warmwasser_Nr(3))
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-153-x", .Warmwasser_Nr(4))
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-154-x", .Warmwasser_Anteil(0))
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-155-x", .Warmwasser_Anteil(1))
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-156-x", .Warmwasser_Anteil(2))
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-157-x", .Warmwasser_Anteil(3))
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-158-x", .Warmwasser_Anteil(4))

      ' Heating follows the same layout in the 160 range. Heizung_Nr slots 1 to 4 go to 160 to 163
      ' and Heizung_Anteil slots 0 to 4 go to 164 to 168, so Heizung_Anteil also needs at least
      ' five elements.
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-160-x", .Heizung_Nr(1))
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-161-x", .Heizung_Nr(2))
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-162-x", .Heizung_Nr(3))
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-163-x", .Heizung_Nr(4))
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-164-x", .Heizung_Anteil(0))
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-165-x", .Heizung_Anteil(1))
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-166-x", .Heizung_Anteil(2))
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-167-x", .Heizung_Anteil(3))
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-168-x", .Heizung_Anteil(4))
      ' Beleuchtung_Anteil, Luftaufbereitung_Anteil and Klima_Anteil are single values. They are
      ' written at 174, 184 and 194, with no per-slot entries around them.
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-174-x", .Beleuchtung_Anteil)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-184-x", .Luftaufbereitung_Anteil)
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-194-x", .Klima_Anteil)

      ' Only the DIN13370_Aktiv member of the nested DIN13370 object is written, at the separate
      ' index 300.
      XML_Schreiben(Xw, "WB-" & VB_ID_Lang_Teil & "-00-00-300-x", .DIN13370.DIN13370_Aktiv)

      ' This closes WB_18599. Every field above lands inside this element, so the start and end
      ' calls must stay paired around the whole field list.
      Xw.WriteEndElement()

    End With
  End Sub

  ':Titel: Daten_Speichern_BT_Wand
  ':Beschreibung: Allgemeine Raumdaten definieren
  Private Sub Daten_Speichern_BT_Wand(ByVal WertZZ As Single, ByVal Xw As System.Xml.XmlTextWriter)

    ' The wall keys use the prefix "WA" followed by the wall number itself, with no zero padding.
    ' With WertZZ = 3, the Flaeche key becomes "WA" & "-" & "3" & "-00-00-03-x" =
    ' "WA-3-00-00-03-x".
    Dim VB_ID_Lang_Teil As String = "WA"
    ' CInt rounds to the nearest integer, with halves going to the even value. The array slot
    ' therefore matches the number written into the attribute and keys only when WertZZ is a whole
    ' value. For example, 2.5 selects slot 2.
    With VB_BT_Wand(CInt(WertZZ))

      'Subknoten kopieren
      If .Bezeichnung = "" Then Exit Sub
      ' As with the building record, the empty-Bezeichnung check comes before the start tag, so an
      ' unnamed wall writes nothing and the writer stays balanced.
      Xw.WriteStartElement("Wand")
      ' WertZZ is a Single passed where a String is expected. It is converted implicitly, the same
      ' way it is converted when the keys below are concatenated.
      Xw.WriteAttributeString("Nr", WertZZ)

      ' Field 00 repeats the wall number as element content, in addition to the Nr attribute
      ' written above.
      XML_Schreiben(Xw, VB_ID_Lang_Teil & "-" & WertZZ & "-00-00-00-x", WertZZ)
      XML_Schreiben(Xw, VB_ID_Lang_Teil & "-" & WertZZ & "-00-00-01-x", .Bezeichnung)
      XML_Schreiben(Xw, VB_ID_Lang_Teil & "-" & WertZZ & "-00-00-02-x", .Aktiv)
      XML_Schreiben(Xw, VB_ID_Lang_Teil & "-" & WertZZ & "-00-00-03-x", .Flaeche)
      XML_Schreiben(Xw, VB_ID_Lang_Teil & "-" & WertZZ & "-00-00-04-x", .UWert)
      XML_Schreiben(Xw, VB_ID_Lang_Teil & "-" & WertZZ & "-00-00-05-x", .Neigung)
      XML_Schreiben(Xw, VB_ID_Lang_Teil & "-" & WertZZ & "-00-00-06-x", .Nutzungsart)
      XML_Schreiben(Xw, VB_ID_Lang_Teil & "-" & WertZZ & "-00-00-07-x", .Himmelsrichtung)
      XML_Schreiben(Xw, VB_ID_Lang_Teil & "-" & WertZZ & "-00-00-08-x", .Opak)
      XML_Schreiben(Xw, VB_ID_Lang_Teil & "-" & WertZZ & "-00-00-09-x", .Opak_Material)
      XML_Schreiben(Xw, VB_ID_Lang_Teil & "-" & WertZZ & "-00-00-10-x", .Zone_Bauteillage)
      XML_Schreiben(Xw, VB_ID_Lang_Teil & "-" & WertZZ & "-00-00-11-x", .Zone1)
      XML_Schreiben(Xw, VB_ID_Lang_Teil & "-" & WertZZ & "-00-00-12-x", .Zone2)
      XML_Schreiben(Xw, VB_ID_Lang_Teil & "-" & WertZZ & "-00-00-13-x", .Bauteilaufbauten)
      XML_Schreiben(Xw, VB_ID_Lang_Teil & "-" & WertZZ & "-00-00-14-x", .Bemerkung)
      XML_Schreiben(Xw, VB_ID_Lang_Teil & "-" & WertZZ & "-00-00-15-x", .Flaeche_Formel)
      XML_Schreiben(Xw, VB_ID_Lang_Teil & "-" & WertZZ & "-00-00-16-x", .Berechnung_Fensterflaechenanteil)
      XML_Schreiben(Xw, VB_ID_Lang_Teil & "-" & WertZZ & "-00-00-17-x", .Wintergarten)
      ' Indices 18 and 19 are skipped, so Bauteilverfahren is written under index 20.
      XML_Schreiben(Xw, VB_ID_Lang_Teil & "-" & WertZZ & "-00-00-20-x", .Bauteilverfahren)

      ' This closes the Wand element opened above. Each call therefore adds exactly one wall
      ' element, or none if the wall is unnamed.
      Xw.WriteEndElement()

    End With
  End Sub

#End Region

End Module
