' Writes ventilation, air-conditioning, summer heat protection and primary energy factor records
' into an XML stream, one element per record. Each routine gets an XmlTextWriter positioned where
' the element belongs and, for indexed data, the index of one entry. It opens an element with that
' index as its Nr attribute, then passes every value to XML_Schreiben under a key made of a
' two-letter type prefix, the index and a fixed field number. Entries whose designation or name is
' empty produce no output at all. Each routine closes only the element it opened, so the writer
' ends at the nesting depth it started at.
Imports DLL_Structure

Partial Module Modul_Speichern_Laden

    ''' <summary>
    ''' Saves the ventilation entry at index WertZZ as one "Lueftung" element. The Single index is
    ''' converted implicitly when it is used for the array access, the attribute text and the key
    ''' strings.
    ''' </summary>
    Private Sub Daten_Speichern_Lueftung_4701(ByVal WertZZ As Single, ByVal Xw As System.Xml.XmlTextWriter)
        ' The prefix marks every key written below as ventilation data, separate from the "K2",
        ' "SW" and "PE" keys of the other routines.
        Dim Datentype As String = "L2"

        With VB_Allgemein.Wohnbau.Lueftung(WertZZ)
            ' An entry without a designation counts as unused and is skipped. In Visual Basic,
            ' comparing a Nothing string with "" is also True, so an unset designation is skipped
            ' as well.
            If Not .Bezeichnung = "" Then

                Xw.WriteStartElement("Lueftung")
                Xw.WriteAttributeString("Nr", WertZZ)

                ' Keys follow the pattern prefix-index-00-00-field-x. For WertZZ = 3 this line
                ' builds "L2-3-00-00-00-x" and stores the index itself as field 00.
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-00-" & "x"), WertZZ)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-01-" & "x"), .Bezeichnung)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-02-" & "x"), .q_l_Anteil)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-03-" & "x"), .q_l_verfahren)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-04-" & "x"), .q_l_Abluftanlage)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-05-" & "x"), .q_l_WRG)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-06-" & "x"), .q_l_WP)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-07-" & "x"), .q_l_HR)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-08-" & "x"), .q_l_Anlagenluftwechsel)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-09-" & "x"), .q_l_Waermebereitstellungsgrad)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-10-" & "x"), .q_l_Versorgung)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-11-" & "x"), .q_l_Ventilator)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-12-" & "x"), .q_l_Auslegungstemperatur)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-13-" & "x"), .q_l_Waermeverlust)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-14-" & "x"), .q_l_Anordnung)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-15-" & "x"), .q_l_Regelung)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-16-" & "x"), .q_l_WP_Typ)

                ' Fields 17 and 18 hold the energy carriers of the heat pump and the reheating
                ' register. They come after the field 16 pump type and before the manufacturer
                ' block that starts at 30.
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-17-" & "x"), .q_L_g_Energietraeger_WP)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-18-" & "x"), .q_L_g_Energietraeger_HR)

                ' Field numbers jump from 18 to 30 here, and later from 58 to 60. Each number is a
                ' fixed identifier for one value, not a running position, so changing or reusing a
                ' number changes which value that key holds.
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-30-" & "x"), .q_L_g_Hersteller_WRG)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-31-" & "x"), .q_L_g_Hersteller_WP)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-32-" & "x"), .q_L_g_Hersteller_HR)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-33-" & "x"), .e_L_g_Hersteller_WRG)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-34-" & "x"), .e_L_g_Hersteller_WP)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-35-" & "x"), .e_L_g_Hersteller_HR)

                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-36-" & "x"), .q_L_g_Hersteller_Energietraeger_WP)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-37-" & "x"), .q_L_g_Hersteller_Energietraeger_HR)

                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-38-" & "x"), .q_L_d_Hersteller)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-39-" & "x"), .q_L_ce_Hersteller)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-40-" & "x"), .q_h_n_Hersteller)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-41-" & "x"), .q_L_g_Hersteller_HE_WRG)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-42-" & "x"), .q_L_g_Hersteller_HE_WP)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-43-" & "x"), .q_L_g_Hersteller_HE_HR)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-44-" & "x"), .q_L_d_Hersteller_HE)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-45-" & "x"), .q_L_ce_Hersteller_HE)

                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-46-" & "x"), .fG_Hersteller)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-47-" & "x"), .nA_Hersteller)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-48-" & "x"), .FGT_Hersteller)

                ' Fields 49 to 61 hold the detailed-procedure values. They are written even when
                ' the simplified values above are in use, so both sets are always stored.
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-49-" & "x"), .q_l_Anlagenluftwechsel_Detailliert)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-50-" & "x"), .q_l_Waermebereitstellungsgrad_Detailliert)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-51-" & "x"), .q_l_Detail_Frostbetrieb_beruecksichtigt)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-52-" & "x"), .q_l_Detail_Schutz_Einfrieren)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-53-" & "x"), .q_l_Detail_Grenz_Temperatur)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-54-" & "x"), .q_l_Detail_Korrekturfaktor_Laufzeit_Ventilator)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-55-" & "x"), .q_l_Detail_Volumenbezogene_Ventilatorleistung)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-56-" & "x"), .q_l_Detail_Volumenbezogene_Ventilatorleistung_Check)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-57-" & "x"), .q_l_Detail_Leistungsbedarf_Regelung_beruecksichtigt)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-58-" & "x"), .q_l_Detail_Leistungsbedarf_Regelung)

                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-60-" & "x"), .q_l_Detail_Grenz_Temperatur_Check)

                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-61-" & "x"), .q_l_Detail_Bezeichnung)

                ' The end call sits inside the If so that it pairs with the start call above. A
                ' skipped entry therefore leaves no empty element behind.
                Xw.WriteEndElement()

            End If
        End With

    End Sub

    ''' <summary>
    ''' Saves the air-conditioning entry at index WertZZ as a "Klima" element with four fields. It
    ''' follows the same skip-on-empty rule and key pattern as the ventilation routine.
    ''' </summary>
    Private Sub Daten_Speichern_Klima_4701(ByVal WertZZ As Single, ByVal Xw As System.Xml.XmlTextWriter)
        Dim Datentype As String = "K2"

        With VB_Allgemein.Wohnbau.Klima(WertZZ)
            If Not .Bezeichnung = "" Then

                Xw.WriteStartElement("Klima")
                Xw.WriteAttributeString("Nr", WertZZ)

                ' For WertZZ = 1 the keys run from "K2-1-00-00-00-x" to "K2-1-00-00-03-x".
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-00-" & "x"), WertZZ)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-01-" & "x"), .Bezeichnung)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-02-" & "x"), .Klimaanlage_Art)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-03-" & "x"), .Gekuehlte_Nutzflaeche)
                Xw.WriteEndElement()

            End If
        End With

    End Sub

    ''' <summary>
    ''' Writes the global summer heat protection settings: whether it is active, and the climate
    ''' region. There is no index, so the fixed number 0 is used in both the Nr attribute and the
    ''' keys, for example "SW-0-00-00-01-x". There is also no empty check, so this element is always
    ''' written.
    ''' </summary>
    Private Sub Daten_Speichern_Sommerlicher_Waermeschutz(ByVal Xw As System.Xml.XmlTextWriter)
        Dim Datentype As String = "SW"

        With VB_Sommerlicher_Waermeschutz

            Xw.WriteStartElement("SommerlicherWaermeschutz")
            Xw.WriteAttributeString("Nr", 0)
            XML_Schreiben(Xw, (Datentype & "-" & 0 & "-00-00-01-" & "x"), VB_Sommerlicher_Waermeschutz.Aktiv)
            XML_Schreiben(Xw, (Datentype & "-" & 0 & "-00-00-02-" & "x"), VB_Sommerlicher_Waermeschutz.Klimaregion)

            Xw.WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Saves one summer heat protection room under the same element name and "SW" prefix as the
    ''' global settings. Each room is told apart by its own index in Nr and in the keys. Its windows
    ''' and building components are written as sub-records inside the same element.
    ''' </summary>
    Private Sub Daten_Speichern_Sommerlicher_Waermeschutz_Raum(ByVal WertZZ As Single, ByVal Xw As System.Xml.XmlTextWriter)
        Dim Datentype As String = "SW"

        With VB_Sommerlicher_Waermeschutz.Raum(WertZZ)
            If Not .Bezeichnung = "" Then

                Xw.WriteStartElement("SommerlicherWaermeschutz")
                Xw.WriteAttributeString("Nr", WertZZ)


                ' Field 00 repeats the room index. The room-level fields then run from 01 to 15.
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-00-" & "x"), WertZZ)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-01-" & "x"), .Bezeichnung)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-02-" & "x"), .Aktiv)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-03-" & "x"), .Bemerkung)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-04-" & "x"), .Nachtlueftung)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-05-" & "x"), .Grundflaeche)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-06-" & "x"), .Formel_Grundflaeche)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-07-" & "x"), .Aussenwandflaeche)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-08-" & "x"), .Formel_Aussenwandflaeche)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-09-" & "x"), .Boden_Deckenflaeche)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-10-" & "x"), .Formel_Boden_Deckenflaeche)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-11-" & "x"), .Sonnenschutzverglasung)

                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-12-" & "x"), .Bauart_Typ)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-13-" & "x"), .Bauart_Typ_Auswahl)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-14-" & "x"), .Nachtlueftung_Typ_Auswahl)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-15-" & "x"), .Passive_Kuehlung_Aktiv)

                ' Fenster
                For i As Single = 0 To VB_Anzahl_Sommerlicher_Waermeschutz_Fenster

                    ' The loop bound is inclusive, so it makes the window count plus one passes,
                    ' starting at 0. Every slot is written whether or not it is active or named.
                    ' Window keys replace the first "00" with "F" and the window number. For room
                    ' 2 and window 4, this line builds "SW-2-F4-00-01-x".
                    XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-F" & i & "-00-01-" & "x"), .Fenster(i).Aktiv)
                    XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-F" & i & "-00-02-" & "x"), .Fenster(i).Bezeichnung)
                    XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-F" & i & "-00-03-" & "x"), .Fenster(i).Flaeche)
                    XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-F" & i & "-00-04-" & "x"), .Fenster(i).Formel_Flaeche)
                    XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-F" & i & "-00-05-" & "x"), .Fenster(i).g_Wert)
                    XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-F" & i & "-00-06-" & "x"), .Fenster(i).Himmelsrichtung)
                    XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-F" & i & "-00-07-" & "x"), .Fenster(i).Neigung)
                    XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-F" & i & "-00-08-" & "x"), .Fenster(i).Sonnenschutz)
                    XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-F" & i & "-00-09-" & "x"), .Fenster(i).Verglasung)
                    XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-F" & i & "-00-10-" & "x"), .Fenster(i).Nutzerunabhaengig)

                Next
                ' Bauteile
                For i As Single = 0 To VB_Anzahl_Sommerlicher_Waermeschutz_Bauteil
                    ' The component loop follows the same inclusive, write-every-slot pattern with
                    ' the "B" marker. Component 0 of room 2 gets keys from "SW-2-B0-00-01-x" to
                    ' "SW-2-B0-00-04-x".
                    XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-B" & i & "-00-01-" & "x"), .Bauteil(i).Aktiv)
                    XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-B" & i & "-00-02-" & "x"), .Bauteil(i).Bezeichnung)
                    XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-B" & i & "-00-03-" & "x"), .Bauteil(i).Flaeche)
                    XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-B" & i & "-00-04-" & "x"), .Bauteil(i).Cwirk)
                Next

                ' This closes the room element only after all window and component keys are
                ' written, so they stay nested inside it.
                Xw.WriteEndElement()

            End If
        End With
    End Sub

    ''' <summary>
    ''' Saves the primary energy factor entry at index WertZZ as a "PE-Faktor" element. It covers
    ''' the total and renewable factors, the emission factors, prices, heating value, unit and a
    ''' flag for a user-defined value.
    ''' </summary>
    Private Sub Daten_Speichern_Konstanten_PE_Faktoren(ByVal WertZZ As Single, ByVal Xw As System.Xml.XmlTextWriter)
        Dim Datentype As String = "PE"


        With VB_Konstante.Primaerenergiefaktor(WertZZ)
            ' Unlike the other indexed routines, this one checks Name instead of Bezeichnung to
            ' decide whether the entry is in use.
            If Not .Name = "" Then

                Xw.WriteStartElement("PE-Faktor")
                Xw.WriteAttributeString("Nr", WertZZ)

                ' For WertZZ = 5 the first key is "PE-5-00-00-00-x". Field numbers continue up to
                ' 12.
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-00-" & "x"), WertZZ)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-01-" & "x"), .Name)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-02-" & "x"), .PE_Faktor_Insgesamt)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-03-" & "x"), .PE_Faktor_Erneuerbarer_Anteil)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-04-" & "x"), .Faktor_fHS_HI)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-05-" & "x"), .Faktor_CO2)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-06-" & "x"), .Faktor_SO2)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-07-" & "x"), .Faktor_NO2)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-08-" & "x"), .Faktor_CO)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-09-" & "x"), .Grundpreis)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-10-" & "x"), .Verbrauchskosten)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-11-" & "x"), .Heizwert)
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-12-" & "x"), .Einheit)
                ' Field numbers 13 and 14 are not used. The user-defined value flag keeps its own
                ' number, 15, rather than following straight after 12.
                XML_Schreiben(Xw, (Datentype & "-" & WertZZ & "-00-00-15-" & "x"), .PE_Faktor_eigener_Wert)

                Xw.WriteEndElement()
            End If
        End With
    End Sub

End Module
