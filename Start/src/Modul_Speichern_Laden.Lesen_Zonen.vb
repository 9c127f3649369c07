' Restores one stored field of a building zone while a file is loaded: each call gets a single
' value string plus numbers that say which zone and which field it belongs to, and writes it into
' the entry of VB_Zonen addressed by BauteilNr. UnterTyp picks a record group, and only group "00"
' is mapped; inside it LaufendeNr picks the target field. Text fields take the string as is, flags
' go through CBool, whole-number selectors through CSng or CInt, and quantities through
' XML_Laden_Single. Since each call writes exactly one field, a zone is rebuilt by calling this
' once per stored record, and the zone entry must already exist before the first call.
Imports DLL_Structure.Class_Structure
Imports Steuerelement_Grafik_EPass.Class_EPass
Imports Steuerelement_Grafik_EPass.EPass_Steuerung
Imports Steuerelement_Grafik_Anlage.Class_Anlage
Imports Glaserdiagramm.Class_Glaser
Imports Infragistics.Win.UltraWinDock
Imports C1.Win.C1FlexGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinExplorerBar
Imports DLL_18599.Class_Main_18599
Imports DLL_6946.Class_Main_6946
Imports DLL_4108.Class_Hauptmodul_4108
Imports DLL_Lock.Class_Lock
Imports System.Reflection
Imports System.IO.Compression


