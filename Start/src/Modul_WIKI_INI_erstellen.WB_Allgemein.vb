Imports DLL_Structure.Class_Structure


Partial Module Modul_WIKI_INI_erstellen

    ''' <summary>
    ''' Presets one example residential building in the shared calculation state. Welche_Norm picks
    ''' the legal edition, Welches_Gebaeude the building shape ("EFH", "MFH", "REH", "RMH"),
    ''' Welcher_Bauteilaufbau the case ("REF", "NB", "BB") and Welche_Variante the system set
    ''' ("TypN"). A value that matches no case is skipped silently, and nothing reports it.
    ''' </summary>
    Private Sub Wiki_INI_WB_Allgemein_erstellen(ByVal Welche_Norm As Integer, ByVal Welches_Gebaeude As String, ByVal Welcher_Bauteilaufbau As String, ByVal Welche_Variante As String)

        ' These reset calls must come first so that every assignment below is the last write. Any
        ' field this method does not assign keeps the value these calls leave, so moving them
        ' lower would wipe the preset.
        Variablen_Allgemein_18599_Neu()
        ' The three reset calls run before any parameter is checked. A call with an unknown
        ' building, case or variant therefore still clears the shared state, and then writes
        ' little or nothing back.
        Variablen_WB_18599_Neu()
        ' This reset runs last of the three, right before the edition switch. Anything it leaves
        ' in a field that no branch below assigns is what the caller finally sees.
        Variablen_WB_18599_Referenzgebaeude_Neu()

        ' Only 2018 and 2026 are handled. Any other edition leaves Energiegesetz and
        ' Foerderbedingungen at their reset values, while the building data below is still filled
        ' in.
        Select Case Welche_Norm
            ' Welche_Norm is matched as an exact integer. A year such as 2020 or 2024 matches
            ' neither Case and falls straight through to the building switch.
            Case 2018
                ' Energiegesetz and Foerderbedingungen are set as a pair for each edition: 10 and
                ' 9 here, 14 and 11 for 2026. A new edition needs both, or one of them keeps its
                ' reset value.
                VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 10
                VB_Allgemein.Wohnbau_18599.Foerderbedingungen = 9
            ' Only the two VB_Allgemein fields depend on the edition. Everything below, geometry
            ' and systems included, is the same for 2018 and 2026.
            Case 2026
                VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 14
                VB_Allgemein.Wohnbau_18599.Foerderbedingungen = 11
        End Select

        ' The four building blocks repeat the same structure. A change to a shared setting
        ' (thermal bridge, airtightness, variant mapping) has to be made in all four.
        Select Case Welches_Gebaeude
            ' Each building Case does the whole job on its own. It first writes the
            ' edition-independent fields in VB_Allgemein, then geometry and systems in
            ' VB_Wohnbau_18599. Matching follows the module's Option Compare setting, so under the
            ' default binary comparison "efh" or "EFH " would match nothing.
            Case "EFH"
                ' Only "REF", "NB" and "BB" fill anything in. Any other value leaves the building
                ' at its reset state apart from the edition fields set above.
                Select Case Welcher_Bauteilaufbau
                    ' Listing all three cases in one Case writes the shared fields once for each
                    ' of them. The case-specific values are then picked again by the inner Select
                    ' statements further down.
                    Case "REF", "NB", "BB"

                        ' Rechtsstand_Grund is 0 for every building and every case. It is written
                        ' only after Welcher_Bauteilaufbau has passed the filter just above.
                        VB_Allgemein.Energieausweis.Rechtsstand_Grund = 0

                        ' The With expression is evaluated once on entry. Every leading-dot member
                        ' up to End With refers to that same VB_Allgemein.Wohnbau_18599 member.
                        With VB_Allgemein.Wohnbau_18599

                            ' Anlass_der_Berechnung_Typ is 0 in every case, while
                            ' Anlass_der_Berechnung below changes with the case.
                            .Anlass_der_Berechnung_Typ = 0

                            ' Waermebrueckenfaktor is a selection index and
                            ' Waermebrueckenfaktor_Wert its number, so the two must be changed
                            ' together. REF uses 1/0.05, NB uses 5/0.03 and BB uses 2/0.1. BB is
                            ' also the only case with Anlass_der_Berechnung = 1.
                            Select Case Welcher_Bauteilaufbau
                                ' No Case Else is needed here, because the outer filter already
                                ' limits the value to these three strings, so exactly one branch
                                ' runs.
                                Case "REF"
                                    ' REF and NB share Anlass_der_Berechnung = 0 and differ only
                                    ' in the thermal bridge pair.
                                    .Anlass_der_Berechnung = 0
                                    .Waermebrueckenfaktor = 1
                                    .Waermebrueckenfaktor_Wert = 0.05
                                ' NB carries the smallest thermal bridge value of the three cases:
                                ' 0.03, against 0.05 for REF and 0.1 for BB.
                                Case "NB"
                                    .Anlass_der_Berechnung = 0
                                    .Waermebrueckenfaktor = 5
                                    .Waermebrueckenfaktor_Wert = 0.03
                                ' BB changes three fields at once, the calculation reason and both
                                ' halves of the thermal bridge pair. Dropping any one of them
                                ' would mix BB with REF values.
                                Case "BB"
                                    .Anlass_der_Berechnung = 1
                                    .Waermebrueckenfaktor = 2
                                    .Waermebrueckenfaktor_Wert = 0.1
                            End Select

                            ' Gebaeudetyp is 0 for EFH, MFH, REH and RMH alike, so it does not
                            ' tell the presets apart. The building shape shows only in the
                            ' VB_Wohnbau_18599 fields.
                            .Gebaeudetyp = 0

                        End With

                        ' From here the target is VB_Wohnbau_18599, which is a different object
                        ' from VB_Allgemein.Wohnbau_18599 above. Geometry and systems go here,
                        ' while the calculation reason and thermal bridge go there.
                        With VB_Wohnbau_18599

                            ' Both area and volume flags are False in all four presets. The areas
                            ' and volumes that follow are written as fixed numbers and are not
                            ' computed in this method.
                            .Flaeche_Volumen_durch_Raum = False
                            .Flaechen_Volumen_nach_EnEV = False

                            ' Bruttoflaeche equals Laenge × Breite × Geschosse: 10 × 9 × 2 = 180.
                            ' Keep the three dimensions in step with it.
                            .Bruttoflaeche = 180
                            ' Nettoflaeche is 150.85 / 180 ≈ 0.838 of Bruttoflaeche. The ratio
                            ' differs by building (about 0.883 for MFH and 0.794 for REH and RMH),
                            ' so no single factor reproduces all four presets.
                            .Nettoflaeche = 150.85
                            ' Nutzflaeche is 0.32 × Bruttovolumen rounded to two decimals: 0.32 ×
                            ' 464.1 = 148.512, giving 148.51.
                            .Nutzflaeche = 148.51
                            ' Bruttovolumen does not follow from the dimensions below: 10 × 9 × 2
                            ' × 2.82 = 507.6, while 464.1 / 180 ≈ 2.58. Nutzflaeche above is
                            ' derived from this number, so change the two together.
                            .Bruttovolumen = 464.1
                            ' Lueftungsvolumen here is 349.26 / 464.1 ≈ 0.753 of Bruttovolumen,
                            ' not the 0.76 factor of REH and RMH. Recomputing it with 0.76 would
                            ' give 352.72 and change this preset.
                            .Lueftungsvolumen = 349.26

                            ' Anzahl_Wohneinheiten is 1 in the three single-dwelling presets and 6
                            ' only for MFH. Nettoflaeche_je_Wohneinheit depends on it.
                            .Anzahl_Wohneinheiten = 1
                            ' With one dwelling unit this equals Nettoflaeche.
                            .Nettoflaeche_je_Wohneinheit = 150.85

                            ' Laenge, Breite and Geschosse multiply to Bruttoflaeche. Hoehe is not
                            ' part of that product.
                            .Laenge = 10
                            .Breite = 9
                            ' Hoehe is 2.82 in EFH, REH and RMH, and 2.78 in MFH.
                            .Hoehe = 2.82
                            ' Geschosse scales Bruttoflaeche directly: with 3 storeys the product
                            ' would be 10 × 9 × 3 = 270 instead of 180.
                            .Geschosse = 2

                            ' Single-dwelling presets use profile 0 and 2 for
                            ' Nachtabschaltung_Nutzungstage. The MFH preset uses 1 for both.
                            .Nutzungsprofil_Normal_Nr = 0

                            ' Bauart is an index and Bauart_Wert its value, so they must be
                            ' changed as a pair. All four buildings use 0/50.
                            .Bauart = 0
                            .Bauart_Wert = 50

                            ' Anteil_mitbenutzte_Flaeche_aktiv is True in all four presets,
                            ' whatever the case or variant.
                            .Anteil_mitbenutzte_Flaeche_aktiv = True

                            .Nachtabschaltung_Nutzungstage = 2

                            ' Gebaeudeautomation stays 0 for every building, case and variant.
                            .Gebaeudeautomation = 0

                            ' A variant missing from every Case list leaves ventilation, heating,
                            ' hot water, cooling and airtightness at their reset values, while
                            ' geometry is still set. For this building that includes Typ21 to
                            ' Typ23, which only the MFH block lists.
                            Select Case Welche_Variante
                                ' This list covers every TypN from 1 to 20 except 2, 3, 4, 5, 8,
                                ' 11 and 13, so each variant up to Typ20 reaches exactly one
                                ' branch. For example, "Typ9" lands here and gets
                                ' Wohnungslueftung_Nr 0, Klima_Nr 0 and airtightness value 2.
                                Case "Typ1", "Typ6", "Typ7", "Typ9", "Typ10", "Typ12", "Typ14",
                                     "Typ15", "Typ16", "Typ17", "Typ18", "Typ19", "Typ20"
                                    ' Aussenluftdurchlaesse_vorhanden is 1 for this group, for
                                    ' Typ5/Typ11 and for Typ13, and 0 for Typ2/Typ8, Typ3 and
                                    ' Typ4.
                                    .Aussenluftdurchlaesse_vorhanden = 1
                                    ' Nutzungsbedingter_Mindestaußenluftwechsel is 0 in every
                                    ' variant of every building except Typ3.
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 0

                                    ' Every variant sets only element 0 to 1, and other elements
                                    ' keep their reset values. The arrays must already exist with
                                    ' at least one element, or this indexing throws.
                                    .Warmwasser_Nr(0) = 1
                                    ' Heizung_Nr(0) and Warmwasser_Nr(0) are 1 in every branch of
                                    ' every building, so the variant never changes heating or hot
                                    ' water here.
                                    .Heizung_Nr(0) = 1

                                    ' Wohnungslueftung_Nr is 0 for this group and for Typ13. It is
                                    ' 1 for Typ2/Typ8, Typ3, Typ4 and Typ5/Typ11.
                                    .Wohnungslueftung_Nr = 0
                                    ' Klima_Nr is 0 here, so this branch leaves Konditonierung
                                    ' untouched.
                                    .Klima_Nr = 0

                                    ' Across all variants the airtightness value follows the
                                    ' ventilation choice. It is 2 where Wohnungslueftung_Nr = 0
                                    ' and 1 where Wohnungslueftung_Nr = 1, and the REF/NB and BB
                                    ' branches give the same result. Keep this pairing when adding
                                    ' a variant.
                                    Select Case Welcher_Bauteilaufbau
                                        ' Dichtheitspruefung_erfolgt is False and
                                        ' Einstufung_der_Dichtheit is 0 in every branch of every
                                        ' variant. Only Einstufung_der_Dichtheit_Wert changes,
                                        ' between 2 and 1.
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            ' Value 2 pairs with the Wohnungslueftung_Nr = 0 set
                                            ' just above.
                                            .Einstufung_der_Dichtheit_Wert = 2

                                        ' BB has its own Case, so its airtightness can be changed
                                        ' without touching REF and NB.
                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 2

                                    End Select

                                ' Typ2 and Typ8 share one branch, which gives no outdoor air
                                ' openings, Wohnungslueftung_Nr = 1 and airtightness value 1.
                                Case "Typ2", "Typ8"
                                    .Aussenluftdurchlaesse_vorhanden = 0
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 0

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    ' Wohnungslueftung_Nr = 1 is what airtightness value 1 below
                                    ' goes with.
                                    .Wohnungslueftung_Nr = 1
                                    .Klima_Nr = 0

                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            ' The value is 1 here rather than 2, following
                                            ' Wohnungslueftung_Nr = 1 above.
                                            .Einstufung_der_Dichtheit_Wert = 1

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                    End Select

                                ' Typ3 is the only variant with
                                ' Nutzungsbedingter_Mindestaußenluftwechsel = 1. Otherwise it
                                ' matches Typ2/Typ8.
                                Case "Typ3"
                                    .Aussenluftdurchlaesse_vorhanden = 0
                                    ' For a call such as ("EFH", "NB", "Typ3") this field ends at
                                    ' 1, and every other field ends as it would for Typ2.
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 1

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    .Wohnungslueftung_Nr = 1
                                    .Klima_Nr = 0

                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                    End Select

                                ' Typ4 sets exactly the same fields and values as Typ2/Typ8.
                                Case "Typ4"
                                    .Aussenluftdurchlaesse_vorhanden = 0
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 0

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    ' Typ4 assigns exactly what Typ2/Typ8 assigns, so moving
                                    ' "Typ4" into that Case list would leave every result
                                    ' unchanged.
                                    .Wohnungslueftung_Nr = 1
                                    .Klima_Nr = 0

                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                    End Select

                                ' Typ5/Typ11 differ from Typ2/Typ8 only in having outdoor air
                                ' openings (Aussenluftdurchlaesse_vorhanden = 1).
                                Case "Typ5", "Typ11"
                                    .Aussenluftdurchlaesse_vorhanden = 1
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 0

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    ' Wohnungslueftung_Nr = 1 together with
                                    ' Aussenluftdurchlaesse_vorhanden = 1 occurs only for
                                    ' Typ5/Typ11.
                                    .Wohnungslueftung_Nr = 1
                                    .Klima_Nr = 0

                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                    End Select

                                ' Typ13 is the only variant with Klima_Nr = 1 and the only one
                                ' that assigns Konditonierung. Every other variant leaves
                                ' Konditonierung at its reset value.
                                Case "Typ13"
                                    ' Typ13 takes the first group's values for openings, air
                                    ' change, ventilation and airtightness, and adds Klima_Nr = 1
                                    ' and Konditonierung = 3 on top.
                                    .Aussenluftdurchlaesse_vorhanden = 1
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 0

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    .Wohnungslueftung_Nr = 0
                                    .Klima_Nr = 1
                                    ' Konditonierung is set only alongside Klima_Nr = 1. Switching
                                    ' a variant back to Klima_Nr = 0 without removing this line
                                    ' would carry 3 into that variant.
                                    .Konditonierung = 3

                                    ' Airtightness value 2 follows from Wohnungslueftung_Nr = 0,
                                    ' not from Klima_Nr, so turning cooling on does not change it.
                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 2

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 2

                                    End Select

                            End Select
                        End With
                End Select

            ' The MFH block differs from the single-dwelling blocks in geometry,
            ' Nutzungsprofil_Normal_Nr = 1, Nachtabschaltung_Nutzungstage = 1 and the extra
            ' variants Typ21 to Typ23.
            Case "MFH"
                ' The same filter as for EFH applies: an unknown case writes nothing for MFH
                ' beyond the edition fields.
                Select Case Welcher_Bauteilaufbau
                    Case "REF", "NB", "BB"

                        ' Rechtsstand_Grund is 0 here too, so the legal-basis field does not
                        ' depend on the building.
                        VB_Allgemein.Energieausweis.Rechtsstand_Grund = 0


                        ' This VB_Allgemein section matches the EFH one field for field. Only the
                        ' VB_Wohnbau_18599 section below differs between buildings.
                        With VB_Allgemein.Wohnbau_18599

                            .Anlass_der_Berechnung_Typ = 0

                            ' The building shape has no effect on the thermal bridge pair or on
                            ' Anlass_der_Berechnung. Only the case does.
                            Select Case Welcher_Bauteilaufbau
                                Case "REF"
                                    .Anlass_der_Berechnung = 0
                                    .Waermebrueckenfaktor = 1
                                    .Waermebrueckenfaktor_Wert = 0.05
                                Case "NB"
                                    .Anlass_der_Berechnung = 0
                                    .Waermebrueckenfaktor = 5
                                    .Waermebrueckenfaktor_Wert = 0.03
                                Case "BB"
                                    .Anlass_der_Berechnung = 1
                                    .Waermebrueckenfaktor = 2
                                    .Waermebrueckenfaktor_Wert = 0.1
                            End Select

                            ' Gebaeudetyp stays 0 even for the multi-unit building.
                            .Gebaeudetyp = 0

                        End With

                        ' Everything specific to MFH is written inside this With block.
                        With VB_Wohnbau_18599

                            .Flaeche_Volumen_durch_Raum = False
                            .Flaechen_Volumen_nach_EnEV = False

                            ' Bruttoflaeche equals Laenge × Breite × Geschosse: 16.5 × 12 × 3 =
                            ' 594.
                            .Bruttoflaeche = 594
                            ' Nettoflaeche is 524.2 / 594 ≈ 0.883 of Bruttoflaeche, a larger share
                            ' than for EFH (about 0.838).
                            .Nettoflaeche = 524.2
                            ' Nutzflaeche is 0.32 × Bruttovolumen: 0.32 × 1724.7 = 551.904, giving
                            ' 551.9. It is larger than Nettoflaeche here.
                            .Nutzflaeche = 551.9
                            ' Bruttovolumen / Bruttoflaeche = 1724.7 / 594 ≈ 2.90, while Hoehe is
                            ' 2.78. Nutzflaeche above is derived from this value, so the two
                            ' change together.
                            .Bruttovolumen = 1724.7
                            ' Lueftungsvolumen is 1318.51 / 1724.7 ≈ 0.764 of Bruttovolumen, close
                            ' to but not exactly the 0.76 used for REH and RMH (0.76 × 1724.7 =
                            ' 1310.77).
                            .Lueftungsvolumen = 1318.51

                            ' MFH is the only preset with more than one dwelling unit.
                            .Anzahl_Wohneinheiten = 6
                            ' Nettoflaeche divided by Anzahl_Wohneinheiten, cut to two decimals:
                            ' 524.2 / 6 = 87.366…, giving 87.36. Update it whenever either value
                            ' changes.
                            .Nettoflaeche_je_Wohneinheit = 87.36

                            ' Each storey is 16.5 × 12 = 198. With Geschosse = 3 this gives the
                            ' 594 set above.
                            .Laenge = 16.5
                            .Breite = 12
                            ' Hoehe 2.78 is lower than the 2.82 of the three house presets.
                            .Hoehe = 2.78
                            .Geschosse = 3

                            ' Profile 1 and one night-setback day are used only for this
                            ' multi-unit preset.
                            .Nutzungsprofil_Normal_Nr = 1

                            .Bauart = 0
                            .Bauart_Wert = 50

                            .Anteil_mitbenutzte_Flaeche_aktiv = True

                            .Nachtabschaltung_Nutzungstage = 1

                            ' Gebaeudeautomation is 0 here, as in the houses.
                            .Gebaeudeautomation = 0

                            ' The MFH variant groups assign the same values as the house groups.
                            ' Only the first Case list is longer.
                            Select Case Welche_Variante
                                ' Typ21 to Typ23 appear only in this list. For the other buildings
                                ' those variants get no system settings.
                                Case "Typ1", "Typ6", "Typ7", "Typ9", "Typ10", "Typ12", "Typ14",
                                     "Typ15", "Typ16", "Typ17", "Typ18", "Typ19", "Typ20", "Typ21", "Typ22", "Typ23"
                                    ' Typ21, Typ22 and Typ23 therefore get the same systems as
                                    ' Typ1: openings 1, Wohnungslueftung_Nr 0, Klima_Nr 0 and
                                    ' airtightness value 2.
                                    .Aussenluftdurchlaesse_vorhanden = 1
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 0

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    .Wohnungslueftung_Nr = 0
                                    .Klima_Nr = 0

                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 2

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 2

                                    End Select

                                ' The Typ2/Typ8 values match the houses: no openings, ventilation
                                ' 1, airtightness value 1.
                                Case "Typ2", "Typ8"
                                    .Aussenluftdurchlaesse_vorhanden = 0
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 0

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    .Wohnungslueftung_Nr = 1
                                    .Klima_Nr = 0

                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                    End Select

                                ' Typ3 again differs from Typ2/Typ8 only in
                                ' Nutzungsbedingter_Mindestaußenluftwechsel = 1.
                                Case "Typ3"
                                    .Aussenluftdurchlaesse_vorhanden = 0
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 1

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    .Wohnungslueftung_Nr = 1
                                    .Klima_Nr = 0

                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                    End Select

                                ' Typ4 repeats Typ2/Typ8 exactly, as it does for the houses.
                                Case "Typ4"
                                    .Aussenluftdurchlaesse_vorhanden = 0
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 0

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    .Wohnungslueftung_Nr = 1
                                    .Klima_Nr = 0

                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                    End Select

                                ' Typ5/Typ11 again combine openings with Wohnungslueftung_Nr = 1.
                                Case "Typ5", "Typ11"
                                    .Aussenluftdurchlaesse_vorhanden = 1
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 0

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    .Wohnungslueftung_Nr = 1
                                    .Klima_Nr = 0

                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                    End Select

                                ' Typ13 for MFH sets the same cooling pair, Klima_Nr 1 and
                                ' Konditonierung 3, as for the houses.
                                Case "Typ13"
                                    .Aussenluftdurchlaesse_vorhanden = 1
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 0

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    .Wohnungslueftung_Nr = 0
                                    ' As with the other buildings, only Typ13 switches cooling on
                                    ' and sets Konditonierung.
                                    .Klima_Nr = 1
                                    .Konditonierung = 3

                                    ' Airtightness value 2 again follows Wohnungslueftung_Nr = 0.
                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 2

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 2

                                    End Select

                            End Select

                        End With

                End Select

            ' The end-terrace block matches the EFH block except for the geometry figures.
            Case "REH"
                ' An unknown case leaves REH with only the edition fields written, as for EFH.
                Select Case Welcher_Bauteilaufbau
                    Case "REF", "NB", "BB"

                        VB_Allgemein.Energieausweis.Rechtsstand_Grund = 0

                        ' This VB_Allgemein section is identical to the EFH and MFH ones.
                        With VB_Allgemein.Wohnbau_18599

                            .Anlass_der_Berechnung_Typ = 0

                            ' The thermal bridge pair depends only on the case here, as in the
                            ' other blocks.
                            Select Case Welcher_Bauteilaufbau
                                Case "REF"
                                    .Anlass_der_Berechnung = 0
                                    .Waermebrueckenfaktor = 1
                                    .Waermebrueckenfaktor_Wert = 0.05
                                Case "NB"
                                    .Anlass_der_Berechnung = 0
                                    .Waermebrueckenfaktor = 5
                                    .Waermebrueckenfaktor_Wert = 0.03
                                Case "BB"
                                    .Anlass_der_Berechnung = 1
                                    .Waermebrueckenfaktor = 2
                                    .Waermebrueckenfaktor_Wert = 0.1
                            End Select

                            .Gebaeudetyp = 0

                        End With

                        ' For REH the areas and volumes follow the 0.32 and 0.76 factors of
                        ' Bruttovolumen worked out in the comments below.
                        With VB_Wohnbau_18599

                            .Flaeche_Volumen_durch_Raum = False
                            .Flaechen_Volumen_nach_EnEV = False

                            ' Bruttoflaeche equals Laenge × Breite × Geschosse: 11.4 × 7.5 × 2 =
                            ' 171.
                            .Bruttoflaeche = 171
                            ' Nettoflaeche is 135.71 / 171 ≈ 0.794 of Bruttoflaeche, and RMH keeps
                            ' the same ratio.
                            .Nettoflaeche = 135.71
                            ' Nutzflaeche is 0.32 × Bruttovolumen: 0.32 × 462.65 = 148.048, giving
                            ' 148.05.
                            .Nutzflaeche = 148.05
                            ' Bruttovolumen / Bruttoflaeche = 462.65 / 171 ≈ 2.706. RMH has the
                            ' same ratio, which is how its volumes follow from its smaller area.
                            .Bruttovolumen = 462.65
                            ' Lueftungsvolumen is 0.76 × Bruttovolumen: 0.76 × 462.65 = 351.614,
                            ' giving 351.61.
                            .Lueftungsvolumen = 351.61

                            ' There is one unit, so no division is needed for the per-unit area.
                            .Anzahl_Wohneinheiten = 1
                            ' With one dwelling unit this equals Nettoflaeche.
                            .Nettoflaeche_je_Wohneinheit = 135.71

                            ' Laenge 11.4 and Hoehe 2.82 are shared with RMH. Only Breite differs
                            ' between the two terraced presets.
                            .Laenge = 11.4
                            .Breite = 7.5
                            .Hoehe = 2.82
                            .Geschosse = 2

                            ' REH uses profile 0, like EFH.
                            .Nutzungsprofil_Normal_Nr = 0

                            .Bauart = 0
                            .Bauart_Wert = 50

                            .Anteil_mitbenutzte_Flaeche_aktiv = True

                            ' REH uses two night-setback days, the same as the other
                            ' single-dwelling presets.
                            .Nachtabschaltung_Nutzungstage = 2

                            .Gebaeudeautomation = 0

                            ' The variant lists are the same as for EFH, so Typ21 to Typ23 get no
                            ' system settings for REH.
                            Select Case Welche_Variante
                                Case "Typ1", "Typ6", "Typ7", "Typ9", "Typ10", "Typ12", "Typ14",
                                     "Typ15", "Typ16", "Typ17", "Typ18", "Typ19", "Typ20"
                                    .Aussenluftdurchlaesse_vorhanden = 1
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 0

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    .Wohnungslueftung_Nr = 0
                                    .Klima_Nr = 0

                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 2

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 2

                                    End Select

                                ' Typ2/Typ8 values are the same as in the other buildings.
                                Case "Typ2", "Typ8"
                                    .Aussenluftdurchlaesse_vorhanden = 0
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 0

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    .Wohnungslueftung_Nr = 1
                                    .Klima_Nr = 0

                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                    End Select

                                ' Typ3 is the only REH variant with the air change field at 1.
                                Case "Typ3"
                                    .Aussenluftdurchlaesse_vorhanden = 0
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 1

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    .Wohnungslueftung_Nr = 1
                                    .Klima_Nr = 0

                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                    End Select

                                ' Typ4 again repeats Typ2/Typ8.
                                Case "Typ4"
                                    .Aussenluftdurchlaesse_vorhanden = 0
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 0

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    .Wohnungslueftung_Nr = 1
                                    .Klima_Nr = 0

                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                    End Select

                                ' Typ5/Typ11 combine openings with Wohnungslueftung_Nr = 1, as
                                ' elsewhere.
                                Case "Typ5", "Typ11"
                                    .Aussenluftdurchlaesse_vorhanden = 1
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 0

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    .Wohnungslueftung_Nr = 1
                                    .Klima_Nr = 0

                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                    End Select

                                ' Typ13 is the only REH branch that turns cooling on.
                                Case "Typ13"
                                    .Aussenluftdurchlaesse_vorhanden = 1
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 0

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    .Wohnungslueftung_Nr = 0
                                    .Klima_Nr = 1
                                    .Konditonierung = 3

                                    ' Airtightness value 2 follows Wohnungslueftung_Nr = 0.
                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 2

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 2

                                    End Select

                            End Select

                        End With

                End Select

            ' The mid-terrace block matches the end-terrace block with a narrower Breite (6
            ' instead of 7.5) and the areas and volumes scaled to it.
            Case "RMH"
                ' An unknown case leaves RMH with only the edition fields written.
                Select Case Welcher_Bauteilaufbau
                    Case "REF", "NB", "BB"

                        VB_Allgemein.Energieausweis.Rechtsstand_Grund = 0


                        ' This VB_Allgemein section is identical to the other three buildings.
                        With VB_Allgemein.Wohnbau_18599

                            .Anlass_der_Berechnung_Typ = 0

                            ' The case alone picks the calculation reason and the thermal bridge
                            ' pair.
                            Select Case Welcher_Bauteilaufbau
                                Case "REF"
                                    .Anlass_der_Berechnung = 0
                                    .Waermebrueckenfaktor = 1
                                    .Waermebrueckenfaktor_Wert = 0.05
                                Case "NB"
                                    .Anlass_der_Berechnung = 0
                                    .Waermebrueckenfaktor = 5
                                    .Waermebrueckenfaktor_Wert = 0.03
                                Case "BB"
                                    .Anlass_der_Berechnung = 1
                                    .Waermebrueckenfaktor = 2
                                    .Waermebrueckenfaktor_Wert = 0.1
                            End Select

                            .Gebaeudetyp = 0

                        End With

                        ' Every area and volume in this block is the REH figure times 6 / 7.5 =
                        ' 0.8. Laenge, Hoehe and Geschosse are unchanged, so only Breite scales
                        ' them.
                        With VB_Wohnbau_18599

                            .Flaeche_Volumen_durch_Raum = False
                            .Flaechen_Volumen_nach_EnEV = False

                            ' Bruttoflaeche equals Laenge × Breite × Geschosse: 11.4 × 6 × 2 =
                            ' 136.8.
                            .Bruttoflaeche = 136.8
                            ' 135.71 × 0.8 = 108.568, which gives 108.57.
                            .Nettoflaeche = 108.57
                            ' Nutzflaeche is 0.32 × Bruttovolumen: 0.32 × 370.12 = 118.4384,
                            ' giving 118.44.
                            .Nutzflaeche = 118.44
                            ' 462.65 × 0.8 = 370.12 exactly, so the 0.76 and 0.32 factors give
                            ' REH's ventilation volume and usable area times 0.8 as well, after
                            ' rounding.
                            .Bruttovolumen = 370.12
                            ' Lueftungsvolumen is 0.76 × Bruttovolumen: 0.76 × 370.12 = 281.2912,
                            ' giving 281.29.
                            .Lueftungsvolumen = 281.29

                            ' There is one unit, so the per-unit area below equals Nettoflaeche.
                            .Anzahl_Wohneinheiten = 1
                            ' With one dwelling unit this equals Nettoflaeche.
                            .Nettoflaeche_je_Wohneinheit = 108.57

                            .Laenge = 11.4
                            ' Breite is the one input that separates RMH from REH. Changing it
                            ' means rescaling Bruttoflaeche, Nettoflaeche, Nutzflaeche and both
                            ' volumes by the same factor.
                            .Breite = 6
                            .Hoehe = 2.82
                            .Geschosse = 2

                            ' RMH uses profile 0, like the other single-dwelling presets.
                            .Nutzungsprofil_Normal_Nr = 0

                            .Bauart = 0
                            .Bauart_Wert = 50

                            .Anteil_mitbenutzte_Flaeche_aktiv = True

                            ' RMH uses two night-setback days, as do EFH and REH.
                            .Nachtabschaltung_Nutzungstage = 2

                            .Gebaeudeautomation = 0

                            ' The variant lists are the same as for EFH and REH, so Typ21 to Typ23
                            ' get no system settings here.
                            Select Case Welche_Variante
                                Case "Typ1", "Typ6", "Typ7", "Typ9", "Typ10", "Typ12", "Typ14",
                                     "Typ15", "Typ16", "Typ17", "Typ18", "Typ19", "Typ20"
                                    .Aussenluftdurchlaesse_vorhanden = 1
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 0

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    .Wohnungslueftung_Nr = 0
                                    .Klima_Nr = 0

                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 2

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 2

                                    End Select

                                ' Typ2/Typ8 values are the same as in the other buildings.
                                Case "Typ2", "Typ8"
                                    .Aussenluftdurchlaesse_vorhanden = 0
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 0

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    .Wohnungslueftung_Nr = 1
                                    .Klima_Nr = 0

                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                    End Select

                                ' Typ3 again differs from Typ2/Typ8 only in the air change field.
                                Case "Typ3"
                                    .Aussenluftdurchlaesse_vorhanden = 0
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 1

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    .Wohnungslueftung_Nr = 1
                                    .Klima_Nr = 0

                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                    End Select

                                ' Typ4 again repeats Typ2/Typ8.
                                Case "Typ4"
                                    .Aussenluftdurchlaesse_vorhanden = 0
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 0

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    .Wohnungslueftung_Nr = 1
                                    .Klima_Nr = 0

                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                    End Select

                                ' Typ5/Typ11 again combine openings with Wohnungslueftung_Nr = 1.
                                Case "Typ5", "Typ11"
                                    .Aussenluftdurchlaesse_vorhanden = 1
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 0

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    .Wohnungslueftung_Nr = 1
                                    .Klima_Nr = 0

                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 1

                                    End Select

                                ' Typ13 here takes the first group's values and adds cooling.
                                Case "Typ13"
                                    .Aussenluftdurchlaesse_vorhanden = 1
                                    .Nutzungsbedingter_Mindestaußenluftwechsel = 0

                                    .Warmwasser_Nr(0) = 1
                                    .Heizung_Nr(0) = 1

                                    .Wohnungslueftung_Nr = 0
                                    .Klima_Nr = 1
                                    ' Konditonierung is assigned only in this Typ13 branch. It is
                                    ' tied to Klima_Nr = 1 in the same way as in the other three
                                    ' buildings.
                                    .Konditonierung = 3

                                    ' Airtightness value 2 follows Wohnungslueftung_Nr = 0, as in
                                    ' every Typ13 branch.
                                    Select Case Welcher_Bauteilaufbau
                                        Case "REF", "NB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 2

                                        Case "BB"
                                            .Dichtheitspruefung_erfolgt = False
                                            .Einstufung_der_Dichtheit = 0
                                            .Einstufung_der_Dichtheit_Wert = 2

                                    End Select

                            End Select

                        End With

                End Select
        End Select

    End Sub

End Module
