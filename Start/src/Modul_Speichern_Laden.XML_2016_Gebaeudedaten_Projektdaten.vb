' Writes the building, project, modernisation-recommendation and opaque-component sections of an
' XML export as "n1:"-prefixed elements, reading from the shared state in VB_Allgemein,
' VB_Konstante and the VB_BT_* component arrays. Each Sub writes its elements in a fixed order
' onto an XmlWriter that the caller has already placed inside the right parent element.
' XML_2016_Gebauededaten_Schreiben, XML_2016_Modernisierung_Schreiben and
' XML_2016_Bauteil_Opak_Schreiben open and close their own wrapping elements, while
' XML_2016_Projektdaten_Schreiben writes flat siblings into whatever element is open. Text goes
' through XML_Schreiben and numbers through Wert_Schreiben, and stored option indices are mapped
' to fixed strings or true/false flags with Select Case.
' XML_2016_Modernisierungsempfehlung_Schreiben calls XML_2016_Modernisierung_Schreiben once for
' each used recommendation slot.
Imports System.Xml
Imports DLL_Structure.Class_Structure
Imports DLL_18599.DLL_18599
Imports DevComponents.DotNetBar.Controls

Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabbedMdi
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors

Partial Module Modul_Speichern_Laden


#Region "XML Export --> 2016"
    ''' <summary>
    ''' Writes one n1:Gebaeudebezogene-Daten element holding the project name, object address,
    ''' issuer data, flags and the CO2 value, plus a nested diagram block for non-residential
    ''' buildings. The start element opened next is closed only by the final WriteEndElement, so
    ''' every child written in between, including the nested block, must stay balanced.
    ''' </summary>
    Public Sub XML_2016_Gebauededaten_Schreiben(Xw As XmlWriter, Nichtwohnbau As Boolean)
        Xw.WriteStartElement("n1:Gebaeudebezogene-Daten")
        XML_Schreiben(Xw, "n1:Projektbezeichnung-Aussteller", VB_Allgemein.Projektadressen.Bauvorhaben)

        ' Street and house number are joined with a single space, so an empty house number leaves
        ' a trailing space in the value.
        XML_Schreiben(Xw, "n1:Gebaeudeadresse-Strasse-Nr", VB_Allgemein.Projektadressen.Objekt_Strasse.ToString & " " & VB_Allgemein.Projektadressen.Objekt_Hausnummer.ToString)

        XML_Schreiben(Xw, "n1:Gebaeudeadresse-Postleitzahl", VB_Allgemein.Projektadressen.Objekt_PLZ.ToString)
        XML_Schreiben(Xw, "n1:Gebaeudeadresse-Ort", VB_Allgemein.Projektadressen.Objekt_Ort.ToString)

        ' Firmendaten fields do not follow the element order: Name_2 becomes the first name,
        ' Name_3 the surname and Name_1 the designation.
        XML_Schreiben(Xw, "n1:Ausstellervorname", VB_Konstante.Firmendaten.Name_2.ToString)
        XML_Schreiben(Xw, "n1:Ausstellername", VB_Konstante.Firmendaten.Name_3.ToString)

        XML_Schreiben(Xw, "n1:Aussteller-Bezeichnung", VB_Konstante.Firmendaten.Name_1.ToString)
        XML_Schreiben(Xw, "n1:Aussteller-Strasse-Nr", VB_Konstante.Firmendaten.Strasse.ToString)
        XML_Schreiben(Xw, "n1:Aussteller-PLZ", VB_Konstante.Firmendaten.PLZ.ToString)
        XML_Schreiben(Xw, "n1:Aussteller-Ort", VB_Konstante.Firmendaten.Ort.ToString)


        ' Lowercase literals are written on purpose, because Boolean.ToString would produce "True"
        ' or "False" instead.
        If VB_Allgemein.Energieausweis.Check_Weitere_Informationen Then XML_Schreiben(Xw, "n1:Zusatzinfos-beigefuegt", "true") Else XML_Schreiben(Xw, "n1:Zusatzinfos-beigefuegt", "false")

        XML_Schreiben(Xw, "n1:CO2-Emissionen", Wert_Schreiben(VB_Allgemein.Bewertung.CO2_vorh_Jahr, 0))

        XML_Schreiben(Xw, "n1:Angaben-erhaeltlich", VB_Allgemein.Energieausweis.Angaben_erhaeltlich)


        XML_Schreiben(Xw, "n1:Ergaenzdende-Erlaeuterungen", VB_Allgemein.Projektadressen.Objekt_Bemerkung)
        ' Only non-residential exports get the n1:NWG-Diagramm-Daten block, so residential output
        ' contains none of its child elements.
        If Nichtwohnbau Then
            Xw.WriteStartElement("n1:NWG-Diagramm-Daten")
            ' The calculation mode picks the data source: 0 reads VB_Allgemein.Nichtwohnbau and 1
            ' reads VB_Allgemein.Nichtwohnbau_Einzonengebaeude. Start and end of the block lie
            ' outside the Select, so any other value still writes an empty n1:NWG-Diagramm-Daten
            ' element.
            Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
                Case 0

                    ' Each diagram value is the annual total divided by Gesamtnettoflaeche, giving
                    ' a value per unit of net floor area, for example 12000 / 800 = 15. The
                    ' quotient is formed before Wert_Schreiben sees it, so Gesamtnettoflaeche must
                    ' be nonzero for a meaningful value.
                    XML_Schreiben(Xw, "n1:Nutzenergiebedarf-Heizung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_h_b.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Nutzenergiebedarf-Trinkwarmwasser-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_w_b.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Nutzenergiebedarf-Beleuchtung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_l_b.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Nutzenergiebedarf-Lueftung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_v_b.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Nutzenergiebedarf-Kuehlung-Befeuchtung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_c_b.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 1))

                    ' The end-energy group uses the _f_HW fields and keeps the same five-way order
                    ' as the group above: heating, hot water, lighting, ventilation,
                    ' cooling/humidification.
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Heizung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_h_f_HW.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Trinkwarmwasser-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_w_f_HW.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Beleuchtung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_l_f_HW.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Lueftung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_v_f_HW.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Kuehlung-Befeuchtung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_c_f_HW.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 1))

                    ' The primary-energy group uses the _p fields, again in the same order of
                    ' five.
                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Heizung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_h_p.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Trinkwarmwasser-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_w_p.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Beleuchtung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_l_p.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Lueftung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_v_p.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Kuehlung-Befeuchtung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Q_c_p.Jahr / VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 1))

                ' Matches case 0 element for element, only against the single-zone data. Any
                ' change to names or order must be made in both branches.
                Case 1


                    XML_Schreiben(Xw, "n1:Nutzenergiebedarf-Heizung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_h_b.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Nutzenergiebedarf-Trinkwarmwasser-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_w_b.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Nutzenergiebedarf-Beleuchtung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_l_b.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Nutzenergiebedarf-Lueftung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_v_b.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Nutzenergiebedarf-Kuehlung-Befeuchtung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_c_b.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 1))

                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Heizung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_h_f_HW.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Trinkwarmwasser-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_w_f_HW.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Beleuchtung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_l_f_HW.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Lueftung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_v_f_HW.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Kuehlung-Befeuchtung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_c_f_HW.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 1))

                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Heizung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_h_p.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Trinkwarmwasser-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_w_p.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Beleuchtung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_l_p.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Lueftung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_v_p.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 1))
                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Kuehlung-Befeuchtung-Diagramm", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Q_c_p.Jahr / VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 1))

            End Select

            ' Closes n1:NWG-Diagramm-Daten. It sits inside the If so that it pairs only with the
            ' start element written above.
            Xw.WriteEndElement()
        End If


        ' Closes n1:Gebaeudebezogene-Daten, which was opened at the top of the Sub.
        Xw.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Writes the project metadata as flat elements with no wrapper of its own, so the caller must
    ''' already have opened the parent element and will close it afterwards.
    ''' </summary>
    Public Sub XML_2016_Projektdaten_Schreiben(Xw As XmlWriter)

        ' The registration number is always written as an empty element.
        XML_Schreiben(Xw, "n1:Registriernummer", "")

        ' The round trip through ToShortDateString and CDate uses the current culture's short date
        ' format and drops the time of day before Datum_XML formats the value.
        XML_Schreiben(Xw, "n1:Ausstellungsdatum", Datum_XML(CDate(VB_Allgemein.Energieausweis.Ausstellungsdatum.ToShortDateString)))

        XML_Schreiben(Xw, "n1:Bundesland", VB_Allgemein.Projektadressen.Objekt_Bundesland_Text.ToString)
        XML_Schreiben(Xw, "n1:Postleitzahl", PLZ_Anonym(VB_Allgemein.Projektadressen.Objekt_PLZ.ToString)) ' wenn Option anonym aktiviert, dann wird die PLZ angepasst
        XML_Schreiben(Xw, "n1:Gebaeudeteil", VB_Allgemein.Projektadressen.Objekt_Gebaeudeteil.ToString) ' Objekt_Gebaeudeteil
        XML_Schreiben(Xw, "n1:Baujahr-Gebaeude", VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Gebaeude.ToString)
        XML_Schreiben(Xw, "n1:Altersklasse-Gebaeude", VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude_Text.ToString)
        XML_Schreiben(Xw, "n1:Baujahr-Waermeerzeuger", VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Anlage.ToString)
        XML_Schreiben(Xw, "n1:Altersklasse-Waermeerzeuger", VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage_Text.ToString)
        XML_Schreiben(Xw, "n1:wesentliche-Energietraeger", VB_Allgemein.Energieausweis.Wesentliche_Energietraeger)

        XML_Schreiben(Xw, "n1:Erneuerbare-Art", VB_Allgemein.Energieausweis.Erneuerbare_Energien_Text)
        XML_Schreiben(Xw, "n1:Erneuerbare-Verwendung", VB_Allgemein.Energieausweis.Erneuerbare_Energien_Anwendung)

        ' Lueftungskonzept 0 to 3 sets exactly one of the four ventilation flags to true and the
        ' rest to false. Any other value writes none of the four elements.
        Select Case VB_Allgemein.Energieausweis.Lueftungskonzept
            Case 0
                XML_Schreiben(Xw, "n1:Lueftungsart-Fensterlueftung", "true")
                XML_Schreiben(Xw, "n1:Lueftungsart-Schachtlueftung", "false")
                XML_Schreiben(Xw, "n1:Lueftungsart-Anlage-o-WRG", "false")
                XML_Schreiben(Xw, "n1:Lueftungsart-Anlage-m-WRG", "false")
            Case 1
                XML_Schreiben(Xw, "n1:Lueftungsart-Fensterlueftung", "false")
                XML_Schreiben(Xw, "n1:Lueftungsart-Schachtlueftung", "true")
                XML_Schreiben(Xw, "n1:Lueftungsart-Anlage-o-WRG", "false")
                XML_Schreiben(Xw, "n1:Lueftungsart-Anlage-m-WRG", "false")
            Case 2
                XML_Schreiben(Xw, "n1:Lueftungsart-Fensterlueftung", "false")
                XML_Schreiben(Xw, "n1:Lueftungsart-Schachtlueftung", "false")
                XML_Schreiben(Xw, "n1:Lueftungsart-Anlage-o-WRG", "true")
                XML_Schreiben(Xw, "n1:Lueftungsart-Anlage-m-WRG", "false")
            Case 3
                XML_Schreiben(Xw, "n1:Lueftungsart-Fensterlueftung", "false")
                XML_Schreiben(Xw, "n1:Lueftungsart-Schachtlueftung", "false")
                XML_Schreiben(Xw, "n1:Lueftungsart-Anlage-o-WRG", "false")
                XML_Schreiben(Xw, "n1:Lueftungsart-Anlage-m-WRG", "true")
        End Select


        ' Written as lowercase literals, the same way as the supplementary-info flag.
        If VB_Allgemein.Energieausweis.Check_Kuehlung Then XML_Schreiben(Xw, "n1:Anlage-zur-Kuehlung", "true") Else XML_Schreiben(Xw, "n1:Anlage-zur-Kuehlung", "false")

        ' Randbedingung_Anlass 0 to 4 maps to a fixed occasion string. Any other value leaves out
        ' n1:Ausstellungsanlass entirely.
        Select Case VB_Allgemein.Energieausweis.Randbedingung_Anlass
            Case 0
                XML_Schreiben(Xw, "n1:Ausstellungsanlass", "Neubau")
            Case 1
                XML_Schreiben(Xw, "n1:Ausstellungsanlass", "Modernisierung-Erweiterung")
            Case 2
                XML_Schreiben(Xw, "n1:Ausstellungsanlass", "Vermietung-Verkauf")
            Case 3
                XML_Schreiben(Xw, "n1:Ausstellungsanlass", "Sonstiges")
            Case 4
                XML_Schreiben(Xw, "n1:Ausstellungsanlass", "Aushangpflicht")
        End Select

        ' 0 marks the data as collected by the owner, while 1 and -1 both mark it as collected by
        ' the issuer. Any other value writes neither of the two elements.
        Select Case VB_Allgemein.Energieausweis.Randbedingung_Datenerhebung
            Case 0
                XML_Schreiben(Xw, "n1:Datenerhebung-Aussteller", "false")
                XML_Schreiben(Xw, "n1:Datenerhebung-Eigentuemer", "true")
            Case 1, -1
                XML_Schreiben(Xw, "n1:Datenerhebung-Aussteller", "true")
                XML_Schreiben(Xw, "n1:Datenerhebung-Eigentuemer", "false")
        End Select

    End Sub

    ''' <summary>
    ''' Makes two passes over recommendation slots 1 to 10, so the array must reach index 10 and
    ''' index 0 is never read. A slot counts as used when Bauteile &gt; 0. The first pass only
    ''' decides the n1:Empfehlungen-moeglich flag, and the second pass writes one
    ''' n1:Modernisierungsempfehlungen element per used slot.
    ''' </summary>
    Public Sub XML_2016_Modernisierungsempfehlung_Schreiben(Xw As XmlWriter)
        Dim Anzahl = 0
        For e = 1 To 10
            If VB_Allgemein.Modernisierungsempfehlungen(e).Bauteile > 0 Then Anzahl += 1
        Next
        If Anzahl > 0 Then XML_Schreiben(Xw, "n1:Empfehlungen-moeglich", "true") Else XML_Schreiben(Xw, "n1:Empfehlungen-moeglich", "false")
        ' Anzahl is reused here as the running number, starting at 1.
        Anzahl = 1
        For e = 1 To 10
            With VB_Allgemein.Modernisierungsempfehlungen(e)
                If .Bauteile > 0 Then
                    ' Nummer is a running count, not the slot index. Example: if only slots 2
                    ' and 5 are used, Nummer 1 and 2 are written.
                    XML_2016_Modernisierung_Schreiben(Xw, Anzahl, .Bauteile_Text, .Beschreibung, .Durchfuehrung_Text, Wert_Schreiben(.Amortisierung, 0), Wert_Schreiben(.Kosten, 0))
                    Anzahl += 1
                End If
            End With
        Next e

        ' The extra-sheet flag is always written as false, whatever the recommendations contain.
        XML_Schreiben(Xw, "n1:Extrablatt-Modernisierung", "false")
    End Sub

    ''' <summary>
    ''' Wraps one recommendation in its own n1:Modernisierungsempfehlungen element. Nummer is passed
    ''' from an Integer counter and converted to String at the call.
    ''' </summary>
    Public Sub XML_2016_Modernisierung_Schreiben(XML As XmlWriter, Nummer As String, Bauteil As String, Massnahme As String, Durchfuehrung As String, Amortisation As String, Kosten As String)
        XML.WriteStartElement("n1:Modernisierungsempfehlungen")

        XML_Schreiben(XML, "n1:Nummer", Nummer)
        XML_Schreiben(XML, "n1:Bauteil-Anlagenteil", Bauteil)
        XML_Schreiben(XML, "n1:Massnahmenbeschreibung", Massnahme)
        XML_Schreiben(XML, "n1:Modernisierungskombination", Durchfuehrung)
        ' Amortisation and Kosten are left out only when the formatted string is exactly "0". Any
        ' other string, including one with decimal places, is still written.
        If Not Amortisation = "0" Then XML_Schreiben(XML, "n1:Amortisation", Amortisation)
        If Not Kosten = "0" Then XML_Schreiben(XML, "n1:spezifische-Kosten", Kosten)


        XML.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Writes one n1:Bauteil-Opak element for each active, named component in five arrays, in this
    ''' order: Wand, Sohle, Decke, Abseite, Keller. Each loop runs from 1 to that array's
    ''' VB_Anzahl_BT_* count, so the export order follows the array order. The loop variable
    ''' Geschoss is only a component index.
    ''' </summary>
    Public Sub XML_2016_Bauteil_Opak_Schreiben(Xw As XmlWriter)
        Dim Geschoss As Integer

        For Geschoss = 1 To VB_Anzahl_BT_Wand
            With VB_BT_Wand(Geschoss)
                ' Nothing compares equal to "" in Visual Basic string comparison, so unnamed
                ' entries are skipped as well. Because And does not short-circuit, both sides are
                ' always evaluated.
                If Not .Bezeichnung = "" And .Aktiv Then
                    Xw.WriteStartElement("n1:Bauteil-Opak")

                    XML_Schreiben(Xw, "n1:Flaechenbezeichnung", .Bezeichnung)
                    ' The net area written is Flaeche minus Abzugsflaeche, for example 25 - 4 =
                    ' 21.
                    XML_Schreiben(Xw, "n1:Flaeche", Wert_Schreiben(.Flaeche - .Abzugsflaeche, 0))
                    XML_Schreiben(Xw, "n1:U-Wert", Wert_Schreiben(.UWert, 1))
                    XML_Schreiben(Xw, "n1:Ausrichtung", .Himmelsrichtung_XML)
                    XML_Schreiben(Xw, "n1:grenztAn", .Medium_XML)

                    Xw.WriteEndElement()
                End If
            End With
        Next Geschoss

        ' Same element layout for the Sohle components.
        For Geschoss = 1 To VB_Anzahl_BT_Sohle
            With VB_BT_Sohle(Geschoss)
                If Not .Bezeichnung = "" And .Aktiv Then
                    Xw.WriteStartElement("n1:Bauteil-Opak")

                    XML_Schreiben(Xw, "n1:Flaechenbezeichnung", .Bezeichnung)
                    XML_Schreiben(Xw, "n1:Flaeche", Wert_Schreiben(.Flaeche - .Abzugsflaeche, 0))
                    XML_Schreiben(Xw, "n1:U-Wert", Wert_Schreiben(.UWert, 1))
                    XML_Schreiben(Xw, "n1:Ausrichtung", .Himmelsrichtung_XML)
                    XML_Schreiben(Xw, "n1:grenztAn", .Medium_XML)
                    Xw.WriteEndElement()
                End If
            End With
        Next Geschoss

        ' Same element layout for the Decke components.
        For Geschoss = 1 To VB_Anzahl_BT_Decke
            With VB_BT_Decke(Geschoss)
                If Not .Bezeichnung = "" And .Aktiv Then
                    Xw.WriteStartElement("n1:Bauteil-Opak")

                    XML_Schreiben(Xw, "n1:Flaechenbezeichnung", .Bezeichnung)
                    XML_Schreiben(Xw, "n1:Flaeche", Wert_Schreiben(.Flaeche - .Abzugsflaeche, 0))
                    XML_Schreiben(Xw, "n1:U-Wert", Wert_Schreiben(.UWert, 1))
                    XML_Schreiben(Xw, "n1:Ausrichtung", .Himmelsrichtung_XML)
                    XML_Schreiben(Xw, "n1:grenztAn", .Medium_XML)
                    Xw.WriteEndElement()
                End If
            End With
        Next Geschoss

        ' Same element layout for the Abseite components.
        For Geschoss = 1 To VB_Anzahl_BT_Abseite
            With VB_BT_Abseite(Geschoss)
                If Not .Bezeichnung = "" And .Aktiv Then
                    Xw.WriteStartElement("n1:Bauteil-Opak")

                    XML_Schreiben(Xw, "n1:Flaechenbezeichnung", .Bezeichnung)
                    XML_Schreiben(Xw, "n1:Flaeche", Wert_Schreiben(.Flaeche - .Abzugsflaeche, 0))
                    XML_Schreiben(Xw, "n1:U-Wert", Wert_Schreiben(.UWert, 1))
                    XML_Schreiben(Xw, "n1:Ausrichtung", .Himmelsrichtung_XML)
                    XML_Schreiben(Xw, "n1:grenztAn", .Medium_XML)
                    Xw.WriteEndElement()
                End If
            End With
        Next Geschoss
        ' Same element layout for the Keller components, which are written last.
        For Geschoss = 1 To VB_Anzahl_BT_Keller
            With VB_BT_Keller(Geschoss)
                If Not .Bezeichnung = "" And .Aktiv Then
                    Xw.WriteStartElement("n1:Bauteil-Opak")

                    XML_Schreiben(Xw, "n1:Flaechenbezeichnung", .Bezeichnung)
                    XML_Schreiben(Xw, "n1:Flaeche", Wert_Schreiben(.Flaeche - .Abzugsflaeche, 0))
                    XML_Schreiben(Xw, "n1:U-Wert", Wert_Schreiben(.UWert, 1))
                    XML_Schreiben(Xw, "n1:Ausrichtung", .Himmelsrichtung_XML)
                    XML_Schreiben(Xw, "n1:grenztAn", .Medium_XML)
                    Xw.WriteEndElement()
                End If
            End With
        Next Geschoss

    End Sub

#End Region


End Module
