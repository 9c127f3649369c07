' Registers form data with the List & Label print engine held in ListLabel_SE, so a report layout
' can show it by name. Each of the three methods reads one source and adds named variables:
' company details from VB_Konstante.Firmendaten, the preface text from VB_Allgemein.Vorbemerkung,
' and project and address data from VB_Allgemein.Projektadressen. The dotted prefixes, such as
' "Firmendaten." or "Objekt.", group the names, and a layout refers to these exact strings. Each
' method catches its own errors, so a failure in one does not stop the others from running.
Imports combit.Reporting

Partial Public Class Form_Projekt_4108_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Diese Datei enthält die Variablen, die an List & Label für den Druck angemeldet werden.
    ''' </summary>
    Private Sub ListLabel_Firmendaten_anmelden()

        ' The Try covers the whole list of additions, so an exception on any line skips all the
        ' additions after it in this method.
        Try

            ' Every Add in this block goes to the Variables collection of the same ListLabel_SE
            ' instance that the other two methods fill.
            With ListLabel_SE

                .Variables.Add("Firmendaten.Name_1", VB_Konstante.Firmendaten.Name_1)
                ' This name holds Name_2 and Name_3 joined by one space. For example, "GmbH" and
                ' "Niederlassung" become "GmbH Niederlassung". If Name_3 is empty, the text ends
                ' in a space.
                .Variables.Add("Firmendaten.Name_2", VB_Konstante.Firmendaten.Name_2 & " " & VB_Konstante.Firmendaten.Name_3)
                ' Name_3 is also registered on its own, so a layout can use it apart from the
                ' combined line above.
                .Variables.Add("Firmendaten.Name_3", VB_Konstante.Firmendaten.Name_3)
                .Variables.Add("Firmendaten.Strasse", VB_Konstante.Firmendaten.Strasse)
                .Variables.Add("Firmendaten.PLZ", VB_Konstante.Firmendaten.PLZ)
                .Variables.Add("Firmendaten.Ort", VB_Konstante.Firmendaten.Ort)
                .Variables.Add("Firmendaten.Telefon", VB_Konstante.Firmendaten.Telefon)
                .Variables.Add("Firmendaten.Fax", VB_Konstante.Firmendaten.Fax)
                .Variables.Add("Firmendaten.Email", VB_Konstante.Firmendaten.Email)
                .Variables.Add("Firmendaten.dena", VB_Konstante.Firmendaten.dena)
                .Variables.Add("Firmendaten.Bafa", VB_Konstante.Firmendaten.Bafa)

            End With

        Catch ex As Exception
            ' The message and the stack trace are joined with no separator. The exception is not
            ' rethrown, so the caller goes on as if registration had worked.
            MsgBox(ex.Message & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Registers one variable: the preface text stored in VB_Allgemein.Vorbemerkung.
    ''' </summary>
    Private Sub ListLabel_Vorbemerkung_anmelden()

        Try

            With ListLabel_SE
                .Variables.Add("Vorbemerkung.Text", VB_Allgemein.Vorbemerkung)
            End With

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Registers the project header, the property address, and the contact blocks for the owner,
    ''' the architect and two specialist planners. All values come from
    ''' VB_Allgemein.Projektadressen.
    ''' </summary>
    Private Sub ListLabel_Projektadressen_anmelden()

        Try

            With ListLabel_SE

                ' The "Bauvorhaben." group takes the header fields as they are, including the
                ' creation and edit dates, with no formatting here.
                .Variables.Add("Bauvorhaben.Bezeichnung", VB_Allgemein.Projektadressen.Bezeichnung)
                .Variables.Add("Bauvorhaben.Bauvorhaben", VB_Allgemein.Projektadressen.Bauvorhaben)
                .Variables.Add("Bauvorhaben.Kurzbezeichnung", VB_Allgemein.Projektadressen.Kurzbezeichnung)
                .Variables.Add("Bauvorhaben.Bearbeiter", VB_Allgemein.Projektadressen.Bearbeiter)
                .Variables.Add("Bauvorhaben.ProjektNr", VB_Allgemein.Projektadressen.ProjektNr)
                .Variables.Add("Bauvorhaben.Datum_Erstellt", VB_Allgemein.Projektadressen.Datum_Erstellt)
                .Variables.Add("Bauvorhaben.Datum_Bearbeitet", VB_Allgemein.Projektadressen.Datum_Bearbeitet)

                ' The street and the house number are joined with one space into a single
                ' variable. ToString is called on both parts, so a Nothing value throws here. The
                ' Catch then reports it, and every address and contact after this line is left
                ' out.
                .Variables.Add("Objekt.Strasse", (VB_Allgemein.Projektadressen.Objekt_Strasse.ToString & " " & VB_Allgemein.Projektadressen.Objekt_Hausnummer.ToString))
                .Variables.Add("Objekt.PLZ", VB_Allgemein.Projektadressen.Objekt_PLZ)
                .Variables.Add("Objekt.Ort", VB_Allgemein.Projektadressen.Objekt_Ort)
                .Variables.Add("Objekt.Bundesland", VB_Allgemein.Projektadressen.Objekt_Bundesland_Text)
                .Variables.Add("Objekt.Gemarkung", VB_Allgemein.Projektadressen.Objekt_Gemarkung)
                .Variables.Add("Objekt.Flurstueck", VB_Allgemein.Projektadressen.Objekt_Flurstueck)
                .Variables.Add("Objekt.Gebaeudeteil", VB_Allgemein.Projektadressen.Objekt_Gebaeudeteil)
                .Variables.Add("Objekt.Bemerkung", VB_Allgemein.Projektadressen.Objekt_Bemerkung)

                ' The owner, architect and planner blocks use the same pattern: name, street,
                ' postal code, town and contact numbers, each mapped one to one from a field of
                ' Projektadressen.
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

                ' The planner blocks also carry "Bezeichnung", which the owner and architect
                ' blocks lack.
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

                ' "Fachplaner_2" mirrors "Fachplaner_1" field for field, so a change to one block
                ' usually needs the same change in the other.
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
            ' An error here is only shown in a message box. The variables added before the failing
            ' line stay registered, and the rest are missing.
            MsgBox(ex.Message & ex.StackTrace)
        End Try

    End Sub

End Class
