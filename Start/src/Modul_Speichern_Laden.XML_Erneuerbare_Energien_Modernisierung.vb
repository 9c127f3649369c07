' Writes renewable-energy, summer-heat-protection and modernisation-recommendation elements into
' an XmlWriter the caller has already positioned, reading every value from the shared VB_Allgemein
' state rather than from parameters. The GEG argument chooses between two layouts. From 2024 on,
' two flag elements are followed by repeated entry elements built from an indexed array. Before
' 2024, up to two numbered energy-type slots are written, followed by tightening elements that
' depend on Typ. The recommendation writer first counts the filled slots and writes summary flags,
' then hands each filled slot to the per-entry writer, which opens and closes one element around
' its fields. None of these methods writes a surrounding parent element, so element order in the
' output follows the order in which the caller invokes them.
Imports DLL_Structure.Class_Structure
Imports System.Xml

Partial Module Modul_Speichern_Laden

    ''' <summary>
    ''' Typ only matters for GEG values below 2024, where it picks which tightening elements follow.
    ''' Only the values 0 and 1 trigger anything; any other Typ skips those Typ-dependent elements
    ''' entirely.
    ''' </summary>
    Public Sub XML_2020_2023_2024_Erneuerbare_Energien_Schreiben(ByVal Xw As XmlWriter, ByVal Typ As Integer, ByVal GEG As Integer)

        ' This block and the Select Case GEG further down test complementary ranges, so exactly
        ' one layout is written for any GEG value. For example, 2023 skips this block entirely,
        ' and 2024 or 2025 skips the later one.
        Select Case GEG

            Case Is >= 2024

                ' Both booleans are always written in the 2024 layout, as "true" or "false",
                ' whatever the state of the entry lists that follow.
                If VB_Allgemein.ErneuerbareEnergien_ab_2024.Erfuellung_65_EE_Regel Then
                    XML_Schreiben(Xw, "n1:Anteil-an-Waermeenergiebedarf-Berechnung", "true")
                Else
                    XML_Schreiben(Xw, "n1:Anteil-an-Waermeenergiebedarf-Berechnung", "false")
                End If

                If VB_Allgemein.ErneuerbareEnergien_ab_2024.weitere_Eintraege_in_der_Anlage Then
                    XML_Schreiben(Xw, "n1:Weitere-Eintraege-und-Erlaeuterungen-in-der-Anlage", "true")
                Else
                    XML_Schreiben(Xw, "n1:Weitere-Eintraege-und-Erlaeuterungen-in-der-Anlage", "false")
                End If
                ' With only Case True, this Select Case acts as an If on the flag; a False or
                ' unset flag writes no 65EE entries.
                Select Case VB_Allgemein.ErneuerbareEnergien_ab_2024.Erfuellung_Berechnung
                    Case True
                        ' Slots run from 1 to VB_Anzahl_EE_Regel, so the array must be dimensioned
                        ' at least that large. Slot 0, if the array has one, is never read.
                        For Zaehler_1 As Integer = 1 To VB_Anzahl_EE_Regel
                            ' A slot counts as filled only when its generator-type text is
                            ' non-empty. Empty slots are skipped without leaving any placeholder
                            ' element, so gaps in the array do not show up in the XML.
                            If VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(Zaehler_1).Waermeerzeuger_Bauweise_18599_Text <> "" Then

                                Xw.WriteStartElement("n1:Angaben-erneuerbare-Energien-65EE-Regel")
                                XML_Schreiben(Xw, "n1:Waermeerzeuger-Bauweise-18599", VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(Zaehler_1).Waermeerzeuger_Bauweise_18599_Text)
                                XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie", VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(Zaehler_1).Art_der_Nutzung_erneuerbaren_Energie_Text)
                                ' The share values are formatted with 0 decimals by Wert_Schreiben
                                ' and are written even when they are zero, as long as the slot
                                ' passed the text check above.
                                XML_Schreiben(Xw, "n1:Deckungsanteil", Wert_Schreiben(VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(Zaehler_1).Deckungsanteil, 0))
                                XML_Schreiben(Xw, "n1:Anteil-der-Pflichterfuellung-Anlage", Wert_Schreiben(VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(Zaehler_1).Anteil_der_Pflichterfuellung_Anlage, 0))
                                XML_Schreiben(Xw, "n1:Anteil-der-Pflichterfuellung-Gesamt", Wert_Schreiben(VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(Zaehler_1).Anteil_der_Pflichterfuellung_Gesamt, 0))
                                Xw.WriteEndElement()

                            End If
                        Next
                End Select
                ' This block reads the same Angaben_erneuerbare_Energien_65EE_Regel array as the
                ' block above, but writes a different element name with only Anteil_EE_Anlage as
                ' its share. If both flags are true, every filled slot therefore appears twice,
                ' once under each element name.
                Select Case VB_Allgemein.ErneuerbareEnergien_ab_2024.Erfuellung_ohne_65_EE_Regel
                    Case True
                        For Zaehler_1 As Integer = 1 To VB_Anzahl_EE_Regel
                            If VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(Zaehler_1).Waermeerzeuger_Bauweise_18599_Text <> "" Then

                                Xw.WriteStartElement("n1:Angaben-erneuerbare-Energien-keine-65EE-Regel")
                                XML_Schreiben(Xw, "n1:Waermeerzeuger-Bauweise-18599", VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(Zaehler_1).Waermeerzeuger_Bauweise_18599_Text)
                                XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie", VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(Zaehler_1).Art_der_Nutzung_erneuerbaren_Energie_Text)
                                XML_Schreiben(Xw, "n1:Anteil-EE-Anlage", Wert_Schreiben(VB_Allgemein.ErneuerbareEnergien_ab_2024.Angaben_erneuerbare_Energien_65EE_Regel(Zaehler_1).Anteil_EE_Anlage, 0))
                                Xw.WriteEndElement()

                            End If
                        Next
                End Select

        End Select

        ' This is the pre-2024 layout. Energy types are stored as integer codes (Art_1, Art_2) and
        ' are translated here into fixed German label texts.
        Select Case GEG
            Case Is < 2024

                ' < 2024 ##############################################################################################

                Select Case VB_Allgemein.ErneuerbareEnergien.Energieausweis_Art_1
                    ' Code 0 means that no type is selected and nothing is written. Codes outside
                    ' 0 to 12 fall through all cases and also write nothing.
                    Case 0
                    Case 1
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-1", "solarthermische Anlagen")
                    Case 2
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-1", "Strom aus erneuerbaren Energien")
                    Case 3
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-1", "Geothermie oder Umweltwärme")
                    Case 4
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-1", "feste Biomasse")
                    Case 5
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-1", "flüssige Biomasse")
                    Case 6
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-1", "gasförmige Biomasse")
                    Case 7
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-1", "Kälte aus erneuerbaren Energien")
                    Case 8
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-1", "Abwärme")
                    Case 9
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-1", "Kraft-Wärme-Kopplung hocheff. KWK-Anlage")
                    Case 10
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-1", "Kraft-Wärme-Kopplung Brennstoffzellenh.")
                    Case 11
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-1", "Fernwärme oder Fernkälte")
                    Case 12
                        ' Code 12 is only translated for GEG 2020. For 2023 its case is empty, and
                        ' for any other year below 2024 no case matches, so no label is written.
                        Select Case GEG
                            Case 2020
                                XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-1", "Maßnahmen zur Einsparung von Energie")
                            Case 2023
                        End Select
                End Select

                ' The shares are written under exactly the same conditions as the label above. For
                ' example, code 12 with GEG 2023 leaves out the label, Deckungsanteil-1 and
                ' Anteil-der-Pflichterfuellung-1 alike.
                Select Case VB_Allgemein.ErneuerbareEnergien.Energieausweis_Art_1
                    Case 0
                    Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11
                        XML_Schreiben(Xw, "n1:Deckungsanteil-1", Wert_Schreiben(VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anteil_1, 0))
                        XML_Schreiben(Xw, "n1:Anteil-der-Pflichterfuellung-1", Wert_Schreiben(VB_Allgemein.ErneuerbareEnergien.Energieausweis_Pflichterfuellung_1, 0))
                    Case 12
                        Select Case GEG
                            Case 2020
                                XML_Schreiben(Xw, "n1:Deckungsanteil-1", Wert_Schreiben(VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anteil_1, 0))
                                XML_Schreiben(Xw, "n1:Anteil-der-Pflichterfuellung-1", Wert_Schreiben(VB_Allgemein.ErneuerbareEnergien.Energieausweis_Pflichterfuellung_1, 0))
                            Case 2023
                        End Select
                End Select

                ' Slot 2 repeats the slot 1 logic with the "-2" element names and the _2 fields. A
                ' change to one slot's mapping should be made in both places.
                Select Case VB_Allgemein.ErneuerbareEnergien.Energieausweis_Art_2

                    Case 0
                    Case 1
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-2", "solarthermische Anlagen")
                    Case 2
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-2", "Strom aus erneuerbaren Energien")
                    Case 3
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-2", "Geothermie oder Umweltwärme")
                    Case 4
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-2", "feste Biomasse")
                    Case 5
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-2", "flüssige Biomasse")
                    Case 6
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-2", "gasförmige Biomasse")
                    Case 7
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-2", "Kälte aus erneuerbaren Energien")
                    Case 8
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-2", "Abwärme")
                    Case 9
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-2", "Kraft-Wärme-Kopplung hocheff. KWK-Anlage")
                    Case 10
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-2", "Kraft-Wärme-Kopplung Brennstoffzellenh.")
                    Case 11
                        XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-2", "Fernwärme oder Fernkälte")
                    Case 12
                        Select Case GEG
                            Case 2020
                                XML_Schreiben(Xw, "n1:Art-der-Nutzung-erneuerbaren-Energie-2", "Maßnahmen zur Einsparung von Energie")
                            Case 2023
                        End Select
                End Select

                Select Case VB_Allgemein.ErneuerbareEnergien.Energieausweis_Art_2
                    Case 0
                    Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11
                        XML_Schreiben(Xw, "n1:Deckungsanteil-2", Wert_Schreiben(VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anteil_2, 0))
                        XML_Schreiben(Xw, "n1:Anteil-der-Pflichterfuellung-2", Wert_Schreiben(VB_Allgemein.ErneuerbareEnergien.Energieausweis_Pflichterfuellung_2, 0))
                    Case 12
                        Select Case GEG
                            Case 2020
                                XML_Schreiben(Xw, "n1:Deckungsanteil-2", Wert_Schreiben(VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anteil_2, 0))
                                XML_Schreiben(Xw, "n1:Anteil-der-Pflichterfuellung-2", Wert_Schreiben(VB_Allgemein.ErneuerbareEnergien.Energieausweis_Pflichterfuellung_2, 0))
                            Case 2023
                        End Select
                End Select

                ' The GEG 45 flag is always written in the pre-2024 layout, as "true" or "false".
                If VB_Allgemein.ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_45_eingehalten Then
                    XML_Schreiben(Xw, "n1:verschaerft-nach-GEG-45-eingehalten", "true")
                Else
                    XML_Schreiben(Xw, "n1:verschaerft-nach-GEG-45-eingehalten", "false")
                End If

                ' When this flag is set, the numeric GEG 34 element and its Typ-dependent
                ' companions are written. Otherwise a single nicht-verschaerft-nach-GEG-34 element
                ' takes their place, so the output never contains both forms.
                If VB_Allgemein.ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_34_nicht_eingehalten Then
                    ' Values that are not greater than zero, including negative ones, are replaced
                    ' by a literal 0 instead of being formatted. For example, -3 is written as 0.
                    If VB_Allgemein.ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_34 > 0 Then
                        XML_Schreiben(Xw, "n1:verschaerft-nach-GEG-34", Wert_Schreiben(VB_Allgemein.ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_34, 0))
                    Else
                        XML_Schreiben(Xw, "n1:verschaerft-nach-GEG-34", 0)
                    End If
                    ' Typ 0 adds the GEG 16 value and the transmission loss. The transmission loss
                    ' is the only value in this file formatted with 2 decimals; all others use 0.
                    If Typ = 0 Then
                        If VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anforderung_nach_GEG_16_unterschritten > 0 Then
                            XML_Schreiben(Xw, "n1:Anforderung-nach-GEG-16-unterschritten", Wert_Schreiben(VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anforderung_nach_GEG_16_unterschritten, 0))
                        Else
                            XML_Schreiben(Xw, "n1:Anforderung-nach-GEG-16-unterschritten", 0)
                        End If
                        If VB_Allgemein.ErneuerbareEnergien.Energieausweis_spezifischer_Transmissionswaermeverlust_verschaerft > 0 Then
                            XML_Schreiben(Xw, "n1:spezifischer-Transmissionswaermeverlust-verschaerft", Wert_Schreiben(VB_Allgemein.ErneuerbareEnergien.Energieausweis_spezifischer_Transmissionswaermeverlust_verschaerft, 2))
                        Else
                            XML_Schreiben(Xw, "n1:spezifischer-Transmissionswaermeverlust-verschaerft", 0)
                        End If
                    End If
                    ' Typ 1 adds the GEG 19 value instead. Since Typ cannot be 0 and 1 at once, at
                    ' most one of the two groups is written.
                    If Typ = 1 Then
                        If VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anforderung_nach_GEG_19_unterschritten > 0 Then
                            XML_Schreiben(Xw, "n1:Anforderung-nach-GEG-19-unterschritten", Wert_Schreiben(VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anforderung_nach_GEG_19_unterschritten, 0))
                        Else
                            XML_Schreiben(Xw, "n1:Anforderung-nach-GEG-19-unterschritten", 0)
                        End If
                    End If
                Else
                    XML_Schreiben(Xw, "n1:nicht-verschaerft-nach-GEG-34", "true")
                End If

                ' For Typ 1 the GEG 52 element is written "true" exactly when the GEG 34 branch
                ' above was taken, and "false" otherwise. Typ 0 never writes it.
                If Typ = 1 Then
                    If VB_Allgemein.ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_34_nicht_eingehalten Then
                        XML_Schreiben(Xw, "n1:Anforderung-nach-GEG-52-Renovierung-eingehalten", "true")
                    Else
                        XML_Schreiben(Xw, "n1:Anforderung-nach-GEG-52-Renovierung-eingehalten", "false")
                    End If
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Writes a single boolean element from Check_Sommerlicher_WS, always as "true" or "false".
    ''' </summary>
    Public Sub XML_2020_2023_2024_SWS_Schreiben(ByVal Xw As XmlWriter)

        If VB_Allgemein.Energieausweis.Check_Sommerlicher_WS Then
            XML_Schreiben(Xw, "n1:Sommerlicher-Waermeschutz", "true")
        Else
            XML_Schreiben(Xw, "n1:Sommerlicher-Waermeschutz", "false")
        End If

    End Sub

    ''' <summary>
    ''' The fixed bound of 10 assumes Modernisierungsempfehlungen holds at least indices 1 to 10. A
    ''' slot counts as a recommendation when its Bauteile value is greater than zero.
    ''' </summary>
    Public Sub XML_2020_2023_2024_Modernisierungsempfehlung_Schreiben(ByVal Xw As XmlWriter)

        Dim Zaehler_6 As Integer = 0

        For Zaehler_1 As Integer = 1 To 10
            If VB_Allgemein.Modernisierungsempfehlungen(Zaehler_1).Bauteile > 0 Then
                Zaehler_6 += 1
            End If
        Next

        ' This is "true" if at least one of the ten slots is filled. For example, a single filled
        ' slot gives Zaehler_6 = 1 and writes "true".
        If Zaehler_6 > 0 Then
            XML_Schreiben(Xw, "n1:Empfehlungen-moeglich", "true")
        Else
            XML_Schreiben(Xw, "n1:Empfehlungen-moeglich", "false")
        End If

        ' Only Anlass 1 writes "false". Values 0, 2, 3 and 4 write "true", and any other value
        ' writes no element at all.
        Select Case VB_Allgemein.Energieausweis.Randbedingung_Anlass
            Case 0
                XML_Schreiben(Xw, "n1:Keine-Modernisierung-Erweiterung-Vorhaben", "true")
            Case 1
                XML_Schreiben(Xw, "n1:Keine-Modernisierung-Erweiterung-Vorhaben", "false")
            Case 2
                XML_Schreiben(Xw, "n1:Keine-Modernisierung-Erweiterung-Vorhaben", "true")
            Case 3
                XML_Schreiben(Xw, "n1:Keine-Modernisierung-Erweiterung-Vorhaben", "true")
            Case 4
                XML_Schreiben(Xw, "n1:Keine-Modernisierung-Erweiterung-Vorhaben", "true")
        End Select

        ' The counter is reused here. Having served as the count of filled slots, it is reset to 1
        ' so it can act as the running recommendation number.
        Zaehler_6 = 1

        For Zaehler_1 As Integer = 1 To 10
            With VB_Allgemein.Modernisierungsempfehlungen(Zaehler_1)
                If .Bauteile > 0 Then
                    ' Nummer is a running count, not the slot index. If only slots 2 and 5 are
                    ' filled, the numbers written are 1 and 2, without a gap.
                    XML_2020_2023_2024_Modernisierung_Schreiben(Xw, Zaehler_6, .Bauteile_Text, .Beschreibung, .Durchfuehrung_Text, Wert_Schreiben(.Amortisierung, 0), Wert_Schreiben(.Kosten, 0))
                    Zaehler_6 += 1
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' Nummer is a String, so the Integer counter passed by the caller is converted to text, for
    ''' example 3 becomes "3". The caller has already formatted Amortisation and Kosten as text.
    ''' </summary>
    Public Sub XML_2020_2023_2024_Modernisierung_Schreiben(ByVal XML As XmlWriter, ByVal Nummer As String, ByVal Bauteil As String, ByVal Massnahme As String, ByVal Durchfuehrung As String, ByVal Amortisation As String, ByVal Kosten As String)

        XML.WriteStartElement("n1:Modernisierungsempfehlungen")
        XML_Schreiben(XML, "n1:Nummer", Nummer)
        XML_Schreiben(XML, "n1:Bauteil-Anlagenteil", Bauteil)
        ' Of the text fields, only the measure description is passed through String_Schreiben,
        ' with the arguments 5 and 225, before it is written. Bauteil and Durchfuehrung are
        ' written as received.
        XML_Schreiben(XML, "n1:Massnahmenbeschreibung", String_Schreiben(Massnahme, 5, 225))
        XML_Schreiben(XML, "n1:Modernisierungskombination", Durchfuehrung)
        ' An optional element is left out only when its text is exactly "0". Any other text is
        ' written, including an empty string or "0.0".
        If Amortisation <> "0" Then
            XML_Schreiben(XML, "n1:Amortisation", Amortisation)
        End If
        If Kosten <> "0" Then
            XML_Schreiben(XML, "n1:spezifische-Kosten", Kosten)
        End If

        ' This closes the Modernisierungsempfehlungen element opened at the top, so each call
        ' produces one self-contained element, and the writer is left at the same nesting level as
        ' before the call.
        XML.WriteEndElement()

    End Sub

End Module
