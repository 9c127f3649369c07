' Writes five kinds of building component (Sohle, Decke, Dach, Keller, Abseite) into an already
' open XmlTextWriter, with one routine per kind that takes the entry's index and the writer. Each
' routine reads one entry of its array and skips it when Bezeichnung is empty. Otherwise it opens
' an element named after the kind with an Nr attribute, writes each field through XML_Schreiben
' under a key made of a two-letter prefix, the index and a two-digit field number, and closes the
' element. Sohle and Keller add floor-slab and thermal-resistance fields to the common set, and
' Sohle alone also writes fields 17, 18, 21 and 22. Each routine leaves the writer at the nesting
' depth it found it at.
Option Strict Off
Option Explicit On

Imports System.Xml

Partial Module Modul_Speichern_Laden

    ''' <summary>
    ''' Writes Sohle entry WertZZ as one Sohle element with the largest field set of the five
    ''' routines: 0 to 18, 20 to 26, 30 and 31. Option Strict Off lets the Single index serve as
    ''' array subscript, attribute value and key part through implicit conversion.
    ''' </summary>
    Private Sub Daten_Speichern_BT_Sohle(ByVal WertZZ As Single, ByVal Xw As XmlTextWriter)

        ' The prefix starts every key of this element, so a Sohle field can be told apart from the
        ' same field number of another kind.
        Dim Prefix As String = "SO"

        With VB_BT_Sohle(WertZZ)

            ' An empty Bezeichnung marks an unused slot, and nothing at all is written for it, not
            ' even the element tags.
            If .Bezeichnung <> "" Then
                Xw.WriteStartElement("Sohle")

                ' The Nr attribute has to be written before any child, because XmlTextWriter only
                ' accepts attributes while the start tag of the current element is still open.
                Xw.WriteAttributeString("Nr", WertZZ)

                ' Keys follow prefix-index-00-00-field-x, so for WertZZ = 3 this gives
                ' SO-3-00-00-00-x, and field 05 below becomes SO-3-00-00-05-x. Field 00 repeats
                ' the index itself.
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-00-x", WertZZ)

                ' Bezeichnung, Bemerkung and the Formel fields are passed as they are, while the
                ' others go through CStr, which formats numbers with the current culture's decimal
                ' separator.
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-01-x", .Bezeichnung)
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-02-x", CStr(.Aktiv))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-03-x", CStr(.Flaeche))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-04-x", CStr(.UWert))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-05-x", CStr(.Neigung))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-06-x", CStr(.Nutzungsart))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-07-x", CStr(.Himmelsrichtung))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-08-x", CStr(.Opak))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-09-x", CStr(.Opak_Material))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-10-x", CStr(.Zone_Bauteillage))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-11-x", CStr(.Zone1))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-12-x", CStr(.Zone2))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-13-x", CStr(.Bauteilaufbauten))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-14-x", .Bemerkung)
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-15-x", .Flaeche_Formel)
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-16-x", CStr(.Berechnung_Fensterflaechenanteil))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-17-x", CStr(.Wintergarten))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-18-x", CStr(.Korrekturflaeche))
                ' Field number 19 is not used here, so the keys of one element do not form a
                ' gapless sequence.
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-20-x", CStr(.Bauteilverfahren))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-21-x", CStr(.Korrekturwerte_anwenden))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-22-x", CStr(.Korrektur_UWert))

                ' Fields 23 to 26 pair each floor-slab measure with its formula text, area first
                ' and then perimeter. Only the Sohle and Keller routines write them.
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-23-x", CStr(.Bodenplattenmass_Flaeche))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-24-x", .Bodenplattenmass_Flaeche_Formel)
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-25-x", CStr(.Bodenplattenmass_Umfang))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-26-x", .Bodenplattenmass_Umfang_Formel)

                ' Fields 30 and 31 come after the unused numbers 27 to 29 and hold the two thermal
                ' resistance values. Again, only Sohle and Keller write them.
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-30-x", CStr(.Waermedurchlasswiderstand_Randdaemmung))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-31-x", CStr(.Waermedurchlasswiderstand_erdberuehrter_Waende))

                ' Closes the Sohle element opened above. It sits inside the If, so an empty slot
                ' never emits an end tag without a matching start tag.
                Xw.WriteEndElement()
            End If

        End With

    End Sub

    ''' <summary>
    ''' Writes Decke entry WertZZ under prefix DE with the common field set only: 0 to 16 and 20.
    ''' The Dach and Abseite routines write the same fields in the same order and differ only in
    ''' array, prefix and element name.
    ''' </summary>
    Private Sub Daten_Speichern_BT_Decke(ByVal WertZZ As Single, ByVal Xw As XmlTextWriter)

        Dim Prefix As String = "DE"

        With VB_BT_Decke(WertZZ)

            ' Uses the same skip rule as Sohle, so a blank Bezeichnung leaves the output
            ' untouched.
            If .Bezeichnung <> "" Then
                Xw.WriteStartElement("Decke")

                Xw.WriteAttributeString("Nr", WertZZ)

                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-00-x", WertZZ)

                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-01-x", .Bezeichnung)
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-02-x", CStr(.Aktiv))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-03-x", CStr(.Flaeche))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-04-x", CStr(.UWert))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-05-x", CStr(.Neigung))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-06-x", CStr(.Nutzungsart))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-07-x", CStr(.Himmelsrichtung))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-08-x", CStr(.Opak))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-09-x", CStr(.Opak_Material))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-10-x", CStr(.Zone_Bauteillage))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-11-x", CStr(.Zone1))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-12-x", CStr(.Zone2))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-13-x", CStr(.Bauteilaufbauten))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-14-x", .Bemerkung)
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-15-x", .Flaeche_Formel)
                ' Decke stops at field 16 and then jumps to 20, so fields 17, 18 and 21 to 31 are
                ' never written for this kind.
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-16-x", CStr(.Berechnung_Fensterflaechenanteil))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-20-x", CStr(.Bauteilverfahren))

                Xw.WriteEndElement()
            End If

        End With

    End Sub

    ''' <summary>
    ''' Writes Dach entry WertZZ under prefix DA with fields 0 to 16 and 20, the same layout as
    ''' Decke. For WertZZ = 1 the last key is DA-1-00-00-20-x.
    ''' </summary>
    Private Sub Daten_Speichern_BT_Dach(ByVal WertZZ As Single, ByVal Xw As XmlTextWriter)

        Dim Prefix As String = "DA"

        With VB_BT_Dach(WertZZ)

            ' Unnamed Dach slots produce no element at all.
            If .Bezeichnung <> "" Then
                Xw.WriteStartElement("Dach")

                Xw.WriteAttributeString("Nr", WertZZ)

                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-00-x", WertZZ)

                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-01-x", .Bezeichnung)
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-02-x", CStr(.Aktiv))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-03-x", CStr(.Flaeche))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-04-x", CStr(.UWert))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-05-x", CStr(.Neigung))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-06-x", CStr(.Nutzungsart))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-07-x", CStr(.Himmelsrichtung))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-08-x", CStr(.Opak))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-09-x", CStr(.Opak_Material))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-10-x", CStr(.Zone_Bauteillage))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-11-x", CStr(.Zone1))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-12-x", CStr(.Zone2))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-13-x", CStr(.Bauteilaufbauten))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-14-x", .Bemerkung)
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-15-x", .Flaeche_Formel)
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-16-x", CStr(.Berechnung_Fensterflaechenanteil))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-20-x", CStr(.Bauteilverfahren))

                Xw.WriteEndElement()
            End If

        End With

    End Sub

    ''' <summary>
    ''' Writes Keller entry WertZZ under prefix KG: the common fields plus floor-slab fields 23 to
    ''' 26 and thermal fields 30 and 31, using the same numbers as Sohle for these, but without 17,
    ''' 18, 21 and 22.
    ''' </summary>
    Private Sub Daten_Speichern_BT_Keller(ByVal WertZZ As Single, ByVal Xw As XmlTextWriter)

        Dim Prefix As String = "KG"

        With VB_BT_Keller(WertZZ)

            If .Bezeichnung <> "" Then
                Xw.WriteStartElement("Keller")

                Xw.WriteAttributeString("Nr", WertZZ)

                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-00-x", WertZZ)

                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-01-x", .Bezeichnung)
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-02-x", CStr(.Aktiv))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-03-x", CStr(.Flaeche))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-04-x", CStr(.UWert))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-05-x", CStr(.Neigung))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-06-x", CStr(.Nutzungsart))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-07-x", CStr(.Himmelsrichtung))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-08-x", CStr(.Opak))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-09-x", CStr(.Opak_Material))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-10-x", CStr(.Zone_Bauteillage))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-11-x", CStr(.Zone1))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-12-x", CStr(.Zone2))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-13-x", CStr(.Bauteilaufbauten))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-14-x", .Bemerkung)
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-15-x", .Flaeche_Formel)
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-16-x", CStr(.Berechnung_Fensterflaechenanteil))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-20-x", CStr(.Bauteilverfahren))

                ' These fields keep the same numbers as in the Sohle routine, so the key suffix
                ' names the same quantity for both kinds and only prefix and index differ. The
                ' perimeter of entry 2, for example, is KG-2-00-00-25-x here and SO-2-00-00-25-x
                ' there.
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-23-x", CStr(.Bodenplattenmass_Flaeche))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-24-x", .Bodenplattenmass_Flaeche_Formel)
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-25-x", CStr(.Bodenplattenmass_Umfang))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-26-x", .Bodenplattenmass_Umfang_Formel)

                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-30-x", CStr(.Waermedurchlasswiderstand_Randdaemmung))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-31-x", CStr(.Waermedurchlasswiderstand_erdberuehrter_Waende))

                ' Closes the Keller element. It has to stay after the last field call so that
                ' every field lands as a child of this element.
                Xw.WriteEndElement()
            End If

        End With

    End Sub

    ''' <summary>
    ''' Writes Abseite entry WertZZ under prefix AB with the common field set, 0 to 16 and 20, like
    ''' Decke and Dach.
    ''' </summary>
    Private Sub Daten_Speichern_BT_Abseite(ByVal WertZZ As Single, ByVal Xw As XmlTextWriter)

        Dim Prefix As String = "AB"

        With VB_BT_Abseite(WertZZ)

            If .Bezeichnung <> "" Then
                Xw.WriteStartElement("Abseite")

                ' Nr carries the index as text, matching the index embedded in every key below.
                Xw.WriteAttributeString("Nr", WertZZ)

                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-00-x", WertZZ)

                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-01-x", .Bezeichnung)
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-02-x", CStr(.Aktiv))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-03-x", CStr(.Flaeche))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-04-x", CStr(.UWert))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-05-x", CStr(.Neigung))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-06-x", CStr(.Nutzungsart))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-07-x", CStr(.Himmelsrichtung))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-08-x", CStr(.Opak))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-09-x", CStr(.Opak_Material))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-10-x", CStr(.Zone_Bauteillage))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-11-x", CStr(.Zone1))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-12-x", CStr(.Zone2))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-13-x", CStr(.Bauteilaufbauten))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-14-x", .Bemerkung)
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-15-x", .Flaeche_Formel)
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-16-x", CStr(.Berechnung_Fensterflaechenanteil))
                Call XML_Schreiben(Xw, Prefix & "-" & CStr(WertZZ) & "-00-00-20-x", CStr(.Bauteilverfahren))

                ' Ends the Abseite element, which puts the writer back at the depth it had on
                ' entry.
                Xw.WriteEndElement()
            End If

        End With

    End Sub

End Module
