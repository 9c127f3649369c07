' Writes the non-residential building section of an energy certificate XML document through a
' forward-only XmlWriter. It reads the global model in VB_Allgemein and the VB_BT_* component
' arrays. The main routine opens n1:Nichtwohngebaeude and n1:Bedarfswerte-NWG, then calls the
' component, zone, plant and result writers in a fixed order, so the output's element order is the
' call order. Each helper opens and closes its own elements and hands the writer back at the
' nesting level it found, which keeps the two closing calls at the end of the main routine
' matched. Several values depend on whether the building is computed as a multi-zone model
' (Randbedingung_Berechnungsart 0) or a single-zone model (1), and the plant writers emit fixed
' literal values rather than model data.
Imports System.Xml
Partial Module Modul_Speichern_Laden

    ''' <summary>
    ''' GEG is used only by being forwarded to the renewable-energy writer near the end.
    ''' </summary>
    Sub XML_2020_2023_2024_Nichtwohngebaeude_Schreiben(ByVal Xw As XmlWriter, GEG As Integer)

        ' This element is closed by the last WriteEndElement in this routine, so everything
        ' written in between is nested inside it.
        Xw.WriteStartElement("n1:Nichtwohngebaeude")


        XML_Schreiben(Xw, "n1:Hauptnutzung-Gebaeudekategorie", VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp_Wert.ToString)


        ' Randbedingung_Berechnungsart picks the data set: 0 reads the multi-zone data in
        ' Nichtwohnbau and 1 reads Nichtwohnbau_Einzonengebaeude. Any other value matches no Case,
        ' so n1:Nettogrundflaeche is then left out entirely. The same pattern repeats below for
        ' volume, thermal bridge surcharge, limit values and the Ein-Zonen-Modell flag.
        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
            Case 0 'Mehrzonen-Gebäude bzw. Gebäude mit gleicher Nutzung ohne Innenbauteile
                XML_Schreiben(Xw, "n1:Nettogrundflaeche", Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche, 0))
            Case 1 'Ein-Zonen-Modell
                XML_Schreiben(Xw, "n1:Nettogrundflaeche", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 0))
        End Select


        ' This element stays open until the second-to-last WriteEndElement, so all component,
        ' zone, plant and result elements become its children.
        Xw.WriteStartElement("n1:Bedarfswerte-NWG")

        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
            Case 0 'Mehrzonen-Gebäude bzw. Gebäude mit gleicher Nutzung ohne Innenbauteile
                XML_Schreiben(Xw, "n1:Bruttovolumen", Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Gesamtbruttovolumen, 0))
            Case 1 'Ein-Zonen-Modell
                XML_Schreiben(Xw, "n1:Bruttovolumen", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtbruttovolumen, 0))
        End Select


        ' Opaque, transparent and roof components are written in this order, each as a run of
        ' sibling elements.
        XML_2020_2023_2024_Bauteil_Opak_Schreiben(Xw)
        XML_2020_2023_2024_Bauteil_Transparent_Schreiben(Xw)
        XML_2020_2023_2024_Bauteil_Dach_Schreiben(Xw)

        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
            Case 0 'Mehrzonen-Gebäude bzw. Gebäude mit gleicher Nutzung ohne Innenbauteile
                ' The second argument to Wert_Schreiben is 3 here, where area and volume pass 0.
                XML_Schreiben(Xw, "n1:Waermebrueckenzuschlag", Wert_Schreiben(VB_Allgemein.Nichtwohnbau.Waermebrueckenfaktor_Wert, 3))
            Case 1 'Ein-Zonen-Modell
                XML_Schreiben(Xw, "n1:Waermebrueckenzuschlag", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Waermebrueckenfaktor_Wert, 3))
        End Select


        ' The value comes from the Bewertung result for the average U-value check. The text is
        ' written as lowercase literals because Boolean.ToString would give "True"/"False".
        Select Case VB_Allgemein.Bewertung.U_Durchschnitt_Erfuellt

            Case False
                XML_Schreiben(Xw, "n1:mittlere-Waermedurchgangskoeffizienten", "false")
            ' Since a Boolean has only these two values, exactly one element is always written.
            Case True
                XML_Schreiben(Xw, "n1:mittlere-Waermedurchgangskoeffizienten", "true")

        End Select


        ' The value is the constant 50 and does not depend on any building data.
        XML_Schreiben(Xw, "n1:Transmissionswaermesenken",
                      Wert_Schreiben(50, 0))


        ' The airtightness category is fixed text, not taken from the model.
        XML_Schreiben(Xw, "n1:Luftdichtheit", "Gebäudekategorie I")

        ' Zone data sits between the airtightness entry and the plant systems.
        XML_2020_2023_2024_Zone_18599_Schreiben(Xw)

        ' Each of these four writers adds one element: n1:Heizsystem,
        ' n1:Warmwasserbereitungssystem, n1:Kaelteanlage and n1:RLT-System. The heating, hot water
        ' and cooling writers also add sibling elements after theirs. All of their contents are
        ' fixed literals.
        XML_2020_2023_2024_Heizungsanlage_NWB_18599_Schreiben(Xw)
        XML_2020_2023_2024_Trinkwasseranlage_NWB_18599_Schreiben(Xw)
        XML_2020_2023_2024_Kaelte_NWB_18599_Schreiben(Xw)
        XML_2020_2023_2024_RLT_NWB_18599_Schreiben(Xw)


        ' Both automation grades are fixed at "C".
        XML_Schreiben(Xw, "n1:Automatisierungsgrad", "C")

        XML_Schreiben(Xw, "n1:Automatisierungsgrad-Technisches-Gebaeudemanagement", "C")

        ' Only the annual value (.Jahr) of the credited local PV electricity is written.
        XML_Schreiben(Xw, "n1:angerechneter-lokaler-erneuerbarer-Strom", Wert_Schreiben(VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr, 0))

        ' The innovation clause and district rule flags use the same lowercase true/false pattern
        ' as the U-value check.
        If VB_Allgemein.Energieausweis.Check_Innovationsklausel = True Then XML_Schreiben(Xw, "n1:Innovationsklausel", "true") Else XML_Schreiben(Xw, "n1:Innovationsklausel", "false")
        If VB_Allgemein.Energieausweis.Check_Quartierregelung = True Then XML_Schreiben(Xw, "n1:Quartiersregelung", "true") Else XML_Schreiben(Xw, "n1:Quartiersregelung", "false")


        ' This limit is written for every building, whatever Anlass_der_Berechnung holds, and the
        ' branches below add the remaining limits.
        XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Hoechstwert-Bestand",
                               Wert_Schreiben(VB_Allgemein.Bewertung.Q_p_Altbau_Jahr, 2))

        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
            Case 0 'Mehrzonen-Gebäude bzw. Gebäude mit gleicher Nutzung ohne Innenbauteile
                ' Anlass_der_Berechnung 1 writes the existing-building (Bestand) final-energy and
                ' emission limits, and any other value writes the three new-building (Neubau)
                ' limits. For example, with Berechnungsart 0 and Anlass 2, the output has
                ' Primaerenergiebedarf-Hoechstwert-Bestand followed by the three ...-Neubau
                ' elements.
                If VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung = 1 Then
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Hoechstwert-Bestand", Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_Altbau_Jahr, 2))
                    XML_Schreiben(Xw, "n1:Treibhausgasemissionen-Hoechstwert-Bestand", Wert_Schreiben(VB_Allgemein.Bewertung.CO2_Altbau_Jahr, 2))
                Else
                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Hoechstwert-Neubau", Wert_Schreiben(VB_Allgemein.Bewertung.Q_p_zul_Jahr, 2))
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Hoechstwert-Neubau", Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_zul_Jahr, 2))
                    XML_Schreiben(Xw, "n1:Treibhausgasemissionen-Hoechstwert-Neubau", Wert_Schreiben(VB_Allgemein.Bewertung.CO2_zul_Jahr, 2))
                End If

            Case 1 'Ein-Zonen-Modell
                ' Here the Anlass flag is read from the single-zone data, but the limit values
                ' still come from Bewertung, exactly as in the multi-zone branch.
                If VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Anlass_der_Berechnung = 1 Then
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Hoechstwert-Bestand", Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_Altbau_Jahr, 2))
                    XML_Schreiben(Xw, "n1:Treibhausgasemissionen-Hoechstwert-Bestand", Wert_Schreiben(VB_Allgemein.Bewertung.CO2_Altbau_Jahr, 2))
                Else
                    XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Hoechstwert-Neubau", Wert_Schreiben(VB_Allgemein.Bewertung.Q_p_zul_Jahr, 2))
                    XML_Schreiben(Xw, "n1:Endenergiebedarf-Hoechstwert-Neubau", Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_zul_Jahr, 2))
                    XML_Schreiben(Xw, "n1:Treibhausgasemissionen-Hoechstwert-Neubau", Wert_Schreiben(VB_Allgemein.Bewertung.CO2_zul_Jahr, 2))
                End If
        End Select

        ' Energy carriers come between the limit values and the per-area demand figures.
        XML_2020_2023_2024_Energietraeger_NWB_18599_Schreiben(Xw)


        ' Heat, electricity and total final energy are taken from Q_f_Waerme_Jahr, Q_f_Hilfe_Jahr
        ' and Q_f_vorh_Jahr. The total is written as stored and is not summed here.
        XML_Schreiben(Xw, "n1:Endenergiebedarf-Waerme-NGF", Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_Waerme_Jahr, 1))
        XML_Schreiben(Xw, "n1:Endenergiebedarf-Strom-NGF", Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_Hilfe_Jahr, 1))
        XML_Schreiben(Xw, "n1:Endenergiebedarf-Gesamt-NGF", Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_vorh_Jahr, 1))

        XML_Schreiben(Xw, "n1:Primaerenergiebedarf-NGF", Wert_Schreiben(VB_Allgemein.Bewertung.Q_p_vorh_Jahr, 1))

        ' The Ein-Zonen-Modell flag follows Berechnungsart; a value other than 0 or 1 writes no
        ' flag at all.
        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
            Case 0 'Mehrzonen-Gebäude bzw. Gebäude mit gleicher Nutzung ohne Innenbauteile
                XML_Schreiben(Xw, "n1:Ein-Zonen-Modell", "false")
            Case 1 'Ein-Zonen-Modell
                XML_Schreiben(Xw, "n1:Ein-Zonen-Modell", "true")
        End Select


        If VB_Allgemein.Energieausweis.Check_Vereinfachte_Datenaufnahme = True Then XML_Schreiben(Xw, "n1:Vereinfachte-Datenaufnahme", "true") Else XML_Schreiben(Xw, "n1:Vereinfachte-Datenaufnahme", "false")


        ' This simplification flag is always written as false.
        XML_Schreiben(Xw, "n1:Vereinfachungen-18599-1-D", "false")


        ' The literal 1 and the GEG value are passed through unchanged.
        XML_2020_2023_2024_Erneuerbare_Energien_Schreiben(Xw, 1, GEG)


        ' This is the last child of n1:Bedarfswerte-NWG.
        XML_2020_2023_2024_SWS_Schreiben(Xw)

        ' This closes n1:Bedarfswerte-NWG, and the next call closes n1:Nichtwohngebaeude. Both
        ' depend on every helper above having closed exactly what it opened.
        Xw.WriteEndElement()

        Xw.WriteEndElement()


    End Sub

    ''' <summary>
    ''' Writes one n1:Bauteil-Opak for each usable entry in the wall, floor slab, ceiling, Abseite
    ''' and basement arrays, in that group order, with the same child elements for each. The arrays
    ''' are read from index 1 up to their count, so a count of 0 skips the group.
    ''' </summary>
    Sub XML_2020_2023_2024_Bauteil_Opak_Schreiben(ByVal Xw As XmlWriter)


        For i As Integer = 1 To VB_Anzahl_BT_Wand


            With VB_BT_Wand(i)


                ' VB's And evaluates both operands. An entry is written only when Bezeichnung is
                ' non-empty and Aktiv is True, so such entries are left out whole rather than
                ' written in part.
                If Not (.Bezeichnung = "") And (.Aktiv) Then

                    Xw.WriteStartElement("n1:Bauteil-Opak")

                    XML_Schreiben(Xw, "n1:Flaechenbezeichnung", String_Schreiben(.Bezeichnung, 1, 490))
                    ' The net area is the gross area minus the deducted area: a wall of 30 with 6
                    ' deducted gives 24. Transparent components write their full area instead.
                    XML_Schreiben(Xw, "n1:Flaeche", Wert_Schreiben(.Flaeche - .Abzugsflaeche, 0))
                    XML_Schreiben(Xw, "n1:U-Wert", Wert_Schreiben(.UWert, 1))
                    ' The *_XML properties are written unchanged, so they must already hold the
                    ' text the document expects.
                    XML_Schreiben(Xw, "n1:Ausrichtung", .Himmelsrichtung_XML)

                    XML_Schreiben(Xw, "n1:grenztAn", .Medium_XML)


                    XML_Schreiben(Xw, "n1:Glasdach-Lichtband-Lichtkuppel", .Lichtkuppel_XML)
                    XML_Schreiben(Xw, "n1:Vorhangfassade", .Vorhangfassade_XML)


                    Xw.WriteEndElement()

                End If

            End With

        Next

        ' Floor slabs use the same filter and child layout as walls.
        For i As Integer = 1 To VB_Anzahl_BT_Sohle


            With VB_BT_Sohle(i)


                If Not (.Bezeichnung = "") And (.Aktiv) Then

                    Xw.WriteStartElement("n1:Bauteil-Opak")

                    XML_Schreiben(Xw, "n1:Flaechenbezeichnung", String_Schreiben(.Bezeichnung, 1, 490))
                    XML_Schreiben(Xw, "n1:Flaeche", Wert_Schreiben(.Flaeche - .Abzugsflaeche, 0))
                    XML_Schreiben(Xw, "n1:U-Wert", Wert_Schreiben(.UWert, 1))
                    XML_Schreiben(Xw, "n1:Ausrichtung", .Himmelsrichtung_XML)

                    XML_Schreiben(Xw, "n1:grenztAn", .Medium_XML)


                    XML_Schreiben(Xw, "n1:Glasdach-Lichtband-Lichtkuppel", .Lichtkuppel_XML)
                    XML_Schreiben(Xw, "n1:Vorhangfassade", .Vorhangfassade_XML)


                    Xw.WriteEndElement()

                End If

            End With

        Next

        ' Ceilings use the same filter and child layout as walls.
        For i As Integer = 1 To VB_Anzahl_BT_Decke


            With VB_BT_Decke(i)


                If Not (.Bezeichnung = "") And (.Aktiv) Then

                    Xw.WriteStartElement("n1:Bauteil-Opak")

                    XML_Schreiben(Xw, "n1:Flaechenbezeichnung", String_Schreiben(.Bezeichnung, 1, 490))
                    XML_Schreiben(Xw, "n1:Flaeche", Wert_Schreiben(.Flaeche - .Abzugsflaeche, 0))
                    XML_Schreiben(Xw, "n1:U-Wert", Wert_Schreiben(.UWert, 1))
                    XML_Schreiben(Xw, "n1:Ausrichtung", .Himmelsrichtung_XML)

                    XML_Schreiben(Xw, "n1:grenztAn", .Medium_XML)


                    XML_Schreiben(Xw, "n1:Glasdach-Lichtband-Lichtkuppel", .Lichtkuppel_XML)
                    XML_Schreiben(Xw, "n1:Vorhangfassade", .Vorhangfassade_XML)


                    Xw.WriteEndElement()

                End If

            End With

        Next

        ' Abseite entries use the same filter and child layout as walls.
        For i As Integer = 1 To VB_Anzahl_BT_Abseite


            With VB_BT_Abseite(i)


                If Not (.Bezeichnung = "") And (.Aktiv) Then

                    Xw.WriteStartElement("n1:Bauteil-Opak")

                    XML_Schreiben(Xw, "n1:Flaechenbezeichnung", String_Schreiben(.Bezeichnung, 1, 490))
                    XML_Schreiben(Xw, "n1:Flaeche", Wert_Schreiben(.Flaeche - .Abzugsflaeche, 0))
                    XML_Schreiben(Xw, "n1:U-Wert", Wert_Schreiben(.UWert, 1))
                    XML_Schreiben(Xw, "n1:Ausrichtung", .Himmelsrichtung_XML)

                    XML_Schreiben(Xw, "n1:grenztAn", .Medium_XML)


                    XML_Schreiben(Xw, "n1:Glasdach-Lichtband-Lichtkuppel", .Lichtkuppel_XML)
                    XML_Schreiben(Xw, "n1:Vorhangfassade", .Vorhangfassade_XML)


                    Xw.WriteEndElement()

                End If

            End With

        Next

        ' Basement entries use the same filter and child layout as walls.
        For i As Integer = 1 To VB_Anzahl_BT_Keller


            With VB_BT_Keller(i)


                If Not (.Bezeichnung = "") And (.Aktiv) Then

                    Xw.WriteStartElement("n1:Bauteil-Opak")

                    XML_Schreiben(Xw, "n1:Flaechenbezeichnung", String_Schreiben(.Bezeichnung, 1, 490))
                    XML_Schreiben(Xw, "n1:Flaeche", Wert_Schreiben(.Flaeche - .Abzugsflaeche, 0))
                    XML_Schreiben(Xw, "n1:U-Wert", Wert_Schreiben(.UWert, 1))
                    XML_Schreiben(Xw, "n1:Ausrichtung", .Himmelsrichtung_XML)

                    XML_Schreiben(Xw, "n1:grenztAn", .Medium_XML)


                    XML_Schreiben(Xw, "n1:Glasdach-Lichtband-Lichtkuppel", .Lichtkuppel_XML)
                    XML_Schreiben(Xw, "n1:Vorhangfassade", .Vorhangfassade_XML)


                    Xw.WriteEndElement()

                End If

            End With

        Next

    End Sub

    ''' <summary>
    ''' Writes windows, then roof windows, as n1:Bauteil-Transparent. Unlike the opaque elements
    ''' these carry UWert_Gesamt and GWert_Gesamt and have no n1:grenztAn.
    ''' </summary>
    Sub XML_2020_2023_2024_Bauteil_Transparent_Schreiben(ByVal Xw As XmlWriter)


        For i As Integer = 1 To VB_Anzahl_BT_Fenster


            With VB_BT_Fenster(i)


                If Not (.Bezeichnung = "") And (.Aktiv) Then

                    Xw.WriteStartElement("n1:Bauteil-Transparent")

                    XML_Schreiben(Xw, "n1:Flaechenbezeichnung", String_Schreiben(.Bezeichnung, 1, 490))
                    ' The full Flaeche is written here, with no deduction subtracted.
                    XML_Schreiben(Xw, "n1:Flaeche", Wert_Schreiben(.Flaeche, 0))
                    XML_Schreiben(Xw, "n1:U-Wert", Wert_Schreiben(.UWert_Gesamt, 1))
                    XML_Schreiben(Xw, "n1:g-Wert", Wert_Schreiben(.GWert_Gesamt, 1))
                    XML_Schreiben(Xw, "n1:Ausrichtung", .Himmelsrichtung_XML)


                    XML_Schreiben(Xw, "n1:Glasdach-Lichtband-Lichtkuppel", .Lichtkuppel_XML)
                    XML_Schreiben(Xw, "n1:Vorhangfassade", .Vorhangfassade_XML)


                    Xw.WriteEndElement()

                End If

            End With

        Next

        ' Roof windows use the same filter and child layout as windows.
        For i As Integer = 1 To VB_Anzahl_BT_Dachfenster


            With VB_BT_Dachfenster(i)


                If Not (.Bezeichnung = "") And (.Aktiv) Then

                    Xw.WriteStartElement("n1:Bauteil-Transparent")

                    XML_Schreiben(Xw, "n1:Flaechenbezeichnung", String_Schreiben(.Bezeichnung, 1, 490))
                    XML_Schreiben(Xw, "n1:Flaeche", Wert_Schreiben(.Flaeche, 0))
                    XML_Schreiben(Xw, "n1:U-Wert", Wert_Schreiben(.UWert_Gesamt, 1))
                    XML_Schreiben(Xw, "n1:g-Wert", Wert_Schreiben(.GWert_Gesamt, 1))
                    XML_Schreiben(Xw, "n1:Ausrichtung", .Himmelsrichtung_XML)

                    XML_Schreiben(Xw, "n1:Glasdach-Lichtband-Lichtkuppel", .Lichtkuppel_XML)
                    XML_Schreiben(Xw, "n1:Vorhangfassade", .Vorhangfassade_XML)


                    Xw.WriteEndElement()

                End If

            End With

        Next

    End Sub

    ''' <summary>
    ''' Each active, named roof component gets only its name, net area (Flaeche - Abzugsflaeche) and
    ''' U-value.
    ''' </summary>
    Sub XML_2020_2023_2024_Bauteil_Dach_Schreiben(ByVal Xw As XmlWriter)


        For i As Integer = 1 To VB_Anzahl_BT_Dach


            With VB_BT_Dach(i)


                If Not (.Bezeichnung = "") And (.Aktiv) Then

                    Xw.WriteStartElement("n1:Bauteil-Dach")

                    XML_Schreiben(Xw, "n1:Flaechenbezeichnung", String_Schreiben(.Bezeichnung, 1, 490))
                    XML_Schreiben(Xw, "n1:Flaeche", Wert_Schreiben(.Flaeche - .Abzugsflaeche, 0))
                    XML_Schreiben(Xw, "n1:U-Wert", Wert_Schreiben(.UWert, 1))

                    Xw.WriteEndElement()

                End If

            End With

        Next

    End Sub

    ''' <summary>
    ''' Writes fixed literal heating data in the 4701 form: a closed n1:Heizungsanlage followed by
    ''' three sibling elements at the caller's level.
    ''' </summary>
    Sub XML_2020_2023_2024_Heizungsanlage_4701_Schreiben(ByVal Xw As XmlWriter)


        Xw.WriteStartElement("n1:Heizungsanlage")


        XML_Schreiben(Xw, "n1:Waermeerzeuger-Bauweise-4701", "Standard-Heizkessel als Gas-Spezial-Heizkessel")
        XML_Schreiben(Xw, "n1:Nennleistung", "100")
        XML_Schreiben(Xw, "n1:Waermeerzeuger-Baujahr", "1989")
        XML_Schreiben(Xw, "n1:Anzahl-baugleiche", "0")
        XML_Schreiben(Xw, "n1:Energietraeger", "Bioöl")
        XML_Schreiben(Xw, "n1:Primaerenergiefaktor", "1.2")
        XML_Schreiben(Xw, "n1:Emissionsfaktor", "100")

        ' The element is closed before the buffer, design temperature and inside-envelope entries,
        ' so those three become its siblings, not its children.
        Xw.WriteEndElement()

        XML_Schreiben(Xw, "n1:Pufferspeicher-Nenninhalt", "100")
        XML_Schreiben(Xw, "n1:Heizkreisauslegungstemperatur", "55/45")
        XML_Schreiben(Xw, "n1:Heizungsanlage-innerhalb-Huelle", "true")


    End Sub

    ''' <summary>
    ''' Writes fixed literal hot-water data in the 4701 form. The storage and circulation entries
    ''' follow the closed element as siblings.
    ''' </summary>
    Sub XML_2020_2023_2024_Trinkwasseranlage_4701_Schreiben(ByVal Xw As XmlWriter)


        Xw.WriteStartElement("n1:Trinkwarmwasseranlage")

        XML_Schreiben(Xw, "n1:Trinkwarmwassererzeuger-Bauweise-4701", "Elektro-Durchlauferhitzer")
        XML_Schreiben(Xw, "n1:Trinkwarmwassererzeuger-Baujahr", "1989")
        XML_Schreiben(Xw, "n1:Anzahl-baugleiche", "0")


        Xw.WriteEndElement()

        XML_Schreiben(Xw, "n1:Trinkwarmwasserspeicher-Nenninhalt", "50")
        XML_Schreiben(Xw, "n1:Trinkwarmwasserverteilung-Zirkulation", "true")


    End Sub

    ''' <summary>
    ''' Writes the same fixed heating literals as the non-residential 18599 writer, under
    ''' n1:Heizsystem.
    ''' </summary>
    Sub XML_2020_2023_2024_Heizungsanlage_WB_18599_Schreiben(ByVal Xw As XmlWriter)


        Xw.WriteStartElement("n1:Heizsystem")


        XML_Schreiben(Xw, "n1:Waermeerzeuger-Bauweise-18599", "Standard-Heizkessel als Gas-Spezial-Heizkessel")
        XML_Schreiben(Xw, "n1:Nennleistung", "100")
        XML_Schreiben(Xw, "n1:Waermeerzeuger-Baujahr", "1989")
        XML_Schreiben(Xw, "n1:Anzahl-baugleiche", "0")
        XML_Schreiben(Xw, "n1:Energietraeger", "Bioöl")
        XML_Schreiben(Xw, "n1:Primaerenergiefaktor", "1.2")
        XML_Schreiben(Xw, "n1:Emissionsfaktor", "100")

        Xw.WriteEndElement()

        XML_Schreiben(Xw, "n1:Pufferspeicher-Nenninhalt", "100")
        XML_Schreiben(Xw, "n1:Auslegungstemperatur", "55/45")
        XML_Schreiben(Xw, "n1:Heizsystem-innerhalb-Huelle", "true")


    End Sub

    ''' <summary>
    ''' Writes the same fixed hot-water literals as the non-residential 18599 writer, under
    ''' n1:Warmwasserbereitungssystem.
    ''' </summary>
    Sub XML_2020_2023_2024_Trinkwasseranlage_WB_18599_Schreiben(ByVal Xw As XmlWriter)


        Xw.WriteStartElement("n1:Warmwasserbereitungssystem")

        XML_Schreiben(Xw, "n1:Trinkwarmwassererzeuger-Bauweise-18599", "Standard-Heizkessel als Pelletkessel")
        XML_Schreiben(Xw, "n1:Trinkwarmwassererzeuger-Baujahr", "1989")
        XML_Schreiben(Xw, "n1:Anzahl-baugleiche", "0")


        Xw.WriteEndElement()

        XML_Schreiben(Xw, "n1:Trinkwarmwasserspeicher-Nenninhalt", "50")
        XML_Schreiben(Xw, "n1:Trinkwarmwasserverteilung-Zirkulation", "true")


    End Sub

    ''' <summary>
    ''' Writes fixed heating literals: a closed n1:Heizsystem followed by buffer, design temperature
    ''' and inside-envelope siblings.
    ''' </summary>
    Sub XML_2020_2023_2024_Heizungsanlage_NWB_18599_Schreiben(ByVal Xw As XmlWriter)


        Xw.WriteStartElement("n1:Heizsystem")


        XML_Schreiben(Xw, "n1:Waermeerzeuger-Bauweise-18599", "Standard-Heizkessel als Gas-Spezial-Heizkessel")
        XML_Schreiben(Xw, "n1:Nennleistung", "100")
        XML_Schreiben(Xw, "n1:Waermeerzeuger-Baujahr", "1989")
        XML_Schreiben(Xw, "n1:Anzahl-baugleiche", "0")
        XML_Schreiben(Xw, "n1:Energietraeger", "Bioöl")
        XML_Schreiben(Xw, "n1:Primaerenergiefaktor", "1.2")
        XML_Schreiben(Xw, "n1:Emissionsfaktor", "100")

        Xw.WriteEndElement()

        XML_Schreiben(Xw, "n1:Pufferspeicher-Nenninhalt", "100")
        XML_Schreiben(Xw, "n1:Auslegungstemperatur", "55/45")
        XML_Schreiben(Xw, "n1:Heizsystem-innerhalb-Huelle", "true")


    End Sub

    ''' <summary>
    ''' Writes fixed hot-water literals: a closed n1:Warmwasserbereitungssystem followed by storage
    ''' and circulation siblings.
    ''' </summary>
    Sub XML_2020_2023_2024_Trinkwasseranlage_NWB_18599_Schreiben(ByVal Xw As XmlWriter)


        Xw.WriteStartElement("n1:Warmwasserbereitungssystem")

        XML_Schreiben(Xw, "n1:Trinkwarmwassererzeuger-Bauweise-18599", "Standard-Heizkessel als Pelletkessel")
        XML_Schreiben(Xw, "n1:Trinkwarmwassererzeuger-Baujahr", "1989")
        XML_Schreiben(Xw, "n1:Anzahl-baugleiche", "0")


        Xw.WriteEndElement()

        XML_Schreiben(Xw, "n1:Trinkwarmwasserspeicher-Nenninhalt", "50")
        XML_Schreiben(Xw, "n1:Trinkwarmwasserverteilung-Zirkulation", "true")


    End Sub

    ''' <summary>
    ''' Writes fixed cooling literals inside n1:Kaelteanlage.
    ''' </summary>
    Sub XML_2020_2023_2024_Kaelte_NWB_18599_Schreiben(ByVal Xw As XmlWriter)


        Xw.WriteStartElement("n1:Kaelteanlage")

        XML_Schreiben(Xw, "n1:Kaelteerzeuger-Bauweise", "Kolben- und Scrollverdichteranlagen")
        XML_Schreiben(Xw, "n1:Kaelteerzeuger-Regelung", "ein-aus")
        XML_Schreiben(Xw, "n1:Rueckkuehlung-Bauweise", "Sonstiges")
        XML_Schreiben(Xw, "n1:Kaelteverteilung-Primaerkreis-Temperatur", "6/12 oder kälter")
        XML_Schreiben(Xw, "n1:Nennkaelteleistung", "0")
        XML_Schreiben(Xw, "n1:Kaelteerzeuger-Baujahr", "2020")
        XML_Schreiben(Xw, "n1:Anzahl-baugleiche", "0")
        XML_Schreiben(Xw, "n1:Energietraeger", "Strom netzbezogen")
        XML_Schreiben(Xw, "n1:Primaerenergiefaktor", "1.8")


        Xw.WriteEndElement()

        ' The two coverage shares are written after the closed element, as siblings, both fixed at
        ' 0.
        XML_Schreiben(Xw, "n1:Deckungsanteil-RLT-Kuehlung", "0")
        XML_Schreiben(Xw, "n1:Deckungsanteil-Direkte-Raumkuehlung", "0")


    End Sub

    ''' <summary>
    ''' Writes fixed ventilation literals. All of them sit inside n1:RLT-System, and nothing follows
    ''' it at the caller's level.
    ''' </summary>
    Sub XML_2020_2023_2024_RLT_NWB_18599_Schreiben(ByVal Xw As XmlWriter)


        Xw.WriteStartElement("n1:RLT-System")

        XML_Schreiben(Xw, "n1:Funktion-Zuluft", "true")
        XML_Schreiben(Xw, "n1:Funktion-Abluft", "true")
        XML_Schreiben(Xw, "n1:WRG-Rueckwaermzahl", "5")
        XML_Schreiben(Xw, "n1:Funktion-Heizregister", "true")
        XML_Schreiben(Xw, "n1:Funktion-Kuehlregister", "true")
        XML_Schreiben(Xw, "n1:Funktion-Dampfbefeuchter", "true")
        XML_Schreiben(Xw, "n1:Funktion-Wasserbefeuchter", "true")
        XML_Schreiben(Xw, "n1:Energietraeger-Befeuchtung", "Bioöl")
        XML_Schreiben(Xw, "n1:Anzahl-baugleiche", "0")

        Xw.WriteEndElement()


    End Sub

End Module
