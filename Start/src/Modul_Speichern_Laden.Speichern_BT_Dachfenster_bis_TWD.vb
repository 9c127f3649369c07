' Four private routines each write one numbered building-element record (a roof window, a room, a
' sunspace or a TWD entry) into an XmlTextWriter that the caller has already opened. Each routine
' reads the record from a module-level array at index WertZZ and writes nothing if its Bezeichnung
' is empty. Otherwise it opens an element named after the kind, with the index as its Nr
' attribute, and passes every field to XML_Schreiben under a key made of a two-letter prefix, the
' index and a two-digit field number. The caller must start the document beforehand and finish it
' afterwards, because each routine closes only the element it opened. Option Strict Off allows the
' Single index to be passed where strings and integer indexes are expected.
Option Strict Off
Option Explicit On

Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Math
Imports Start.Modul_Allgemein
Imports Start.Modul_Variablen
Imports Start.Modul_Formel
Partial Module Modul_Speichern_Laden

    ' --------Speichern-------

    Private Sub Daten_Speichern_BT_Dachfenster(ByVal WertZZ As Single, ByVal Xw As System.Xml.XmlTextWriter)
        ' Key prefix for roof windows. For WertZZ = 3, the Bezeichnung below is written under the
        ' key "DF-3-00-00-01-x".
        Dim S As String = "DF"
        ' WertZZ is a Single, so it is implicitly converted to an integer when it is used as the
        ' array index.
        With VB_BT_Dachfenster(WertZZ)
            ' An empty name marks an unused slot, and the routine returns before
            ' WriteStartElement, so no empty element is written. VB string comparison also treats
            ' a Nothing name as equal to "" here.
            If .Bezeichnung = "" Then Exit Sub
            Xw.WriteStartElement("Dachfenster")
            ' The Single index is implicitly converted to the attribute string, so Nr and the
            ' key's index part show the same number.
            Xw.WriteAttributeString("Nr", WertZZ)
            ' Field 00 repeats the record index inside the element, next to the Nr attribute.
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-00-x", WertZZ)
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-01-x", .Bezeichnung)
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-02-x", CStr(.Aktiv))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-03-x", CStr(.Fensterbreite))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-04-x", CStr(.Fensterhoehe))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-05-x", CStr(.Bruestungshoehe))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-06-x", CStr(.Rahmendicke))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-07-x", CStr(.Fensteranzahl))

            ' Field number 08 is not written; the numbers jump from 07 to 09. Later fields leave
            ' more gaps (34, 38–39, 43–44, 57, 70–79, 81–89), so a new field needs an unused
            ' number, and renumbering would change the keys of existing fields.
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-09-x", CStr(.Verglasung.Sonnenschutzverglasung))
            ' Fields 10 to 13 store the glazing selection together with the name, U-value and
            ' g-value of the resolved glazing record, so the record's values are saved alongside
            ' the selection.
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-10-x", CStr(.Verglasung_Auswahl))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-11-x", .Verglasung.Name)
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-12-x", CStr(.Verglasung.UWert))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-13-x", CStr(.Verglasung.GWert))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-14-x", CStr(.Verglasung.Teta_e))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-15-x", CStr(.Verglasung.Teta_D65))
            ' Entries 1 to 17 of GWert_tot go to fields 16 to 32, so the field number is the entry
            ' index plus 15: GWert_tot(5) is written as field 20. Entry 0 is not written.
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-16-x", CStr(.Verglasung.GWert_tot(1)))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-17-x", CStr(.Verglasung.GWert_tot(2)))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-18-x", CStr(.Verglasung.GWert_tot(3)))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-19-x", CStr(.Verglasung.GWert_tot(4)))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-20-x", CStr(.Verglasung.GWert_tot(5)))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-21-x", CStr(.Verglasung.GWert_tot(6)))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-22-x", CStr(.Verglasung.GWert_tot(7)))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-23-x", CStr(.Verglasung.GWert_tot(8)))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-24-x", CStr(.Verglasung.GWert_tot(9)))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-25-x", CStr(.Verglasung.GWert_tot(10)))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-26-x", CStr(.Verglasung.GWert_tot(11)))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-27-x", CStr(.Verglasung.GWert_tot(12)))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-28-x", CStr(.Verglasung.GWert_tot(13)))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-29-x", CStr(.Verglasung.GWert_tot(14)))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-30-x", CStr(.Verglasung.GWert_tot(15)))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-31-x", CStr(.Verglasung.GWert_tot(16)))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-32-x", CStr(.Verglasung.GWert_tot(17)))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-33-x", CStr(.Verglasung.Glastyp))
            ' The frame (35–37) and the spacer (40–42) follow the same pattern as the glazing: a
            ' selection value, then the chosen item's name and U-value.
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-35-x", CStr(.Rahmen_Auswahl))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-36-x", .Rahmen.Name)
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-37-x", CStr(.Rahmen.UWert))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-40-x", CStr(.Abstandshalter_Auswahl))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-41-x", .Abstandshalter.Name)
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-42-x", CStr(.Abstandshalter.UWert))

            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-45-x", CStr(.Nutzungsart))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-46-x", CStr(.Himmelsrichtung))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-47-x", CStr(.Neigung))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-48-x", CStr(.Zone_Bauteillage))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-49-x", CStr(.Zone1))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-50-x", CStr(.Zone2))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-51-x", CStr(.Sonnenschutz_Art))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-52-x", CStr(.Sonnenschutz_Typ))
            ' Fields 53 to 56 write four separate shading factors as their own values.
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-53-x", CStr(.Faktor_F_h))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-54-x", CStr(.Faktor_F_o))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-55-x", CStr(.Faktor_F_f))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-56-x", CStr(.Faktor_FF))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-58-x", CStr(.Verschattung_Standard))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-59-x", CStr(.Tageslichtbereich_Tiefe))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-60-x", CStr(.Tageslichtbereich_Breite))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-61-x", CStr(.Wintergarten))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-62-x", .Bemerkung)

            ' Fields 63 to 69 hold the calculation switches and manufacturer values. The area
            ' formula in 69 is kept as text next to the numeric area in 65.
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-63-x", CStr(.Berechnung_Fensterflaechenanteil))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-64-x", CStr(.Berechnungsart))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-65-x", CStr(.Herstellerwerte_Flaeche))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-66-x", CStr(.Herstellerwerte_UWert))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-67-x", CStr(.Herstellerwerte_GWert))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-68-x", CStr(.Herstellerwerte_TD65))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-69-x", .Herstellerwerte_Flaeche_Formel)

            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-80-x", CStr(.Referenzfenster))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-90-x", CStr(.Bauteilverfahren))
            ' Closes the Dachfenster element opened above. The early exit happens before the
            ' element is started, so start and end always pair up.
            Xw.WriteEndElement()
        End With
    End Sub
    ''' <summary>
    ''' Follows the same pattern as the roof window with the prefix "RA" and the element "Raum". Its
    ''' field numbers 00 to 13 have no gaps.
    ''' </summary>
    Private Sub Daten_Speichern_BT_Raum(ByVal WertZZ As Single, ByVal Xw As System.Xml.XmlTextWriter)
        Dim S As String = "RA"
        With VB_BT_Raum(WertZZ)
            If .Bezeichnung = "" Then Exit Sub
            Xw.WriteStartElement("Raum")
            Xw.WriteAttributeString("Nr", WertZZ)
            ' Unlike the roof window routine, the index is converted with CStr before it is
            ' written as field 00.
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-00-x", CStr(WertZZ))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-01-x", .Bezeichnung)
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-02-x", CStr(.Aktiv))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-03-x", CStr(.Bruttoflaeche))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-04-x", CStr(.Bruttovolumen))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-05-x", CStr(.Lueftungsvolumen))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-06-x", CStr(.Zone1))
            ' Fields 07 to 09 store the formula texts behind the numeric values in 03 to 05.
            ' Fields 10 to 13 then alternate a value with its formula (net area, usable area).
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-07-x", .Bruttoflaeche_Formel)
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-08-x", .Bruttovolumen_Formel)
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-09-x", .Lueftungsvolumen_Formel)
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-10-x", CStr(.Nettoflaeche))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-11-x", .Nettoflaeche_Formel)
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-12-x", CStr(.Nutzflaeche))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-13-x", .Nutzflaeche_Formel)

            ' Ends the Raum element; nothing follows it inside this routine.
            Xw.WriteEndElement()
        End With
    End Sub
    ''' <summary>
    ''' A sunspace record holds only its name, its active flag and six factors, written as
    ''' consecutive fields 03 to 08 under the prefix "WG".
    ''' </summary>
    Private Sub Daten_Speichern_BT_Wintergarten(ByVal WertZZ As Single, ByVal Xw As System.Xml.XmlTextWriter)
        Dim S As String = "WG"
        With VB_BT_Wintergarten(WertZZ)
            If .Bezeichnung = "" Then Exit Sub
            Xw.WriteStartElement("Wintergarten")
            Xw.WriteAttributeString("Nr", WertZZ)
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-00-x", CStr(WertZZ))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-01-x", .Bezeichnung)
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-02-x", CStr(.Aktiv))
            ' Each factor is converted with CStr, so its text follows the current conversion rules
            ' for its numeric type.
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-03-x", CStr(.Faktor_F_S_e))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-04-x", CStr(.Faktor_F_C_e))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-05-x", CStr(.Faktor_F_F_e))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-06-x", CStr(.Faktor_g_e))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-07-x", CStr(.Faktor_F_x))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-08-x", CStr(.Faktor_F_W_e))

            ' Closes the Wintergarten element that matches the start above.
            Xw.WriteEndElement()
        End With
    End Sub
    ''' <summary>
    ''' TWD records use the key prefix "WD" but the element name "TWD", so the key prefix does not
    ''' repeat the element name as it does for the other three kinds.
    ''' </summary>
    Private Sub Daten_Speichern_BT_TWD(ByVal WertZZ As Single, ByVal Xw As System.Xml.XmlTextWriter)
        Dim S As String = "WD"
        With VB_BT_TWD(WertZZ)
            If .Bezeichnung = "" Then Exit Sub
            Xw.WriteStartElement("TWD")
            Xw.WriteAttributeString("Nr", WertZZ)
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-00-x", CStr(WertZZ))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-01-x", .Bezeichnung)
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-02-x", CStr(.Aktiv))
            ' Like the other kinds, the area is saved both as a value (03) and as its formula text
            ' (04).
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-03-x", CStr(.Flaeche))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-04-x", .Flaeche_Formel)
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-05-x", CStr(.UWert))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-06-x", CStr(.UeWert))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-07-x", CStr(.FX))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-08-x", CStr(.Himmelsrichtung))


            ' Fields 09 and 10 continue the numbering directly after 08, even though blank lines
            ' separate them from it.
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-09-x", CStr(.RSI))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-10-x", CStr(.RSE))


            ' Fields 11 to 21 are consecutive, so this record has no gaps from 00 to 21. Field 11
            ' uses the same field name as the roof window's field 63 but a different number, so
            ' field numbers only have meaning within one kind.
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-11-x", CStr(.Berechnung_Fensterflaechenanteil))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-12-x", CStr(.Faktor_Fx))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-13-x", CStr(.Oberflaeche))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-14-x", CStr(.Absorptionskoeffizient))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-15-x", CStr(.Emissionsgrad))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-16-x", CStr(.Formfaktor))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-17-x", CStr(.Energiedurchlassgrad))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-18-x", CStr(.Abstralungskoeffizient))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-19-x", CStr(.Temperaturdifferenz))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-20-x", CStr(.Verschattung))
            XML_Schreiben(Xw, S & "-" & WertZZ & "-00-00-21-x", CStr(.Rahmenanteil))

            ' Closes the TWD element and leaves the writer where the caller can write the next
            ' record.
            Xw.WriteEndElement()
        End With
    End Sub

End Module
