' Writes the zone and energy-carrier sections of an XML export through a caller-supplied
' XmlWriter, reading all values from shared global state such as VB_Allgemein, VB_Zonen,
' VB_Einzonengebaeude and VB_Konstante.Primaerenergiefaktor. The zone writer emits one n1:Zone
' element per zone with positive net area, or a single combined zone, depending on the
' non-residential calculation mode. The two carrier writers emit one n1:Energietraeger-Liste
' element per carrier with a positive annual result, dividing each demand by a reference area.
' Each sub opens and closes only its own elements, so the caller must already have opened the
' enclosing parent, and the carrier results must be computed before these subs run.
Option Strict Off
Option Explicit On
Imports System.Xml
Imports DLL_Structure.Class_Structure

Partial Module Modul_Speichern_Laden

    ''' <summary>
    ''' Emits the zone elements as siblings inside whatever element the caller currently has open.
    ''' </summary>
    Public Sub XML_2020_2023_2024_Zone_18599_Schreiben(ByVal Xw As System.Xml.XmlWriter)
        Dim i As Integer

        ' Only modes 0 and 1 are handled; any other value writes no zone at all.
        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
            Case = 0.0 'Selektion der einzelnen Zonen
                ' Zones are indexed from 1 through VB_Anzahl_Zonen inclusive, unlike the carrier
                ' table below, which starts at 0.
                For i = 1 To VB_Anzahl_Zonen
                    With VB_Zonen(i) '-Struktur-Eingabedaten
                        ' Zones whose net area is zero or negative are skipped entirely, so fewer
                        ' n1:Zone elements than VB_Anzahl_Zonen can appear.
                        If .Nettoflaeche > 0 Then
                            Xw.WriteStartElement("n1:Zone")
                            ' The zone name is written here and, with the same String_Schreiben
                            ' arguments, again as the user-specific usage designation two lines
                            ' below.
                            XML_Schreiben(Xw, "n1:Zonenbezeichnung", String_Schreiben(.Bezeichnung, 1, 39))
                            ' The usage text comes from the profile table, indexed by the zone's
                            ' own profile number.
                            XML_Schreiben(Xw, "n1:Nutzung", VB_Zonen_Nutzungsprofil(.Nutzungsprofil_Normal_Nr).Nutzungsprofil_XML_2018)
                            XML_Schreiben(Xw, "n1:Anwenderspezifische_Nutzung_Bezeichnung", String_Schreiben(.Bezeichnung, 1, 39))
                            XML_Schreiben(Xw, "n1:Zonenbesonderheiten", String_Schreiben("", 0, 500))
                            XML_Schreiben(Xw, "n1:Nettogrundflaeche-Zone", Wert_Schreiben(.Nettoflaeche, 0))
                            XML_Schreiben(Xw, "n1:mittlere-lichte-Raumhoehe", Wert_Schreiben(.Hoehe, 2))
                            ' These five system descriptions are fixed literals and are identical
                            ' for every zone; none of them is read from the zone data.
                            XML_Schreiben(Xw, "n1:Sonnenschutz-System", "Kein Sonnen- und/oder Blendschutz")
                            XML_Schreiben(Xw, "n1:Beleuchtungs-System", "LED-Leuchten")
                            XML_Schreiben(Xw, "n1:Beleuchtungs-Verteilung", "direkt")
                            XML_Schreiben(Xw, "n1:Praesenzkontrolle-Kunstlicht", "false")
                            XML_Schreiben(Xw, "n1:Tageslichtabhaengige-Kontrollsysteme", "false")

                            ' All seven end-energy fields are written as zero for every zone; the
                            ' per-carrier demand figures are written separately by the carrier
                            ' writers.
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Heizung", Wert_Schreiben(0, 0))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Kuehlung", Wert_Schreiben(0, 0))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Befeuchtung", Wert_Schreiben(0, 0))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Trinkwarmwasser", Wert_Schreiben(0, 0))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Beleuchtung", Wert_Schreiben(0, 0))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Lufttransport", Wert_Schreiben(0, 0))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Hilfsenergie", Wert_Schreiben(0, 0))

                            ' Closes the n1:Zone opened inside the same If, keeping start and end
                            ' calls paired for the writer.
                            Xw.WriteEndElement()
                        End If
                    End With
                Next i
            ' A single zone is written from the single-zone data; its area comes from
            ' VB_Allgemein.Nichtwohnbau_Einzonengebaeude while its height comes from
            ' VB_Einzonengebaeude, two separate structures.
            Case = 1.0 ' Einzonengebäude
                Xw.WriteStartElement("n1:Zone")
                XML_Schreiben(Xw, "n1:Zonenbezeichnung", "Ein-Zonen-Modell")
                ' The usage profile is chosen by the single-zone model's profile number rather
                ' than by any entry in VB_Zonen.
                XML_Schreiben(Xw, "n1:Nutzung", VB_Zonen_Nutzungsprofil(VB_Einzonengebaeude.Nutzungsprofil_Ein_Zonen_Modell).Nutzungsprofil_XML_2018)
                XML_Schreiben(Xw, "n1:Anwenderspezifische_Nutzung_Bezeichnung", String_Schreiben("Ein-Zonen-Modell", 1, 39))
                XML_Schreiben(Xw, "n1:Zonenbesonderheiten", String_Schreiben("", 0, 500))
                XML_Schreiben(Xw, "n1:Nettogrundflaeche-Zone", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 0))
                XML_Schreiben(Xw, "n1:mittlere-lichte-Raumhoehe", Wert_Schreiben(VB_Einzonengebaeude.Hoehe, 2))
                XML_Schreiben(Xw, "n1:Sonnenschutz-System", "Kein Sonnen- und/oder Blendschutz")
                XML_Schreiben(Xw, "n1:Beleuchtungs-System", "LED-Leuchten")
                XML_Schreiben(Xw, "n1:Beleuchtungs-Verteilung", "direkt")
                XML_Schreiben(Xw, "n1:Praesenzkontrolle-Kunstlicht", "false")
                XML_Schreiben(Xw, "n1:Tageslichtabhaengige-Kontrollsysteme", "false")

                XML_Schreiben(Xw, "n1:Endenergiebedarf-Heizung", Wert_Schreiben(0, 0))
                XML_Schreiben(Xw, "n1:Endenergiebedarf-Kuehlung", Wert_Schreiben(0, 0))
                XML_Schreiben(Xw, "n1:Endenergiebedarf-Befeuchtung", Wert_Schreiben(0, 0))
                XML_Schreiben(Xw, "n1:Endenergiebedarf-Trinkwarmwasser", Wert_Schreiben(0, 0))
                XML_Schreiben(Xw, "n1:Endenergiebedarf-Beleuchtung", Wert_Schreiben(0, 0))
                XML_Schreiben(Xw, "n1:Endenergiebedarf-Lufttransport", Wert_Schreiben(0, 0))
                XML_Schreiben(Xw, "n1:Endenergiebedarf-Hilfsenergie", Wert_Schreiben(0, 0))

                Xw.WriteEndElement()

        End Select
    End Sub

    ''' <summary>
    ''' Typ selects which residential area is used as the divisor: 0 for ANutz, 1 for the
    ''' Gesamtnutzflaeche of Wohnbau_18599; other values write nothing.
    ''' </summary>
    Public Sub XML_2020_2023_2024_Energietraeger_WB_Schreiben(ByVal Xw As System.Xml.XmlWriter, Typ As Integer)
        Dim i As Integer

        Select Case Typ
            Case 0
                With VB_Konstante
                    ' The loop runs from 0 through VB_Anzahl_Primaerenergiefaktoren inclusive, so
                    ' that many plus one table entries are checked.
                    For i = 0 To VB_Anzahl_Primaerenergiefaktoren
                        With .Primaerenergiefaktor(i)
                            ' Only carriers with a positive annual result get a list entry, so
                            ' unused carriers are left out of the export.
                            If .EE_HW_Ergebnis.Jahr > 0 Then
                                ' Every demand below is divided by this area; for example, a
                                ' heating result of 15000 with an area of 150 is written as 100.
                                Dim BZF As Single = VB_Allgemein.Wohnbau.ANutz
                                Xw.WriteStartElement("n1:Energietraeger-Liste")
                                XML_Schreiben(Xw, "n1:Energietraegerbezeichnung", .Name_XML_2020)
                                ' The renewable-share factor is written under the primary energy
                                ' factor element, with 1 as the second Wert_Schreiben argument
                                ' instead of the 0 used for the demand values.
                                XML_Schreiben(Xw, "n1:Primaerenergiefaktor", Wert_Schreiben(.PE_Faktor_Erneuerbarer_Anteil, 1))
                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Heizung-spezifisch", Wert_Schreiben(.EE_HW_h_Ergebnis / BZF, 0))
                                ' This combined cooling and humidification element is fed only by
                                ' the EE_HW_c_Ergebnis result.
                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Kuehlung-Befeuchtung-spezifisch", Wert_Schreiben(.EE_HW_c_Ergebnis / BZF, 0))

                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Trinkwarmwasser-spezifisch", Wert_Schreiben(.EE_HW_w_Ergebnis / BZF, 0))
                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Beleuchtung-spezifisch", Wert_Schreiben(.EE_HW_l_Ergebnis / BZF, 0))
                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Lueftung-spezifisch", Wert_Schreiben(.EE_HW_v_Ergebnis / BZF, 0))

                                ' The building total is taken from the stored annual value, not
                                ' summed from the five parts above, so it can include demand not
                                ' listed separately.
                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Energietraeger-Gesamtgebaeude-spezifisch", Wert_Schreiben(.EE_HW_Ergebnis.Jahr / BZF, 0))
                                ' Closes the carrier entry; each entry is self-contained, so
                                ' entries can follow one another directly.
                                Xw.WriteEndElement()
                            End If
                        End With
                    Next i
                End With
            Case 1
                With VB_Konstante
                    For i = 0 To VB_Anzahl_Primaerenergiefaktoren
                        With .Primaerenergiefaktor(i)
                            If .EE_HW_Ergebnis.Jahr > 0 Then
                                ' The only difference from Typ 0 is this divisor, the total usable
                                ' area from the Wohnbau_18599 data.
                                Dim BZF As Single = VB_Allgemein.Wohnbau_18599.Gesamtnutzflaeche
                                Xw.WriteStartElement("n1:Energietraeger-Liste")
                                XML_Schreiben(Xw, "n1:Energietraegerbezeichnung", .Name_XML_2020)
                                XML_Schreiben(Xw, "n1:Primaerenergiefaktor", Wert_Schreiben(.PE_Faktor_Erneuerbarer_Anteil, 1))
                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Heizung-spezifisch", Wert_Schreiben(.EE_HW_h_Ergebnis / BZF, 0))
                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Kuehlung-Befeuchtung-spezifisch", Wert_Schreiben(.EE_HW_c_Ergebnis / BZF, 0))

                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Trinkwarmwasser-spezifisch", Wert_Schreiben(.EE_HW_w_Ergebnis / BZF, 0))
                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Beleuchtung-spezifisch", Wert_Schreiben(.EE_HW_l_Ergebnis / BZF, 0))
                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Lueftung-spezifisch", Wert_Schreiben(.EE_HW_v_Ergebnis / BZF, 0))

                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Energietraeger-Gesamtgebaeude-spezifisch", Wert_Schreiben(.EE_HW_Ergebnis.Jahr / BZF, 0))
                                Xw.WriteEndElement()
                            End If
                        End With
                    Next i
                End With
        End Select
    End Sub

    ''' <summary>
    ''' Xw has no declared type, so it is an Object and its writer calls are resolved late, which
    ''' Option Strict Off permits.
    ''' </summary>
    Public Sub XML_2020_2023_2024_Energietraeger_NWB_18599_Schreiben(Xw)
        Dim i As Integer
        ' This uses the same mode switch as the zone writer, so the divisor matches the area basis
        ' of the zones that were written.
        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart
            Case 0.0 'Selektion der einzelnen Zonen
                With VB_Konstante
                    For i = 0 To VB_Anzahl_Primaerenergiefaktoren
                        With .Primaerenergiefaktor(i)
                            If .EE_HW_Ergebnis.Jahr > 0 Then
                                ' In zone mode the divisor is the total net area of the
                                ' non-residential building.
                                Dim BZF As Single = VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche
                                Xw.WriteStartElement("n1:Energietraeger-Liste")
                                XML_Schreiben(Xw, "n1:Energietraegerbezeichnung", .Name_XML_2020)
                                XML_Schreiben(Xw, "n1:Primaerenergiefaktor", Wert_Schreiben(.PE_Faktor_Erneuerbarer_Anteil, 1))
                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Heizung-spezifisch", Wert_Schreiben(.EE_HW_h_Ergebnis / BZF, 0))
                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Kuehlung-Befeuchtung-spezifisch", Wert_Schreiben(.EE_HW_c_Ergebnis / BZF, 0))

                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Trinkwarmwasser-spezifisch", Wert_Schreiben(.EE_HW_w_Ergebnis / BZF, 0))
                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Beleuchtung-spezifisch", Wert_Schreiben(.EE_HW_l_Ergebnis / BZF, 0))
                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Lueftung-spezifisch", Wert_Schreiben(.EE_HW_v_Ergebnis / BZF, 0))

                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Energietraeger-Gesamtgebaeude-spezifisch", Wert_Schreiben(.EE_HW_Ergebnis.Jahr / BZF, 0))
                                Xw.WriteEndElement()
                            End If
                        End With
                    Next i
                End With
            ' In single-zone mode the divisor is the same net area that the zone writer exports
            ' for its single zone.
            Case 1.0 ' Einzonengebäude
                With VB_Konstante
                    For i = 0 To VB_Anzahl_Primaerenergiefaktoren
                        With .Primaerenergiefaktor(i)
                            If .EE_HW_Ergebnis.Jahr > 0 Then
                                ' This area comes from the single-zone structure, so the specific
                                ' values are per square metre of the combined zone.
                                Dim BZF As Single = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche
                                Xw.WriteStartElement("n1:Energietraeger-Liste")
                                XML_Schreiben(Xw, "n1:Energietraegerbezeichnung", .Name_XML_2020)
                                XML_Schreiben(Xw, "n1:Primaerenergiefaktor", Wert_Schreiben(.PE_Faktor_Erneuerbarer_Anteil, 1))
                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Heizung-spezifisch", Wert_Schreiben(.EE_HW_h_Ergebnis / BZF, 0))
                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Kuehlung-Befeuchtung-spezifisch", Wert_Schreiben(.EE_HW_c_Ergebnis / BZF, 0))

                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Trinkwarmwasser-spezifisch", Wert_Schreiben(.EE_HW_w_Ergebnis / BZF, 0))
                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Beleuchtung-spezifisch", Wert_Schreiben(.EE_HW_l_Ergebnis / BZF, 0))
                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Lueftung-spezifisch", Wert_Schreiben(.EE_HW_v_Ergebnis / BZF, 0))

                                XML_Schreiben(Xw, "n1:Endenergiebedarf-Energietraeger-Gesamtgebaeude-spezifisch", Wert_Schreiben(.EE_HW_Ergebnis.Jahr / BZF, 0))
                                Xw.WriteEndElement()
                            End If
                        End With
                    Next i
                End With
        End Select
    End Sub

End Module
