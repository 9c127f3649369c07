' Serializes the in-memory single-zone building model and its annex into an XML stream that the
' caller has already opened. Each routine reads one shared object, VB_Einzonengebaeude or
' VB_Anbau, and emits one element with an Nr attribute. It fills that element with keyed values by
' handing each key and field to XML_Schreiben. Both routines write nothing at all when the
' object's Bezeichnung is empty. Otherwise each opens and closes its own element, so the caller
' only has to position the writer inside a suitable parent element before calling.
Partial Module Modul_Speichern_Laden


    ''' <summary>
    ''' Writes the whole single-zone model as one Ein_Zonen_Modell element. Every field gets a key
    ''' of the form "EZ-&lt;Nr&gt;-00-00-&lt;field number&gt;-x", built here and passed to
    ''' XML_Schreiben together with the value.
    ''' </summary>
    Private Sub Daten_Speichern_Ein_Zonen_Modell(ByVal Xw As System.Xml.XmlTextWriter)
        ' The same Nr value goes into the element attribute, into the field-00 value and into
        ' every key. With "00", field 5 gets the key "EZ-00-00-00-05-x".
        Dim Nr As String = "00"
        With VB_Einzonengebaeude
            ' Returning before WriteStartElement means an unnamed model leaves no element at all,
            ' not an empty one. In Visual Basic a Nothing string also compares equal to "", so an
            ' unset Bezeichnung is skipped too.
            If .Bezeichnung = "" Then Exit Sub

            Xw.WriteStartElement("Ein_Zonen_Modell")
            Xw.WriteAttributeString("Nr", Nr)

            ' Field 00 repeats Nr as a child value, so the number is present both as the attribute
            ' and as keyed content.
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-00-x", Nr)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-01-x", .Bezeichnung)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-02-x", .Aktiv)
            ' Field numbers are identifiers, not positions. They skip values, for example 72 is
            ' followed by 76, and 101 by 110. A new field therefore needs a number that appears
            ' nowhere in this list, and an existing entry keeps its number when lines are moved.
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-03-x", .Bruttoflaeche)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-04-x", .Bruttovolumen)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-05-x", .Lueftungsvolumen)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-06-x", .Flaeche_Volumen_durch_Raum)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-07-x", .Nutzungsprofil_Normal_Nr)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-08-x", .Bauart)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-09-x", .Bauart_Wert)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-10-x", .Laenge)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-11-x", .Breite)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-12-x", .Hoehe)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-13-x", .Geschosse)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-14-x", .Nachtabschaltung_Nutzungstage)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-15-x", .Nachtabschaltung_Nicht_Nutzungstage)
            ' Only slot 0 of Warmwasser_Nr and Heizung_Nr is stored here. Slots 1 to 4 and the
            ' matching shares are written further down under keys 150 to 168.
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-16-x", .Warmwasser_Nr(0))
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-17-x", .Heizung_Nr(0))
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-18-x", .Luftaufbereitung_Nr)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-19-x", .Beleuchtung_Nr)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-20-x", .Klima_Nr)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-21-x", .KWK_Nr)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-22-x", .Wohnungslueftung_Nr)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-23-x", .Bemerkung)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-24-x", .Mindestaussenluftvolumenstrom)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-25-x", .Personenbelegung)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-26-x", .Fensterlueftung_Art)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-27-x", .Fassaden_Wind)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-28-x", .Windabschirmungsklasse)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-29-x", .Dichtheitspruefung_erfolgt)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-30-x", .Einstufung_der_Dichtheit)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-31-x", .Einstufung_der_Dichtheit_Wert)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-32-x", .Luftaustausch_vorhanden)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-33-x", .Luftaustausch_Zone)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-34-x", .Luftaustausch_Zuluftvolumen_Wert)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-35-x", .Luftaustausch_Abluftvolumen_Wert)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-36-x", .Sohlenumfang)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-37-x", .RichtwerteWW_Nutzung)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-38-x", .RichtwerteWW_Bezug)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-39-x", .Waermezufuhr)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-40-x", .Anzahl_Personen)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-41-x", .Konditonierung)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-42-x", .Luftaufbereitung_WE_eingeschaltet)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-43-x", .Beleuchtung_WE_eingeschaltet)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-44-x", .Klima_WE_eingeschaltet)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-45-x", .Berechnung_Aktiv_Personen_Normal)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-46-x", .Berechnung_Aktiv_Personen_WE)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-47-x", .Berechnung_Aktiv_Personen_WE_Wert)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-48-x", .Berechnung_Aktiv_Geraete_Normal)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-49-x", .Berechnung_Aktiv_Geraete_WE)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-50-x", .Berechnung_Aktiv_Geraete_WE_Wert)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-51-x", .Berechnung_Aktiv_Stofftransport_Normal)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-52-x", .Berechnung_Aktiv_Stofftransport_WE)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-53-x", .Berechnung_Aktiv_Stofftransport_WE_Wert)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-54-x", .Nutzungsprofil_WE_Nr)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-55-x", .Nettoflaeche)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-56-x", .Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-57-x", .Aussenluftdurchlaesse_vorhanden)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-58-x", .Nutzungsbedingter_Mindestaußenluftwechsel)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-59-x", .Nutzflaeche)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-60-x", .Anzahl_Wohneinheiten)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-61-x", .Nettoflaeche_je_Wohneinheit)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-62-x", .RichtwerteWW_Menge_Nutzungsbezug)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-63-x", .Raum_Solltemperatur)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-64-x", .Serverraum_vorhanden)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-65-x", .Serverraum_Flaeche)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-66-x", .Gewerberaum_vorhanden)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-67-x", .Gewerberaum_Flaeche)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-68-x", .Nutzungsbezogen_Wert)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-69-x", .Heizung_WE_eingeschaltet)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-70-x", .Wohnungslueftung_WE_eingeschaltet)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-71-x", .Warmwasser_WE_eingeschaltet)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-72-x", .KWK_WE_eingeschaltet)
            ' RichtwerteWW_Bezugsflaeche_Aktiv and RichtwerteWW_Bezugsflaeche take keys 76 and 77.
            ' The flag and its value sit next to each other, the same layout used by the heating
            ' pipe entries below.
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-76-x", .RichtwerteWW_Bezugsflaeche_Aktiv)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-77-x", .RichtwerteWW_Bezugsflaeche)
            ' Keys 80 to 91 hold the heating detail values as three lengths and three U-values,
            ' each followed by its own _Aktiv flag. Riser, branch and connection pipes always
            ' appear in that order.
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-80-x", .Heizung_Detailwerte.Laenge_Steigleitung)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-81-x", .Heizung_Detailwerte.Laenge_Strangleitung)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-82-x", .Heizung_Detailwerte.Laenge_Anbindeleitung)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-83-x", .Heizung_Detailwerte.Laenge_Steigleitung_Aktiv)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-84-x", .Heizung_Detailwerte.Laenge_Strangleitung_Aktiv)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-85-x", .Heizung_Detailwerte.Laenge_Anbindeleitung_Aktiv)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-86-x", .Heizung_Detailwerte.UWert_Steigleitung)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-87-x", .Heizung_Detailwerte.UWert_Strangleitung)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-88-x", .Heizung_Detailwerte.UWert_Anbindeleitung)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-89-x", .Heizung_Detailwerte.UWert_Steigleitung_Aktiv)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-90-x", .Heizung_Detailwerte.UWert_Strangleitung_Aktiv)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-91-x", .Heizung_Detailwerte.UWert_Anbindeleitung_Aktiv)
            ' Wochenendnutzung sits at 92, between heating detail keys, and shares no numbering
            ' block with its neighbours.
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-92-x", .Wochenendnutzung)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-93-x", .Heizung_Detailwerte.Uebergabe_nicht_vorhanden_Aktiv)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-95-x", .Max_2WE_beh_Keller)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-96-x", .Flaechen_Volumen_nach_EnEV)
            ' The _San fields (98 to 101) are a second set of area, length, height and storey
            ' values stored beside the plain ones at 55, 10, 12 and 13.
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-98-x", .Nettoflaeche_San)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-99-x", .Laenge_San)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-100-x", .Hoehe_San)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-101-x", .Geschosse_San)

            ' Cooling detail values start at 110: the length of the chilled-water distribution
            ' circuit and its _Aktiv flag.
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-110-x", .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-111-x", .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis_Aktiv)
            ' Lighting detail values use 127 to 147: the daylight-area flag and its two values,
            ' then the monthly useful-energy block.
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-127-x", .Beleuchtung_Detailwerte.Tageslichtbereich_Aktiv)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-128-x", .Beleuchtung_Detailwerte.Tageslichtbereich_ATL)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-129-x", .Beleuchtung_Detailwerte.Tageslichtbereich_AKTL)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-130-x", .Beleuchtung_Detailwerte.Nutzenergiebedarf_Aktiv)
            ' The twelve monthly values run January to December on consecutive keys 131 to 142. A
            ' month's key is therefore 130 plus its month number, for example June is 130 + 6 =
            ' 136.
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-131-x", .Beleuchtung_Detailwerte.Nutzenergiebedarf.Januar)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-132-x", .Beleuchtung_Detailwerte.Nutzenergiebedarf.Februar)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-133-x", .Beleuchtung_Detailwerte.Nutzenergiebedarf.Maerz)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-134-x", .Beleuchtung_Detailwerte.Nutzenergiebedarf.April)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-135-x", .Beleuchtung_Detailwerte.Nutzenergiebedarf.Mai)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-136-x", .Beleuchtung_Detailwerte.Nutzenergiebedarf.Juni)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-137-x", .Beleuchtung_Detailwerte.Nutzenergiebedarf.Juli)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-138-x", .Beleuchtung_Detailwerte.Nutzenergiebedarf.August)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-139-x", .Beleuchtung_Detailwerte.Nutzenergiebedarf.September)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-140-x", .Beleuchtung_Detailwerte.Nutzenergiebedarf.Oktober)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-141-x", .Beleuchtung_Detailwerte.Nutzenergiebedarf.November)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-142-x", .Beleuchtung_Detailwerte.Nutzenergiebedarf.Dezember)

            ' Keys 143 and 144 are unused. The daylight supply factor flag, the factor and the
            ' lighting control system factor follow at 145 to 147.
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-145-x", .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor_Aktiv)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-146-x", .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-147-x", .Beleuchtung_Detailwerte.Beleuchtungskontrollsystemfaktor)

            ' Warmwasser_Nr slots 1 to 4 map to keys 150 to 153, so slot i uses 149 + i. Slot 0
            ' stays at key 16.
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-150-x", .Warmwasser_Nr(1))
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-151-x", .Warmwasser_Nr(2))
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-152-x", .Warmwasser_Nr(3))
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-153-x", .Warmwasser_Nr(4))

            ' All five Warmwasser_Anteil slots, 0 to 4, map to keys 154 to 158, so slot i uses 154
            ' + i. The shares belong to the system numbers with the same slot index.
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-154-x", .Warmwasser_Anteil(0))
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-155-x", .Warmwasser_Anteil(1))
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-156-x", .Warmwasser_Anteil(2))
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-157-x", .Warmwasser_Anteil(3))
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-158-x", .Warmwasser_Anteil(4))

            ' The heating arrays follow the same pattern ten keys higher. Heizung_Nr slots 1 to 4
            ' go to 160 to 163, with slot 0 at key 17. Heizung_Anteil slots 0 to 4 go to 164 to
            ' 168.
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-160-x", .Heizung_Nr(1))
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-161-x", .Heizung_Nr(2))
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-162-x", .Heizung_Nr(3))
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-163-x", .Heizung_Nr(4))

            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-164-x", .Heizung_Anteil(0))
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-165-x", .Heizung_Anteil(1))
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-166-x", .Heizung_Anteil(2))
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-167-x", .Heizung_Anteil(3))
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-168-x", .Heizung_Anteil(4))

            ' Lighting, air handling and cooling each store one scalar share, at 174, 184 and 194.
            ' These are single values, not arrays like hot water and heating.
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-174-x", .Beleuchtung_Anteil)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-184-x", .Luftaufbereitung_Anteil)
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-194-x", .Klima_Anteil)

            ' The DIN13370 switch takes key 300, well apart from all other numbers.
            XML_Schreiben(Xw, "EZ-" & Nr & "-00-00-300-x", .DIN13370.DIN13370_Aktiv)

            ' This closes the Ein_Zonen_Modell element opened above. It must stay paired with
            ' WriteStartElement, or the following siblings would end up nested inside this
            ' element.
            Xw.WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Writes the annex as one Anbau element under the same scheme, with keys prefixed "AN-"
    ''' instead of "EZ-". Only eleven fields are stored.
    ''' </summary>
    Private Sub Daten_Speichern_Anbau(ByVal Xw As System.Xml.XmlTextWriter)
        Dim Nr As String = "00"
        With VB_Anbau
            ' An annex without a Bezeichnung produces no Anbau element at all, just as an unnamed
            ' model does above.
            If .Bezeichnung = "" Then Exit Sub

            Xw.WriteStartElement("Anbau")
            Xw.WriteAttributeString("Nr", Nr)

            ' Field 00 again repeats Nr, giving "AN-00-00-00-00-x" with the value "00".
            XML_Schreiben(Xw, "AN-" & Nr & "-00-00-00-x", Nr)
            XML_Schreiben(Xw, "AN-" & Nr & "-00-00-01-x", .Bezeichnung)
            XML_Schreiben(Xw, "AN-" & Nr & "-00-00-02-x", .Aktiv)
            XML_Schreiben(Xw, "AN-" & Nr & "-00-00-03-x", .Bruttoflaeche)
            XML_Schreiben(Xw, "AN-" & Nr & "-00-00-04-x", .Bruttovolumen)
            XML_Schreiben(Xw, "AN-" & Nr & "-00-00-05-x", .Lueftungsvolumen)
            XML_Schreiben(Xw, "AN-" & Nr & "-00-00-06-x", .Nettoflaeche)
            XML_Schreiben(Xw, "AN-" & Nr & "-00-00-07-x", .Nutzflaeche)
            XML_Schreiben(Xw, "AN-" & Nr & "-00-00-08-x", .Flaeche_Volumen_durch_Raum)
            ' The annex numbering also has gaps, jumping from 08 to 10 and then to 20. The same
            ' field numbers carry different fields under the AN prefix than under EZ, for example
            ' 06 here is Nettoflaeche.
            XML_Schreiben(Xw, "AN-" & Nr & "-00-00-10-x", .Sohlenumfang)
            XML_Schreiben(Xw, "AN-" & Nr & "-00-00-20-x", .Raum_Solltemperatur)

            ' This closes the Anbau element. It is reached only after all eleven values have been
            ' written, because the early exit above comes before the element is opened.
            Xw.WriteEndElement()
        End With
    End Sub
End Module
