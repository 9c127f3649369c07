Imports System.Math

Partial Module Modul_Speichern_Laden

    ''' <summary>
    ''' Applies one saved record to the single-zone model: UnterTyp picks the record group,
    ''' LaufendeNr picks the field and Wert holds the text to convert. Each call sets at most one
    ''' field.
    ''' </summary>
    Private Sub Datensatz_Lesen_Ein_Zonen_Modell(Wert As String, LaufendeNr As Single, SchichtNr As Single, UnterTyp As String, BauteilNr As Single)

        ' Nothing here resets the model first. A field with no record in the file keeps the value
        ' it held before loading, and a repeated record number overwrites the earlier one.
        With VB_Einzonengebaeude

            ' Only the general group "00" is read; any other UnterTyp leaves the model unchanged.
            Select Case UnterTyp

                ' Every record this sub stores has UnterTyp "00". Field numbers inside it run from
                ' 1 to 300 with gaps, and nested detail objects are addressed by ranges such as 80
                ' to 91, 110 to 111 and 127 to 147.
                Case "00"   'Allgemein

                    ' LaufendeNr is a Single compared against whole numbers. A fractional number,
                    ' or one with no Case here such as 73 to 75, is skipped without error.
                    Select Case LaufendeNr
                        ' Text fields such as Bezeichnung and Bemerkung (record 23) take Wert
                        ' unchanged, so they accept any content, including an empty string,
                        ' without throwing.
                        Case 1 : .Bezeichnung = Wert
                        ' CBool accepts "True"/"False" or a number, where any nonzero value gives
                        ' True. Other text, including an empty string, raises InvalidCastException
                        ' out of this sub.
                        Case 2 : .Aktiv = CBool(Wert)
                        ' Area and volume values go through XML_Laden_Single, while selection
                        ' numbers such as records 7 and 8 use CSng, so which conversion a text
                        ' meets depends only on its record number.
                        Case 3 : .Bruttoflaeche = XML_Laden_Single(Wert)
                        Case 4 : .Bruttovolumen = XML_Laden_Single(Wert)
                        Case 5 : .Lueftungsvolumen = XML_Laden_Single(Wert)
                        Case 6 : .Flaeche_Volumen_durch_Raum = CBool(Wert)          ' Flaechen und Volumen durch Raumverknüpung bestimmt
                        ' CSng and CInt read the text with the current culture's decimal
                        ' separator. They throw InvalidCastException on empty or non-numeric text,
                        ' which propagates to the caller.
                        Case 7 : .Nutzungsprofil_Normal_Nr = CSng(Wert)
                        ' Bauart (record 8) and Bauart_Wert (record 9) are separate fields read
                        ' with different conversions; loading one does not set the other.
                        Case 8 : .Bauart = CSng(Wert)
                        Case 9 : .Bauart_Wert = XML_Laden_Single(Wert)
                        ' Records 10 to 13 give the zone's dimensions. Records 99 to 101 hold a
                        ' parallel set for Laenge_San, Hoehe_San and Geschosse_San, with no width
                        ' counterpart.
                        Case 10 : .Laenge = XML_Laden_Single(Wert)
                        Case 11 : .Breite = XML_Laden_Single(Wert)
                        Case 12 : .Hoehe = XML_Laden_Single(Wert)
                        Case 13 : .Geschosse = XML_Laden_Single(Wert)
                        ' Records 14 and 15 use CSng, so fractional numbers are kept rather than
                        ' rounded as in the CInt records 57, 58 and 102.
                        Case 14 : .Nachtabschaltung_Nutzungstage = CSng(Wert)
                        Case 15 : .Nachtabschaltung_Nicht_Nutzungstage = CSng(Wert)
                        ' Slot 0 of the hot-water list comes from this record; slots 1 to 4 come
                        ' from records 150 to 153.
                        Case 16 : .Warmwasser_Nr(0) = CSng(Wert)
                        ' Slot 0 of the heating list comes from this record; slots 1 to 4 come
                        ' from records 160 to 163.
                        Case 17 : .Heizung_Nr(0) = CSng(Wert)
                        ' Unlike hot water and heating, these five system numbers (records 18 to
                        ' 22) hold a single value each rather than a five-slot list.
                        Case 18 : .Luftaufbereitung_Nr = CSng(Wert)
                        Case 19 : .Beleuchtung_Nr = CSng(Wert)
                        Case 20 : .Klima_Nr = CSng(Wert)
                        Case 21 : .KWK_Nr = CSng(Wert)
                        Case 22 : .Wohnungslueftung_Nr = CSng(Wert)
                        Case 23 : .Bemerkung = Wert
                        Case 24 : .Mindestaussenluftvolumenstrom = XML_Laden_Single(Wert)
                        Case 25 : .Personenbelegung = XML_Laden_Single(Wert)
                        Case 26 : .Fensterlueftung_Art = XML_Laden_Single(Wert)
                        ' Records 27 to 31 mix three conversions: flags go through CBool, classes
                        ' through CSng and the airtightness value through XML_Laden_Single.
                        Case 27 : .Fassaden_Wind = CBool(Wert)
                        Case 28 : .Windabschirmungsklasse = CSng(Wert)
                        Case 29 : .Dichtheitspruefung_erfolgt = CBool(Wert)
                        Case 30 : .Einstufung_der_Dichtheit = CSng(Wert)
                        Case 31 : .Einstufung_der_Dichtheit_Wert = XML_Laden_Single(Wert)
                        ' Records 32 to 35 describe air exchange. Luftaustausch_Zone is a CSng
                        ' number, and nothing here checks its range.
                        Case 32 : .Luftaustausch_vorhanden = CBool(Wert)
                        Case 33 : .Luftaustausch_Zone = CSng(Wert)
                        Case 34 : .Luftaustausch_Zuluftvolumen_Wert = XML_Laden_Single(Wert)
                        Case 35 : .Luftaustausch_Abluftvolumen_Wert = XML_Laden_Single(Wert)
                        Case 36 : .Sohlenumfang = XML_Laden_Single(Wert)
                        Case 37 : .RichtwerteWW_Nutzung = XML_Laden_Single(Wert)
                        Case 38 : .RichtwerteWW_Bezug = XML_Laden_Single(Wert)
                        Case 39 : .Waermezufuhr = XML_Laden_Single(Wert)
                        Case 40 : .Anzahl_Personen = XML_Laden_Single(Wert)
                        Case 41 : .Konditonierung = XML_Laden_Single(Wert)
                        ' WE switches for the systems sit in two separate ranges, 42 to 44 and 69
                        ' to 72. Record 45 is already taken, so a new switch needs its own unused
                        ' number rather than the next one after 44.
                        Case 42 : .Luftaufbereitung_WE_eingeschaltet = CBool(Wert)
                        Case 43 : .Beleuchtung_WE_eingeschaltet = CBool(Wert)
                        Case 44 : .Klima_WE_eingeschaltet = CBool(Wert)
                        ' Records 45 to 53 come in three triples, for persons, devices and
                        ' Stofftransport. In each triple the first is the Normal flag, the second
                        ' the WE flag and the third the WE value, e.g. 49 is Geraete_WE and 50 its
                        ' value.
                        Case 45 : .Berechnung_Aktiv_Personen_Normal = CBool(Wert)
                        Case 46 : .Berechnung_Aktiv_Personen_WE = CBool(Wert)
                        Case 47 : .Berechnung_Aktiv_Personen_WE_Wert = XML_Laden_Single(Wert)
                        Case 48 : .Berechnung_Aktiv_Geraete_Normal = CBool(Wert)
                        Case 49 : .Berechnung_Aktiv_Geraete_WE = CBool(Wert)
                        Case 50 : .Berechnung_Aktiv_Geraete_WE_Wert = XML_Laden_Single(Wert)
                        Case 51 : .Berechnung_Aktiv_Stofftransport_Normal = CBool(Wert)
                        Case 52 : .Berechnung_Aktiv_Stofftransport_WE = CBool(Wert)
                        Case 53 : .Berechnung_Aktiv_Stofftransport_WE_Wert = XML_Laden_Single(Wert)
                        ' Nutzungsprofil_WE_Nr (record 54) is the WE counterpart of
                        ' Nutzungsprofil_Normal_Nr from record 7 and is read the same way with
                        ' CSng.
                        Case 54 : .Nutzungsprofil_WE_Nr = CSng(Wert)
                        ' Three floor areas arrive separately: Nettoflaeche (55), Nutzflaeche (59)
                        ' and Nettoflaeche_je_Wohneinheit (61). None is derived from another while
                        ' loading.
                        Case 55 : .Nettoflaeche = XML_Laden_Single(Wert)
                        Case 56 : .Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE = CBool(Wert)
                        ' CInt rounds a tie to the nearest even integer, so "2.5" is stored as 2
                        ' and "3.5" as 4.
                        Case 57 : .Aussenluftdurchlaesse_vorhanden = CInt(Wert)
                        Case 58 : .Nutzungsbedingter_Mindestaußenluftwechsel = CInt(Wert)
                        Case 59 : .Nutzflaeche = XML_Laden_Single(Wert)
                        ' Anzahl_Wohneinheiten uses CSng, so a fractional count loads unchanged.
                        Case 60 : .Anzahl_Wohneinheiten = CSng(Wert)
                        Case 61 : .Nettoflaeche_je_Wohneinheit = XML_Laden_Single(Wert)
                        Case 62 : .RichtwerteWW_Menge_Nutzungsbezug = XML_Laden_Single(Wert)
                        Case 63 : .Raum_Solltemperatur = XML_Laden_Single(Wert)
                        ' Records 64 to 67 come as flag-then-area pairs. The area is stored even
                        ' when its flag reads False.
                        Case 64 : .Serverraum_vorhanden = CBool(Wert)
                        Case 65 : .Serverraum_Flaeche = XML_Laden_Single(Wert)
                        Case 66 : .Gewerberaum_vorhanden = CBool(Wert)
                        Case 67 : .Gewerberaum_Flaeche = XML_Laden_Single(Wert)
                        Case 68 : .Nutzungsbezogen_Wert = XML_Laden_Single(Wert)
                        Case 69 : .Heizung_WE_eingeschaltet = CBool(Wert)
                        Case 70 : .Wohnungslueftung_WE_eingeschaltet = CBool(Wert)
                        Case 71 : .Warmwasser_WE_eingeschaltet = CBool(Wert)
                        Case 72 : .KWK_WE_eingeschaltet = CBool(Wert)
                        ' Besides 73 to 75, records 78 and 79 also have no Case, so 77 is followed
                        ' directly by 80.
                        Case 76 : .RichtwerteWW_Bezugsflaeche_Aktiv = CBool(Wert)
                        Case 77 : .RichtwerteWW_Bezugsflaeche = XML_Laden_Single(Wert)
                        ' Heizung_Detailwerte uses four triples in the order Steig-, Strang-,
                        ' Anbindeleitung: lengths 80 to 82, their flags 83 to 85, U-values 86 to
                        ' 88 and their flags 89 to 91. Each flag number is its value number plus
                        ' 3, e.g. 87 pairs with 90.
                        Case 80 : .Heizung_Detailwerte.Laenge_Steigleitung = XML_Laden_Single(Wert)
                        Case 81 : .Heizung_Detailwerte.Laenge_Strangleitung = XML_Laden_Single(Wert)
                        Case 82 : .Heizung_Detailwerte.Laenge_Anbindeleitung = XML_Laden_Single(Wert)
                        Case 83 : .Heizung_Detailwerte.Laenge_Steigleitung_Aktiv = CBool(Wert)
                        Case 84 : .Heizung_Detailwerte.Laenge_Strangleitung_Aktiv = CBool(Wert)
                        Case 85 : .Heizung_Detailwerte.Laenge_Anbindeleitung_Aktiv = CBool(Wert)
                        Case 86 : .Heizung_Detailwerte.UWert_Steigleitung = XML_Laden_Single(Wert)
                        Case 87 : .Heizung_Detailwerte.UWert_Strangleitung = XML_Laden_Single(Wert)
                        Case 88 : .Heizung_Detailwerte.UWert_Anbindeleitung = XML_Laden_Single(Wert)
                        Case 89 : .Heizung_Detailwerte.UWert_Steigleitung_Aktiv = CBool(Wert)
                        Case 90 : .Heizung_Detailwerte.UWert_Strangleitung_Aktiv = CBool(Wert)
                        Case 91 : .Heizung_Detailwerte.UWert_Anbindeleitung_Aktiv = CBool(Wert)
                        ' Record 92 sits between heating detail records but sets a field of the
                        ' zone itself. Record 94 has no Case.
                        Case 92 : .Wochenendnutzung = CBool(Wert)
                        Case 93 : .Heizung_Detailwerte.Uebergabe_nicht_vorhanden_Aktiv = CBool(Wert)
                        Case 95 : .Max_2WE_beh_Keller = CBool(Wert)
                        Case 96 : .Flaechen_Volumen_nach_EnEV = CBool(Wert)
                        Case 97 : .Anteil_mitbenutzte_Flaeche_aktiv = CBool(Wert)
                        Case 98 : .Nettoflaeche_San = XML_Laden_Single(Wert)
                        Case 99 : .Laenge_San = XML_Laden_Single(Wert)
                        Case 100 : .Hoehe_San = XML_Laden_Single(Wert)
                        Case 101 : .Geschosse_San = XML_Laden_Single(Wert)
                        Case 102 : .Gebaeudeautomation = CInt(Wert)                                                         ' Nummer der Gebäudeautomation

                        ' Klima_Detailwerte has one value and its flag, with the value first at
                        ' 110 and the flag at 111. This is the reverse of the lighting records,
                        ' where the flag comes first.
                        Case 110 : .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis = XML_Laden_Single(Wert)
                        Case 111 : .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis_Aktiv = CBool(Wert)

                        ' The lighting detail records put each flag before its values: 127
                        ' precedes 128 and 129, 130 precedes the months 131 to 142, and 145
                        ' precedes 146. Record 147 has no flag.
                        Case 127 : .Beleuchtung_Detailwerte.Tageslichtbereich_Aktiv = CBool(Wert)
                        Case 128 : .Beleuchtung_Detailwerte.Tageslichtbereich_ATL = XML_Laden_Single(Wert)
                        Case 129 : .Beleuchtung_Detailwerte.Tageslichtbereich_AKTL = XML_Laden_Single(Wert)
                        Case 130 : .Beleuchtung_Detailwerte.Nutzenergiebedarf_Aktiv = CBool(Wert)
                        ' Records 131 to 142 hold the twelve monthly values in calendar order:
                        ' month number = LaufendeNr - 130, e.g. record 136 is June.
                        Case 131 : .Beleuchtung_Detailwerte.Nutzenergiebedarf.Januar = XML_Laden_Single(Wert)
                        Case 132 : .Beleuchtung_Detailwerte.Nutzenergiebedarf.Februar = XML_Laden_Single(Wert)
                        Case 133 : .Beleuchtung_Detailwerte.Nutzenergiebedarf.Maerz = XML_Laden_Single(Wert)
                        Case 134 : .Beleuchtung_Detailwerte.Nutzenergiebedarf.April = XML_Laden_Single(Wert)
                        Case 135 : .Beleuchtung_Detailwerte.Nutzenergiebedarf.Mai = XML_Laden_Single(Wert)
                        Case 136 : .Beleuchtung_Detailwerte.Nutzenergiebedarf.Juni = XML_Laden_Single(Wert)
                        Case 137 : .Beleuchtung_Detailwerte.Nutzenergiebedarf.Juli = XML_Laden_Single(Wert)
                        Case 138 : .Beleuchtung_Detailwerte.Nutzenergiebedarf.August = XML_Laden_Single(Wert)
                        Case 139 : .Beleuchtung_Detailwerte.Nutzenergiebedarf.September = XML_Laden_Single(Wert)
                        Case 140 : .Beleuchtung_Detailwerte.Nutzenergiebedarf.Oktober = XML_Laden_Single(Wert)
                        Case 141 : .Beleuchtung_Detailwerte.Nutzenergiebedarf.November = XML_Laden_Single(Wert)
                        Case 142 : .Beleuchtung_Detailwerte.Nutzenergiebedarf.Dezember = XML_Laden_Single(Wert)
                        Case 145 : .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor_Aktiv = CBool(Wert)
                        Case 146 : .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor = XML_Laden_Single(Wert)
                        Case 147 : .Beleuchtung_Detailwerte.Beleuchtungskontrollsystemfaktor = XML_Laden_Single(Wert)
                        ' Index = LaufendeNr - 149, e.g. record 152 fills Warmwasser_Nr(3).
                        Case 150 : .Warmwasser_Nr(1) = CSng(Wert)
                        Case 151 : .Warmwasser_Nr(2) = CSng(Wert)
                        Case 152 : .Warmwasser_Nr(3) = CSng(Wert)
                        Case 153 : .Warmwasser_Nr(4) = CSng(Wert)
                        ' Shares cover all five slots including slot 0: index = LaufendeNr - 154,
                        ' so record 154 pairs with the hot-water number from record 16.
                        Case 154 : .Warmwasser_Anteil(0) = XML_Laden_Single(Wert)
                        ' Nothing here checks that the five shares fit together, for example that
                        ' they sum to a whole, or that a share has a matching number in
                        ' Warmwasser_Nr.
                        Case 155 : .Warmwasser_Anteil(1) = XML_Laden_Single(Wert)
                        Case 156 : .Warmwasser_Anteil(2) = XML_Laden_Single(Wert)
                        Case 157 : .Warmwasser_Anteil(3) = XML_Laden_Single(Wert)
                        Case 158 : .Warmwasser_Anteil(4) = XML_Laden_Single(Wert)
                        ' Index = LaufendeNr - 159, e.g. record 160 fills Heizung_Nr(1).
                        Case 160 : .Heizung_Nr(1) = CSng(Wert)
                        Case 161 : .Heizung_Nr(2) = CSng(Wert)
                        Case 162 : .Heizung_Nr(3) = CSng(Wert)
                        Case 163 : .Heizung_Nr(4) = CSng(Wert)
                        ' Index = LaufendeNr - 164, so record 164 pairs with the heating number
                        ' from record 17 and record 168 fills Heizung_Anteil(4).
                        Case 164 : .Heizung_Anteil(0) = XML_Laden_Single(Wert)
                        Case 165 : .Heizung_Anteil(1) = XML_Laden_Single(Wert)
                        Case 166 : .Heizung_Anteil(2) = XML_Laden_Single(Wert)
                        Case 167 : .Heizung_Anteil(3) = XML_Laden_Single(Wert)
                        Case 168 : .Heizung_Anteil(4) = XML_Laden_Single(Wert)
                        Case 170
                        Case 171
                        Case 172
                        Case 173
                        ' In each block of ten from 170 to 198, only the record ending in 4 stores
                        ' anything: 174 for lighting, 184 for air handling and 194 for climate.
                        ' The others are matched and ignored, and 179, 189 and 199 have no Case at
                        ' all, so any of them loads without effect.
                        Case 174 : .Beleuchtung_Anteil = XML_Laden_Single(Wert)
                        Case 175
                        Case 176
                        Case 177
                        Case 178
                        Case 180
                        Case 181
                        Case 182
                        Case 183
                        Case 184 : .Luftaufbereitung_Anteil = XML_Laden_Single(Wert)
                        Case 185
                        Case 186
                        Case 187
                        Case 188
                        Case 190
                        Case 191
                        Case 192
                        Case 193
                        Case 194 : .Klima_Anteil = XML_Laden_Single(Wert)
                        Case 195
                        Case 196
                        Case 197
                        Case 198
                        ' Record 300 is the only number above 198 that is read, and the only field
                        ' of the DIN13370 object set here.
                        Case 300 : .DIN13370.DIN13370_Aktiv = CBool(Wert)
                    End Select


            End Select

        End With

    End Sub

End Module
