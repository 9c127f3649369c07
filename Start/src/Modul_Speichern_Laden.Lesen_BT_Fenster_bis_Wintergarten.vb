' Loads window, roof-window, room and conservatory components into the in-memory arrays from saved
' records, one value per call. Each reader takes a value string, a running record number, a
' subtype code and a component index. It picks the array element by the index, reacts only to
' subtype "00", and maps the running number to exactly one field of that element. Text fields take
' the value as is, flags go through CBool, selection and zone positions through CSng or CInt, and
' measured quantities through XML_Laden_Single. Because each call sets one field, records may
' arrive in any order, but the index must lie within the array bounds.
Imports System.IO.Ports
Imports System.Xml.XPath
Imports DLL_Structure.Class_Structure

Partial Module Modul_Speichern_Laden

    ''' <summary>
    ''' Fills one window element per call; a field whose record number never arrives keeps whatever
    ''' value the element held before loading, so callers that want clean defaults must reset the
    ''' element before streaming records into it.
    ''' </summary>
    Private Sub Datensatz_Lesen_BT_Fenster(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)

        ' BauteilNr is a Single used as an array index; VB converts it to an integer for the
        ' lookup, so 2.0 selects element 2, and a value outside the array bounds throws before any
        ' field is touched.
        With VB_BT_Fenster(BauteilNr)

            ' Only subtype "00" carries window data; any other subtype string matches no case and
            ' the call returns without changing anything.
            Select Case UnterTyp

                Case "00"   ' Bauteiltyp - Fenster
                    ' LaufendeNr is compared as a Single against whole numbers, so a fractional
                    ' number matches nothing; unused numbers such as 8, 34, 38, 43, 74 to 79 or 81
                    ' to 89 also fall through silently.
                    Select Case LaufendeNr
                        Case 1
                            .Bezeichnung = Wert
                        Case 2
                            ' CBool on text accepts "True" or "False" in any letter case, or
                            ' numeric text where 0 gives False and any other number True; other
                            ' text throws InvalidCastException, so that record sets nothing.
                            .Aktiv = CBool(Wert)
                        Case 3
                            ' Measured quantities pass through XML_Laden_Single, while selection
                            ' positions and zones below use CSng directly; a new field should
                            ' follow the same split as its neighbours.
                            .Fensterbreite = XML_Laden_Single(Wert)
                        Case 4
                            .Fensterhoehe = XML_Laden_Single(Wert)
                        Case 5
                            .Bruestungshoehe = XML_Laden_Single(Wert)
                        Case 6
                            .Rahmendicke = XML_Laden_Single(Wert)
                        Case 7
                            .Fensteranzahl = XML_Laden_Single(Wert)
                        Case 9   ' Sonnenschutz-verglasung
                            .Verglasung.Sonnenschutzverglasung = CBool(Wert)
                        Case 10  ' Combo Position für Römisch II Tab1
                            ' CSng parses the text with the current culture's number format, and
                            ' empty or non-numeric text throws.
                            .Verglasung_Auswahl = CSng(Wert)
                        Case 11
                            .Verglasung.Name = Wert
                        Case 12
                            .Verglasung.UWert = XML_Laden_Single(Wert)
                        Case 13
                            .Verglasung.GWert = XML_Laden_Single(Wert)
                        Case 14
                            .Verglasung.Teta_e = XML_Laden_Single(Wert)
                        Case 15
                            .Verglasung.Teta_D65 = XML_Laden_Single(Wert)
                        Case 16
                            ' Records 16 to 32 fill GWert_tot slots 1 to 17, with slot = record
                            ' number - 15; for example record 20 lands in GWert_tot(5) and record
                            ' 32 in GWert_tot(17). No record fills slot 0.
                            .Verglasung.GWert_tot(1) = XML_Laden_Single(Wert)
                        Case 17
                            .Verglasung.GWert_tot(2) = XML_Laden_Single(Wert)
                        Case 18
                            .Verglasung.GWert_tot(3) = XML_Laden_Single(Wert)
                        Case 19
                            .Verglasung.GWert_tot(4) = XML_Laden_Single(Wert)
                        Case 20
                            .Verglasung.GWert_tot(5) = XML_Laden_Single(Wert)
                        Case 21
                            .Verglasung.GWert_tot(6) = XML_Laden_Single(Wert)
                        Case 22
                            .Verglasung.GWert_tot(7) = XML_Laden_Single(Wert)
                        Case 23
                            .Verglasung.GWert_tot(8) = XML_Laden_Single(Wert)
                        Case 24
                            .Verglasung.GWert_tot(9) = XML_Laden_Single(Wert)
                        Case 25
                            .Verglasung.GWert_tot(10) = XML_Laden_Single(Wert)
                        Case 26
                            .Verglasung.GWert_tot(11) = XML_Laden_Single(Wert)
                        Case 27
                            .Verglasung.GWert_tot(12) = XML_Laden_Single(Wert)
                        Case 28
                            .Verglasung.GWert_tot(13) = XML_Laden_Single(Wert)
                        Case 29
                            .Verglasung.GWert_tot(14) = XML_Laden_Single(Wert)
                        Case 30
                            .Verglasung.GWert_tot(15) = XML_Laden_Single(Wert)
                        Case 31
                            .Verglasung.GWert_tot(16) = XML_Laden_Single(Wert)
                        Case 32
                            .Verglasung.GWert_tot(17) = XML_Laden_Single(Wert)
                        Case 33 ' Glastyp
                            ' The value is read as a Single and then narrowed by CInt, which
                            ' rounds to the nearest integer with halves going to the even
                            ' neighbour: 2.4 gives 2, 2.5 gives 2, 3.5 gives 4.
                            .Verglasung.Glastyp = CInt(XML_Laden_Single(Wert))
                        Case 35  ' Combo Position für Römisch II Tab2
                            .Rahmen_Auswahl = CSng(Wert)
                        Case 36
                            .Rahmen.Name = Wert
                        Case 37
                            .Rahmen.UWert = XML_Laden_Single(Wert)
                        Case 40  ' Combo Position für Römisch II Tab3
                            .Abstandshalter_Auswahl = CSng(Wert)
                        Case 41
                            .Abstandshalter.Name = Wert
                        Case 42
                            .Abstandshalter.UWert = XML_Laden_Single(Wert)
                        Case 45 ' Nutzungsart
                            .Nutzungsart = CSng(Wert)
                        Case 46
                            .Himmelsrichtung = CSng(Wert)
                        Case 47
                            .Neigung = XML_Laden_Single(Wert)
                        Case 48
                            .Zone_Bauteillage = CSng(Wert)
                        Case 49
                            .Zone1 = CSng(Wert)
                        Case 50
                            .Zone2 = CSng(Wert)
                        Case 51
                            .Sonnenschutz_Art = CSng(Wert)
                        Case 52
                            .Sonnenschutz_Typ = CSng(Wert)
                        Case 53
                            .Faktor_F_h = XML_Laden_Single(Wert)
                        Case 54
                            .Faktor_F_o = XML_Laden_Single(Wert)
                        Case 55
                            .Faktor_F_f = XML_Laden_Single(Wert)
                        Case 56
                            .Faktor_FF = XML_Laden_Single(Wert)
                        ' Record 57 is matched on purpose with no statement, so a record carrying
                        ' this number is accepted and leaves every field unchanged instead of
                        ' reaching another case.
                        Case 57 'alt
                        Case 58
                            .Verschattung_Standard = CBool(Wert)
                        Case 59
                            .Tageslichtbereich_Tiefe = XML_Laden_Single(Wert)
                        Case 60
                            .Tageslichtbereich_Breite = XML_Laden_Single(Wert)
                        Case 61
                            .Wintergarten = CSng(Wert)

                        Case 62
                            .Bemerkung = Wert
                        Case 63
                            .Berechnung_Fensterflaechenanteil = CBool(Wert)
                        Case 64
                            .Berechnungsart = CSng(Wert)
                        Case 65
                            .Herstellerwerte_Flaeche = XML_Laden_Single(Wert)
                        Case 66
                            .Herstellerwerte_UWert = XML_Laden_Single(Wert)
                        Case 67
                            .Herstellerwerte_GWert = XML_Laden_Single(Wert)
                        Case 68
                            .Herstellerwerte_TD65 = XML_Laden_Single(Wert)
                        Case 69
                            .Herstellerwerte_Flaeche_Formel = Wert
                        Case 70
                            ' Records 70 to 73 set four factors that only the window reader knows;
                            ' the roof-window reader has no cases for these numbers.
                            .Faktor_F_S_w = XML_Laden_Single(Wert)
                        Case 71
                            .Faktor_F_C_w = XML_Laden_Single(Wert)
                        Case 72
                            .Faktor_F_F_w = XML_Laden_Single(Wert)
                        Case 73
                            .Faktor_F_W_w = XML_Laden_Single(Wert)
                        Case 80
                            ' CInt on the raw text converts and rounds in one step; non-numeric or
                            ' empty text throws InvalidCastException.
                            .Referenzfenster = CInt(Wert)
                        Case 90
                            .Bauteilverfahren = CInt(Wert)
                    End Select
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Uses the same number-to-field map as the window reader for records 1 to 69, 80 and 90, so a
    ''' change to one map does not carry over to the other; records 70 to 73 match nothing here and
    ''' are ignored.
    ''' </summary>
    Private Sub Datensatz_Lesen_BT_Dachfenster(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)

        ' Indexing works as in the window reader: the Single index is converted to an integer, and
        ' an index beyond the array bounds throws.
        With VB_BT_Dachfenster(BauteilNr)

            ' Any subtype other than "00" leaves the roof-window element untouched.
            Select Case UnterTyp

                Case "00"   ' Bauteiltyp - Fenster
                    Select Case LaufendeNr
                        Case 1
                            .Bezeichnung = Wert
                        Case 2
                            .Aktiv = CBool(Wert)
                        Case 3
                            .Fensterbreite = XML_Laden_Single(Wert)
                        Case 4
                            .Fensterhoehe = XML_Laden_Single(Wert)
                        Case 5
                            .Bruestungshoehe = XML_Laden_Single(Wert)
                        Case 6
                            .Rahmendicke = XML_Laden_Single(Wert)
                        Case 7
                            .Fensteranzahl = XML_Laden_Single(Wert)
                        Case 9   ' Sonnenschutz-verglasung
                            .Verglasung.Sonnenschutzverglasung = CBool(Wert)
                        Case 10  ' Combo Position für Römisch II Tab1
                            .Verglasung_Auswahl = CSng(Wert)
                        Case 11
                            .Verglasung.Name = Wert
                        Case 12
                            .Verglasung.UWert = XML_Laden_Single(Wert)
                        Case 13
                            .Verglasung.GWert = XML_Laden_Single(Wert)
                        Case 14
                            .Verglasung.Teta_e = XML_Laden_Single(Wert)
                        Case 15
                            .Verglasung.Teta_D65 = XML_Laden_Single(Wert)
                        Case 16
                            ' Same slot arithmetic as for windows: record 16 maps to GWert_tot(1),
                            ' and record 32 maps to GWert_tot(17).
                            .Verglasung.GWert_tot(1) = XML_Laden_Single(Wert)
                        Case 17
                            .Verglasung.GWert_tot(2) = XML_Laden_Single(Wert)
                        Case 18
                            .Verglasung.GWert_tot(3) = XML_Laden_Single(Wert)
                        Case 19
                            .Verglasung.GWert_tot(4) = XML_Laden_Single(Wert)
                        Case 20
                            .Verglasung.GWert_tot(5) = XML_Laden_Single(Wert)
                        Case 21
                            .Verglasung.GWert_tot(6) = XML_Laden_Single(Wert)
                        Case 22
                            .Verglasung.GWert_tot(7) = XML_Laden_Single(Wert)
                        Case 23
                            .Verglasung.GWert_tot(8) = XML_Laden_Single(Wert)
                        Case 24
                            .Verglasung.GWert_tot(9) = XML_Laden_Single(Wert)
                        Case 25
                            .Verglasung.GWert_tot(10) = XML_Laden_Single(Wert)
                        Case 26
                            .Verglasung.GWert_tot(11) = XML_Laden_Single(Wert)
                        Case 27
                            .Verglasung.GWert_tot(12) = XML_Laden_Single(Wert)
                        Case 28
                            .Verglasung.GWert_tot(13) = XML_Laden_Single(Wert)
                        Case 29
                            .Verglasung.GWert_tot(14) = XML_Laden_Single(Wert)
                        Case 30
                            .Verglasung.GWert_tot(15) = XML_Laden_Single(Wert)
                        Case 31
                            .Verglasung.GWert_tot(16) = XML_Laden_Single(Wert)
                        Case 32
                            .Verglasung.GWert_tot(17) = XML_Laden_Single(Wert)
                        Case 33 ' Glastyp
                            ' Halves round to the even neighbour here as well, so a stored 1.5
                            ' becomes 2 and a stored 0.5 becomes 0.
                            .Verglasung.Glastyp = CInt(XML_Laden_Single(Wert))
                        Case 35  ' Combo Position für Römisch II Tab2
                            .Rahmen_Auswahl = CSng(Wert)
                        Case 36
                            .Rahmen.Name = Wert
                        Case 37
                            .Rahmen.UWert = XML_Laden_Single(Wert)
                        Case 40  ' Combo Position für Römisch II Tab3
                            .Abstandshalter_Auswahl = CSng(Wert)
                        Case 41
                            .Abstandshalter.Name = Wert
                        Case 42
                            .Abstandshalter.UWert = XML_Laden_Single(Wert)
                        Case 45 ' Nutzungsart
                            .Nutzungsart = CSng(Wert)
                        Case 46
                            .Himmelsrichtung = CSng(Wert)
                        Case 47
                            .Neigung = XML_Laden_Single(Wert)
                        Case 48
                            .Zone_Bauteillage = CSng(Wert)
                        Case 49
                            .Zone1 = CSng(Wert)
                        Case 50
                            .Zone2 = CSng(Wert)
                        Case 51
                            .Sonnenschutz_Art = CSng(Wert)
                        Case 52
                            .Sonnenschutz_Typ = CSng(Wert)
                        Case 53
                            .Faktor_F_h = XML_Laden_Single(Wert)
                        Case 54
                            .Faktor_F_o = XML_Laden_Single(Wert)
                        Case 55
                            .Faktor_F_f = XML_Laden_Single(Wert)
                        Case 56
                            .Faktor_FF = XML_Laden_Single(Wert)
                        ' Accepted and discarded, exactly like record 57 in the window reader.
                        Case 57 'alt
                        Case 58
                            .Verschattung_Standard = CBool(Wert)
                        Case 59
                            .Tageslichtbereich_Tiefe = XML_Laden_Single(Wert)
                        Case 60
                            .Tageslichtbereich_Breite = XML_Laden_Single(Wert)
                        Case 61
                            .Wintergarten = CSng(Wert)

                        Case 62
                            .Bemerkung = Wert
                        Case 63
                            .Berechnung_Fensterflaechenanteil = CBool(Wert)
                        Case 64
                            .Berechnungsart = CSng(Wert)
                        Case 65
                            .Herstellerwerte_Flaeche = XML_Laden_Single(Wert)
                        Case 66
                            .Herstellerwerte_UWert = XML_Laden_Single(Wert)
                        Case 67
                            .Herstellerwerte_GWert = XML_Laden_Single(Wert)
                        Case 68
                            .Herstellerwerte_TD65 = XML_Laden_Single(Wert)
                        Case 69
                            .Herstellerwerte_Flaeche_Formel = Wert
                        Case 80
                            .Referenzfenster = CInt(Wert)
                        Case 90
                            .Bauteilverfahren = CInt(Wert)
                    End Select
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Each room quantity arrives with its formula text as a separate record (3 with 7, 4 with 8, 5
    ''' with 9, 10 with 11, 12 with 13); the two are stored independently, and nothing here checks
    ''' that the number matches its formula.
    ''' </summary>
    Private Sub Datensatz_Lesen_BT_Raum(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)

        ' The room element is chosen the same way as in the window readers, so an index outside
        ' the array bounds throws.
        With VB_BT_Raum(BauteilNr)

            Select Case UnterTyp

                Case "00"
                    ' Room records use 1 to 13 with no gaps; a higher number or any other subtype
                    ' sets nothing.
                    Select Case LaufendeNr
                        Case 1
                            .Bezeichnung = Wert
                        Case 2
                            .Aktiv = CBool(Wert)
                        Case 3
                            .Bruttoflaeche = XML_Laden_Single(Wert)
                        Case 4
                            .Bruttovolumen = XML_Laden_Single(Wert)
                        Case 5
                            .Lueftungsvolumen = XML_Laden_Single(Wert)
                        Case 6
                            ' The zone position is parsed with CSng, so it uses the current
                            ' culture and throws on empty text, unlike the areas and volumes
                            ' around it.
                            .Zone1 = CSng(Wert)
                        Case 7
                            ' Formula text is stored verbatim, without parsing or checking against
                            ' the computed area.
                            .Bruttoflaeche_Formel = Wert
                        Case 8
                            .Bruttovolumen_Formel = Wert
                        Case 9
                            .Lueftungsvolumen_Formel = Wert
                        Case 10
                            .Nettoflaeche = XML_Laden_Single(Wert)
                        Case 11
                            .Nettoflaeche_Formel = Wert
                        Case 12
                            .Nutzflaeche = XML_Laden_Single(Wert)
                        Case 13
                            .Nutzflaeche_Formel = Wert
                    End Select


            End Select
        End With

    End Sub

    ''' <summary>
    ''' Reads conservatory records 1 to 8: name, active flag and six factors, each numeric factor
    ''' passing through XML_Laden_Single.
    ''' </summary>
    Private Sub Datensatz_Lesen_BT_Wintergarten(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)

        ' As in the other readers, BauteilNr must be a valid index into the conservatory array.
        With VB_BT_Wintergarten(BauteilNr)

            Select Case UnterTyp

                Case "00"
                    ' Numbers above 8, fractional numbers and any subtype other than "00" leave
                    ' the conservatory element unchanged.
                    Select Case LaufendeNr
                        Case 1
                            .Bezeichnung = Wert
                        Case 2
                            ' CBool follows the same rules here: "True", "False" or numeric text
                            ' are accepted, and anything else throws.
                            .Aktiv = CBool(Wert)
                        Case 3
                            ' The six factors come from records 3 to 8 in the order shown, each
                            ' stored as a Single.
                            .Faktor_F_S_e = XML_Laden_Single(Wert)
                        Case 4
                            .Faktor_F_C_e = XML_Laden_Single(Wert)
                        Case 5
                            .Faktor_F_F_e = XML_Laden_Single(Wert)
                        Case 6
                            .Faktor_g_e = XML_Laden_Single(Wert)
                        Case 7
                            .Faktor_F_x = XML_Laden_Single(Wert)
                        Case 8
                            .Faktor_F_W_e = XML_Laden_Single(Wert)

                    End Select


            End Select
        End With

    End Sub

End Module
