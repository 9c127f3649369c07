' Writes one heating-system record, picked from VB_Heizung by Nummer, to the XML file named by
' Datei, replacing any file already at that path. The output is a Versorgung root holding a single
' element whose name is a localized label. Each field of the record is handed to XML_Schreiben
' under a fixed code from H00 to H151, in the order the calls appear. Values become text through
' CStr, so numbers and Booleans take the current culture's formatting. The writer is opened,
' filled and closed within this one call, so nothing is kept between calls.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports System.xml
Imports Microsoft.VisualBasic
Partial Module Modul_Speichern_Laden_Profile
	''' <summary>
	''' Datei is the target file path and Nummer selects the record in VB_Heizung. Nummer is a
	''' Single, and with Option Strict Off it is converted implicitly wherever a whole-number index
	''' is needed.
	''' </summary>
	Public Sub Heizung_XML_Speichern(ByVal Datei As String, ByVal Nummer As Single)
		Dim Nummerfloat As Single
		
		' The path constructor creates the file or truncates an existing one.
		' System.Text.Encoding.Default is the system's default code page, so non-ASCII text such
		' as umlauts in Bezeichnung is encoded by that page and not by UTF-8.
		Dim writer As Xml.XmlTextWriter = New Xml.XmlTextWriter(Datei, System.Text.Encoding.Default)
		' The XML declaration must come before any element. It records the writer's encoding name,
		' so a reader can decode the file written with the code page chosen above.
		writer.WriteStartDocument()
		'Root
		writer.WriteStartElement("Versorgung")
		' Every dotted name inside this block reads from the one record chosen by Nummer. The
		' record is only read here and is never changed.
		With VB_Heizung(Nummer)
			' The element name comes from a language lookup of a setting. Files saved under
			' different settings or languages can therefore differ in this element name while the
			' H codes stay the same.
			writer.WriteStartElement(MySprache(My.Settings.Beschriftung_Heizung))
			writer.WriteAttributeString("Nr", CStr(Nummerfloat))
			
			' Only a code and a text value go to XML_Schreiben. The H code is therefore all that
			' ties a value in the file to its field, and changing, swapping or reusing a code
			' changes which field that value belongs to for anything reading the file.
			Call XML_Schreiben(writer, "H00", CStr(.Aktiv))
			Call XML_Schreiben(writer, "H01", .Bezeichnung)
			Call XML_Schreiben(writer, "H02", CStr(.Uebergabe_vorhanden))
			Call XML_Schreiben(writer, "H03", CStr(.Verteilung_vorhanden))
			Call XML_Schreiben(writer, "H04", CStr(.Speicher_vorhanden))
			Call XML_Schreiben(writer, "H05", CStr(.Solaranlage_vorhanden))
			Call XML_Schreiben(writer, "H06", CStr(.Uebergabe_Typ))
			Call XML_Schreiben(writer, "H07", CStr(.Heizkreisanordnung_1))
			Call XML_Schreiben(writer, "H08", CStr(.Uebertemperatur_1))
			Call XML_Schreiben(writer, "H09", CStr(.Regelung_Art_1))
			Call XML_Schreiben(writer, "H10", CStr(.Anzahl_Antriebe_1))
			Call XML_Schreiben(writer, "H11", CStr(.intermittierende_Betriebsweise_1))
			Call XML_Schreiben(writer, "H12", CStr(.Waermetraegermedium_2))
			Call XML_Schreiben(writer, "H13", CStr(.Flaechenheizung_System_2))
			Call XML_Schreiben(writer, "H14", CStr(.Regelung_Art_Wasser_2))
			Call XML_Schreiben(writer, "H15", CStr(.Regelung_Art_Elektro_2))
			Call XML_Schreiben(writer, "H16", CStr(.Daemmung_Art_2))
			Call XML_Schreiben(writer, "H17", CStr(.Anzahl_Antriebe_2))
			Call XML_Schreiben(writer, "H18", CStr(.intermittierende_Betriebsweise_2))
			
			Call XML_Schreiben(writer, "H19", CStr(.Heizkreisanordnung_3))
			Call XML_Schreiben(writer, "H20", CStr(.Elektroheizung_Art_3))
			Call XML_Schreiben(writer, "H21", CStr(.Regelung_Art_Direktheizung_3))
			Call XML_Schreiben(writer, "H22", CStr(.Regelung_Art_Speicherheizung_3))
			Call XML_Schreiben(writer, "H23", CStr(.Anzahl_Antriebe_3))
			Call XML_Schreiben(writer, "H24", CStr(.intermittierende_Betriebsweise_3))
			
			Call XML_Schreiben(writer, "H25", CStr(.Luftheizung_Art_4))
			Call XML_Schreiben(writer, "H26", CStr(.Regelguete_4))
			Call XML_Schreiben(writer, "H27", CStr(.Anzahl_Antriebe_4))
			
			Call XML_Schreiben(writer, "H28", CStr(.Hallenheizung_Art_5))
			Call XML_Schreiben(writer, "H29", CStr(.Regelung_Art_5))
			' Numeric fields such as this height go through CStr with the current culture. For
			' example, 2.5 is written as "2,5" under a German culture and as "2.5" under an
			' English one.
			Call XML_Schreiben(writer, "H30", CStr(.Raumhoehe_5))
			Call XML_Schreiben(writer, "H31", CStr(.Hallenheizung_System_5))
			Call XML_Schreiben(writer, "H32", CStr(.Anordnung_Luftauslaesse_5))
			Call XML_Schreiben(writer, "H33", CStr(.Luftverteilung_Art_5))
			Call XML_Schreiben(writer, "H34", CStr(.indirektes_System_Art_5))
			Call XML_Schreiben(writer, "H35", CStr(.direktes_System_Art_5))
			Call XML_Schreiben(writer, "H36", CStr(.Waermestrahlers_Art_5))
			Call XML_Schreiben(writer, "H37", CStr(.Fussbodenheizung_Art_5))
			
			Call XML_Schreiben(writer, "H38", CStr(.Antriebe_Art_1))
			Call XML_Schreiben(writer, "H39", CStr(.Anzahl_Ventilatoren_1))
			Call XML_Schreiben(writer, "H40", CStr(.Anzahl_Pumpen_1))
			Call XML_Schreiben(writer, "H41", CStr(.Antriebe_Art_2))
			Call XML_Schreiben(writer, "H42", CStr(.Anzahl_Ventilatoren_2))
			Call XML_Schreiben(writer, "H43", CStr(.Anzahl_Pumpen_2))
			Call XML_Schreiben(writer, "H44", CStr(.Antriebe_Art_3))
			Call XML_Schreiben(writer, "H45", CStr(.Anzahl_Ventilatoren_3))
			Call XML_Schreiben(writer, "H46", CStr(.Anzahl_Pumpen_3))
			Call XML_Schreiben(writer, "H47", CStr(.Antriebe_Art_4))
			Call XML_Schreiben(writer, "H48", CStr(.Anzahl_Ventilatoren_4))
			Call XML_Schreiben(writer, "H49", CStr(.Anzahl_Pumpen_4))
			Call XML_Schreiben(writer, "H50", CStr(.Anzahl_Geraete_5))
			
			' The code numbers have gaps: H59, H64, H68, H76, H86, H90 to H92 and H141 to H149 are
			' never written. A new field needs a code that does not appear anywhere in this list.
			Call XML_Schreiben(writer, "H51", CStr(.Netzform))
			Call XML_Schreiben(writer, "H52", CStr(.Verteilleitungen))
			Call XML_Schreiben(writer, "H53", CStr(.Strangleitungen))
			Call XML_Schreiben(writer, "H54", CStr(.Anbindeleitungen))
			Call XML_Schreiben(writer, "H55", CStr(.Auslegung_Heizungspumpe))
			Call XML_Schreiben(writer, "H56", CStr(.Pumpenregelung))
			Call XML_Schreiben(writer, "H57", CStr(.Pumpenmanagement))
			Call XML_Schreiben(writer, "H58", CStr(.Ueberstromventiele_vorhanden))
			
			Call XML_Schreiben(writer, "H60", CStr(.intermittierende_Betriebsweise))
			Call XML_Schreiben(writer, "H61", CStr(.Wasserinhalt_kleiner_150))
			Call XML_Schreiben(writer, "H62", CStr(.Speicher_selber_Raum))
			Call XML_Schreiben(writer, "H63", CStr(.Speicher_Zone))
			
			Call XML_Schreiben(writer, "H65", CStr(.Auswahl_Auslegungstemperaturen))
			' Temperatures are written as they are held in the record, with no rounding or unit
			' added. The same culture-dependent decimal separator applies to them.
			Call XML_Schreiben(writer, "H66", CStr(.Vorlauftemperatur))
			Call XML_Schreiben(writer, "H67", CStr(.Ruecklauftemperatur))
			
			Call XML_Schreiben(writer, "H69", CStr(.Erzeuger_Typ))
			Call XML_Schreiben(writer, "H70", CStr(.Erzeuger_Energietraeger))
			Call XML_Schreiben(writer, "H71", CStr(.Erzeuger_Zone))
			Call XML_Schreiben(writer, "H72", CStr(.Referenzanlage))
			Call XML_Schreiben(writer, "H73", CStr(.Verteilleitungen_Zone))
			Call XML_Schreiben(writer, "H74", CStr(.Erzeuger_Fernwaerme_Hausstation))
			Call XML_Schreiben(writer, "H75", CStr(.Erzeuger_Fernwaerme_Daemmklasse))
			
			Call XML_Schreiben(writer, "H77", CStr(.Geblaeseunterstuetzte_Feuerung))
			Call XML_Schreiben(writer, "H78", CStr(.hydraulischer_Abgleich_Auswahl))
			
			Call XML_Schreiben(writer, "H79", CStr(.WP_Art_Beheizung))
			Call XML_Schreiben(writer, "H80", CStr(.WP_Heizgrenztemperatur))
			Call XML_Schreiben(writer, "H81", CStr(.WP_Baujahr))
			Call XML_Schreiben(writer, "H82", CStr(.WP_Warmeverteilsystem))
			Call XML_Schreiben(writer, "H83", CStr(.WP_Eigenschaften_Flaechenheizung))
			Call XML_Schreiben(writer, "H84", CStr(.WP_Verlegeabstand))
			Call XML_Schreiben(writer, "H85", CStr(.WP_Wassergehalt))
			' H86 is skipped between H85 and H87, so the heat-pump group is not numbered
			' continuously.
			Call XML_Schreiben(writer, "H87", CStr(.WP_Betriebsmodus))
			Call XML_Schreiben(writer, "H88", CStr(.WP_Bivalenztemperatur))
			Call XML_Schreiben(writer, "H89", CStr(.WP_Abschalttemperatur))
			
			Call XML_Schreiben(writer, "H93", CStr(.Waermemengenzaehler_vorhanden))
			Call XML_Schreiben(writer, "H94", CStr(.Strangamaturen_vorhanden))
			Call XML_Schreiben(writer, "H95", CStr(.intermittierende_Betriebsweise_Art))
			Call XML_Schreiben(writer, "H96", CStr(.Speicher_Typ))
			Call XML_Schreiben(writer, "H97", CStr(.Kesselregulierung))
			Call XML_Schreiben(writer, "H98", CStr(.gleicher_Erzeuger_wie_Trinkwarmwasser))
			Call XML_Schreiben(writer, "H99", CStr(.WP_EVU_Abschaltzeit))
			
			Call XML_Schreiben(writer, "H100", CStr(.Solar_Anlagengroesse))
			Call XML_Schreiben(writer, "H101", CStr(.Solar_Neigung))
			Call XML_Schreiben(writer, "H102", CStr(.Solar_Ausrichtung))
			Call XML_Schreiben(writer, "H103", CStr(.Solar_Kollektortyp))
			Call XML_Schreiben(writer, "H104", CStr(.Solar_Baujahr))
			
			Call XML_Schreiben(writer, "H105", CStr(.Verteilung_Art_Berechnung))
			Call XML_Schreiben(writer, "H106", CStr(.Verteilung_Gruppe_Berechnung))
			
			Call XML_Schreiben(writer, "H107", CStr(.Erzeuger_Fernwaerme_Hausuebergabestation))
			Call XML_Schreiben(writer, "H108", CStr(.Erzeuger_Fernwaerme_Vorlauftemperaturregelung))
			
			Call XML_Schreiben(writer, "H109", CStr(.Solar_Anlagenart))
			
			Call XML_Schreiben(writer, "H110", CStr(.Einzelraumregelsystem_1))
			Call XML_Schreiben(writer, "H111", CStr(.Zertifizierte_Produkte_1))
			Call XML_Schreiben(writer, "H112", CStr(.erhoehte_Strahlung_1))
			
			Call XML_Schreiben(writer, "H113", CStr(.Einzelraumregelsystem_2))
			Call XML_Schreiben(writer, "H114", CStr(.Zertifizierte_Produkte_2))
			Call XML_Schreiben(writer, "H115", CStr(.erhoehte_Strahlung_2))
			
			Call XML_Schreiben(writer, "H116", CStr(.hydraulischer_Abgleich_Ein_Rohr_System))
			Call XML_Schreiben(writer, "H117", CStr(.hydraulischer_Abgleich_Zwei_Rohr_System))
			Call XML_Schreiben(writer, "H118", CStr(.hydraulischer_Anzahl_Heizkoerper))
			
			Call XML_Schreiben(writer, "H119", CStr(.Zertifizierte_Produkte_5))
			Call XML_Schreiben(writer, "H120", CStr(.Hilfsenergie_System_5))
			Call XML_Schreiben(writer, "H121", CStr(.Hilfsenergie_Art_System_dezentral_5))
			Call XML_Schreiben(writer, "H122", CStr(.Hilfsenergie_Art_System_zentral_5))
			
			Call XML_Schreiben(writer, "H123", CStr(.WP_Heizleistung_Aktiv))
			Call XML_Schreiben(writer, "H124", CStr(.WP_Heizleistung))
			
			Call XML_Schreiben(writer, "H125", CStr(.Zu_Abluft_vorhanden_1))
			Call XML_Schreiben(writer, "H126", CStr(.Induktionsgeraete_vorhanden_1))
			Call XML_Schreiben(writer, "H127", CStr(.Zu_Abluft_vorhanden_2))
			
			Call XML_Schreiben(writer, "H128", CStr(.WP_Berechnungsart))
			Call XML_Schreiben(writer, "H129", CStr(.WP_Regelung))
			
			' H140 is written here, between H130 and H131. Codes therefore appear in the file in
			' call order and not in numeric order, and anything scanning for them should not rely
			' on ascending numbers.
			Call XML_Schreiben(writer, "H130", CStr(.WP_Baujahr_2026_Luft_Wasser))
			Call XML_Schreiben(writer, "H140", CStr(.WP_Baujahr_2026_alle_anderen))
			
			' The four EE2024 solar fields take codes H131 to H134. The matching generator fields
			' follow as H135 to H139, one code each.
			Call XML_Schreiben(writer, "H131", CStr(.EE2024_Aktiv_Solaranlage))
			Call XML_Schreiben(writer, "H132", CStr(.EE2024_Heizwaermeerzeuger_Solaranlage))
			Call XML_Schreiben(writer, "H133", CStr(.EE2024_Energietraeger_Solaranlage))
			Call XML_Schreiben(writer, "H134", CStr(.EE2024_Zuordnung_Solaranlage))
			
			Call XML_Schreiben(writer, "H135", CStr(.EE2024_Aktiv_Waermeerzeuger))
			Call XML_Schreiben(writer, "H136", CStr(.EE2024_Heizwaermeerzeuger_Waermeerzeuger))
			Call XML_Schreiben(writer, "H137", CStr(.EE2024_Energietraeger_Waermeerzeuger))
			Call XML_Schreiben(writer, "H138", CStr(.EE2024_Energietraeger_Anteil_Waermeerzeuger))
			Call XML_Schreiben(writer, "H139", CStr(.EE2024_Zuordnung_Waermeerzeuger))
			
			Call XML_Schreiben(writer, "H150", CStr(.Energieeffizienzindex_Pumpe_EEI))
			' This value is passed without CStr, unlike every other field. With Option Strict Off,
			' any conversion to the string parameter of XML_Schreiben happens implicitly.
			Call XML_Schreiben(writer, "H151", .Energieeffizienzindex_Pumpe_EEI_Wert)
			
			
			'End Heizung
			writer.WriteEndElement()
		End With
		'End Root
		writer.WriteEndElement()
		' WriteEndDocument closes any elements still open. Both explicit WriteEndElement calls
		' come first so that the heating element sits inside Versorgung.
		writer.WriteEndDocument()
		' Close flushes the buffered output to disk and releases the file. Until this line runs,
		' the file can be incomplete and stays locked by the writer.
		writer.Close()
	End Sub
	
	
End Module
