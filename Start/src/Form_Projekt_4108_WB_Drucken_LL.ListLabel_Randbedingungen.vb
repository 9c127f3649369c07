' Copies the boundary conditions of a residential building project from the shared VB_Allgemein
' state into ListLabel_SE.Variables, as entries named "Randbedingungen.*" that a report layout can
' read by name. Coded selections such as energy law, building type, calculation reason,
' airtightness, thermal bridge factor, ventilation and location are turned into localized labels
' by passing settings strings through MySprache. Volumes, areas, formula texts and certificate
' data are passed through unformatted. All work runs in one Try block, so an exception stops
' registration at the failing line, and every variable after it is missing from the report.
Option Explicit On

Imports combit.Reporting
Imports Start.Modul_Sprache
Imports Start.Modul_Allgemein
Imports Microsoft.VisualBasic.FileIO
Imports System.Math
Imports Start.Modul_Variablen

Partial Public Class Form_Projekt_4108_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no parameters and returns nothing. Its result is the set of variables added to
    ''' ListLabel_SE. Several Select blocks below have no Case Else, so an unexpected code means the
    ''' matching variable is never added, and the layout must cope with that.
    ''' </summary>
    Private Sub ListLabel_Randbedingungen_anmelden()

        ' Both strings start empty so that the two energy law variables are still added, with
        ' empty text, when the Energiegesetz code matches no Case below (for example 1, 4 or 5).
        Dim Energiegesetz_string As String = ""
        Dim Jahr_string As String = ""

        Try
            With ListLabel_SE

                'Randbedingungen erst mal alles an- und abmelden und die Bezeichnungen der Randbedingungen aus den Settings laden 
                Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                    ' Only code 2 builds its text from a settings label through MySprache plus a
                    ' fixed suffix. Codes 3, 7, 9, 11 and 13 use fixed German text that is not
                    ' localized.
                    Case 2
                        Energiegesetz_string = MySprache(My.Settings.Beschriftung_Energieeinsparverordnung) & " 2014 - vom 16.10.2013"
                        Jahr_string = "2014"
                    Case 3
                        Energiegesetz_string = "Erhöhte Anforderung EnEV 2016"
                        Jahr_string = "2016"
                    Case 7
                        Energiegesetz_string = "Gebäudeenergiegesetz GEG 2020"
                        Jahr_string = "2020"
                    Case 9
                        Energiegesetz_string = "Gebäudeenergiegesetz GEG 2023"
                        Jahr_string = "2023"
                    Case 11
                        Energiegesetz_string = "Gebäudeenergiegesetz GEG 2024"
                        Jahr_string = "2024"
                    Case 13
                        Energiegesetz_string = "Gebäudemodernisierungsgesetz GModG 2026"
                        Jahr_string = "2026"
                End Select

                ' Unlike most later blocks, these two variables are added whatever the code was,
                ' because the defaults above guarantee a value.
                .Variables.Add("Randbedingungen.Energiegesetz", Energiegesetz_string)
                .Variables.Add("Randbedingungen.EnergiegesetzJahr", Jahr_string)

                ' The code-to-label mapping is not in label order: 0→_4108_1, 1→_4108_6,
                ' 2→_4108_3, 3→_4108_4, 4→_4108_5, 5→_4108_7. Any other code adds no Gebaeudetyp
                ' variable.
                Select Case VB_Allgemein.Wohnbau.Gebaeudetyp
                    Case 0
                        .Variables.Add("Randbedingungen.Gebaeudetyp", MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_1))
                    Case 1
                        .Variables.Add("Randbedingungen.Gebaeudetyp", MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_6))
                    Case 2
                        .Variables.Add("Randbedingungen.Gebaeudetyp", MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_3))
                    Case 3
                        .Variables.Add("Randbedingungen.Gebaeudetyp", MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_4))
                    Case 4
                        .Variables.Add("Randbedingungen.Gebaeudetyp", MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_5))
                    Case 5
                        .Variables.Add("Randbedingungen.Gebaeudetyp", MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_7))
                End Select

                ' Besides the localized text, the raw code is added as
                ' Anlass_der_Berechnungsart_Typ, so a layout can branch on the number whatever the
                ' language. The labels reuse the Gebaeudetyp_0/_1 settings. A code other than 0 or
                ' 1 adds neither variable.
                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung
                    Case 0
                        .Variables.Add("Randbedingungen.Anlass_der_Berechnung", MySprache(My.Settings.Beschriftung_Gebaeudetyp_0))
                        .Variables.Add("Randbedingungen.Anlass_der_Berechnungsart_Typ", 0)
                    Case 1
                        .Variables.Add("Randbedingungen.Anlass_der_Berechnung", MySprache(My.Settings.Beschriftung_Gebaeudetyp_1))
                        .Variables.Add("Randbedingungen.Anlass_der_Berechnungsart_Typ", 1)

                End Select

                ' Same pattern as above for codes 0 to 2 (public-law proof, KfW proof, energy
                ' consultation): a localized text plus the numeric code. An unknown code adds
                ' neither variable.
                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung_Typ
                    Case 0
                        .Variables.Add("Randbedingungen.Anlass_der_Berechnung_Typ_Wert", MySprache(My.Settings.Beschriftung_Oeffentlich_Rechtlicher_Nachweis))
                        .Variables.Add("Randbedingungen.Anlass_der_Berechnung_Typ", 0)
                    Case 1
                        .Variables.Add("Randbedingungen.Anlass_der_Berechnung_Typ_Wert", MySprache(My.Settings.Beschriftung_KfW_Nachweis))
                        .Variables.Add("Randbedingungen.Anlass_der_Berechnung_Typ", 1)
                    Case 2
                        .Variables.Add("Randbedingungen.Anlass_der_Berechnung_Typ_Wert", MySprache(My.Settings.Beschriftung_Energieberatung))
                        .Variables.Add("Randbedingungen.Anlass_der_Berechnung_Typ", 2)
                End Select

                ' Gross volume is exported as the final value, a flag saying whether formula input
                ' is active, five formula strings and five partial values. All are passed raw, and
                ' the layout decides from Formel_Aktiv whether to show the breakdown.
                .Variables.Add("Randbedingungen.Bruttovolumen.Wert", VB_Allgemein.Wohnbau.Bruttovolumen)
                .Variables.Add("Randbedingungen.Bruttovolumen.Formel_Aktiv", VB_Allgemein.Wohnbau.Bruttovolumen_Formelberechnung)
                .Variables.Add("Randbedingungen.Bruttovolumen.Formel_1", VB_Allgemein.Wohnbau.Bruttovolumen_Formel_1)
                .Variables.Add("Randbedingungen.Bruttovolumen.Formel_2", VB_Allgemein.Wohnbau.Bruttovolumen_Formel_2)
                .Variables.Add("Randbedingungen.Bruttovolumen.Formel_3", VB_Allgemein.Wohnbau.Bruttovolumen_Formel_3)
                .Variables.Add("Randbedingungen.Bruttovolumen.Formel_4", VB_Allgemein.Wohnbau.Bruttovolumen_Formel_4)
                .Variables.Add("Randbedingungen.Bruttovolumen.Formel_5", VB_Allgemein.Wohnbau.Bruttovolumen_Formel_5)

                .Variables.Add("Randbedingungen.Bruttovolumen.Wert_1", VB_Allgemein.Wohnbau.Bruttovolumen_1)
                .Variables.Add("Randbedingungen.Bruttovolumen.Wert_2", VB_Allgemein.Wohnbau.Bruttovolumen_2)
                .Variables.Add("Randbedingungen.Bruttovolumen.Wert_3", VB_Allgemein.Wohnbau.Bruttovolumen_3)
                .Variables.Add("Randbedingungen.Bruttovolumen.Wert_4", VB_Allgemein.Wohnbau.Bruttovolumen_4)
                .Variables.Add("Randbedingungen.Bruttovolumen.Wert_5", VB_Allgemein.Wohnbau.Bruttovolumen_5)

                ' Randbedingungen.Nettovolumen - Tabelle 
                .Variables.Add("Randbedingungen.Nettovolumen.Wert", VB_Allgemein.Wohnbau.Nettovolumen)
                ' Net volume uses the same five-slot structure as the gross volume: active flag,
                ' formulas 1 to 5 and values 1 to 5.
                .Variables.Add("Randbedingungen.Nettovolumen.Formel_Aktiv", VB_Allgemein.Wohnbau.Nettovolumen_Formelberechnung)
                .Variables.Add("Randbedingungen.Nettovolumen.Formel_1", VB_Allgemein.Wohnbau.Nettovolumen_Formel_1)
                .Variables.Add("Randbedingungen.Nettovolumen.Formel_2", VB_Allgemein.Wohnbau.Nettovolumen_Formel_2)
                .Variables.Add("Randbedingungen.Nettovolumen.Formel_3", VB_Allgemein.Wohnbau.Nettovolumen_Formel_3)
                .Variables.Add("Randbedingungen.Nettovolumen.Formel_4", VB_Allgemein.Wohnbau.Nettovolumen_Formel_4)
                .Variables.Add("Randbedingungen.Nettovolumen.Formel_5", VB_Allgemein.Wohnbau.Nettovolumen_Formel_5)

                .Variables.Add("Randbedingungen.Nettovolumen.Wert_1", VB_Allgemein.Wohnbau.Nettovolumen_1)
                .Variables.Add("Randbedingungen.Nettovolumen.Wert_2", VB_Allgemein.Wohnbau.Nettovolumen_2)
                .Variables.Add("Randbedingungen.Nettovolumen.Wert_3", VB_Allgemein.Wohnbau.Nettovolumen_3)
                .Variables.Add("Randbedingungen.Nettovolumen.Wert_4", VB_Allgemein.Wohnbau.Nettovolumen_4)
                .Variables.Add("Randbedingungen.Nettovolumen.Wert_5", VB_Allgemein.Wohnbau.Nettovolumen_5)

                ' Usable floor area is exported as a single value with no formula breakdown.
                .Variables.Add("Randbedingungen.Nutzflaeche.Wert", VB_Allgemein.Wohnbau.ANutz)

                ' Randbedingungen.Wohnflaeche - Tabelle 
                .Variables.Add("Randbedingungen.Wohnflaeche.Wert", VB_Allgemein.Wohnbau.Wohnflaeche)
                ' Living area repeats the five-slot formula and partial-value structure.
                .Variables.Add("Randbedingungen.Wohnflaeche.Formel_Aktiv", VB_Allgemein.Wohnbau.Wohnflaeche_Formelberechnung)
                .Variables.Add("Randbedingungen.Wohnflaeche.Formel_1", VB_Allgemein.Wohnbau.Wohnflaeche_Formel_1)
                .Variables.Add("Randbedingungen.Wohnflaeche.Formel_2", VB_Allgemein.Wohnbau.Wohnflaeche_Formel_2)
                .Variables.Add("Randbedingungen.Wohnflaeche.Formel_3", VB_Allgemein.Wohnbau.Wohnflaeche_Formel_3)
                .Variables.Add("Randbedingungen.Wohnflaeche.Formel_4", VB_Allgemein.Wohnbau.Wohnflaeche_Formel_4)
                .Variables.Add("Randbedingungen.Wohnflaeche.Formel_5", VB_Allgemein.Wohnbau.Wohnflaeche_Formel_5)

                .Variables.Add("Randbedingungen.Wohnflaeche.Wert_1", VB_Allgemein.Wohnbau.Wohnflaeche_1)
                .Variables.Add("Randbedingungen.Wohnflaeche.Wert_2", VB_Allgemein.Wohnbau.Wohnflaeche_2)
                .Variables.Add("Randbedingungen.Wohnflaeche.Wert_3", VB_Allgemein.Wohnbau.Wohnflaeche_3)
                .Variables.Add("Randbedingungen.Wohnflaeche.Wert_4", VB_Allgemein.Wohnbau.Wohnflaeche_4)
                .Variables.Add("Randbedingungen.Wohnflaeche.Wert_5", VB_Allgemein.Wohnbau.Wohnflaeche_5)

                ' Randbedingungen.Geschosshoehe - Tabelle 
                .Variables.Add("Randbedingungen.Geschosshoehe.Wert", VB_Allgemein.Wohnbau.Geschosshoehe)
                ' Storey height, like the floor perimeter below, offers only one formula slot and
                ' one partial value instead of five.
                .Variables.Add("Randbedingungen.Geschosshoehe.Formel_Aktiv", VB_Allgemein.Wohnbau.Geschosshoehe_Formelberechnung)
                .Variables.Add("Randbedingungen.Geschosshoehe.Formel_1", VB_Allgemein.Wohnbau.Geschosshoehe_Formel_1)
                .Variables.Add("Randbedingungen.Geschosshoehe.Wert_1", VB_Allgemein.Wohnbau.Geschosshoehe_1)

                ' Randbedingungen.Sohlenumfang - Tabelle 
                .Variables.Add("Randbedingungen.Sohlenumfang.Wert", VB_Allgemein.Wohnbau.Sohlenumfang)
                ' Same one-slot structure as the storey height.
                .Variables.Add("Randbedingungen.Sohlenumfang.Formel_Aktiv", VB_Allgemein.Wohnbau.Sohlenumfang_Formelberechnung)
                .Variables.Add("Randbedingungen.Sohlenumfang.Formel_1", VB_Allgemein.Wohnbau.Sohlenumfang_Formel_1)
                .Variables.Add("Randbedingungen.Sohlenumfang.Wert_1", VB_Allgemein.Wohnbau.Sohlenumfang_1)

                ' Codes 0, 1 and 2 map to the labels _1, _2 and _4. No setting with suffix _3 is
                ' used here.
                Select Case VB_Allgemein.Wohnbau.Dichtheitspruefung
                    Case 0
                        .Variables.Add("Randbedingungen.Dichtheitspruefung", MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_1))
                    Case 1
                        .Variables.Add("Randbedingungen.Dichtheitspruefung", MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_2))
                    Case 2
                        .Variables.Add("Randbedingungen.Dichtheitspruefung", MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_4))
                End Select

                ' The reference building copies the project's airtightness class only when
                ' Gebaeudetyp is 3. Otherwise it always gets the _1 label. For example,
                ' Gebaeudetyp 0 with Dichtheitspruefung 2 prints the _4 label for the project and
                ' the _1 label for the reference. With Gebaeudetyp 3 and a code outside 0 to 2, no
                ' reference variable is added.
                If VB_Allgemein.Wohnbau.Gebaeudetyp = 3 Then
                    Select Case VB_Allgemein.Wohnbau.Dichtheitspruefung
                        Case 0
                            .Variables.Add("Randbedingungen.Dichtheitspruefung_Referenzgebaeude", MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_1))
                        Case 1
                            .Variables.Add("Randbedingungen.Dichtheitspruefung_Referenzgebaeude", MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_2))
                        Case 2
                            .Variables.Add("Randbedingungen.Dichtheitspruefung_Referenzgebaeude", MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_4))
                    End Select
                Else
                    .Variables.Add("Randbedingungen.Dichtheitspruefung_Referenzgebaeude", MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_1))
                End If

                ' Codes 0 to 3 and 5 print a fixed label. Code 4 builds text from the user-entered
                ' factor with three decimals and a unit, e.g. 0.05 becomes "0.050 [W/(mK)]
                ' (label)", with the decimal separator taken from the current culture by
                ' FormatNumber.
                Select Case VB_Allgemein.Wohnbau.Waermebrueckenfaktor
                    Case 0
                        .Variables.Add("Randbedingungen.Waermebrueckenfaktor", MySprache(My.Settings.Beschriftung_WBF_0))
                    Case 1
                        .Variables.Add("Randbedingungen.Waermebrueckenfaktor", MySprache(My.Settings.Beschriftung_WBF_1))
                    Case 2
                        .Variables.Add("Randbedingungen.Waermebrueckenfaktor", MySprache(My.Settings.Beschriftung_WBF_2))
                    Case 3
                        .Variables.Add("Randbedingungen.Waermebrueckenfaktor", MySprache(My.Settings.Beschriftung_WBF_3))
                    Case 4
                        .Variables.Add("Randbedingungen.Waermebrueckenfaktor", FormatNumber(VB_Allgemein.Wohnbau.Waermebrueckenfaktor_Wert, 3) & " [W/(mK)]" & " (" & MySprache(My.Settings.Beschriftung_WBF_4) & ")")
                    Case 5
                        .Variables.Add("Randbedingungen.Waermebrueckenfaktor", MySprache(My.Settings.Beschriftung_WBF_5))
                End Select

                ' The numeric factors come from the computed results of the project and of the
                ' reference building, not from the selection above. Both are always added.
                .Variables.Add("Randbedingungen.Waermebrueckenfaktor_Wert", VB_Allgemein.Wohnbau.Ergebnisse_Projekt.UWB_Wert)
                .Variables.Add("Randbedingungen.Waermebrueckenfaktor_Wert_Referenzgebaeude", VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.UWB_Wert)

                ' False and True cover both Boolean values, so exactly one label is always added.
                Select Case VB_Allgemein.Wohnbau.Warmwasserbereitung_Strom
                    Case False
                        .Variables.Add("Randbedingungen.Warmwasserbereitung_Strom", MySprache(My.Settings.Beschriftung_Nein))
                    Case True
                        .Variables.Add("Randbedingungen.Warmwasserbereitung_Strom", MySprache(My.Settings.Beschriftung_Ja))
                End Select

                ' True appends the shutdown hours with one decimal to the Yes label, e.g. 7
                ' becomes the label followed by " (7.0 h)". False adds only the No label.
                Select Case VB_Allgemein.Wohnbau.Nachtabschaltung
                    Case False
                        .Variables.Add("Randbedingungen.Nachtabschaltung", MySprache(My.Settings.Beschriftung_Nein))
                    Case True
                        .Variables.Add("Randbedingungen.Nachtabschaltung", MySprache(My.Settings.Beschriftung_Ja) & " (" & FormatNumber(VB_Allgemein.Wohnbau.Nachtabschaltung_Stunden, 1) & " h)")
                End Select

                ' Both variables are always added. When the option is off, the value is forced to
                ' 0, so the layout never reads a stale stored value.
                Select Case VB_Allgemein.Wohnbau.CWirk_NA
                    Case Is = True
                        .Variables.Add("Randbedingungen.CWirk_NA_Aktiv", True)
                        .Variables.Add("Randbedingungen.CWirk_NA_Wert", VB_Allgemein.Wohnbau.CWirk_NA_Wert)
                    Case Else
                        .Variables.Add("Randbedingungen.CWirk_NA_Aktiv", False)
                        .Variables.Add("Randbedingungen.CWirk_NA_Wert", 0)
                End Select

                ' Codes 0 and 1 map to the labels _5 and _6. Other values add no Bauart variable.
                Select Case VB_Allgemein.Wohnbau.Bauart
                    Case 0
                        .Variables.Add("Randbedingungen.Bauart", MySprache(My.Settings.Beschriftung_Bauart_5))
                    Case 1
                        .Variables.Add("Randbedingungen.Bauart", MySprache(My.Settings.Beschriftung_Bauart_6))
                End Select

                ' Same active-flag and zeroed-value pattern as CWirk_NA above.
                Select Case VB_Allgemein.Wohnbau.CWirk
                    Case Is = True
                        .Variables.Add("Randbedingungen.CWirk_Aktiv", True)
                        .Variables.Add("Randbedingungen.CWirk_Wert", VB_Allgemein.Wohnbau.CWirk_Wert)
                    Case Else
                        .Variables.Add("Randbedingungen.CWirk_Aktiv", False)
                        .Variables.Add("Randbedingungen.CWirk_Wert", 0)
                End Select

                ' When inactive, the text variable is an empty string rather than missing, so the
                ' layout can always reference it.
                Select Case VB_Allgemein.Wohnbau.Gebaeude_Vollgeschosse
                    Case Is = True
                        .Variables.Add("Randbedingungen.Gebaeude_Vollgeschosse_Aktiv", True)
                        .Variables.Add("Randbedingungen.Gebaeude_Vollgeschosse", MySprache(My.Settings.Beschriftung_Gebaeude_Vollgeschosse))
                    Case Else
                        .Variables.Add("Randbedingungen.Gebaeude_Vollgeschosse_Aktiv", False)
                        .Variables.Add("Randbedingungen.Gebaeude_Vollgeschosse", "")
                End Select

                ' Only codes 1 and 2 count as active, with labels _2 and _3. Code 0 and every
                ' other value give an inactive flag and empty text.
                Select Case VB_Allgemein.Wohnbau.Be_Entlueftung
                    Case Is = 1
                        .Variables.Add("Randbedingungen.Be_Entlueftung_Aktiv", True)
                        .Variables.Add("Randbedingungen.Be_Entlueftung", MySprache(My.Settings.Beschriftung_Be_Entlueftung_2))
                    Case Is = 2
                        .Variables.Add("Randbedingungen.Be_Entlueftung_Aktiv", True)
                        .Variables.Add("Randbedingungen.Be_Entlueftung", MySprache(My.Settings.Beschriftung_Be_Entlueftung_3))
                    Case Else
                        .Variables.Add("Randbedingungen.Be_Entlueftung_Aktiv", False)
                        .Variables.Add("Randbedingungen.Be_Entlueftung", "")
                End Select

                ' The reference value is always the _3 label, the same text as project code 2,
                ' independent of the project's own ventilation setting.
                .Variables.Add("Randbedingungen.Be_Entlueftung_Referent", MySprache(My.Settings.Beschriftung_Be_Entlueftung_3))

                ' Codes 0 and 1 map to the labels _1 and _2. Other values add no GEOLage variable.
                Select Case VB_Allgemein.Wohnbau.GEOLage
                    Case Is = 0
                        .Variables.Add("Randbedingungen.GEOLage", MySprache(My.Settings.Beschriftung_GEOLage_1))
                    Case Is = 1
                        .Variables.Add("Randbedingungen.GEOLage", MySprache(My.Settings.Beschriftung_GEOLage_2))
                End Select
                ' The certificate data (building year, registration number and its print flag,
                ' plant year) is passed through unchanged.
                .Variables.Add("Randbedingungen.Baujahr_Gebaeude", VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Gebaeude)
                .Variables.Add("Randbedingungen.Registriernummer", VB_Allgemein.Energieausweis.Registriernummer)
                .Variables.Add("Randbedingungen.Registriernummer_drucken", VB_Allgemein.Energieausweis.Registriernummer_drucken)
                .Variables.Add("Randbedingungen.Baujahr_Anlage", VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Anlage)
                'Prüfen ob Klima vorhanden ist
                If VB_Allgemein.Wohnbau.Klima(0).Klimaanlage_Art > 0 And VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Klima > 0 Then  'Wenn Klima ausgewählt Text übertragen
                    .Variables.Add("Randbedingungen.Baujahr_Klima", VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Klima)
                    .Variables.Add("Randbedingungen.Klima", True)
                Else
                    .Variables.Add("Randbedingungen.Baujahr_Klima", 0)
                    .Variables.Add("Randbedingungen.Klima", False)
                End If
                .Variables.Add("Randbedingungen.Anzahl_Wohneinheiten", VB_Allgemein.Energieausweis.Randbedingung_Anzahl_Wohneinheiten)
                .Variables.Add("Randbedingungen.Ausstellungsdatum", VB_Allgemein.Energieausweis.Ausstellungsdatum)
                ' Without a manual override, the inside temperature is exported as a fixed 19.
                ' Otherwise the manually entered value is used.
                If VB_Allgemein.Wohnbau.Manuell_Innentemperatur_Check = False Then
                    .Variables.Add("Randbedingungen.Innentemperatur", 19) 'Geht über Objektbezogene Eingaben
                Else
                    .Variables.Add("Randbedingungen.Innentemperatur", VB_Allgemein.Wohnbau.Manuell_Innentemperatur_Wert) 'Wenn manuell noch vom Gebäude überschrieben
                End If
                ' The heating period length depends on the calculation reason: code 0 uses
                ' Dauer_Heizperiode_4701_10, and code 1 uses Dauer_Heizperiode_4701_12. Any other
                ' code adds no Dauer_Heizperiode variable.
                Select Case VB_Allgemein.Wohnbau.Anlass_der_Berechnung
                    Case 0
                        .Variables.Add("Randbedingungen.Dauer_Heizperiode", VB_Konstante.Dauer_Heizperiode_4701_10)
                    Case 1
                        .Variables.Add("Randbedingungen.Dauer_Heizperiode", VB_Konstante.Dauer_Heizperiode_4701_12)
                End Select
                ' The hot water period and the climate zone name are always added, and the hot
                ' water period always uses the _4701_10 constant regardless of the calculation
                ' reason.
                .Variables.Add("Randbedingungen.Dauer_Trinkwasserperiode", VB_Konstante.Dauer_Trinkwasserperiode_4701_10)
                .Variables.Add("Randbedingungen.Klimazone.Name", VB_Konstante.Klimazone.Name)

            End With

        Catch ex As Exception
            ' The error is only shown, with message and stack trace concatenated. The method then
            ' returns normally, so the caller goes on with whatever variables were added before
            ' the failure.
            MsgBox(ex.Message & ex.StackTrace)
        End Try

    End Sub

End Class
