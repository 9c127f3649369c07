' Stores one value from a saved record into the usage-profile entry at index BauteilNr of
' VB_Zonen_Nutzungsprofil. The target field is chosen by the record's subtype and running number.
' Only subtype "00" is handled, and any other subtype or any unlisted running number is ignored,
' leaving the entry unchanged. Text-like fields take the string as it stands, while numeric fields
' first pass through XML_Laden_Single. SchichtNr is accepted but never read, so one call changes
' at most one field.
Option Strict Off
Option Explicit On

Imports DLL_Structure.Modul_Variablen
Imports System.Math
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D

Partial Module Modul_Speichern_Laden
    ''' <summary>
    ''' LaufendeNr and BauteilNr arrive as Single, and Option Strict Off lets them be matched
    ''' against whole-number cases and used as an array index without explicit casts. A fractional
    ''' running number such as 10.5 equals no case and is dropped.
    ''' </summary>
    Private Sub Datensatz_Lesen_Nutzungsprofil(ByVal Wert As String, ByVal LaufendeNr As Single, ByVal SchichtNr As Single, ByVal UnterTyp As String, ByVal BauteilNr As Single)
        ' The element is resolved once at the start of the block. BauteilNr is converted to an
        ' integer index, and VB rounds halves to even, so 2.5 selects element 2 and 3.5 selects
        ' element 4. An index outside the array's bounds throws before any field is written.
        With VB_Zonen_Nutzungsprofil(BauteilNr)
            ' The match is on the exact text "00", so a subtype such as "0" or " 00" writes
            ' nothing.
            Select Case UnterTyp
                Case "00"
                    ' The numbering has gaps at 9, 23 to 27, 38 to 39, 49 and 65 to 69, and
                    ' nothing is below 1 or above 94. A record with any of those numbers falls
                    ' through with no effect.
                    Select Case LaufendeNr
                        Case 1
                            .Bezeichnung = Wert
                        Case 2
                            ' Aktiv is assigned the raw string without XML_Laden_Single. Any
                            ' conversion to the field's declared type is left to Option Strict
                            ' Off.
                            .Aktiv = Wert
                        Case 3
                            .Beschreibung = Wert
                        Case 4
                            .DIN = Wert
                        Case 5
                            .Nummer_2018 = Wert
                        Case 6
                            .Nutzungsprofil_XML_2018 = Wert
                        Case 7
                            .Nummer_2023 = Wert
                        Case 8
                            .Nutzungsprofil_XML_2023 = Wert

                        Case 10
                            ' From here on, numeric fields go through XML_Laden_Single. A change
                            ' in how numbers are written to file must be matched in that function,
                            ' not in these cases.
                            .Taegliche_Nutzungszeit_von = XML_Laden_Single(Wert)
                        Case 11
                            .Taegliche_Nutzungszeit_bis = XML_Laden_Single(Wert)
                        Case 12
                            ' The daily sum is taken as stored rather than recomputed from the von
                            ' and bis values. A file whose sum disagrees with its times keeps that
                            ' disagreement after loading.
                            .Taegliche_Nutzungszeit_Summe = XML_Laden_Single(Wert)
                        Case 13
                            .Jaehrliche_Nutzungstage = XML_Laden_Single(Wert)
                        Case 14
                            .Jaehrliche_Nutzungsstunden_Tag = XML_Laden_Single(Wert)
                        Case 15
                            .Jaehrliche_Nutzungsstunden_Nacht = XML_Laden_Single(Wert)

                        Case 16
                            ' The RLT times at 16 to 18 are kept separate from the usage times at
                            ' 10 to 12 and the heating times at 20 to 22, so each schedule loads
                            ' independently.
                            .Taegliche_Betriebszeit_RLT_von = XML_Laden_Single(Wert)
                        Case 17
                            .Taegliche_Betriebszeit_RLT_bis = XML_Laden_Single(Wert)
                        Case 18
                            .Taegliche_Betriebszeit_RLT_Summe = XML_Laden_Single(Wert)
                        Case 19
                            .Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung = XML_Laden_Single(Wert)

                        Case 20
                            .Taegliche_Betriebszeit_Heizung_von = XML_Laden_Single(Wert)
                        Case 21
                            .Taegliche_Betriebszeit_Heizung_bis = XML_Laden_Single(Wert)
                        Case 22
                            .Taegliche_Betriebszeit_Heizung_Summe = XML_Laden_Single(Wert)

                        Case 28
                            ' The 2023 climate tables use numbers 28 and 29, while the 2018 table
                            ' uses 36, so both sets can sit in the same entry.
                            .Klimakennwerttabelle_1_2023 = XML_Laden_Single(Wert)
                        Case 29
                            .Klimakennwerttabelle_2_2023 = XML_Laden_Single(Wert)

                        Case 30
                            .Raum_Solltemperatur_Heizung = XML_Laden_Single(Wert)
                        Case 31
                            .Raum_Solltemperatur_Kuehlung = XML_Laden_Single(Wert)
                        Case 32
                            .Minimaltemperatur_Auslegung_Heizung = XML_Laden_Single(Wert)
                        Case 33
                            .Maximaltemperatur_Auslegung_Kuehlung = XML_Laden_Single(Wert)
                        Case 34
                            .Temperaturabsenkung_reduzierter_Betrieb = XML_Laden_Single(Wert)
                        Case 35
                            .Feuchteanforderung = XML_Laden_Single(Wert)

                        Case 36
                            .Klimakennwerttabelle_2018 = XML_Laden_Single(Wert)
                        Case 37
                            ' This field is assigned the raw string without numeric conversion,
                            ' like Aktiv, Uebergeordnete_Nutzung and
                            ' Nutzung_niedrige_Innentemperatur.
                            .keine_Kuehlfunktion_Referenzgebaeude = Wert

                        Case 40
                            .Luftvolumenstrom_personenbezogen = XML_Laden_Single(Wert)
                        Case 41
                            .Luftvolumenstrom_flaechenbezogen = XML_Laden_Single(Wert)
                        Case 42
                            .Luftvolumenstrom_Luftwechsel_von = XML_Laden_Single(Wert)
                        Case 43
                            .Luftvolumenstrom_Luftwechsel_bis = XML_Laden_Single(Wert)
                        Case 44
                            .Luftvolumenstrom_Luftwechsel_Luft_von = XML_Laden_Single(Wert)
                        Case 45
                            .Luftvolumenstrom_Luftwechsel_Luft_bis = XML_Laden_Single(Wert)
                        Case 46
                            .Mindestaußenluftvolumenstrom_Gebaeude = XML_Laden_Single(Wert)


                        ' Numbers 47 and 48 continue the air-flow block after 46, with no gap
                        ' between them.
                        Case 47
                            .Relative_Abwesenheit_RLT = XML_Laden_Single(Wert)
                        Case 48
                            .Teilbetriebsfaktor_Gebaeudebetriebszeit = XML_Laden_Single(Wert)

                        ' The lighting values span 50 to 63. The three stepped maintenance values
                        ' (57 to 59) come after the base value at 50 rather than next to it.
                        Case 50
                            .Wartungswert_der_Beleuchtung_erforderlich = XML_Laden_Single(Wert)
                        Case 51
                            .Hoehe_der_Nutzebene = XML_Laden_Single(Wert)
                        Case 52
                            .Minderungsfaktor = XML_Laden_Single(Wert)
                        Case 53
                            .relative_Abwesenheit = XML_Laden_Single(Wert)
                        Case 54
                            .Raumindex = XML_Laden_Single(Wert)
                        Case 55
                            .Minderungsfaktor_Betriebszeit = XML_Laden_Single(Wert)
                        Case 56
                            ' Uebergeordnete_Nutzung is stored as text, so it is not passed to
                            ' XML_Laden_Single.
                            .Uebergeordnete_Nutzung = Wert
                        Case 57
                            .Wartungswert_minus_1_Stufe_der_Beleuchtung = XML_Laden_Single(Wert)
                        Case 58
                            .Wartungswert_plus_1_Stufe_der_Beleuchtung = XML_Laden_Single(Wert)
                        Case 59
                            .Wartungswert_plus_2_Stufe_der_Beleuchtung = XML_Laden_Single(Wert)
                        Case 60
                            .Belegungsdichte_gering = XML_Laden_Single(Wert)
                        Case 61
                            .Belegungsdichte_mittel = XML_Laden_Single(Wert)
                        Case 62
                            .Belegungsdichte_hoch = XML_Laden_Single(Wert)

                        Case 63
                            .Anpassungsfaktor_vertikaler_Flaechen = XML_Laden_Single(Wert)

                        Case 64
                            ' Like the other text-assigned fields,
                            ' Nutzung_niedrige_Innentemperatur skips XML_Laden_Single.
                            .Nutzung_niedrige_Innentemperatur = Wert

                        Case 70
                            ' Internal loads come in blocks of four in the order Vollnutzung,
                            ' tief, mittel, hoch. For example, 72 sets the medium person load and
                            ' 76 sets the medium equipment load.
                            .Intern_Personen_Vollnutzung = XML_Laden_Single(Wert)
                        Case 71
                            .Intern_Personen_tief = XML_Laden_Single(Wert)
                        Case 72
                            .Intern_Personen_mittel = XML_Laden_Single(Wert)
                        Case 73
                            .Intern_Personen_hoch = XML_Laden_Single(Wert)

                        Case 74
                            .Intern_Arbeitshilfen_Vollnutzung = XML_Laden_Single(Wert)
                        Case 75
                            .Intern_Arbeitshilfen_tief = XML_Laden_Single(Wert)
                        Case 76
                            .Intern_Arbeitshilfen_mittel = XML_Laden_Single(Wert)
                        Case 77
                            .Intern_Arbeitshilfen_hoch = XML_Laden_Single(Wert)


                        Case 78
                            ' The heat-gain values use blocks of three (tief, mittel, hoch) with
                            ' no Vollnutzung entry: 78 to 80 for persons, 81 to 83 for equipment.
                            .Intern_Waermezufuhr_Personen_tief = XML_Laden_Single(Wert)
                        Case 79
                            .Intern_Waermezufuhr_Personen_mittel = XML_Laden_Single(Wert)
                        Case 80
                            .Intern_Waermezufuhr_Personen_hoch = XML_Laden_Single(Wert)
                        Case 81
                            .Intern_Waermezufuhr_Arbeitshilfen_tief = XML_Laden_Single(Wert)
                        Case 82
                            .Intern_Waermezufuhr_Arbeitshilfen_mittel = XML_Laden_Single(Wert)
                        Case 83
                            .Intern_Waermezufuhr_Arbeitshilfen_hoch = XML_Laden_Single(Wert)

                        Case 84
                            ' The automation grades run from D to A as the number rises. For
                            ' example, a record numbered 86 sets grade B, and 87 sets grade A.
                            .Summand_Automationsgrad_D = XML_Laden_Single(Wert)
                        Case 85
                            .Summand_Automationsgrad_C = XML_Laden_Single(Wert)
                        Case 86
                            .Summand_Automationsgrad_B = XML_Laden_Single(Wert)
                        Case 87
                            .Summand_Automationsgrad_A = XML_Laden_Single(Wert)

                        Case 88
                            ' f_adapt follows the same D-to-A order, from 88 to 91, so 90 sets
                            ' f_adapt_B.
                            .f_adapt_D = XML_Laden_Single(Wert)
                        Case 89
                            .f_adapt_C = XML_Laden_Single(Wert)
                        Case 90
                            .f_adapt_B = XML_Laden_Single(Wert)
                        Case 91
                            .f_adapt_A = XML_Laden_Single(Wert)

                        Case 92
                            ' Numbers 92 to 94 are the last assigned. Any record numbered above 94
                            ' under subtype "00" is ignored.
                            .Intern_Waermezufuhr_tief = XML_Laden_Single(Wert)
                        Case 93
                            .Intern_Waermezufuhr_mittel = XML_Laden_Single(Wert)
                        Case 94
                            .Intern_Waermezufuhr_hoch = XML_Laden_Single(Wert)

                    End Select

            End Select
        End With
    End Sub

End Module
