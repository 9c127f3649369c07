Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.UltraWinToolbars
Imports C1.Win.C1FlexGrid
Imports Infragistics.Shared
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinTabbedMdi
Imports System.Resources

Partial Public Class Form_Projekt_4108_18599_WB_Drucken_EPass_2014
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first failure. A failure shows a
    ''' message, switches to the tab that holds the field and focuses it. Only when every check
    ''' passes does the Else branch copy all controls into VB_Allgemein and VB_Konstante, write the
    ''' firm and directory settings to the data file and set Speichern_OK. Button_OK_Click reads
    ''' that flag right after this call to decide whether the dialog closes.
    ''' </summary>
    Private Sub Daten_speichern()
        ' Cleared first so that a failed check, or any earlier successful save, cannot leave True
        ' behind. Button_OK_Click would otherwise close the dialog after a rejected input.
        Speichern_OK = False
        ' The ElseIf chain reports only one problem per click. The object fields on Tabs(1) come
        ' first, then the issuer fields on Tabs(2), and the Tabs(0) field last. So with both
        ' Bauvorhaben and Angaben_erhaeltlich empty, the user is sent to Bauvorhaben and meets the
        ' second error only on the next click.
        If Text_Bauvorhaben.Text = "" Then
            ' MsgBox is modal, so the tab switch and focus below happen only after the user
            ' dismisses the message.
            MsgBox("Bitte geben Sie ein Bauvorhaben ein.")
            TabControl.Tabs(1).Selected = True
            ' Select runs after the tab switch, because a control on a tab page that is not shown
            ' is not visible and cannot take focus.
            Text_Bauvorhaben.Select()
        ElseIf Text_Gebaeudeteil.Text = "" Or ((Text_Gebaeudeteil.Text.Length() < 5) Or (Text_Gebaeudeteil.Text.Length() > 60)) Then
            MsgBox("Bitte geben Sie ein Gebäudeteil an.(mindestens 5 Zeichen und maximal 60 Zeichen)")
            TabControl.Tabs(1).Selected = True
            Text_Gebaeudeteil.Select()
        ElseIf Text_Wesentliche_Energietraeger.Text = "" Or ((Text_Wesentliche_Energietraeger.Text.Length() < 2) Or (Text_Wesentliche_Energietraeger.Text.Length() > 40)) Then
            MsgBox("Bitte geben Sie die Wesentlichen Energieträger an.(mindestens 2 Zeichen und maximal 40 Zeichen)")
            TabControl.Tabs(1).Selected = True
            Text_Wesentliche_Energietraeger.Select()
        ElseIf Text_Erneuerbare_Energien.Text.Length() > 40 Then
            MsgBox("Die Angaben bei den Erneuerbaren Energien ist zu lang.(maximal 40 Zeichen)")
            TabControl.Tabs(1).Selected = True
            Text_Erneuerbare_Energien.Select()
        ElseIf Text_Erneuerbare_Energien_Anwendung.Text.Length() > 40 Then
            MsgBox("Die Angaben bei den Erneuerbaren Energien Anwendung ist zu lang.(maximal 40 Zeichen)")
            TabControl.Tabs(1).Selected = True
            Text_Erneuerbare_Energien_Anwendung.Select()
        ElseIf Text_ProjektNr.Text = "" Then
            MsgBox("Bitte geben Sie eine Projektnummer ein ein. Diese wird dringend für die Erstellung des Energieausweises benötigt.")
            TabControl.Tabs(1).Selected = True
            Text_ProjektNr.Select()
        ElseIf Text_Strasse.Text = "" Or Text_Strasse.Text.Length() > 60 Then
            MsgBox("Bitte geben Sie eine Straße ein.(maximal 60 Zeichen)")
            TabControl.Tabs(1).Selected = True
            Text_Strasse.Select()
        ElseIf Text_PLZ.Text = "" Or Text_PLZ.Text.Length > 5 Then
            MsgBox("Bitte geben Sie eine gültige PLZ ein. (maximal 5 Ziffern)")
            TabControl.Tabs(1).Selected = True
            Text_PLZ.Select()
        ElseIf Text_Ort.Text = "" Or Text_Ort.Text.Length() > 60 Then
            MsgBox("Bitte geben Sie einen Ort ein.(maximal 60 Zeichen)")
            TabControl.Tabs(1).Selected = True
            Text_Ort.Select()
        ElseIf Text_Firma_Name_1.Text = "" Or Text_Firma_Name_1.Text.Length() > 60 Then
            MsgBox("Bitte geben Sie eine Bürobezeichnung ein.(maximal 60 Zeichen)")
            TabControl.Tabs(2).Selected = True
            Text_Firma_Name_1.Select()
        ElseIf Text_Firma_Name_2.Text = "" Or Text_Firma_Name_2.Text.Length() > 40 Then
            MsgBox("Bitte geben Sie einen Vornamen ein.(maximal 40 Zeichen)")
            TabControl.Tabs(2).Selected = True
            Text_Firma_Name_2.Select()
        ElseIf Text_Firma_Name_3.Text = "" Or Text_Firma_Name_3.Text.Length() > 40 Then
            MsgBox("Bitte geben Sie einen Namen ein.(maximal 40 Zeichen)")
            TabControl.Tabs(2).Selected = True
            Text_Firma_Name_3.Select()
        ElseIf Text_Firma_Strasse.Text = "" Or Text_Firma_Strasse.Text.Length() > 40 Then
            MsgBox("Bitte geben Sie eine Straße ein.(maximal 40 Zeichen)")
            TabControl.Tabs(2).Selected = True
            Text_Firma_Strasse.Select()
        ElseIf Text_Firma_PLZ.Text = "" Or Text_Firma_PLZ.Text.Length > 5 Then
            MsgBox("Bitte geben Sie eine gültige PLZ ein. (maximal 5 Ziffern)")
            TabControl.Tabs(2).Selected = True
            Text_Firma_PLZ.Select()
        ElseIf Text_Firma_Ort.Text = "" Or Text_Firma_Ort.Text.Length() > 40 Then
            MsgBox("Bitte geben Sie einen Ort ein.(maximal 40 Zeichen)")
            TabControl.Tabs(2).Selected = True
            Text_Firma_Ort.Select()
        ElseIf Text_Zugangskennung.Text = "" Then
            MsgBox("Bitte geben Sie ihre Zugangskennen vom DIBt Registrierungsportal an.")
            TabControl.Tabs(2).Selected = True
            Text_Zugangskennung.Select()
        ElseIf Text_Passwort.Text = "" Then
            MsgBox("Bitte geben Sie ihr Passwort vom DIBt Registrierungsportal an.")
            TabControl.Tabs(2).Selected = True
            Text_Passwort.Select()
        ElseIf Text_Angaben_erhaeltlich.Text = "" Or ((Text_Angaben_erhaeltlich.Text.Length() < 5) Or (Text_Angaben_erhaeltlich.Text.Length() > 200)) Then
            MsgBox("Bitte geben Sie an, wo weitere Informationen erhältlich sind.(mindestens 5 Zeichen und maximal 200 Zeichen)")
            TabControl.Tabs(0).Selected = True
            Text_Angaben_erhaeltlich.Select()
        Else
            ' Nothing is written before this point, so a rejected click leaves the stored project
            ' and firm data exactly as they were.
            VB_Allgemein.Energieausweis.Registriernummer = Text_Registriernummer.Text
            ' Stores the ItemData key of the selected item, not its index or text. This mirrors
            ' the ItemData lookup in the Load handler, so reopening the dialog selects the same
            ' entry even if the list order changes.
            VB_Allgemein.Energieausweis.Randbedingung_Anlass = VB6.GetItemData(Combo_Anlass, Combo_Anlass.SelectedIndex)
            VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp_WB = VB6.GetItemData(Combo_Gebaeudetyp, Combo_Gebaeudetyp.SelectedIndex)
            ' For Gebäudetyp, Anbaugrad, Bundesland and the two age classes, the visible text is
            ' stored beside the key. Anlass, Datenerhebung and Lüftungskonzept keep only the key.
            VB_Allgemein.Energieausweis.Randbedingung_Gebaeudetyp_WB_Wert = Combo_Gebaeudetyp.Text
            VB_Allgemein.Energieausweis.Randbedingung_Anbaugrad = VB6.GetItemData(Combo_Anbaugrad, Combo_Anbaugrad.SelectedIndex)
            VB_Allgemein.Energieausweis.Randbedingung_Anbaugrad_Wert = Combo_Anbaugrad.Text
            VB_Allgemein.Energieausweis.Randbedingung_Datenerhebung = VB6.GetItemData(Combo_Datenerhebung, Combo_Datenerhebung.SelectedIndex)
            ' Both dates are copied as they are; no check here requires Gueltig_bis to lie after
            ' Ausstellungsdatum.
            VB_Allgemein.Energieausweis.Ausstellungsdatum = DateAktuell.Value
            VB_Allgemein.Energieausweis.Gueltig_bis = DateGueltig.Value
            VB_Allgemein.Energieausweis.Lueftungskonzept = VB6.GetItemData(Combo_Lueftungskonzept, Combo_Lueftungskonzept.SelectedIndex)
            VB_Allgemein.Energieausweis.Erneuerbare_Energien_Text = Text_Erneuerbare_Energien.Text
            VB_Allgemein.Energieausweis.Erneuerbare_Energien_Anwendung = Text_Erneuerbare_Energien_Anwendung.Text
            ' The check boxes are copied as Booleans; the Load handler sets them back through
            ' Checked, so they round-trip unchanged.
            VB_Allgemein.Energieausweis.Check_Kuehlung = Check_Kuehlung.Checked
            VB_Allgemein.Energieausweis.Check_Sommerlicher_WS = Check_Sommerlicher_WS.Checked
            VB_Allgemein.Energieausweis.Check_Weitere_Informationen = Check_Weitere_Informationen.Checked
            VB_Allgemein.Energieausweis.Check_Vereinfachte_Datenaufnahme = Check_Vereinfachte_Datenaufnahme.Checked
            VB_Allgemein.Energieausweis.Angaben_erhaeltlich = Text_Angaben_erhaeltlich.Text
            ' Project address fields go to VB_Allgemein.Projektadressen, while the certificate
            ' fields go to VB_Allgemein.Energieausweis. The Load handler reads them from the same
            ' two places.
            VB_Allgemein.Projektadressen.Bauvorhaben = Text_Bauvorhaben.Text
            VB_Allgemein.Projektadressen.ProjektNr = Text_ProjektNr.Text
            VB_Allgemein.Projektadressen.Objekt_Strasse = Text_Strasse.Text
            ' The house number is saved without any check, since no test in the chain above covers
            ' it.
            VB_Allgemein.Projektadressen.Objekt_Hausnummer = Text_Hausnummer.Text
            VB_Allgemein.Projektadressen.Objekt_PLZ = Text_PLZ.Text
            VB_Allgemein.Projektadressen.Objekt_Ort = Text_Ort.Text
            ' Key and text are taken from the same SelectedIndex, so they always describe the same
            ' list entry.
            VB_Allgemein.Projektadressen.Objekt_Bundesland = VB6.GetItemData(Combo_Bundesland, Combo_Bundesland.SelectedIndex)
            VB_Allgemein.Projektadressen.Objekt_Bundesland_Text = Combo_Bundesland.Text
            VB_Allgemein.Projektadressen.Objekt_Gebaeudeteil = Text_Gebaeudeteil.Text
            VB_Allgemein.Energieausweis.Wesentliche_Energietraeger = Text_Wesentliche_Energietraeger.Text
            VB_Allgemein.Projektadressen.Objekt_Bemerkung = Text_Bemerkung.Text
            ' Goes through Zahl_aus_Text, so text that is not numeric is saved as 0. The Load
            ' handler later shows that 0 in the year box.
            VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Gebaeude = Zahl_aus_Text(Text_Baujahr_Gebaeude.Text)
            VB_Allgemein.Energieausweis.Randbedingung_Baujahr_Anlage = Zahl_aus_Text(Text_Baujahr_Anlage.Text)
            ' The age classes are saved from their own combos and are not derived from the
            ' construction years above.
            VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude = VB6.GetItemData(Combo_Altersklasse_Gebaeude, Combo_Altersklasse_Gebaeude.SelectedIndex)
            VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Gebaeude_Text = Combo_Altersklasse_Gebaeude.Text
            VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage = VB6.GetItemData(Combo_Altersklasse_Anlage, Combo_Altersklasse_Anlage.SelectedIndex)
            VB_Allgemein.Energieausweis.Randbedingung_Altersklasse_Anlage_Text = Combo_Altersklasse_Anlage.Text
            ' Unlike the other numbers, this one is assigned straight from the text. Any
            ' conversion here is the implicit one that Option Strict Off allows, not
            ' Zahl_aus_Text.
            VB_Allgemein.Energieausweis.Randbedingung_Anzahl_Wohneinheiten = Text_Anzahl_Wohneinheiten.Text
            ' The issuer data goes into VB_Konstante.Firmendaten rather than the project, and the
            ' same values are written to the data file further down.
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
            ' The three EEWärmeG shares become 0 when their text is not numeric, through
            ' Zahl_aus_Text.
            VB_Allgemein.EEWaermeG.Energieausweis_Anteil_1 = Zahl_aus_Text(Text_EEWaermeG_Anteil_1.Text)
            VB_Allgemein.EEWaermeG.Energieausweis_Anteil_2 = Zahl_aus_Text(Text_EEWaermeG_Anteil_2.Text)
            VB_Allgemein.EEWaermeG.Energieausweis_Anteil_3 = Zahl_aus_Text(Text_EEWaermeG_Anteil_3.Text)
            VB_Allgemein.EEWaermeG.Energieausweis_verschaerft_nach_7_1_2 = Check_verschaerft_nach_EEWaermeG_7_1_2_eingehalten.Checked
            ' The tightening value and the two tightened limits below use the same conversion, so
            ' an empty box is stored as 0.
            VB_Allgemein.EEWaermeG.Energieausweis_verschaerft_nach_8 = Zahl_aus_Text(Text_verschaerft_nach_EEWaermeG_8.Text)
            VB_Allgemein.EEWaermeG.Energieausweis_PE_verschaerft = Zahl_aus_Text(Text_Primaerenergieanforderungswert_verschaerft.Text)
            VB_Allgemein.EEWaermeG.Energieausweis_HT_verschaerft = Zahl_aus_Text(Text_spezifischer_Transmissionsverlust_verschaerft.Text)
            ' All ten component keys are read before any Bauteile_Text is derived from them.
            VB_Allgemein.Modernisierungsempfehlungen(1).Bauteile = VB6.GetItemData(Auswahl_Modernisierung_Bauteil_1, Auswahl_Modernisierung_Bauteil_1.SelectedIndex)
            VB_Allgemein.Modernisierungsempfehlungen(2).Bauteile = VB6.GetItemData(Auswahl_Modernisierung_Bauteil_2, Auswahl_Modernisierung_Bauteil_2.SelectedIndex)
            VB_Allgemein.Modernisierungsempfehlungen(3).Bauteile = VB6.GetItemData(Auswahl_Modernisierung_Bauteil_3, Auswahl_Modernisierung_Bauteil_3.SelectedIndex)
            VB_Allgemein.Modernisierungsempfehlungen(4).Bauteile = VB6.GetItemData(Auswahl_Modernisierung_Bauteil_4, Auswahl_Modernisierung_Bauteil_4.SelectedIndex)
            VB_Allgemein.Modernisierungsempfehlungen(5).Bauteile = VB6.GetItemData(Auswahl_Modernisierung_Bauteil_5, Auswahl_Modernisierung_Bauteil_5.SelectedIndex)
            VB_Allgemein.Modernisierungsempfehlungen(6).Bauteile = VB6.GetItemData(Auswahl_Modernisierung_Bauteil_6, Auswahl_Modernisierung_Bauteil_6.SelectedIndex)
            VB_Allgemein.Modernisierungsempfehlungen(7).Bauteile = VB6.GetItemData(Auswahl_Modernisierung_Bauteil_7, Auswahl_Modernisierung_Bauteil_7.SelectedIndex)
            VB_Allgemein.Modernisierungsempfehlungen(8).Bauteile = VB6.GetItemData(Auswahl_Modernisierung_Bauteil_8, Auswahl_Modernisierung_Bauteil_8.SelectedIndex)
            VB_Allgemein.Modernisierungsempfehlungen(9).Bauteile = VB6.GetItemData(Auswahl_Modernisierung_Bauteil_9, Auswahl_Modernisierung_Bauteil_9.SelectedIndex)
            VB_Allgemein.Modernisierungsempfehlungen(10).Bauteile = VB6.GetItemData(Auswahl_Modernisierung_Bauteil_10, Auswahl_Modernisierung_Bauteil_10.SelectedIndex)
            ' Derives the text from the key just stored, so the key assignments above must run
            ' first. Swapping the two blocks would derive the text from the previous key.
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
            ' The measure descriptions are stored as free text, with no length or content check.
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
            ' The measure combos use ItemData keys in the same way as the component combos, and
            ' the Load handler restores them with Auswahl_Bauteil_setzen.
            VB_Allgemein.Modernisierungsempfehlungen(1).Durchfuehrung = VB6.GetItemData(Auswahl_Modernisierung_Massnahme_1, Auswahl_Modernisierung_Massnahme_1.SelectedIndex)
            VB_Allgemein.Modernisierungsempfehlungen(2).Durchfuehrung = VB6.GetItemData(Auswahl_Modernisierung_Massnahme_2, Auswahl_Modernisierung_Massnahme_2.SelectedIndex)
            VB_Allgemein.Modernisierungsempfehlungen(3).Durchfuehrung = VB6.GetItemData(Auswahl_Modernisierung_Massnahme_3, Auswahl_Modernisierung_Massnahme_3.SelectedIndex)
            VB_Allgemein.Modernisierungsempfehlungen(4).Durchfuehrung = VB6.GetItemData(Auswahl_Modernisierung_Massnahme_4, Auswahl_Modernisierung_Massnahme_4.SelectedIndex)
            VB_Allgemein.Modernisierungsempfehlungen(5).Durchfuehrung = VB6.GetItemData(Auswahl_Modernisierung_Massnahme_5, Auswahl_Modernisierung_Massnahme_5.SelectedIndex)
            VB_Allgemein.Modernisierungsempfehlungen(6).Durchfuehrung = VB6.GetItemData(Auswahl_Modernisierung_Massnahme_6, Auswahl_Modernisierung_Massnahme_6.SelectedIndex)
            VB_Allgemein.Modernisierungsempfehlungen(7).Durchfuehrung = VB6.GetItemData(Auswahl_Modernisierung_Massnahme_7, Auswahl_Modernisierung_Massnahme_7.SelectedIndex)
            VB_Allgemein.Modernisierungsempfehlungen(8).Durchfuehrung = VB6.GetItemData(Auswahl_Modernisierung_Massnahme_8, Auswahl_Modernisierung_Massnahme_8.SelectedIndex)
            VB_Allgemein.Modernisierungsempfehlungen(9).Durchfuehrung = VB6.GetItemData(Auswahl_Modernisierung_Massnahme_9, Auswahl_Modernisierung_Massnahme_9.SelectedIndex)
            VB_Allgemein.Modernisierungsempfehlungen(10).Durchfuehrung = VB6.GetItemData(Auswahl_Modernisierung_Massnahme_10, Auswahl_Modernisierung_Massnahme_10.SelectedIndex)
            ' Same ordering rule as for Bauteile_Text: each Durchfuehrung key must be stored
            ' before Auswahl_Massnahme_Text reads it.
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
            ' Payback periods and costs are stored as Single through Zahl_aus_Text. A cost of
            ' 12345678.9 keeps only about 7 significant digits and becomes 12345679.
            VB_Allgemein.Modernisierungsempfehlungen(1).Amortisierung = Zahl_aus_Text(Text_Modernisierung_Amortisation_1.Text)
            VB_Allgemein.Modernisierungsempfehlungen(2).Amortisierung = Zahl_aus_Text(Text_Modernisierung_Amortisation_2.Text)
            VB_Allgemein.Modernisierungsempfehlungen(3).Amortisierung = Zahl_aus_Text(Text_Modernisierung_Amortisation_3.Text)
            VB_Allgemein.Modernisierungsempfehlungen(4).Amortisierung = Zahl_aus_Text(Text_Modernisierung_Amortisation_4.Text)
            VB_Allgemein.Modernisierungsempfehlungen(5).Amortisierung = Zahl_aus_Text(Text_Modernisierung_Amortisation_5.Text)
            VB_Allgemein.Modernisierungsempfehlungen(6).Amortisierung = Zahl_aus_Text(Text_Modernisierung_Amortisation_6.Text)
            VB_Allgemein.Modernisierungsempfehlungen(7).Amortisierung = Zahl_aus_Text(Text_Modernisierung_Amortisation_7.Text)
            VB_Allgemein.Modernisierungsempfehlungen(8).Amortisierung = Zahl_aus_Text(Text_Modernisierung_Amortisation_8.Text)
            VB_Allgemein.Modernisierungsempfehlungen(9).Amortisierung = Zahl_aus_Text(Text_Modernisierung_Amortisation_9.Text)
            VB_Allgemein.Modernisierungsempfehlungen(10).Amortisierung = Zahl_aus_Text(Text_Modernisierung_Amortisation_10.Text)
            VB_Allgemein.Modernisierungsempfehlungen(1).Kosten = Zahl_aus_Text(Text_Modernisierung_Kosten_1.Text)
            VB_Allgemein.Modernisierungsempfehlungen(2).Kosten = Zahl_aus_Text(Text_Modernisierung_Kosten_2.Text)
            VB_Allgemein.Modernisierungsempfehlungen(3).Kosten = Zahl_aus_Text(Text_Modernisierung_Kosten_3.Text)
            VB_Allgemein.Modernisierungsempfehlungen(4).Kosten = Zahl_aus_Text(Text_Modernisierung_Kosten_4.Text)
            VB_Allgemein.Modernisierungsempfehlungen(5).Kosten = Zahl_aus_Text(Text_Modernisierung_Kosten_5.Text)
            VB_Allgemein.Modernisierungsempfehlungen(6).Kosten = Zahl_aus_Text(Text_Modernisierung_Kosten_6.Text)
            VB_Allgemein.Modernisierungsempfehlungen(7).Kosten = Zahl_aus_Text(Text_Modernisierung_Kosten_7.Text)
            VB_Allgemein.Modernisierungsempfehlungen(8).Kosten = Zahl_aus_Text(Text_Modernisierung_Kosten_8.Text)
            VB_Allgemein.Modernisierungsempfehlungen(9).Kosten = Zahl_aus_Text(Text_Modernisierung_Kosten_9.Text)
            VB_Allgemein.Modernisierungsempfehlungen(10).Kosten = Zahl_aus_Text(Text_Modernisierung_Kosten_10.Text)
            ' The photo and the signature are saved as whatever text the two boxes hold; nothing
            ' here checks that text.
            VB_Allgemein.Projektadressen.Objekt_Foto = Text_Hausfoto.Text
            VB_Allgemein.Projektadressen.Bild_Unterschrift = Text_Unterschrift.Text
            ' The data file named by VB_Version.Datendatei receives the firm data and the
            ' directory settings. Each Write passes a section name, a key and the current
            ' in-memory value.
            Dim Ini As New Modul_INI(VB_Version.Datendatei)
            Ini.Write("Firmendaten", "Name_1", VB_Konstante.Firmendaten.Name_1)
            Ini.Write("Firmendaten", "Name_2", VB_Konstante.Firmendaten.Name_2)
            Ini.Write("Firmendaten", "Name_3", VB_Konstante.Firmendaten.Name_3)
            Ini.Write("Firmendaten", "Strasse", VB_Konstante.Firmendaten.Strasse)
            Ini.Write("Firmendaten", "PLZ", VB_Konstante.Firmendaten.PLZ)
            Ini.Write("Firmendaten", "Ort", VB_Konstante.Firmendaten.Ort)
            ' Telefon, Fax, Email, Buerozeile, dena and Bafa are not edited on this form. Their
            ' current in-memory values are written back unchanged beside the edited fields.
            Ini.Write("Firmendaten", "Telefon", VB_Konstante.Firmendaten.Telefon)
            Ini.Write("Firmendaten", "Fax", VB_Konstante.Firmendaten.Fax)
            Ini.Write("Firmendaten", "Email", VB_Konstante.Firmendaten.Email)
            Ini.Write("Firmendaten", "Buerozeile", VB_Konstante.Firmendaten.Buerozeile)
            Ini.Write("Firmendaten", "dena", VB_Konstante.Firmendaten.dena)
            Ini.Write("Firmendaten", "Bafa", VB_Konstante.Firmendaten.Bafa)
            Ini.Write("Firmendaten", "Zugangskennung", VB_Konstante.Firmendaten.Zugangskennung)
            Ini.Write("Firmendaten", "Passwort", VB_Konstante.Firmendaten.Passwort)
            ' This form never changes the directory settings either. They are written so that the
            ' Verzeichnisse section holds the in-memory values.
            Ini.Write("Verzeichnisse", "Projekt_Laden", VB_Konstante.Verzeichnisse.Projekt_Laden)
            Ini.Write("Verzeichnisse", "Projekt_Speichern", VB_Konstante.Verzeichnisse.Projekt_Speichern)
            Ini.Write("Verzeichnisse", "Bauteilaufbau_Laden", VB_Konstante.Verzeichnisse.Bauteilaufbau_Laden)
            Ini.Write("Verzeichnisse", "Bauteilaufbau_Speichern", VB_Konstante.Verzeichnisse.Bauteilaufbau_Speichern)
            Ini.Write("Verzeichnisse", "Anlagentechnik_Laden", VB_Konstante.Verzeichnisse.Anlagentechnik_Laden)
            Ini.Write("Verzeichnisse", "Anlagentechnik_Speichern", VB_Konstante.Verzeichnisse.Anlagentechnik_Speichern)
            ' Set last, so the flag is True only after every assignment and every Ini.Write has
            ' returned without an exception.
            Speichern_OK = True
        End If
    End Sub

    ''' <summary>
    ''' Converts a text box entry to Single for storage, falling back to 0 for text it cannot read
    ''' as a number.
    ''' </summary>
    Private Function Zahl_aus_Text(ByVal Wert As String) As Single
        ' IsNumeric and CSng both follow the current culture, so in a German locale "12,5" gives
        ' 12.5. "abc" and "" both give 0.
        If IsNumeric(Wert) Then Return CSng(Wert)
        ' A blank field and a typed 0 both end up as 0, so the stored value cannot tell them
        ' apart.
        Return 0
    End Function

End Class
