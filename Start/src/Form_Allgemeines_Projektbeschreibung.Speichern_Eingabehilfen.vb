' Collects the general description of a building project and its energy certificate, and writes it
' into the shared records VB_Allgemein.Projektadressen and VB_Allgemein.Energieausweis. The OK
' handler first checks five required fields in a fixed order. Only when all five are filled does
' it copy every control into those records, turn the item data of the selected combo entries into
' display texts, and close the form. Focus handlers help with entry: the numeric boxes reset to 0
' when left holding non-numeric text, and most text boxes select their whole content on entry.
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Form_Allgemeines_Projektbeschreibung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates first and saves afterwards, so a failed check writes nothing to the shared records
    ''' and leaves the form open for correction.
    ''' </summary>
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        ' Only the first empty field in this order (Bauvorhaben, Gebaeudeteil, PLZ, Ort, Strasse)
        ' is reported and gets focus. A field holding only spaces counts as filled, because the
        ' check compares with the empty string only.
        If Text_Bauvorhaben.Text = "" Then
            MsgBox("Bitte geben Sie ein Bauvorhaben ein.")
            Text_Bauvorhaben.Select()
        ElseIf Text_Gebaeudeteil.Text = "" Then
            MsgBox("Bitte geben Sie ein Gebäudeteil an.(mindestens 5 Zeichen)")
            Text_Gebaeudeteil.Select()
        ElseIf Text_PLZ.Text = "" Then
            MsgBox("Bitte geben Sie eine PLZ ein.")
            Text_PLZ.Select()
        ElseIf Text_Ort.Text = "" Then
            MsgBox("Bitte geben Sie einen Ort ein")
            Text_Ort.Select()
        ElseIf Text_Strasse.Text = "" Then
            MsgBox("Bitte geben Sie eine Straße ein")
            Text_Strasse.Select()
        Else
            ' From here on every value is copied unconditionally. Optional fields that are left
            ' empty overwrite earlier contents of the shared records with empty strings.
            VB_Allgemein.Projektadressen.Bezeichnung = Text_Bezeichnung.Text
            VB_Allgemein.Energieausweis.Registriernummer = Text_Registriernummer.Text
            VB_Allgemein.Energieausweis.Registriernummer_drucken = Check_Registriernummer_im_Ausdruck.Checked

            'Bauvorhaben
            VB_Allgemein.Projektadressen.Bauvorhaben = Text_Bauvorhaben.Text
            VB_Allgemein.Projektadressen.Kurzbezeichnung = Text_Kurzbezeichnung.Text
            VB_Allgemein.Projektadressen.Bearbeiter = Text_Bearbeiter.Text
            VB_Allgemein.Projektadressen.ProjektNr = Text_ProjektNr.Text
            VB_Allgemein.Projektadressen.Datum_Erstellt = Text_Datum_Erstellt.Text
            VB_Allgemein.Projektadressen.Datum_Bearbeitet = Text_Datum_Bearbeitet.Text

            'Objekt
            VB_Allgemein.Projektadressen.Objekt_Strasse = Text_Strasse.Text
            VB_Allgemein.Projektadressen.Objekt_Hausnummer = Text_Hausnummer.Text
            VB_Allgemein.Projektadressen.Objekt_PLZ = Text_PLZ.Text
            ' This is a separate input from Text_PLZ. It goes to the certificate record rather
            ' than the project address and is not part of the required-field check.
            VB_Allgemein.Energieausweis.Postleitzahl = Text_Postleitzahl.Text
            VB_Allgemein.Projektadressen.Objekt_Ort = Text_Ort.Text
            ' Stores the item data attached to the selected combo entry, read through the VB6
            ' compatibility helper, rather than the visible text or the list position.
            VB_Allgemein.Projektadressen.Objekt_Bundesland = VB6.GetItemData(Combo_Bundesland, Combo_Bundesland.SelectedIndex)
            ' Turns the stored item data into the state name. For example, item data 9 gives
            ' "Nordrhein-Westfalen". A value outside 0 to 15 matches no case and leaves
            ' Objekt_Bundesland_Text holding whatever it held before.
            Select Case VB_Allgemein.Projektadressen.Objekt_Bundesland
                Case 0
                    VB_Allgemein.Projektadressen.Objekt_Bundesland_Text = "Baden-Württemberg"
                Case 1
                    VB_Allgemein.Projektadressen.Objekt_Bundesland_Text = "Bayern"
                Case 2
                    VB_Allgemein.Projektadressen.Objekt_Bundesland_Text = "Berlin"
                Case 3
                    VB_Allgemein.Projektadressen.Objekt_Bundesland_Text = "Brandenburg"
                Case 4
                    VB_Allgemein.Projektadressen.Objekt_Bundesland_Text = "Bremen"
                Case 5
                    VB_Allgemein.Projektadressen.Objekt_Bundesland_Text = "Hamburg"
                Case 6
                    VB_Allgemein.Projektadressen.Objekt_Bundesland_Text = "Hessen"
                Case 7
                    VB_Allgemein.Projektadressen.Objekt_Bundesland_Text = "Mecklenburg-Vorpommern"
                Case 8
                    VB_Allgemein.Projektadressen.Objekt_Bundesland_Text = "Niedersachsen"
                Case 9
                    VB_Allgemein.Projektadressen.Objekt_Bundesland_Text = "Nordrhein-Westfalen"
                Case 10
                    VB_Allgemein.Projektadressen.Objekt_Bundesland_Text = "Rheinland-Pfalz"
                Case 11
                    VB_Allgemein.Projektadressen.Objekt_Bundesland_Text = "Saarland"
                Case 12
                    VB_Allgemein.Projektadressen.Objekt_Bundesland_Text = "Sachsen"
                Case 13
                    VB_Allgemein.Projektadressen.Objekt_Bundesland_Text = "Sachsen-Anhalt"
                Case 14
                    VB_Allgemein.Projektadressen.Objekt_Bundesland_Text = "Schleswig-Holstein"
                Case 15
                    VB_Allgemein.Projektadressen.Objekt_Bundesland_Text = "Thüringen"
            End Select
            VB_Allgemein.Projektadressen.Objekt_Gebaeudeteil = Text_Gebaeudeteil.Text
            VB_Allgemein.Projektadressen.Objekt_Gemarkung = Text_Gemarkung.Text
            VB_Allgemein.Projektadressen.Objekt_Flurstueck = Text_Flurstueck.Text
            VB_Allgemein.Projektadressen.Objekt_Bemerkung = Text_Bemerkung.Text
            ' Only the checkbox state is stored alongside the remark; this form does nothing else
            ' with it.
            VB_Allgemein.Projektadressen.Objekt_Bemerkung_Start = CheckStart.Checked
            'Bauvorhaben
            VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Gebaeude = Text_Baujahr_Gebaeude.Text
            VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Anlage = Text_Baujahr_Anlage.Text
            VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Klima = Text_Baujahr_Klima.Text
            ' Same scheme as the state: item data 0 to 10 map to age-class texts, for example 3
            ' gives "1958...1968". Any other value leaves the previous text in place.
            VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude = VB6.GetItemData(Combo_Altersklasse_Gebaeude, Combo_Altersklasse_Gebaeude.SelectedIndex)
            Select Case VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude
                Case 0
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude_Text = "bis 1918"
                Case 1
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude_Text = "1919...1948"
                Case 2
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude_Text = "1949...1957"
                Case 3
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude_Text = "1958...1968"
                Case 4
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude_Text = "1969...1978"
                Case 5
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude_Text = "1979...1982"
                Case 6
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude_Text = "1983...1994"
                Case 7
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude_Text = "1995...2002"
                Case 8
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude_Text = "2003...2007"
                Case 9
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude_Text = "2008...2015"
                Case 10
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude_Text = "ab 2016"
            End Select
            ' Uses the same eleven age-class texts as the building, but reads its own combo and
            ' writes its own pair of fields.
            VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage = VB6.GetItemData(Combo_Altersklasse_Anlage, Combo_Altersklasse_Anlage.SelectedIndex)
            Select Case VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage
                Case 0
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage_Text = "bis 1918"
                Case 1
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage_Text = "1919...1948"
                Case 2
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage_Text = "1949...1957"
                Case 3
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage_Text = "1958...1968"
                Case 4
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage_Text = "1969...1978"
                Case 5
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage_Text = "1979...1982"
                Case 6
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage_Text = "1983...1994"
                Case 7
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage_Text = "1995...2002"
                Case 8
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage_Text = "2003...2007"
                Case 9
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage_Text = "2008...2015"
                Case 10
                    VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage_Text = "ab 2016"
            End Select

            ' Copied as text, like the years above. It relies on the LostFocus handler for numeric
            ' content.
            VB_Allgemein.Energieausweis.Randbedingung_Anzahl_Wohneinheiten = Text_Anzahl_Wohneinheiten.Text

            '(Artikel 15.3)
            VB_Allgemein.Energieausweis.Ausstellungsdatum = DateAktuell.Value()

            'Bauherr
            VB_Allgemein.Projektadressen.Eigentuemer_Name_1 = Text_BH_Name_1.Text
            VB_Allgemein.Projektadressen.Eigentuemer_Name_2 = Text_BH_Name_2.Text
            VB_Allgemein.Projektadressen.Eigentuemer_Strasse = Text_BH_Strasse.Text
            VB_Allgemein.Projektadressen.Eigentuemer_PLZ = Text_BH_PLZ.Text
            VB_Allgemein.Projektadressen.Eigentuemer_Ort = Text_BH_Ort.Text
            VB_Allgemein.Projektadressen.Eigentuemer_Telefon = Text_BH_Telefon.Text
            VB_Allgemein.Projektadressen.Eigentuemer_Fax = Text_BH_Fax.Text
            VB_Allgemein.Projektadressen.Eigentuemer_Email = Text_BH_EMail.Text

            'Architekt
            VB_Allgemein.Projektadressen.Architekt_Name_1 = Text_A_Name_1.Text
            VB_Allgemein.Projektadressen.Architekt_Name_2 = Text_A_Name_2.Text
            VB_Allgemein.Projektadressen.Architekt_Strasse = Text_A_Strasse.Text
            VB_Allgemein.Projektadressen.Architekt_PLZ = Text_A_PLZ.Text
            VB_Allgemein.Projektadressen.Architekt_Ort = Text_A_Ort.Text
            VB_Allgemein.Projektadressen.Architekt_Telefon = Text_A_Telefon.Text
            VB_Allgemein.Projektadressen.Architekt_Fax = Text_A_Fax.Text
            VB_Allgemein.Projektadressen.Architekt_Email = Text_A_EMail.Text

            'Fachplaner
            VB_Allgemein.Projektadressen.Fachplaner_1_Name_1 = Text_F_Name_1.Text
            VB_Allgemein.Projektadressen.Fachplaner_1_Name_2 = Text_F_Name_2.Text
            VB_Allgemein.Projektadressen.Fachplaner_1_Strasse = Text_F_Strasse.Text
            VB_Allgemein.Projektadressen.Fachplaner_1_PLZ = Text_F_PLZ.Text
            VB_Allgemein.Projektadressen.Fachplaner_1_Ort = Text_F_Ort.Text
            VB_Allgemein.Projektadressen.Fachplaner_1_Telefon = Text_F_Telefon.Text
            VB_Allgemein.Projektadressen.Fachplaner_1_Fax = Text_F_Fax.Text
            VB_Allgemein.Projektadressen.Fachplaner_1_Email = Text_F_EMail.Text


            ' Reached only after every field has been written, so closing the form never discards
            ' validated input.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Shared by the four numeric inputs (dwelling count and the three construction years). It uses
    ''' late binding on sender, so it depends on each handled control exposing Text and Select.
    ''' </summary>
    Private Sub Text_Flaeche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Anzahl_Wohneinheiten.LostFocus, Text_Baujahr_Gebaeude.LostFocus, Text_Baujahr_Anlage.LostFocus, Text_Baujahr_Klima.LostFocus
        ' IsNumeric also accepts decimals and signs, such as "2,5" or "-3" depending on culture.
        ' Only text it rejects, including an empty box, is replaced.
        If IsNumeric(sender.Text) = False Then
            ' The integer 0 is converted to the text "0" through late binding, so an empty or
            ' invalid box ends up holding "0" rather than staying blank.
            sender.text = 0
            ' Puts the control back in selection so the user lands on the field that was just
            ' reset.
            sender.select()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Wired to the descriptive and address text boxes, so entering any of them selects its entire
    ''' content and typing replaces it. The numeric boxes and the PLZ fields are not in this list.
    ''' </summary>
    Private Sub Text_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Bezeichnung.Enter, Text_Datum_Erstellt.Enter, Text_Bearbeiter.Enter, Text_Kurzbezeichnung.Enter, Text_Bauvorhaben.Enter, Text_Datum_Bearbeitet.Enter, Text_Flurstueck.Enter, Text_Gemarkung.Enter, Text_Bemerkung.Enter, Text_Gebaeudeteil.Enter, Text_Strasse.Enter, Text_Ort.Enter, Text_BH_EMail.Enter, Text_BH_PLZ.Enter, Text_BH_Strasse.Enter, Text_BH_Ort.Enter, Text_BH_Name_1.Enter, Text_BH_Telefon.Enter, Text_BH_Name_2.Enter, Text_BH_Fax.Enter, Text_A_EMail.Enter, Text_A_PLZ.Enter, Text_A_Strasse.Enter, Text_A_Ort.Enter, Text_A_Name_1.Enter, Text_A_Telefon.Enter, Text_A_Name_2.Enter, Text_A_Fax.Enter, Text_F_EMail.Enter, Text_F_PLZ.Enter, Text_F_Strasse.Enter, Text_F_Ort.Enter, Text_F_Name_1.Enter, Text_F_Telefon.Enter, Text_F_Name_2.Enter, Text_F_Fax.Enter
        Text_Markieren(sender)
    End Sub

    ''' <summary>
    ''' Selects the whole text of whatever control is passed in, using late-bound Select(start,
    ''' length).
    ''' </summary>
    Private Sub Text_Markieren(ByVal sender As Object)
        ' Any exception is swallowed, for instance from a control without a two-argument Select,
        ' so entering a field can never raise an error.
        Try
            With sender
                ' Start 0 with the full length selects everything; for the text "Musterstr." that
                ' is Select(0, 10).
                .Select(0, .Text.Length)
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Registers help texts with the form's tooltip manager for the numeric inputs and the date
    ''' control. All of them share the title "Soforthilfe".
    ''' </summary>
    Private Sub ToolTip_setzen()
        SetUpToolTip(UltraToolTipManager1, Text_Baujahr_Gebaeude, "Soforthilfe", "Bitte geben Sie hier das Baujahr des Gebäudes ein.")
        SetUpToolTip(UltraToolTipManager1, Text_Baujahr_Anlage, "Soforthilfe", "Bitte geben Sie hier das Baujahr des Heizungsanlage ein.")
        ' Only this call passes a fifth argument, telling the user that 0 stands for no
        ' air-conditioning unit. This matches the 0 that the LostFocus handler writes into invalid
        ' input.
        SetUpToolTip(UltraToolTipManager1, Text_Baujahr_Klima, "Soforthilfe", "Bitte geben Sie hier das Baujahr der Klimaanlage ein.", "0=keine Klimaanlage")
        SetUpToolTip(UltraToolTipManager1, Text_Anzahl_Wohneinheiten, "Soforthilfe", "Bitte geben Sie hier die Anzahl der Wohneinheiten an.")
        SetUpToolTip(UltraToolTipManager1, DateAktuell, "Soforthilfe", "Bitte geben Sie hier das Bearbeitungsdatum ein.")

    End Sub

End Class
