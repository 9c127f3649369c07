' Both methods register report variables on the form's ListLabel object, so that a print template
' can refer to them by dotted names such as "Objekt.PLZ" or "Randbedingungen.Bauart".
' ListLabel_Projektadressen_anmelden copies the address fields of the shared
' VB_Allgemein.Projektadressen structure almost one to one. ListLabel_Randbedingungen_anmelden
' turns numeric setting codes into localized captions through MySprache and My.Settings, and
' formats measured values with their units. Both methods read shared module state at the moment
' they are called, so that state must be filled before they run and before the report is designed
' or printed. Each method catches any exception and shows it in a message box, so a failure leaves
' only the variables added up to that point.
Imports combit.Reporting
Imports combit.Reporting.Providers

Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Registers six groups of variables under the prefixes Bauvorhaben, Objekt, Eigentuemer,
    ''' Architekt, Fachplaner_1 and Fachplaner_2. The values are passed with their own types, so any
    ''' formatting of dates or numbers is left to the template.
    ''' </summary>
    Private Sub ListLabel_Projektadressen_anmelden()
        Try

            With ListLabel
                .Variables.Add("Bauvorhaben.Bezeichnung", VB_Allgemein.Projektadressen.Bezeichnung)
                .Variables.Add("Bauvorhaben.Bauvorhaben", VB_Allgemein.Projektadressen.Bauvorhaben)
                .Variables.Add("Bauvorhaben.Kurzbezeichnung", VB_Allgemein.Projektadressen.Kurzbezeichnung)
                .Variables.Add("Bauvorhaben.Bearbeiter", VB_Allgemein.Projektadressen.Bearbeiter)
                .Variables.Add("Bauvorhaben.ProjektNr", VB_Allgemein.Projektadressen.ProjektNr)
                .Variables.Add("Bauvorhaben.Datum_Erstellt", VB_Allgemein.Projektadressen.Datum_Erstellt)
                .Variables.Add("Bauvorhaben.Datum_Bearbeitet", VB_Allgemein.Projektadressen.Datum_Bearbeitet)
                ' Street and house number are joined into one variable with a single space between
                ' them, so street "Hauptstrasse" with number 12 reaches the template as
                ' "Hauptstrasse 12". This is the only combined field in the method.
                .Variables.Add("Objekt.Strasse", VB_Allgemein.Projektadressen.Objekt_Strasse.ToString & " " & VB_Allgemein.Projektadressen.Objekt_Hausnummer.ToString)
                .Variables.Add("Objekt.PLZ", VB_Allgemein.Projektadressen.Objekt_PLZ)
                .Variables.Add("Objekt.Ort", VB_Allgemein.Projektadressen.Objekt_Ort)
                .Variables.Add("Objekt.Bundesland", VB_Allgemein.Projektadressen.Objekt_Bundesland_Text)
                .Variables.Add("Objekt.Gemarkung", VB_Allgemein.Projektadressen.Objekt_Gemarkung)
                .Variables.Add("Objekt.Flurstueck", VB_Allgemein.Projektadressen.Objekt_Flurstueck)
                .Variables.Add("Objekt.Gebaeudeteil", VB_Allgemein.Projektadressen.Objekt_Gebaeudeteil)
                .Variables.Add("Objekt.Bemerkung", VB_Allgemein.Projektadressen.Objekt_Bemerkung)

                ' The owner, architect and both planner groups use the same field suffixes:
                ' Name_1, Name_2, Strasse, PLZ, Ort, Telefon, Fax, Handy and Email. Templates
                ' depend on these exact names, so renaming one breaks every layout that uses it.
                .Variables.Add("Eigentuemer.Name_1", VB_Allgemein.Projektadressen.Eigentuemer_Name_1)
                .Variables.Add("Eigentuemer.Name_2", VB_Allgemein.Projektadressen.Eigentuemer_Name_2)
                .Variables.Add("Eigentuemer.Strasse", VB_Allgemein.Projektadressen.Eigentuemer_Strasse)
                .Variables.Add("Eigentuemer.PLZ", VB_Allgemein.Projektadressen.Eigentuemer_PLZ)
                .Variables.Add("Eigentuemer.Ort", VB_Allgemein.Projektadressen.Eigentuemer_Ort)
                .Variables.Add("Eigentuemer.Telefon", VB_Allgemein.Projektadressen.Eigentuemer_Telefon)
                .Variables.Add("Eigentuemer.Fax", VB_Allgemein.Projektadressen.Eigentuemer_Fax)
                .Variables.Add("Eigentuemer.Handy", VB_Allgemein.Projektadressen.Eigentuemer_Handy)
                .Variables.Add("Eigentuemer.Email", VB_Allgemein.Projektadressen.Eigentuemer_Email)

                .Variables.Add("Architekt.Name_1", VB_Allgemein.Projektadressen.Architekt_Name_1)
                .Variables.Add("Architekt.Name_2", VB_Allgemein.Projektadressen.Architekt_Name_2)
                .Variables.Add("Architekt.Strasse", VB_Allgemein.Projektadressen.Architekt_Strasse)
                .Variables.Add("Architekt.PLZ", VB_Allgemein.Projektadressen.Architekt_PLZ)
                .Variables.Add("Architekt.Ort", VB_Allgemein.Projektadressen.Architekt_Ort)
                .Variables.Add("Architekt.Telefon", VB_Allgemein.Projektadressen.Architekt_Telefon)
                .Variables.Add("Architekt.Fax", VB_Allgemein.Projektadressen.Architekt_Fax)
                .Variables.Add("Architekt.Handy", VB_Allgemein.Projektadressen.Architekt_Handy)
                .Variables.Add("Architekt.Email", VB_Allgemein.Projektadressen.Architekt_Email)

                ' The two planner groups differ only in the prefix number. Each also carries a
                ' Bezeichnung that describes the planner's role, which the owner and architect
                ' groups do not have.
                .Variables.Add("Fachplaner_1.Bezeichnung", VB_Allgemein.Projektadressen.Fachplaner_1_Bezeichnung)
                .Variables.Add("Fachplaner_1.Name_1", VB_Allgemein.Projektadressen.Fachplaner_1_Name_1)
                .Variables.Add("Fachplaner_1.Name_2", VB_Allgemein.Projektadressen.Fachplaner_1_Name_2)
                .Variables.Add("Fachplaner_1.Strasse", VB_Allgemein.Projektadressen.Fachplaner_1_Strasse)
                .Variables.Add("Fachplaner_1.PLZ", VB_Allgemein.Projektadressen.Fachplaner_1_PLZ)
                .Variables.Add("Fachplaner_1.Ort", VB_Allgemein.Projektadressen.Fachplaner_1_Ort)
                .Variables.Add("Fachplaner_1.Telefon", VB_Allgemein.Projektadressen.Fachplaner_1_Telefon)
                .Variables.Add("Fachplaner_1.Fax", VB_Allgemein.Projektadressen.Fachplaner_1_Fax)
                .Variables.Add("Fachplaner_1.Handy", VB_Allgemein.Projektadressen.Fachplaner_1_Handy)
                .Variables.Add("Fachplaner_1.Email", VB_Allgemein.Projektadressen.Fachplaner_1_Email)

                .Variables.Add("Fachplaner_2.Bezeichnung", VB_Allgemein.Projektadressen.Fachplaner_2_Bezeichnung)
                .Variables.Add("Fachplaner_2.Name_1", VB_Allgemein.Projektadressen.Fachplaner_2_Name_1)
                .Variables.Add("Fachplaner_2.Name_2", VB_Allgemein.Projektadressen.Fachplaner_2_Name_2)
                .Variables.Add("Fachplaner_2.Strasse", VB_Allgemein.Projektadressen.Fachplaner_2_Strasse)
                .Variables.Add("Fachplaner_2.PLZ", VB_Allgemein.Projektadressen.Fachplaner_2_PLZ)
                .Variables.Add("Fachplaner_2.Ort", VB_Allgemein.Projektadressen.Fachplaner_2_Ort)
                .Variables.Add("Fachplaner_2.Telefon", VB_Allgemein.Projektadressen.Fachplaner_2_Telefon)
                .Variables.Add("Fachplaner_2.Fax", VB_Allgemein.Projektadressen.Fachplaner_2_Fax)
                .Variables.Add("Fachplaner_2.Handy", VB_Allgemein.Projektadressen.Fachplaner_2_Handy)
                .Variables.Add("Fachplaner_2.Email", VB_Allgemein.Projektadressen.Fachplaner_2_Email)

            End With
        Catch ex As Exception
            ' The message and the stack trace are joined without a separator. The sub then returns
            ' normally, so the caller cannot tell that registration stopped partway.
            MsgBox(ex.Message & ex.StackTrace)   'Zum Debuggen
        End Try

    End Sub

    ''' <summary>
    ''' Most values here come from Select Case blocks that have no Case Else. For an unlisted code,
    ''' no variable is registered under that name at all, so the template sees it as undefined
    ''' rather than empty. The law text is the only exception, because it is always added.
    ''' </summary>
    Private Sub ListLabel_Randbedingungen_anmelden()
        ' These default to empty strings. An Energiegesetz code that no Case lists, such as 7,
        ' still registers both variables, but with empty values.
        Dim Energiegesetz As String = ""
        Dim EnergiegesetzJahr As String = ""
        Try
            ' Used only at the end, to clean up the climate zone name.
            Dim s As String
            With ListLabel
                ' Maps the codes 5, 6, 8, 10, 12 and 14 to a display text and a year string. Code
                ' 10, for example, yields "Gebäudeenergiegesetz GEG 2023" and "2023". Only code 5
                ' uses a localized caption; the others are fixed German text.
                Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                    Case 5 ' E2014
                        ' The localized caption is followed by the year and a fixed issue-date
                        ' text, so only the first part of this string changes with the language.
                        Energiegesetz = MySprache(My.Settings.Beschriftung_Energieeinsparverordnung) & " 2014" & " - vom 16.10.2013"
                        EnergiegesetzJahr = "2014"
                    Case 6 'erhöhte Gesetzesanforderung
                        Energiegesetz = "Erhöhte Anforderung EnEV 2016"
                        EnergiegesetzJahr = "2016"
                    Case 8 'GEG
                        Energiegesetz = "Gebäudeenergiegesetz GEG 2020"
                        EnergiegesetzJahr = "2020"
                    Case 10 'GEG
                        Energiegesetz = "Gebäudeenergiegesetz GEG 2023"
                        EnergiegesetzJahr = "2023"
                    Case 12 'GEG
                        Energiegesetz = "Gebäudeenergiegesetz GEG 2024"
                        EnergiegesetzJahr = "2024"
                    Case 14 'GModG
                        Energiegesetz = "Gebäudemodernisierungsgesetz GModG 2026"
                        EnergiegesetzJahr = "2026"
                End Select
                ' Added after the Select, whether or not a case matched, so templates can always
                ' refer to these two names.
                .Variables.Add("Randbedingungen.Energiegesetz", Energiegesetz)
                .Variables.Add("Randbedingungen.EnergiegesetzJahr", EnergiegesetzJahr)


                ' Anlass der Berechnung
                Select Case VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung
                    ' Only codes 0 and 1 produce this variable.
                    Case 0
                        .Variables.Add("Randbedingungen.Anlass_der_Berechnung", MySprache(My.Settings.Beschriftung_Gebaeudetyp_0))
                    Case 1
                        .Variables.Add("Randbedingungen.Anlass_der_Berechnung", MySprache(My.Settings.Beschriftung_Gebaeudetyp_1))
                End Select
                ' Registers both the localized text (_Wert) and the raw code. This lets a template
                ' branch on the number while it prints the text. Codes outside 0 to 2 register
                ' neither of the two variables.
                Select Case VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung_Typ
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

                ' Codes 0, 1 and 2 use the captions 4108_1 to 4108_3, and code 4 uses 4108_4. Code
                ' 3, or any other value, registers no Gebaeudetyp variable.
                Select Case VB_Allgemein.Wohnbau_18599.Gebaeudetyp
                    Case 0
                        .Variables.Add("Randbedingungen.Gebaeudetyp", MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_1))
                    Case 1
                        .Variables.Add("Randbedingungen.Gebaeudetyp", MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_2))
                    Case 2
                        .Variables.Add("Randbedingungen.Gebaeudetyp", MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_3))
                    Case 4
                        .Variables.Add("Randbedingungen.Gebaeudetyp", MySprache(My.Settings.Beschriftung_Gebaeudetyp_4108_4))
                End Select

                ' Reads from VB_Wohnbau_18599, not from VB_Allgemein.Wohnbau_18599, as do the
                ' Dichtheit, Nachtabschaltung and Bauart blocks and the building dimensions below.
                Select Case VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr
                    Case 0
                        .Variables.Add("Randbedingungen.Nutzungsprofil", MySprache(My.Settings.Beschriftung_Einfamilienhaus))
                    Case 1
                        .Variables.Add("Randbedingungen.Nutzungsprofil", MySprache(My.Settings.Beschriftung_Mehrfamilienhaus))
                End Select

                ' The caption suffix is the code plus one, so code 2 prints
                ' Beschriftung_Einstufung_der_Dichtheit_3.
                Select Case VB_Wohnbau_18599.Einstufung_der_Dichtheit
                    Case 0
                        .Variables.Add("Randbedingungen.Dichtheitspruefung", MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_1))
                    Case 1
                        .Variables.Add("Randbedingungen.Dichtheitspruefung", MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_2))
                    Case 2
                        .Variables.Add("Randbedingungen.Dichtheitspruefung", MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_3))
                    Case 3
                        .Variables.Add("Randbedingungen.Dichtheitspruefung", MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_4))
                End Select

                ' Code 4 is the only case that prints a number. Waermebrueckenfaktor_Wert is given
                ' three decimals, followed by the unit and the caption in parentheses. A value of
                ' 0.05 becomes "0.050 [W/(mK)] (…)", with the decimal separator of the current
                ' culture.
                Select Case VB_Allgemein.Wohnbau_18599.Waermebrueckenfaktor
                    Case 0
                        .Variables.Add("Randbedingungen.Waermebrueckenfaktor", MySprache(My.Settings.Beschriftung_WBF_0))
                    Case 1
                        .Variables.Add("Randbedingungen.Waermebrueckenfaktor", MySprache(My.Settings.Beschriftung_WBF_1))
                    Case 2
                        .Variables.Add("Randbedingungen.Waermebrueckenfaktor", MySprache(My.Settings.Beschriftung_WBF_2))
                    Case 3
                        .Variables.Add("Randbedingungen.Waermebrueckenfaktor", MySprache(My.Settings.Beschriftung_WBF_3))
                    Case 4
                        .Variables.Add("Randbedingungen.Waermebrueckenfaktor", FormatNumber(VB_Allgemein.Wohnbau_18599.Waermebrueckenfaktor_Wert, 3) & " [W/(mK)] (" & MySprache(My.Settings.Beschriftung_WBF_4) & ")")
                    Case 5
                        .Variables.Add("Randbedingungen.Waermebrueckenfaktor", MySprache(My.Settings.Beschriftung_WBF_5))
                End Select

                ' Codes 0 and 1 use the captions numbered _1 and _2, and code 2 uses the caption
                ' with no number.
                Select Case VB_Wohnbau_18599.Nachtabschaltung_Nutzungstage
                    Case 0
                        .Variables.Add("Randbedingungen.Nachtabschaltung", MySprache(My.Settings.Beschriftung_Nachtabschaltung_Nutzungstage_1))
                    Case 1
                        .Variables.Add("Randbedingungen.Nachtabschaltung", MySprache(My.Settings.Beschriftung_Nachtabschaltung_Nutzungstage_2))
                    Case 2
                        .Variables.Add("Randbedingungen.Nachtabschaltung", MySprache(My.Settings.Beschriftung_Nachtabschaltung))
                End Select

                ' The caption suffix is the code plus one, so code 0 prints Beschriftung_Bauart_1.
                Select Case VB_Wohnbau_18599.Bauart
                    Case 0
                        .Variables.Add("Randbedingungen.Bauart", MySprache(My.Settings.Beschriftung_Bauart_1))
                    Case 1
                        .Variables.Add("Randbedingungen.Bauart", MySprache(My.Settings.Beschriftung_Bauart_2))
                    Case 2
                        .Variables.Add("Randbedingungen.Bauart", MySprache(My.Settings.Beschriftung_Bauart_3))
                    Case 3
                        .Variables.Add("Randbedingungen.Bauart", MySprache(My.Settings.Beschriftung_Bauart_4))
                End Select

                ' Dichtheitsprüfung Referenzgebäude
                .Variables.Add("Randbedingungen.Dichtheitspruefung_Referenzgebaeude", MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_1))

                ' Wärmebrückenfaktor Referenzgebäude
                .Variables.Add("Randbedingungen.Waermebrueckenfaktor_Referenzgebaeude", MySprache(My.Settings.Beschriftung_WBF_1))

                ' The Energieausweis values are passed unformatted. The template decides how to
                ' show them.
                .Variables.Add("Randbedingungen.Baujahr_Gebaeude", VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Gebaeude)
                .Variables.Add("Randbedingungen.Registriernummer", VB_Allgemein.Energieausweis.Registriernummer)
                ' The print flag is passed to the template as it stands, so the template decides
                ' whether the registration number appears.
                .Variables.Add("Randbedingungen.Registriernummer_drucken", VB_Allgemein.Energieausweis.Registriernummer_drucken)

                .Variables.Add("Randbedingungen.Baujahr_Anlage", VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Anlage)
                ' A climate year is shown only when the first entry of Klima has an
                ' air-conditioning type above 0 and the stored year is above 0. Otherwise the year
                ' is 0 and the flag is False, which the template can use to hide the row. VB's And
                ' evaluates both sides, and Klima(0) requires at least one element. Without one,
                ' the exception is caught and all later variables are skipped.
                If VB_Allgemein.Wohnbau.Klima(0).Klimaanlage_Art > 0 And VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Klima > 0 Then
                    .Variables.Add("Randbedingungen.Baujahr_Klima", VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Klima)
                    .Variables.Add("Randbedingungen.Klima", True)
                Else
                    .Variables.Add("Randbedingungen.Baujahr_Klima", 0)
                    .Variables.Add("Randbedingungen.Klima", False)
                End If
                .Variables.Add("Randbedingungen.Anzahl_Wohneinheiten", VB_Allgemein.Energieausweis.Randbedingung_Anzahl_Wohneinheiten)
                ' ToShortDateString uses the short date pattern of the current culture, so the
                ' printed form follows the machine's settings.
                .Variables.Add("Randbedingungen.Ausstelldatum", VB_Allgemein.Energieausweis.Ausstellungsdatum.ToShortDateString)

                ' Always True here, so templates that test this flag always take the branch that
                ' uses the whole-building dimensions below.
                .Variables.Add("Randbedingungen.Charakteristisch_ueber_Gebaeude", True)
                ' The length, width and height get two decimals and a metre suffix, so 12.5 prints
                ' as "12.50 [m]", with the culture's decimal separator.
                .Variables.Add("Randbedingungen.Charakteristische_Laenge", FormatNumber(VB_Wohnbau_18599.Laenge, 2) & " [m]")
                .Variables.Add("Randbedingungen.Charakteristische_Breite", FormatNumber(VB_Wohnbau_18599.Breite, 2) & " [m]")
                .Variables.Add("Randbedingungen.Charakteristische_Hoehe", FormatNumber(VB_Wohnbau_18599.Hoehe, 2) & " [m]")
                ' The number of storeys is printed without decimals, followed by the localized
                ' piece unit in brackets. A value of 3 prints as "3 [" plus the caption plus "]".
                .Variables.Add("Randbedingungen.Charakteristische_Geschosse", FormatNumber(VB_Wohnbau_18599.Geschosse, 0) & " [" & MySprache(My.Settings.Beschriftung_Stk) & "]")

                ' Both reference-climate names that carry an EnEV year in parentheses are reduced
                ' to "Referenzklima Deutschland". VB's Replace compares case-sensitively by
                ' default, and any other zone name passes through unchanged.
                s = VB_Konstante.Klimazone.Name
                s = Replace(s, "Referenzklima Deutschland (EnEV 2012)", "Referenzklima Deutschland")
                s = Replace(s, "Referenzklima Deutschland (EnEV 2014)", "Referenzklima Deutschland")
                .Variables.Add("Randbedingungen.Klimazone.Name", s)

            End With
        Catch ex As Exception
            ' Same handling as in the address method. Any Randbedingungen variables not yet added
            ' at the time of the error are missing from the report.
            MsgBox(ex.Message & ex.StackTrace)   'Zum Debuggen
        End Try
    End Sub

End Class
