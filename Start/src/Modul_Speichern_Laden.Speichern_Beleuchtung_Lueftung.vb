' Writes a project's lighting, air-handling and residential-ventilation records into an XML
' document through a writer that the caller supplies. Each of the three routines looks up one
' entry by number in its global array and skips that entry if its name field is empty. Otherwise
' it opens one element and tags it with the number as an "Nr" attribute. It then passes every
' field to XML_Schreiben under a key built from a two-letter prefix and the entry number, and
' closes the element. Each routine closes only the element it opened, so the caller controls the
' surrounding structure.
Imports DLL_Structure.Class_Structure
Imports Start.Modul_Variablen
Imports Start.Modul_Sprache
Imports Start.EnEV_Formeln
Imports System.Windows.Forms
Imports System.Xml

Partial Module Modul_Speichern_Laden

#Region "Projekt-Datei schreiben für alle Gebäude"

    ''' <summary>
    ''' The Single WertZZ serves as the array index and, through CStr, as the text of the number.
    ''' Entry 3 therefore yields the attribute Nr="3" and keys such as "BE-3-00-00-01-x".
    ''' </summary>
    Private Sub Daten_Speichern_Beleuchtung(ByVal WertZZ As Single, ByVal Xw As XmlTextWriter)
        ' Every key for this record type starts with this prefix. It keeps lighting keys apart
        ' from the "LA" and "WL" keys that the sibling routines write for the same number.
        Dim a As String = "BE"

        With VB_Beleuchtung(WertZZ)
            ' An empty name marks an unused slot, so nothing at all is written for it. In Visual
            ' Basic a Nothing string also compares equal to "", so an unset name is skipped as
            ' well.
            If .Bezeichnung = "" Then
            Else
                ' The element name is not a fixed literal: it comes from MySprache applied to a
                ' setting, so the tag text follows whatever those return.
                Xw.WriteStartElement(MySprache(My.Settings.Beschriftung_Beleuchtung))
                Xw.WriteAttributeString("Nr", CStr(WertZZ))
                ' The first field repeats the entry number as a value under sub-key 00, in
                ' addition to the attribute. The sub-keys are not contiguous: they run 00 to 06,
                ' then 10-12, 20-22 and 30-32 for the three type, lamp and share groups, then
                ' 40-41.
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-00-x", CStr(WertZZ))
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-01-x", .Bezeichnung)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-02-x", .Aktiv)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-03-x", .Berechnungsart)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-04-x", .Bewertungsleistung)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-05-x", .Praesenzmelder)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-06-x", .Kontrollsystem)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-10-x", .Beleuchtungsart_1)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-11-x", .Lampenart_1)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-12-x", .Anteil_1)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-20-x", .Beleuchtungsart_2)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-21-x", .Lampenart_2)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-22-x", .Anteil_2)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-30-x", .Beleuchtungsart_3)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-31-x", .Lampenart_3)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-32-x", .Anteil_3)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-40-x", .Referenzanlage)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-41-x", .Monatsverteilung)
                ' This closes the element opened above, inside the same Else branch, so start and
                ' end are written together or not at all.
                Xw.WriteEndElement()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Follows the same layout as the lighting routine, with prefix "LA" and its own element name
    ''' taken from a setting.
    ''' </summary>
    Private Sub Daten_Speichern_Luftaufbereitung(ByVal WertZZ As Single, ByVal Xw As XmlTextWriter)
        Dim a As String = "LA"

        With VB_Luftaufbereitung(WertZZ)
            If .Bezeichnung = "" Then
            Else
                Xw.WriteStartElement(MySprache(My.Settings.Beschriftung_Luftaufbereitung))
                Xw.WriteAttributeString("Nr", CStr(WertZZ))
                ' The sub-keys here also have gaps: 17-19, 23-24 and 27 are never written. Each
                ' field keeps its own fixed number, so renumbering one would store its value under
                ' a different key in the file.
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-00-x", CStr(WertZZ))
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-01-x", .Bezeichnung)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-02-x", .Aktiv)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-03-x", .RLT_Anlagentyp)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-04-x", .RLT_Deckung_Kuehlleistung)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-05-x", .Anlagenspezifische_Zulufttemperatur)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-06-x", .Feuchteanforderung)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-07-x", .Befeuchter_Typ)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-08-x", .WRG_Typ)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-09-x", .WRG_Groesse)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-10-x", .Waermerueckgewinnung_vorhanden)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-11-x", .Heizregister_vorhanden)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-12-x", .Auslegungstemperaturen)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-13-x", .Vorlauftemperatur)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-14-x", .Ruecklauftemperatur)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-15-x", .Kuehlregister_vorhanden)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-16-x", .Befeuchter_vorhanden)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-20-x", .Zuluftventilator_vorhanden)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-21-x", .Abluftventilator_vorhanden)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-22-x", .Referenzanlage)
                ' The supply and exhaust pressure-loss and efficiency pairs use 25-26 and 28-29.
                ' The power-input flags and values follow at 30-33.
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-25-x", .Gesamtdruckverlust_Zuluft)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-26-x", .Gesamtwirkungsgrad_Zuluft)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-28-x", .Gesamtdruckverlust_Abluft)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-29-x", .Gesamtwirkungsgrad_Abluft)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-30-x", .Leistungsaufnahme_Zuluft_vorhanden)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-31-x", .Leistungsaufnahme_Zuluft)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-32-x", .Leistungsaufnahme_Abluft_vorhanden)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-33-x", .Leistungsaufnahme_Abluft)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-34-x", .Energietraeger_h)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-35-x", .Energietraeger_c)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-36-x", .Energietraeger_m)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-37-x", .Nutzungsgrad_Uebergabe_Heizen)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-38-x", .Nutzungsgrad_Uebergabe_Kuehlen)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-39-x", .Verteilung_Lage)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-40-x", .Verteilung_Oberflaeche)

                ' Ends the element for this entry and returns the writer to the nesting level the
                ' caller left it at.
                Xw.WriteEndElement()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes ventilation entry WertZZ with prefix "WL". As in the other routines, an entry with an
    ''' empty name produces no output.
    ''' </summary>
    Private Sub Daten_Speichern_Wohnungslueftung(ByVal WertZZ As Single, ByVal Xw As XmlTextWriter)
        Dim a As String = "WL"

        With VB_Wohnungslueftung(WertZZ)
            If .Bezeichnung = "" Then
            Else
                Xw.WriteStartElement(MySprache(My.Settings.Beschriftung_Wohnungslueftung))
                Xw.WriteAttributeString("Nr", CStr(WertZZ))
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-00-x", CStr(WertZZ))
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-01-x", .Bezeichnung)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-02-x", .Aktiv)
                ' After the general fields 00 to 03, the keys jump to 10, leaving 04-09 unused.
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-03-x", .WLA_Anlagentyp)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-10-x", .WLA_1_Ventilatortyp)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-11-x", .WLA_1_Betriebsart)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-12-x", .WLA_1_Baujahr)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-13-x", .n_exch_mth)
                Call XML_Schreiben(Xw, a & "-" & CStr(WertZZ) & "-00-00-14-x", .Anteil_Gesamtvolumen)
                ' Closes the element, so each call adds at most one complete child element.
                Xw.WriteEndElement()
            End If
        End With
    End Sub

#End Region

End Module
