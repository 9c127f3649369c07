Partial Class Form_Projekt_4108_18599_WB_Drucken_EPass_2020
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Tab_Energetische_Daten As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab_Projektdaten As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab_Firmendaten As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab_EE_bis_2023 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab_EE_ab_2024 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab_Modernisierung As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab_Bilddateien As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab_Energieausweis_bis_2024 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab_Energieausweis_2025 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.Label_Modernisierung_Nr = New System.Windows.Forms.Label()
        Me.Text_Modernisierung_Amortisation_1 = New System.Windows.Forms.NumericUpDown()
        Me.Text_Modernisierung_Massnahmenbeschreibung_1 = New System.Windows.Forms.TextBox()
        Me.Button_LOG_Ordner_oeffnen = New System.Windows.Forms.Button()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Bilddateien_2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Unterschrift = New System.Windows.Forms.TextBox()
        Me.Button_Unterschrift_Loeschen = New System.Windows.Forms.Button()
        Me.Button_Unterschrift_Laden = New System.Windows.Forms.Button()
        Me.Picture_Unterschrift = New System.Windows.Forms.PictureBox()
        Me.Group_Bilddateien_1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Hausfoto = New System.Windows.Forms.TextBox()
        Me.Button_Bild_Loeschen = New System.Windows.Forms.Button()
        Me.Button_Bild_Laden = New System.Windows.Forms.Button()
        Me.Picture_Hausfoto = New System.Windows.Forms.PictureBox()
        Me.TabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Zugangsdaten = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Text_Zugangskennung = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Text_Passwort = New System.Windows.Forms.TextBox()
        Me.Group_Firmendaten = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_F_Name_3 = New System.Windows.Forms.Label()
        Me.Text_Firma_Name_3 = New System.Windows.Forms.TextBox()
        Me.Text_Firma_PLZ = New System.Windows.Forms.TextBox()
        Me.Label_F_Strasse = New System.Windows.Forms.Label()
        Me.Label_F_PLZ = New System.Windows.Forms.Label()
        Me.Text_Firma_Strasse = New System.Windows.Forms.TextBox()
        Me.Text_Firma_Ort = New System.Windows.Forms.TextBox()
        Me.Label_F_Ort = New System.Windows.Forms.Label()
        Me.Label_F_Name_1 = New System.Windows.Forms.Label()
        Me.Text_Firma_Name_1 = New System.Windows.Forms.TextBox()
        Me.Label_F_Name_2 = New System.Windows.Forms.Label()
        Me.Text_Firma_Name_2 = New System.Windows.Forms.TextBox()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Projektdaten = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_PLZ = New System.Windows.Forms.MaskedTextBox()
        Me.Text_ProjektNr = New System.Windows.Forms.NumericUpDown()
        Me.Button_Energieträger_Heizung_Vorschlag = New System.Windows.Forms.Button()
        Me.Text_Wesentliche_Energietraeger_Heizung = New System.Windows.Forms.TextBox()
        Me.Label_Energietraeger_Heizung = New System.Windows.Forms.Label()
        Me.Label_Altersklasse_Anlage = New System.Windows.Forms.Label()
        Me.Combo_Altersklasse_Anlage = New System.Windows.Forms.ComboBox()
        Me.Label_Altersklasse_Gebaeude = New System.Windows.Forms.Label()
        Me.Combo_Altersklasse_Gebaeude = New System.Windows.Forms.ComboBox()
        Me.Label_Bundesland = New System.Windows.Forms.Label()
        Me.Combo_Bundesland = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text_Hausnummer = New System.Windows.Forms.TextBox()
        Me.Text_Anzahl_Wohneinheiten = New System.Windows.Forms.NumericUpDown()
        Me.Text_Baujahr_Anlage = New System.Windows.Forms.NumericUpDown()
        Me.Text_Baujahr_Gebaeude = New System.Windows.Forms.NumericUpDown()
        Me.Label_Baujahr_Gebaeude = New System.Windows.Forms.Label()
        Me.Label_Baujahr_Anlage = New System.Windows.Forms.Label()
        Me.Label_Anzahl_Wohneinheiten = New System.Windows.Forms.Label()
        Me.Text_Bemerkung = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label_Strasse = New System.Windows.Forms.Label()
        Me.Label_PLZ = New System.Windows.Forms.Label()
        Me.Text_Strasse = New System.Windows.Forms.TextBox()
        Me.Text_Ort = New System.Windows.Forms.TextBox()
        Me.Label_Ort = New System.Windows.Forms.Label()
        Me.Label_Bauvorhaben = New System.Windows.Forms.Label()
        Me.Text_Bauvorhaben = New System.Windows.Forms.TextBox()
        Me.Label_ProjektNr = New System.Windows.Forms.Label()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Energieausweis = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Registriernummer = New System.Windows.Forms.MaskedTextBox()
        Me.Check_Vereinfachte_Datenaufnahme = New System.Windows.Forms.CheckBox()
        Me.Label_Anbaugrad = New System.Windows.Forms.Label()
        Me.Combo_Anbaugrad = New System.Windows.Forms.ComboBox()
        Me.Label_Gebaeudetyp = New System.Windows.Forms.Label()
        Me.Combo_Gebaeudetyp = New System.Windows.Forms.ComboBox()
        Me.Text_Angaben_erhaeltlich = New System.Windows.Forms.TextBox()
        Me.Label_Bemerkung = New System.Windows.Forms.Label()
        Me.Text_Erneuerbare_Energien_Anwendung = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_Lueftungskonzept = New System.Windows.Forms.Label()
        Me.Combo_Lueftungskonzept = New System.Windows.Forms.ComboBox()
        Me.Label_Registriernummer = New System.Windows.Forms.Label()
        Me.Check_Weitere_Informationen = New System.Windows.Forms.CheckBox()
        Me.Text_Erneuerbare_Energien = New System.Windows.Forms.TextBox()
        Me.Label_Erneuerbare_Energien = New System.Windows.Forms.Label()
        Me.Label_Ausstelldatum = New System.Windows.Forms.Label()
        Me.DateAktuell = New System.Windows.Forms.DateTimePicker()
        Me.Label_Anlass = New System.Windows.Forms.Label()
        Me.Combo_Anlass = New System.Windows.Forms.ComboBox()
        Me.Label_Datenerhebung = New System.Windows.Forms.Label()
        Me.Combo_Datenerhebung = New System.Windows.Forms.ComboBox()
        Me.Check_Sommerlicher_WS = New System.Windows.Forms.CheckBox()
        Me.Label_Gueltig_bis = New System.Windows.Forms.Label()
        Me.DateGueltig = New System.Windows.Forms.DateTimePicker()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_EEWaermeG_bis_2023_2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Anforderung_nach_GEG_16_unterschritten = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Check_verschaerft_nach_GEG_45_eingehalten = New System.Windows.Forms.CheckBox()
        Me.Label_EEWaermeG_2 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.Button_Energieausweis_erzeugen = New System.Windows.Forms.Button()
        Me.Button_Vorschau_Energieausweis_erzeugen = New System.Windows.Forms.Button()
        Me.Button_Ausgabeordner_oeffnen = New System.Windows.Forms.Button()
        Me.Group_Klima = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Gebaudeteil = New System.Windows.Forms.Label()
        Me.Combo_Gebaudeteil = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Button_Energieträger_Warmwasser_Vorschlag = New System.Windows.Forms.Button()
        Me.Text_Wesentliche_Energietraeger_Warmwasser = New System.Windows.Forms.TextBox()
        Me.Label_Energietraeger_Wamwasser = New System.Windows.Forms.Label()
        Me.Check_Quartierregelung = New System.Windows.Forms.CheckBox()
        Me.Check_Innovationsklausel = New System.Windows.Forms.CheckBox()
        Me.Label_faelligkeit_Inspektion = New System.Windows.Forms.Label()
        Me.Date_faelligkeit_Inspektion = New System.Windows.Forms.DateTimePicker()
        Me.Label_Klimaanlage = New System.Windows.Forms.Label()
        Me.Combo_Klimaanlage = New System.Windows.Forms.ComboBox()
        Me.Check_keine_inspektionspflichtige_Anlage = New System.Windows.Forms.CheckBox()
        Me.Check_Kuehlungsart_gelieferte_Kaelte = New System.Windows.Forms.CheckBox()
        Me.Check_Kuehlungsart_Strom = New System.Windows.Forms.CheckBox()
        Me.Check_Kuehlungsart_Waerme = New System.Windows.Forms.CheckBox()
        Me.Check_Kuehlungsart_passive_kuehlung = New System.Windows.Forms.CheckBox()
        Me.Text_Anzahl_Klimaanlagen = New System.Windows.Forms.NumericUpDown()
        Me.Label_anzahl_Klimaanlagen = New System.Windows.Forms.Label()
        Me.Text_verschaerft_nach_GEG_34 = New System.Windows.Forms.NumericUpDown()
        Me.Text_EE_Pflichterfuellung_2 = New System.Windows.Forms.NumericUpDown()
        Me.Text_EE_Deckungsanteil_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Text_EE_Pflichterfuellung_1 = New System.Windows.Forms.NumericUpDown()
        Me.Text_EE_Deckungsanteil_1 = New System.Windows.Forms.NumericUpDown()
        Me.Combo_EE_Art_2 = New System.Windows.Forms.ComboBox()
        Me.Combo_EE_Art_1 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Check_verschaerft_nach_GEG_34_nicht_eingehalten = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Energieausweis_erstellen = New Infragistics.Win.Misc.UltraGroupBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_EEWaermeG_ab_2024_1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Button_EE_ab_2024_Erfuellung_Berechnung_Liste = New System.Windows.Forms.Button()
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Energieausweis_2025_erstellen = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Button_Registriernummer_2025 = New System.Windows.Forms.Button()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Button_Vorschau_Energieausweis_erzeugen_2025 = New System.Windows.Forms.Button()
        Me.Button_Ausgabeordner_oeffnen_2025 = New System.Windows.Forms.Button()
        Me.Button_Energieausweis_erzeugen_2025 = New System.Windows.Forms.Button()
        Me.Check_Registriernummer_Laden = New System.Windows.Forms.CheckBox()
        Me.Box_Ergebnisprotokoll = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Browser_Ergebnisprotokoll = New System.Windows.Forms.WebBrowser()
        Me.Button_Box_Ergebnisprotokoll = New System.Windows.Forms.Button()
        Me.Auswahl_Modernisierung_Massnahme_10 = New System.Windows.Forms.ComboBox()
        Me.Text_Modernisierung_Kosten_10 = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Auswahl_Modernisierung_Bauteil_10 = New System.Windows.Forms.ComboBox()
        Me.Text_Modernisierung_Amortisation_10 = New System.Windows.Forms.NumericUpDown()
        Me.Text_Modernisierung_Massnahmenbeschreibung_10 = New System.Windows.Forms.TextBox()
        Me.Auswahl_Modernisierung_Massnahme_9 = New System.Windows.Forms.ComboBox()
        Me.Text_Modernisierung_Kosten_9 = New System.Windows.Forms.NumericUpDown()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Auswahl_Modernisierung_Bauteil_9 = New System.Windows.Forms.ComboBox()
        Me.Text_Modernisierung_Amortisation_9 = New System.Windows.Forms.NumericUpDown()
        Me.Text_Modernisierung_Massnahmenbeschreibung_9 = New System.Windows.Forms.TextBox()
        Me.Auswahl_Modernisierung_Massnahme_8 = New System.Windows.Forms.ComboBox()
        Me.Text_Modernisierung_Kosten_8 = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Auswahl_Modernisierung_Bauteil_8 = New System.Windows.Forms.ComboBox()
        Me.Text_Modernisierung_Amortisation_8 = New System.Windows.Forms.NumericUpDown()
        Me.Group_EEWaermeG_bis_2023_1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_EEWaermeG_1 = New System.Windows.Forms.Label()
        Me.Text_Modernisierung_Massnahmenbeschreibung_8 = New System.Windows.Forms.TextBox()
        Me.Group_Modernisierungsempfehlungen = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Modernisierung_Massnahme_7 = New System.Windows.Forms.ComboBox()
        Me.Text_Modernisierung_Kosten_7 = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Auswahl_Modernisierung_Bauteil_7 = New System.Windows.Forms.ComboBox()
        Me.Text_Modernisierung_Amortisation_7 = New System.Windows.Forms.NumericUpDown()
        Me.Text_Modernisierung_Massnahmenbeschreibung_7 = New System.Windows.Forms.TextBox()
        Me.Auswahl_Modernisierung_Massnahme_6 = New System.Windows.Forms.ComboBox()
        Me.Text_Modernisierung_Kosten_6 = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Auswahl_Modernisierung_Bauteil_6 = New System.Windows.Forms.ComboBox()
        Me.Text_Modernisierung_Amortisation_6 = New System.Windows.Forms.NumericUpDown()
        Me.Text_Modernisierung_Massnahmenbeschreibung_6 = New System.Windows.Forms.TextBox()
        Me.Auswahl_Modernisierung_Massnahme_5 = New System.Windows.Forms.ComboBox()
        Me.Text_Modernisierung_Kosten_5 = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Auswahl_Modernisierung_Bauteil_5 = New System.Windows.Forms.ComboBox()
        Me.Text_Modernisierung_Amortisation_5 = New System.Windows.Forms.NumericUpDown()
        Me.Text_Modernisierung_Massnahmenbeschreibung_5 = New System.Windows.Forms.TextBox()
        Me.Auswahl_Modernisierung_Massnahme_4 = New System.Windows.Forms.ComboBox()
        Me.Text_Modernisierung_Kosten_4 = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Auswahl_Modernisierung_Bauteil_4 = New System.Windows.Forms.ComboBox()
        Me.Text_Modernisierung_Amortisation_4 = New System.Windows.Forms.NumericUpDown()
        Me.Text_Modernisierung_Massnahmenbeschreibung_4 = New System.Windows.Forms.TextBox()
        Me.Auswahl_Modernisierung_Massnahme_3 = New System.Windows.Forms.ComboBox()
        Me.Text_Modernisierung_Kosten_3 = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Auswahl_Modernisierung_Bauteil_3 = New System.Windows.Forms.ComboBox()
        Me.Text_Modernisierung_Amortisation_3 = New System.Windows.Forms.NumericUpDown()
        Me.Text_Modernisierung_Massnahmenbeschreibung_3 = New System.Windows.Forms.TextBox()
        Me.Auswahl_Modernisierung_Massnahme_2 = New System.Windows.Forms.ComboBox()
        Me.Text_Modernisierung_Kosten_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Auswahl_Modernisierung_Bauteil_2 = New System.Windows.Forms.ComboBox()
        Me.Text_Modernisierung_Amortisation_2 = New System.Windows.Forms.NumericUpDown()
        Me.Text_Modernisierung_Massnahmenbeschreibung_2 = New System.Windows.Forms.TextBox()
        Me.Label_Modernisierung_Durchfuehrung = New System.Windows.Forms.Label()
        Me.Label_Modernisierung_Kosten = New System.Windows.Forms.Label()
        Me.Label_Modernisierung_Amortisationszeit = New System.Windows.Forms.Label()
        Me.Auswahl_Modernisierung_Massnahme_1 = New System.Windows.Forms.ComboBox()
        Me.Label_Modernisierung_Massnahmebeschreibung = New System.Windows.Forms.Label()
        Me.Text_Modernisierung_Kosten_1 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Modernisierung_Nr_1 = New System.Windows.Forms.Label()
        Me.Label_Modernisierung_Bauteile = New System.Windows.Forms.Label()
        Me.Auswahl_Modernisierung_Bauteil_1 = New System.Windows.Forms.ComboBox()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        ' TabControl
        Me.TabControl.Controls.Add(Me.UltraTabPageControl5)
        Me.TabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl4)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl2)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl3)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl6)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl7)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl8)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl9)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.Location = New System.Drawing.Point(12, 88)
        Me.TabControl.Size = New System.Drawing.Size(888, 640)
        Me.TabControl.TabStop = False
        Me.TabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Tab_Energetische_Daten.Key = "Energetische_Daten"
        Tab_Energetische_Daten.TabPage = Me.UltraTabPageControl2
        Tab_Energetische_Daten.Text = "Energetische Daten"
        Tab_Projektdaten.Key = "Projekt_Daten"
        Tab_Projektdaten.TabPage = Me.UltraTabPageControl4
        Tab_Projektdaten.Text = "Projektdaten"
        Tab_Firmendaten.Key = "Firmen_Daten"
        Tab_Firmendaten.TabPage = Me.UltraTabPageControl1
        Tab_Firmendaten.Text = "Firmendaten"
        Tab_EE_bis_2023.Key = "EE_bis_2023"
        Tab_EE_bis_2023.TabPage = Me.UltraTabPageControl3
        Tab_EE_bis_2023.Text = "Erneuerbare Energien"
        Tab_EE_ab_2024.Key = "EE_ab_2024"
        Tab_EE_ab_2024.TabPage = Me.UltraTabPageControl8
        Tab_EE_ab_2024.Text = "Erneuerbare Energien"
        Tab_Modernisierung.Key = "Modernisierung"
        Tab_Modernisierung.TabPage = Me.UltraTabPageControl5
        Tab_Modernisierung.Text = "Modernisierungsempfehlungen"
        Tab_Bilddateien.Key = "Bilddateien"
        Tab_Bilddateien.TabPage = Me.UltraTabPageControl6
        Tab_Bilddateien.Text = "Bilddateien"
        Tab_Energieausweis_bis_2024.Key = "Energieausweis_bis_2024"
        Tab_Energieausweis_bis_2024.TabPage = Me.UltraTabPageControl7
        Tab_Energieausweis_bis_2024.Text = "Energieausweis erstellen"
        Tab_Energieausweis_2025.Key = "Energieausweis_2025"
        Tab_Energieausweis_2025.TabPage = Me.UltraTabPageControl9
        Tab_Energieausweis_2025.Text = "Energieausweis erstellen"
        Me.TabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab_Energetische_Daten, Tab_Projektdaten, Tab_Firmendaten, Tab_EE_bis_2023, Tab_EE_ab_2024, Tab_Modernisierung, Tab_Bilddateien, Tab_Energieausweis_bis_2024, Tab_Energieausweis_2025})
        ' UltraTabPageControl5
        Me.UltraTabPageControl5.Controls.Add(Me.Group_Modernisierungsempfehlungen)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(866, 434)
        ' Group_Modernisierungsempfehlungen
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Label_Modernisierung_Nr)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Amortisation_1)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Massnahmenbeschreibung_1)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Auswahl_Modernisierung_Massnahme_10)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Kosten_10)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Label20)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Auswahl_Modernisierung_Bauteil_10)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Amortisation_10)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Massnahmenbeschreibung_10)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Auswahl_Modernisierung_Massnahme_9)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Kosten_9)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Label19)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Auswahl_Modernisierung_Bauteil_9)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Amortisation_9)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Massnahmenbeschreibung_9)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Auswahl_Modernisierung_Massnahme_8)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Kosten_8)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Label18)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Auswahl_Modernisierung_Bauteil_8)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Amortisation_8)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Massnahmenbeschreibung_8)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Auswahl_Modernisierung_Massnahme_7)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Kosten_7)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Label17)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Auswahl_Modernisierung_Bauteil_7)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Amortisation_7)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Massnahmenbeschreibung_7)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Auswahl_Modernisierung_Massnahme_6)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Kosten_6)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Label16)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Auswahl_Modernisierung_Bauteil_6)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Amortisation_6)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Massnahmenbeschreibung_6)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Auswahl_Modernisierung_Massnahme_5)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Kosten_5)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Label8)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Auswahl_Modernisierung_Bauteil_5)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Amortisation_5)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Massnahmenbeschreibung_5)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Auswahl_Modernisierung_Massnahme_4)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Kosten_4)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Label6)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Auswahl_Modernisierung_Bauteil_4)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Amortisation_4)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Massnahmenbeschreibung_4)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Auswahl_Modernisierung_Massnahme_3)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Kosten_3)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Label5)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Auswahl_Modernisierung_Bauteil_3)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Amortisation_3)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Massnahmenbeschreibung_3)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Auswahl_Modernisierung_Massnahme_2)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Kosten_2)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Label4)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Auswahl_Modernisierung_Bauteil_2)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Amortisation_2)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Massnahmenbeschreibung_2)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Label_Modernisierung_Durchfuehrung)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Label_Modernisierung_Kosten)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Label_Modernisierung_Amortisationszeit)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Auswahl_Modernisierung_Massnahme_1)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Label_Modernisierung_Massnahmebeschreibung)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Text_Modernisierung_Kosten_1)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Label_Modernisierung_Nr_1)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Label_Modernisierung_Bauteile)
        Me.Group_Modernisierungsempfehlungen.Controls.Add(Me.Auswahl_Modernisierung_Bauteil_1)
        Me.Group_Modernisierungsempfehlungen.Name = "Group_Modernisierungsempfehlungen"
        Me.Group_Modernisierungsempfehlungen.Location = New System.Drawing.Point(0, 0)
        Me.Group_Modernisierungsempfehlungen.Size = New System.Drawing.Size(866, 434)
        Me.Group_Modernisierungsempfehlungen.Text = "Modernisierungsempfehlungen"
        Me.Label_Modernisierung_Nr.Name = "Label_Modernisierung_Nr"
        Me.Label_Modernisierung_Nr.Location = New System.Drawing.Point(22, 28)
        Me.Label_Modernisierung_Nr.Size = New System.Drawing.Size(29, 16)
        Me.Label_Modernisierung_Nr.Text = "Nr."
        Me.Text_Modernisierung_Amortisation_1.Name = "Text_Modernisierung_Amortisation_1"
        Me.Text_Modernisierung_Amortisation_1.Location = New System.Drawing.Point(673, 54)
        Me.Text_Modernisierung_Amortisation_1.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_Modernisierung_Amortisation_1.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Massnahmenbeschreibung_1.Name = "Text_Modernisierung_Massnahmenbeschreibung_1"
        Me.Text_Modernisierung_Massnahmenbeschreibung_1.Location = New System.Drawing.Point(243, 53)
        Me.Text_Modernisierung_Massnahmenbeschreibung_1.MaxLength = 100
        Me.Text_Modernisierung_Massnahmenbeschreibung_1.Size = New System.Drawing.Size(272, 20)
        Me.Auswahl_Modernisierung_Massnahme_10.Name = "Auswahl_Modernisierung_Massnahme_10"
        Me.Auswahl_Modernisierung_Massnahme_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Massnahme_10.Location = New System.Drawing.Point(521, 296)
        Me.Auswahl_Modernisierung_Massnahme_10.Size = New System.Drawing.Size(146, 21)
        Me.Text_Modernisierung_Kosten_10.Name = "Text_Modernisierung_Kosten_10"
        Me.Text_Modernisierung_Kosten_10.Location = New System.Drawing.Point(767, 297)
        Me.Text_Modernisierung_Kosten_10.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Modernisierung_Kosten_10.Size = New System.Drawing.Size(88, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Location = New System.Drawing.Point(17, 299)
        Me.Label20.Size = New System.Drawing.Size(29, 16)
        Me.Label20.Text = "10."
        Me.Auswahl_Modernisierung_Bauteil_10.Name = "Auswahl_Modernisierung_Bauteil_10"
        Me.Auswahl_Modernisierung_Bauteil_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Bauteil_10.Location = New System.Drawing.Point(49, 296)
        Me.Auswahl_Modernisierung_Bauteil_10.Size = New System.Drawing.Size(188, 21)
        Me.Text_Modernisierung_Amortisation_10.Name = "Text_Modernisierung_Amortisation_10"
        Me.Text_Modernisierung_Amortisation_10.Location = New System.Drawing.Point(673, 297)
        Me.Text_Modernisierung_Amortisation_10.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_Modernisierung_Amortisation_10.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Massnahmenbeschreibung_10.Name = "Text_Modernisierung_Massnahmenbeschreibung_10"
        Me.Text_Modernisierung_Massnahmenbeschreibung_10.Location = New System.Drawing.Point(243, 296)
        Me.Text_Modernisierung_Massnahmenbeschreibung_10.MaxLength = 100
        Me.Text_Modernisierung_Massnahmenbeschreibung_10.Size = New System.Drawing.Size(272, 20)
        Me.Auswahl_Modernisierung_Massnahme_9.Name = "Auswahl_Modernisierung_Massnahme_9"
        Me.Auswahl_Modernisierung_Massnahme_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Massnahme_9.Location = New System.Drawing.Point(521, 269)
        Me.Auswahl_Modernisierung_Massnahme_9.Size = New System.Drawing.Size(146, 21)
        Me.Text_Modernisierung_Kosten_9.Name = "Text_Modernisierung_Kosten_9"
        Me.Text_Modernisierung_Kosten_9.Location = New System.Drawing.Point(767, 270)
        Me.Text_Modernisierung_Kosten_9.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Modernisierung_Kosten_9.Size = New System.Drawing.Size(88, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Location = New System.Drawing.Point(17, 272)
        Me.Label19.Size = New System.Drawing.Size(29, 16)
        Me.Label19.Text = "9."
        Me.Auswahl_Modernisierung_Bauteil_9.Name = "Auswahl_Modernisierung_Bauteil_9"
        Me.Auswahl_Modernisierung_Bauteil_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Bauteil_9.Location = New System.Drawing.Point(49, 269)
        Me.Auswahl_Modernisierung_Bauteil_9.Size = New System.Drawing.Size(188, 21)
        Me.Text_Modernisierung_Amortisation_9.Name = "Text_Modernisierung_Amortisation_9"
        Me.Text_Modernisierung_Amortisation_9.Location = New System.Drawing.Point(673, 270)
        Me.Text_Modernisierung_Amortisation_9.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_Modernisierung_Amortisation_9.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Massnahmenbeschreibung_9.Name = "Text_Modernisierung_Massnahmenbeschreibung_9"
        Me.Text_Modernisierung_Massnahmenbeschreibung_9.Location = New System.Drawing.Point(243, 269)
        Me.Text_Modernisierung_Massnahmenbeschreibung_9.MaxLength = 100
        Me.Text_Modernisierung_Massnahmenbeschreibung_9.Size = New System.Drawing.Size(272, 20)
        Me.Auswahl_Modernisierung_Massnahme_8.Name = "Auswahl_Modernisierung_Massnahme_8"
        Me.Auswahl_Modernisierung_Massnahme_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Massnahme_8.Location = New System.Drawing.Point(521, 242)
        Me.Auswahl_Modernisierung_Massnahme_8.Size = New System.Drawing.Size(146, 21)
        Me.Text_Modernisierung_Kosten_8.Name = "Text_Modernisierung_Kosten_8"
        Me.Text_Modernisierung_Kosten_8.Location = New System.Drawing.Point(767, 243)
        Me.Text_Modernisierung_Kosten_8.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Modernisierung_Kosten_8.Size = New System.Drawing.Size(88, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Location = New System.Drawing.Point(17, 245)
        Me.Label18.Size = New System.Drawing.Size(29, 16)
        Me.Label18.Text = "8."
        Me.Auswahl_Modernisierung_Bauteil_8.Name = "Auswahl_Modernisierung_Bauteil_8"
        Me.Auswahl_Modernisierung_Bauteil_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Bauteil_8.Location = New System.Drawing.Point(49, 242)
        Me.Auswahl_Modernisierung_Bauteil_8.Size = New System.Drawing.Size(188, 21)
        Me.Text_Modernisierung_Amortisation_8.Name = "Text_Modernisierung_Amortisation_8"
        Me.Text_Modernisierung_Amortisation_8.Location = New System.Drawing.Point(673, 243)
        Me.Text_Modernisierung_Amortisation_8.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_Modernisierung_Amortisation_8.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Massnahmenbeschreibung_8.Name = "Text_Modernisierung_Massnahmenbeschreibung_8"
        Me.Text_Modernisierung_Massnahmenbeschreibung_8.Location = New System.Drawing.Point(243, 242)
        Me.Text_Modernisierung_Massnahmenbeschreibung_8.MaxLength = 100
        Me.Text_Modernisierung_Massnahmenbeschreibung_8.Size = New System.Drawing.Size(272, 20)
        Me.Auswahl_Modernisierung_Massnahme_7.Name = "Auswahl_Modernisierung_Massnahme_7"
        Me.Auswahl_Modernisierung_Massnahme_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Massnahme_7.Location = New System.Drawing.Point(521, 215)
        Me.Auswahl_Modernisierung_Massnahme_7.Size = New System.Drawing.Size(146, 21)
        Me.Text_Modernisierung_Kosten_7.Name = "Text_Modernisierung_Kosten_7"
        Me.Text_Modernisierung_Kosten_7.Location = New System.Drawing.Point(767, 216)
        Me.Text_Modernisierung_Kosten_7.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Modernisierung_Kosten_7.Size = New System.Drawing.Size(88, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Location = New System.Drawing.Point(17, 218)
        Me.Label17.Size = New System.Drawing.Size(29, 16)
        Me.Label17.Text = "7."
        Me.Auswahl_Modernisierung_Bauteil_7.Name = "Auswahl_Modernisierung_Bauteil_7"
        Me.Auswahl_Modernisierung_Bauteil_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Bauteil_7.Location = New System.Drawing.Point(49, 215)
        Me.Auswahl_Modernisierung_Bauteil_7.Size = New System.Drawing.Size(188, 21)
        Me.Text_Modernisierung_Amortisation_7.Name = "Text_Modernisierung_Amortisation_7"
        Me.Text_Modernisierung_Amortisation_7.Location = New System.Drawing.Point(673, 216)
        Me.Text_Modernisierung_Amortisation_7.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_Modernisierung_Amortisation_7.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Massnahmenbeschreibung_7.Name = "Text_Modernisierung_Massnahmenbeschreibung_7"
        Me.Text_Modernisierung_Massnahmenbeschreibung_7.Location = New System.Drawing.Point(243, 215)
        Me.Text_Modernisierung_Massnahmenbeschreibung_7.MaxLength = 100
        Me.Text_Modernisierung_Massnahmenbeschreibung_7.Size = New System.Drawing.Size(272, 20)
        Me.Auswahl_Modernisierung_Massnahme_6.Name = "Auswahl_Modernisierung_Massnahme_6"
        Me.Auswahl_Modernisierung_Massnahme_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Massnahme_6.Location = New System.Drawing.Point(521, 188)
        Me.Auswahl_Modernisierung_Massnahme_6.Size = New System.Drawing.Size(146, 21)
        Me.Text_Modernisierung_Kosten_6.Name = "Text_Modernisierung_Kosten_6"
        Me.Text_Modernisierung_Kosten_6.Location = New System.Drawing.Point(767, 189)
        Me.Text_Modernisierung_Kosten_6.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Modernisierung_Kosten_6.Size = New System.Drawing.Size(88, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Location = New System.Drawing.Point(17, 191)
        Me.Label16.Size = New System.Drawing.Size(29, 16)
        Me.Label16.Text = "6."
        Me.Auswahl_Modernisierung_Bauteil_6.Name = "Auswahl_Modernisierung_Bauteil_6"
        Me.Auswahl_Modernisierung_Bauteil_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Bauteil_6.Location = New System.Drawing.Point(49, 188)
        Me.Auswahl_Modernisierung_Bauteil_6.Size = New System.Drawing.Size(188, 21)
        Me.Text_Modernisierung_Amortisation_6.Name = "Text_Modernisierung_Amortisation_6"
        Me.Text_Modernisierung_Amortisation_6.Location = New System.Drawing.Point(673, 189)
        Me.Text_Modernisierung_Amortisation_6.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_Modernisierung_Amortisation_6.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Massnahmenbeschreibung_6.Name = "Text_Modernisierung_Massnahmenbeschreibung_6"
        Me.Text_Modernisierung_Massnahmenbeschreibung_6.Location = New System.Drawing.Point(243, 188)
        Me.Text_Modernisierung_Massnahmenbeschreibung_6.MaxLength = 100
        Me.Text_Modernisierung_Massnahmenbeschreibung_6.Size = New System.Drawing.Size(272, 20)
        Me.Auswahl_Modernisierung_Massnahme_5.Name = "Auswahl_Modernisierung_Massnahme_5"
        Me.Auswahl_Modernisierung_Massnahme_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Massnahme_5.Location = New System.Drawing.Point(521, 161)
        Me.Auswahl_Modernisierung_Massnahme_5.Size = New System.Drawing.Size(146, 21)
        Me.Text_Modernisierung_Kosten_5.Name = "Text_Modernisierung_Kosten_5"
        Me.Text_Modernisierung_Kosten_5.Location = New System.Drawing.Point(767, 162)
        Me.Text_Modernisierung_Kosten_5.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Modernisierung_Kosten_5.Size = New System.Drawing.Size(88, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Location = New System.Drawing.Point(17, 164)
        Me.Label8.Size = New System.Drawing.Size(29, 16)
        Me.Label8.Text = "5."
        Me.Auswahl_Modernisierung_Bauteil_5.Name = "Auswahl_Modernisierung_Bauteil_5"
        Me.Auswahl_Modernisierung_Bauteil_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Bauteil_5.Location = New System.Drawing.Point(49, 161)
        Me.Auswahl_Modernisierung_Bauteil_5.Size = New System.Drawing.Size(188, 21)
        Me.Text_Modernisierung_Amortisation_5.Name = "Text_Modernisierung_Amortisation_5"
        Me.Text_Modernisierung_Amortisation_5.Location = New System.Drawing.Point(673, 162)
        Me.Text_Modernisierung_Amortisation_5.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_Modernisierung_Amortisation_5.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Massnahmenbeschreibung_5.Name = "Text_Modernisierung_Massnahmenbeschreibung_5"
        Me.Text_Modernisierung_Massnahmenbeschreibung_5.Location = New System.Drawing.Point(243, 161)
        Me.Text_Modernisierung_Massnahmenbeschreibung_5.MaxLength = 100
        Me.Text_Modernisierung_Massnahmenbeschreibung_5.Size = New System.Drawing.Size(272, 20)
        Me.Auswahl_Modernisierung_Massnahme_4.Name = "Auswahl_Modernisierung_Massnahme_4"
        Me.Auswahl_Modernisierung_Massnahme_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Massnahme_4.Location = New System.Drawing.Point(521, 134)
        Me.Auswahl_Modernisierung_Massnahme_4.Size = New System.Drawing.Size(146, 21)
        Me.Text_Modernisierung_Kosten_4.Name = "Text_Modernisierung_Kosten_4"
        Me.Text_Modernisierung_Kosten_4.Location = New System.Drawing.Point(767, 135)
        Me.Text_Modernisierung_Kosten_4.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Modernisierung_Kosten_4.Size = New System.Drawing.Size(88, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Location = New System.Drawing.Point(17, 137)
        Me.Label6.Size = New System.Drawing.Size(29, 16)
        Me.Label6.Text = "4."
        Me.Auswahl_Modernisierung_Bauteil_4.Name = "Auswahl_Modernisierung_Bauteil_4"
        Me.Auswahl_Modernisierung_Bauteil_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Bauteil_4.Location = New System.Drawing.Point(49, 134)
        Me.Auswahl_Modernisierung_Bauteil_4.Size = New System.Drawing.Size(188, 21)
        Me.Text_Modernisierung_Amortisation_4.Name = "Text_Modernisierung_Amortisation_4"
        Me.Text_Modernisierung_Amortisation_4.Location = New System.Drawing.Point(673, 135)
        Me.Text_Modernisierung_Amortisation_4.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_Modernisierung_Amortisation_4.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Massnahmenbeschreibung_4.Name = "Text_Modernisierung_Massnahmenbeschreibung_4"
        Me.Text_Modernisierung_Massnahmenbeschreibung_4.Location = New System.Drawing.Point(243, 134)
        Me.Text_Modernisierung_Massnahmenbeschreibung_4.MaxLength = 100
        Me.Text_Modernisierung_Massnahmenbeschreibung_4.Size = New System.Drawing.Size(272, 20)
        Me.Auswahl_Modernisierung_Massnahme_3.Name = "Auswahl_Modernisierung_Massnahme_3"
        Me.Auswahl_Modernisierung_Massnahme_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Massnahme_3.Location = New System.Drawing.Point(521, 107)
        Me.Auswahl_Modernisierung_Massnahme_3.Size = New System.Drawing.Size(146, 21)
        Me.Text_Modernisierung_Kosten_3.Name = "Text_Modernisierung_Kosten_3"
        Me.Text_Modernisierung_Kosten_3.Location = New System.Drawing.Point(767, 108)
        Me.Text_Modernisierung_Kosten_3.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Modernisierung_Kosten_3.Size = New System.Drawing.Size(88, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Location = New System.Drawing.Point(17, 110)
        Me.Label5.Size = New System.Drawing.Size(29, 16)
        Me.Label5.Text = "3."
        Me.Auswahl_Modernisierung_Bauteil_3.Name = "Auswahl_Modernisierung_Bauteil_3"
        Me.Auswahl_Modernisierung_Bauteil_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Bauteil_3.Location = New System.Drawing.Point(49, 107)
        Me.Auswahl_Modernisierung_Bauteil_3.Size = New System.Drawing.Size(188, 21)
        Me.Text_Modernisierung_Amortisation_3.Name = "Text_Modernisierung_Amortisation_3"
        Me.Text_Modernisierung_Amortisation_3.Location = New System.Drawing.Point(673, 108)
        Me.Text_Modernisierung_Amortisation_3.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_Modernisierung_Amortisation_3.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Massnahmenbeschreibung_3.Name = "Text_Modernisierung_Massnahmenbeschreibung_3"
        Me.Text_Modernisierung_Massnahmenbeschreibung_3.Location = New System.Drawing.Point(243, 107)
        Me.Text_Modernisierung_Massnahmenbeschreibung_3.MaxLength = 100
        Me.Text_Modernisierung_Massnahmenbeschreibung_3.Size = New System.Drawing.Size(272, 20)
        Me.Auswahl_Modernisierung_Massnahme_2.Name = "Auswahl_Modernisierung_Massnahme_2"
        Me.Auswahl_Modernisierung_Massnahme_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Massnahme_2.Location = New System.Drawing.Point(521, 80)
        Me.Auswahl_Modernisierung_Massnahme_2.Size = New System.Drawing.Size(146, 21)
        Me.Text_Modernisierung_Kosten_2.Name = "Text_Modernisierung_Kosten_2"
        Me.Text_Modernisierung_Kosten_2.Location = New System.Drawing.Point(767, 81)
        Me.Text_Modernisierung_Kosten_2.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Modernisierung_Kosten_2.Size = New System.Drawing.Size(88, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Location = New System.Drawing.Point(17, 83)
        Me.Label4.Size = New System.Drawing.Size(29, 16)
        Me.Label4.Text = "2."
        Me.Auswahl_Modernisierung_Bauteil_2.Name = "Auswahl_Modernisierung_Bauteil_2"
        Me.Auswahl_Modernisierung_Bauteil_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Bauteil_2.Location = New System.Drawing.Point(49, 80)
        Me.Auswahl_Modernisierung_Bauteil_2.Size = New System.Drawing.Size(188, 21)
        Me.Text_Modernisierung_Amortisation_2.Name = "Text_Modernisierung_Amortisation_2"
        Me.Text_Modernisierung_Amortisation_2.Location = New System.Drawing.Point(673, 81)
        Me.Text_Modernisierung_Amortisation_2.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_Modernisierung_Amortisation_2.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Massnahmenbeschreibung_2.Name = "Text_Modernisierung_Massnahmenbeschreibung_2"
        Me.Text_Modernisierung_Massnahmenbeschreibung_2.Location = New System.Drawing.Point(243, 80)
        Me.Text_Modernisierung_Massnahmenbeschreibung_2.MaxLength = 100
        Me.Text_Modernisierung_Massnahmenbeschreibung_2.Size = New System.Drawing.Size(272, 20)
        Me.Label_Modernisierung_Durchfuehrung.Name = "Label_Modernisierung_Durchfuehrung"
        Me.Label_Modernisierung_Durchfuehrung.Location = New System.Drawing.Point(519, 28)
        Me.Label_Modernisierung_Durchfuehrung.Size = New System.Drawing.Size(146, 16)
        Me.Label_Modernisierung_Durchfuehrung.Text = "Durchführung"
        Me.Label_Modernisierung_Kosten.Name = "Label_Modernisierung_Kosten"
        Me.Label_Modernisierung_Kosten.Location = New System.Drawing.Point(767, 28)
        Me.Label_Modernisierung_Kosten.Size = New System.Drawing.Size(88, 16)
        Me.Label_Modernisierung_Kosten.Text = "Kosten"
        Me.Label_Modernisierung_Amortisationszeit.Name = "Label_Modernisierung_Amortisationszeit"
        Me.Label_Modernisierung_Amortisationszeit.Location = New System.Drawing.Point(670, 28)
        Me.Label_Modernisierung_Amortisationszeit.Size = New System.Drawing.Size(91, 16)
        Me.Label_Modernisierung_Amortisationszeit.Text = "Amortisationszeit"
        Me.Auswahl_Modernisierung_Massnahme_1.Name = "Auswahl_Modernisierung_Massnahme_1"
        Me.Auswahl_Modernisierung_Massnahme_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Massnahme_1.Location = New System.Drawing.Point(521, 53)
        Me.Auswahl_Modernisierung_Massnahme_1.Size = New System.Drawing.Size(146, 21)
        Me.Label_Modernisierung_Massnahmebeschreibung.Name = "Label_Modernisierung_Massnahmebeschreibung"
        Me.Label_Modernisierung_Massnahmebeschreibung.Location = New System.Drawing.Point(240, 28)
        Me.Label_Modernisierung_Massnahmebeschreibung.Size = New System.Drawing.Size(146, 16)
        Me.Label_Modernisierung_Massnahmebeschreibung.Text = "Maßnahmenbeschreibung"
        Me.Text_Modernisierung_Kosten_1.Name = "Text_Modernisierung_Kosten_1"
        Me.Text_Modernisierung_Kosten_1.Location = New System.Drawing.Point(767, 54)
        Me.Text_Modernisierung_Kosten_1.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Modernisierung_Kosten_1.Size = New System.Drawing.Size(88, 20)
        Me.Label_Modernisierung_Nr_1.Name = "Label_Modernisierung_Nr_1"
        Me.Label_Modernisierung_Nr_1.Location = New System.Drawing.Point(17, 56)
        Me.Label_Modernisierung_Nr_1.Size = New System.Drawing.Size(29, 16)
        Me.Label_Modernisierung_Nr_1.Text = "1."
        Me.Label_Modernisierung_Bauteile.Name = "Label_Modernisierung_Bauteile"
        Me.Label_Modernisierung_Bauteile.Location = New System.Drawing.Point(49, 28)
        Me.Label_Modernisierung_Bauteile.Size = New System.Drawing.Size(146, 16)
        Me.Label_Modernisierung_Bauteile.Text = "Bau- oder Anlagenteile"
        Me.Auswahl_Modernisierung_Bauteil_1.Name = "Auswahl_Modernisierung_Bauteil_1"
        Me.Auswahl_Modernisierung_Bauteil_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Bauteil_1.Location = New System.Drawing.Point(49, 53)
        Me.Auswahl_Modernisierung_Bauteil_1.Size = New System.Drawing.Size(188, 21)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        ' UltraTabPageControl1
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Zugangsdaten)
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Firmendaten)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(866, 434)
        ' Group_Zugangsdaten
        Me.Group_Zugangsdaten.Controls.Add(Me.Label10)
        Me.Group_Zugangsdaten.Controls.Add(Me.Text_Zugangskennung)
        Me.Group_Zugangsdaten.Controls.Add(Me.Label11)
        Me.Group_Zugangsdaten.Controls.Add(Me.Text_Passwort)
        Me.Group_Zugangsdaten.Name = "Group_Zugangsdaten"
        Me.Group_Zugangsdaten.Location = New System.Drawing.Point(0, 194)
        Me.Group_Zugangsdaten.Size = New System.Drawing.Size(866, 85)
        Me.Group_Zugangsdaten.Text = "Zugangsdaten DIBt Portal"
        Me.Label10.Name = "Label10"
        Me.Label10.Location = New System.Drawing.Point(22, 28)
        Me.Label10.Size = New System.Drawing.Size(126, 16)
        Me.Label10.Text = "Zugangskennung"
        Me.Text_Zugangskennung.Name = "Text_Zugangskennung"
        Me.Text_Zugangskennung.Location = New System.Drawing.Point(154, 27)
        Me.Text_Zugangskennung.Size = New System.Drawing.Size(515, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Location = New System.Drawing.Point(22, 54)
        Me.Label11.Size = New System.Drawing.Size(126, 16)
        Me.Label11.Text = "Passwort"
        Me.Text_Passwort.Name = "Text_Passwort"
        Me.Text_Passwort.Location = New System.Drawing.Point(154, 53)
        Me.Text_Passwort.Size = New System.Drawing.Size(515, 20)
        ' Group_Firmendaten
        Me.Group_Firmendaten.Controls.Add(Me.Label_F_Name_3)
        Me.Group_Firmendaten.Controls.Add(Me.Text_Firma_Name_3)
        Me.Group_Firmendaten.Controls.Add(Me.Text_Firma_PLZ)
        Me.Group_Firmendaten.Controls.Add(Me.Label_F_Strasse)
        Me.Group_Firmendaten.Controls.Add(Me.Label_F_PLZ)
        Me.Group_Firmendaten.Controls.Add(Me.Text_Firma_Strasse)
        Me.Group_Firmendaten.Controls.Add(Me.Text_Firma_Ort)
        Me.Group_Firmendaten.Controls.Add(Me.Label_F_Ort)
        Me.Group_Firmendaten.Controls.Add(Me.Label_F_Name_1)
        Me.Group_Firmendaten.Controls.Add(Me.Text_Firma_Name_1)
        Me.Group_Firmendaten.Controls.Add(Me.Label_F_Name_2)
        Me.Group_Firmendaten.Controls.Add(Me.Text_Firma_Name_2)
        Me.Group_Firmendaten.Name = "Group_Firmendaten"
        Me.Group_Firmendaten.Location = New System.Drawing.Point(0, 0)
        Me.Group_Firmendaten.Size = New System.Drawing.Size(866, 188)
        Me.Group_Firmendaten.Text = "Firmendaten"
        Me.Label_F_Name_3.Name = "Label_F_Name_3"
        Me.Label_F_Name_3.Location = New System.Drawing.Point(22, 80)
        Me.Label_F_Name_3.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_Name_3.Text = "Name"
        Me.Text_Firma_Name_3.Name = "Text_Firma_Name_3"
        Me.Text_Firma_Name_3.Location = New System.Drawing.Point(154, 79)
        Me.Text_Firma_Name_3.Size = New System.Drawing.Size(515, 20)
        Me.Text_Firma_PLZ.Name = "Text_Firma_PLZ"
        Me.Text_Firma_PLZ.Location = New System.Drawing.Point(154, 131)
        Me.Text_Firma_PLZ.Size = New System.Drawing.Size(515, 20)
        Me.Label_F_Strasse.Name = "Label_F_Strasse"
        Me.Label_F_Strasse.Location = New System.Drawing.Point(22, 106)
        Me.Label_F_Strasse.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_Strasse.Text = "Straße"
        Me.Label_F_PLZ.Name = "Label_F_PLZ"
        Me.Label_F_PLZ.Location = New System.Drawing.Point(22, 132)
        Me.Label_F_PLZ.Size = New System.Drawing.Size(121, 16)
        Me.Label_F_PLZ.Text = "PLZ"
        Me.Text_Firma_Strasse.Name = "Text_Firma_Strasse"
        Me.Text_Firma_Strasse.Location = New System.Drawing.Point(154, 105)
        Me.Text_Firma_Strasse.Size = New System.Drawing.Size(515, 20)
        Me.Text_Firma_Ort.Name = "Text_Firma_Ort"
        Me.Text_Firma_Ort.Location = New System.Drawing.Point(154, 157)
        Me.Text_Firma_Ort.Size = New System.Drawing.Size(515, 20)
        Me.Label_F_Ort.Name = "Label_F_Ort"
        Me.Label_F_Ort.Location = New System.Drawing.Point(22, 158)
        Me.Label_F_Ort.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_Ort.Text = "Ort"
        Me.Label_F_Name_1.Name = "Label_F_Name_1"
        Me.Label_F_Name_1.Location = New System.Drawing.Point(22, 28)
        Me.Label_F_Name_1.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_Name_1.Text = "Firma/Büro"
        Me.Text_Firma_Name_1.Name = "Text_Firma_Name_1"
        Me.Text_Firma_Name_1.Location = New System.Drawing.Point(154, 27)
        Me.Text_Firma_Name_1.Size = New System.Drawing.Size(515, 20)
        Me.Label_F_Name_2.Name = "Label_F_Name_2"
        Me.Label_F_Name_2.Location = New System.Drawing.Point(22, 54)
        Me.Label_F_Name_2.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_Name_2.Text = "Vorname"
        Me.Text_Firma_Name_2.Name = "Text_Firma_Name_2"
        Me.Text_Firma_Name_2.Location = New System.Drawing.Point(154, 53)
        Me.Text_Firma_Name_2.Size = New System.Drawing.Size(515, 20)
        ' UltraTabPageControl4
        Me.UltraTabPageControl4.Controls.Add(Me.Group_Projektdaten)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(866, 434)
        ' Group_Projektdaten
        Me.Group_Projektdaten.Controls.Add(Me.Text_PLZ)
        Me.Group_Projektdaten.Controls.Add(Me.Text_ProjektNr)
        Me.Group_Projektdaten.Controls.Add(Me.Button_Energieträger_Heizung_Vorschlag)
        Me.Group_Projektdaten.Controls.Add(Me.Text_Wesentliche_Energietraeger_Heizung)
        Me.Group_Projektdaten.Controls.Add(Me.Label_Energietraeger_Heizung)
        Me.Group_Projektdaten.Controls.Add(Me.Label_Altersklasse_Anlage)
        Me.Group_Projektdaten.Controls.Add(Me.Combo_Altersklasse_Anlage)
        Me.Group_Projektdaten.Controls.Add(Me.Label_Altersklasse_Gebaeude)
        Me.Group_Projektdaten.Controls.Add(Me.Combo_Altersklasse_Gebaeude)
        Me.Group_Projektdaten.Controls.Add(Me.Label_Bundesland)
        Me.Group_Projektdaten.Controls.Add(Me.Combo_Bundesland)
        Me.Group_Projektdaten.Controls.Add(Me.Label2)
        Me.Group_Projektdaten.Controls.Add(Me.Text_Hausnummer)
        Me.Group_Projektdaten.Controls.Add(Me.Text_Anzahl_Wohneinheiten)
        Me.Group_Projektdaten.Controls.Add(Me.Text_Baujahr_Anlage)
        Me.Group_Projektdaten.Controls.Add(Me.Text_Baujahr_Gebaeude)
        Me.Group_Projektdaten.Controls.Add(Me.Label_Baujahr_Gebaeude)
        Me.Group_Projektdaten.Controls.Add(Me.Label_Baujahr_Anlage)
        Me.Group_Projektdaten.Controls.Add(Me.Label_Anzahl_Wohneinheiten)
        Me.Group_Projektdaten.Controls.Add(Me.Text_Bemerkung)
        Me.Group_Projektdaten.Controls.Add(Me.Label3)
        Me.Group_Projektdaten.Controls.Add(Me.Label_Strasse)
        Me.Group_Projektdaten.Controls.Add(Me.Label_PLZ)
        Me.Group_Projektdaten.Controls.Add(Me.Text_Strasse)
        Me.Group_Projektdaten.Controls.Add(Me.Text_Ort)
        Me.Group_Projektdaten.Controls.Add(Me.Label_Ort)
        Me.Group_Projektdaten.Controls.Add(Me.Label_Bauvorhaben)
        Me.Group_Projektdaten.Controls.Add(Me.Text_Bauvorhaben)
        Me.Group_Projektdaten.Controls.Add(Me.Label_ProjektNr)
        Me.Group_Projektdaten.Controls.Add(Me.Label_Gebaudeteil)
        Me.Group_Projektdaten.Controls.Add(Me.Combo_Gebaudeteil)
        Me.Group_Projektdaten.Controls.Add(Me.Label23)
        Me.Group_Projektdaten.Controls.Add(Me.Button_Energieträger_Warmwasser_Vorschlag)
        Me.Group_Projektdaten.Controls.Add(Me.Text_Wesentliche_Energietraeger_Warmwasser)
        Me.Group_Projektdaten.Controls.Add(Me.Label_Energietraeger_Wamwasser)
        Me.Group_Projektdaten.Name = "Group_Projektdaten"
        Me.Group_Projektdaten.Location = New System.Drawing.Point(0, 0)
        Me.Group_Projektdaten.Size = New System.Drawing.Size(866, 434)
        Me.Group_Projektdaten.Text = "Projektdaten"
        Me.Text_PLZ.Name = "Text_PLZ"
        Me.Text_PLZ.Location = New System.Drawing.Point(154, 105)
        Me.Text_PLZ.Mask = "00000"
        Me.Text_PLZ.Size = New System.Drawing.Size(88, 20)
        Me.Text_ProjektNr.Name = "Text_ProjektNr"
        Me.Text_ProjektNr.Location = New System.Drawing.Point(154, 54)
        Me.Text_ProjektNr.Maximum = New Decimal(New Integer() {1569325055, 23283064, 0, 0})
        Me.Text_ProjektNr.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_ProjektNr.Size = New System.Drawing.Size(88, 20)
        Me.Text_ProjektNr.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Button_Energieträger_Heizung_Vorschlag.Name = "Button_Energieträger_Heizung_Vorschlag"
        Me.Button_Energieträger_Heizung_Vorschlag.Location = New System.Drawing.Point(785, 174)
        Me.Button_Energieträger_Heizung_Vorschlag.Size = New System.Drawing.Size(71, 22)
        Me.Button_Energieträger_Heizung_Vorschlag.Text = "Vorschlag"
        Me.Text_Wesentliche_Energietraeger_Heizung.Name = "Text_Wesentliche_Energietraeger_Heizung"
        Me.Text_Wesentliche_Energietraeger_Heizung.Location = New System.Drawing.Point(590, 175)
        Me.Text_Wesentliche_Energietraeger_Heizung.Size = New System.Drawing.Size(190, 20)
        Me.Text_Wesentliche_Energietraeger_Heizung.MaxLength = 40
        Me.Label_Energietraeger_Heizung.Name = "Label_Energietraeger_Heizung"
        Me.Label_Energietraeger_Heizung.Location = New System.Drawing.Point(590, 157)
        Me.Label_Energietraeger_Heizung.Size = New System.Drawing.Size(190, 16)
        Me.Label_Energietraeger_Heizung.Text = "Heizung"
        Me.Label_Altersklasse_Anlage.Name = "Label_Altersklasse_Anlage"
        Me.Label_Altersklasse_Anlage.Location = New System.Drawing.Point(260, 236)
        Me.Label_Altersklasse_Anlage.Size = New System.Drawing.Size(68, 16)
        Me.Label_Altersklasse_Anlage.Text = "Altersklasse"
        Me.Combo_Altersklasse_Anlage.Name = "Combo_Altersklasse_Anlage"
        Me.Combo_Altersklasse_Anlage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Altersklasse_Anlage.Location = New System.Drawing.Point(334, 234)
        Me.Combo_Altersklasse_Anlage.Size = New System.Drawing.Size(233, 21)
        Me.Label_Altersklasse_Gebaeude.Name = "Label_Altersklasse_Gebaeude"
        Me.Label_Altersklasse_Gebaeude.Location = New System.Drawing.Point(260, 212)
        Me.Label_Altersklasse_Gebaeude.Size = New System.Drawing.Size(68, 16)
        Me.Label_Altersklasse_Gebaeude.Text = "Altersklasse"
        Me.Combo_Altersklasse_Gebaeude.Name = "Combo_Altersklasse_Gebaeude"
        Me.Combo_Altersklasse_Gebaeude.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Altersklasse_Gebaeude.Location = New System.Drawing.Point(334, 210)
        Me.Combo_Altersklasse_Gebaeude.Size = New System.Drawing.Size(233, 21)
        Me.Label_Bundesland.Name = "Label_Bundesland"
        Me.Label_Bundesland.Location = New System.Drawing.Point(22, 159)
        Me.Label_Bundesland.Size = New System.Drawing.Size(123, 16)
        Me.Label_Bundesland.Text = "Bundesland"
        Me.Combo_Bundesland.Name = "Combo_Bundesland"
        Me.Combo_Bundesland.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Bundesland.Location = New System.Drawing.Point(154, 157)
        Me.Combo_Bundesland.Size = New System.Drawing.Size(413, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(462, 81)
        Me.Label2.Size = New System.Drawing.Size(28, 16)
        Me.Label2.Text = "Nr."
        Me.Text_Hausnummer.Name = "Text_Hausnummer"
        Me.Text_Hausnummer.Location = New System.Drawing.Point(496, 80)
        Me.Text_Hausnummer.Size = New System.Drawing.Size(71, 20)
        Me.Text_Anzahl_Wohneinheiten.Name = "Text_Anzahl_Wohneinheiten"
        Me.Text_Anzahl_Wohneinheiten.Location = New System.Drawing.Point(154, 262)
        Me.Text_Anzahl_Wohneinheiten.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Anzahl_Wohneinheiten.Size = New System.Drawing.Size(88, 20)
        Me.Text_Baujahr_Anlage.Name = "Text_Baujahr_Anlage"
        Me.Text_Baujahr_Anlage.Location = New System.Drawing.Point(154, 236)
        Me.Text_Baujahr_Anlage.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.Text_Baujahr_Anlage.Size = New System.Drawing.Size(88, 20)
        Me.Text_Baujahr_Gebaeude.Name = "Text_Baujahr_Gebaeude"
        Me.Text_Baujahr_Gebaeude.Location = New System.Drawing.Point(154, 210)
        Me.Text_Baujahr_Gebaeude.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.Text_Baujahr_Gebaeude.Size = New System.Drawing.Size(88, 20)
        Me.Label_Baujahr_Gebaeude.Name = "Label_Baujahr_Gebaeude"
        Me.Label_Baujahr_Gebaeude.Location = New System.Drawing.Point(22, 212)
        Me.Label_Baujahr_Gebaeude.Size = New System.Drawing.Size(126, 16)
        Me.Label_Baujahr_Gebaeude.Text = "Baujahr Gebaeude"
        Me.Label_Baujahr_Anlage.Name = "Label_Baujahr_Anlage"
        Me.Label_Baujahr_Anlage.Location = New System.Drawing.Point(22, 238)
        Me.Label_Baujahr_Anlage.Size = New System.Drawing.Size(121, 16)
        Me.Label_Baujahr_Anlage.Text = "Baujahr Anlage"
        Me.Label_Anzahl_Wohneinheiten.Name = "Label_Anzahl_Wohneinheiten"
        Me.Label_Anzahl_Wohneinheiten.Location = New System.Drawing.Point(22, 264)
        Me.Label_Anzahl_Wohneinheiten.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anzahl_Wohneinheiten.Text = "Anzahl Wohneinheiten"
        Me.Text_Bemerkung.Name = "Text_Bemerkung"
        Me.Text_Bemerkung.Location = New System.Drawing.Point(154, 315)
        Me.Text_Bemerkung.Multiline = True
        Me.Text_Bemerkung.Size = New System.Drawing.Size(694, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(22, 316)
        Me.Label3.Size = New System.Drawing.Size(126, 16)
        Me.Label3.Text = "Bemerkung"
        Me.Label_Strasse.Name = "Label_Strasse"
        Me.Label_Strasse.Location = New System.Drawing.Point(22, 80)
        Me.Label_Strasse.Size = New System.Drawing.Size(126, 16)
        Me.Label_Strasse.Text = "Straße"
        Me.Label_PLZ.Name = "Label_PLZ"
        Me.Label_PLZ.Location = New System.Drawing.Point(22, 106)
        Me.Label_PLZ.Size = New System.Drawing.Size(121, 16)
        Me.Label_PLZ.Text = "PLZ"
        Me.Text_Strasse.Name = "Text_Strasse"
        Me.Text_Strasse.Location = New System.Drawing.Point(154, 79)
        Me.Text_Strasse.Size = New System.Drawing.Size(297, 20)
        Me.Text_Ort.Name = "Text_Ort"
        Me.Text_Ort.Location = New System.Drawing.Point(154, 131)
        Me.Text_Ort.Size = New System.Drawing.Size(413, 20)
        Me.Label_Ort.Name = "Label_Ort"
        Me.Label_Ort.Location = New System.Drawing.Point(22, 132)
        Me.Label_Ort.Size = New System.Drawing.Size(126, 16)
        Me.Label_Ort.Text = "Ort"
        Me.Label_Bauvorhaben.Name = "Label_Bauvorhaben"
        Me.Label_Bauvorhaben.Location = New System.Drawing.Point(22, 28)
        Me.Label_Bauvorhaben.Size = New System.Drawing.Size(126, 16)
        Me.Label_Bauvorhaben.Text = "Bauvorhaben"
        Me.Text_Bauvorhaben.Name = "Text_Bauvorhaben"
        Me.Text_Bauvorhaben.Location = New System.Drawing.Point(154, 27)
        Me.Text_Bauvorhaben.Size = New System.Drawing.Size(694, 20)
        Me.Label_ProjektNr.Name = "Label_ProjektNr"
        Me.Label_ProjektNr.Location = New System.Drawing.Point(22, 54)
        Me.Label_ProjektNr.Size = New System.Drawing.Size(121, 16)
        Me.Label_ProjektNr.Text = "ProjektNr."
        Me.Label_Gebaudeteil.Name = "Label_Gebaudeteil"
        Me.Label_Gebaudeteil.Location = New System.Drawing.Point(22, 185)
        Me.Label_Gebaudeteil.Size = New System.Drawing.Size(126, 16)
        Me.Label_Gebaudeteil.Text = "Gebäudeteil"
        Me.Combo_Gebaudeteil.Name = "Combo_Gebaudeteil"
        Me.Combo_Gebaudeteil.Location = New System.Drawing.Point(154, 184)
        Me.Combo_Gebaudeteil.Size = New System.Drawing.Size(413, 21)
        Me.Combo_Gebaudeteil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label23.Name = "Label23"
        Me.Label23.Location = New System.Drawing.Point(590, 131)
        Me.Label23.Size = New System.Drawing.Size(260, 16)
        Me.Label23.Text = "Wesentliche Energieträger"
        Me.Button_Energieträger_Warmwasser_Vorschlag.Name = "Button_Energieträger_Warmwasser_Vorschlag"
        Me.Button_Energieträger_Warmwasser_Vorschlag.Location = New System.Drawing.Point(785, 222)
        Me.Button_Energieträger_Warmwasser_Vorschlag.Size = New System.Drawing.Size(71, 22)
        Me.Button_Energieträger_Warmwasser_Vorschlag.Text = "Vorschlag"
        Me.Text_Wesentliche_Energietraeger_Warmwasser.Name = "Text_Wesentliche_Energietraeger_Warmwasser"
        Me.Text_Wesentliche_Energietraeger_Warmwasser.Location = New System.Drawing.Point(590, 223)
        Me.Text_Wesentliche_Energietraeger_Warmwasser.Size = New System.Drawing.Size(190, 20)
        Me.Text_Wesentliche_Energietraeger_Warmwasser.MaxLength = 40
        Me.Label_Energietraeger_Wamwasser.Name = "Label_Energietraeger_Wamwasser"
        Me.Label_Energietraeger_Wamwasser.Location = New System.Drawing.Point(590, 205)
        Me.Label_Energietraeger_Wamwasser.Size = New System.Drawing.Size(190, 16)
        Me.Label_Energietraeger_Wamwasser.Text = "Warmwasser"
        ' UltraTabPageControl2
        Me.UltraTabPageControl2.Controls.Add(Me.Group_Energieausweis)
        Me.UltraTabPageControl2.Controls.Add(Me.Group_Klima)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(866, 434)
        ' Group_Energieausweis
        Me.Group_Energieausweis.Controls.Add(Me.Text_Registriernummer)
        Me.Group_Energieausweis.Controls.Add(Me.Check_Vereinfachte_Datenaufnahme)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Anbaugrad)
        Me.Group_Energieausweis.Controls.Add(Me.Combo_Anbaugrad)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Gebaeudetyp)
        Me.Group_Energieausweis.Controls.Add(Me.Combo_Gebaeudetyp)
        Me.Group_Energieausweis.Controls.Add(Me.Text_Angaben_erhaeltlich)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Bemerkung)
        Me.Group_Energieausweis.Controls.Add(Me.Text_Erneuerbare_Energien_Anwendung)
        Me.Group_Energieausweis.Controls.Add(Me.Label1)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Lueftungskonzept)
        Me.Group_Energieausweis.Controls.Add(Me.Combo_Lueftungskonzept)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Registriernummer)
        Me.Group_Energieausweis.Controls.Add(Me.Check_Weitere_Informationen)
        Me.Group_Energieausweis.Controls.Add(Me.Text_Erneuerbare_Energien)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Erneuerbare_Energien)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Ausstelldatum)
        Me.Group_Energieausweis.Controls.Add(Me.DateAktuell)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Anlass)
        Me.Group_Energieausweis.Controls.Add(Me.Combo_Anlass)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Datenerhebung)
        Me.Group_Energieausweis.Controls.Add(Me.Combo_Datenerhebung)
        Me.Group_Energieausweis.Controls.Add(Me.Check_Sommerlicher_WS)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Gueltig_bis)
        Me.Group_Energieausweis.Controls.Add(Me.DateGueltig)
        Me.Group_Energieausweis.Controls.Add(Me.Check_Quartierregelung)
        Me.Group_Energieausweis.Controls.Add(Me.Check_Innovationsklausel)
        Me.Group_Energieausweis.Name = "Group_Energieausweis"
        Me.Group_Energieausweis.Location = New System.Drawing.Point(0, 0)
        Me.Group_Energieausweis.Size = New System.Drawing.Size(866, 434)
        Me.Group_Energieausweis.Text = "Energieausweis"
        Me.Text_Registriernummer.Name = "Text_Registriernummer"
        Me.Text_Registriernummer.Location = New System.Drawing.Point(224, 29)
        Me.Text_Registriernummer.Mask = "LL-0000-000000000"
        Me.Text_Registriernummer.Size = New System.Drawing.Size(216, 26)
        Me.Check_Vereinfachte_Datenaufnahme.Name = "Check_Vereinfachte_Datenaufnahme"
        Me.Check_Vereinfachte_Datenaufnahme.AutoSize = True
        Me.Check_Vereinfachte_Datenaufnahme.Location = New System.Drawing.Point(26, 360)
        Me.Check_Vereinfachte_Datenaufnahme.Size = New System.Drawing.Size(249, 17)
        Me.Check_Vereinfachte_Datenaufnahme.Text = "Vereinfachte Datenaufnahme (§9 Abs. 2 EnEV)"
        Me.Label_Anbaugrad.Name = "Label_Anbaugrad"
        Me.Label_Anbaugrad.Location = New System.Drawing.Point(22, 117)
        Me.Label_Anbaugrad.Size = New System.Drawing.Size(189, 16)
        Me.Label_Anbaugrad.Text = "Anbaugrad"
        Me.Combo_Anbaugrad.Name = "Combo_Anbaugrad"
        Me.Combo_Anbaugrad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Anbaugrad.Location = New System.Drawing.Point(224, 115)
        Me.Combo_Anbaugrad.Size = New System.Drawing.Size(625, 21)
        Me.Label_Gebaeudetyp.Name = "Label_Gebaeudetyp"
        Me.Label_Gebaeudetyp.Location = New System.Drawing.Point(22, 90)
        Me.Label_Gebaeudetyp.Size = New System.Drawing.Size(189, 16)
        Me.Label_Gebaeudetyp.Text = "Gebäudetyp"
        Me.Combo_Gebaeudetyp.Name = "Combo_Gebaeudetyp"
        Me.Combo_Gebaeudetyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Gebaeudetyp.Location = New System.Drawing.Point(224, 88)
        Me.Combo_Gebaeudetyp.Size = New System.Drawing.Size(625, 21)
        Me.Text_Angaben_erhaeltlich.Name = "Text_Angaben_erhaeltlich"
        Me.Text_Angaben_erhaeltlich.Location = New System.Drawing.Point(224, 389)
        Me.Text_Angaben_erhaeltlich.Multiline = True
        Me.Text_Angaben_erhaeltlich.Size = New System.Drawing.Size(625, 20)
        Me.Label_Bemerkung.Name = "Label_Bemerkung"
        Me.Label_Bemerkung.Location = New System.Drawing.Point(23, 390)
        Me.Label_Bemerkung.Size = New System.Drawing.Size(194, 32)
        Me.Label_Bemerkung.Text = "Hinweis, wo genauere Angaben zu den Empfehlungen ggfs. erhältlich sind."
        Me.Text_Erneuerbare_Energien_Anwendung.Name = "Text_Erneuerbare_Energien_Anwendung"
        Me.Text_Erneuerbare_Energien_Anwendung.Location = New System.Drawing.Point(224, 221)
        Me.Text_Erneuerbare_Energien_Anwendung.MaxLength = 40
        Me.Text_Erneuerbare_Energien_Anwendung.Size = New System.Drawing.Size(625, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 224)
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.Text = "Anwendung"
        Me.Label_Lueftungskonzept.Name = "Label_Lueftungskonzept"
        Me.Label_Lueftungskonzept.AutoSize = True
        Me.Label_Lueftungskonzept.Location = New System.Drawing.Point(22, 250)
        Me.Label_Lueftungskonzept.Size = New System.Drawing.Size(86, 13)
        Me.Label_Lueftungskonzept.Text = "Lüftungskonzept"
        Me.Combo_Lueftungskonzept.Name = "Combo_Lueftungskonzept"
        Me.Combo_Lueftungskonzept.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Lueftungskonzept.Location = New System.Drawing.Point(224, 247)
        Me.Combo_Lueftungskonzept.Size = New System.Drawing.Size(625, 21)
        Me.Label_Registriernummer.Name = "Label_Registriernummer"
        Me.Label_Registriernummer.Location = New System.Drawing.Point(22, 35)
        Me.Label_Registriernummer.Size = New System.Drawing.Size(126, 16)
        Me.Label_Registriernummer.Text = "Registriernummer"
        Me.Check_Weitere_Informationen.Name = "Check_Weitere_Informationen"
        Me.Check_Weitere_Informationen.AutoSize = True
        Me.Check_Weitere_Informationen.Location = New System.Drawing.Point(26, 332)
        Me.Check_Weitere_Informationen.Size = New System.Drawing.Size(319, 17)
        Me.Check_Weitere_Informationen.Text = "Dem Energieausweis sind zusätzliche Informationen beigefügt."
        Me.Text_Erneuerbare_Energien.Name = "Text_Erneuerbare_Energien"
        Me.Text_Erneuerbare_Energien.Location = New System.Drawing.Point(224, 195)
        Me.Text_Erneuerbare_Energien.MaxLength = 40
        Me.Text_Erneuerbare_Energien.Size = New System.Drawing.Size(625, 20)
        Me.Label_Erneuerbare_Energien.Name = "Label_Erneuerbare_Energien"
        Me.Label_Erneuerbare_Energien.AutoSize = True
        Me.Label_Erneuerbare_Energien.Location = New System.Drawing.Point(22, 198)
        Me.Label_Erneuerbare_Energien.Size = New System.Drawing.Size(110, 13)
        Me.Label_Erneuerbare_Energien.Text = "Erneuerbare Energien"
        Me.Label_Ausstelldatum.Name = "Label_Ausstelldatum"
        Me.Label_Ausstelldatum.AutoSize = True
        Me.Label_Ausstelldatum.Location = New System.Drawing.Point(22, 173)
        Me.Label_Ausstelldatum.Size = New System.Drawing.Size(72, 13)
        Me.Label_Ausstelldatum.Text = "Ausstelldatum"
        Me.DateAktuell.Name = "DateAktuell"
        Me.DateAktuell.Location = New System.Drawing.Point(224, 169)
        Me.DateAktuell.Size = New System.Drawing.Size(216, 20)
        Me.Label_Anlass.Name = "Label_Anlass"
        Me.Label_Anlass.Location = New System.Drawing.Point(22, 62)
        Me.Label_Anlass.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anlass.Text = "Anlass der Ausstellung"
        Me.Combo_Anlass.Name = "Combo_Anlass"
        Me.Combo_Anlass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Anlass.Location = New System.Drawing.Point(224, 61)
        Me.Combo_Anlass.Size = New System.Drawing.Size(625, 21)
        Me.Label_Datenerhebung.Name = "Label_Datenerhebung"
        Me.Label_Datenerhebung.AutoSize = True
        Me.Label_Datenerhebung.Location = New System.Drawing.Point(22, 145)
        Me.Label_Datenerhebung.Size = New System.Drawing.Size(111, 13)
        Me.Label_Datenerhebung.Text = "Datenerhebung durch"
        Me.Combo_Datenerhebung.Name = "Combo_Datenerhebung"
        Me.Combo_Datenerhebung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Datenerhebung.Location = New System.Drawing.Point(224, 142)
        Me.Combo_Datenerhebung.Size = New System.Drawing.Size(625, 21)
        Me.Check_Sommerlicher_WS.Name = "Check_Sommerlicher_WS"
        Me.Check_Sommerlicher_WS.AutoSize = True
        Me.Check_Sommerlicher_WS.Location = New System.Drawing.Point(26, 305)
        Me.Check_Sommerlicher_WS.Size = New System.Drawing.Size(279, 17)
        Me.Check_Sommerlicher_WS.Text = "Sommerlicher Wärmeschutz eingehalten (bei Neubau)"
        Me.Label_Gueltig_bis.Name = "Label_Gueltig_bis"
        Me.Label_Gueltig_bis.AutoSize = True
        Me.Label_Gueltig_bis.Location = New System.Drawing.Point(446, 173)
        Me.Label_Gueltig_bis.Size = New System.Drawing.Size(50, 13)
        Me.Label_Gueltig_bis.Text = "Gültig bis"
        Me.Label_Gueltig_bis.Visible = False
        Me.DateGueltig.Name = "DateGueltig"
        Me.DateGueltig.Location = New System.Drawing.Point(567, 169)
        Me.DateGueltig.Size = New System.Drawing.Size(216, 20)
        Me.DateGueltig.Visible = False
        Me.Check_Quartierregelung.Name = "Check_Quartierregelung"
        Me.Check_Quartierregelung.Location = New System.Drawing.Point(350, 278)
        Me.Check_Quartierregelung.Size = New System.Drawing.Size(300, 17)
        Me.Check_Quartierregelung.Text = "Quartierregelung (§ 107 GEG) angewendet"
        Me.Check_Innovationsklausel.Name = "Check_Innovationsklausel"
        Me.Check_Innovationsklausel.Location = New System.Drawing.Point(26, 278)
        Me.Check_Innovationsklausel.Size = New System.Drawing.Size(300, 17)
        Me.Check_Innovationsklausel.Text = "Innovationsklausel (§ 103 GEG) angewendet"
        ' Group_Klima
        Me.Group_Klima.Controls.Add(Me.Label_faelligkeit_Inspektion)
        Me.Group_Klima.Controls.Add(Me.Date_faelligkeit_Inspektion)
        Me.Group_Klima.Controls.Add(Me.Label_Klimaanlage)
        Me.Group_Klima.Controls.Add(Me.Combo_Klimaanlage)
        Me.Group_Klima.Controls.Add(Me.Check_keine_inspektionspflichtige_Anlage)
        Me.Group_Klima.Controls.Add(Me.Check_Kuehlungsart_gelieferte_Kaelte)
        Me.Group_Klima.Controls.Add(Me.Check_Kuehlungsart_Strom)
        Me.Group_Klima.Controls.Add(Me.Check_Kuehlungsart_Waerme)
        Me.Group_Klima.Controls.Add(Me.Check_Kuehlungsart_passive_kuehlung)
        Me.Group_Klima.Controls.Add(Me.Text_Anzahl_Klimaanlagen)
        Me.Group_Klima.Controls.Add(Me.Label_anzahl_Klimaanlagen)
        Me.Group_Klima.Name = "Group_Klima"
        Me.Group_Klima.Location = New System.Drawing.Point(0, 440)
        Me.Group_Klima.Size = New System.Drawing.Size(866, 140)
        Me.Group_Klima.Text = "Klimaanlage / Kühlung"
        Me.Label_faelligkeit_Inspektion.Name = "Label_faelligkeit_Inspektion"
        Me.Label_faelligkeit_Inspektion.Location = New System.Drawing.Point(22, 110)
        Me.Label_faelligkeit_Inspektion.Size = New System.Drawing.Size(189, 16)
        Me.Label_faelligkeit_Inspektion.Text = "Fälligkeit der Inspektion"
        Me.Date_faelligkeit_Inspektion.Name = "Date_faelligkeit_Inspektion"
        Me.Date_faelligkeit_Inspektion.Location = New System.Drawing.Point(224, 108)
        Me.Date_faelligkeit_Inspektion.Size = New System.Drawing.Size(216, 20)
        Me.Label_Klimaanlage.Name = "Label_Klimaanlage"
        Me.Label_Klimaanlage.Location = New System.Drawing.Point(22, 82)
        Me.Label_Klimaanlage.Size = New System.Drawing.Size(189, 16)
        Me.Label_Klimaanlage.Text = "Klimaanlage"
        Me.Combo_Klimaanlage.Name = "Combo_Klimaanlage"
        Me.Combo_Klimaanlage.Location = New System.Drawing.Point(224, 80)
        Me.Combo_Klimaanlage.Size = New System.Drawing.Size(288, 21)
        Me.Combo_Klimaanlage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Check_keine_inspektionspflichtige_Anlage.Name = "Check_keine_inspektionspflichtige_Anlage"
        Me.Check_keine_inspektionspflichtige_Anlage.Location = New System.Drawing.Point(26, 54)
        Me.Check_keine_inspektionspflichtige_Anlage.Size = New System.Drawing.Size(500, 17)
        Me.Check_keine_inspektionspflichtige_Anlage.Text = "Keine inspektionspflichtige Klimaanlage vorhanden"
        Me.Check_Kuehlungsart_gelieferte_Kaelte.Name = "Check_Kuehlungsart_gelieferte_Kaelte"
        Me.Check_Kuehlungsart_gelieferte_Kaelte.Location = New System.Drawing.Point(638, 28)
        Me.Check_Kuehlungsart_gelieferte_Kaelte.Size = New System.Drawing.Size(200, 17)
        Me.Check_Kuehlungsart_gelieferte_Kaelte.Text = "Gelieferte Kälte"
        Me.Check_Kuehlungsart_Strom.Name = "Check_Kuehlungsart_Strom"
        Me.Check_Kuehlungsart_Strom.Location = New System.Drawing.Point(230, 28)
        Me.Check_Kuehlungsart_Strom.Size = New System.Drawing.Size(200, 17)
        Me.Check_Kuehlungsart_Strom.Text = "Kühlung aus Strom"
        Me.Check_Kuehlungsart_Waerme.Name = "Check_Kuehlungsart_Waerme"
        Me.Check_Kuehlungsart_Waerme.Location = New System.Drawing.Point(434, 28)
        Me.Check_Kuehlungsart_Waerme.Size = New System.Drawing.Size(200, 17)
        Me.Check_Kuehlungsart_Waerme.Text = "Kühlung aus Wärme"
        Me.Check_Kuehlungsart_passive_kuehlung.Name = "Check_Kuehlungsart_passive_kuehlung"
        Me.Check_Kuehlungsart_passive_kuehlung.Location = New System.Drawing.Point(26, 28)
        Me.Check_Kuehlungsart_passive_kuehlung.Size = New System.Drawing.Size(200, 17)
        Me.Check_Kuehlungsart_passive_kuehlung.Text = "Passive Kühlung"
        Me.Text_Anzahl_Klimaanlagen.Name = "Text_Anzahl_Klimaanlagen"
        Me.Text_Anzahl_Klimaanlagen.Location = New System.Drawing.Point(660, 80)
        Me.Text_Anzahl_Klimaanlagen.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Klimaanlagen.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Label_anzahl_Klimaanlagen.Name = "Label_anzahl_Klimaanlagen"
        Me.Label_anzahl_Klimaanlagen.Location = New System.Drawing.Point(530, 82)
        Me.Label_anzahl_Klimaanlagen.Size = New System.Drawing.Size(120, 16)
        Me.Label_anzahl_Klimaanlagen.Text = "Anzahl Anlagen"
        ' UltraTabPageControl3
        Me.UltraTabPageControl3.Controls.Add(Me.Group_EEWaermeG_bis_2023_2)
        Me.UltraTabPageControl3.Controls.Add(Me.Group_EEWaermeG_bis_2023_1)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(866, 434)
        ' Group_EEWaermeG_bis_2023_2
        Me.Group_EEWaermeG_bis_2023_2.Controls.Add(Me.Text_Anforderung_nach_GEG_16_unterschritten)
        Me.Group_EEWaermeG_bis_2023_2.Controls.Add(Me.Label15)
        Me.Group_EEWaermeG_bis_2023_2.Controls.Add(Me.Label7)
        Me.Group_EEWaermeG_bis_2023_2.Controls.Add(Me.Check_verschaerft_nach_GEG_45_eingehalten)
        Me.Group_EEWaermeG_bis_2023_2.Controls.Add(Me.Label_EEWaermeG_2)
        Me.Group_EEWaermeG_bis_2023_2.Controls.Add(Me.Text_verschaerft_nach_GEG_34)
        Me.Group_EEWaermeG_bis_2023_2.Controls.Add(Me.Label12)
        Me.Group_EEWaermeG_bis_2023_2.Controls.Add(Me.Label9)
        Me.Group_EEWaermeG_bis_2023_2.Controls.Add(Me.Check_verschaerft_nach_GEG_34_nicht_eingehalten)
        Me.Group_EEWaermeG_bis_2023_2.Name = "Group_EEWaermeG_bis_2023_2"
        Me.Group_EEWaermeG_bis_2023_2.Location = New System.Drawing.Point(0, 152)
        Me.Group_EEWaermeG_bis_2023_2.Size = New System.Drawing.Size(866, 175)
        Me.Group_EEWaermeG_bis_2023_2.Text = "Ersatzmaßnahmen"
        Me.Text_Anforderung_nach_GEG_16_unterschritten.Name = "Text_Anforderung_nach_GEG_16_unterschritten"
        Me.Text_Anforderung_nach_GEG_16_unterschritten.Location = New System.Drawing.Point(348, 82)
        Me.Text_Anforderung_nach_GEG_16_unterschritten.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anforderung_nach_GEG_16_unterschritten.DecimalPlaces = 1
        Me.Text_Anforderung_nach_GEG_16_unterschritten.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Label15.Name = "Label15"
        Me.Label15.Location = New System.Drawing.Point(42, 84)
        Me.Label15.Size = New System.Drawing.Size(300, 16)
        Me.Label15.Text = "Die Anforderungswerte nach § 16 GEG sind um"
        Me.Label7.Name = "Label7"
        Me.Label7.Location = New System.Drawing.Point(442, 84)
        Me.Label7.Size = New System.Drawing.Size(200, 16)
        Me.Label7.Text = "% unterschritten."
        Me.Check_verschaerft_nach_GEG_45_eingehalten.Name = "Check_verschaerft_nach_GEG_45_eingehalten"
        Me.Check_verschaerft_nach_GEG_45_eingehalten.Location = New System.Drawing.Point(25, 56)
        Me.Check_verschaerft_nach_GEG_45_eingehalten.Size = New System.Drawing.Size(800, 17)
        Me.Check_verschaerft_nach_GEG_45_eingehalten.Text = "Die nach § 45 GEG verschärften Anforderungswerte sind eingehalten."
        Me.Label_EEWaermeG_2.Name = "Label_EEWaermeG_2"
        Me.Label_EEWaermeG_2.Location = New System.Drawing.Point(22, 30)
        Me.Label_EEWaermeG_2.Size = New System.Drawing.Size(830, 24)
        Me.Label_EEWaermeG_2.Text = "Die Anforderungen werden durch eine Ersatzmaßnahme erfüllt."
        Me.Text_verschaerft_nach_GEG_34.Name = "Text_verschaerft_nach_GEG_34"
        Me.Text_verschaerft_nach_GEG_34.Location = New System.Drawing.Point(348, 110)
        Me.Text_verschaerft_nach_GEG_34.Size = New System.Drawing.Size(88, 20)
        Me.Text_verschaerft_nach_GEG_34.DecimalPlaces = 1
        Me.Text_verschaerft_nach_GEG_34.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Label12.Name = "Label12"
        Me.Label12.Location = New System.Drawing.Point(442, 112)
        Me.Label12.Size = New System.Drawing.Size(30, 16)
        Me.Label12.Text = "%"
        Me.Label9.Name = "Label9"
        Me.Label9.Location = New System.Drawing.Point(22, 112)
        Me.Label9.Size = New System.Drawing.Size(320, 16)
        Me.Label9.Text = "Verschärfter Anforderungswert nach § 34 GEG"
        Me.Check_verschaerft_nach_GEG_34_nicht_eingehalten.Name = "Check_verschaerft_nach_GEG_34_nicht_eingehalten"
        Me.Check_verschaerft_nach_GEG_34_nicht_eingehalten.Location = New System.Drawing.Point(480, 112)
        Me.Check_verschaerft_nach_GEG_34_nicht_eingehalten.Size = New System.Drawing.Size(300, 17)
        Me.Check_verschaerft_nach_GEG_34_nicht_eingehalten.Text = "nicht eingehalten"
        ' Group_EEWaermeG_bis_2023_1
        Me.Group_EEWaermeG_bis_2023_1.Controls.Add(Me.Text_EE_Pflichterfuellung_2)
        Me.Group_EEWaermeG_bis_2023_1.Controls.Add(Me.Text_EE_Deckungsanteil_2)
        Me.Group_EEWaermeG_bis_2023_1.Controls.Add(Me.Label21)
        Me.Group_EEWaermeG_bis_2023_1.Controls.Add(Me.Label22)
        Me.Group_EEWaermeG_bis_2023_1.Controls.Add(Me.Label24)
        Me.Group_EEWaermeG_bis_2023_1.Controls.Add(Me.Text_EE_Pflichterfuellung_1)
        Me.Group_EEWaermeG_bis_2023_1.Controls.Add(Me.Text_EE_Deckungsanteil_1)
        Me.Group_EEWaermeG_bis_2023_1.Controls.Add(Me.Combo_EE_Art_2)
        Me.Group_EEWaermeG_bis_2023_1.Controls.Add(Me.Combo_EE_Art_1)
        Me.Group_EEWaermeG_bis_2023_1.Controls.Add(Me.Label_EEWaermeG_1)
        Me.Group_EEWaermeG_bis_2023_1.Name = "Group_EEWaermeG_bis_2023_1"
        Me.Group_EEWaermeG_bis_2023_1.Location = New System.Drawing.Point(0, 0)
        Me.Group_EEWaermeG_bis_2023_1.Size = New System.Drawing.Size(866, 146)
        Me.Group_EEWaermeG_bis_2023_1.Text = "Erneuerbare Energien"
        Me.Text_EE_Pflichterfuellung_2.Name = "Text_EE_Pflichterfuellung_2"
        Me.Text_EE_Pflichterfuellung_2.Location = New System.Drawing.Point(600, 105)
        Me.Text_EE_Pflichterfuellung_2.Size = New System.Drawing.Size(88, 20)
        Me.Text_EE_Pflichterfuellung_2.DecimalPlaces = 1
        Me.Text_EE_Pflichterfuellung_2.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_EE_Deckungsanteil_2.Name = "Text_EE_Deckungsanteil_2"
        Me.Text_EE_Deckungsanteil_2.Location = New System.Drawing.Point(440, 105)
        Me.Text_EE_Deckungsanteil_2.Size = New System.Drawing.Size(88, 20)
        Me.Text_EE_Deckungsanteil_2.DecimalPlaces = 1
        Me.Text_EE_Deckungsanteil_2.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Label21.Name = "Label21"
        Me.Label21.Location = New System.Drawing.Point(22, 58)
        Me.Label21.Size = New System.Drawing.Size(400, 16)
        Me.Label21.Text = "Art"
        Me.Label22.Name = "Label22"
        Me.Label22.Location = New System.Drawing.Point(440, 58)
        Me.Label22.Size = New System.Drawing.Size(150, 16)
        Me.Label22.Text = "Deckungsanteil [%]"
        Me.Label24.Name = "Label24"
        Me.Label24.Location = New System.Drawing.Point(600, 58)
        Me.Label24.Size = New System.Drawing.Size(150, 16)
        Me.Label24.Text = "Pflichterfüllung [%]"
        Me.Text_EE_Pflichterfuellung_1.Name = "Text_EE_Pflichterfuellung_1"
        Me.Text_EE_Pflichterfuellung_1.Location = New System.Drawing.Point(600, 78)
        Me.Text_EE_Pflichterfuellung_1.Size = New System.Drawing.Size(88, 20)
        Me.Text_EE_Pflichterfuellung_1.DecimalPlaces = 1
        Me.Text_EE_Pflichterfuellung_1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_EE_Deckungsanteil_1.Name = "Text_EE_Deckungsanteil_1"
        Me.Text_EE_Deckungsanteil_1.Location = New System.Drawing.Point(440, 78)
        Me.Text_EE_Deckungsanteil_1.Size = New System.Drawing.Size(88, 20)
        Me.Text_EE_Deckungsanteil_1.DecimalPlaces = 1
        Me.Text_EE_Deckungsanteil_1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Combo_EE_Art_2.Name = "Combo_EE_Art_2"
        Me.Combo_EE_Art_2.Location = New System.Drawing.Point(22, 105)
        Me.Combo_EE_Art_2.Size = New System.Drawing.Size(400, 21)
        Me.Combo_EE_Art_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_EE_Art_1.Name = "Combo_EE_Art_1"
        Me.Combo_EE_Art_1.Location = New System.Drawing.Point(22, 78)
        Me.Combo_EE_Art_1.Size = New System.Drawing.Size(400, 21)
        Me.Combo_EE_Art_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label_EEWaermeG_1.Name = "Label_EEWaermeG_1"
        Me.Label_EEWaermeG_1.Location = New System.Drawing.Point(22, 30)
        Me.Label_EEWaermeG_1.Size = New System.Drawing.Size(830, 24)
        Me.Label_EEWaermeG_1.Text = "Nutzung erneuerbarer Energien zur Deckung des Wärme- und Kältebedarfs"
        ' UltraTabPageControl6
        Me.UltraTabPageControl6.Controls.Add(Me.Group_Bilddateien_2)
        Me.UltraTabPageControl6.Controls.Add(Me.Group_Bilddateien_1)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(866, 434)
        ' Group_Bilddateien_2
        Me.Group_Bilddateien_2.Controls.Add(Me.Text_Unterschrift)
        Me.Group_Bilddateien_2.Controls.Add(Me.Button_Unterschrift_Loeschen)
        Me.Group_Bilddateien_2.Controls.Add(Me.Button_Unterschrift_Laden)
        Me.Group_Bilddateien_2.Controls.Add(Me.Picture_Unterschrift)
        Me.Group_Bilddateien_2.Name = "Group_Bilddateien_2"
        Me.Group_Bilddateien_2.Location = New System.Drawing.Point(0, 220)
        Me.Group_Bilddateien_2.Size = New System.Drawing.Size(866, 214)
        Me.Group_Bilddateien_2.Text = "Bild Unterschrift"
        Me.Text_Unterschrift.Name = "Text_Unterschrift"
        Me.Text_Unterschrift.Location = New System.Drawing.Point(25, 35)
        Me.Text_Unterschrift.Multiline = True
        Me.Text_Unterschrift.ReadOnly = True
        Me.Text_Unterschrift.Size = New System.Drawing.Size(570, 20)
        Me.Button_Unterschrift_Loeschen.Name = "Button_Unterschrift_Loeschen"
        Me.Button_Unterschrift_Loeschen.Location = New System.Drawing.Point(141, 61)
        Me.Button_Unterschrift_Loeschen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Unterschrift_Loeschen.Text = "Bild löschen"
        Me.Button_Unterschrift_Laden.Name = "Button_Unterschrift_Laden"
        Me.Button_Unterschrift_Laden.Location = New System.Drawing.Point(25, 61)
        Me.Button_Unterschrift_Laden.Size = New System.Drawing.Size(110, 31)
        Me.Button_Unterschrift_Laden.Text = "Bild laden"
        Me.Picture_Unterschrift.Name = "Picture_Unterschrift"
        Me.Picture_Unterschrift.Location = New System.Drawing.Point(601, 35)
        Me.Picture_Unterschrift.Size = New System.Drawing.Size(250, 163)
        Me.Picture_Unterschrift.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        ' Group_Bilddateien_1
        Me.Group_Bilddateien_1.Controls.Add(Me.Text_Hausfoto)
        Me.Group_Bilddateien_1.Controls.Add(Me.Button_Bild_Loeschen)
        Me.Group_Bilddateien_1.Controls.Add(Me.Button_Bild_Laden)
        Me.Group_Bilddateien_1.Controls.Add(Me.Picture_Hausfoto)
        Me.Group_Bilddateien_1.Name = "Group_Bilddateien_1"
        Me.Group_Bilddateien_1.Location = New System.Drawing.Point(0, 0)
        Me.Group_Bilddateien_1.Size = New System.Drawing.Size(866, 214)
        Me.Group_Bilddateien_1.Text = "Gebäudefoto"
        Me.Text_Hausfoto.Name = "Text_Hausfoto"
        Me.Text_Hausfoto.Location = New System.Drawing.Point(25, 35)
        Me.Text_Hausfoto.Multiline = True
        Me.Text_Hausfoto.ReadOnly = True
        Me.Text_Hausfoto.Size = New System.Drawing.Size(570, 20)
        Me.Button_Bild_Loeschen.Name = "Button_Bild_Loeschen"
        Me.Button_Bild_Loeschen.Location = New System.Drawing.Point(141, 61)
        Me.Button_Bild_Loeschen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Bild_Loeschen.Text = "Bild löschen"
        Me.Button_Bild_Laden.Name = "Button_Bild_Laden"
        Me.Button_Bild_Laden.Location = New System.Drawing.Point(25, 61)
        Me.Button_Bild_Laden.Size = New System.Drawing.Size(110, 31)
        Me.Button_Bild_Laden.Text = "Bild laden"
        Me.Picture_Hausfoto.Name = "Picture_Hausfoto"
        Me.Picture_Hausfoto.Location = New System.Drawing.Point(601, 35)
        Me.Picture_Hausfoto.Size = New System.Drawing.Size(250, 162)
        Me.Picture_Hausfoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        ' UltraTabPageControl7
        Me.UltraTabPageControl7.Controls.Add(Me.Group_Energieausweis_erstellen)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        ' Group_Energieausweis_erstellen
        Me.Group_Energieausweis_erstellen.Controls.Add(Me.Button_LOG_Ordner_oeffnen)
        Me.Group_Energieausweis_erstellen.Controls.Add(Me.Button_Energieausweis_erzeugen)
        Me.Group_Energieausweis_erstellen.Controls.Add(Me.Button_Vorschau_Energieausweis_erzeugen)
        Me.Group_Energieausweis_erstellen.Controls.Add(Me.Button_Ausgabeordner_oeffnen)
        Me.Group_Energieausweis_erstellen.Controls.Add(Me.TextBox4)
        Me.Group_Energieausweis_erstellen.Controls.Add(Me.TextBox3)
        Me.Group_Energieausweis_erstellen.Controls.Add(Me.TextBox2)
        Me.Group_Energieausweis_erstellen.Controls.Add(Me.TextBox1)
        Me.Group_Energieausweis_erstellen.Name = "Group_Energieausweis_erstellen"
        Me.Group_Energieausweis_erstellen.Location = New System.Drawing.Point(0, 0)
        Me.Group_Energieausweis_erstellen.Size = New System.Drawing.Size(866, 200)
        Me.Group_Energieausweis_erstellen.Text = "Energieausweis erstellen"
        Me.Button_LOG_Ordner_oeffnen.Name = "Button_LOG_Ordner_oeffnen"
        Me.Button_LOG_Ordner_oeffnen.Location = New System.Drawing.Point(22, 148)
        Me.Button_LOG_Ordner_oeffnen.Size = New System.Drawing.Size(201, 30)
        Me.Button_LOG_Ordner_oeffnen.Text = "Ordner LOG Datei öffnen."
        Me.Button_Energieausweis_erzeugen.Name = "Button_Energieausweis_erzeugen"
        Me.Button_Energieausweis_erzeugen.Location = New System.Drawing.Point(22, 68)
        Me.Button_Energieausweis_erzeugen.Size = New System.Drawing.Size(201, 30)
        Me.Button_Energieausweis_erzeugen.Text = "Endgültigen Energieausweis erzeugen / Registriernummer holen"
        Me.Button_Vorschau_Energieausweis_erzeugen.Name = "Button_Vorschau_Energieausweis_erzeugen"
        Me.Button_Vorschau_Energieausweis_erzeugen.Location = New System.Drawing.Point(22, 28)
        Me.Button_Vorschau_Energieausweis_erzeugen.Size = New System.Drawing.Size(201, 30)
        Me.Button_Vorschau_Energieausweis_erzeugen.Text = "Vorschau als PDF erzeugen"
        Me.Button_Ausgabeordner_oeffnen.Name = "Button_Ausgabeordner_oeffnen"
        Me.Button_Ausgabeordner_oeffnen.Location = New System.Drawing.Point(22, 108)
        Me.Button_Ausgabeordner_oeffnen.Size = New System.Drawing.Size(201, 30)
        Me.Button_Ausgabeordner_oeffnen.Text = "Ordner Energieausweise / XML öffnen."
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Location = New System.Drawing.Point(235, 148)
        Me.TextBox4.Size = New System.Drawing.Size(600, 30)
        Me.TextBox4.Multiline = True
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Text = "Öffnet den Ordner mit der Protokolldatei."
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Location = New System.Drawing.Point(235, 108)
        Me.TextBox3.Size = New System.Drawing.Size(600, 30)
        Me.TextBox3.Multiline = True
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Text = "Öffnet den Ordner mit den erzeugten Dateien."
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Location = New System.Drawing.Point(235, 68)
        Me.TextBox2.Size = New System.Drawing.Size(600, 30)
        Me.TextBox2.Multiline = True
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Text = "Erzeugt den endgültigen Energieausweis."
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Location = New System.Drawing.Point(235, 28)
        Me.TextBox1.Size = New System.Drawing.Size(600, 30)
        Me.TextBox1.Multiline = True
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Text = "Erzeugt eine Vorschau des Energieausweises."
        ' UltraTabPageControl8
        Me.UltraTabPageControl8.Controls.Add(Me.Group_EEWaermeG_ab_2024_1)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        ' Group_EEWaermeG_ab_2024_1
        Me.Group_EEWaermeG_ab_2024_1.Controls.Add(Me.Button_EE_ab_2024_Erfuellung_Berechnung_Liste)
        Me.Group_EEWaermeG_ab_2024_1.Name = "Group_EEWaermeG_ab_2024_1"
        Me.Group_EEWaermeG_ab_2024_1.Location = New System.Drawing.Point(0, 0)
        Me.Group_EEWaermeG_ab_2024_1.Size = New System.Drawing.Size(866, 120)
        Me.Group_EEWaermeG_ab_2024_1.Text = "Erneuerbare Energien"
        Me.Button_EE_ab_2024_Erfuellung_Berechnung_Liste.Name = "Button_EE_ab_2024_Erfuellung_Berechnung_Liste"
        Me.Button_EE_ab_2024_Erfuellung_Berechnung_Liste.Location = New System.Drawing.Point(22, 30)
        Me.Button_EE_ab_2024_Erfuellung_Berechnung_Liste.Size = New System.Drawing.Size(300, 30)
        Me.Button_EE_ab_2024_Erfuellung_Berechnung_Liste.Text = "Erfüllung berechnen / Liste öffnen"
        ' UltraTabPageControl9
        Me.UltraTabPageControl9.Controls.Add(Me.Group_Energieausweis_2025_erstellen)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        ' Group_Energieausweis_2025_erstellen
        Me.Group_Energieausweis_2025_erstellen.Controls.Add(Me.Button_Registriernummer_2025)
        Me.Group_Energieausweis_2025_erstellen.Controls.Add(Me.TextBox9)
        Me.Group_Energieausweis_2025_erstellen.Controls.Add(Me.TextBox6)
        Me.Group_Energieausweis_2025_erstellen.Controls.Add(Me.TextBox7)
        Me.Group_Energieausweis_2025_erstellen.Controls.Add(Me.TextBox8)
        Me.Group_Energieausweis_2025_erstellen.Controls.Add(Me.Button_Vorschau_Energieausweis_erzeugen_2025)
        Me.Group_Energieausweis_2025_erstellen.Controls.Add(Me.Button_Ausgabeordner_oeffnen_2025)
        Me.Group_Energieausweis_2025_erstellen.Controls.Add(Me.Button_Energieausweis_erzeugen_2025)
        Me.Group_Energieausweis_2025_erstellen.Controls.Add(Me.Check_Registriernummer_Laden)
        Me.Group_Energieausweis_2025_erstellen.Name = "Group_Energieausweis_2025_erstellen"
        Me.Group_Energieausweis_2025_erstellen.Location = New System.Drawing.Point(0, 0)
        Me.Group_Energieausweis_2025_erstellen.Size = New System.Drawing.Size(866, 240)
        Me.Group_Energieausweis_2025_erstellen.Text = "Energieausweis erstellen"
        Me.Button_Registriernummer_2025.Name = "Button_Registriernummer_2025"
        Me.Button_Registriernummer_2025.Location = New System.Drawing.Point(22, 68)
        Me.Button_Registriernummer_2025.Size = New System.Drawing.Size(201, 30)
        Me.Button_Registriernummer_2025.Text = "Registriernummer holen"
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Location = New System.Drawing.Point(235, 148)
        Me.TextBox9.Size = New System.Drawing.Size(600, 30)
        Me.TextBox9.Multiline = True
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Text = "Öffnet den Ordner mit den erzeugten Dateien."
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Location = New System.Drawing.Point(235, 28)
        Me.TextBox6.Size = New System.Drawing.Size(600, 30)
        Me.TextBox6.Multiline = True
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Text = "Erzeugt eine Vorschau des Energieausweises."
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Location = New System.Drawing.Point(235, 68)
        Me.TextBox7.Size = New System.Drawing.Size(600, 30)
        Me.TextBox7.Multiline = True
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Text = "Holt die Registriernummer für diesen Energieausweis."
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Location = New System.Drawing.Point(235, 108)
        Me.TextBox8.Size = New System.Drawing.Size(600, 30)
        Me.TextBox8.Multiline = True
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Text = "Erzeugt den endgültigen Energieausweis."
        Me.Button_Vorschau_Energieausweis_erzeugen_2025.Name = "Button_Vorschau_Energieausweis_erzeugen_2025"
        Me.Button_Vorschau_Energieausweis_erzeugen_2025.Location = New System.Drawing.Point(22, 28)
        Me.Button_Vorschau_Energieausweis_erzeugen_2025.Size = New System.Drawing.Size(201, 30)
        Me.Button_Vorschau_Energieausweis_erzeugen_2025.Text = "Vorschau erzeugen"
        Me.Button_Ausgabeordner_oeffnen_2025.Name = "Button_Ausgabeordner_oeffnen_2025"
        Me.Button_Ausgabeordner_oeffnen_2025.Location = New System.Drawing.Point(22, 148)
        Me.Button_Ausgabeordner_oeffnen_2025.Size = New System.Drawing.Size(201, 30)
        Me.Button_Ausgabeordner_oeffnen_2025.Text = "Ordner öffnen"
        Me.Button_Energieausweis_erzeugen_2025.Name = "Button_Energieausweis_erzeugen_2025"
        Me.Button_Energieausweis_erzeugen_2025.Location = New System.Drawing.Point(22, 108)
        Me.Button_Energieausweis_erzeugen_2025.Size = New System.Drawing.Size(201, 30)
        Me.Button_Energieausweis_erzeugen_2025.Text = "Energieausweis erzeugen"
        Me.Check_Registriernummer_Laden.Name = "Check_Registriernummer_Laden"
        Me.Check_Registriernummer_Laden.Location = New System.Drawing.Point(22, 190)
        Me.Check_Registriernummer_Laden.Size = New System.Drawing.Size(600, 17)
        Me.Check_Registriernummer_Laden.Text = "Beim Erzeugen die bereits geholte Registriernummer laden"
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Location = New System.Drawing.Point(790, 12)
        Me.Button_OK.Size = New System.Drawing.Size(110, 29)
        Me.Button_OK.Text = "OK"
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Location = New System.Drawing.Point(790, 47)
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 29)
        Me.Button_Abbrechen.Text = "Abbrechen"
        ' Box_Ergebnisprotokoll
        Me.Box_Ergebnisprotokoll.Controls.Add(Me.Browser_Ergebnisprotokoll)
        Me.Box_Ergebnisprotokoll.Controls.Add(Me.Button_Box_Ergebnisprotokoll)
        Me.Box_Ergebnisprotokoll.Name = "Box_Ergebnisprotokoll"
        Me.Box_Ergebnisprotokoll.Location = New System.Drawing.Point(12, 88)
        Me.Box_Ergebnisprotokoll.Size = New System.Drawing.Size(888, 560)
        Me.Box_Ergebnisprotokoll.Visible = False
        Me.Box_Ergebnisprotokoll.Text = "Ergebnisprotokoll"
        Me.Browser_Ergebnisprotokoll.Name = "Browser_Ergebnisprotokoll"
        Me.Browser_Ergebnisprotokoll.Location = New System.Drawing.Point(10, 56)
        Me.Browser_Ergebnisprotokoll.Size = New System.Drawing.Size(866, 490)
        Me.Button_Box_Ergebnisprotokoll.Name = "Button_Box_Ergebnisprotokoll"
        Me.Button_Box_Ergebnisprotokoll.Location = New System.Drawing.Point(10, 20)
        Me.Button_Box_Ergebnisprotokoll.Size = New System.Drawing.Size(110, 30)
        Me.Button_Box_Ergebnisprotokoll.Text = "Schließen"
        '
        'Form_Projekt_4108_18599_WB_Drucken_EPass_2020
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(912, 740)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.Box_Ergebnisprotokoll)
        Me.Name = "Form_Projekt_4108_18599_WB_Drucken_EPass_2020"
        Me.Text = "Form_Projekt_4108_18599_WB_Drucken_EPass_2020"
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
