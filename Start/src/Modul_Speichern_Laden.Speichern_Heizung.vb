Imports Microsoft.VisualBasic.CompilerServices
Imports System.Security.Cryptography
Imports System.Xml


Partial Module Modul_Speichern_Laden


#Region "Daten-Speichern"
    ''' <summary>
    ''' Writes heating system WertZZ of VB_Heizung as one XML element with one keyed entry per
    ''' setting, each written through XML_Schreiben. Each key has the form
    ''' "HZ-&lt;index&gt;-00-00-&lt;field number&gt;-x". A system with an empty Bezeichnung writes
    ''' nothing, not even an empty element.
    ''' </summary>
    Private Sub Daten_Speichern_Heizung(ByVal WertZZ As Single, ByVal Xw As XmlTextWriter)

        ' Holds the prefix that starts every key this method writes. It is a local, set afresh on
        ' each call, so nothing carries over from one system to the next.
        Dim ReadWriteString As String


        ' Every key below starts with this value and a hyphen. Changing it renames the keys of
        ' every system at once, while the element name and the Nr attribute stay as they are.
        ReadWriteString = "HZ"' erste Komponente !!!

        ' The same WertZZ both selects the entry in VB_Heizung and goes into every key, so the
        ' written index always matches the slot the values come from.
        With VB_Heizung(WertZZ)
            ' The name is the only test of whether this slot is written. All other settings of an
            ' unnamed system are left out, whatever they hold.
            If .Bezeichnung <> "" Then
                ' The element name comes from the current language setting and so differs between
                ' languages. The Nr attribute and the keys are built the same way whatever the
                ' language.
                Xw.WriteStartElement(MySprache(My.Settings.Beschriftung_Heizung))
                ' CStr turns the Single index into text using the current culture. A whole number
                ' converts plainly, so 3 gives "3".
                Xw.WriteAttributeString("Nr", CStr(WertZZ))
                ' Field number 00 stores the index itself as its value, so the index appears in
                ' the Nr attribute, in every key and in this entry. For WertZZ = 3 this gives the
                ' key "HZ-3-00-00-00-x" with the value "3".
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-00" & "-x", CStr(WertZZ))
                ' Every key is built from the same fixed parts, and only the field number changes
                ' from line to line. For system 3 this one is "HZ-3-00-00-01-x". Two lines must
                ' never share a field number, or the same key is written twice inside one element.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-01" & "-x", .Bezeichnung)
                ' From here each setting passes through CStr, which formats with the current
                ' culture. A Boolean becomes "True" or "False" in any culture. A fractional number
                ' takes the culture's decimal separator, so the same value is saved as "1.5" on
                ' one system and "1,5" on another.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-02" & "-x", CStr(.Aktiv))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-03" & "-x", CStr(.Verteilung_vorhanden))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-04" & "-x", CStr(.Speicher_vorhanden))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-05" & "-x", CStr(.Solaranlage_vorhanden))
                ' Uebergabe_Typ at 06 comes before the numbered groups. The suffixes _1 to _5 that
                ' follow mark five groups of settings, each on its own run of field numbers.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-06" & "-x", CStr(.Uebergabe_Typ))
                ' Group _1 runs from 07 to 12. Its last four fields are the drive count, drive
                ' type, fan count and pump count. Groups _2, _3 and _4 end with the same four
                ' fields.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-07" & "-x", CStr(.Heizkreisanordnung_1))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-08" & "-x", CStr(.Regelung_Art_1))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-09" & "-x", CStr(.Anzahl_Antriebe_1))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-10" & "-x", CStr(.Antriebe_Art_1))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-11" & "-x", CStr(.Anzahl_Ventilatoren_1))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-12" & "-x", CStr(.Anzahl_Pumpen_1))
                ' Group _2 runs from 13 to 21. It keeps two control settings, one for water at 15
                ' and one for electric at 16, before its shared four-field tail at 18 to 21.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-13" & "-x", CStr(.Waermetraegermedium_2))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-14" & "-x", CStr(.Flaechenheizung_System_2))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-15" & "-x", CStr(.Regelung_Art_Wasser_2))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-16" & "-x", CStr(.Regelung_Art_Elektro_2))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-17" & "-x", CStr(.Daemmung_Art_2))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-18" & "-x", CStr(.Anzahl_Antriebe_2))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-19" & "-x", CStr(.Antriebe_Art_2))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-20" & "-x", CStr(.Anzahl_Ventilatoren_2))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-21" & "-x", CStr(.Anzahl_Pumpen_2))
                ' Group _3 runs from 22 to 29. Like group _2, it keeps two control settings, here
                ' for direct heating at 24 and storage heating at 25.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-22" & "-x", CStr(.Heizkreisanordnung_3))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-23" & "-x", CStr(.Elektroheizung_Art_3))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-24" & "-x", CStr(.Regelung_Art_Direktheizung_3))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-25" & "-x", CStr(.Regelung_Art_Speicherheizung_3))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-26" & "-x", CStr(.Anzahl_Antriebe_3))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-27" & "-x", CStr(.Antriebe_Art_3))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-28" & "-x", CStr(.Anzahl_Ventilatoren_3))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-29" & "-x", CStr(.Anzahl_Pumpen_3))
                ' Field numbers are keys, not positions. Number 30 is never written, and neither
                ' are 45 to 47, 55 to 59, 67, 71, 78, 86, 96, 100 to 102 or 151 to 159. Changing a
                ' number that is already used changes the key under which that setting is written.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-31" & "-x", CStr(.Luftheizung_Art_4))
                ' Group _4 is the shortest, 31 to 36. It starts two numbers after group _3 ends
                ' because 30 is skipped.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-32" & "-x", CStr(.Regelguete_4))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-33" & "-x", CStr(.Anzahl_Antriebe_4))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-34" & "-x", CStr(.Antriebe_Art_4))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-35" & "-x", CStr(.Anzahl_Ventilatoren_4))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-36" & "-x", CStr(.Anzahl_Pumpen_4))
                ' Group _5 runs from 37 to 44 and goes on at 48 to 50, so 45 to 47 fall inside the
                ' group without being used. More _5 settings sit much later, at 129 to 132.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-37" & "-x", CStr(.Hallenheizung_Art_5))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-38" & "-x", CStr(.Raumhoehe_5))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-39" & "-x", CStr(.Hallenheizung_System_5))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-40" & "-x", CStr(.Anordnung_Luftauslaesse_5))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-41" & "-x", CStr(.Luftverteilung_Art_5))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-42" & "-x", CStr(.indirektes_System_Art_5))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-43" & "-x", CStr(.direktes_System_Art_5))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-44" & "-x", CStr(.Anzahl_Geraete_5))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-48" & "-x", CStr(.Waermestrahlers_Art_5))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-49" & "-x", CStr(.Fussbodenheizung_Art_5))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-50" & "-x", CStr(.Regelung_Art_5))

                ' Numbers 51 to 53 hold the intermittent operation setting for groups _1 to _3. A
                ' setting of the same name without a suffix is written at 68, and a related type
                ' setting at 105.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-51" & "-x", CStr(.intermittierende_Betriebsweise_1))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-52" & "-x", CStr(.intermittierende_Betriebsweise_2))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-53" & "-x", CStr(.intermittierende_Betriebsweise_3))
                ' An excess temperature setting is written only for group _1, at 54. No other
                ' group has one here.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-54" & "-x", CStr(.Uebertemperatur_1))

                ' Numbers 60 to 66 cover the distribution network: layout, the three pipe kinds,
                ' pump sizing, pump control and overflow valves. Number 67 is left out, so the run
                ' goes on at 68.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-60" & "-x", CStr(.Netzform))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-61" & "-x", CStr(.Verteilleitungen))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-62" & "-x", CStr(.Strangleitungen))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-63" & "-x", CStr(.Anbindeleitungen))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-64" & "-x", CStr(.Auslegung_Heizungspumpe))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-65" & "-x", CStr(.Pumpenregelung))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-66" & "-x", CStr(.Ueberstromventiele_vorhanden))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-68" & "-x", CStr(.intermittierende_Betriebsweise))
                ' Wasserinhalt_kleiner_150 and Speicher_selber_Raum close this run at 69 and 70,
                ' and 71 is skipped after them.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-69" & "-x", CStr(.Wasserinhalt_kleiner_150))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-70" & "-x", CStr(.Speicher_selber_Raum))

                ' Numbers 72 to 76 start with Uebergabe_vorhanden, then the choice of design
                ' temperatures with its flow and return values at 74 and 75.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-72" & "-x", CStr(.Uebergabe_vorhanden))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-73" & "-x", CStr(.Auswahl_Auslegungstemperaturen))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-74" & "-x", CStr(.Vorlauftemperatur))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-75" & "-x", CStr(.Ruecklauftemperatur))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-76" & "-x", CStr(.Pumpenmanagement))

                ' Speicher_Zone at 77, Erzeuger_Zone at 81 and Verteilleitungen_Zone at 83 each
                ' hold a zone link for one part of the system. They are spread among the generator
                ' settings rather than kept in a run of their own.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-77" & "-x", CStr(.Speicher_Zone))
                ' Number 78 is skipped between the storage zone and the generator type.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-79" & "-x", CStr(.Erzeuger_Typ))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-80" & "-x", CStr(.Erzeuger_Energietraeger))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-81" & "-x", CStr(.Erzeuger_Zone))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-82" & "-x", CStr(.Referenzanlage))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-83" & "-x", CStr(.Verteilleitungen_Zone))
                ' The district heating settings are split. Station and insulation class are at 84
                ' and 85 here, and the transfer station and flow temperature control are at 117
                ' and 118.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-84" & "-x", CStr(.Erzeuger_Fernwaerme_Hausstation))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-85" & "-x", CStr(.Erzeuger_Fernwaerme_Daemmklasse))
                ' Number 86 is skipped, so 87 follows 85.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-87" & "-x", CStr(.Geblaeseunterstuetzte_Feuerung))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-88" & "-x", CStr(.hydraulischer_Abgleich_Auswahl))
                ' Heat pump settings run from 89 to 99 with 96 skipped. More heat pump keys sit at
                ' 109, 133, 134, 138 to 140 and 150, so this run does not hold all of them.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-89" & "-x", CStr(.WP_Art_Beheizung))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-90" & "-x", CStr(.WP_Heizgrenztemperatur))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-91" & "-x", CStr(.WP_Baujahr))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-92" & "-x", CStr(.WP_Warmeverteilsystem))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-93" & "-x", CStr(.WP_Eigenschaften_Flaechenheizung))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-94" & "-x", CStr(.WP_Verlegeabstand))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-95" & "-x", CStr(.WP_Wassergehalt))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-97" & "-x", CStr(.WP_Betriebsmodus))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-98" & "-x", CStr(.WP_Bivalenztemperatur))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-99" & "-x", CStr(.WP_Abschalttemperatur))
                ' From here the field numbers have three digits with no padding, so
                ' "HZ-3-00-00-103-x" follows "HZ-3-00-00-99-x". Only the numbers below 10 carry a
                ' leading zero.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-103" & "-x", CStr(.Waermemengenzaehler_vorhanden))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-104" & "-x", CStr(.Strangamaturen_vorhanden))
                ' intermittierende_Betriebsweise_Art at 105 is the fifth key of that setting
                ' family, after 51 to 53 and 68.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-105" & "-x", CStr(.intermittierende_Betriebsweise_Art))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-106" & "-x", CStr(.Speicher_Typ))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-107" & "-x", CStr(.Kesselregulierung))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-108" & "-x", CStr(.gleicher_Erzeuger_wie_Trinkwarmwasser))
                ' WP_EVU_Abschaltzeit at 109 is a heat pump setting placed among the storage and
                ' solar entries, away from the main heat pump run.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-109" & "-x", CStr(.WP_EVU_Abschaltzeit))
                ' Numbers 110 to 114 hold the solar settings. The solar system type follows on its
                ' own at 119, after the two district heating entries.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-110" & "-x", CStr(.Solar_Anlagengroesse))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-111" & "-x", CStr(.Solar_Neigung))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-112" & "-x", CStr(.Solar_Ausrichtung))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-113" & "-x", CStr(.Solar_Kollektortyp))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-114" & "-x", CStr(.Solar_Baujahr))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-115" & "-x", CStr(.Verteilung_Art_Berechnung))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-116" & "-x", CStr(.Verteilung_Gruppe_Berechnung))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-117" & "-x", CStr(.Erzeuger_Fernwaerme_Hausuebergabestation))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-118" & "-x", CStr(.Erzeuger_Fernwaerme_Vorlauftemperaturregelung))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-119" & "-x", CStr(.Solar_Anlagenart))
                ' Numbers 120 to 125 repeat three settings for group _1 and then group _2: room
                ' control system, certified products and increased radiation. A group _3 version
                ' would need new numbers, because 126 is already taken.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-120" & "-x", CStr(.Einzelraumregelsystem_1))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-121" & "-x", CStr(.Zertifizierte_Produkte_1))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-122" & "-x", CStr(.erhoehte_Strahlung_1))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-123" & "-x", CStr(.Einzelraumregelsystem_2))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-124" & "-x", CStr(.Zertifizierte_Produkte_2))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-125" & "-x", CStr(.erhoehte_Strahlung_2))
                ' Numbers 126 to 128 add to the hydraulic balancing choice at 88. They hold the
                ' one-pipe setting, the two-pipe setting and the radiator count.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-126" & "-x", CStr(.hydraulischer_Abgleich_Ein_Rohr_System))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-127" & "-x", CStr(.hydraulischer_Abgleich_Zwei_Rohr_System))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-128" & "-x", CStr(.hydraulischer_Anzahl_Heizkoerper))
                ' Numbers 129 to 132 carry the late group _5 settings: certified products, then
                ' auxiliary energy with a decentral and a central variant.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-129" & "-x", CStr(.Zertifizierte_Produkte_5))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-130" & "-x", CStr(.Hilfsenergie_System_5))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-131" & "-x", CStr(.Hilfsenergie_Art_System_dezentral_5))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-132" & "-x", CStr(.Hilfsenergie_Art_System_zentral_5))
                ' Numbers 133 and 134 form a flag and value pair for the heat pump heating power.
                ' Both are written for every named system, whatever the flag holds.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-133" & "-x", CStr(.WP_Heizleistung_Aktiv))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-134" & "-x", CStr(.WP_Heizleistung))
                ' Numbers 135 to 137 hold supply and exhaust air presence for groups _1 and _2.
                ' Induction units are written only for group _1, at 136.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-135" & "-x", CStr(.Zu_Abluft_vorhanden_1))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-136" & "-x", CStr(.Induktionsgeraete_vorhanden_1))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-137" & "-x", CStr(.Zu_Abluft_vorhanden_2))

                ' Numbers 138 to 140 go on with the heat pump entries. The two build-year entries
                ' end up on 140 and 150, and the EE2024 block sits between them in number order.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-138" & "-x", CStr(.WP_Berechnungsart))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-139" & "-x", CStr(.WP_Regelung))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-140" & "-x", CStr(.WP_Baujahr_2026_Luft_Wasser))
                ' Number 150 is written right after 140 and ahead of 141 to 149, so the writing
                ' order does not follow the key numbers. Check any new number against this line as
                ' well as against the blocks below.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-150" & "-x", CStr(.WP_Baujahr_2026_alle_anderen))


                ' Numbers 141 to 149 form one block for the EE2024 solar and generator entries.
                ' Since 150 is already used above, this block cannot grow past 149 without a
                ' clash.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-141" & "-x", CStr(.EE2024_Aktiv_Solaranlage))
                ' The solar sub-block has its flag at 141, then its generator, energy carrier and
                ' assignment at 142 to 144.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-142" & "-x", CStr(.EE2024_Heizwaermeerzeuger_Solaranlage))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-143" & "-x", CStr(.EE2024_Energietraeger_Solaranlage))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-144" & "-x", CStr(.EE2024_Zuordnung_Solaranlage))
                ' The generator sub-block from 145 follows the solar layout but adds an energy
                ' carrier share at 148, so it uses five numbers instead of four.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-145" & "-x", CStr(.EE2024_Aktiv_Waermeerzeuger))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-146" & "-x", CStr(.EE2024_Heizwaermeerzeuger_Waermeerzeuger))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-147" & "-x", CStr(.EE2024_Energietraeger_Waermeerzeuger))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-148" & "-x", CStr(.EE2024_Energietraeger_Anteil_Waermeerzeuger))
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-149" & "-x", CStr(.EE2024_Zuordnung_Waermeerzeuger))

                ' Numbers 160 and 161 hold the pump energy efficiency index entries. The gap from
                ' 151 to 159 before them is not written here.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-160" & "-x", CStr(.Energieeffizienzindex_Pumpe_EEI))
                ' The value at 161 is written whatever 160 holds, like every other setting of a
                ' named system.
                XML_Schreiben(Xw, ReadWriteString & "-" & CStr(WertZZ) & "-00" & "-00" & "-161" & "-x", CStr(.Energieeffizienzindex_Pumpe_EEI_Wert))


                ' Closes the element opened above for this system. It sits inside the same If as
                ' the start, so the writer's nesting stays balanced whether or not the system is
                ' written.
                Xw.WriteEndElement() 'Heizung
            End If

        End With

    End Sub
#End Region

End Module
