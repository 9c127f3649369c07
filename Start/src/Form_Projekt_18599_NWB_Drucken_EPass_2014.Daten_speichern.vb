Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Projekt_18599_NWB_Drucken_EPass_2014
    Inherits System.Windows.Forms.Form

#Region "Daten speichern"

    ''' <summary>
    ''' Validates the form fields, copies them into VB_Allgemein and VB_Konstante, then writes the
    ''' company data and directory settings to the data file named by VB_Version.Datendatei. The
    ''' checks run in a fixed order. The first one that fails shows a message, switches to the tab
    ''' holding the field, focuses the field and leaves. Speichern_OK then stays False, which
    ''' Button_OK_Click tests before closing. Nothing is copied into the shared structures until
    ''' every check has passed, so a rejected save leaves the loaded data as it was.
    ''' </summary>
    Private Sub Daten_speichern()
        ' Reset first so that every early Exit Sub below reports failure; only the final statement
        ' sets it back to True.
        Speichern_OK = False
        If (Text_Bauvorhaben.Text = "") Then
            MsgBox("Bitte geben Sie ein Bauvorhaben ein.")

            ' Tab 1 holds the project and building fields, tab 2 the company and portal fields,
            ' and tab 0 the field checked last. Selecting the tab first brings the field on screen
            ' before it gets the focus.
            TabControl.Tabs(1).Selected = True
            Text_Bauvorhaben.Select()
            Exit Sub
        End If
        ' The length must lie between 5 and 60 characters: "Haus" with 4 characters is rejected,
        ' "Haus A" with 6 passes.
        If (Text_Gebaeudeteil.Text = "") Or (Text_Gebaeudeteil.Text.Length < 5) Or (Text_Gebaeudeteil.Text.Length > 60) Then
            MsgBox("Bitte geben Sie ein Gebäudeteil an.(mindestens 5 Zeichen und maximal 60 Zeichen)")

            TabControl.Tabs(1).Selected = True
            Text_Gebaeudeteil.Select()
            Exit Sub
        End If
        ' Same pattern with 2 to 40 characters, so "Gas" passes and a single letter does not.
        If (Text_Wesentliche_Energietraeger.Text = "") Or (Text_Wesentliche_Energietraeger.Text.Length < 2) Or (Text_Wesentliche_Energietraeger.Text.Length > 40) Then
            MsgBox("Bitte geben Sie die Wesentlichen Energieträger an.(mindestens 2 Zeichen und maximal 40 Zeichen)")

            TabControl.Tabs(1).Selected = True
            Text_Wesentliche_Energietraeger.Select()
            Exit Sub
        End If
        ' Both renewable-energy texts may stay empty; only a length over 40 characters stops the
        ' save.
        If (Text_Erneuerbare_Energien.Text.Length > 40) Then
            MsgBox("Die Angaben bei den Erneuerbaren Energien ist zu lang.(maximal 40 Zeichen)")

            TabControl.Tabs(1).Selected = True

            Text_Erneuerbare_Energien.Select()
            Exit Sub
        End If
        If (Text_Erneuerbare_Energien_Anwendung.Text.Length > 40) Then
            MsgBox("Die Angaben bei den Erneuerbaren Energien Anwendung ist zu lang.(maximal 40 Zeichen)")

            TabControl.Tabs(1).Selected = True

            Text_Erneuerbare_Energien_Anwendung.Select()
            Exit Sub
        End If
        ' Only emptiness is checked here, so any non-empty project number, however long, is
        ' accepted.
        If (Text_ProjektNr.Text = "") Then
            MsgBox("Bitte geben Sie eine Projektnummer ein ein. Diese wird dringend für die Erstellung des Energieausweises benötigt.")

            TabControl.Tabs(1).Selected = True
            Text_ProjektNr.Select()
            Exit Sub
        End If
        ' Street and place of the building must be filled and allow up to 60 characters each; the
        ' house number is not checked.
        If (Text_Strasse.Text = "") Or (Text_Strasse.Text.Length > 60) Then
            MsgBox("Bitte geben Sie eine Straße ein.(maximal 60 Zeichen)")

            TabControl.Tabs(1).Selected = True
            Text_Strasse.Select()
            Exit Sub
        End If
        ' Only emptiness and length are tested: 12345 passes, 123456 is rejected.
        If (Text_PLZ.Text = "") Or (Text_PLZ.Text.Length > 5) Then
            MsgBox("Bitte geben Sie eine gültige PLZ ein. (maximal 5 Ziffern)")

            TabControl.Tabs(1).Selected = True
            Text_PLZ.Select()
            Exit Sub
        End If
        If (Text_Ort.Text = "") Or (Text_Ort.Text.Length > 60) Then
            MsgBox("Bitte geben Sie einen Ort ein.(maximal 60 Zeichen)")

            TabControl.Tabs(1).Selected = True
            Text_Ort.Select()
            Exit Sub
        End If
        ' The free building-type definition is required only while its text box is visible. When
        ' it is hidden, its current text, empty or not, is still stored further down.
        If (Text_Gebaeudetyp_NWB.Visible = True) Then
            If (Text_Gebaeudetyp_NWB.Text = "") Or (Text_Gebaeudetyp_NWB.Text.Length > 40) Then
                MsgBox("Bitte geben Sie freie Definition ein.(maximal 40 Zeichen)")

                TabControl.Tabs(1).Selected = True

                Text_Gebaeudetyp_NWB.Select()
                Exit Sub
            End If
        End If
        ' The office name may have up to 60 characters, while first name, name, street and place
        ' are limited to 40; all of them must be filled.
        If (Text_Firma_Name_1.Text = "") Or (Text_Firma_Name_1.Text.Length > 60) Then
            MsgBox("Bitte geben Sie eine Bürobezeichnung ein.(maximal 60 Zeichen)")

            TabControl.Tabs(2).Selected = True
            Text_Firma_Name_1.Select()
            Exit Sub
        End If
        If (Text_Firma_Name_2.Text = "") Or (Text_Firma_Name_2.Text.Length > 40) Then
            MsgBox("Bitte geben Sie einen Vornamen ein.(maximal 40 Zeichen)")

            TabControl.Tabs(2).Selected = True
            Text_Firma_Name_2.Select()
            Exit Sub
        End If
        If (Text_Firma_Name_3.Text = "") Or (Text_Firma_Name_3.Text.Length > 40) Then
            MsgBox("Bitte geben Sie einen Namen ein.(maximal 40 Zeichen)")

            TabControl.Tabs(2).Selected = True
            Text_Firma_Name_3.Select()
            Exit Sub
        End If
        If (Text_Firma_Strasse.Text = "") Or (Text_Firma_Strasse.Text.Length > 40) Then
            MsgBox("Bitte geben Sie eine Straße ein.(maximal 40 Zeichen)")

            TabControl.Tabs(2).Selected = True
            Text_Firma_Strasse.Select()
            Exit Sub
        End If
        ' The company postcode follows the same rule as the building's: 1 to 5 characters.
        If (Text_Firma_PLZ.Text = "") Or (Text_Firma_PLZ.Text.Length > 5) Then
            MsgBox("Bitte geben Sie eine gültige PLZ ein. (maximal 5 Ziffern)")

            TabControl.Tabs(2).Selected = True
            Text_Firma_PLZ.Select()
            Exit Sub
        End If
        If (Text_Firma_Ort.Text = "") Or (Text_Firma_Ort.Text.Length > 40) Then
            MsgBox("Bitte geben Sie einen Ort ein.(maximal 40 Zeichen)")

            TabControl.Tabs(2).Selected = True
            Text_Firma_Ort.Select()
            Exit Sub
        End If
        ' Access ID and password for the DIBt registration portal need only be non-empty; no
        ' length or format is checked.
        If (Text_Zugangskennung.Text = "") Then
            MsgBox("Bitte geben Sie ihre Zugangskennen vom DIBt Registrierungsportal an.")

            TabControl.Tabs(2).Selected = True
            Text_Zugangskennung.Select()
            Exit Sub
        End If
        If (Text_Passwort.Text = "") Then
            MsgBox("Bitte geben Sie ihr Passwort vom DIBt Registrierungsportal an.")

            TabControl.Tabs(2).Selected = True
            Text_Passwort.Select()
            Exit Sub
        End If
        ' This is the only check that switches to tab 0. It needs 5 to 200 characters, so an entry
        ' of 4 or of 201 characters keeps the dialog open.
        If (Text_Angaben_erhaeltlich.Text = "") Or (Text_Angaben_erhaeltlich.Text.Length < 5) Or (Text_Angaben_erhaeltlich.Text.Length > 200) Then
            MsgBox("Bitte geben Sie an, wo weitere Informationen erhältlich sind.(mindestens 5 Zeichen und maximal 200 Zeichen)")

            TabControl.Tabs(0).Selected = True
            Text_Angaben_erhaeltlich.Select()
            Exit Sub
        End If

        ' From here on every check has passed. The values are written straight into VB_Allgemein
        ' and VB_Konstante, which Load reads on the next opening. Only the company and directory
        ' data reach the file at the end.
        VB_Allgemein.Energieausweis.Registriernummer = Text_Registriernummer.Text
        ' GetItemData turns the selected index back into the stored code. Load's loops compare
        ' against these same codes, so a value saved here selects the same item on the next load.
        VB_Allgemein.Energieausweis.Randbedingung_Anlass = GetItemData(Combo_Anlass, Combo_Anlass.SelectedIndex)

        ' The code is stored before the branch below, because that branch reads it back from
        ' Randbedingung_Gebaeudetyp.
        VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp = GetItemData(Combo_Gebaeudetyp_NWB, Combo_Gebaeudetyp_NWB.SelectedIndex)

        VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp_freie_Definition = Text_Gebaeudetyp_NWB.Text

        ' Code 0 takes the free text as the value; any other code takes the selected item's
        ' visible text, whatever the free field holds. For example, code 0 with the free text
        ' "Lagerhalle" stores "Lagerhalle". The free definition itself is stored just above in
        ' both cases.
        If (VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp = 0) Then
            VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp_Wert = Text_Gebaeudetyp_NWB.Text
        Else
            VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp_Wert = Combo_Gebaeudetyp_NWB.Text
        End If
        VB_Allgemein.Energieausweis.Randbedingung_Anbaugrad = GetItemData(Combo_Anbaugrad, Combo_Anbaugrad.SelectedIndex)
        ' The Anbaugrad is kept twice, as code and as displayed text; Bundesland and both age
        ' classes below use the same pairing.
        VB_Allgemein.Energieausweis.Randbedingung_Anbaugrad_Wert = Combo_Anbaugrad.Text

        VB_Allgemein.Energieausweis.Randbedingung_Datenerhebung = GetItemData(Combo_Datenerhebung, Combo_Datenerhebung.SelectedIndex)

        ' Both dates go back unchanged, and Load assigns them to the same pickers on the next
        ' opening.
        VB_Allgemein.Energieausweis.Ausstellungsdatum = DateAktuell.Value
        VB_Allgemein.Energieausweis.Gueltig_bis = DateGueltig.Value

        VB_Allgemein.Energieausweis.Lueftungskonzept = GetItemData(Combo_Lueftungskonzept, Combo_Lueftungskonzept.SelectedIndex)
        VB_Allgemein.Energieausweis.Erneuerbare_Energien_Text = Text_Erneuerbare_Energien.Text
        VB_Allgemein.Energieausweis.Erneuerbare_Energien_Anwendung = Text_Erneuerbare_Energien_Anwendung.Text

        VB_Allgemein.Energieausweis.Check_Kuehlung = Check_Kuehlung.Checked
        VB_Allgemein.Energieausweis.Check_Sommerlicher_WS = Check_Sommerlicher_WS.Checked
        VB_Allgemein.Energieausweis.Check_Weitere_Informationen = Check_Weitere_Informationen.Checked
        VB_Allgemein.Energieausweis.Check_Vereinfachte_Datenaufnahme = Check_Vereinfachte_Datenaufnahme.Checked

        VB_Allgemein.Energieausweis.Angaben_erhaeltlich = Text_Angaben_erhaeltlich.Text

        VB_Allgemein.Projektadressen.Bauvorhaben = Text_Bauvorhaben.Text
        VB_Allgemein.Projektadressen.ProjektNr = Text_ProjektNr.Text
        VB_Allgemein.Projektadressen.Objekt_Strasse = Text_Strasse.Text
        VB_Allgemein.Projektadressen.Objekt_Hausnummer = Text_Hausnummer.Text
        VB_Allgemein.Projektadressen.Objekt_PLZ = Text_PLZ.Text
        VB_Allgemein.Projektadressen.Objekt_Ort = Text_Ort.Text
        ' Load selects the federal state by this code alone; the text is stored beside it.
        VB_Allgemein.Projektadressen.Objekt_Bundesland = GetItemData(Combo_Bundesland, Combo_Bundesland.SelectedIndex)
        VB_Allgemein.Projektadressen.Objekt_Bundesland_Text = Combo_Bundesland.Text
        VB_Allgemein.Projektadressen.Objekt_Gebaeudeteil = Text_Gebaeudeteil.Text

        VB_Allgemein.Energieausweis.Wesentliche_Energietraeger = Text_Wesentliche_Energietraeger.Text

        VB_Allgemein.Projektadressen.Objekt_Bemerkung = Text_Bemerkung.Text

        ' Years are parsed with Zahl_aus_Text, so an empty or non-numeric entry becomes 0 and
        ' "1975" becomes 1975, stored as Single.
        VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Gebaeude = CSng(Zahl_aus_Text(Text_Baujahr_Gebaeude.Text))
        VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Anlage = CSng(Zahl_aus_Text(Text_Baujahr_Anlage.Text))
        VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude = GetItemData(Combo_Altersklasse_Gebaeude, Combo_Altersklasse_Gebaeude.SelectedIndex)
        VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude_Text = Combo_Altersklasse_Gebaeude.Text
        VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage = GetItemData(Combo_Altersklasse_Anlage, Combo_Altersklasse_Anlage.SelectedIndex)
        VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage_Text = Combo_Altersklasse_Anlage.Text

        VB_Konstante.Firmendaten.Name_1 = Text_Firma_Name_1.Text
        VB_Konstante.Firmendaten.Name_2 = Text_Firma_Name_2.Text
        VB_Konstante.Firmendaten.Name_3 = Text_Firma_Name_3.Text
        VB_Konstante.Firmendaten.Strasse = Text_Firma_Strasse.Text
        VB_Konstante.Firmendaten.PLZ = Text_Firma_PLZ.Text
        VB_Konstante.Firmendaten.Ort = Text_Firma_Ort.Text

        VB_Konstante.Firmendaten.Zugangskennung = Text_Zugangskennung.Text
        VB_Konstante.Firmendaten.Passwort = Text_Passwort.Text

        VB_Allgemein.EEWaermeG.Energieausweis_Art_1 = Text_EEWaermeG_Art_1.Text
        VB_Allgemein.EEWaermeG.Energieausweis_Art_2 = Text_EEWaermeG_Art_2.Text
        VB_Allgemein.EEWaermeG.Energieausweis_Art_3 = Text_EEWaermeG_Art_3.Text

        ' The three shares follow the same rule: "" or "abc" gives 0, and a fraction is kept,
        ' since CSng does not round to whole numbers.
        VB_Allgemein.EEWaermeG.Energieausweis_Anteil_1 = CSng(Zahl_aus_Text(Text_EEWaermeG_Anteil_1.Text))
        VB_Allgemein.EEWaermeG.Energieausweis_Anteil_2 = CSng(Zahl_aus_Text(Text_EEWaermeG_Anteil_2.Text))
        VB_Allgemein.EEWaermeG.Energieausweis_Anteil_3 = CSng(Zahl_aus_Text(Text_EEWaermeG_Anteil_3.Text))

        VB_Allgemein.EEWaermeG.Energieausweis_verschaerft_nach_7_1_2 = Check_verschaerft_nach_EEWaermeG_7_1_2_eingehalten.Checked
        VB_Allgemein.EEWaermeG.Energieausweis_verschaerft_nach_8 = CSng(Zahl_aus_Text(Text_verschaerft_nach_EEWaermeG_8.Text))
        VB_Allgemein.EEWaermeG.Energieausweis_PE_verschaerft = CSng(Zahl_aus_Text(Text_Primaerenergieanforderungswert_verschaerft.Text))
        VB_Allgemein.EEWaermeG.Energieausweis_HT_verschaerft = CSng(Zahl_aus_Text(Text_spezifischer_Transmissionsverlust_verschaerft.Text))

        ' Each recommendation slot 1 to 10 takes the code of its part combo.
        ' Auswahl_Bauteil_fuellen gives each item a code equal to its position, 0 to 31.
        VB_Allgemein.Modernisierungsempfehlungen(1).Bauteile = GetItemData(Auswahl_Modernisierung_Bauteil_1, Auswahl_Modernisierung_Bauteil_1.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(2).Bauteile = GetItemData(Auswahl_Modernisierung_Bauteil_2, Auswahl_Modernisierung_Bauteil_2.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(3).Bauteile = GetItemData(Auswahl_Modernisierung_Bauteil_3, Auswahl_Modernisierung_Bauteil_3.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(4).Bauteile = GetItemData(Auswahl_Modernisierung_Bauteil_4, Auswahl_Modernisierung_Bauteil_4.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(5).Bauteile = GetItemData(Auswahl_Modernisierung_Bauteil_5, Auswahl_Modernisierung_Bauteil_5.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(6).Bauteile = GetItemData(Auswahl_Modernisierung_Bauteil_6, Auswahl_Modernisierung_Bauteil_6.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(7).Bauteile = GetItemData(Auswahl_Modernisierung_Bauteil_7, Auswahl_Modernisierung_Bauteil_7.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(8).Bauteile = GetItemData(Auswahl_Modernisierung_Bauteil_8, Auswahl_Modernisierung_Bauteil_8.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(9).Bauteile = GetItemData(Auswahl_Modernisierung_Bauteil_9, Auswahl_Modernisierung_Bauteil_9.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(10).Bauteile = GetItemData(Auswahl_Modernisierung_Bauteil_10, Auswahl_Modernisierung_Bauteil_10.SelectedIndex)

        ' Each text is derived from the code just stored, so this block must stay after the code
        ' block above. Swapping the two blocks would derive the text from the previous code.
        VB_Allgemein.Modernisierungsempfehlungen(1).Bauteile_Text = Auswahl_Bauteil_Text(VB_Allgemein.Modernisierungsempfehlungen(1).Bauteile)
        VB_Allgemein.Modernisierungsempfehlungen(2).Bauteile_Text = Auswahl_Bauteil_Text(VB_Allgemein.Modernisierungsempfehlungen(2).Bauteile)
        VB_Allgemein.Modernisierungsempfehlungen(3).Bauteile_Text = Auswahl_Bauteil_Text(VB_Allgemein.Modernisierungsempfehlungen(3).Bauteile)
        VB_Allgemein.Modernisierungsempfehlungen(4).Bauteile_Text = Auswahl_Bauteil_Text(VB_Allgemein.Modernisierungsempfehlungen(4).Bauteile)
        VB_Allgemein.Modernisierungsempfehlungen(5).Bauteile_Text = Auswahl_Bauteil_Text(VB_Allgemein.Modernisierungsempfehlungen(5).Bauteile)
        VB_Allgemein.Modernisierungsempfehlungen(6).Bauteile_Text = Auswahl_Bauteil_Text(VB_Allgemein.Modernisierungsempfehlungen(6).Bauteile)
        VB_Allgemein.Modernisierungsempfehlungen(7).Bauteile_Text = Auswahl_Bauteil_Text(VB_Allgemein.Modernisierungsempfehlungen(7).Bauteile)
        VB_Allgemein.Modernisierungsempfehlungen(8).Bauteile_Text = Auswahl_Bauteil_Text(VB_Allgemein.Modernisierungsempfehlungen(8).Bauteile)
        VB_Allgemein.Modernisierungsempfehlungen(9).Bauteile_Text = Auswahl_Bauteil_Text(VB_Allgemein.Modernisierungsempfehlungen(9).Bauteile)
        VB_Allgemein.Modernisierungsempfehlungen(10).Bauteile_Text = Auswahl_Bauteil_Text(VB_Allgemein.Modernisierungsempfehlungen(10).Bauteile)

        VB_Allgemein.Modernisierungsempfehlungen(1).Beschreibung = Text_Modernisierung_Massnahmenbeschreibung_1.Text
        VB_Allgemein.Modernisierungsempfehlungen(2).Beschreibung = Text_Modernisierung_Massnahmenbeschreibung_2.Text
        VB_Allgemein.Modernisierungsempfehlungen(3).Beschreibung = Text_Modernisierung_Massnahmenbeschreibung_3.Text
        VB_Allgemein.Modernisierungsempfehlungen(4).Beschreibung = Text_Modernisierung_Massnahmenbeschreibung_4.Text
        VB_Allgemein.Modernisierungsempfehlungen(5).Beschreibung = Text_Modernisierung_Massnahmenbeschreibung_5.Text
        VB_Allgemein.Modernisierungsempfehlungen(6).Beschreibung = Text_Modernisierung_Massnahmenbeschreibung_6.Text
        VB_Allgemein.Modernisierungsempfehlungen(7).Beschreibung = Text_Modernisierung_Massnahmenbeschreibung_7.Text
        VB_Allgemein.Modernisierungsempfehlungen(8).Beschreibung = Text_Modernisierung_Massnahmenbeschreibung_8.Text
        VB_Allgemein.Modernisierungsempfehlungen(9).Beschreibung = Text_Modernisierung_Massnahmenbeschreibung_9.Text
        VB_Allgemein.Modernisierungsempfehlungen(10).Beschreibung = Text_Modernisierung_Massnahmenbeschreibung_10.Text

        ' The stored code is 0 for a larger modernisation and 1 for a single measure, as filled by
        ' Auswahl_Massnahme_fuellen.
        VB_Allgemein.Modernisierungsempfehlungen(1).Durchfuehrung = GetItemData(Auswahl_Modernisierung_Massnahme_1, Auswahl_Modernisierung_Massnahme_1.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(2).Durchfuehrung = GetItemData(Auswahl_Modernisierung_Massnahme_2, Auswahl_Modernisierung_Massnahme_2.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(3).Durchfuehrung = GetItemData(Auswahl_Modernisierung_Massnahme_3, Auswahl_Modernisierung_Massnahme_3.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(4).Durchfuehrung = GetItemData(Auswahl_Modernisierung_Massnahme_4, Auswahl_Modernisierung_Massnahme_4.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(5).Durchfuehrung = GetItemData(Auswahl_Modernisierung_Massnahme_5, Auswahl_Modernisierung_Massnahme_5.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(6).Durchfuehrung = GetItemData(Auswahl_Modernisierung_Massnahme_6, Auswahl_Modernisierung_Massnahme_6.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(7).Durchfuehrung = GetItemData(Auswahl_Modernisierung_Massnahme_7, Auswahl_Modernisierung_Massnahme_7.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(8).Durchfuehrung = GetItemData(Auswahl_Modernisierung_Massnahme_8, Auswahl_Modernisierung_Massnahme_8.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(9).Durchfuehrung = GetItemData(Auswahl_Modernisierung_Massnahme_9, Auswahl_Modernisierung_Massnahme_9.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(10).Durchfuehrung = GetItemData(Auswahl_Modernisierung_Massnahme_10, Auswahl_Modernisierung_Massnahme_10.SelectedIndex)

        ' As with the parts, each text is derived from the freshly stored code and must therefore
        ' come after it.
        VB_Allgemein.Modernisierungsempfehlungen(1).Durchfuehrung_Text = Auswahl_Massnahme_Text(VB_Allgemein.Modernisierungsempfehlungen(1).Durchfuehrung)
        VB_Allgemein.Modernisierungsempfehlungen(2).Durchfuehrung_Text = Auswahl_Massnahme_Text(VB_Allgemein.Modernisierungsempfehlungen(2).Durchfuehrung)
        VB_Allgemein.Modernisierungsempfehlungen(3).Durchfuehrung_Text = Auswahl_Massnahme_Text(VB_Allgemein.Modernisierungsempfehlungen(3).Durchfuehrung)
        VB_Allgemein.Modernisierungsempfehlungen(4).Durchfuehrung_Text = Auswahl_Massnahme_Text(VB_Allgemein.Modernisierungsempfehlungen(4).Durchfuehrung)
        VB_Allgemein.Modernisierungsempfehlungen(5).Durchfuehrung_Text = Auswahl_Massnahme_Text(VB_Allgemein.Modernisierungsempfehlungen(5).Durchfuehrung)
        VB_Allgemein.Modernisierungsempfehlungen(6).Durchfuehrung_Text = Auswahl_Massnahme_Text(VB_Allgemein.Modernisierungsempfehlungen(6).Durchfuehrung)
        VB_Allgemein.Modernisierungsempfehlungen(7).Durchfuehrung_Text = Auswahl_Massnahme_Text(VB_Allgemein.Modernisierungsempfehlungen(7).Durchfuehrung)
        VB_Allgemein.Modernisierungsempfehlungen(8).Durchfuehrung_Text = Auswahl_Massnahme_Text(VB_Allgemein.Modernisierungsempfehlungen(8).Durchfuehrung)
        VB_Allgemein.Modernisierungsempfehlungen(9).Durchfuehrung_Text = Auswahl_Massnahme_Text(VB_Allgemein.Modernisierungsempfehlungen(9).Durchfuehrung)
        VB_Allgemein.Modernisierungsempfehlungen(10).Durchfuehrung_Text = Auswahl_Massnahme_Text(VB_Allgemein.Modernisierungsempfehlungen(10).Durchfuehrung)

        ' CInt rounds halves to the even neighbour: 2.5 years becomes 2 and 3.5 becomes 4.
        ' Non-numeric text gives 0, and a number beyond the Integer range makes CInt throw an
        ' OverflowException.
        VB_Allgemein.Modernisierungsempfehlungen(1).Amortisierung = CInt(Zahl_aus_Text(Text_Modernisierung_Amortisation_1.Text))
        VB_Allgemein.Modernisierungsempfehlungen(2).Amortisierung = CInt(Zahl_aus_Text(Text_Modernisierung_Amortisation_2.Text))
        VB_Allgemein.Modernisierungsempfehlungen(3).Amortisierung = CInt(Zahl_aus_Text(Text_Modernisierung_Amortisation_3.Text))
        VB_Allgemein.Modernisierungsempfehlungen(4).Amortisierung = CInt(Zahl_aus_Text(Text_Modernisierung_Amortisation_4.Text))
        VB_Allgemein.Modernisierungsempfehlungen(5).Amortisierung = CInt(Zahl_aus_Text(Text_Modernisierung_Amortisation_5.Text))
        VB_Allgemein.Modernisierungsempfehlungen(6).Amortisierung = CInt(Zahl_aus_Text(Text_Modernisierung_Amortisation_6.Text))
        VB_Allgemein.Modernisierungsempfehlungen(7).Amortisierung = CInt(Zahl_aus_Text(Text_Modernisierung_Amortisation_7.Text))
        VB_Allgemein.Modernisierungsempfehlungen(8).Amortisierung = CInt(Zahl_aus_Text(Text_Modernisierung_Amortisation_8.Text))
        VB_Allgemein.Modernisierungsempfehlungen(9).Amortisierung = CInt(Zahl_aus_Text(Text_Modernisierung_Amortisation_9.Text))
        VB_Allgemein.Modernisierungsempfehlungen(10).Amortisierung = CInt(Zahl_aus_Text(Text_Modernisierung_Amortisation_10.Text))

        ' Costs get the same rounding, so 1234.5 is stored as 1234 and 1235.5 as 1236.
        VB_Allgemein.Modernisierungsempfehlungen(1).Kosten = CInt(Zahl_aus_Text(Text_Modernisierung_Kosten_1.Text))
        VB_Allgemein.Modernisierungsempfehlungen(2).Kosten = CInt(Zahl_aus_Text(Text_Modernisierung_Kosten_2.Text))
        VB_Allgemein.Modernisierungsempfehlungen(3).Kosten = CInt(Zahl_aus_Text(Text_Modernisierung_Kosten_3.Text))
        VB_Allgemein.Modernisierungsempfehlungen(4).Kosten = CInt(Zahl_aus_Text(Text_Modernisierung_Kosten_4.Text))
        VB_Allgemein.Modernisierungsempfehlungen(5).Kosten = CInt(Zahl_aus_Text(Text_Modernisierung_Kosten_5.Text))
        VB_Allgemein.Modernisierungsempfehlungen(6).Kosten = CInt(Zahl_aus_Text(Text_Modernisierung_Kosten_6.Text))
        VB_Allgemein.Modernisierungsempfehlungen(7).Kosten = CInt(Zahl_aus_Text(Text_Modernisierung_Kosten_7.Text))
        VB_Allgemein.Modernisierungsempfehlungen(8).Kosten = CInt(Zahl_aus_Text(Text_Modernisierung_Kosten_8.Text))
        VB_Allgemein.Modernisierungsempfehlungen(9).Kosten = CInt(Zahl_aus_Text(Text_Modernisierung_Kosten_9.Text))
        VB_Allgemein.Modernisierungsempfehlungen(10).Kosten = CInt(Zahl_aus_Text(Text_Modernisierung_Kosten_10.Text))

        ' Only the texts of the photo and signature fields are stored; Load shows them again
        ' through Hausfoto_zeigen and Unterschrift_zeigen.
        VB_Allgemein.Projektadressen.Objekt_Foto = Text_Hausfoto.Text
        VB_Allgemein.Projektadressen.Bild_Unterschrift = Text_Unterschrift.Text

        '************************************ Daten schreiben **********************************************
        Dim ini As Modul_INI = New Modul_INI(VB_Version.Datendatei)

        'Allgemein
        ini.Write("Firmendaten", "Name_1", VB_Konstante.Firmendaten.Name_1)
        ini.Write("Firmendaten", "Name_2", VB_Konstante.Firmendaten.Name_2)
        ini.Write("Firmendaten", "Name_3", VB_Konstante.Firmendaten.Name_3)
        ini.Write("Firmendaten", "Strasse", VB_Konstante.Firmendaten.Strasse)
        ini.Write("Firmendaten", "PLZ", VB_Konstante.Firmendaten.PLZ)
        ini.Write("Firmendaten", "Ort", VB_Konstante.Firmendaten.Ort)
        ' Telefon, Fax, Email, Buerozeile, dena and Bafa have no field in this form. Whatever
        ' VB_Konstante.Firmendaten currently holds for them is written back together with the
        ' edited names and address.
        ini.Write("Firmendaten", "Telefon", VB_Konstante.Firmendaten.Telefon)
        ini.Write("Firmendaten", "Fax", VB_Konstante.Firmendaten.Fax)
        ini.Write("Firmendaten", "Email", VB_Konstante.Firmendaten.Email)
        ini.Write("Firmendaten", "Buerozeile", VB_Konstante.Firmendaten.Buerozeile)
        ini.Write("Firmendaten", "dena", VB_Konstante.Firmendaten.dena)
        ini.Write("Firmendaten", "Bafa", VB_Konstante.Firmendaten.Bafa)

        ' The portal access ID and password go into the same Firmendaten section, taken from the
        ' fields validated above.
        ini.Write("Firmendaten", "Zugangskennung", VB_Konstante.Firmendaten.Zugangskennung)
        ini.Write("Firmendaten", "Passwort", VB_Konstante.Firmendaten.Passwort)

        ' The directory settings are not edited in this form; they are written from
        ' VB_Konstante.Verzeichnisse as they stand.
        ini.Write("Verzeichnisse", "Projekt_Laden", VB_Konstante.Verzeichnisse.Projekt_Laden)
        ini.Write("Verzeichnisse", "Projekt_Speichern", VB_Konstante.Verzeichnisse.Projekt_Speichern)
        ini.Write("Verzeichnisse", "Bauteilaufbau_Laden", VB_Konstante.Verzeichnisse.Bauteilaufbau_Laden)
        ini.Write("Verzeichnisse", "Bauteilaufbau_Speichern", VB_Konstante.Verzeichnisse.Bauteilaufbau_Speichern)
        ini.Write("Verzeichnisse", "Anlagentechnik_Laden", VB_Konstante.Verzeichnisse.Anlagentechnik_Laden)
        ini.Write("Verzeichnisse", "Anlagentechnik_Speichern", VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern)

        ' Reached only when every check passed and every write returned; Button_OK_Click closes
        ' the form only when this is True.
        Speichern_OK = True
    End Sub

    ''' <summary>
    ''' Converts a field's text to a number for the Single and Integer fields above. IsNumeric and
    ''' CDbl both follow the current culture, so which character counts as the decimal separator
    ''' depends on the system settings. Any text IsNumeric rejects, including empty text, yields 0
    ''' instead of an error, so a blank field is saved as 0.
    ''' </summary>
    Private Function Zahl_aus_Text(ByVal Text As String) As Double
        If IsNumeric(Text) Then Return CDbl(Text)
        Return 0
    End Function

#End Region

End Class
