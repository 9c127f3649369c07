Imports System.Windows.Forms.Keys
Imports System.Math
Imports System.Security.Cryptography

Imports System.IO.File
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Projekt_18599_NWB_Drucken_EPass_2020
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the form's inputs in a fixed order and stops at the first failure. Only when every
    ''' check passes does it copy the controls into the shared VB_Allgemein and VB_Konstante records
    ''' and write company data and directories through Modul_INI. The Load handler reads the same
    ''' record fields back, so a field saved here must keep the type and code the load matches
    ''' against.
    ''' </summary>
    Private Sub Daten_speichern()

        ' The flag is cleared first, so every early Exit Sub and any exception leaves it False. It
        ' becomes True only after the last INI write at the end.
        Speichern_OK = False

        'Projektdaten
        If Text_Bauvorhaben.Text = "" Or Text_Bauvorhaben.Text.Length > 1000 Then
            ' Each failed check shows a message, selects the tab holding the control, focuses that
            ' control and exits. Because all checks come before the first assignment to a shared
            ' record, a failed check leaves every stored value unchanged.
            MsgBox("Bitte geben Sie eine gültige Bezeichnung für das Bauvorhaben ein.")
            ' The tab is switched before Select is called, so the focused control is on the page
            ' the user is looking at.
            TabControl.Tabs("Projekt_Daten").Selected = True
            Text_Bauvorhaben.Select()
            Exit Sub
        End If
        ' Both the empty test and Length < 1 reject an empty box, which gives an allowed length of
        ' 1 to 94. For example, 95 characters fail and 94 pass.
        If Text_Wesentliche_Energietraeger_Heizung.Text = "" Or Text_Wesentliche_Energietraeger_Heizung.Text.Length < 1 Or Text_Wesentliche_Energietraeger_Heizung.Text.Length > 94 Then
            MsgBox("Bitte geben Sie die Wesentlichen Energieträger an.(mindestens 1 Zeichen und maximal 94 Zeichen)")
            TabControl.Tabs("Projekt_Daten").Selected = True
            Text_Wesentliche_Energietraeger_Heizung.Select()
            Exit Sub
        End If
        ' The hot-water carriers have the same 1 to 94 limit as the heating carriers. Both limits
        ' apply to the text as typed, before Leerzeichen_entfernen runs on it during storage.
        If Text_Wesentliche_Energietraeger_Warmwasser.Text = "" Or Text_Wesentliche_Energietraeger_Warmwasser.Text.Length < 1 Or Text_Wesentliche_Energietraeger_Warmwasser.Text.Length > 94 Then
            MsgBox("Bitte geben Sie die Wesentlichen Energieträger an.(mindestens 1 Zeichen und maximal 94 Zeichen)")
            TabControl.Tabs("Projekt_Daten").Selected = True
            Text_Wesentliche_Energietraeger_Warmwasser.Select()
            Exit Sub
        End If
        ' An empty box is filled with "keine" instead of being rejected. This writes to the
        ' control itself, so the user sees "keine" even if a later check stops the save.
        If Text_Erneuerbare_Energien.Text = "" Then
            Text_Erneuerbare_Energien.Text = "keine"
        Else
            ' The text is not empty in this branch, so only the upper bound can fail. For example,
            ' 64 characters are rejected and 63 are accepted.
            If Text_Erneuerbare_Energien.Text.Length < 1 Or Text_Erneuerbare_Energien.Text.Length > 63 Then
                MsgBox("Bitte geben Sie die Erneuerbaren Energien an.(mindestens 1 Zeichen und maximal 63 Zeichen)")
                TabControl.Tabs("Projekt_Daten").Selected = True
                Text_Erneuerbare_Energien.Select()
                Exit Sub
            End If
        End If
        ' The application text follows the same rule as the previous field: empty becomes "keine",
        ' which has 5 characters and so fits the limit of 74.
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
        ' The project number is only tested for emptiness, with no length limit. A single
        ' character passes.
        If Text_ProjektNr.Text = "" Then
            MsgBox("Bitte geben Sie eine Projektnummer ein ein. Diese wird dringend für die Erstellung des Energieausweises benötigt.")
            TabControl.Tabs("Projekt_Daten").Selected = True
            Text_ProjektNr.Select()
            Exit Sub
        End If

        ' The object street must have 1 to 60 characters. Other fields are checked against their
        ' own limits: 5 for the postcode and 35 for the town.
        If Text_Strasse.Text = "" Or Text_Strasse.Text.Length > 60 Then
            MsgBox("Bitte geben Sie eine Straße ein.(maximal 60 Zeichen)")
            TabControl.Tabs("Projekt_Daten").Selected = True
            Text_Strasse.Select()
            Exit Sub
        End If
        ' The postcode check tests emptiness and length only, not content. So any text of one to
        ' five characters passes, and "123456" fails on length.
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

        'Firmendaten
        If Text_Firma_Name_1.Text = "" Or Text_Firma_Name_1.Text.Length > 60 Then
            ' The company checks go to the Firmen_Daten tab instead of Projekt_Daten. Name_3 has a
            ' limit of 40 characters, while the other name and street fields allow 60.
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
        If Text_Firma_Name_3.Text = "" Or Text_Firma_Name_3.Text.Length > 40 Then
            MsgBox("Bitte geben Sie einen Namen ein.(maximal 40 Zeichen)")
            TabControl.Tabs("Firmen_Daten").Selected = True
            Text_Firma_Name_3.Select()
            Exit Sub
        End If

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
        ' The access ID and password are only tested for emptiness. They are stored later in
        ' VB_Konstante.Firmendaten and written to the INI file.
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


        'Energetische Gebäudedaten
        If Text_Angaben_erhaeltlich.Text = "" Or Text_Angaben_erhaeltlich.Text.Length < 5 Or Text_Angaben_erhaeltlich.Text.Length > 200 Then
            ' This text needs 5 to 200 characters. For example, a four-letter entry fails, and so
            ' does an empty one.
            MsgBox("Bitte geben Sie an, wo weitere Informationen erhältlich sind.(mindestens 5 Zeichen und maximal 200 Zeichen)")
            TabControl.Tabs("Energetische_Daten").Selected = True
            Text_Angaben_erhaeltlich.Select()
            Exit Sub
        End If

        'Gebäudetyp
        If Text_Gebaeudetyp_NWB.Visible Then
            ' The free building-type text is only checked while its box is visible. When the box
            ' is hidden, any content passes, and it is still stored into
            ' Randbedingung_Gebaeudetyp_freie_Definition below.
            If Text_Gebaeudetyp_NWB.Text = "" Or Text_Gebaeudetyp_NWB.Text.Length > 40 Then
                MsgBox("Bitte geben Sie freie Definition ein.(maximal 40 Zeichen)")
                TabControl.Tabs("Projekt_Daten").Selected = True
                Text_Gebaeudetyp_NWB.Select()
                Exit Sub
            End If
        End If

        ' IsNumeric gates the CInt conversion further down. It accepts fractions, so 2.5 passes
        ' here and CInt later turns it into 2, because halves round to the even neighbour.
        If Not IsNumeric(Text_Anzahl_Klimaanlagen.Text) Then
            MsgBox("Bitte geben Sie eine gültige Anzahl der Klimaanlagen ein.")
            TabControl.Tabs("Energetische_Daten").Selected = True
            Text_Anzahl_Klimaanlagen.Select()
            Exit Sub
        End If
        ' The two construction years are checked here and converted later with CSng. This check is
        ' what keeps those conversions from throwing on text.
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

        ' From here on the shared records are overwritten in sequence. If a conversion throws
        ' partway through, the assignments already made stay in place and Speichern_OK stays
        ' False.
        VB_Allgemein.Energieausweis.Registriernummer = Leerzeichen_entfernen(Text_Registriernummer.Text)

        'Grunddaten
        VB_Allgemein.Energieausweis.Randbedingung_Anlass = GetItemData(Combo_Anlass, Combo_Anlass.SelectedIndex)
        ' Every combo stores its item data code rather than its position. The Load handler finds
        ' the entry again by comparing each item's data with this code.
        VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp = GetItemData(Combo_Gebaeudetyp_NWB, Combo_Gebaeudetyp_NWB.SelectedIndex)  'Wohngebäude, Nichtwohngebäude
        ' The free-definition text is stored in every case, whatever type is selected. The Load
        ' handler likewise shows it next to the list selection.
        VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp_freie_Definition = Text_Gebaeudetyp_NWB.Text  'Wohngebäude, Nichtwohngebäude- freie Definition
        ' The stored type code decides where the _Wert text comes from. With code 53 it is the
        ' free-text box; with any other code it is the selected entry's display text.
        If VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp = 53 Then
            VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp_Wert = Leerzeichen_entfernen(Text_Gebaeudetyp_NWB.Text)
        Else
            VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp_Wert = Combo_Gebaeudetyp_NWB.Text
        End If
        ' Several lists store both the code and the display text. The code is what the Load
        ' handler matches against; the text is a separate copy of the entry's wording.
        VB_Allgemein.Energieausweis.Randbedingung_Anbaugrad = GetItemData(Combo_Anbaugrad, Combo_Anbaugrad.SelectedIndex)  'Abstrakte Reihenmittelhaus ohne Eckhaus 
        VB_Allgemein.Energieausweis.Randbedingung_Anbaugrad_Wert = Combo_Anbaugrad.Text  'Abstrakte Reihenmittelhaus ohne Eckhaus 
        ' The building part is stored as a string through CStr. The Load handler turns it back
        ' into a number with CDbl before it matches the list.
        VB_Allgemein.Energieausweis.Randbedingung_Gebaudeteil = CStr(GetItemData(Combo_Gebaudeteil, Combo_Gebaudeteil.SelectedIndex))
        VB_Allgemein.Energieausweis.Randbedingung_Datenerhebung = GetItemData(Combo_Datenerhebung, Combo_Datenerhebung.SelectedIndex)
        ' The dates are stored as the pickers' Value. The Load handler assigns them back to the
        ' same pickers, which throw for a value outside the picker's allowed range.
        VB_Allgemein.Energieausweis.Ausstellungsdatum = DateAktuell.Value
        VB_Allgemein.Energieausweis.Gueltig_bis = DateGueltig.Value
        VB_Allgemein.Energieausweis.Lueftungskonzept = GetItemData(Combo_Lueftungskonzept, Combo_Lueftungskonzept.SelectedIndex)
        VB_Allgemein.Energieausweis.Erneuerbare_Energien_Text = Leerzeichen_entfernen(Text_Erneuerbare_Energien.Text)
        VB_Allgemein.Energieausweis.Erneuerbare_Energien_Anwendung = Leerzeichen_entfernen(Text_Erneuerbare_Energien_Anwendung.Text)
        VB_Allgemein.Energieausweis.Check_Sommerlicher_WS = Check_Sommerlicher_WS.Checked
        VB_Allgemein.Energieausweis.Check_Weitere_Informationen = Check_Weitere_Informationen.Checked
        VB_Allgemein.Energieausweis.Check_Vereinfachte_Datenaufnahme = Check_Vereinfachte_Datenaufnahme.Checked
        VB_Allgemein.Energieausweis.Check_Innovationsklausel = Check_Innovationsklausel.Checked
        VB_Allgemein.Energieausweis.Check_Quartierregelung = Check_Quartierregelung.Checked
        VB_Allgemein.Energieausweis.Angaben_erhaeltlich = Leerzeichen_entfernen(Text_Angaben_erhaeltlich.Text)

        '-Technische Gebäudeausrüstung

        'Kühlsystem
        VB_Allgemein.Energieausweis.Kuehlungsart_passive_kuehlung = Check_Kuehlungsart_passive_kuehlung.Checked
        VB_Allgemein.Energieausweis.Kuehlungsart_Strom = Check_Kuehlungsart_Strom.Checked
        VB_Allgemein.Energieausweis.Kuehlungsart_Waerme = Check_Kuehlungsart_Waerme.Checked
        VB_Allgemein.Energieausweis.Kuehlungsart_gelieferte_Kaelte = Check_Kuehlungsart_gelieferte_Kaelte.Checked

        'Klimaanlage
        VB_Allgemein.Energieausweis.Klimaanlage_keine_inspektionspflichtige_Anlage = Check_keine_inspektionspflichtige_Anlage.Checked

        'Klimaanlage Art
        VB_Allgemein.Energieausweis.Klimaanlage_Art = GetItemData(Combo_Klimaanlage, Combo_Klimaanlage.SelectedIndex)
        ' CInt throws OverflowException for a numeric text beyond the Integer range, even though
        ' IsNumeric accepted it. In that case the save ends here with Speichern_OK still False.
        VB_Allgemein.Energieausweis.Klimaanlage_Anzahl = CInt(Text_Anzahl_Klimaanlagen.Text)

        'Klimaanlage Termin der Inspektion
        VB_Allgemein.Energieausweis.Klimaanlage_faelligkeit_Inspektion = Date_faelligkeit_Inspektion.Value


        'Projektadressen
        'Objektdaten
        VB_Allgemein.Projektadressen.Bauvorhaben = Leerzeichen_entfernen(Text_Bauvorhaben.Text)
        VB_Allgemein.Projektadressen.ProjektNr = Leerzeichen_entfernen(Text_ProjektNr.Text)
        VB_Allgemein.Projektadressen.Objekt_Strasse = Leerzeichen_entfernen(Text_Strasse.Text)
        VB_Allgemein.Projektadressen.Objekt_Hausnummer = Leerzeichen_entfernen(Text_Hausnummer.Text)
        VB_Allgemein.Projektadressen.Objekt_PLZ = Leerzeichen_entfernen(Text_PLZ.Text)
        VB_Allgemein.Projektadressen.Objekt_Ort = Leerzeichen_entfernen(Text_Ort.Text)
        ' The state code and its display text are both stored. The Load handler restores the
        ' selection from the code alone.
        VB_Allgemein.Projektadressen.Objekt_Bundesland = GetItemData(Combo_Bundesland, Combo_Bundesland.SelectedIndex)
        VB_Allgemein.Projektadressen.Objekt_Bundesland_Text = Combo_Bundesland.Text

        VB_Allgemein.Energieausweis.Wesentliche_Energietraeger_Heizung = Leerzeichen_entfernen(Text_Wesentliche_Energietraeger_Heizung.Text)
        VB_Allgemein.Energieausweis.Wesentliche_Energietraeger_Warmwasser = Leerzeichen_entfernen(Text_Wesentliche_Energietraeger_Warmwasser.Text)

        VB_Allgemein.Projektadressen.Objekt_Bemerkung = Leerzeichen_entfernen(Text_Bemerkung.Text)

        ' CSng turns the checked year text into a Single, so 1975 is stored as 1975.0 and a
        ' fractional entry such as 1975.5 is stored as it is.
        VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Gebaeude = CSng(Text_Baujahr_Gebaeude.Text)
        VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Anlage = CSng(Text_Baujahr_Anlage.Text)

        VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude = GetItemData(Combo_Altersklasse_Gebaeude, Combo_Altersklasse_Gebaeude.SelectedIndex)
        VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude_Text = Combo_Altersklasse_Gebaeude.Text
        VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage = GetItemData(Combo_Altersklasse_Anlage, Combo_Altersklasse_Anlage.SelectedIndex)
        VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage_Text = Combo_Altersklasse_Anlage.Text

        'Berichtskopf

        VB_Konstante.Firmendaten.Name_1 = Leerzeichen_entfernen(Text_Firma_Name_1.Text)
        ' Company data goes to VB_Konstante rather than to the project record. It is later written
        ' to the INI data file, so it applies to every project that is loaded afterwards.
        VB_Konstante.Firmendaten.Name_2 = Leerzeichen_entfernen(Text_Firma_Name_2.Text)
        VB_Konstante.Firmendaten.Name_3 = Leerzeichen_entfernen(Text_Firma_Name_3.Text)
        VB_Konstante.Firmendaten.Strasse = Leerzeichen_entfernen(Text_Firma_Strasse.Text)
        VB_Konstante.Firmendaten.PLZ = Leerzeichen_entfernen(Text_Firma_PLZ.Text)
        VB_Konstante.Firmendaten.Ort = Leerzeichen_entfernen(Text_Firma_Ort.Text)
        VB_Konstante.Firmendaten.Zugangskennung = Leerzeichen_entfernen(Text_Zugangskennung.Text)
        VB_Konstante.Firmendaten.Passwort = Leerzeichen_entfernen(Text_Passwort.Text)


        'ErneuerbareEnergien
        VB_Allgemein.ErneuerbareEnergien.Energieausweis_Art_1 = CStr(GetItemData(Combo_EE_Art_1, Combo_EE_Art_1.SelectedIndex))
        ' Both renewable-energy kinds are stored as strings, matching the CDbl conversion the Load
        ' handler applies before it searches each list.
        VB_Allgemein.ErneuerbareEnergien.Energieausweis_Art_2 = CStr(GetItemData(Combo_EE_Art_2, Combo_EE_Art_2.SelectedIndex))
        ' Leer_als_Null turns a blank box into "0", so an empty share is stored as 0. These fields
        ' have no IsNumeric check, so any other non-numeric text makes CSng throw.
        VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anteil_1 = CSng(Leer_als_Null(Text_EE_Deckungsanteil_1.Text))
        VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anteil_2 = CSng(Leer_als_Null(Text_EE_Deckungsanteil_2.Text))
        VB_Allgemein.ErneuerbareEnergien.Energieausweis_Pflichterfuellung_1 = CSng(Leer_als_Null(Text_EE_Pflichterfuellung_1.Text))
        VB_Allgemein.ErneuerbareEnergien.Energieausweis_Pflichterfuellung_2 = CSng(Leer_als_Null(Text_EE_Pflichterfuellung_2.Text))
        VB_Allgemein.ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_45_eingehalten = Check_verschaerft_nach_GEG_45_eingehalten.Checked
        VB_Allgemein.ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_34_nicht_eingehalten = Check_verschaerft_nach_GEG_34_nicht_eingehalten.Checked
        ' The text box named for GEG 19 is stored in the field named for GEG 16. The Load handler
        ' reads that same field back into the same box, so the two stay paired.
        VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anforderung_nach_GEG_16_unterschritten = CSng(Leer_als_Null(Text_Anforderung_nach_GEG_19_unterschritten.Text))
        VB_Allgemein.ErneuerbareEnergien.Energieausweis_verschaerft_nach_GEG_34 = CSng(Leer_als_Null(Text_verschaerft_nach_GEG_34.Text))
        VB_Allgemein.ErneuerbareEnergien.Energieausweis_Anforderung_nach_GEG_52_Renovierung_eingehalten = Check_Anforderung_nach_GEG_52_Renovierung_eingehalten.Checked


        'Modernisierungsempfehlungen
        VB_Allgemein.Modernisierungsempfehlungen(1).Bauteile = GetItemData(Auswahl_Modernisierung_Bauteil_1, Auswahl_Modernisierung_Bauteil_1.SelectedIndex)
        ' Only recommendations 1 to 10 are written, each from its own numbered control, so element
        ' 0 of Modernisierungsempfehlungen keeps whatever it held before.
        VB_Allgemein.Modernisierungsempfehlungen(2).Bauteile = GetItemData(Auswahl_Modernisierung_Bauteil_2, Auswahl_Modernisierung_Bauteil_2.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(3).Bauteile = GetItemData(Auswahl_Modernisierung_Bauteil_3, Auswahl_Modernisierung_Bauteil_3.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(4).Bauteile = GetItemData(Auswahl_Modernisierung_Bauteil_4, Auswahl_Modernisierung_Bauteil_4.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(5).Bauteile = GetItemData(Auswahl_Modernisierung_Bauteil_5, Auswahl_Modernisierung_Bauteil_5.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(6).Bauteile = GetItemData(Auswahl_Modernisierung_Bauteil_6, Auswahl_Modernisierung_Bauteil_6.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(7).Bauteile = GetItemData(Auswahl_Modernisierung_Bauteil_7, Auswahl_Modernisierung_Bauteil_7.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(8).Bauteile = GetItemData(Auswahl_Modernisierung_Bauteil_8, Auswahl_Modernisierung_Bauteil_8.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(9).Bauteile = GetItemData(Auswahl_Modernisierung_Bauteil_9, Auswahl_Modernisierung_Bauteil_9.SelectedIndex)
        VB_Allgemein.Modernisierungsempfehlungen(10).Bauteile = GetItemData(Auswahl_Modernisierung_Bauteil_10, Auswahl_Modernisierung_Bauteil_10.SelectedIndex)

        ' The building-part texts are derived from the codes stored just above. This block
        ' therefore has to run after those ten assignments, or it would translate the previous
        ' codes.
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

        ' The descriptions pass through Leerzeichen_entfernen like the other free-text fields, but
        ' unlike them they have no length check.
        VB_Allgemein.Modernisierungsempfehlungen(1).Beschreibung = Leerzeichen_entfernen(Text_Modernisierung_Massnahmenbeschreibung_1.Text)
        VB_Allgemein.Modernisierungsempfehlungen(2).Beschreibung = Leerzeichen_entfernen(Text_Modernisierung_Massnahmenbeschreibung_2.Text)
        VB_Allgemein.Modernisierungsempfehlungen(3).Beschreibung = Leerzeichen_entfernen(Text_Modernisierung_Massnahmenbeschreibung_3.Text)
        VB_Allgemein.Modernisierungsempfehlungen(4).Beschreibung = Leerzeichen_entfernen(Text_Modernisierung_Massnahmenbeschreibung_4.Text)
        VB_Allgemein.Modernisierungsempfehlungen(5).Beschreibung = Leerzeichen_entfernen(Text_Modernisierung_Massnahmenbeschreibung_5.Text)
        VB_Allgemein.Modernisierungsempfehlungen(6).Beschreibung = Leerzeichen_entfernen(Text_Modernisierung_Massnahmenbeschreibung_6.Text)
        VB_Allgemein.Modernisierungsempfehlungen(7).Beschreibung = Leerzeichen_entfernen(Text_Modernisierung_Massnahmenbeschreibung_7.Text)
        VB_Allgemein.Modernisierungsempfehlungen(8).Beschreibung = Leerzeichen_entfernen(Text_Modernisierung_Massnahmenbeschreibung_8.Text)
        VB_Allgemein.Modernisierungsempfehlungen(9).Beschreibung = Leerzeichen_entfernen(Text_Modernisierung_Massnahmenbeschreibung_9.Text)
        VB_Allgemein.Modernisierungsempfehlungen(10).Beschreibung = Leerzeichen_entfernen(Text_Modernisierung_Massnahmenbeschreibung_10.Text)

        ' The measure lists are read back by the Load handler through Auswahl_Bauteil_setzen. The
        ' stored values must therefore be the codes 0 and 1 set by Auswahl_Massnahme_fuellen.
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

        ' As with the building parts, the measure texts depend on the Durchfuehrung codes stored
        ' in the block above, so the order of the two blocks must stay as it is.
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

        ' Payback years are stored as Integer. A blank box becomes 0 through Leer_als_Null, and a
        ' fractional entry is rounded by CInt with halves going to the even neighbour, for example
        ' 3.5 becomes 4 and 2.5 becomes 2.
        VB_Allgemein.Modernisierungsempfehlungen(1).Amortisierung = CInt(Leer_als_Null(Text_Modernisierung_Amortisation_1.Text))
        VB_Allgemein.Modernisierungsempfehlungen(2).Amortisierung = CInt(Leer_als_Null(Text_Modernisierung_Amortisation_2.Text))
        VB_Allgemein.Modernisierungsempfehlungen(3).Amortisierung = CInt(Leer_als_Null(Text_Modernisierung_Amortisation_3.Text))
        VB_Allgemein.Modernisierungsempfehlungen(4).Amortisierung = CInt(Leer_als_Null(Text_Modernisierung_Amortisation_4.Text))
        VB_Allgemein.Modernisierungsempfehlungen(5).Amortisierung = CInt(Leer_als_Null(Text_Modernisierung_Amortisation_5.Text))
        VB_Allgemein.Modernisierungsempfehlungen(6).Amortisierung = CInt(Leer_als_Null(Text_Modernisierung_Amortisation_6.Text))
        VB_Allgemein.Modernisierungsempfehlungen(7).Amortisierung = CInt(Leer_als_Null(Text_Modernisierung_Amortisation_7.Text))
        VB_Allgemein.Modernisierungsempfehlungen(8).Amortisierung = CInt(Leer_als_Null(Text_Modernisierung_Amortisation_8.Text))
        VB_Allgemein.Modernisierungsempfehlungen(9).Amortisierung = CInt(Leer_als_Null(Text_Modernisierung_Amortisation_9.Text))
        VB_Allgemein.Modernisierungsempfehlungen(10).Amortisierung = CInt(Leer_als_Null(Text_Modernisierung_Amortisation_10.Text))

        ' Costs use the same blank-to-zero rule and Integer rounding. A value beyond the Integer
        ' range throws here, after most of the record has already been written.
        VB_Allgemein.Modernisierungsempfehlungen(1).Kosten = CInt(Leer_als_Null(Text_Modernisierung_Kosten_1.Text))
        VB_Allgemein.Modernisierungsempfehlungen(2).Kosten = CInt(Leer_als_Null(Text_Modernisierung_Kosten_2.Text))
        VB_Allgemein.Modernisierungsempfehlungen(3).Kosten = CInt(Leer_als_Null(Text_Modernisierung_Kosten_3.Text))
        VB_Allgemein.Modernisierungsempfehlungen(4).Kosten = CInt(Leer_als_Null(Text_Modernisierung_Kosten_4.Text))
        VB_Allgemein.Modernisierungsempfehlungen(5).Kosten = CInt(Leer_als_Null(Text_Modernisierung_Kosten_5.Text))
        VB_Allgemein.Modernisierungsempfehlungen(6).Kosten = CInt(Leer_als_Null(Text_Modernisierung_Kosten_6.Text))
        VB_Allgemein.Modernisierungsempfehlungen(7).Kosten = CInt(Leer_als_Null(Text_Modernisierung_Kosten_7.Text))
        VB_Allgemein.Modernisierungsempfehlungen(8).Kosten = CInt(Leer_als_Null(Text_Modernisierung_Kosten_8.Text))
        VB_Allgemein.Modernisierungsempfehlungen(9).Kosten = CInt(Leer_als_Null(Text_Modernisierung_Kosten_9.Text))
        VB_Allgemein.Modernisierungsempfehlungen(10).Kosten = CInt(Leer_als_Null(Text_Modernisierung_Kosten_10.Text))

        'Hausfoto und Unterschrift
        VB_Allgemein.Projektadressen.Objekt_Foto = Text_Hausfoto.Text
        ' The photo and signature paths are stored exactly as they appear in their text boxes,
        ' without Leerzeichen_entfernen.
        VB_Allgemein.Projektadressen.Bild_Unterschrift = Text_Unterschrift.Text

        'Datenschreiben
        Dim Datei As New Modul_INI(VB_Version.Datendatei)

        'Firmendaten
        Datei.Write("Firmendaten", "Name_1", VB_Konstante.Firmendaten.Name_1)
        ' Only company data and directories are written to the data file. The company fields this
        ' form does not edit, such as Telefon, Fax and Email, are written back with their current
        ' values.
        Datei.Write("Firmendaten", "Name_2", VB_Konstante.Firmendaten.Name_2)
        Datei.Write("Firmendaten", "Name_3", VB_Konstante.Firmendaten.Name_3)
        Datei.Write("Firmendaten", "Strasse", VB_Konstante.Firmendaten.Strasse)
        Datei.Write("Firmendaten", "PLZ", VB_Konstante.Firmendaten.PLZ)
        Datei.Write("Firmendaten", "Ort", VB_Konstante.Firmendaten.Ort)
        Datei.Write("Firmendaten", "Telefon", VB_Konstante.Firmendaten.Telefon)
        Datei.Write("Firmendaten", "Fax", VB_Konstante.Firmendaten.Fax)
        Datei.Write("Firmendaten", "Email", VB_Konstante.Firmendaten.Email)
        Datei.Write("Firmendaten", "Buerozeile", VB_Konstante.Firmendaten.Buerozeile)
        Datei.Write("Firmendaten", "dena", VB_Konstante.Firmendaten.dena)
        Datei.Write("Firmendaten", "Bafa", VB_Konstante.Firmendaten.Bafa)
        Datei.Write("Firmendaten", "Zugangskennung", VB_Konstante.Firmendaten.Zugangskennung)
        Datei.Write("Firmendaten", "Passwort", VB_Konstante.Firmendaten.Passwort)

        '########################################################################################################################################################
        'Verzeichnisse

        Datei.Write("Verzeichnisse", "Projekt_Laden", VB_Konstante.Verzeichnisse.Projekt_Laden)
        ' The directory entries are written unchanged from VB_Konstante.Verzeichnisse. This is the
        ' last write before Speichern_OK is set to True.
        Datei.Write("Verzeichnisse", "Projekt_Speichern", VB_Konstante.Verzeichnisse.Projekt_Speichern)
        Datei.Write("Verzeichnisse", "Bauteilaufbau_Laden", VB_Konstante.Verzeichnisse.Bauteilaufbau_Laden)
        Datei.Write("Verzeichnisse", "Bauteilaufbau_Speichern", VB_Konstante.Verzeichnisse.Bauteilaufbau_Speichern)
        Datei.Write("Verzeichnisse", "Anlagentechnik_Laden", VB_Konstante.Verzeichnisse.Anlagentechnik_Laden)
        Datei.Write("Verzeichnisse", "Anlagentechnik_Speichern", VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern)

        '########################################################################################################################################################

        Speichern_OK = True


    End Sub

    ''' <summary>
    ''' Lets the CSng and CInt conversions in Daten_speichern treat a blank box as zero. Any text
    ''' that is not blank is returned unchanged, untrimmed and unchecked.
    ''' </summary>
    Private Function Leer_als_Null(ByVal Eingabe As String) As String
        ' OrElse makes sure Trim is never called on Nothing. Text made only of spaces, such as "
        ' ", counts as blank and becomes "0".
        If Eingabe Is Nothing OrElse Eingabe.Trim = "" Then Return "0"
        Return Eingabe
    End Function

End Class