Partial Module Modul_Speichern_Laden

    ''' <summary>
    ''' LaufendeNr and BauteilNr arrive as Single, and Select Case compares exactly, so a fractional
    ''' number such as 7.5 matches no Case and the value is dropped without error.
    ''' </summary>
    Private Sub Datensatz_Lesen_Zonen(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String,
                                ByVal BauteilNr As Single)
        ' All assignments go through this With block and change the zone entry for BauteilNr
        ' directly; if a file repeats a number for the same zone, the later record overwrites the
        ' earlier value, so the order of distinct numbers does not matter but the last duplicate
        ' wins.
        With VB_Zonen(BauteilNr)
            ' Any UnterTyp other than "00" passes both Select blocks and leaves the zone
            ' unchanged; the match is an exact string comparison, so "0" or " 00" is ignored too.
            Select Case UnterTyp
                Case "00"
                    ' Numbers with no Case, for example 64 to 68, 73 to 75, 78, 79 or 94, are
                    ' skipped silently, so the fields they might have named keep whatever value
                    ' the zone entry already held.
                    Select Case LaufendeNr
                        Case 1
                            ' Bezeichnung here and Bemerkung at 23 are the only fields that take
                            ' the raw string without conversion, so only these two cannot throw on
                            ' malformed text.
                            .Bezeichnung = Wert
                        Case 2
                            ' CBool on a string accepts True or False in any letter case and also
                            ' numeric text, where "0" gives False and "1" or any other nonzero
                            ' number gives True; an empty or other string throws
                            ' InvalidCastException and ends this call.
                            .Aktiv = CBool(Wert)
                        Case 3
                            .Bruttoflaeche = XML_Laden_Single(Wert)
                        Case 4
                            .Bruttovolumen = XML_Laden_Single(Wert)
                        Case 5
                            .Lueftungsvolumen = XML_Laden_Single(Wert)
                        Case 6
                            .Flaeche_Volumen_durch_Raum = CBool(Wert)
                        ' CSng parses with the current culture's decimal separator. A value
                        ' written as "1.5" can therefore read differently or fail on a system that
                        ' uses a comma, so it reads only whole-number selectors here. Fractional
                        ' values go through XML_Laden_Single instead.
                        Case 7
                            .Nutzungsprofil_Normal_Nr = CSng(Wert)
                        Case 8
                            .Bauart = CSng(Wert)
                        ' Fields ending in _Wert hold a quantity read through XML_Laden_Single
                        ' next to a selector or flag read with CSng or CBool, in the pairs 8 and
                        ' 9, 30 and 31, 46 and 47, 49 and 50, 52 and 53.
                        Case 9
                            .Bauart_Wert = XML_Laden_Single(Wert)
                        Case 10
                            .Laenge = XML_Laden_Single(Wert)
                        Case 11
                            .Breite = XML_Laden_Single(Wert)
                        Case 12
                            .Hoehe = XML_Laden_Single(Wert)
                        Case 13
                            .Geschosse = XML_Laden_Single(Wert)
                        ' CInt also parses with the current culture and rounds halves to the
                        ' nearest even integer, so where the period is the decimal separator "2.5"
                        ' gives 2 and "3.5" gives 4.
                        Case 14
                            .Nachtabschaltung_Nutzungstage = CSng(Wert)
                        Case 15
                            .Nachtabschaltung_Nicht_Nutzungstage = CSng(Wert)
                        Case 16
                            ' The first hot-water entry is stored at 16 among the early fields,
                            ' while entries 1 to 4 follow at 150 to 153 and the shares for indices
                            ' 0 to 4 at 154 to 158, so Warmwasser_Nr and Warmwasser_Anteil are
                            ' filled over the same indices 0 to 4.
                            .Warmwasser_Nr(0) = CSng(Wert)
                        Case 17
                            ' Heating uses the same split as hot water: index 0 of Heizung_Nr
                            ' comes from 17, indices 1 to 4 from 160 to 163, and Heizung_Anteil 0
                            ' to 4 from 164 to 168.
                            .Heizung_Nr(0) = CSng(Wert)
                        Case 18
                            .Luftaufbereitung_Nr = CSng(Wert)
                        Case 19
                            .Beleuchtung_Nr = CSng(Wert)
                        Case 20
                            .Klima_Nr = CSng(Wert)
                        Case 21
                            .KWK_Nr = CSng(Wert)
                        Case 22
                            .Wohnungslueftung_Nr = CSng(Wert)
                        Case 23
                            .Bemerkung = Wert
                        Case 24
                            .Mindestaussenluftvolumenstrom = XML_Laden_Single(Wert)
                        Case 25
                            .Personenbelegung = XML_Laden_Single(Wert)
                        Case 26
                            .Fensterlueftung_Art = CSng(Wert)
                        Case 27
                            .Fassaden_Wind = CBool(Wert)
                        Case 28
                            .Windabschirmungsklasse = CSng(Wert)
                        Case 29
                            .Dichtheitspruefung_erfolgt = CBool(Wert)
                        Case 30
                            .Einstufung_der_Dichtheit = CSng(Wert)
                        Case 31
                            .Einstufung_der_Dichtheit_Wert = XML_Laden_Single(Wert)
                        Case 32
                            .Luftaustausch_vorhanden = CBool(Wert)
                        Case 33
                            .Luftaustausch_Zone = CSng(Wert)
                        Case 34
                            .Luftaustausch_Zuluftvolumen_Wert = XML_Laden_Single(Wert)
                        Case 35
                            .Luftaustausch_Abluftvolumen_Wert = XML_Laden_Single(Wert)
                        Case 36
                            .Sohlenumfang = XML_Laden_Single(Wert)
                        Case 37
                            .RichtwerteWW_Nutzung = XML_Laden_Single(Wert)
                        Case 38
                            .RichtwerteWW_Bezug = XML_Laden_Single(Wert)
                        Case 39
                            .Waermezufuhr = XML_Laden_Single(Wert)
                        Case 40
                            .Anzahl_Personen = XML_Laden_Single(Wert)
                        Case 41
                            .Konditonierung = CSng(Wert)
                        Case 42
                            .Luftaufbereitung_WE_eingeschaltet = CBool(Wert)
                        Case 43
                            .Beleuchtung_WE_eingeschaltet = CBool(Wert)
                        Case 44
                            .Klima_WE_eingeschaltet = CBool(Wert)
                        Case 45
                            .Berechnung_Aktiv_Personen_Normal = CBool(Wert)
                        Case 46
                            .Berechnung_Aktiv_Personen_WE = CBool(Wert)
                        Case 47
                            .Berechnung_Aktiv_Personen_WE_Wert = XML_Laden_Single(Wert)
                        Case 48
                            .Berechnung_Aktiv_Geraete_Normal = CBool(Wert)
                        Case 49
                            .Berechnung_Aktiv_Geraete_WE = CBool(Wert)
                        Case 50
                            .Berechnung_Aktiv_Geraete_WE_Wert = XML_Laden_Single(Wert)
                        Case 51
                            .Berechnung_Aktiv_Stofftransport_Normal = CBool(Wert)
                        Case 52
                            .Berechnung_Aktiv_Stofftransport_WE = CBool(Wert)
                        Case 53
                            .Berechnung_Aktiv_Stofftransport_WE_Wert = XML_Laden_Single(Wert)
                        Case 54
                            .Nutzungsprofil_WE_Nr = CSng(Wert)
                        Case 55
                            .Nettoflaeche = XML_Laden_Single(Wert)
                        Case 56
                            .Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE = CBool(Wert)
                        Case 57
                            .Aussenluftdurchlaesse_vorhanden = CInt(Wert)
                        Case 58
                            .Nutzungsbedingter_Mindestaußenluftwechsel = CInt(Wert)
                        Case 59
                            .Nutzflaeche = XML_Laden_Single(Wert)
                        Case 60
                            .Anzahl_Wohneinheiten = XML_Laden_Single(Wert)
                        Case 61
                            .Nettoflaeche_je_Wohneinheit = XML_Laden_Single(Wert)
                        Case 62
                            .RichtwerteWW_Menge_Nutzungsbezug = XML_Laden_Single(Wert)
                        Case 63
                            .Raum_Solltemperatur = XML_Laden_Single(Wert)
                        ' After 63 the numbering jumps to 69; the WE switches at 69 to 72 complete
                        ' the set begun by the three at 42 to 44.
                        Case 69
                            .Heizung_WE_eingeschaltet = CBool(Wert)
                        Case 70
                            .Wohnungslueftung_WE_eingeschaltet = CBool(Wert)
                        Case 71
                            .Warmwasser_WE_eingeschaltet = CBool(Wert)
                        Case 72
                            .KWK_WE_eingeschaltet = CBool(Wert)
                        Case 76
                            .RichtwerteWW_Bezugsflaeche_Aktiv = CBool(Wert)
                        Case 77
                            .RichtwerteWW_Bezugsflaeche = XML_Laden_Single(Wert)
                        ' Numbers 80 to 93 fill Heizung_Detailwerte except 92, which goes to the
                        ' zone itself: lengths at 80 to 82 with their Aktiv flags at 83 to 85,
                        ' U-values at 86 to 88 with their flags at 89 to 91, so each flag sits at
                        ' its value's number plus 3, for example Laenge_Strangleitung at 81 and
                        ' its flag at 84.
                        Case 80
                            .Heizung_Detailwerte.Laenge_Steigleitung = XML_Laden_Single(Wert)
                        Case 81
                            .Heizung_Detailwerte.Laenge_Strangleitung = XML_Laden_Single(Wert)
                        Case 82
                            .Heizung_Detailwerte.Laenge_Anbindeleitung = XML_Laden_Single(Wert)
                        Case 83
                            .Heizung_Detailwerte.Laenge_Steigleitung_Aktiv = CBool(Wert)
                        Case 84
                            .Heizung_Detailwerte.Laenge_Strangleitung_Aktiv = CBool(Wert)
                        Case 85
                            .Heizung_Detailwerte.Laenge_Anbindeleitung_Aktiv = CBool(Wert)
                        Case 86
                            .Heizung_Detailwerte.UWert_Steigleitung = XML_Laden_Single(Wert)
                        Case 87
                            .Heizung_Detailwerte.UWert_Strangleitung = XML_Laden_Single(Wert)
                        Case 88
                            .Heizung_Detailwerte.UWert_Anbindeleitung = XML_Laden_Single(Wert)
                        Case 89
                            .Heizung_Detailwerte.UWert_Steigleitung_Aktiv = CBool(Wert)
                        Case 90
                            .Heizung_Detailwerte.UWert_Strangleitung_Aktiv = CBool(Wert)
                        Case 91
                            .Heizung_Detailwerte.UWert_Anbindeleitung_Aktiv = CBool(Wert)
                        Case 92
                            .Wochenendnutzung = CBool(Wert)
                        Case 93
                            .Heizung_Detailwerte.Uebergabe_nicht_vorhanden_Aktiv = CBool(Wert)
                        Case 95
                            .Max_2WE_beh_Keller = CBool(Wert)
                        Case 96
                            .Flaechen_Volumen_nach_EnEV = CBool(Wert)
                        Case 97
                            .Anteil_mitbenutzte_Flaeche_aktiv = CBool(Wert)
                        ' The _San fields at 98 to 101 are a second set parallel to Nettoflaeche,
                        ' Laenge, Hoehe and Geschosse, read the same way through XML_Laden_Single.
                        Case 98
                            .Nettoflaeche_San = XML_Laden_Single(Wert)
                        Case 99
                            .Laenge_San = XML_Laden_Single(Wert)
                        Case 100
                            .Hoehe_San = XML_Laden_Single(Wert)
                        Case 101
                            .Geschosse_San = XML_Laden_Single(Wert)
                        Case 102
                            .Gebaeudeautomation = CInt(Wert)
                        ' Only two Klima_Detailwerte fields are read, the length at 110 and its
                        ' Aktiv flag at 111.
                        Case 110
                            .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis = XML_Laden_Single(Wert)
                        Case 111
                            .Klima_Detailwerte.Laenge_Kaltwasserverteilkreis_Aktiv = CBool(Wert)
                        ' Numbers 127 to 147 fill Beleuchtung_Detailwerte, and each group there
                        ' opens with its Aktiv flag: the daylight area at 127 with its two values
                        ' at 128 and 129, the monthly demand at 130, the supply factor at 145 with
                        ' its value at 146.
                        Case 127
                            .Beleuchtung_Detailwerte.Tageslichtbereich_Aktiv = CBool(Wert)
                        Case 128
                            .Beleuchtung_Detailwerte.Tageslichtbereich_ATL = XML_Laden_Single(Wert)
                        Case 129
                            .Beleuchtung_Detailwerte.Tageslichtbereich_AKTL = XML_Laden_Single(Wert)
                        Case 130
                            .Beleuchtung_Detailwerte.Nutzenergiebedarf_Aktiv = CBool(Wert)
                        ' The twelve monthly demand values run in calendar order, so the month is
                        ' the number minus 130: 131 is Januar, 136 Juni and 142 Dezember.
                        Case 131
                            .Beleuchtung_Detailwerte.Nutzenergiebedarf.Januar = XML_Laden_Single(Wert)
                        Case 132
                            .Beleuchtung_Detailwerte.Nutzenergiebedarf.Februar = XML_Laden_Single(Wert)
                        Case 133
                            .Beleuchtung_Detailwerte.Nutzenergiebedarf.Maerz = XML_Laden_Single(Wert)
                        Case 134
                            .Beleuchtung_Detailwerte.Nutzenergiebedarf.April = XML_Laden_Single(Wert)
                        Case 135
                            .Beleuchtung_Detailwerte.Nutzenergiebedarf.Mai = XML_Laden_Single(Wert)
                        Case 136
                            .Beleuchtung_Detailwerte.Nutzenergiebedarf.Juni = XML_Laden_Single(Wert)
                        Case 137
                            .Beleuchtung_Detailwerte.Nutzenergiebedarf.Juli = XML_Laden_Single(Wert)
                        Case 138
                            .Beleuchtung_Detailwerte.Nutzenergiebedarf.August = XML_Laden_Single(Wert)
                        Case 139
                            .Beleuchtung_Detailwerte.Nutzenergiebedarf.September = XML_Laden_Single(Wert)
                        Case 140
                            .Beleuchtung_Detailwerte.Nutzenergiebedarf.Oktober = XML_Laden_Single(Wert)
                        Case 141
                            .Beleuchtung_Detailwerte.Nutzenergiebedarf.November = XML_Laden_Single(Wert)
                        Case 142
                            .Beleuchtung_Detailwerte.Nutzenergiebedarf.Dezember = XML_Laden_Single(Wert)
                        Case 145
                            .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor_Aktiv = CBool(Wert)
                        Case 146
                            .Beleuchtung_Detailwerte.Tageslichtversorgungsfaktor = XML_Laden_Single(Wert)
                        Case 147
                            .Beleuchtung_Detailwerte.Beleuchtungskontrollsystemfaktor = XML_Laden_Single(Wert)
                        ' Hot-water entries 1 to 4 are read with CSng like entry 0 at 16, so all
                        ' five selectors follow the same culture rule.
                        Case 150
                            .Warmwasser_Nr(1) = CSng(Wert)
                        Case 151
                            .Warmwasser_Nr(2) = CSng(Wert)
                        Case 152
                            .Warmwasser_Nr(3) = CSng(Wert)
                        Case 153
                            .Warmwasser_Nr(4) = CSng(Wert)
                        Case 154
                            .Warmwasser_Anteil(0) = XML_Laden_Single(Wert)
                        Case 155
                            .Warmwasser_Anteil(1) = XML_Laden_Single(Wert)
                        Case 156
                            .Warmwasser_Anteil(2) = XML_Laden_Single(Wert)
                        Case 157
                            .Warmwasser_Anteil(3) = XML_Laden_Single(Wert)
                        Case 158
                            .Warmwasser_Anteil(4) = XML_Laden_Single(Wert)
                        Case 160
                            .Heizung_Nr(1) = CSng(Wert)
                        Case 161
                            .Heizung_Nr(2) = CSng(Wert)
                        Case 162
                            .Heizung_Nr(3) = CSng(Wert)
                        Case 163
                            .Heizung_Nr(4) = CSng(Wert)
                        Case 164
                            .Heizung_Anteil(0) = XML_Laden_Single(Wert)
                        Case 165
                            .Heizung_Anteil(1) = XML_Laden_Single(Wert)
                        Case 166
                            .Heizung_Anteil(2) = XML_Laden_Single(Wert)
                        Case 167
                            .Heizung_Anteil(3) = XML_Laden_Single(Wert)
                        Case 168
                            .Heizung_Anteil(4) = XML_Laden_Single(Wert)
                        ' In Visual Basic a Case with no body matches and does nothing, so records
                        ' 170 to 173 are accepted and discarded; only 174, which is the block
                        ' start plus 4 just as Heizung_Anteil(0) is at 164, is kept, in the single
                        ' field Beleuchtung_Anteil.
                        Case 170
                        Case 171
                        Case 172
                        Case 173
                        Case 174
                            .Beleuchtung_Anteil = XML_Laden_Single(Wert)
                        ' Records 175 to 178 are consumed without effect, so lighting keeps one
                        ' share instead of the five that heating and hot water keep.
                        Case 175
                        Case 176
                        Case 177
                        Case 178
                        ' The block from 180 repeats the lighting layout: 180 to 183 and 185 to
                        ' 188 match and do nothing, and only 184 is stored, as
                        ' Luftaufbereitung_Anteil.
                        Case 180
                        Case 181
                        Case 182
                        Case 183
                        Case 184
                            .Luftaufbereitung_Anteil = XML_Laden_Single(Wert)
                        Case 185
                        Case 186
                        Case 187
                        Case 188
                        ' The block from 190 follows the same pattern again: 194 becomes
                        ' Klima_Anteil, while 190 to 193 and 195 to 198 are accepted and dropped.
                        Case 190
                        Case 191
                        Case 192
                        Case 193
                        Case 194
                            .Klima_Anteil = XML_Laden_Single(Wert)
                        Case 195
                        Case 196
                        Case 197
                        Case 198
                        ' 300 is the only number above 198 that is mapped; it writes into the
                        ' nested DIN13370 member rather than a field of the zone itself, so a file
                        ' carrying it sets only DIN13370_Aktiv.
                        Case 300
                            .DIN13370.DIN13370_Aktiv = CBool(Wert)
                    End Select
            End Select
        End With
    End Sub

End Module
