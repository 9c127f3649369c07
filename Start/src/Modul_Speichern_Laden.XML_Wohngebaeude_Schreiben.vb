' Writes the residential-building section of an energy certificate as XML through a
' caller-supplied XmlWriter. Berechnungsart selects the data source. A value of 0 reads
' VB_Allgemein.Wohnbau and writes a Bedarfswerte-4108-4701 block. A value of 1 reads
' VB_Allgemein.Wohnbau_18599 and VB_Wohnbau_18599 and writes a Bedarfswerte-18599 block. Any other
' value writes nothing. Both branches write scalar elements through XML_Schreiben and hand the
' components, heating, hot water, energy carriers, renewables and SWS parts to other routines of
' this module in a fixed order. Every value comes from shared state, so that state must be filled
' in before this is called.
Imports System.Xml

Partial Module Modul_Speichern_Laden

    ''' <summary>
    ''' XML-Export für 2020,2023 und 2024 Wohngebäude
    ''' </summary>
    Sub XML_2020_2023_2024_Wohngebaeude_Schreiben(ByVal Xw As Xml.XmlWriter, ByVal Berechnungsart As Integer, ByVal GEG As Integer)

        ' Because XmlWriter only writes forward, the element order in the output is exactly the
        ' order of the calls below.
        If Berechnungsart = 0 Then

            ' This element stays open to the end of the branch. The two WriteEndElement calls at
            ' the end close Bedarfswerte first and then this element.
            Xw.WriteStartElement("n1:Wohngebaeude")

            ' Codes outside 0 to 6 match no Case, so no Gebaeudetyp element is written at all. For
            ' codes 5 and 6 the text also depends on GEG. With GEG 2020 both become "Sonstiges",
            ' and with 2023 or later each gets its own label. Any other GEG value, such as 2021,
            ' again writes nothing. Example: code 5 with GEG 2024 writes "Beidseitig angebautes
            ' Gebäude".
            Select Case VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp_WB

                Case 0
                    Call XML_Schreiben(Xw, "n1:Gebaeudetyp", "Einfamilienhaus")
                Case 1
                    Call XML_Schreiben(Xw, "n1:Gebaeudetyp", "Zweifamilienhaus")
                Case 2
                    Call XML_Schreiben(Xw, "n1:Gebaeudetyp", "Mehrfamilienhaus")
                Case 3
                    Call XML_Schreiben(Xw, "n1:Gebaeudetyp", "Wohnteil gemischt genutztes Gebäude")
                Case 4
                    Call XML_Schreiben(Xw, "n1:Gebaeudetyp", "Sonstiges")
                Case 5

                    Select Case GEG

                        Case 2020
                            Call XML_Schreiben(Xw, "n1:Gebaeudetyp", "Sonstiges")
                        Case Is >= 2023
                            Call XML_Schreiben(Xw, "n1:Gebaeudetyp", "Beidseitig angebautes Gebäude")

                    End Select

                Case 6

                    Select Case GEG

                        Case 2020
                            Call XML_Schreiben(Xw, "n1:Gebaeudetyp", "Sonstiges")
                        Case Is >= 2023
                            Call XML_Schreiben(Xw, "n1:Gebaeudetyp", "Einseitig angebautes Gebäude")

                    End Select

            End Select

            ' Each number goes through Wert_Schreiben with a second argument (0 here) and is then
            ' turned into text with CStr. The useful area in this branch comes from Wohnbau.ANutz.
            Call XML_Schreiben(Xw, "n1:Anzahl-Wohneinheiten", CStr(Wert_Schreiben(VB_Allgemein.Energieausweis.Randbedingung_Anzahl_Wohneinheiten, 0)))
            Call XML_Schreiben(Xw, "n1:Gebaeudenutzflaeche", CStr(Wert_Schreiben(VB_Allgemein.Wohnbau.ANutz, 0)))

            'Bedarfswerte
            Xw.WriteStartElement("n1:Bedarfswerte-4108-4701")
            'Gebäudeform
            Select Case VB_Allgemein.Energieausweis.Randbedingung_Anbaugrad

                ' Only codes 0 to 2 produce a Wohngebaeude-Anbaugrad element; any other value
                ' leaves it out.
                Case 0
                    Call XML_Schreiben(Xw, "n1:Wohngebaeude-Anbaugrad", "freistehend")
                Case 1
                    Call XML_Schreiben(Xw, "n1:Wohngebaeude-Anbaugrad", "einseitig angebaut")
                Case 2
                    Call XML_Schreiben(Xw, "n1:Wohngebaeude-Anbaugrad", "zweiseitig angebaut")

            End Select
            Call XML_Schreiben(Xw, "n1:Bruttovolumen", CStr(Wert_Schreiben(VB_Allgemein.Wohnbau.Bruttovolumen, 0)))
            ' The floor height is the only geometry value here that passes 2 to Wert_Schreiben;
            ' the volume and area pass 0.
            Call XML_Schreiben(Xw, "n1:durchschnittliche-Geschosshoehe", CStr(Wert_Schreiben(VB_Allgemein.Wohnbau.Geschosshoehe, 2)))
            ' The opaque, transparent and roof component sections are nested inside Bedarfswerte
            ' and come before the thermal bridge surcharge.
            Call XML_2020_2023_2024_Bauteil_Opak_Schreiben(Xw)
            Call XML_2020_2023_2024_Bauteil_Transparent_Schreiben(Xw)
            Call XML_2020_2023_2024_Bauteil_Dach_Schreiben(Xw)
            ' The thermal bridge surcharge passes 3 to Wert_Schreiben, the only call in this
            ' branch that does.
            Call XML_Schreiben(Xw, "n1:Waermebrueckenzuschlag", CStr(Wert_Schreiben(VB_Allgemein.Wohnbau.Waermebrueckenfaktor_Wert, 3)))
            Call XML_Schreiben(Xw, "n1:Transmissionswaermeverlust", CStr(Wert_Schreiben(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.QT, 0)))

            ' The air-tightness code maps 0 to "geprüft", 1 to "normal" and 2 to "undicht". Any
            ' other code omits the element.
            Select Case VB_Allgemein.Wohnbau.Dichtheitspruefung

                Case 0
                    Call XML_Schreiben(Xw, "n1:Luftdichtheit", "geprüft")
                Case 1
                    Call XML_Schreiben(Xw, "n1:Luftdichtheit", "normal")
                Case 2
                    Call XML_Schreiben(Xw, "n1:Luftdichtheit", "undicht")

            End Select

            Call XML_Schreiben(Xw, "n1:Lueftungswaermeverlust", CStr(Wert_Schreiben(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.QV, 0)))
            Call XML_Schreiben(Xw, "n1:Solare-Waermegewinne", CStr(Wert_Schreiben(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.QS, 0)))
            Call XML_Schreiben(Xw, "n1:Interne-Waermegewinne", CStr(Wert_Schreiben(VB_Allgemein.Wohnbau.Ergebnisse_Projekt.QI, 0)))
            ' This branch uses the 4701 variants of the heating and hot water writers; the 18599
            ' branch calls its own variants at the same point.
            Call XML_2020_2023_2024_Heizungsanlage_4701_Schreiben(Xw)
            Call XML_2020_2023_2024_Trinkwasseranlage_4701_Schreiben(Xw)
            'Berechnungsverfahren

            If VB_Allgemein.Energieausweis.Check_Vereinfachte_Datenaufnahme Then
                ' The flag is written as the literal lower-case text "true" or "false", not
                ' through a Boolean conversion.
                Call XML_Schreiben(Xw, "n1:Vereinfachte-Datenaufnahme", "true")
            Else
                Call XML_Schreiben(Xw, "n1:Vereinfachte-Datenaufnahme", "false")
            End If

            ' Both HT values come from VB_Allgemein.Bewertung, which both branches share; only the
            ' element names differ between the branches.
            Call XML_Schreiben(Xw, "n1:spezifischer-Transmissionswaermeverlust-Ist", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.HT_vorh, 2)))
            Call XML_Schreiben(Xw, "n1:spezifischer-Transmissionswaermeverlust-Hoechstwert", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.HT_zul, 2)))
            Call XML_Schreiben(Xw, "n1:angerechneter-lokaler-erneuerbarer-Strom", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr, 0)))

            If VB_Allgemein.Energieausweis.Check_Innovationsklausel Then
                Call XML_Schreiben(Xw, "n1:Innovationsklausel", "true")
            Else
                Call XML_Schreiben(Xw, "n1:Innovationsklausel", "false")
            End If

            If VB_Allgemein.Energieausweis.Check_Quartierregelung Then
                Call XML_Schreiben(Xw, "n1:Quartiersregelung", "true")
            Else
                Call XML_Schreiben(Xw, "n1:Quartiersregelung", "false")
            End If

            ' The primary energy limit for existing buildings is written in every case. The If
            ' below then adds either two more Bestand limits or three Neubau limits.
            Call XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Hoechstwert-Bestand", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.Q_p_Altbau_Jahr, 2)))

            ' Only Anlass_der_Berechnung = 1 selects the Bestand limits. Every other value,
            ' including ones with no defined meaning here, falls through to the Neubau limits.
            If VB_Allgemein.Wohnbau.Anlass_der_Berechnung = 1 Then

                Call XML_Schreiben(Xw, "n1:Endenergiebedarf-Hoechstwert-Bestand", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_Altbau_Jahr, 2)))
                Call XML_Schreiben(Xw, "n1:Treibhausgasemissionen-Hoechstwert-Bestand", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.CO2_Altbau_Jahr, 2)))

            Else

                Call XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Hoechstwert-Neubau", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.Q_p_zul_Jahr, 2)))
                Call XML_Schreiben(Xw, "n1:Endenergiebedarf-Hoechstwert-Neubau", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_zul_Jahr, 2)))
                Call XML_Schreiben(Xw, "n1:Treibhausgasemissionen-Hoechstwert-Neubau", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.CO2_zul_Jahr, 2)))

            End If

            ' Berechnungsart is passed on, so the energy carrier writer can tell this branch from
            ' the 18599 branch.
            Call XML_2020_2023_2024_Energietraeger_WB_Schreiben(Xw, Berechnungsart)
            Call XML_Schreiben(Xw, "n1:Endenergiebedarf-Waerme-AN", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_Waerme_Jahr, 2)))
            Call XML_Schreiben(Xw, "n1:Endenergiebedarf-Hilfsenergie-AN", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_Hilfe_Jahr, 2)))
            Call XML_Schreiben(Xw, "n1:Endenergiebedarf-Gesamt", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_vorh_Jahr, 2)))
            Call XML_Schreiben(Xw, "n1:Primaerenergiebedarf", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.Q_p_vorh_Jahr, 2)))
            ' The efficiency class is converted with CStr directly and does not go through
            ' Wert_Schreiben.
            Call XML_Schreiben(Xw, "n1:Energieeffizienzklasse", CStr(VB_Allgemein.Bewertung.Energieeffizienzklasse))
            ' In this branch the renewables section receives the real Berechnungsart, which is 0
            ' here.
            Call XML_2020_2023_2024_Erneuerbare_Energien_Schreiben(Xw, Berechnungsart, GEG)
            Call XML_2020_2023_2024_SWS_Schreiben(Xw)
            ' The first call closes Bedarfswerte-4108-4701 and the second closes Wohngebaeude;
            ' both must run or the document is left unbalanced.
            Xw.WriteEndElement()
            Xw.WriteEndElement()

        ElseIf Berechnungsart = 1 Then

            ' The 18599 branch has the same structure as the first one. It differs in its data
            ' sources, in the Bedarfswerte element name and in several element names for heat
            ' sinks, heat sources and HT.
            Xw.WriteStartElement("n1:Wohngebaeude")

            Select Case VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp_WB

                Case 0
                    Call XML_Schreiben(Xw, "n1:Gebaeudetyp", "Einfamilienhaus")
                Case 1
                    Call XML_Schreiben(Xw, "n1:Gebaeudetyp", "Zweifamilienhaus")
                Case 2
                    Call XML_Schreiben(Xw, "n1:Gebaeudetyp", "Mehrfamilienhaus")
                Case 3
                    Call XML_Schreiben(Xw, "n1:Gebaeudetyp", "Wohnteil gemischt genutztes Gebäude")
                Case 4
                    Call XML_Schreiben(Xw, "n1:Gebaeudetyp", "Sonstiges")
                Case 5

                    Select Case GEG

                        Case 2020
                            Call XML_Schreiben(Xw, "n1:Gebaeudetyp", "Sonstiges")
                        Case Is >= 2023
                            Call XML_Schreiben(Xw, "n1:Gebaeudetyp", "Beidseitig angebautes Gebäude")

                    End Select

                Case 6

                    Select Case GEG

                        Case 2020
                            Call XML_Schreiben(Xw, "n1:Gebaeudetyp", "Sonstiges")
                        Case Is >= 2023
                            Call XML_Schreiben(Xw, "n1:Gebaeudetyp", "Einseitig angebautes Gebäude")

                    End Select

            End Select

            Call XML_Schreiben(Xw, "n1:Anzahl-Wohneinheiten", CStr(Wert_Schreiben(VB_Allgemein.Energieausweis.Randbedingung_Anzahl_Wohneinheiten, 0)))
            ' The useful area and the gross volume come from VB_Allgemein.Wohnbau_18599, not from
            ' Wohnbau.
            Call XML_Schreiben(Xw, "n1:Gebaeudenutzflaeche", CStr(Wert_Schreiben(VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche, 0)))

            'Bedarfswerte
            Xw.WriteStartElement("n1:Bedarfswerte-18599")
            'Gebäudeform
            Select Case VB_Allgemein.Energieausweis.Randbedingung_Anbaugrad

                Case 0
                    Call XML_Schreiben(Xw, "n1:Wohngebaeude-Anbaugrad", "freistehend")
                Case 1
                    Call XML_Schreiben(Xw, "n1:Wohngebaeude-Anbaugrad", "einseitig angebaut")
                Case 2
                    Call XML_Schreiben(Xw, "n1:Wohngebaeude-Anbaugrad", "zweiseitig angebaut")

            End Select
            Call XML_Schreiben(Xw, "n1:Bruttovolumen", CStr(Wert_Schreiben(VB_Allgemein.Wohnbau_18599.Gesamtbruttovolumen, 0)))
            ' The floor height is read from VB_Wohnbau_18599, which is a separate object from
            ' VB_Allgemein.Wohnbau_18599 used in the neighbouring lines.
            Call XML_Schreiben(Xw, "n1:durchschnittliche-Geschosshoehe", CStr(Wert_Schreiben(VB_Wohnbau_18599.Hoehe, 2)))
            Call XML_2020_2023_2024_Bauteil_Opak_Schreiben(Xw)
            Call XML_2020_2023_2024_Bauteil_Transparent_Schreiben(Xw)
            Call XML_2020_2023_2024_Bauteil_Dach_Schreiben(Xw)
            Call XML_Schreiben(Xw, "n1:Waermebrueckenzuschlag", CStr(Wert_Schreiben(VB_Allgemein.Wohnbau_18599.Waermebrueckenfaktor_Wert, 3)))
            ' The heat sink and source values are annual totals, read through .Value.Jahr from the
            ' Q_sink_Normal and Q_source_Normal results of VB_Wohnbau_18599.
            Call XML_Schreiben(Xw, "n1:Transmissionswaermesenken", CStr(Wert_Schreiben(VB_Wohnbau_18599.Q_sink_Normal.Q_T.Value.Jahr, 0)))
            Select Case VB_Wohnbau_18599.Einstufung_der_Dichtheit

                Case 0
                    Call XML_Schreiben(Xw, "n1:Luftdichtheit", "Gebäudekategorie I")
                Case 1
                    Call XML_Schreiben(Xw, "n1:Luftdichtheit", "Gebäudekategorie II")
                Case 2
                    Call XML_Schreiben(Xw, "n1:Luftdichtheit", "Gebäudekategorie III")
                Case 3
                    Call XML_Schreiben(Xw, "n1:Luftdichtheit", "Gebäudekategorie IV")

            End Select
            Call XML_Schreiben(Xw, "n1:Lueftungswaermesenken", CStr(Wert_Schreiben(VB_Wohnbau_18599.Q_sink_Normal.Q_V.Value.Jahr, 0)))
            Call XML_Schreiben(Xw, "n1:Waermequellen-durch-solare-Einstrahlung", CStr(Wert_Schreiben(VB_Wohnbau_18599.Q_source_Normal.Q_S.Value.Jahr, 0)))
            Call XML_Schreiben(Xw, "n1:Interne-Waermequellen", CStr(Wert_Schreiben(VB_Wohnbau_18599.Q_source_Normal.Q_L_source.Value.Jahr, 0)))

            ' Here the 18599 variants of the heating and hot water writers take the place of the
            ' 4701 ones.
            Call XML_2020_2023_2024_Heizungsanlage_WB_18599_Schreiben(Xw)
            Call XML_2020_2023_2024_Trinkwasseranlage_WB_18599_Schreiben(Xw)
            'Berechnungsverfahren

            If VB_Allgemein.Energieausweis.Check_Vereinfachte_Datenaufnahme Then
                Call XML_Schreiben(Xw, "n1:Vereinfachte-Datenaufnahme", "true")
            Else
                Call XML_Schreiben(Xw, "n1:Vereinfachte-Datenaufnahme", "false")
            End If

            ' The same Bewertung HT values as in the first branch are written, here under the
            ' transfer-coefficient element names.
            Call XML_Schreiben(Xw, "n1:spezifischer-Transmissionswaermetransferkoeffizient-Ist", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.HT_vorh, 2)))
            Call XML_Schreiben(Xw, "n1:spezifischer-Transmissionswaermetransferkoeffizient-Hoechstwert", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.HT_zul, 2)))
            Call XML_Schreiben(Xw, "n1:angerechneter-lokaler-erneuerbarer-Strom", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.Strom_PV_Q_p_vorh.Jahr, 0)))

            If VB_Allgemein.Energieausweis.Check_Innovationsklausel Then
                Call XML_Schreiben(Xw, "n1:Innovationsklausel", "true")
            Else
                Call XML_Schreiben(Xw, "n1:Innovationsklausel", "false")
            End If

            If VB_Allgemein.Energieausweis.Check_Quartierregelung Then
                Call XML_Schreiben(Xw, "n1:Quartiersregelung", "true")
            Else
                Call XML_Schreiben(Xw, "n1:Quartiersregelung", "false")
            End If

            Call XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Hoechstwert-Bestand", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.Q_p_Altbau_Jahr, 2)))

            ' The existing-versus-new decision reads Anlass_der_Berechnung from Wohnbau_18599, the
            ' data set of this branch.
            If VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung = 1 Then

                Call XML_Schreiben(Xw, "n1:Endenergiebedarf-Hoechstwert-Bestand", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_Altbau_Jahr, 2)))
                Call XML_Schreiben(Xw, "n1:Treibhausgasemissionen-Hoechstwert-Bestand", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.CO2_Altbau_Jahr, 2)))

            Else

                Call XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Hoechstwert-Neubau", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.Q_p_zul_Jahr, 2)))
                Call XML_Schreiben(Xw, "n1:Endenergiebedarf-Hoechstwert-Neubau", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_zul_Jahr, 2)))
                Call XML_Schreiben(Xw, "n1:Treibhausgasemissionen-Hoechstwert-Neubau", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.CO2_zul_Jahr, 2)))

            End If

            ' Here Berechnungsart is 1, so the energy carrier writer gets 1.
            Call XML_2020_2023_2024_Energietraeger_WB_Schreiben(Xw, Berechnungsart)
            Call XML_Schreiben(Xw, "n1:Endenergiebedarf-Waerme-AN", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_Waerme_Jahr, 2)))
            Call XML_Schreiben(Xw, "n1:Endenergiebedarf-Hilfsenergie-AN", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_Hilfe_Jahr, 2)))
            Call XML_Schreiben(Xw, "n1:Endenergiebedarf-Gesamt", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.Q_f_vorh_Jahr, 2)))
            ' The primary energy demand is written as Primaerenergiebedarf-AN here, while the
            ' first branch writes the same Bewertung value as Primaerenergiebedarf.
            Call XML_Schreiben(Xw, "n1:Primaerenergiebedarf-AN", CStr(Wert_Schreiben(VB_Allgemein.Bewertung.Q_p_vorh_Jahr, 2)))
            Call XML_Schreiben(Xw, "n1:Energieeffizienzklasse", CStr(VB_Allgemein.Bewertung.Energieeffizienzklasse))
            ' The renewables writer receives a literal 0 as its second argument here, not
            ' Berechnungsart. It therefore gets the same value as in the first branch, while the
            ' energy carrier call above got 1.
            Call XML_2020_2023_2024_Erneuerbare_Energien_Schreiben(Xw, 0, GEG)
            Call XML_2020_2023_2024_SWS_Schreiben(Xw)
            ' These close Bedarfswerte-18599 and then Wohngebaeude, in the same order as in the
            ' first branch.
            Xw.WriteEndElement()
            Xw.WriteEndElement()

        End If

    End Sub


End Module
