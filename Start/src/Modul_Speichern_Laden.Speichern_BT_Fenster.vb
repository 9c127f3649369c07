' Serializes one opening entry (looked up by number in VB_BT_Fenster) into an XML stream as a
' single "Oeffnung" element, and skips entries whose Bezeichnung is empty. Each value goes out
' through XML_Schreiben under a key built from the prefix "OE", the entry number, two fixed "00"
' segments, a two-digit field code and a trailing "x". The caller owns the XmlTextWriter and has
' to give it in a state where an element may start. Option Strict Off lets the Single number and
' the mixed member values be converted implicitly wherever a String or another type is expected.
Option Strict Off
Option Explicit On

Imports System.Xml
Imports System.Math
Imports Infragistics.Shared

Partial Module Modul_Speichern_Laden
    ''' <summary>
    ''' WertZZ is both the lookup index into VB_BT_Fenster and the number written into every key.
    ''' For example, WertZZ = 3 gives keys such as "OE-3-00-00-05-x". The Single is turned into text
    ''' through Visual Basic's implicit conversion, which follows the current culture.
    ''' </summary>
    Private Sub Daten_Speichern_BT_Fenster(WertZZ As Single, Xw As XmlTextWriter)
        ' The shared prefix for every key this method writes. Changing it renames every stored
        ' key.
        Dim OE As String = "OE"
        ' The With block reads every field from the same array element, so all the values written
        ' belong to one opening.
        With VB_BT_Fenster(WertZZ)
            ' An empty Bezeichnung counts as an unused slot. Nothing is written for it, not even
            ' the Oeffnung element, so empty slots leave no trace in the output.
            If .Bezeichnung <> "" Then

                ' The element has to be opened before the values so that whatever XML_Schreiben
                ' writes lands inside it. It is closed at the end of this branch.
                Xw.WriteStartElement("Oeffnung")
                ' WriteAttributeString takes a String, so the Single is converted implicitly here.
                ' Option Strict On would reject this line.
                Xw.WriteAttributeString("Nr", WertZZ)
                'Geometrie
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "00" & "-" & "x", WertZZ)
                ' Format(0, "00") always yields "00", so the third and fourth key segments are
                ' constant. Only the fifth segment (here "01") tells the fields apart.
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "01" & "-" & "x", .Bezeichnung)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "02" & "-" & "x", .Aktiv)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "03" & "-" & "x", .Fensterbreite)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "04" & "-" & "x", .Fensterhoehe)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "05" & "-" & "x", .Bruestungshoehe)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "06" & "-" & "x", .Rahmendicke)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "07" & "-" & "x", .Fensteranzahl)
                'Verglasung
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "09" & "-" & "x", .Verglasung.Sonnenschutzverglasung)
                ' Field codes are two-digit strings, not consecutive integers. Code 08 is skipped,
                ' and each following code is still fixed to its field.
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "10" & "-" & "x", .Verglasung_Auswahl)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "11" & "-" & "x", .Verglasung.Name)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "12" & "-" & "x", .Verglasung.UWert)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "13" & "-" & "x", .Verglasung.GWert)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "14" & "-" & "x", .Verglasung.Teta_e)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "15" & "-" & "x", .Verglasung.Teta_D65)
                ' The seventeen GWert_tot entries from index 1 to 17 take codes 16 to 32, so the
                ' code is the index plus 15. For example, GWert_tot(5) is written as "20". Index 0
                ' is never written by this method.
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "16" & "-" & "x", .Verglasung.GWert_tot(1))
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "17" & "-" & "x", .Verglasung.GWert_tot(2))
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "18" & "-" & "x", .Verglasung.GWert_tot(3))
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "19" & "-" & "x", .Verglasung.GWert_tot(4))
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "20" & "-" & "x", .Verglasung.GWert_tot(5))
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "21" & "-" & "x", .Verglasung.GWert_tot(6))
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "22" & "-" & "x", .Verglasung.GWert_tot(7))
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "23" & "-" & "x", .Verglasung.GWert_tot(8))
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "24" & "-" & "x", .Verglasung.GWert_tot(9))
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "25" & "-" & "x", .Verglasung.GWert_tot(10))
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "26" & "-" & "x", .Verglasung.GWert_tot(11))
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "27" & "-" & "x", .Verglasung.GWert_tot(12))
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "28" & "-" & "x", .Verglasung.GWert_tot(13))
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "29" & "-" & "x", .Verglasung.GWert_tot(14))
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "30" & "-" & "x", .Verglasung.GWert_tot(15))
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "31" & "-" & "x", .Verglasung.GWert_tot(16))
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "32" & "-" & "x", .Verglasung.GWert_tot(17))
                ' Glastyp takes code 33. The frame block that follows starts at 35, so 34 is not
                ' used.
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "33" & "-" & "x", .Verglasung.Glastyp)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "35" & "-" & "x", .Rahmen_Auswahl)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "36" & "-" & "x", .Rahmen.Name)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "37" & "-" & "x", .Rahmen.UWert)
                ' The spacer values take codes 40 to 42, which leaves 38 and 39 unused between the
                ' frame and spacer groups.
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "40" & "-" & "x", .Abstandshalter_Auswahl)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "41" & "-" & "x", .Abstandshalter.Name)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "42" & "-" & "x", .Abstandshalter.UWert)
                ' Orientation, inclination and zone data follow from code 45 onward, after a gap
                ' at 43 and 44.
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "45" & "-" & "x", .Nutzungsart)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "46" & "-" & "x", .Himmelsrichtung)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "47" & "-" & "x", .Neigung)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "48" & "-" & "x", .Zone_Bauteillage)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "49" & "-" & "x", .Zone1)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "50" & "-" & "x", .Zone2)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "51" & "-" & "x", .Sonnenschutz_Art)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "52" & "-" & "x", .Sonnenschutz_Typ)
                ' The four shading factors take consecutive codes 53 to 56. Code 57 is skipped
                ' before the standard shading value at 58.
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "53" & "-" & "x", .Faktor_F_h)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "54" & "-" & "x", .Faktor_F_o)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "55" & "-" & "x", .Faktor_F_f)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "56" & "-" & "x", .Faktor_FF)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "58" & "-" & "x", .Verschattung_Standard)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "59" & "-" & "x", .Tageslichtbereich_Tiefe)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "60" & "-" & "x", .Tageslichtbereich_Breite)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "61" & "-" & "x", .Wintergarten)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "62" & "-" & "x", .Bemerkung)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "63" & "-" & "x", .Berechnung_Fensterflaechenanteil)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "64" & "-" & "x", .Berechnungsart)
                ' The manufacturer values take codes 65 to 69, and the formula variant of the area
                ' comes after the three values instead of next to the area.
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "65" & "-" & "x", .Herstellerwerte_Flaeche)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "66" & "-" & "x", .Herstellerwerte_UWert)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "67" & "-" & "x", .Herstellerwerte_GWert)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "68" & "-" & "x", .Herstellerwerte_TD65)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "69" & "-" & "x", .Herstellerwerte_Flaeche_Formel)
                ' The four factors with the _w suffix take codes 70 to 73. A new field needs a
                ' code that no other line in this method uses, otherwise two values would share
                ' one key.
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "70" & "-" & "x", .Faktor_F_S_w)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "71" & "-" & "x", .Faktor_F_C_w)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "72" & "-" & "x", .Faktor_F_F_w)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "73" & "-" & "x", .Faktor_F_W_w)
                ' Referenzfenster jumps to code 80 and Bauteilverfahren to 90, so codes 74 to 79
                ' and 81 to 89 are free.
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "80" & "-" & "x", .Referenzfenster)
                XML_Schreiben(Xw, OE & "-" & WertZZ & "-" & Format(0, "00") & "-" & Format(0, "00") & "-" & "90" & "-" & "x", .Bauteilverfahren)
                ' This closes the Oeffnung element opened above. It is inside the If, so the start
                ' and end elements are always written in pairs, and a skipped slot opens nothing.
                Xw.WriteEndElement()
            End If
        End With

    End Sub
End Module
