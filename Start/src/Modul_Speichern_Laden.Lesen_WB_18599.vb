Imports combit
Imports combit.ListLabel27
Imports Infragistics.Win
Imports DLL_Structure
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Reflection
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Math

Partial Module Modul_Speichern_Laden
    ''' <summary>
    ''' Puts one saved value into VB_Wohnbau_18599. The field number LaufendeNr alone picks the
    ''' target, so fields missing from the saved data keep whatever the object already held.
    ''' </summary>
    Private Sub Datensatz_Lesen_WB_18599(Wert As String, LaufendeNr As Single, SchichtNr As Single, UnterTyp As String, BauteilNr As Single)

        ' Only subtype "00" is read here. A value with any other subtype passes through without
        ' changing anything.
        Select Case UnterTyp

            ' The subtype has to be exactly the text "00". A value saved as "0" or "01" never
            ' reaches the With block, so none of the field numbers below apply to it.
            Case "00"
                ' Every field lands on the one object VB_Wohnbau_18599 rather than on an array
                ' element picked by BauteilNr, so unlike the component readers there is no index
                ' here that can fall outside an array's bounds.
                With VB_Wohnbau_18599
                    ' LaufendeNr is a Single compared against whole numbers, so only integral
                    ' field numbers can match. Numbers with no Case below, such as 73–75, 78–79,
                    ' 94, 103–149 and 199–299, are dropped without error.
                    Select Case LaufendeNr
                        Case 1
                            .Bezeichnung = Wert
                        Case 2
                            ' Where a property is not a String, the text is converted on
                            ' assignment. Text that cannot be converted raises
                            ' InvalidCastException, which ends this call with that property
                            ' unchanged and leaves fields loaded by earlier calls as they are.
                            .Aktiv = Wert
                        Case 3
                            ' Numeric fields go through XML_Laden_Single. The other fields take
                            ' the stored text as is and leave any conversion to the property's own
                            ' type.
                            .Bruttoflaeche = XML_Laden_Single(Wert)
                        Case 4
                            .Bruttovolumen = XML_Laden_Single(Wert)
                        Case 5
                            .Lueftungsvolumen = XML_Laden_Single(Wert)
                        Case 6
                            .Flaeche_Volumen_durch_Raum = Wert
                        Case 7
                            .Nutzungsprofil_Normal_Nr = Wert
                        Case 8
                            .Bauart = Wert
                        Case 9
                            ' Bauart at 8 and Bauart_Wert at 9 arrive as separate records, and
                            ' nothing here checks that the number agrees with the chosen text. The
                            ' same holds for Einstufung_der_Dichtheit at 30 and its value at 31.
                            .Bauart_Wert = XML_Laden_Single(Wert)
                        Case 10
                            .Laenge = XML_Laden_Single(Wert)
                        Case 11
                            .Breite = XML_Laden_Single(Wert)
                        Case 12
                            .Hoehe = XML_Laden_Single(Wert)
                        Case 13
                            .Geschosse = XML_Laden_Single(Wert)
                        Case 14
                            .Nachtabschaltung_Nutzungstage = Wert
                        Case 15
                            .Nachtabschaltung_Nicht_Nutzungstage = Wert
                        Case 16
                            ' Hot-water slot 0 comes from field 16 and slots 1 to 4 from 150–153.
                            ' The shares for slots 0 to 4 follow at 154–158, so both ranges must
                            ' stay aligned by index.
                            .Warmwasser_Nr(0) = Wert
                        Case 17
                            ' Heating uses the same layout: slot 0 here, slots 1 to 4 at 160–163,
                            ' and shares for slots 0 to 4 at 164–168.
                            .Heizung_Nr(0) = Wert
                        Case 18
                            ' Fields 18 to 22 each fill a single Nr property with no slot index,
                            ' unlike Warmwasser_Nr and Heizung_Nr at 16 and 17.
                            .Luftaufbereitung_Nr = Wert
                        Case 19
                            .Beleuchtung_Nr = Wert
                        Case 20
                            .Klima_Nr = Wert
                        Case 21
                            .KWK_Nr = Wert
                        Case 22
                            .Wohnungslueftung_Nr = Wert
                        Case 23
                            .Bemerkung = Wert
                        Case 24
                            .Mindestaussenluftvolumenstrom = XML_Laden_Single(Wert)
                        Case 25
                            .Personenbelegung = XML_Laden_Single(Wert)
                        Case 26
                            .Fensterlueftung_Art = Wert
                        Case 27
                            .Fassaden_Wind = Wert
                        Case 28
                            .Windabschirmungsklasse = Wert
                        Case 29
                            .Dichtheitspruefung_erfolgt = Wert
                        Case 30
                            .Einstufung_der_Dichtheit = Wert
                        Case 31
                            .Einstufung_der_Dichtheit_Wert = XML_Laden_Single(Wert)
                        Case 32
                            ' Fields 32 to 35 form one group. Field 32 is the Luftaustausch flag
                            ' and 33 its zone as text, both unconverted, while the supply and
                            ' exhaust values at 34 and 35 go through XML_Laden_Single.
                            .Luftaustausch_vorhanden = Wert
                        Case 33
                            .Luftaustausch_Zone = Wert
                        Case 34
                            .Luftaustausch_Zuluftvolumen_Wert = XML_Laden_Single(Wert)
                        Case 35
                            .Luftaustausch_Abluftvolumen_Wert = XML_Laden_Single(Wert)
                        Case 36
                            .Sohlenumfang = XML_Laden_Single(Wert)
                        Case 37
                            ' The RichtwerteWW_ values are spread over fields 37, 38, 62, 76 and
                            ' 77, so a change to that group has to cover all five numbers.
                            .RichtwerteWW_Nutzung = XML_Laden_Single(Wert)
                        Case 38
                            .RichtwerteWW_Bezug = XML_Laden_Single(Wert)
                        Case 39
                            .Waermezufuhr = XML_Laden_Single(Wert)
                        Case 40
                            .Anzahl_Personen = XML_Laden_Single(Wert)
                        Case 41
                            .Konditonierung = Wert
                        Case 42
                            ' The _WE_eingeschaltet flags sit in two ranges, 42 to 44 and 69 to
                            ' 72. A new flag needs a number that no Case in this Select already
                            ' matches.
                            .Luftaufbereitung_WE_eingeschaltet = Wert
                        Case 43
                            .Beleuchtung_WE_eingeschaltet = Wert
                        Case 44
                            .Klima_WE_eingeschaltet = Wert
                        Case 45
                            ' Fields 45 to 53 come in triples of Normal flag, WE flag and WE
                            ' value: 45 to 47 for Personen, 48 to 50 for Geraete, and 51 to 53 for
                            ' Stofftransport. For example, 50 is the third of the Geraete triple
                            ' and sets Berechnung_Aktiv_Geraete_WE_Wert through XML_Laden_Single.
                            .Berechnung_Aktiv_Personen_Normal = Wert
                        Case 46
                            .Berechnung_Aktiv_Personen_WE = Wert
                        Case 47
                            .Berechnung_Aktiv_Personen_WE_Wert = XML_Laden_Single(Wert)
                        Case 48
                            .Berechnung_Aktiv_Geraete_Normal = Wert
                        Case 49
                            .Berechnung_Aktiv_Geraete_WE = Wert
                        Case 50
                            .Berechnung_Aktiv_Geraete_WE_Wert = XML_Laden_Single(Wert)
                        Case 51
                            .Berechnung_Aktiv_Stofftransport_Normal = Wert
                        Case 52
                            .Berechnung_Aktiv_Stofftransport_WE = Wert
                        Case 53
                            .Berechnung_Aktiv_Stofftransport_WE_Wert = XML_Laden_Single(Wert)
                        Case 54
                            .Nutzungsprofil_WE_Nr = Wert
                        Case 55
                            .Nettoflaeche = XML_Laden_Single(Wert)
                        Case 56
                            .Berechnung_Aktiv_Mindestaussenluftvolumenstrom_WE = Wert
                        Case 57
                            .Aussenluftdurchlaesse_vorhanden = Wert
                        Case 58
                            .Nutzungsbedingter_Mindestaußenluftwechsel = Wert
                        Case 59
                            .Nutzflaeche = XML_Laden_Single(Wert)
                        Case 60
                            ' Unlike Anzahl_Personen at 40, this count is not passed through
                            ' XML_Laden_Single. It relies on the property's own conversion of the
                            ' text.
                            .Anzahl_Wohneinheiten = Wert
                        Case 61
                            .Nettoflaeche_je_Wohneinheit = XML_Laden_Single(Wert)
                        Case 62
                            .RichtwerteWW_Menge_Nutzungsbezug = XML_Laden_Single(Wert)
                        Case 63
                            .Raum_Solltemperatur = XML_Laden_Single(Wert)
                        Case 64
                            ' Fields 64 to 67 are two flag-and-area pairs: 64 and 65 for
                            ' Serverraum, and 66 and 67 for Gewerberaum. Only the areas are
                            ' converted with XML_Laden_Single.
                            .Serverraum_vorhanden = Wert
                        Case 65
                            .Serverraum_Flaeche = XML_Laden_Single(Wert)
                        Case 66
                            .Gewerberaum_vorhanden = Wert
                        Case 67
                            .Gewerberaum_Flaeche = XML_Laden_Single(Wert)
                        Case 68
                            .Nutzungsbezogen_Wert = XML_Laden_Single(Wert)
                        Case 69
                            .Heizung_WE_eingeschaltet = Wert
                        Case 70
                            .Wohnungslueftung_WE_eingeschaltet = Wert
                        Case 71
                            .Warmwasser_WE_eingeschaltet = Wert
                        Case 72
                            .KWK_WE_eingeschaltet = Wert
                        ' Field 76 is the flag and 77 the value for RichtwerteWW_Bezugsflaeche,
                        ' and each is loaded on its own record.
                        Case 76
                            .RichtwerteWW_Bezugsflaeche_Aktiv = Wert
                        Case 77
                            .RichtwerteWW_Bezugsflaeche = XML_Laden_Single(Wert)
                        Case 80
                            ' Detail values come in pairs three numbers apart. Each length (80–82)
                            ' has its Aktiv flag at 83–85, and each U-value (86–88) has its flag
                            ' at 89–91. For example, 81 sets Laenge_Strangleitung and 84 sets its
                            ' Aktiv flag.
                            .Heizung_Detailwerte.Laenge_Steigleitung = XML_Laden_Single(Wert)
                        Case 81
                            .Heizung_Detailwerte.Laenge_Strangleitung = XML_Laden_Single(Wert)
                        Case 82
                            .Heizung_Detailwerte.Laenge_Anbindeleitung = XML_Laden_Single(Wert)
                        Case 83
                            .Heizung_Detailwerte.Laenge_Steigleitung_Aktiv = Wert
                        Case 84
                            .Heizung_Detailwerte.Laenge_Strangleitung_Aktiv = Wert
                        Case 85
                            .Heizung_Detailwerte.Laenge_Anbindeleitung_Aktiv = Wert
                        Case 86
                            .Heizung_Detailwerte.UWert_Steigleitung = XML_Laden_Single(Wert)
                        Case 87
                            .Heizung_Detailwerte.UWert_Strangleitung = XML_Laden_Single(Wert)
                        Case 88
                            .Heizung_Detailwerte.UWert_Anbindeleitung = XML_Laden_Single(Wert)
                        Case 89
                            .Heizung_Detailwerte.UWert_Steigleitung_Aktiv = Wert
                        Case 90
                            .Heizung_Detailwerte.UWert_Strangleitung_Aktiv = Wert
                        Case 91
                            .Heizung_Detailwerte.UWert_Anbindeleitung_Aktiv = Wert
                        Case 92
                            ' Field 92 sets a property of the building itself, although the
                            ' numbers around it, 80 to 91 and 93, all go into Heizung_Detailwerte.
                            .Wochenendnutzung = Wert
                        Case 93
                            .Heizung_Detailwerte.Uebergabe_nicht_vorhanden_Aktiv = Wert
                        Case 95
                            .Max_2WE_beh_Keller = Wert
                        Case 96
                            .Flaechen_Volumen_nach_EnEV = Wert
                        Case 97
                            .Anteil_mitbenutzte_Flaeche_aktiv = Wert
                        Case 98
                            ' The _San values are separate from Nettoflaeche, Laenge, Hoehe and
                            ' Geschosse (fields 55, 10, 12, 13). Loading one never changes the
                            ' other.
                            .Nettoflaeche_San = XML_Laden_Single(Wert)
                        Case 99
                            .Laenge_San = XML_Laden_Single(Wert)
                        Case 100
                            .Hoehe_San = XML_Laden_Single(Wert)
                        Case 101
                            .Geschosse_San = XML_Laden_Single(Wert)
                        Case 102
                            .Gebaeudeautomation = Wert
                        Case 150
                            ' For hot-water slots 1 to 4 the field number is 149 plus the slot, so
                            ' 152 fills Warmwasser_Nr(3).
                            .Warmwasser_Nr(1) = Wert
                        Case 151
                            .Warmwasser_Nr(2) = Wert
                        Case 152
                            .Warmwasser_Nr(3) = Wert
                        Case 153
                            .Warmwasser_Nr(4) = Wert
                        Case 154
                            ' Warmwasser_Anteil uses 154 plus the slot, slot 0 included, so the
                            ' share at 154 belongs with field 16 and the share at 158 with field
                            ' 153.
                            .Warmwasser_Anteil(0) = XML_Laden_Single(Wert)
                        Case 155
                            .Warmwasser_Anteil(1) = XML_Laden_Single(Wert)
                        Case 156
                            .Warmwasser_Anteil(2) = XML_Laden_Single(Wert)
                        Case 157
                            .Warmwasser_Anteil(3) = XML_Laden_Single(Wert)
                        Case 158
                            .Warmwasser_Anteil(4) = XML_Laden_Single(Wert)
                        ' Field 159 has no Case. Heating slot n, for n from 1 to 4, is field 159
                        ' plus n, so 162 fills Heizung_Nr(3).
                        Case 160
                            .Heizung_Nr(1) = Wert
                        Case 161
                            .Heizung_Nr(2) = Wert
                        Case 162
                            .Heizung_Nr(3) = Wert
                        Case 163
                            .Heizung_Nr(4) = Wert
                        Case 164
                            ' Heizung_Anteil(n) is field 164 plus n, so 164 goes with field 17 and
                            ' 168 with field 163.
                            .Heizung_Anteil(0) = XML_Laden_Single(Wert)
                        Case 165
                            .Heizung_Anteil(1) = XML_Laden_Single(Wert)
                        Case 166
                            .Heizung_Anteil(2) = XML_Laden_Single(Wert)
                        Case 167
                            .Heizung_Anteil(3) = XML_Laden_Single(Wert)
                        Case 168
                            .Heizung_Anteil(4) = XML_Laden_Single(Wert)
                        ' A Visual Basic Case does not fall through to the next one. Fields
                        ' 170–173 match and do nothing, so only 174 sets Beleuchtung_Anteil, and
                        ' 175–178 are read and discarded.
                        Case 170
                        Case 171
                        Case 172
                        Case 173
                        Case 174
                            ' Beleuchtung_Anteil is assigned without an index, unlike
                            ' Warmwasser_Anteil and Heizung_Anteil, so only one share value is
                            ' kept here. Luftaufbereitung_Anteil at 184 and Klima_Anteil at 194
                            ' are loaded the same way.
                            .Beleuchtung_Anteil = XML_Laden_Single(Wert)
                        Case 175
                        Case 176
                        Case 177
                        Case 178
                        ' As above, 180–183 do nothing, only 184 sets Luftaufbereitung_Anteil, and
                        ' 185–188 are discarded.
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
                        ' As above, 190–193 do nothing, only 194 sets Klima_Anteil, and 195–198
                        ' are discarded.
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

                        ' Field 300 fills the nested DIN13370 part rather than a property of the
                        ' building itself.
                        Case 300
                            ' Field 300 is the highest number this Select matches, so the
                            ' unmatched range ends just below it and any larger number has no
                            ' target. The flag is stored as the unconverted text.
                            .DIN13370.DIN13370_Aktiv = Wert
                    End Select
                End With
        End Select

    End Sub

End Module
