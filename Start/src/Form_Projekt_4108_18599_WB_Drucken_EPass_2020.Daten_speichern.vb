Imports combit.ListLabel27
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinTabbedMdi
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class Form_Projekt_4108_18599_WB_Drucken_EPass_2020
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the form in a fixed order and, only if every check passes, copies the inputs into
    ''' the shared Modul_Variablen structures and writes the firm data and folder paths to the INI
    ''' data file. Callers read Speichern_OK afterwards: it is True only when the method reaches its
    ''' last statement, so any failed check or conversion error leaves it False.
    ''' </summary>
    Private Sub Daten_speichern()
        ' Reset first so that every early Exit Sub below, and any exception from a later
        ' conversion, leaves the flag False for the caller.
        Speichern_OK = False


        ' The first failing check wins: it shows its message, switches to the tab holding the
        ' field, focuses the field and leaves without touching shared state. The name may be 1 to
        ' 1000 characters; exactly 1000 passes, 1001 fails.
        If Text_Bauvorhaben.Text = "" Or Text_Bauvorhaben.Text.Length > 1000 Then
            MsgBox("Bitte geben Sie eine gültige Bezeichnung für das Bauvorhaben ein.")
            ' The tab is selected before Select() because a control on a hidden tab page cannot
            ' take the focus. The keys "Projekt_Daten", "Firmen_Daten" and "Energetische_Daten"
            ' must match the tab keys of TabControl, or the lookup fails.
            TabControl.Tabs("Projekt_Daten").Selected = True
            Text_Bauvorhaben.Select()
            Exit Sub
        End If

        ' Heating energy carrier text must be 1 to 94 characters. Heating and hot water share the
        ' same message, so the user can tell them apart only by which box gets the focus.
        If Text_Wesentliche_Energietraeger_Heizung.Text = "" Or Text_Wesentliche_Energietraeger_Heizung.Text.Length < 1 Or Text_Wesentliche_Energietraeger_Heizung.Text.Length > 94 Then
            MsgBox("Bitte geben Sie die Wesentlichen Energieträger an.(mindestens 1 Zeichen und maximal 94 Zeichen)")
            TabControl.Tabs("Projekt_Daten").Selected = True
            Text_Wesentliche_Energietraeger_Heizung.Select()
            Exit Sub
        End If

        ' Same 1 to 94 character rule as the heating field, applied to the hot-water energy
        ' carrier.
        If Text_Wesentliche_Energietraeger_Warmwasser.Text = "" Or Text_Wesentliche_Energietraeger_Warmwasser.Text.Length < 1 Or Text_Wesentliche_Energietraeger_Warmwasser.Text.Length > 94 Then
            MsgBox("Bitte geben Sie die Wesentlichen Energieträger an.(mindestens 1 Zeichen und maximal 94 Zeichen)")
            TabControl.Tabs("Projekt_Daten").Selected = True
            Text_Wesentliche_Energietraeger_Warmwasser.Select()
            Exit Sub
        End If

        ' An empty field is not an error here. It is filled with "keine" (5 characters, inside the
        ' 1–63 range), and that value is later read back from the text box when the field is
        ' saved. A field holding only spaces is not "" and goes to the length check instead.
        If Text_Erneuerbare_Energien.Text = "" Then
            Text_Erneuerbare_Energien.Text = "keine"
        Else
            ' The non-empty case must stay within 63 characters, for example 64 characters fails.
            ' Note that the "keine" default above is already written into the text box even if a
            ' later check aborts the save.
            If Text_Erneuerbare_Energien.Text.Length < 1 Or Text_Erneuerbare_Energien.Text.Length > 63 Then
                MsgBox("Bitte geben Sie die Erneuerbaren Energien an.(mindestens 1 Zeichen und maximal 63 Zeichen)")
                TabControl.Tabs("Projekt_Daten").Selected = True
                Text_Erneuerbare_Energien.Select()
                Exit Sub
            End If
        End If

        ' Same default-to-"keine" pattern as above, with a 74-character upper limit for the
        ' application text.
        If Text_Erneuerbare_Energien_Anwendung.Text = "" Then
            Text_Erneuerbare_Energien_Anwendung.Text = "keine"
        Else
            If Text_Erneuerbare_Energien_Anwendung.Text.Length < 1 Or Text_Erneuerbare_Energien_Anwendung.Text.Length > 74 Then
                MsgBox("Bitte geben Sie die Anwendung der Erneuerbaren Energien Anwendung an.(mindestens 1 Zeichen und maximal 74 Zeichen)")
                TabControl.Tabs("Projekt_Daten").Selected = True
                Text_Erneuerbare_Energien_Anwendung.Select()
                Exit Sub
            End If
        End If

        ' Only emptiness is checked for the project number. Any length or content is accepted.
        If Text_ProjektNr.Text = "" Then
            MsgBox("Bitte geben Sie eine Projektnummer ein ein. Diese wird dringend für die Erstellung des Energieausweises benötigt.")
            TabControl.Tabs("Projekt_Daten").Selected = True
            Text_ProjektNr.Select()
            Exit Sub
        End If

        ' Street of the property: 1 to 60 characters. The house number is not validated and is
        ' copied as typed further down.
        If Text_Strasse.Text = "" Or Text_Strasse.Text.Length > 60 Then
            MsgBox("Bitte geben Sie eine Straße ein.(maximal 60 Zeichen)")
            TabControl.Tabs("Projekt_Daten").Selected = True
            Text_Strasse.Select()
            Exit Sub
        End If

        ' Only the length is checked, 1 to 5 characters. The content is not tested for digits, so
        ' any five characters pass.
        If Text_PLZ.Text = "" Or Text_PLZ.Text.Length > 5 Then
            MsgBox("Bitte geben Sie eine gültige PLZ ein. (maximal 5 Ziffern)")
            TabControl.Tabs("Projekt_Daten").Selected = True
            Text_PLZ.Select()
            Exit Sub
        End If

        If Text_Ort.Text = "" Or Text_Ort.Text.Length > 35 Then
            MsgBox("Bitte geben Sie einen Ort ein.(maximal 35 Zeichen)")
            TabControl.Tabs("Projekt_Daten").Selected = True
            Text_Ort.Select()
            Exit Sub
        End If


        ' Firm name lines are checked on the Firmen_Daten tab with limits of 60, 60 and 40
        ' characters. All three are mandatory.
        If Text_Firma_Name_1.Text = "" Or Text_Firma_Name_1.Text.Length > 60 Then
            MsgBox("Bitte geben Sie eine Bürobezeichnung ein.(maximal 60 Zeichen)")
            TabControl.Tabs("Firmen_Daten").Selected = True
            Text_Firma_Name_1.Select()
            Exit Sub
        End If


        If Text_Firma_Name_2.Text = "" Or Text_Firma_Name_2.Text.Length > 60 Then
            MsgBox("Bitte geben Sie einen Vornamen ein.(maximal 60 Zeichen)")
            TabControl.Tabs("Firmen_Daten").Selected = True
            Text_Firma_Name_2.Select()
            Exit Sub
        End If


        ' Third name line allows only 40 characters, fewer than the first two lines.
        If Text_Firma_Name_3.Text = "" Or Text_Firma_Name_3.Text.Length > 40 Then
            MsgBox("Bitte geben Sie einen Namen ein.(maximal 40 Zeichen)")
            TabControl.Tabs("Firmen_Daten").Selected = True
            Text_Firma_Name_3.Select()
            Exit Sub
        End If


        ' Firm street, postcode and town use the same limits as the property address: 60, 5 and 35
        ' characters.
        If Text_Firma_Strasse.Text = "" Or Text_Firma_Strasse.Text.Length > 60 Then
            MsgBox("Bitte geben Sie eine Straße ein.(maximal 60 Zeichen)")
            TabControl.Tabs("Firmen_Daten").Selected = True
            Text_Firma_Strasse.Select()
            Exit Sub
        End If


        If Text_Firma_PLZ.Text = "" Or Text_Firma_PLZ.Text.Length > 5 Then
            MsgBox("Bitte geben Sie eine gültige PLZ ein. (maximal 5 Ziffern)")
            TabControl.Tabs("Firmen_Daten").Selected = True
            Text_Firma_PLZ.Select()
            Exit Sub
        End If


        If Text_Firma_Ort.Text = "" Or Text_Firma_Ort.Text.Length > 35 Then
            MsgBox("Bitte geben Sie einen Ort ein.(maximal 35 Zeichen)")
            TabControl.Tabs("Firmen_Daten").Selected = True
            Text_Firma_Ort.Select()
            Exit Sub
        End If


        ' Login and password for the registration portal are only required to be non-empty. Both
        ' are later stored in the INI file.
        If Text_Zugangskennung.Text = "" Then
            MsgBox("Bitte geben Sie ihre Zugangskennen vom DIBt Registrierungsportal an.")
            TabControl.Tabs("Firmen_Daten").Selected = True
            Text_Zugangskennung.Select()
            Exit Sub
        End If

        If Text_Passwort.Text = "" Then
            MsgBox("Bitte geben Sie ihr Passwort vom DIBt Registrierungsportal an.")
            TabControl.Tabs("Firmen_Daten").Selected = True
            Text_Passwort.Select()
            Exit Sub
        End If

        ' Text about where further information is available must be 5 to 200 characters. For
        ' example, "Büro" with 4 characters fails.
        If Text_Angaben_erhaeltlich.Text = "" Or Text_Angaben_erhaeltlich.Text.Length < 5 Or Text_Angaben_erhaeltlich.Text.Length > 200 Then
            MsgBox("Bitte geben Sie an, wo weitere Informationen erhältlich sind.(mindestens 5 Zeichen und maximal 200 Zeichen)")
            TabControl.Tabs("Energetische_Daten").Selected = True
            Text_Angaben_erhaeltlich.Select()
            Exit Sub
        End If
        ' IsNumeric is the precondition for the CInt conversion of this field further down.
        ' Without it, non-numeric text would throw there and abort the save mid-way with
        ' Speichern_OK still False.
        If Not IsNumeric(Text_Anzahl_Klimaanlagen.Text) Then
            MsgBox("Bitte geben Sie eine gültige Anzahl der Klimaanlagen ein.")
            TabControl.Tabs("Energetische_Daten").Selected = True
            Text_Anzahl_Klimaanlagen.Select()
            Exit Sub
        End If
        ' The construction-year checks run after the Energetische_Daten check but send the user
        ' back to Projekt_Daten. They guard the CSng conversions below, for example "1978" becomes
        ' 1978.0.
        If Not IsNumeric(Text_Baujahr_Gebaeude.Text) Then
            MsgBox("Bitte geben Sie ein gültiges Baujahr des Gebäudes ein.")
            TabControl.Tabs("Projekt_Daten").Selected = True
            Text_Baujahr_Gebaeude.Select()
            Exit Sub
        End If
        If Not IsNumeric(Text_Baujahr_Anlage.Text) Then
            MsgBox("Bitte geben Sie ein gültiges Baujahr der Anlage ein.")
            TabControl.Tabs("Projekt_Daten").Selected = True
            Text_Baujahr_Anlage.Select()
            Exit Sub
        End If


        '**************************************************
        'Messdaten
        '**************************************************
        Modul_Variablen.VB_Allgemein.Energieausweis.Registriernummer = Leerzeichen_entfernen(Text_Registriernummer.Text)
        ' From here on no more checks run, and shared state is overwritten field by field.
        ' GetItemData returns the integer stored with the selected combo entry, so these fields
        ' hold codes, not the visible text.
        Modul_Variablen.VB_Allgemein.Energieausweis.Randbedingung_Anlass = VB6.GetItemData(Combo_Anlass, Combo_Anlass.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp_WB = VB6.GetItemData(Combo_Gebaeudetyp, Combo_Gebaeudetyp.SelectedIndex)
        ' Where both are needed, the code goes into the plain field and the visible combo text
        ' into the matching _Wert or _Text field. The two must stay in step if the combo lists
        ' change.
        Modul_Variablen.VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp_WB_Wert = Combo_Gebaeudetyp.Text
        Modul_Variablen.VB_Allgemein.Energieausweis.Randbedingung_Anbaugrad = VB6.GetItemData(Combo_Anbaugrad, Combo_Anbaugrad.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Energieausweis.Randbedingung_Anbaugrad_Wert = Combo_Anbaugrad.Text
        ' Unlike its neighbours, the building-part code is converted to a string before being
        ' stored.
        Modul_Variablen.VB_Allgemein.Energieausweis.Randbedingung_Gebaudeteil = CStr(VB6.GetItemData(Combo_Gebaudeteil, Combo_Gebaudeteil.SelectedIndex))
        Modul_Variablen.VB_Allgemein.Energieausweis.Randbedingung_Datenerhebung = VB6.GetItemData(Combo_Datenerhebung, Combo_Datenerhebung.SelectedIndex)
        ' Issue date and validity end are taken directly from the date pickers. No relation
        ' between them, such as the end being after the issue date, is enforced here.
        Modul_Variablen.VB_Allgemein.Energieausweis.Ausstellungsdatum = DateAktuell.Value
        Modul_Variablen.VB_Allgemein.Energieausweis.Gueltig_bis = DateGueltig.Value
        Modul_Variablen.VB_Allgemein.Energieausweis.Lueftungskonzept = VB6.GetItemData(Combo_Lueftungskonzept, Combo_Lueftungskonzept.SelectedIndex)
        ' These read the text boxes after the "keine" defaults above may have been written into
        ' them, so an empty entry is saved as "keine".
        Modul_Variablen.VB_Allgemein.Energieausweis.Erneuerbare_Energien_Text = Leerzeichen_entfernen(Text_Erneuerbare_Energien.Text)
        Modul_Variablen.VB_Allgemein.Energieausweis.Erneuerbare_Energien_Anwendung = Leerzeichen_entfernen(Text_Erneuerbare_Energien_Anwendung.Text)
        ' Checkbox states are copied one-to-one as Boolean flags.
        Modul_Variablen.VB_Allgemein.Energieausweis.Check_Sommerlicher_WS = Check_Sommerlicher_WS.Checked
        Modul_Variablen.VB_Allgemein.Energieausweis.Check_Weitere_Informationen = Check_Weitere_Informationen.Checked
        Modul_Variablen.VB_Allgemein.Energieausweis.Check_Vereinfachte_Datenaufnahme = Check_Vereinfachte_Datenaufnahme.Checked
        Modul_Variablen.VB_Allgemein.Energieausweis.Check_Innovationsklausel = Check_Innovationsklausel.Checked
        Modul_Variablen.VB_Allgemein.Energieausweis.Check_Quartierregelung = Check_Quartierregelung.Checked
        Modul_Variablen.VB_Allgemein.Energieausweis.Angaben_erhaeltlich = Leerzeichen_entfernen(Text_Angaben_erhaeltlich.Text)
        ' The four cooling-type flags are stored independently, so any combination, including
        ' none, is accepted.
        Modul_Variablen.VB_Allgemein.Energieausweis.Kuehlungsart_passive_kuehlung = Check_Kuehlungsart_passive_kuehlung.Checked
        Modul_Variablen.VB_Allgemein.Energieausweis.Kuehlungsart_Strom = Check_Kuehlungsart_Strom.Checked
        Modul_Variablen.VB_Allgemein.Energieausweis.Kuehlungsart_Waerme = Check_Kuehlungsart_Waerme.Checked
        Modul_Variablen.VB_Allgemein.Energieausweis.Kuehlungsart_gelieferte_Kaelte = Check_Kuehlungsart_gelieferte_Kaelte.Checked
        Modul_Variablen.VB_Allgemein.Energieausweis.Klimaanlage_keine_inspektionspflichtige_Anlage = Check_keine_inspektionspflichtige_Anlage.Checked
        ' Air-conditioning type is stored as a combo code, like the other selection fields.
        Modul_Variablen.VB_Allgemein.Energieausweis.Klimaanlage_Art = VB6.GetItemData(Combo_Klimaanlage, Combo_Klimaanlage.SelectedIndex)
        ' Safe to convert only because of the IsNumeric check above. CInt rounds fractional input
        ' to the nearest even integer, for example "2.5" gives 2 and "3.5" gives 4.
        Modul_Variablen.VB_Allgemein.Energieausweis.Klimaanlage_Anzahl = CInt(Text_Anzahl_Klimaanlagen.Text)
        Modul_Variablen.VB_Allgemein.Energieausweis.Klimaanlage_faelligkeit_Inspektion = Date_faelligkeit_Inspektion.Value

        ' Project address data goes into the Projektadressen group rather than Energieausweis.
        ' Both are parts of VB_Allgemein.
        Modul_Variablen.VB_Allgemein.Projektadressen.Bauvorhaben = Leerzeichen_entfernen(Text_Bauvorhaben.Text)
        Modul_Variablen.VB_Allgemein.Projektadressen.ProjektNr = Leerzeichen_entfernen(Text_ProjektNr.Text)
        Modul_Variablen.VB_Allgemein.Projektadressen.Objekt_Strasse = Leerzeichen_entfernen(Text_Strasse.Text)
        Modul_Variablen.VB_Allgemein.Projektadressen.Objekt_Hausnummer = Leerzeichen_entfernen(Text_Hausnummer.Text)
        Modul_Variablen.VB_Allgemein.Projektadressen.Objekt_PLZ = Leerzeichen_entfernen(Text_PLZ.Text)
        Modul_Variablen.VB_Allgemein.Projektadressen.Objekt_Ort = Leerzeichen_entfernen(Text_Ort.Text)
        ' The federal state is stored twice, as its combo code and as the displayed name.
        Modul_Variablen.VB_Allgemein.Projektadressen.Objekt_Bundesland = VB6.GetItemData(Combo_Bundesland, Combo_Bundesland.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Projektadressen.Objekt_Bundesland_Text = Combo_Bundesland.Text

        ' The energy-carrier texts are saved only here, after the address block, although they
        ' were validated near the start.
        Modul_Variablen.VB_Allgemein.Energieausweis.Wesentliche_Energietraeger_Heizung = Leerzeichen_entfernen(Text_Wesentliche_Energietraeger_Heizung.Text)
        Modul_Variablen.VB_Allgemein.Energieausweis.Wesentliche_Energietraeger_Warmwasser = Leerzeichen_entfernen(Text_Wesentliche_Energietraeger_Warmwasser.Text)
        Modul_Variablen.VB_Allgemein.Projektadressen.Objekt_Bemerkung = Leerzeichen_entfernen(Text_Bemerkung.Text)

        ' CSng succeeds here because IsNumeric checked both year fields earlier.
        Modul_Variablen.VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Gebaeude = CSng(Text_Baujahr_Gebaeude.Text)
        Modul_Variablen.VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Anlage = CSng(Text_Baujahr_Anlage.Text)
        ' Age classes follow the code-plus-text pattern: the code comes from GetItemData and the
        ' text is what the combo currently shows.
        Modul_Variablen.VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude = VB6.GetItemData(Combo_Altersklasse_Gebaeude, Combo_Altersklasse_Gebaeude.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude_Text = Combo_Altersklasse_Gebaeude.Text

        Modul_Variablen.VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage = VB6.GetItemData(Combo_Altersklasse_Anlage, Combo_Altersklasse_Anlage.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage_Text = Combo_Altersklasse_Anlage.Text

        ' The number of dwelling units is assigned as raw text with no IsNumeric check, so any
        ' conversion is done by the type of the target field at this point.
        Modul_Variablen.VB_Allgemein.Energieausweis.Randbedingung_Anzahl_Wohneinheiten = Text_Anzahl_Wohneinheiten.Text


        '************************************************************************
        'Firmendaten in die INI-Datei eintragen
        '************************************************************************

        Modul_Variablen.VB_Konstante.Firmendaten.Name_1 = Leerzeichen_entfernen(Text_Firma_Name_1.Text)
        ' Firm data is kept in VB_Konstante, not in VB_Allgemein, and is the part that gets
        ' written to the INI file below.
        Modul_Variablen.VB_Konstante.Firmendaten.Name_2 = Leerzeichen_entfernen(Text_Firma_Name_2.Text)
        Modul_Variablen.VB_Konstante.Firmendaten.Name_3 = Leerzeichen_entfernen(Text_Firma_Name_3.Text)
        Modul_Variablen.VB_Konstante.Firmendaten.Strasse = Leerzeichen_entfernen(Text_Firma_Strasse.Text)
        Modul_Variablen.VB_Konstante.Firmendaten.PLZ = Leerzeichen_entfernen(Text_Firma_PLZ.Text)
        Modul_Variablen.VB_Konstante.Firmendaten.Ort = Leerzeichen_entfernen(Text_Firma_Ort.Text)
        Modul_Variablen.VB_Konstante.Firmendaten.Zugangskennung = Leerzeichen_entfernen(Text_Zugangskennung.Text)
        ' The password is stored as entered (after Leerzeichen_entfernen) and is written to the
        ' INI file further down.
        Modul_Variablen.VB_Konstante.Firmendaten.Passwort = Leerzeichen_entfernen(Text_Passwort.Text)
        '********************************************

        Modul_Variablen.VB_Allgemein.ErneuerbareEnergien.Energieausweis_Art_1 = CStr(VB6.GetItemData(Combo_EE_Art_1, Combo_EE_Art_1.SelectedIndex))
        ' The renewable-energy type codes are stored as strings, like the building-part code
        ' above.
        Modul_Variablen.VB_Allgemein.ErneuerbareEnergien.Energieausweis_Art_2 = CStr(VB6.GetItemData(Combo_EE_Art_2, Combo_EE_Art_2.SelectedIndex))
        ' Leer_als_Null turns a blank or whitespace-only box into "0", so for example "" gives
        ' 0.0. Non-blank text is passed through unchanged and must be numeric, because these
        ' fields are not checked by IsNumeric above and a failed CSng ends the method with
        ' Speichern_OK still False.
        Modul_Variablen.VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anteil_1 = CSng(Leer_als_Null(Text_EE_Deckungsanteil_1.Text))
        Modul_Variablen.VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anteil_2 = CSng(Leer_als_Null(Text_EE_Deckungsanteil_2.Text))
        Modul_Variablen.VB_Allgemein.ErneuerbareEnergien.Energieausweis_Pflichterfuellung_1 = CSng(Leer_als_Null(Text_EE_Pflichterfuellung_1.Text))
        Modul_Variablen.VB_Allgemein.ErneuerbareEnergien.Energieausweis_Pflichterfuellung_2 = CSng(Leer_als_Null(Text_EE_Pflichterfuellung_2.Text))
        ' The two tightened-requirement flags are independent checkboxes, so both can be set at
        ' the same time.
        Modul_Variablen.VB_Allgemein.ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_45_eingehalten = Check_verschaerft_nach_GEG_45_eingehalten.Checked
        Modul_Variablen.VB_Allgemein.ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_34_nicht_eingehalten = Check_verschaerft_nach_GEG_34_nicht_eingehalten.Checked
        ' Blank percentage fields become 0 through Leer_als_Null.
        Modul_Variablen.VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anforderung_nach_GEG_16_unterschritten = CSng(Leer_als_Null(Text_Anforderung_nach_GEG_16_unterschritten.Text))
        Modul_Variablen.VB_Allgemein.ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_34 = CSng(Leer_als_Null(Text_verschaerft_nach_GEG_34.Text))

        ' The recommendations use indices 1 to 10 of Modernisierungsempfehlungen, so the array
        ' must reach index 10. Index 0 is not touched here.
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(1).Bauteile = VB6.GetItemData(Auswahl_Modernisierung_Bauteil_1, Auswahl_Modernisierung_Bauteil_1.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(2).Bauteile = VB6.GetItemData(Auswahl_Modernisierung_Bauteil_2, Auswahl_Modernisierung_Bauteil_2.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(3).Bauteile = VB6.GetItemData(Auswahl_Modernisierung_Bauteil_3, Auswahl_Modernisierung_Bauteil_3.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(4).Bauteile = VB6.GetItemData(Auswahl_Modernisierung_Bauteil_4, Auswahl_Modernisierung_Bauteil_4.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(5).Bauteile = VB6.GetItemData(Auswahl_Modernisierung_Bauteil_5, Auswahl_Modernisierung_Bauteil_5.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(6).Bauteile = VB6.GetItemData(Auswahl_Modernisierung_Bauteil_6, Auswahl_Modernisierung_Bauteil_6.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(7).Bauteile = VB6.GetItemData(Auswahl_Modernisierung_Bauteil_7, Auswahl_Modernisierung_Bauteil_7.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(8).Bauteile = VB6.GetItemData(Auswahl_Modernisierung_Bauteil_8, Auswahl_Modernisierung_Bauteil_8.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(9).Bauteile = VB6.GetItemData(Auswahl_Modernisierung_Bauteil_9, Auswahl_Modernisierung_Bauteil_9.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(10).Bauteile = VB6.GetItemData(Auswahl_Modernisierung_Bauteil_10, Auswahl_Modernisierung_Bauteil_10.SelectedIndex)

        ' Must run after the Bauteile codes above are assigned, because each text is looked up
        ' from the code just stored in the same slot. Reversing the two blocks would pick up the
        ' codes from the previous save.
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(1).Bauteile_Text = Auswahl_Bauteil_Text(Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(1).Bauteile)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(2).Bauteile_Text = Auswahl_Bauteil_Text(Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(2).Bauteile)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(3).Bauteile_Text = Auswahl_Bauteil_Text(Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(3).Bauteile)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(4).Bauteile_Text = Auswahl_Bauteil_Text(Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(4).Bauteile)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(5).Bauteile_Text = Auswahl_Bauteil_Text(Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(5).Bauteile)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(6).Bauteile_Text = Auswahl_Bauteil_Text(Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(6).Bauteile)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(7).Bauteile_Text = Auswahl_Bauteil_Text(Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(7).Bauteile)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(8).Bauteile_Text = Auswahl_Bauteil_Text(Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(8).Bauteile)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(9).Bauteile_Text = Auswahl_Bauteil_Text(Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(9).Bauteile)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(10).Bauteile_Text = Auswahl_Bauteil_Text(Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(10).Bauteile)

        ' Measure descriptions are copied per slot. Empty descriptions are accepted and stored as
        ' they come out of Leerzeichen_entfernen.
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(1).Beschreibung = Leerzeichen_entfernen(Text_Modernisierung_Massnahmenbeschreibung_1.Text)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(2).Beschreibung = Leerzeichen_entfernen(Text_Modernisierung_Massnahmenbeschreibung_2.Text)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(3).Beschreibung = Leerzeichen_entfernen(Text_Modernisierung_Massnahmenbeschreibung_3.Text)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(4).Beschreibung = Leerzeichen_entfernen(Text_Modernisierung_Massnahmenbeschreibung_4.Text)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(5).Beschreibung = Leerzeichen_entfernen(Text_Modernisierung_Massnahmenbeschreibung_5.Text)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(6).Beschreibung = Leerzeichen_entfernen(Text_Modernisierung_Massnahmenbeschreibung_6.Text)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(7).Beschreibung = Leerzeichen_entfernen(Text_Modernisierung_Massnahmenbeschreibung_7.Text)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(8).Beschreibung = Leerzeichen_entfernen(Text_Modernisierung_Massnahmenbeschreibung_8.Text)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(9).Beschreibung = Leerzeichen_entfernen(Text_Modernisierung_Massnahmenbeschreibung_9.Text)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(10).Beschreibung = Leerzeichen_entfernen(Text_Modernisierung_Massnahmenbeschreibung_10.Text)

        ' The measure codes come from the second combo of each slot. The Durchfuehrung_Text block
        ' below depends on these being assigned first.
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(1).Durchfuehrung = VB6.GetItemData(Auswahl_Modernisierung_Massnahme_1, Auswahl_Modernisierung_Massnahme_1.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(2).Durchfuehrung = VB6.GetItemData(Auswahl_Modernisierung_Massnahme_2, Auswahl_Modernisierung_Massnahme_2.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(3).Durchfuehrung = VB6.GetItemData(Auswahl_Modernisierung_Massnahme_3, Auswahl_Modernisierung_Massnahme_3.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(4).Durchfuehrung = VB6.GetItemData(Auswahl_Modernisierung_Massnahme_4, Auswahl_Modernisierung_Massnahme_4.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(5).Durchfuehrung = VB6.GetItemData(Auswahl_Modernisierung_Massnahme_5, Auswahl_Modernisierung_Massnahme_5.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(6).Durchfuehrung = VB6.GetItemData(Auswahl_Modernisierung_Massnahme_6, Auswahl_Modernisierung_Massnahme_6.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(7).Durchfuehrung = VB6.GetItemData(Auswahl_Modernisierung_Massnahme_7, Auswahl_Modernisierung_Massnahme_7.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(8).Durchfuehrung = VB6.GetItemData(Auswahl_Modernisierung_Massnahme_8, Auswahl_Modernisierung_Massnahme_8.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(9).Durchfuehrung = VB6.GetItemData(Auswahl_Modernisierung_Massnahme_9, Auswahl_Modernisierung_Massnahme_9.SelectedIndex)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(10).Durchfuehrung = VB6.GetItemData(Auswahl_Modernisierung_Massnahme_10, Auswahl_Modernisierung_Massnahme_10.SelectedIndex)

        ' Maps each measure code just stored to its text through Auswahl_Massnahme_Text, in the
        ' same order-dependent way as the Bauteile texts.
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(1).Durchfuehrung_Text = Auswahl_Massnahme_Text(Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(1).Durchfuehrung)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(2).Durchfuehrung_Text = Auswahl_Massnahme_Text(Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(2).Durchfuehrung)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(3).Durchfuehrung_Text = Auswahl_Massnahme_Text(Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(3).Durchfuehrung)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(4).Durchfuehrung_Text = Auswahl_Massnahme_Text(Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(4).Durchfuehrung)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(5).Durchfuehrung_Text = Auswahl_Massnahme_Text(Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(5).Durchfuehrung)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(6).Durchfuehrung_Text = Auswahl_Massnahme_Text(Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(6).Durchfuehrung)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(7).Durchfuehrung_Text = Auswahl_Massnahme_Text(Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(7).Durchfuehrung)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(8).Durchfuehrung_Text = Auswahl_Massnahme_Text(Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(8).Durchfuehrung)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(9).Durchfuehrung_Text = Auswahl_Massnahme_Text(Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(9).Durchfuehrung)
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(10).Durchfuehrung_Text = Auswahl_Massnahme_Text(Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(10).Durchfuehrung)

        ' Blank payback boxes become "0" and then 0. Other text must convert with CInt, which
        ' rounds fractional values to the nearest even integer (for example "6.5" gives 6), and
        ' non-numeric text throws.
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(1).Amortisierung = CInt(Leer_als_Null(Text_Modernisierung_Amortisation_1.Text))
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(2).Amortisierung = CInt(Leer_als_Null(Text_Modernisierung_Amortisation_2.Text))
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(3).Amortisierung = CInt(Leer_als_Null(Text_Modernisierung_Amortisation_3.Text))
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(4).Amortisierung = CInt(Leer_als_Null(Text_Modernisierung_Amortisation_4.Text))
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(5).Amortisierung = CInt(Leer_als_Null(Text_Modernisierung_Amortisation_5.Text))
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(6).Amortisierung = CInt(Leer_als_Null(Text_Modernisierung_Amortisation_6.Text))
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(7).Amortisierung = CInt(Leer_als_Null(Text_Modernisierung_Amortisation_7.Text))
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(8).Amortisierung = CInt(Leer_als_Null(Text_Modernisierung_Amortisation_8.Text))
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(9).Amortisierung = CInt(Leer_als_Null(Text_Modernisierung_Amortisation_9.Text))
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(10).Amortisierung = CInt(Leer_als_Null(Text_Modernisierung_Amortisation_10.Text))


        ' Costs follow the same blank-to-zero and CInt rules as the payback periods.
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(1).Kosten = CInt(Leer_als_Null(Text_Modernisierung_Kosten_1.Text))
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(2).Kosten = CInt(Leer_als_Null(Text_Modernisierung_Kosten_2.Text))
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(3).Kosten = CInt(Leer_als_Null(Text_Modernisierung_Kosten_3.Text))
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(4).Kosten = CInt(Leer_als_Null(Text_Modernisierung_Kosten_4.Text))
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(5).Kosten = CInt(Leer_als_Null(Text_Modernisierung_Kosten_5.Text))
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(6).Kosten = CInt(Leer_als_Null(Text_Modernisierung_Kosten_6.Text))
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(7).Kosten = CInt(Leer_als_Null(Text_Modernisierung_Kosten_7.Text))
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(8).Kosten = CInt(Leer_als_Null(Text_Modernisierung_Kosten_8.Text))
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(9).Kosten = CInt(Leer_als_Null(Text_Modernisierung_Kosten_9.Text))
        Modul_Variablen.VB_Allgemein.Modernisierungsempfehlungen(10).Kosten = CInt(Leer_als_Null(Text_Modernisierung_Kosten_10.Text))

        ' Photo and signature are copied as raw text, without Leerzeichen_entfernen, unlike most
        ' other text fields.
        Modul_Variablen.VB_Allgemein.Projektadressen.Objekt_Foto = Text_Hausfoto.Text
        Modul_Variablen.VB_Allgemein.Projektadressen.Bild_Unterschrift = Text_Unterschrift.Text

        ' The INI file is written only after all in-memory fields are set. If a conversion above
        ' throws, nothing reaches the file.
        Dim Ini As Modul_INI = New Modul_INI(Modul_Variablen.VB_Version.Datendatei)
        Ini.Write("Firmendaten", "Name_1", Modul_Variablen.VB_Konstante.Firmendaten.Name_1)
        Ini.Write("Firmendaten", "Name_2", Modul_Variablen.VB_Konstante.Firmendaten.Name_2)
        Ini.Write("Firmendaten", "Name_3", Modul_Variablen.VB_Konstante.Firmendaten.Name_3)
        Ini.Write("Firmendaten", "Strasse", Modul_Variablen.VB_Konstante.Firmendaten.Strasse)
        Ini.Write("Firmendaten", "PLZ", Modul_Variablen.VB_Konstante.Firmendaten.PLZ)
        Ini.Write("Firmendaten", "Ort", Modul_Variablen.VB_Konstante.Firmendaten.Ort)
        ' Telefon, Fax, Email, Buerozeile, dena and Bafa are not set by this method. They are
        ' written back with whatever VB_Konstante.Firmendaten already holds, so the section is
        ' always rewritten with all 14 keys.
        Ini.Write("Firmendaten", "Telefon", Modul_Variablen.VB_Konstante.Firmendaten.Telefon)
        Ini.Write("Firmendaten", "Fax", Modul_Variablen.VB_Konstante.Firmendaten.Fax)
        Ini.Write("Firmendaten", "Email", Modul_Variablen.VB_Konstante.Firmendaten.Email)
        Ini.Write("Firmendaten", "Buerozeile", Modul_Variablen.VB_Konstante.Firmendaten.Buerozeile)
        Ini.Write("Firmendaten", "dena", Modul_Variablen.VB_Konstante.Firmendaten.dena)
        Ini.Write("Firmendaten", "Bafa", Modul_Variablen.VB_Konstante.Firmendaten.Bafa)
        Ini.Write("Firmendaten", "Zugangskennung", Modul_Variablen.VB_Konstante.Firmendaten.Zugangskennung)
        ' The password entered on the form is written to the Firmendaten section along with the
        ' login.
        Ini.Write("Firmendaten", "Passwort", Modul_Variablen.VB_Konstante.Firmendaten.Passwort)


        '************************************************************************
        'Verzeichnisse in die INI-Datei eintragen
        '************************************************************************

        Ini.Write("Verzeichnisse", "Projekt_Laden", Modul_Variablen.VB_Konstante.Verzeichnisse.Projekt_Laden)
        ' The folder entries are not changed by this method. Their current module values are
        ' written back so the Verzeichnisse section stays current with each save.
        Ini.Write("Verzeichnisse", "Projekt_Speichern", Modul_Variablen.VB_Konstante.Verzeichnisse.Projekt_Speichern)
        Ini.Write("Verzeichnisse", "Bauteilaufbau_Laden", Modul_Variablen.VB_Konstante.Verzeichnisse.Bauteilaufbau_Laden)
        Ini.Write("Verzeichnisse", "Bauteilaufbau_Speichern", Modul_Variablen.VB_Konstante.Verzeichnisse.Bauteilaufbau_Speichern)
        Ini.Write("Verzeichnisse", "Anlagentechnik_Laden", Modul_Variablen.VB_Konstante.Verzeichnisse.Anlagentechnik_Laden)
        Ini.Write("Verzeichnisse", "Anlagentechnik_Speichern", Modul_Variablen.VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern)

        ' Set last, so True means every check passed and every INI write returned without an
        ' exception.
        Speichern_OK = True


    End Sub

    ''' <summary>
    ''' Returns "0" for Nothing, "" or whitespace-only input, so the CSng and CInt calls above get 0
    ''' instead of failing on blanks. Any other input is returned untouched, not trimmed: " 5 "
    ''' stays " 5 ".
    ''' </summary>
    Private Function Leer_als_Null(ByVal Eingabe As String) As String
        ' OrElse is required: with Or, Trim would also be called when Eingabe is Nothing and would
        ' throw.
        If Eingabe Is Nothing OrElse Eingabe.Trim = "" Then Return "0"
        Return Eingabe
    End Function

End Class
