' Writes one building zone from the shared VB_Zonen array into an XML writer that the caller
' supplies. Daten_Speichern_Zone opens a "Zone" element and passes each zone property to
' XML_Schreiben under a key of the form ZO-<zone>-00-00-<field>-x. It then closes the element, so
' a normal return leaves the writer at the nesting depth it had on entry. Zones without a
' Bezeichnung produce no output. The caller owns the writer and decides where the zones appear and
' in what order.
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Xml
Imports Start.EPASSPWDLog
Imports System.Net.NetworkInformation
Imports System.Drawing.Drawing2D

Partial Module Modul_Speichern_Laden


#Region "Verschiedene Daten in XML abspeichern"


#End Region

#Region "Zonen abspeichern"


    ''' <summary>
    ''' WertZZ is both the array index (through CInt) and part of every key. A whole number such as
    ''' 3 reads VB_Zonen(3), writes Nr="3" and produces the keys ZO-3-00-00-00-x, ZO-3-00-00-01-x
    ''' and so on. Xw must be open and placed where a child element is allowed. It is not flushed or
    ''' closed here.
    ''' </summary>
    Private Sub Daten_Speichern_Zone(ByVal WertZZ As Single, ByVal Xw As XmlTextWriter)
        ' CInt rounds rather than truncates, and whole numbers pass through unchanged. An index
        ' outside the bounds of VB_Zonen throws before anything is written.
        With VB_Zonen(CInt(WertZZ))
            ' An empty Bezeichnung skips the whole zone, including the Zone element itself. In
            ' Visual Basic a Nothing string compares equal to "", so an unset name is skipped the
            ' same way.
            If .Bezeichnung <> "" Then
                ' Every field below is written inside this element. The matching WriteEndElement
                ' at the end keeps the XML balanced, so any new statement must stay between the
                ' two.
                Xw.WriteStartElement("Zone")
                ' The Nr attribute and the key-00 entry on the next line both hold the zone
                ' number.
                Xw.WriteAttributeString("Nr", CStr(WertZZ))
                ' The final number in each key identifies the property, not its position. Numbers
                ' are skipped in places (63 jumps to 69, 101 to 110). A new property needs a
                ' number not used here, and renumbering an existing one changes the key its value
                ' is stored under.
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-00-x", CStr(WertZZ))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-01-x", .Bezeichnung)
                ' Values go through CStr, which formats numbers with the current culture's decimal
                ' separator and Booleans as True or False. The text of a saved zone therefore
                ' depends on the culture the program runs under.
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-02-x", CStr(.Aktiv))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-03-x", CStr(.Bruttoflaeche))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-04-x", CStr(.Bruttovolumen))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-05-x", CStr(.Lueftungsvolumen))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-06-x", CStr(.Flaeche_Volumen_durch_Raum))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-07-x", CStr(.Nutzungsprofil_Normal_Nr))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-08-x", CStr(.Bauart))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-09-x", CStr(.Bauart_Wert))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-10-x", CStr(.Laenge))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-11-x", CStr(.Breite))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-12-x", CStr(.Hoehe))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-13-x", CStr(.Geschosse))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-14-x", CStr(.Nachtabschaltung_Nutzungstage))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-15-x", CStr(.Nachtabschaltung_Nicht_Nutzungstage))
                ' Only slot 0 of Warmwasser_Nr is written here, as key 16. Slots 1 to 4 follow at
                ' keys 150 to 153. Heizung_Nr(0) on the next line is split the same way. Both
                ' arrays are read up to index 4, so they need at least five elements; otherwise
                ' the method throws partway through, after the Zone element has been opened.
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-16-x", CStr(.Warmwasser_Nr(0)))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-17-x", CStr(.Heizung_Nr(0)))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-18-x", CStr(.Luftaufbereitung_Nr))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-19-x", CStr(.Beleuchtung_Nr))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-20-x", CStr(.Klima_Nr))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-21-x", CStr(.KWK_Nr))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-22-x", CStr(.Wohnungslueftung_Nr))
                ' Bemerkung and Bezeichnung are the only fields written without CStr; they are
                ' passed as strings as they stand.
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-23-x", .Bemerkung)
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-24-x", CStr(.Mindestaussenluftvolumenstrom))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-25-x", CStr(.Personenbelegung))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-26-x", CStr(.Fensterlueftung_Art))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-27-x", CStr(.Fassaden_Wind))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-28-x", CStr(.Windabschirmungsklasse))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-29-x", CStr(.Dichtheitspruefung_erfolgt))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-30-x", CStr(.Einstufung_der_Dichtheit))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-31-x", CStr(.Einstufung_der_Dichtheit_Wert))
                ' Apart from the Bezeichnung check, no field is conditional. A switch such as
                ' Luftaustausch_vorhanden is written next to the values at keys 33 to 35 whether
                ' it is set or not.
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-32-x", CStr(.Luftaustausch_vorhanden))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-33-x", CStr(.Luftaustausch_Zone))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-34-x", CStr(.Luftaustausch_Zuluftvolumen_Wert))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-35-x", CStr(.Luftaustausch_Abluftvolumen_Wert))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-36-x", CStr(.Sohlenumfang))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-37-x", CStr(.RichtwerteWW_Nutzung))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-38-x", CStr(.RichtwerteWW_Bezug))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-39-x", CStr(.Waermezufuhr))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-40-x", CStr(.Anzahl_Personen))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-41-x", CStr(.Konditonierung))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-42-x", CStr(.Luftaufbereitung_WE_eingeschaltet))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-43-x", CStr(.Beleuchtung_WE_eingeschaltet))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-44-x", CStr(.Klima_WE_eingeschaltet))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-45-x", CStr(.Berechnung_Aktiv_Personen_Normal))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-46-x", CStr(.Berechnung_Aktiv_Personen_WE))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-47-x", CStr(.Berechnung_Aktiv_Personen_WE_Wert))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-48-x", CStr(.Berechnung_Aktiv_Geraete_Normal))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-49-x", CStr(.Berechnung_Aktiv_Geraete_WE))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-50-x", CStr(.Berechnung_Aktiv_Geraete_WE_Wert))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-51-x", CStr(.Berechnung_Aktiv_Stofftransport_Normal))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-52-x", CStr(.Berechnung_Aktiv_Stofftransport_WE))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-53-x", CStr(.Berechnung_Aktiv_Stofftransport_WE_Wert))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-54-x", CStr(.Nutzungsprofil_WE_Nr))
                ' Keys 80 to 91 come from the nested Heizung_Detailwerte, in this order: the three
                ' Laenge_ values, their three _Aktiv flags, the three UWert_ values, then their
                ' flags.
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-55-x", CStr(.Nettoflaeche))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-56-x", CStr(.Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-57-x", CStr(.Aussenluftdurchlaesse_vorhanden))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-58-x", CStr(.Nutzungsbedingter_Mindestaußenluftwechsel))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-59-x", CStr(.Nutzflaeche))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-60-x", CStr(.Anzahl_Wohneinheiten))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-61-x", CStr(.Nettoflaeche_je_Wohneinheit))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-62-x", CStr(.RichtwerteWW_Menge_Nutzungsbezug))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-63-x", CStr(.Raum_Solltemperatur))
                ' Keys 64 to 68 are not written. The _WE_eingeschaltet flags continue here at 69
                ' to 72, and 73 to 75 are unused.
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-69-x", CStr(.Heizung_WE_eingeschaltet))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-70-x", CStr(.Wohnungslueftung_WE_eingeschaltet))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-71-x", CStr(.Warmwasser_WE_eingeschaltet))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-72-x", CStr(.KWK_WE_eingeschaltet))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-76-x", CStr(.RichtwerteWW_Bezugsflaeche_Aktiv))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-77-x", CStr(.RichtwerteWW_Bezugsflaeche))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-80-x", CStr(.Heizung_Detailwerte.Laenge_Steigleitung))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-81-x", CStr(.Heizung_Detailwerte.Laenge_Strangleitung))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-82-x", CStr(.Heizung_Detailwerte.Laenge_Anbindeleitung))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-83-x", CStr(.Heizung_Detailwerte.Laenge_Steigleitung_Aktiv))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-84-x", CStr(.Heizung_Detailwerte.Laenge_Strangleitung_Aktiv))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-85-x", CStr(.Heizung_Detailwerte.Laenge_Anbindeleitung_Aktiv))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-86-x", CStr(.Heizung_Detailwerte.UWert_Steigleitung))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-87-x", CStr(.Heizung_Detailwerte.UWert_Strangleitung))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-88-x", CStr(.Heizung_Detailwerte.UWert_Anbindeleitung))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-89-x", CStr(.Heizung_Detailwerte.UWert_Steigleitung_Aktiv))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-90-x", CStr(.Heizung_Detailwerte.UWert_Strangleitung_Aktiv))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-91-x", CStr(.Heizung_Detailwerte.UWert_Anbindeleitung_Aktiv))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-92-x", CStr(.Wochenendnutzung))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-93-x", CStr(.Heizung_Detailwerte.Uebergabe_nicht_vorhanden_Aktiv))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-95-x", CStr(.Max_2WE_beh_Keller))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-96-x", CStr(.Flaechen_Volumen_nach_EnEV))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-98-x", CStr(.Nettoflaeche_San))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-99-x", CStr(.Laenge_San))
                ' From 100 on, the field part has three digits. Zone 3 gives ZO-3-00-00-99-x and
                ' then ZO-3-00-00-100-x, and the zone part likewise grows from zone 10 upward.
                ' Keys therefore have no fixed width and must be matched as whole strings, not by
                ' character offsets.
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-100-x", CStr(.Hoehe_San))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-101-x", CStr(.Geschosse_San))
                ' Keys 110 and 111 are the only Klima_Detailwerte entries written: one length and
                ' its _Aktiv flag.
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-110-x", CStr(.Klima_Detailwerte.Laenge_Kaltwasserverteilkreis))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-111-x", CStr(.Klima_Detailwerte.Laenge_Kaltwasserverteilkreis_Aktiv))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-127-x", CStr(.Beleuchtung_Detailwerte.Tageslichtbereich_Aktiv))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-128-x", CStr(.Beleuchtung_Detailwerte.Tageslichtbereich_ATL))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-129-x", CStr(.Beleuchtung_Detailwerte.Tageslichtbereich_AKTL))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-130-x", CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf_Aktiv))
                ' Keys 131 to 142 hold the twelve monthly Nutzenergiebedarf values of
                ' Beleuchtung_Detailwerte, from Januar at 131 to Dezember at 142, one number per
                ' month.
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-131-x", CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.Januar))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-132-x", CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.Februar))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-133-x", CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.Maerz))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-134-x", CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.April))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-135-x", CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.Mai))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-136-x", CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.Juni))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-137-x", CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.Juli))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-138-x", CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.August))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-139-x", CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.September))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-140-x", CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.Oktober))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-141-x", CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.November))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-142-x", CStr(.Beleuchtung_Detailwerte.Nutzenergiebedarf.Dezember))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-145-x", CStr(.Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor_Aktiv))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-146-x", CStr(.Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-147-x", CStr(.Beleuchtung_Detailwerte.Beleuchtungskontrollsystemfaktor))
                ' Warmwasser_Nr(k) for k from 1 to 4 is stored under key 149 + k, and
                ' Warmwasser_Anteil(k) for k from 0 to 4 under key 154 + k. For example,
                ' Warmwasser_Anteil(2) is stored under key 156.
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-150-x", CStr(.Warmwasser_Nr(1)))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-151-x", CStr(.Warmwasser_Nr(2)))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-152-x", CStr(.Warmwasser_Nr(3)))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-153-x", CStr(.Warmwasser_Nr(4)))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-154-x", CStr(.Warmwasser_Anteil(0)))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-155-x", CStr(.Warmwasser_Anteil(1)))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-156-x", CStr(.Warmwasser_Anteil(2)))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-157-x", CStr(.Warmwasser_Anteil(3)))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-158-x", CStr(.Warmwasser_Anteil(4)))
                ' Heizung uses the Warmwasser layout shifted up by ten. Heizung_Nr(k) goes to key
                ' 159 + k and Heizung_Anteil(k) to key 164 + k, so Heizung_Anteil(4) is key 168.
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-160-x", CStr(.Heizung_Nr(1)))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-161-x", CStr(.Heizung_Nr(2)))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-162-x", CStr(.Heizung_Nr(3)))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-163-x", CStr(.Heizung_Nr(4)))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-164-x", CStr(.Heizung_Anteil(0)))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-165-x", CStr(.Heizung_Anteil(1)))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-166-x", CStr(.Heizung_Anteil(2)))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-167-x", CStr(.Heizung_Anteil(3)))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-168-x", CStr(.Heizung_Anteil(4)))
                ' Beleuchtung, Luftaufbereitung and Klima each have one Anteil value, at keys 174,
                ' 184 and 194, ten apart. Their numbers stay at keys 19, 18 and 20.
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-174-x", CStr(.Beleuchtung_Anteil))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-184-x", CStr(.Luftaufbereitung_Anteil))
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-194-x", CStr(.Klima_Anteil))
                ' Key 300 is the highest number used and the only value taken from DIN13370.
                XML_Schreiben(Xw, "ZO-" & WertZZ & "-00-00-300-x", CStr(.DIN13370.DIN13370_Aktiv))
                ' This closes the Zone element opened above. It sits inside the same If, so a
                ' skipped zone leaves no empty element behind.
                Xw.WriteEndElement()
            End If
        End With
    End Sub

#End Region

End Module
