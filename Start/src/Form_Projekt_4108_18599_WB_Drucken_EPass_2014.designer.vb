Partial Class Form_Projekt_4108_18599_WB_Drucken_EPass_2014
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist NICHT möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Tab_Energetische_Daten As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab_Projekt_4108_WB_Drucken_EPass_2014 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab_5_Firmendaten_Druck_V1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab_6_EEWAermeG As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab_6_Modernisierung As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab_9_Bilddateien As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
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
        Me.Check_Kuehlung = New System.Windows.Forms.CheckBox()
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
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Projektdaten = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_PLZ = New System.Windows.Forms.MaskedTextBox()
        Me.Text_ProjektNr = New System.Windows.Forms.NumericUpDown()
        Me.Button_Energieträger_Vorschlag = New System.Windows.Forms.Button()
        Me.Text_Wesentliche_Energietraeger = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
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
        Me.Text_Gebaeudeteil = New System.Windows.Forms.TextBox()
        Me.Label_Gebaeudeteil = New System.Windows.Forms.Label()
        Me.Label_Strasse = New System.Windows.Forms.Label()
        Me.Label_PLZ = New System.Windows.Forms.Label()
        Me.Text_Strasse = New System.Windows.Forms.TextBox()
        Me.Text_Ort = New System.Windows.Forms.TextBox()
        Me.Label_Ort = New System.Windows.Forms.Label()
        Me.Label_Bauvorhaben = New System.Windows.Forms.Label()
        Me.Text_Bauvorhaben = New System.Windows.Forms.TextBox()
        Me.Label_ProjektNr = New System.Windows.Forms.Label()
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
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_EEWaermeG_2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_verschaerft_nach_EEWaermeG_8 = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Check_verschaerft_nach_EEWaermeG_7_1_2_eingehalten = New System.Windows.Forms.CheckBox()
        Me.Label_EEWaermeG_2 = New System.Windows.Forms.Label()
        Me.Text_spezifischer_Transmissionsverlust_verschaerft = New System.Windows.Forms.NumericUpDown()
        Me.Text_Primaerenergieanforderungswert_verschaerft = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Group_EEWaermeG_1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_EEWaermeG_1 = New System.Windows.Forms.Label()
        Me.Text_EEWaermeG_Anteil_3 = New System.Windows.Forms.NumericUpDown()
        Me.Text_EEWaermeG_Anteil_2 = New System.Windows.Forms.NumericUpDown()
        Me.Text_EEWaermeG_Anteil_1 = New System.Windows.Forms.NumericUpDown()
        Me.Label_EEWaermeG_Anteil = New System.Windows.Forms.Label()
        Me.Text_EEWaermeG_Art_3 = New System.Windows.Forms.TextBox()
        Me.Label_EEWaermeG_Art = New System.Windows.Forms.Label()
        Me.Text_EEWaermeG_Art_1 = New System.Windows.Forms.TextBox()
        Me.Text_EEWaermeG_Art_2 = New System.Windows.Forms.TextBox()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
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
        Me.Text_Modernisierung_Massnahmenbeschreibung_8 = New System.Windows.Forms.TextBox()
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
        Me.Label_Modernisierung_Nr = New System.Windows.Forms.Label()
        Me.Text_Modernisierung_Amortisation_1 = New System.Windows.Forms.NumericUpDown()
        Me.Text_Modernisierung_Massnahmenbeschreibung_1 = New System.Windows.Forms.TextBox()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Unterschrift = New System.Windows.Forms.TextBox()
        Me.Button_Unterschrift_Loeschen = New System.Windows.Forms.Button()
        Me.Button_Unterschrift_Laden = New System.Windows.Forms.Button()
        Me.Picture_Unterschrift = New System.Windows.Forms.PictureBox()
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Hausfoto = New System.Windows.Forms.TextBox()
        Me.Button_Bild_Loeschen = New System.Windows.Forms.Button()
        Me.Button_Bild_Laden = New System.Windows.Forms.Button()
        Me.Picture_Hausfoto = New System.Windows.Forms.PictureBox()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.Button_Energieausweis_erzeugen = New System.Windows.Forms.Button()
        Me.Button_Vorschau_Energieausweis_erzeugen = New System.Windows.Forms.Button()
        Me.TabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Button_Ausgabeordner_oeffnen = New System.Windows.Forms.Button()
        Me.Button_LOG_Ordner_oeffnen = New System.Windows.Forms.Button()
        Me.Button_Vorschau_Druckapplikation = New System.Windows.Forms.Button()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Group_Energieausweis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Energieausweis.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Group_Projektdaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Projektdaten.SuspendLayout()
        CType(Me.Text_ProjektNr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anzahl_Wohneinheiten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Baujahr_Anlage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Baujahr_Gebaeude, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Group_Zugangsdaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Zugangsdaten.SuspendLayout()
        CType(Me.Group_Firmendaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Firmendaten.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Group_EEWaermeG_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_EEWaermeG_2.SuspendLayout()
        CType(Me.Text_verschaerft_nach_EEWaermeG_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_spezifischer_Transmissionsverlust_verschaerft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Primaerenergieanforderungswert_verschaerft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_EEWaermeG_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_EEWaermeG_1.SuspendLayout()
        CType(Me.Text_EEWaermeG_Anteil_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_EEWaermeG_Anteil_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_EEWaermeG_Anteil_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.Text_Modernisierung_Kosten_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Modernisierung_Amortisation_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Modernisierung_Kosten_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Modernisierung_Amortisation_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Modernisierung_Kosten_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Modernisierung_Amortisation_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Modernisierung_Kosten_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Modernisierung_Amortisation_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Modernisierung_Kosten_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Modernisierung_Amortisation_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Modernisierung_Kosten_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Modernisierung_Amortisation_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Modernisierung_Kosten_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Modernisierung_Amortisation_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Modernisierung_Kosten_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Modernisierung_Amortisation_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Modernisierung_Kosten_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Modernisierung_Amortisation_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Modernisierung_Kosten_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Modernisierung_Amortisation_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        CType(Me.Picture_Unterschrift, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.Picture_Hausfoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Group_Energieausweis)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(866, 434)
        '
        'Group_Energieausweis
        '
        Me.Group_Energieausweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Energieausweis.Controls.Add(Me.Text_Registriernummer)
        Me.Group_Energieausweis.Controls.Add(Me.Check_Vereinfachte_Datenaufnahme)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Anbaugrad)
        Me.Group_Energieausweis.Controls.Add(Me.Combo_Anbaugrad)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Gebaeudetyp)
        Me.Group_Energieausweis.Controls.Add(Me.Combo_Gebaeudetyp)
        Me.Group_Energieausweis.Controls.Add(Me.Text_Angaben_erhaeltlich)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Bemerkung)
        Me.Group_Energieausweis.Controls.Add(Me.Check_Kuehlung)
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
        Me.Group_Energieausweis.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Energieausweis.Location = New System.Drawing.Point(0, 0)
        Me.Group_Energieausweis.Name = "Group_Energieausweis"
        Me.Group_Energieausweis.Size = New System.Drawing.Size(866, 434)
        Me.Group_Energieausweis.TabIndex = 6
        Me.Group_Energieausweis.Text = "Energieausweis"
        Me.Group_Energieausweis.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Text_Registriernummer
        '
        Me.Text_Registriernummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Text_Registriernummer.Location = New System.Drawing.Point(224, 29)
        Me.Text_Registriernummer.Mask = "LL-0000-000000000"
        Me.Text_Registriernummer.Name = "Text_Registriernummer"
        Me.Text_Registriernummer.Size = New System.Drawing.Size(216, 26)
        Me.Text_Registriernummer.TabIndex = 0
        Me.Text_Registriernummer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Check_Vereinfachte_Datenaufnahme
        '
        Me.Check_Vereinfachte_Datenaufnahme.AutoSize = True
        Me.Check_Vereinfachte_Datenaufnahme.BackColor = System.Drawing.Color.Transparent
        Me.Check_Vereinfachte_Datenaufnahme.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Vereinfachte_Datenaufnahme.Location = New System.Drawing.Point(26, 360)
        Me.Check_Vereinfachte_Datenaufnahme.Name = "Check_Vereinfachte_Datenaufnahme"
        Me.Check_Vereinfachte_Datenaufnahme.Size = New System.Drawing.Size(249, 17)
        Me.Check_Vereinfachte_Datenaufnahme.TabIndex = 13
        Me.Check_Vereinfachte_Datenaufnahme.Text = "Vereinfachte Datenaufnahme (§9 Abs. 2 EnEV)"
        Me.Check_Vereinfachte_Datenaufnahme.UseVisualStyleBackColor = False
        '
        'Label_Anbaugrad
        '
        Me.Label_Anbaugrad.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anbaugrad.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anbaugrad.Location = New System.Drawing.Point(22, 117)
        Me.Label_Anbaugrad.Name = "Label_Anbaugrad"
        Me.Label_Anbaugrad.Size = New System.Drawing.Size(189, 16)
        Me.Label_Anbaugrad.TabIndex = 208
        Me.Label_Anbaugrad.Text = "Anbaugrad"
        Me.Label_Anbaugrad.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Anbaugrad
        '
        Me.Combo_Anbaugrad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Anbaugrad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Anbaugrad.FormattingEnabled = True
        Me.Combo_Anbaugrad.Location = New System.Drawing.Point(224, 115)
        Me.Combo_Anbaugrad.Name = "Combo_Anbaugrad"
        Me.Combo_Anbaugrad.Size = New System.Drawing.Size(625, 21)
        Me.Combo_Anbaugrad.TabIndex = 3
        '
        'Label_Gebaeudetyp
        '
        Me.Label_Gebaeudetyp.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gebaeudetyp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Gebaeudetyp.Location = New System.Drawing.Point(22, 90)
        Me.Label_Gebaeudetyp.Name = "Label_Gebaeudetyp"
        Me.Label_Gebaeudetyp.Size = New System.Drawing.Size(189, 16)
        Me.Label_Gebaeudetyp.TabIndex = 206
        Me.Label_Gebaeudetyp.Text = "Gebäudetyp"
        Me.Label_Gebaeudetyp.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Gebaeudetyp
        '
        Me.Combo_Gebaeudetyp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Gebaeudetyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Gebaeudetyp.FormattingEnabled = True
        Me.Combo_Gebaeudetyp.Location = New System.Drawing.Point(224, 88)
        Me.Combo_Gebaeudetyp.Name = "Combo_Gebaeudetyp"
        Me.Combo_Gebaeudetyp.Size = New System.Drawing.Size(625, 21)
        Me.Combo_Gebaeudetyp.TabIndex = 2
        '
        'Text_Angaben_erhaeltlich
        '
        Me.Text_Angaben_erhaeltlich.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Angaben_erhaeltlich.Location = New System.Drawing.Point(224, 389)
        Me.Text_Angaben_erhaeltlich.Multiline = True
        Me.Text_Angaben_erhaeltlich.Name = "Text_Angaben_erhaeltlich"
        Me.Text_Angaben_erhaeltlich.Size = New System.Drawing.Size(625, 20)
        Me.Text_Angaben_erhaeltlich.TabIndex = 14
        '
        'Label_Bemerkung
        '
        Me.Label_Bemerkung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bemerkung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Bemerkung.Location = New System.Drawing.Point(23, 390)
        Me.Label_Bemerkung.Name = "Label_Bemerkung"
        Me.Label_Bemerkung.Size = New System.Drawing.Size(194, 32)
        Me.Label_Bemerkung.TabIndex = 203
        Me.Label_Bemerkung.Text = "Hinweis, wo genauere Angaben zu den Empfehlungen ggfs. erhältlich sind."
        '
        'Check_Kuehlung
        '
        Me.Check_Kuehlung.AutoSize = True
        Me.Check_Kuehlung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Kuehlung.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Kuehlung.Location = New System.Drawing.Point(26, 278)
        Me.Check_Kuehlung.Name = "Check_Kuehlung"
        Me.Check_Kuehlung.Size = New System.Drawing.Size(172, 17)
        Me.Check_Kuehlung.TabIndex = 10
        Me.Check_Kuehlung.Text = "Anlage zur Kühlung vorhanden"
        Me.Check_Kuehlung.UseVisualStyleBackColor = False
        '
        'Text_Erneuerbare_Energien_Anwendung
        '
        Me.Text_Erneuerbare_Energien_Anwendung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Erneuerbare_Energien_Anwendung.Location = New System.Drawing.Point(224, 221)
        Me.Text_Erneuerbare_Energien_Anwendung.MaxLength = 40
        Me.Text_Erneuerbare_Energien_Anwendung.Name = "Text_Erneuerbare_Energien_Anwendung"
        Me.Text_Erneuerbare_Energien_Anwendung.Size = New System.Drawing.Size(625, 20)
        Me.Text_Erneuerbare_Energien_Anwendung.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(22, 224)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 201
        Me.Label1.Text = "Anwendung"
        '
        'Label_Lueftungskonzept
        '
        Me.Label_Lueftungskonzept.AutoSize = True
        Me.Label_Lueftungskonzept.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftungskonzept.Location = New System.Drawing.Point(22, 250)
        Me.Label_Lueftungskonzept.Name = "Label_Lueftungskonzept"
        Me.Label_Lueftungskonzept.Size = New System.Drawing.Size(86, 13)
        Me.Label_Lueftungskonzept.TabIndex = 199
        Me.Label_Lueftungskonzept.Text = "Lüftungskonzept"
        '
        'Combo_Lueftungskonzept
        '
        Me.Combo_Lueftungskonzept.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Lueftungskonzept.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Lueftungskonzept.FormattingEnabled = True
        Me.Combo_Lueftungskonzept.Location = New System.Drawing.Point(224, 247)
        Me.Combo_Lueftungskonzept.Name = "Combo_Lueftungskonzept"
        Me.Combo_Lueftungskonzept.Size = New System.Drawing.Size(625, 21)
        Me.Combo_Lueftungskonzept.TabIndex = 9
        '
        'Label_Registriernummer
        '
        Me.Label_Registriernummer.BackColor = System.Drawing.Color.Transparent
        Me.Label_Registriernummer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Registriernummer.Location = New System.Drawing.Point(22, 35)
        Me.Label_Registriernummer.Name = "Label_Registriernummer"
        Me.Label_Registriernummer.Size = New System.Drawing.Size(126, 16)
        Me.Label_Registriernummer.TabIndex = 197
        Me.Label_Registriernummer.Text = "Registriernummer"
        Me.Label_Registriernummer.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Weitere_Informationen
        '
        Me.Check_Weitere_Informationen.AutoSize = True
        Me.Check_Weitere_Informationen.BackColor = System.Drawing.Color.Transparent
        Me.Check_Weitere_Informationen.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Weitere_Informationen.Location = New System.Drawing.Point(26, 332)
        Me.Check_Weitere_Informationen.Name = "Check_Weitere_Informationen"
        Me.Check_Weitere_Informationen.Size = New System.Drawing.Size(319, 17)
        Me.Check_Weitere_Informationen.TabIndex = 12
        Me.Check_Weitere_Informationen.Text = "Dem Energieausweis sind zusätzliche Informationen beigefügt."
        Me.Check_Weitere_Informationen.UseVisualStyleBackColor = False
        '
        'Text_Erneuerbare_Energien
        '
        Me.Text_Erneuerbare_Energien.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Erneuerbare_Energien.Location = New System.Drawing.Point(224, 195)
        Me.Text_Erneuerbare_Energien.MaxLength = 40
        Me.Text_Erneuerbare_Energien.Name = "Text_Erneuerbare_Energien"
        Me.Text_Erneuerbare_Energien.Size = New System.Drawing.Size(625, 20)
        Me.Text_Erneuerbare_Energien.TabIndex = 7
        '
        'Label_Erneuerbare_Energien
        '
        Me.Label_Erneuerbare_Energien.AutoSize = True
        Me.Label_Erneuerbare_Energien.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erneuerbare_Energien.Location = New System.Drawing.Point(22, 198)
        Me.Label_Erneuerbare_Energien.Name = "Label_Erneuerbare_Energien"
        Me.Label_Erneuerbare_Energien.Size = New System.Drawing.Size(110, 13)
        Me.Label_Erneuerbare_Energien.TabIndex = 193
        Me.Label_Erneuerbare_Energien.Text = "Erneuerbare Energien"
        '
        'Label_Ausstelldatum
        '
        Me.Label_Ausstelldatum.AutoSize = True
        Me.Label_Ausstelldatum.BackColor = System.Drawing.Color.Transparent
        Me.Label_Ausstelldatum.Location = New System.Drawing.Point(22, 173)
        Me.Label_Ausstelldatum.Name = "Label_Ausstelldatum"
        Me.Label_Ausstelldatum.Size = New System.Drawing.Size(72, 13)
        Me.Label_Ausstelldatum.TabIndex = 192
        Me.Label_Ausstelldatum.Text = "Ausstelldatum"
        '
        'DateAktuell
        '
        Me.DateAktuell.Location = New System.Drawing.Point(224, 169)
        Me.DateAktuell.Name = "DateAktuell"
        Me.DateAktuell.Size = New System.Drawing.Size(216, 20)
        Me.DateAktuell.TabIndex = 5
        '
        'Label_Anlass
        '
        Me.Label_Anlass.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlass.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anlass.Location = New System.Drawing.Point(22, 62)
        Me.Label_Anlass.Name = "Label_Anlass"
        Me.Label_Anlass.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anlass.TabIndex = 190
        Me.Label_Anlass.Text = "Anlass der Ausstellung"
        Me.Label_Anlass.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Anlass
        '
        Me.Combo_Anlass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Anlass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Anlass.FormattingEnabled = True
        Me.Combo_Anlass.Location = New System.Drawing.Point(224, 61)
        Me.Combo_Anlass.Name = "Combo_Anlass"
        Me.Combo_Anlass.Size = New System.Drawing.Size(625, 21)
        Me.Combo_Anlass.TabIndex = 1
        '
        'Label_Datenerhebung
        '
        Me.Label_Datenerhebung.AutoSize = True
        Me.Label_Datenerhebung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Datenerhebung.Location = New System.Drawing.Point(22, 145)
        Me.Label_Datenerhebung.Name = "Label_Datenerhebung"
        Me.Label_Datenerhebung.Size = New System.Drawing.Size(111, 13)
        Me.Label_Datenerhebung.TabIndex = 188
        Me.Label_Datenerhebung.Text = "Datenerhebung durch"
        '
        'Combo_Datenerhebung
        '
        Me.Combo_Datenerhebung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Datenerhebung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Datenerhebung.FormattingEnabled = True
        Me.Combo_Datenerhebung.Location = New System.Drawing.Point(224, 142)
        Me.Combo_Datenerhebung.Name = "Combo_Datenerhebung"
        Me.Combo_Datenerhebung.Size = New System.Drawing.Size(625, 21)
        Me.Combo_Datenerhebung.TabIndex = 4
        '
        'Check_Sommerlicher_WS
        '
        Me.Check_Sommerlicher_WS.AutoSize = True
        Me.Check_Sommerlicher_WS.BackColor = System.Drawing.Color.Transparent
        Me.Check_Sommerlicher_WS.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Sommerlicher_WS.Location = New System.Drawing.Point(26, 305)
        Me.Check_Sommerlicher_WS.Name = "Check_Sommerlicher_WS"
        Me.Check_Sommerlicher_WS.Size = New System.Drawing.Size(279, 17)
        Me.Check_Sommerlicher_WS.TabIndex = 11
        Me.Check_Sommerlicher_WS.Text = "Sommerlicher Wärmeschutz eingehalten (bei Neubau)"
        Me.Check_Sommerlicher_WS.UseVisualStyleBackColor = False
        '
        'Label_Gueltig_bis
        '
        Me.Label_Gueltig_bis.AutoSize = True
        Me.Label_Gueltig_bis.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gueltig_bis.Location = New System.Drawing.Point(446, 173)
        Me.Label_Gueltig_bis.Name = "Label_Gueltig_bis"
        Me.Label_Gueltig_bis.Size = New System.Drawing.Size(50, 13)
        Me.Label_Gueltig_bis.TabIndex = 184
        Me.Label_Gueltig_bis.Text = "Gültig bis"
        Me.Label_Gueltig_bis.Visible = False
        '
        'DateGueltig
        '
        Me.DateGueltig.Location = New System.Drawing.Point(567, 169)
        Me.DateGueltig.Name = "DateGueltig"
        Me.DateGueltig.Size = New System.Drawing.Size(216, 20)
        Me.DateGueltig.TabIndex = 6
        Me.DateGueltig.Visible = False
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Group_Projektdaten)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(866, 434)
        '
        'Group_Projektdaten
        '
        Me.Group_Projektdaten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Projektdaten.Controls.Add(Me.Text_PLZ)
        Me.Group_Projektdaten.Controls.Add(Me.Text_ProjektNr)
        Me.Group_Projektdaten.Controls.Add(Me.Button_Energieträger_Vorschlag)
        Me.Group_Projektdaten.Controls.Add(Me.Text_Wesentliche_Energietraeger)
        Me.Group_Projektdaten.Controls.Add(Me.Label21)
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
        Me.Group_Projektdaten.Controls.Add(Me.Text_Gebaeudeteil)
        Me.Group_Projektdaten.Controls.Add(Me.Label_Gebaeudeteil)
        Me.Group_Projektdaten.Controls.Add(Me.Label_Strasse)
        Me.Group_Projektdaten.Controls.Add(Me.Label_PLZ)
        Me.Group_Projektdaten.Controls.Add(Me.Text_Strasse)
        Me.Group_Projektdaten.Controls.Add(Me.Text_Ort)
        Me.Group_Projektdaten.Controls.Add(Me.Label_Ort)
        Me.Group_Projektdaten.Controls.Add(Me.Label_Bauvorhaben)
        Me.Group_Projektdaten.Controls.Add(Me.Text_Bauvorhaben)
        Me.Group_Projektdaten.Controls.Add(Me.Label_ProjektNr)
        Me.Group_Projektdaten.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Projektdaten.Location = New System.Drawing.Point(0, 0)
        Me.Group_Projektdaten.Name = "Group_Projektdaten"
        Me.Group_Projektdaten.Size = New System.Drawing.Size(866, 434)
        Me.Group_Projektdaten.TabIndex = 0
        Me.Group_Projektdaten.Text = "Projektdaten"
        Me.Group_Projektdaten.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Text_PLZ
        '
        Me.Text_PLZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Text_PLZ.Location = New System.Drawing.Point(154, 105)
        Me.Text_PLZ.Mask = "00000"
        Me.Text_PLZ.Name = "Text_PLZ"
        Me.Text_PLZ.Size = New System.Drawing.Size(88, 20)
        Me.Text_PLZ.TabIndex = 4
        Me.Text_PLZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_ProjektNr
        '
        Me.Text_ProjektNr.Location = New System.Drawing.Point(154, 54)
        Me.Text_ProjektNr.Maximum = New Decimal(New Integer() {1569325055, 23283064, 0, 0})
        Me.Text_ProjektNr.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_ProjektNr.Name = "Text_ProjektNr"
        Me.Text_ProjektNr.Size = New System.Drawing.Size(88, 20)
        Me.Text_ProjektNr.TabIndex = 1
        Me.Text_ProjektNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_ProjektNr.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Button_Energieträger_Vorschlag
        '
        Me.Button_Energieträger_Vorschlag.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Energieträger_Vorschlag.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Energieträger_Vorschlag.Location = New System.Drawing.Point(496, 286)
        Me.Button_Energieträger_Vorschlag.Name = "Button_Energieträger_Vorschlag"
        Me.Button_Energieträger_Vorschlag.Size = New System.Drawing.Size(71, 22)
        Me.Button_Energieträger_Vorschlag.TabIndex = 172
        Me.Button_Energieträger_Vorschlag.Text = "Vorschlag"
        Me.Button_Energieträger_Vorschlag.UseVisualStyleBackColor = True
        '
        'Text_Wesentliche_Energietraeger
        '
        Me.Text_Wesentliche_Energietraeger.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Wesentliche_Energietraeger.Location = New System.Drawing.Point(154, 288)
        Me.Text_Wesentliche_Energietraeger.MaxLength = 40
        Me.Text_Wesentliche_Energietraeger.Name = "Text_Wesentliche_Energietraeger"
        Me.Text_Wesentliche_Energietraeger.Size = New System.Drawing.Size(336, 20)
        Me.Text_Wesentliche_Energietraeger.TabIndex = 13
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(22, 286)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(136, 19)
        Me.Label21.TabIndex = 171
        Me.Label21.Text = "Wesentliche Energieträger"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Altersklasse_Anlage
        '
        Me.Label_Altersklasse_Anlage.BackColor = System.Drawing.Color.Transparent
        Me.Label_Altersklasse_Anlage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Altersklasse_Anlage.Location = New System.Drawing.Point(260, 236)
        Me.Label_Altersklasse_Anlage.Name = "Label_Altersklasse_Anlage"
        Me.Label_Altersklasse_Anlage.Size = New System.Drawing.Size(68, 16)
        Me.Label_Altersklasse_Anlage.TabIndex = 169
        Me.Label_Altersklasse_Anlage.Text = "Altersklasse"
        Me.Label_Altersklasse_Anlage.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Altersklasse_Anlage
        '
        Me.Combo_Altersklasse_Anlage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Altersklasse_Anlage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Altersklasse_Anlage.FormattingEnabled = True
        Me.Combo_Altersklasse_Anlage.Location = New System.Drawing.Point(334, 234)
        Me.Combo_Altersklasse_Anlage.Name = "Combo_Altersklasse_Anlage"
        Me.Combo_Altersklasse_Anlage.Size = New System.Drawing.Size(233, 21)
        Me.Combo_Altersklasse_Anlage.TabIndex = 11
        '
        'Label_Altersklasse_Gebaeude
        '
        Me.Label_Altersklasse_Gebaeude.BackColor = System.Drawing.Color.Transparent
        Me.Label_Altersklasse_Gebaeude.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Altersklasse_Gebaeude.Location = New System.Drawing.Point(260, 212)
        Me.Label_Altersklasse_Gebaeude.Name = "Label_Altersklasse_Gebaeude"
        Me.Label_Altersklasse_Gebaeude.Size = New System.Drawing.Size(68, 16)
        Me.Label_Altersklasse_Gebaeude.TabIndex = 168
        Me.Label_Altersklasse_Gebaeude.Text = "Altersklasse"
        Me.Label_Altersklasse_Gebaeude.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Altersklasse_Gebaeude
        '
        Me.Combo_Altersklasse_Gebaeude.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Altersklasse_Gebaeude.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Altersklasse_Gebaeude.FormattingEnabled = True
        Me.Combo_Altersklasse_Gebaeude.Location = New System.Drawing.Point(334, 210)
        Me.Combo_Altersklasse_Gebaeude.Name = "Combo_Altersklasse_Gebaeude"
        Me.Combo_Altersklasse_Gebaeude.Size = New System.Drawing.Size(233, 21)
        Me.Combo_Altersklasse_Gebaeude.TabIndex = 9
        '
        'Label_Bundesland
        '
        Me.Label_Bundesland.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bundesland.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Bundesland.Location = New System.Drawing.Point(22, 159)
        Me.Label_Bundesland.Name = "Label_Bundesland"
        Me.Label_Bundesland.Size = New System.Drawing.Size(123, 16)
        Me.Label_Bundesland.TabIndex = 167
        Me.Label_Bundesland.Text = "Bundesland"
        Me.Label_Bundesland.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Bundesland
        '
        Me.Combo_Bundesland.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Bundesland.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Bundesland.FormattingEnabled = True
        Me.Combo_Bundesland.Location = New System.Drawing.Point(154, 157)
        Me.Combo_Bundesland.Name = "Combo_Bundesland"
        Me.Combo_Bundesland.Size = New System.Drawing.Size(413, 21)
        Me.Combo_Bundesland.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(462, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 16)
        Me.Label2.TabIndex = 166
        Me.Label2.Text = "Nr."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Hausnummer
        '
        Me.Text_Hausnummer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Hausnummer.Location = New System.Drawing.Point(496, 80)
        Me.Text_Hausnummer.Name = "Text_Hausnummer"
        Me.Text_Hausnummer.Size = New System.Drawing.Size(71, 20)
        Me.Text_Hausnummer.TabIndex = 3
        '
        'Text_Anzahl_Wohneinheiten
        '
        Me.Text_Anzahl_Wohneinheiten.Location = New System.Drawing.Point(154, 262)
        Me.Text_Anzahl_Wohneinheiten.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Anzahl_Wohneinheiten.Name = "Text_Anzahl_Wohneinheiten"
        Me.Text_Anzahl_Wohneinheiten.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Wohneinheiten.TabIndex = 12
        Me.Text_Anzahl_Wohneinheiten.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Baujahr_Anlage
        '
        Me.Text_Baujahr_Anlage.Location = New System.Drawing.Point(154, 236)
        Me.Text_Baujahr_Anlage.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.Text_Baujahr_Anlage.Name = "Text_Baujahr_Anlage"
        Me.Text_Baujahr_Anlage.Size = New System.Drawing.Size(88, 20)
        Me.Text_Baujahr_Anlage.TabIndex = 10
        Me.Text_Baujahr_Anlage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Baujahr_Gebaeude
        '
        Me.Text_Baujahr_Gebaeude.Location = New System.Drawing.Point(154, 210)
        Me.Text_Baujahr_Gebaeude.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.Text_Baujahr_Gebaeude.Name = "Text_Baujahr_Gebaeude"
        Me.Text_Baujahr_Gebaeude.Size = New System.Drawing.Size(88, 20)
        Me.Text_Baujahr_Gebaeude.TabIndex = 8
        Me.Text_Baujahr_Gebaeude.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Baujahr_Gebaeude
        '
        Me.Label_Baujahr_Gebaeude.BackColor = System.Drawing.Color.Transparent
        Me.Label_Baujahr_Gebaeude.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Baujahr_Gebaeude.Location = New System.Drawing.Point(22, 212)
        Me.Label_Baujahr_Gebaeude.Name = "Label_Baujahr_Gebaeude"
        Me.Label_Baujahr_Gebaeude.Size = New System.Drawing.Size(126, 16)
        Me.Label_Baujahr_Gebaeude.TabIndex = 163
        Me.Label_Baujahr_Gebaeude.Text = "Baujahr Gebaeude"
        Me.Label_Baujahr_Gebaeude.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Baujahr_Anlage
        '
        Me.Label_Baujahr_Anlage.BackColor = System.Drawing.Color.Transparent
        Me.Label_Baujahr_Anlage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Baujahr_Anlage.Location = New System.Drawing.Point(22, 238)
        Me.Label_Baujahr_Anlage.Name = "Label_Baujahr_Anlage"
        Me.Label_Baujahr_Anlage.Size = New System.Drawing.Size(121, 16)
        Me.Label_Baujahr_Anlage.TabIndex = 165
        Me.Label_Baujahr_Anlage.Text = "Baujahr Anlage"
        Me.Label_Baujahr_Anlage.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Anzahl_Wohneinheiten
        '
        Me.Label_Anzahl_Wohneinheiten.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Wohneinheiten.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anzahl_Wohneinheiten.Location = New System.Drawing.Point(22, 264)
        Me.Label_Anzahl_Wohneinheiten.Name = "Label_Anzahl_Wohneinheiten"
        Me.Label_Anzahl_Wohneinheiten.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anzahl_Wohneinheiten.TabIndex = 164
        Me.Label_Anzahl_Wohneinheiten.Text = "Anzahl Wohneinheiten"
        Me.Label_Anzahl_Wohneinheiten.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Bemerkung
        '
        Me.Text_Bemerkung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Bemerkung.Location = New System.Drawing.Point(154, 315)
        Me.Text_Bemerkung.Multiline = True
        Me.Text_Bemerkung.Name = "Text_Bemerkung"
        Me.Text_Bemerkung.Size = New System.Drawing.Size(694, 113)
        Me.Text_Bemerkung.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(22, 316)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 16)
        Me.Label3.TabIndex = 162
        Me.Label3.Text = "Bemerkung"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Gebaeudeteil
        '
        Me.Text_Gebaeudeteil.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Gebaeudeteil.Location = New System.Drawing.Point(154, 184)
        Me.Text_Gebaeudeteil.Name = "Text_Gebaeudeteil"
        Me.Text_Gebaeudeteil.Size = New System.Drawing.Size(413, 20)
        Me.Text_Gebaeudeteil.TabIndex = 7
        '
        'Label_Gebaeudeteil
        '
        Me.Label_Gebaeudeteil.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gebaeudeteil.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Gebaeudeteil.Location = New System.Drawing.Point(22, 185)
        Me.Label_Gebaeudeteil.Name = "Label_Gebaeudeteil"
        Me.Label_Gebaeudeteil.Size = New System.Drawing.Size(126, 16)
        Me.Label_Gebaeudeteil.TabIndex = 161
        Me.Label_Gebaeudeteil.Text = "Gebäudeteil"
        Me.Label_Gebaeudeteil.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Strasse
        '
        Me.Label_Strasse.BackColor = System.Drawing.Color.Transparent
        Me.Label_Strasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Strasse.Location = New System.Drawing.Point(22, 80)
        Me.Label_Strasse.Name = "Label_Strasse"
        Me.Label_Strasse.Size = New System.Drawing.Size(126, 16)
        Me.Label_Strasse.TabIndex = 158
        Me.Label_Strasse.Text = "Straße"
        Me.Label_Strasse.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_PLZ
        '
        Me.Label_PLZ.BackColor = System.Drawing.Color.Transparent
        Me.Label_PLZ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PLZ.Location = New System.Drawing.Point(22, 106)
        Me.Label_PLZ.Name = "Label_PLZ"
        Me.Label_PLZ.Size = New System.Drawing.Size(121, 16)
        Me.Label_PLZ.TabIndex = 160
        Me.Label_PLZ.Text = "PLZ"
        Me.Label_PLZ.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Strasse
        '
        Me.Text_Strasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Strasse.Location = New System.Drawing.Point(154, 79)
        Me.Text_Strasse.Name = "Text_Strasse"
        Me.Text_Strasse.Size = New System.Drawing.Size(297, 20)
        Me.Text_Strasse.TabIndex = 2
        '
        'Text_Ort
        '
        Me.Text_Ort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Ort.Location = New System.Drawing.Point(154, 131)
        Me.Text_Ort.Name = "Text_Ort"
        Me.Text_Ort.Size = New System.Drawing.Size(413, 20)
        Me.Text_Ort.TabIndex = 5
        '
        'Label_Ort
        '
        Me.Label_Ort.BackColor = System.Drawing.Color.Transparent
        Me.Label_Ort.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Ort.Location = New System.Drawing.Point(22, 132)
        Me.Label_Ort.Name = "Label_Ort"
        Me.Label_Ort.Size = New System.Drawing.Size(126, 16)
        Me.Label_Ort.TabIndex = 159
        Me.Label_Ort.Text = "Ort"
        Me.Label_Ort.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Bauvorhaben
        '
        Me.Label_Bauvorhaben.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauvorhaben.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Bauvorhaben.Location = New System.Drawing.Point(22, 28)
        Me.Label_Bauvorhaben.Name = "Label_Bauvorhaben"
        Me.Label_Bauvorhaben.Size = New System.Drawing.Size(126, 16)
        Me.Label_Bauvorhaben.TabIndex = 156
        Me.Label_Bauvorhaben.Text = "Bauvorhaben"
        Me.Label_Bauvorhaben.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Bauvorhaben
        '
        Me.Text_Bauvorhaben.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Bauvorhaben.Location = New System.Drawing.Point(154, 27)
        Me.Text_Bauvorhaben.Name = "Text_Bauvorhaben"
        Me.Text_Bauvorhaben.Size = New System.Drawing.Size(694, 20)
        Me.Text_Bauvorhaben.TabIndex = 0
        '
        'Label_ProjektNr
        '
        Me.Label_ProjektNr.BackColor = System.Drawing.Color.Transparent
        Me.Label_ProjektNr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_ProjektNr.Location = New System.Drawing.Point(22, 54)
        Me.Label_ProjektNr.Name = "Label_ProjektNr"
        Me.Label_ProjektNr.Size = New System.Drawing.Size(121, 16)
        Me.Label_ProjektNr.TabIndex = 157
        Me.Label_ProjektNr.Text = "ProjektNr."
        Me.Label_ProjektNr.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Zugangsdaten)
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Firmendaten)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(866, 434)
        '
        'Group_Zugangsdaten
        '
        Me.Group_Zugangsdaten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Zugangsdaten.Controls.Add(Me.Label10)
        Me.Group_Zugangsdaten.Controls.Add(Me.Text_Zugangskennung)
        Me.Group_Zugangsdaten.Controls.Add(Me.Label11)
        Me.Group_Zugangsdaten.Controls.Add(Me.Text_Passwort)
        Me.Group_Zugangsdaten.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Zugangsdaten.Location = New System.Drawing.Point(0, 194)
        Me.Group_Zugangsdaten.Name = "Group_Zugangsdaten"
        Me.Group_Zugangsdaten.Size = New System.Drawing.Size(866, 85)
        Me.Group_Zugangsdaten.TabIndex = 1
        Me.Group_Zugangsdaten.Text = "Zugangsdaten DIBt Portal"
        Me.Group_Zugangsdaten.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(22, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(126, 16)
        Me.Label10.TabIndex = 174
        Me.Label10.Text = "Zugangskennung"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Zugangskennung
        '
        Me.Text_Zugangskennung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Zugangskennung.Location = New System.Drawing.Point(154, 27)
        Me.Text_Zugangskennung.Name = "Text_Zugangskennung"
        Me.Text_Zugangskennung.Size = New System.Drawing.Size(515, 20)
        Me.Text_Zugangskennung.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(22, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(126, 16)
        Me.Label11.TabIndex = 175
        Me.Label11.Text = "Passwort"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Passwort
        '
        Me.Text_Passwort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Passwort.Location = New System.Drawing.Point(154, 53)
        Me.Text_Passwort.Name = "Text_Passwort"
        Me.Text_Passwort.Size = New System.Drawing.Size(515, 20)
        Me.Text_Passwort.TabIndex = 1
        '
        'Group_Firmendaten
        '
        Me.Group_Firmendaten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.Group_Firmendaten.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Firmendaten.Location = New System.Drawing.Point(0, 0)
        Me.Group_Firmendaten.Name = "Group_Firmendaten"
        Me.Group_Firmendaten.Size = New System.Drawing.Size(866, 188)
        Me.Group_Firmendaten.TabIndex = 0
        Me.Group_Firmendaten.Text = "Firmendaten"
        Me.Group_Firmendaten.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Label_F_Name_3
        '
        Me.Label_F_Name_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_Name_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_Name_3.Location = New System.Drawing.Point(22, 80)
        Me.Label_F_Name_3.Name = "Label_F_Name_3"
        Me.Label_F_Name_3.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_Name_3.TabIndex = 189
        Me.Label_F_Name_3.Text = "Name"
        Me.Label_F_Name_3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Firma_Name_3
        '
        Me.Text_Firma_Name_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Firma_Name_3.Location = New System.Drawing.Point(154, 79)
        Me.Text_Firma_Name_3.Name = "Text_Firma_Name_3"
        Me.Text_Firma_Name_3.Size = New System.Drawing.Size(515, 20)
        Me.Text_Firma_Name_3.TabIndex = 2
        '
        'Text_Firma_PLZ
        '
        Me.Text_Firma_PLZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Firma_PLZ.Location = New System.Drawing.Point(154, 131)
        Me.Text_Firma_PLZ.Name = "Text_Firma_PLZ"
        Me.Text_Firma_PLZ.Size = New System.Drawing.Size(515, 20)
        Me.Text_Firma_PLZ.TabIndex = 4
        '
        'Label_F_Strasse
        '
        Me.Label_F_Strasse.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_Strasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_Strasse.Location = New System.Drawing.Point(22, 106)
        Me.Label_F_Strasse.Name = "Label_F_Strasse"
        Me.Label_F_Strasse.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_Strasse.TabIndex = 178
        Me.Label_F_Strasse.Text = "Straße"
        Me.Label_F_Strasse.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_F_PLZ
        '
        Me.Label_F_PLZ.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_PLZ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_PLZ.Location = New System.Drawing.Point(22, 132)
        Me.Label_F_PLZ.Name = "Label_F_PLZ"
        Me.Label_F_PLZ.Size = New System.Drawing.Size(121, 16)
        Me.Label_F_PLZ.TabIndex = 180
        Me.Label_F_PLZ.Text = "PLZ"
        Me.Label_F_PLZ.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Firma_Strasse
        '
        Me.Text_Firma_Strasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Firma_Strasse.Location = New System.Drawing.Point(154, 105)
        Me.Text_Firma_Strasse.Name = "Text_Firma_Strasse"
        Me.Text_Firma_Strasse.Size = New System.Drawing.Size(515, 20)
        Me.Text_Firma_Strasse.TabIndex = 3
        '
        'Text_Firma_Ort
        '
        Me.Text_Firma_Ort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Firma_Ort.Location = New System.Drawing.Point(154, 157)
        Me.Text_Firma_Ort.Name = "Text_Firma_Ort"
        Me.Text_Firma_Ort.Size = New System.Drawing.Size(515, 20)
        Me.Text_Firma_Ort.TabIndex = 5
        '
        'Label_F_Ort
        '
        Me.Label_F_Ort.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_Ort.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_Ort.Location = New System.Drawing.Point(22, 158)
        Me.Label_F_Ort.Name = "Label_F_Ort"
        Me.Label_F_Ort.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_Ort.TabIndex = 179
        Me.Label_F_Ort.Text = "Ort"
        Me.Label_F_Ort.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_F_Name_1
        '
        Me.Label_F_Name_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_Name_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_Name_1.Location = New System.Drawing.Point(22, 28)
        Me.Label_F_Name_1.Name = "Label_F_Name_1"
        Me.Label_F_Name_1.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_Name_1.TabIndex = 174
        Me.Label_F_Name_1.Text = "Firma/Büro"
        Me.Label_F_Name_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Firma_Name_1
        '
        Me.Text_Firma_Name_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Firma_Name_1.Location = New System.Drawing.Point(154, 27)
        Me.Text_Firma_Name_1.Name = "Text_Firma_Name_1"
        Me.Text_Firma_Name_1.Size = New System.Drawing.Size(515, 20)
        Me.Text_Firma_Name_1.TabIndex = 0
        '
        'Label_F_Name_2
        '
        Me.Label_F_Name_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_Name_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_Name_2.Location = New System.Drawing.Point(22, 54)
        Me.Label_F_Name_2.Name = "Label_F_Name_2"
        Me.Label_F_Name_2.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_Name_2.TabIndex = 175
        Me.Label_F_Name_2.Text = "Vorname"
        Me.Label_F_Name_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Firma_Name_2
        '
        Me.Text_Firma_Name_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Firma_Name_2.Location = New System.Drawing.Point(154, 53)
        Me.Text_Firma_Name_2.Name = "Text_Firma_Name_2"
        Me.Text_Firma_Name_2.Size = New System.Drawing.Size(515, 20)
        Me.Text_Firma_Name_2.TabIndex = 1
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Group_EEWaermeG_2)
        Me.UltraTabPageControl3.Controls.Add(Me.Group_EEWaermeG_1)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(866, 434)
        '
        'Group_EEWaermeG_2
        '
        Me.Group_EEWaermeG_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_EEWaermeG_2.Controls.Add(Me.Text_verschaerft_nach_EEWaermeG_8)
        Me.Group_EEWaermeG_2.Controls.Add(Me.Label15)
        Me.Group_EEWaermeG_2.Controls.Add(Me.Label13)
        Me.Group_EEWaermeG_2.Controls.Add(Me.Label14)
        Me.Group_EEWaermeG_2.Controls.Add(Me.Label12)
        Me.Group_EEWaermeG_2.Controls.Add(Me.Label7)
        Me.Group_EEWaermeG_2.Controls.Add(Me.Check_verschaerft_nach_EEWaermeG_7_1_2_eingehalten)
        Me.Group_EEWaermeG_2.Controls.Add(Me.Label_EEWaermeG_2)
        Me.Group_EEWaermeG_2.Controls.Add(Me.Text_spezifischer_Transmissionsverlust_verschaerft)
        Me.Group_EEWaermeG_2.Controls.Add(Me.Text_Primaerenergieanforderungswert_verschaerft)
        Me.Group_EEWaermeG_2.Controls.Add(Me.Label9)
        Me.Group_EEWaermeG_2.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_EEWaermeG_2.Location = New System.Drawing.Point(0, 152)
        Me.Group_EEWaermeG_2.Name = "Group_EEWaermeG_2"
        Me.Group_EEWaermeG_2.Size = New System.Drawing.Size(866, 175)
        Me.Group_EEWaermeG_2.TabIndex = 2
        Me.Group_EEWaermeG_2.Text = "EEWärmeG - Ersatzmaßnahmen"
        Me.Group_EEWaermeG_2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Text_verschaerft_nach_EEWaermeG_8
        '
        Me.Text_verschaerft_nach_EEWaermeG_8.Location = New System.Drawing.Point(248, 85)
        Me.Text_verschaerft_nach_EEWaermeG_8.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_verschaerft_nach_EEWaermeG_8.Name = "Text_verschaerft_nach_EEWaermeG_8"
        Me.Text_verschaerft_nach_EEWaermeG_8.Size = New System.Drawing.Size(88, 20)
        Me.Text_verschaerft_nach_EEWaermeG_8.TabIndex = 3
        Me.Text_verschaerft_nach_EEWaermeG_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(42, 87)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(208, 16)
        Me.Label15.TabIndex = 192
        Me.Label15.Text = "Die in Verbindung mit § 8 EEWärmeG um "
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(526, 141)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(91, 16)
        Me.Label13.TabIndex = 191
        Me.Label13.Text = "W/(m²·K)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(526, 115)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(91, 16)
        Me.Label14.TabIndex = 190
        Me.Label14.Text = "kWh/(m²·a)"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(22, 141)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(401, 16)
        Me.Label12.TabIndex = 189
        Me.Label12.Text = "Verschärfter Anforderungswert für die energetische Qualität der Gebäudehülle H'T:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(339, 87)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(317, 16)
        Me.Label7.TabIndex = 188
        Me.Label7.Text = "% verschärften Anforderungswerte der EnEV sind eingehalten."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_verschaerft_nach_EEWaermeG_7_1_2_eingehalten
        '
        Me.Check_verschaerft_nach_EEWaermeG_7_1_2_eingehalten.AutoSize = True
        Me.Check_verschaerft_nach_EEWaermeG_7_1_2_eingehalten.BackColor = System.Drawing.Color.Transparent
        Me.Check_verschaerft_nach_EEWaermeG_7_1_2_eingehalten.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_verschaerft_nach_EEWaermeG_7_1_2_eingehalten.Location = New System.Drawing.Point(25, 61)
        Me.Check_verschaerft_nach_EEWaermeG_7_1_2_eingehalten.Name = "Check_verschaerft_nach_EEWaermeG_7_1_2_eingehalten"
        Me.Check_verschaerft_nach_EEWaermeG_7_1_2_eingehalten.Size = New System.Drawing.Size(526, 17)
        Me.Check_verschaerft_nach_EEWaermeG_7_1_2_eingehalten.TabIndex = 1
        Me.Check_verschaerft_nach_EEWaermeG_7_1_2_eingehalten.Text = "Die nach § 7 Absatz 1 Nummer 2 EEWärmeG verschärften Anforderungswerte der EnEV s" & _
            "ind eingehalten."
        Me.Check_verschaerft_nach_EEWaermeG_7_1_2_eingehalten.UseVisualStyleBackColor = False
        '
        'Label_EEWaermeG_2
        '
        Me.Label_EEWaermeG_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_EEWaermeG_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_EEWaermeG_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_EEWaermeG_2.Location = New System.Drawing.Point(22, 34)
        Me.Label_EEWaermeG_2.Name = "Label_EEWaermeG_2"
        Me.Label_EEWaermeG_2.Size = New System.Drawing.Size(830, 24)
        Me.Label_EEWaermeG_2.TabIndex = 0
        Me.Label_EEWaermeG_2.Text = "Die Anforderungen des EEWärmeG werden durch die Ersatzmaßnahme nach § 7 Absatz 1 " & _
            "Nummer 2 EEWärmeG erfüllt."
        '
        'Text_spezifischer_Transmissionsverlust_verschaerft
        '
        Me.Text_spezifischer_Transmissionsverlust_verschaerft.DecimalPlaces = 2
        Me.Text_spezifischer_Transmissionsverlust_verschaerft.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_spezifischer_Transmissionsverlust_verschaerft.Location = New System.Drawing.Point(429, 140)
        Me.Text_spezifischer_Transmissionsverlust_verschaerft.Maximum = New Decimal(New Integer() {999, 0, 0, 131072})
        Me.Text_spezifischer_Transmissionsverlust_verschaerft.Name = "Text_spezifischer_Transmissionsverlust_verschaerft"
        Me.Text_spezifischer_Transmissionsverlust_verschaerft.Size = New System.Drawing.Size(88, 20)
        Me.Text_spezifischer_Transmissionsverlust_verschaerft.TabIndex = 5
        Me.Text_spezifischer_Transmissionsverlust_verschaerft.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Primaerenergieanforderungswert_verschaerft
        '
        Me.Text_Primaerenergieanforderungswert_verschaerft.DecimalPlaces = 1
        Me.Text_Primaerenergieanforderungswert_verschaerft.Location = New System.Drawing.Point(429, 114)
        Me.Text_Primaerenergieanforderungswert_verschaerft.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.Text_Primaerenergieanforderungswert_verschaerft.Name = "Text_Primaerenergieanforderungswert_verschaerft"
        Me.Text_Primaerenergieanforderungswert_verschaerft.Size = New System.Drawing.Size(88, 20)
        Me.Text_Primaerenergieanforderungswert_verschaerft.TabIndex = 4
        Me.Text_Primaerenergieanforderungswert_verschaerft.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(22, 115)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(401, 16)
        Me.Label9.TabIndex = 174
        Me.Label9.Text = "Verschärfter Anforderungswert Primärenergiebedarf:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Group_EEWaermeG_1
        '
        Me.Group_EEWaermeG_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_EEWaermeG_1.Controls.Add(Me.Label_EEWaermeG_1)
        Me.Group_EEWaermeG_1.Controls.Add(Me.Text_EEWaermeG_Anteil_3)
        Me.Group_EEWaermeG_1.Controls.Add(Me.Text_EEWaermeG_Anteil_2)
        Me.Group_EEWaermeG_1.Controls.Add(Me.Text_EEWaermeG_Anteil_1)
        Me.Group_EEWaermeG_1.Controls.Add(Me.Label_EEWaermeG_Anteil)
        Me.Group_EEWaermeG_1.Controls.Add(Me.Text_EEWaermeG_Art_3)
        Me.Group_EEWaermeG_1.Controls.Add(Me.Label_EEWaermeG_Art)
        Me.Group_EEWaermeG_1.Controls.Add(Me.Text_EEWaermeG_Art_1)
        Me.Group_EEWaermeG_1.Controls.Add(Me.Text_EEWaermeG_Art_2)
        Me.Group_EEWaermeG_1.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_EEWaermeG_1.Location = New System.Drawing.Point(0, 0)
        Me.Group_EEWaermeG_1.Name = "Group_EEWaermeG_1"
        Me.Group_EEWaermeG_1.Size = New System.Drawing.Size(866, 146)
        Me.Group_EEWaermeG_1.TabIndex = 1
        Me.Group_EEWaermeG_1.Text = "EEWärmeG"
        Me.Group_EEWaermeG_1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Label_EEWaermeG_1
        '
        Me.Label_EEWaermeG_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_EEWaermeG_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_EEWaermeG_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_EEWaermeG_1.Location = New System.Drawing.Point(22, 34)
        Me.Label_EEWaermeG_1.Name = "Label_EEWaermeG_1"
        Me.Label_EEWaermeG_1.Size = New System.Drawing.Size(830, 24)
        Me.Label_EEWaermeG_1.TabIndex = 185
        Me.Label_EEWaermeG_1.Text = "Nutzung erneuerbarer Energien zur Deckung des Wärme- und Kältebedarfs auf Grund d" & _
            "es Erneuerbare-Energien-Wärmegesetzes (EEWärmeG)"
        '
        'Text_EEWaermeG_Anteil_3
        '
        Me.Text_EEWaermeG_Anteil_3.Location = New System.Drawing.Point(529, 114)
        Me.Text_EEWaermeG_Anteil_3.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_EEWaermeG_Anteil_3.Name = "Text_EEWaermeG_Anteil_3"
        Me.Text_EEWaermeG_Anteil_3.Size = New System.Drawing.Size(88, 20)
        Me.Text_EEWaermeG_Anteil_3.TabIndex = 5
        Me.Text_EEWaermeG_Anteil_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_EEWaermeG_Anteil_2
        '
        Me.Text_EEWaermeG_Anteil_2.Location = New System.Drawing.Point(529, 88)
        Me.Text_EEWaermeG_Anteil_2.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_EEWaermeG_Anteil_2.Name = "Text_EEWaermeG_Anteil_2"
        Me.Text_EEWaermeG_Anteil_2.Size = New System.Drawing.Size(88, 20)
        Me.Text_EEWaermeG_Anteil_2.TabIndex = 3
        Me.Text_EEWaermeG_Anteil_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_EEWaermeG_Anteil_1
        '
        Me.Text_EEWaermeG_Anteil_1.Location = New System.Drawing.Point(529, 62)
        Me.Text_EEWaermeG_Anteil_1.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_EEWaermeG_Anteil_1.Name = "Text_EEWaermeG_Anteil_1"
        Me.Text_EEWaermeG_Anteil_1.Size = New System.Drawing.Size(88, 20)
        Me.Text_EEWaermeG_Anteil_1.TabIndex = 1
        Me.Text_EEWaermeG_Anteil_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_EEWaermeG_Anteil
        '
        Me.Label_EEWaermeG_Anteil.BackColor = System.Drawing.Color.Transparent
        Me.Label_EEWaermeG_Anteil.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_EEWaermeG_Anteil.Location = New System.Drawing.Point(440, 64)
        Me.Label_EEWaermeG_Anteil.Name = "Label_EEWaermeG_Anteil"
        Me.Label_EEWaermeG_Anteil.Size = New System.Drawing.Size(83, 16)
        Me.Label_EEWaermeG_Anteil.TabIndex = 184
        Me.Label_EEWaermeG_Anteil.Text = "Anteil (%)"
        Me.Label_EEWaermeG_Anteil.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_EEWaermeG_Art_3
        '
        Me.Text_EEWaermeG_Art_3.Location = New System.Drawing.Point(125, 113)
        Me.Text_EEWaermeG_Art_3.MaxLength = 30
        Me.Text_EEWaermeG_Art_3.Name = "Text_EEWaermeG_Art_3"
        Me.Text_EEWaermeG_Art_3.Size = New System.Drawing.Size(309, 20)
        Me.Text_EEWaermeG_Art_3.TabIndex = 4
        '
        'Label_EEWaermeG_Art
        '
        Me.Label_EEWaermeG_Art.BackColor = System.Drawing.Color.Transparent
        Me.Label_EEWaermeG_Art.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_EEWaermeG_Art.Location = New System.Drawing.Point(22, 62)
        Me.Label_EEWaermeG_Art.Name = "Label_EEWaermeG_Art"
        Me.Label_EEWaermeG_Art.Size = New System.Drawing.Size(97, 16)
        Me.Label_EEWaermeG_Art.TabIndex = 174
        Me.Label_EEWaermeG_Art.Text = "Art"
        Me.Label_EEWaermeG_Art.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_EEWaermeG_Art_1
        '
        Me.Text_EEWaermeG_Art_1.Location = New System.Drawing.Point(125, 61)
        Me.Text_EEWaermeG_Art_1.MaxLength = 30
        Me.Text_EEWaermeG_Art_1.Name = "Text_EEWaermeG_Art_1"
        Me.Text_EEWaermeG_Art_1.Size = New System.Drawing.Size(309, 20)
        Me.Text_EEWaermeG_Art_1.TabIndex = 0
        '
        'Text_EEWaermeG_Art_2
        '
        Me.Text_EEWaermeG_Art_2.Location = New System.Drawing.Point(125, 87)
        Me.Text_EEWaermeG_Art_2.MaxLength = 30
        Me.Text_EEWaermeG_Art_2.Name = "Text_EEWaermeG_Art_2"
        Me.Text_EEWaermeG_Art_2.Size = New System.Drawing.Size(309, 20)
        Me.Text_EEWaermeG_Art_2.TabIndex = 2
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.UltraGroupBox1)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(866, 434)
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraGroupBox1.Controls.Add(Me.Auswahl_Modernisierung_Massnahme_10)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Kosten_10)
        Me.UltraGroupBox1.Controls.Add(Me.Label20)
        Me.UltraGroupBox1.Controls.Add(Me.Auswahl_Modernisierung_Bauteil_10)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Amortisation_10)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Massnahmenbeschreibung_10)
        Me.UltraGroupBox1.Controls.Add(Me.Auswahl_Modernisierung_Massnahme_9)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Kosten_9)
        Me.UltraGroupBox1.Controls.Add(Me.Label19)
        Me.UltraGroupBox1.Controls.Add(Me.Auswahl_Modernisierung_Bauteil_9)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Amortisation_9)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Massnahmenbeschreibung_9)
        Me.UltraGroupBox1.Controls.Add(Me.Auswahl_Modernisierung_Massnahme_8)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Kosten_8)
        Me.UltraGroupBox1.Controls.Add(Me.Label18)
        Me.UltraGroupBox1.Controls.Add(Me.Auswahl_Modernisierung_Bauteil_8)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Amortisation_8)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Massnahmenbeschreibung_8)
        Me.UltraGroupBox1.Controls.Add(Me.Auswahl_Modernisierung_Massnahme_7)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Kosten_7)
        Me.UltraGroupBox1.Controls.Add(Me.Label17)
        Me.UltraGroupBox1.Controls.Add(Me.Auswahl_Modernisierung_Bauteil_7)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Amortisation_7)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Massnahmenbeschreibung_7)
        Me.UltraGroupBox1.Controls.Add(Me.Auswahl_Modernisierung_Massnahme_6)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Kosten_6)
        Me.UltraGroupBox1.Controls.Add(Me.Label16)
        Me.UltraGroupBox1.Controls.Add(Me.Auswahl_Modernisierung_Bauteil_6)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Amortisation_6)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Massnahmenbeschreibung_6)
        Me.UltraGroupBox1.Controls.Add(Me.Auswahl_Modernisierung_Massnahme_5)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Kosten_5)
        Me.UltraGroupBox1.Controls.Add(Me.Label8)
        Me.UltraGroupBox1.Controls.Add(Me.Auswahl_Modernisierung_Bauteil_5)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Amortisation_5)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Massnahmenbeschreibung_5)
        Me.UltraGroupBox1.Controls.Add(Me.Auswahl_Modernisierung_Massnahme_4)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Kosten_4)
        Me.UltraGroupBox1.Controls.Add(Me.Label6)
        Me.UltraGroupBox1.Controls.Add(Me.Auswahl_Modernisierung_Bauteil_4)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Amortisation_4)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Massnahmenbeschreibung_4)
        Me.UltraGroupBox1.Controls.Add(Me.Auswahl_Modernisierung_Massnahme_3)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Kosten_3)
        Me.UltraGroupBox1.Controls.Add(Me.Label5)
        Me.UltraGroupBox1.Controls.Add(Me.Auswahl_Modernisierung_Bauteil_3)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Amortisation_3)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Massnahmenbeschreibung_3)
        Me.UltraGroupBox1.Controls.Add(Me.Auswahl_Modernisierung_Massnahme_2)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Kosten_2)
        Me.UltraGroupBox1.Controls.Add(Me.Label4)
        Me.UltraGroupBox1.Controls.Add(Me.Auswahl_Modernisierung_Bauteil_2)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Amortisation_2)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Massnahmenbeschreibung_2)
        Me.UltraGroupBox1.Controls.Add(Me.Label_Modernisierung_Durchfuehrung)
        Me.UltraGroupBox1.Controls.Add(Me.Label_Modernisierung_Kosten)
        Me.UltraGroupBox1.Controls.Add(Me.Label_Modernisierung_Amortisationszeit)
        Me.UltraGroupBox1.Controls.Add(Me.Auswahl_Modernisierung_Massnahme_1)
        Me.UltraGroupBox1.Controls.Add(Me.Label_Modernisierung_Massnahmebeschreibung)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Kosten_1)
        Me.UltraGroupBox1.Controls.Add(Me.Label_Modernisierung_Nr_1)
        Me.UltraGroupBox1.Controls.Add(Me.Label_Modernisierung_Bauteile)
        Me.UltraGroupBox1.Controls.Add(Me.Auswahl_Modernisierung_Bauteil_1)
        Me.UltraGroupBox1.Controls.Add(Me.Label_Modernisierung_Nr)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Amortisation_1)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Modernisierung_Massnahmenbeschreibung_1)
        Me.UltraGroupBox1.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(866, 434)
        Me.UltraGroupBox1.TabIndex = 2
        Me.UltraGroupBox1.Text = "Modernisierungsempfehlungen"
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Auswahl_Modernisierung_Massnahme_10
        '
        Me.Auswahl_Modernisierung_Massnahme_10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Modernisierung_Massnahme_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Massnahme_10.FormattingEnabled = True
        Me.Auswahl_Modernisierung_Massnahme_10.Location = New System.Drawing.Point(521, 296)
        Me.Auswahl_Modernisierung_Massnahme_10.Name = "Auswahl_Modernisierung_Massnahme_10"
        Me.Auswahl_Modernisierung_Massnahme_10.Size = New System.Drawing.Size(146, 21)
        Me.Auswahl_Modernisierung_Massnahme_10.TabIndex = 47
        '
        'Text_Modernisierung_Kosten_10
        '
        Me.Text_Modernisierung_Kosten_10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Kosten_10.Location = New System.Drawing.Point(767, 297)
        Me.Text_Modernisierung_Kosten_10.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Modernisierung_Kosten_10.Name = "Text_Modernisierung_Kosten_10"
        Me.Text_Modernisierung_Kosten_10.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Kosten_10.TabIndex = 49
        Me.Text_Modernisierung_Kosten_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(17, 299)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(29, 16)
        Me.Label20.TabIndex = 246
        Me.Label20.Text = "10."
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Auswahl_Modernisierung_Bauteil_10
        '
        Me.Auswahl_Modernisierung_Bauteil_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Bauteil_10.FormattingEnabled = True
        Me.Auswahl_Modernisierung_Bauteil_10.Location = New System.Drawing.Point(49, 296)
        Me.Auswahl_Modernisierung_Bauteil_10.Name = "Auswahl_Modernisierung_Bauteil_10"
        Me.Auswahl_Modernisierung_Bauteil_10.Size = New System.Drawing.Size(188, 21)
        Me.Auswahl_Modernisierung_Bauteil_10.TabIndex = 45
        '
        'Text_Modernisierung_Amortisation_10
        '
        Me.Text_Modernisierung_Amortisation_10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Amortisation_10.Location = New System.Drawing.Point(673, 297)
        Me.Text_Modernisierung_Amortisation_10.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_Modernisierung_Amortisation_10.Name = "Text_Modernisierung_Amortisation_10"
        Me.Text_Modernisierung_Amortisation_10.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Amortisation_10.TabIndex = 48
        Me.Text_Modernisierung_Amortisation_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Modernisierung_Massnahmenbeschreibung_10
        '
        Me.Text_Modernisierung_Massnahmenbeschreibung_10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Massnahmenbeschreibung_10.Location = New System.Drawing.Point(243, 296)
        Me.Text_Modernisierung_Massnahmenbeschreibung_10.MaxLength = 100
        Me.Text_Modernisierung_Massnahmenbeschreibung_10.Name = "Text_Modernisierung_Massnahmenbeschreibung_10"
        Me.Text_Modernisierung_Massnahmenbeschreibung_10.Size = New System.Drawing.Size(272, 20)
        Me.Text_Modernisierung_Massnahmenbeschreibung_10.TabIndex = 46
        '
        'Auswahl_Modernisierung_Massnahme_9
        '
        Me.Auswahl_Modernisierung_Massnahme_9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Modernisierung_Massnahme_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Massnahme_9.FormattingEnabled = True
        Me.Auswahl_Modernisierung_Massnahme_9.Location = New System.Drawing.Point(521, 269)
        Me.Auswahl_Modernisierung_Massnahme_9.Name = "Auswahl_Modernisierung_Massnahme_9"
        Me.Auswahl_Modernisierung_Massnahme_9.Size = New System.Drawing.Size(146, 21)
        Me.Auswahl_Modernisierung_Massnahme_9.TabIndex = 42
        '
        'Text_Modernisierung_Kosten_9
        '
        Me.Text_Modernisierung_Kosten_9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Kosten_9.Location = New System.Drawing.Point(767, 270)
        Me.Text_Modernisierung_Kosten_9.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Modernisierung_Kosten_9.Name = "Text_Modernisierung_Kosten_9"
        Me.Text_Modernisierung_Kosten_9.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Kosten_9.TabIndex = 44
        Me.Text_Modernisierung_Kosten_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(17, 272)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(29, 16)
        Me.Label19.TabIndex = 240
        Me.Label19.Text = "9."
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Auswahl_Modernisierung_Bauteil_9
        '
        Me.Auswahl_Modernisierung_Bauteil_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Bauteil_9.FormattingEnabled = True
        Me.Auswahl_Modernisierung_Bauteil_9.Location = New System.Drawing.Point(49, 269)
        Me.Auswahl_Modernisierung_Bauteil_9.Name = "Auswahl_Modernisierung_Bauteil_9"
        Me.Auswahl_Modernisierung_Bauteil_9.Size = New System.Drawing.Size(188, 21)
        Me.Auswahl_Modernisierung_Bauteil_9.TabIndex = 40
        '
        'Text_Modernisierung_Amortisation_9
        '
        Me.Text_Modernisierung_Amortisation_9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Amortisation_9.Location = New System.Drawing.Point(673, 270)
        Me.Text_Modernisierung_Amortisation_9.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_Modernisierung_Amortisation_9.Name = "Text_Modernisierung_Amortisation_9"
        Me.Text_Modernisierung_Amortisation_9.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Amortisation_9.TabIndex = 43
        Me.Text_Modernisierung_Amortisation_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Modernisierung_Massnahmenbeschreibung_9
        '
        Me.Text_Modernisierung_Massnahmenbeschreibung_9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Massnahmenbeschreibung_9.Location = New System.Drawing.Point(243, 269)
        Me.Text_Modernisierung_Massnahmenbeschreibung_9.MaxLength = 100
        Me.Text_Modernisierung_Massnahmenbeschreibung_9.Name = "Text_Modernisierung_Massnahmenbeschreibung_9"
        Me.Text_Modernisierung_Massnahmenbeschreibung_9.Size = New System.Drawing.Size(272, 20)
        Me.Text_Modernisierung_Massnahmenbeschreibung_9.TabIndex = 41
        '
        'Auswahl_Modernisierung_Massnahme_8
        '
        Me.Auswahl_Modernisierung_Massnahme_8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Modernisierung_Massnahme_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Massnahme_8.FormattingEnabled = True
        Me.Auswahl_Modernisierung_Massnahme_8.Location = New System.Drawing.Point(521, 242)
        Me.Auswahl_Modernisierung_Massnahme_8.Name = "Auswahl_Modernisierung_Massnahme_8"
        Me.Auswahl_Modernisierung_Massnahme_8.Size = New System.Drawing.Size(146, 21)
        Me.Auswahl_Modernisierung_Massnahme_8.TabIndex = 37
        '
        'Text_Modernisierung_Kosten_8
        '
        Me.Text_Modernisierung_Kosten_8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Kosten_8.Location = New System.Drawing.Point(767, 243)
        Me.Text_Modernisierung_Kosten_8.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Modernisierung_Kosten_8.Name = "Text_Modernisierung_Kosten_8"
        Me.Text_Modernisierung_Kosten_8.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Kosten_8.TabIndex = 39
        Me.Text_Modernisierung_Kosten_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(17, 245)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 16)
        Me.Label18.TabIndex = 234
        Me.Label18.Text = "8."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Auswahl_Modernisierung_Bauteil_8
        '
        Me.Auswahl_Modernisierung_Bauteil_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Bauteil_8.FormattingEnabled = True
        Me.Auswahl_Modernisierung_Bauteil_8.Location = New System.Drawing.Point(49, 242)
        Me.Auswahl_Modernisierung_Bauteil_8.Name = "Auswahl_Modernisierung_Bauteil_8"
        Me.Auswahl_Modernisierung_Bauteil_8.Size = New System.Drawing.Size(188, 21)
        Me.Auswahl_Modernisierung_Bauteil_8.TabIndex = 35
        '
        'Text_Modernisierung_Amortisation_8
        '
        Me.Text_Modernisierung_Amortisation_8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Amortisation_8.Location = New System.Drawing.Point(673, 243)
        Me.Text_Modernisierung_Amortisation_8.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_Modernisierung_Amortisation_8.Name = "Text_Modernisierung_Amortisation_8"
        Me.Text_Modernisierung_Amortisation_8.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Amortisation_8.TabIndex = 38
        Me.Text_Modernisierung_Amortisation_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Modernisierung_Massnahmenbeschreibung_8
        '
        Me.Text_Modernisierung_Massnahmenbeschreibung_8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Massnahmenbeschreibung_8.Location = New System.Drawing.Point(243, 242)
        Me.Text_Modernisierung_Massnahmenbeschreibung_8.MaxLength = 100
        Me.Text_Modernisierung_Massnahmenbeschreibung_8.Name = "Text_Modernisierung_Massnahmenbeschreibung_8"
        Me.Text_Modernisierung_Massnahmenbeschreibung_8.Size = New System.Drawing.Size(272, 20)
        Me.Text_Modernisierung_Massnahmenbeschreibung_8.TabIndex = 36
        '
        'Auswahl_Modernisierung_Massnahme_7
        '
        Me.Auswahl_Modernisierung_Massnahme_7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Modernisierung_Massnahme_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Massnahme_7.FormattingEnabled = True
        Me.Auswahl_Modernisierung_Massnahme_7.Location = New System.Drawing.Point(521, 215)
        Me.Auswahl_Modernisierung_Massnahme_7.Name = "Auswahl_Modernisierung_Massnahme_7"
        Me.Auswahl_Modernisierung_Massnahme_7.Size = New System.Drawing.Size(146, 21)
        Me.Auswahl_Modernisierung_Massnahme_7.TabIndex = 32
        '
        'Text_Modernisierung_Kosten_7
        '
        Me.Text_Modernisierung_Kosten_7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Kosten_7.Location = New System.Drawing.Point(767, 216)
        Me.Text_Modernisierung_Kosten_7.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Modernisierung_Kosten_7.Name = "Text_Modernisierung_Kosten_7"
        Me.Text_Modernisierung_Kosten_7.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Kosten_7.TabIndex = 34
        Me.Text_Modernisierung_Kosten_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(17, 218)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(29, 16)
        Me.Label17.TabIndex = 228
        Me.Label17.Text = "7."
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Auswahl_Modernisierung_Bauteil_7
        '
        Me.Auswahl_Modernisierung_Bauteil_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Bauteil_7.FormattingEnabled = True
        Me.Auswahl_Modernisierung_Bauteil_7.Location = New System.Drawing.Point(49, 215)
        Me.Auswahl_Modernisierung_Bauteil_7.Name = "Auswahl_Modernisierung_Bauteil_7"
        Me.Auswahl_Modernisierung_Bauteil_7.Size = New System.Drawing.Size(188, 21)
        Me.Auswahl_Modernisierung_Bauteil_7.TabIndex = 30
        '
        'Text_Modernisierung_Amortisation_7
        '
        Me.Text_Modernisierung_Amortisation_7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Amortisation_7.Location = New System.Drawing.Point(673, 216)
        Me.Text_Modernisierung_Amortisation_7.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_Modernisierung_Amortisation_7.Name = "Text_Modernisierung_Amortisation_7"
        Me.Text_Modernisierung_Amortisation_7.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Amortisation_7.TabIndex = 33
        Me.Text_Modernisierung_Amortisation_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Modernisierung_Massnahmenbeschreibung_7
        '
        Me.Text_Modernisierung_Massnahmenbeschreibung_7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Massnahmenbeschreibung_7.Location = New System.Drawing.Point(243, 215)
        Me.Text_Modernisierung_Massnahmenbeschreibung_7.MaxLength = 100
        Me.Text_Modernisierung_Massnahmenbeschreibung_7.Name = "Text_Modernisierung_Massnahmenbeschreibung_7"
        Me.Text_Modernisierung_Massnahmenbeschreibung_7.Size = New System.Drawing.Size(272, 20)
        Me.Text_Modernisierung_Massnahmenbeschreibung_7.TabIndex = 31
        '
        'Auswahl_Modernisierung_Massnahme_6
        '
        Me.Auswahl_Modernisierung_Massnahme_6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Modernisierung_Massnahme_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Massnahme_6.FormattingEnabled = True
        Me.Auswahl_Modernisierung_Massnahme_6.Location = New System.Drawing.Point(521, 188)
        Me.Auswahl_Modernisierung_Massnahme_6.Name = "Auswahl_Modernisierung_Massnahme_6"
        Me.Auswahl_Modernisierung_Massnahme_6.Size = New System.Drawing.Size(146, 21)
        Me.Auswahl_Modernisierung_Massnahme_6.TabIndex = 27
        '
        'Text_Modernisierung_Kosten_6
        '
        Me.Text_Modernisierung_Kosten_6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Kosten_6.Location = New System.Drawing.Point(767, 189)
        Me.Text_Modernisierung_Kosten_6.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Modernisierung_Kosten_6.Name = "Text_Modernisierung_Kosten_6"
        Me.Text_Modernisierung_Kosten_6.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Kosten_6.TabIndex = 29
        Me.Text_Modernisierung_Kosten_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(17, 191)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 16)
        Me.Label16.TabIndex = 222
        Me.Label16.Text = "6."
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Auswahl_Modernisierung_Bauteil_6
        '
        Me.Auswahl_Modernisierung_Bauteil_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Bauteil_6.FormattingEnabled = True
        Me.Auswahl_Modernisierung_Bauteil_6.Location = New System.Drawing.Point(49, 188)
        Me.Auswahl_Modernisierung_Bauteil_6.Name = "Auswahl_Modernisierung_Bauteil_6"
        Me.Auswahl_Modernisierung_Bauteil_6.Size = New System.Drawing.Size(188, 21)
        Me.Auswahl_Modernisierung_Bauteil_6.TabIndex = 25
        '
        'Text_Modernisierung_Amortisation_6
        '
        Me.Text_Modernisierung_Amortisation_6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Amortisation_6.Location = New System.Drawing.Point(673, 189)
        Me.Text_Modernisierung_Amortisation_6.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_Modernisierung_Amortisation_6.Name = "Text_Modernisierung_Amortisation_6"
        Me.Text_Modernisierung_Amortisation_6.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Amortisation_6.TabIndex = 28
        Me.Text_Modernisierung_Amortisation_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Modernisierung_Massnahmenbeschreibung_6
        '
        Me.Text_Modernisierung_Massnahmenbeschreibung_6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Massnahmenbeschreibung_6.Location = New System.Drawing.Point(243, 188)
        Me.Text_Modernisierung_Massnahmenbeschreibung_6.MaxLength = 100
        Me.Text_Modernisierung_Massnahmenbeschreibung_6.Name = "Text_Modernisierung_Massnahmenbeschreibung_6"
        Me.Text_Modernisierung_Massnahmenbeschreibung_6.Size = New System.Drawing.Size(272, 20)
        Me.Text_Modernisierung_Massnahmenbeschreibung_6.TabIndex = 26
        '
        'Auswahl_Modernisierung_Massnahme_5
        '
        Me.Auswahl_Modernisierung_Massnahme_5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Modernisierung_Massnahme_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Massnahme_5.FormattingEnabled = True
        Me.Auswahl_Modernisierung_Massnahme_5.Location = New System.Drawing.Point(521, 161)
        Me.Auswahl_Modernisierung_Massnahme_5.Name = "Auswahl_Modernisierung_Massnahme_5"
        Me.Auswahl_Modernisierung_Massnahme_5.Size = New System.Drawing.Size(146, 21)
        Me.Auswahl_Modernisierung_Massnahme_5.TabIndex = 22
        '
        'Text_Modernisierung_Kosten_5
        '
        Me.Text_Modernisierung_Kosten_5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Kosten_5.Location = New System.Drawing.Point(767, 162)
        Me.Text_Modernisierung_Kosten_5.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Modernisierung_Kosten_5.Name = "Text_Modernisierung_Kosten_5"
        Me.Text_Modernisierung_Kosten_5.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Kosten_5.TabIndex = 24
        Me.Text_Modernisierung_Kosten_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(17, 164)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 16)
        Me.Label8.TabIndex = 216
        Me.Label8.Text = "5."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Auswahl_Modernisierung_Bauteil_5
        '
        Me.Auswahl_Modernisierung_Bauteil_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Bauteil_5.FormattingEnabled = True
        Me.Auswahl_Modernisierung_Bauteil_5.Location = New System.Drawing.Point(49, 161)
        Me.Auswahl_Modernisierung_Bauteil_5.Name = "Auswahl_Modernisierung_Bauteil_5"
        Me.Auswahl_Modernisierung_Bauteil_5.Size = New System.Drawing.Size(188, 21)
        Me.Auswahl_Modernisierung_Bauteil_5.TabIndex = 20
        '
        'Text_Modernisierung_Amortisation_5
        '
        Me.Text_Modernisierung_Amortisation_5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Amortisation_5.Location = New System.Drawing.Point(673, 162)
        Me.Text_Modernisierung_Amortisation_5.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_Modernisierung_Amortisation_5.Name = "Text_Modernisierung_Amortisation_5"
        Me.Text_Modernisierung_Amortisation_5.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Amortisation_5.TabIndex = 23
        Me.Text_Modernisierung_Amortisation_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Modernisierung_Massnahmenbeschreibung_5
        '
        Me.Text_Modernisierung_Massnahmenbeschreibung_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Massnahmenbeschreibung_5.Location = New System.Drawing.Point(243, 161)
        Me.Text_Modernisierung_Massnahmenbeschreibung_5.MaxLength = 100
        Me.Text_Modernisierung_Massnahmenbeschreibung_5.Name = "Text_Modernisierung_Massnahmenbeschreibung_5"
        Me.Text_Modernisierung_Massnahmenbeschreibung_5.Size = New System.Drawing.Size(272, 20)
        Me.Text_Modernisierung_Massnahmenbeschreibung_5.TabIndex = 21
        '
        'Auswahl_Modernisierung_Massnahme_4
        '
        Me.Auswahl_Modernisierung_Massnahme_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Modernisierung_Massnahme_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Massnahme_4.FormattingEnabled = True
        Me.Auswahl_Modernisierung_Massnahme_4.Location = New System.Drawing.Point(521, 134)
        Me.Auswahl_Modernisierung_Massnahme_4.Name = "Auswahl_Modernisierung_Massnahme_4"
        Me.Auswahl_Modernisierung_Massnahme_4.Size = New System.Drawing.Size(146, 21)
        Me.Auswahl_Modernisierung_Massnahme_4.TabIndex = 17
        '
        'Text_Modernisierung_Kosten_4
        '
        Me.Text_Modernisierung_Kosten_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Kosten_4.Location = New System.Drawing.Point(767, 135)
        Me.Text_Modernisierung_Kosten_4.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Modernisierung_Kosten_4.Name = "Text_Modernisierung_Kosten_4"
        Me.Text_Modernisierung_Kosten_4.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Kosten_4.TabIndex = 19
        Me.Text_Modernisierung_Kosten_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(17, 137)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 16)
        Me.Label6.TabIndex = 210
        Me.Label6.Text = "4."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Auswahl_Modernisierung_Bauteil_4
        '
        Me.Auswahl_Modernisierung_Bauteil_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Bauteil_4.FormattingEnabled = True
        Me.Auswahl_Modernisierung_Bauteil_4.Location = New System.Drawing.Point(49, 134)
        Me.Auswahl_Modernisierung_Bauteil_4.Name = "Auswahl_Modernisierung_Bauteil_4"
        Me.Auswahl_Modernisierung_Bauteil_4.Size = New System.Drawing.Size(188, 21)
        Me.Auswahl_Modernisierung_Bauteil_4.TabIndex = 15
        '
        'Text_Modernisierung_Amortisation_4
        '
        Me.Text_Modernisierung_Amortisation_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Amortisation_4.Location = New System.Drawing.Point(673, 135)
        Me.Text_Modernisierung_Amortisation_4.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_Modernisierung_Amortisation_4.Name = "Text_Modernisierung_Amortisation_4"
        Me.Text_Modernisierung_Amortisation_4.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Amortisation_4.TabIndex = 18
        Me.Text_Modernisierung_Amortisation_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Modernisierung_Massnahmenbeschreibung_4
        '
        Me.Text_Modernisierung_Massnahmenbeschreibung_4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Massnahmenbeschreibung_4.Location = New System.Drawing.Point(243, 134)
        Me.Text_Modernisierung_Massnahmenbeschreibung_4.MaxLength = 100
        Me.Text_Modernisierung_Massnahmenbeschreibung_4.Name = "Text_Modernisierung_Massnahmenbeschreibung_4"
        Me.Text_Modernisierung_Massnahmenbeschreibung_4.Size = New System.Drawing.Size(272, 20)
        Me.Text_Modernisierung_Massnahmenbeschreibung_4.TabIndex = 16
        '
        'Auswahl_Modernisierung_Massnahme_3
        '
        Me.Auswahl_Modernisierung_Massnahme_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Modernisierung_Massnahme_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Massnahme_3.FormattingEnabled = True
        Me.Auswahl_Modernisierung_Massnahme_3.Location = New System.Drawing.Point(521, 107)
        Me.Auswahl_Modernisierung_Massnahme_3.Name = "Auswahl_Modernisierung_Massnahme_3"
        Me.Auswahl_Modernisierung_Massnahme_3.Size = New System.Drawing.Size(146, 21)
        Me.Auswahl_Modernisierung_Massnahme_3.TabIndex = 12
        '
        'Text_Modernisierung_Kosten_3
        '
        Me.Text_Modernisierung_Kosten_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Kosten_3.Location = New System.Drawing.Point(767, 108)
        Me.Text_Modernisierung_Kosten_3.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Modernisierung_Kosten_3.Name = "Text_Modernisierung_Kosten_3"
        Me.Text_Modernisierung_Kosten_3.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Kosten_3.TabIndex = 14
        Me.Text_Modernisierung_Kosten_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(17, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 16)
        Me.Label5.TabIndex = 204
        Me.Label5.Text = "3."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Auswahl_Modernisierung_Bauteil_3
        '
        Me.Auswahl_Modernisierung_Bauteil_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Bauteil_3.FormattingEnabled = True
        Me.Auswahl_Modernisierung_Bauteil_3.Location = New System.Drawing.Point(49, 107)
        Me.Auswahl_Modernisierung_Bauteil_3.Name = "Auswahl_Modernisierung_Bauteil_3"
        Me.Auswahl_Modernisierung_Bauteil_3.Size = New System.Drawing.Size(188, 21)
        Me.Auswahl_Modernisierung_Bauteil_3.TabIndex = 10
        '
        'Text_Modernisierung_Amortisation_3
        '
        Me.Text_Modernisierung_Amortisation_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Amortisation_3.Location = New System.Drawing.Point(673, 108)
        Me.Text_Modernisierung_Amortisation_3.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_Modernisierung_Amortisation_3.Name = "Text_Modernisierung_Amortisation_3"
        Me.Text_Modernisierung_Amortisation_3.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Amortisation_3.TabIndex = 13
        Me.Text_Modernisierung_Amortisation_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Modernisierung_Massnahmenbeschreibung_3
        '
        Me.Text_Modernisierung_Massnahmenbeschreibung_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Massnahmenbeschreibung_3.Location = New System.Drawing.Point(243, 107)
        Me.Text_Modernisierung_Massnahmenbeschreibung_3.MaxLength = 100
        Me.Text_Modernisierung_Massnahmenbeschreibung_3.Name = "Text_Modernisierung_Massnahmenbeschreibung_3"
        Me.Text_Modernisierung_Massnahmenbeschreibung_3.Size = New System.Drawing.Size(272, 20)
        Me.Text_Modernisierung_Massnahmenbeschreibung_3.TabIndex = 11
        '
        'Auswahl_Modernisierung_Massnahme_2
        '
        Me.Auswahl_Modernisierung_Massnahme_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Modernisierung_Massnahme_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Massnahme_2.FormattingEnabled = True
        Me.Auswahl_Modernisierung_Massnahme_2.Location = New System.Drawing.Point(521, 80)
        Me.Auswahl_Modernisierung_Massnahme_2.Name = "Auswahl_Modernisierung_Massnahme_2"
        Me.Auswahl_Modernisierung_Massnahme_2.Size = New System.Drawing.Size(146, 21)
        Me.Auswahl_Modernisierung_Massnahme_2.TabIndex = 7
        '
        'Text_Modernisierung_Kosten_2
        '
        Me.Text_Modernisierung_Kosten_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Kosten_2.Location = New System.Drawing.Point(767, 81)
        Me.Text_Modernisierung_Kosten_2.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Modernisierung_Kosten_2.Name = "Text_Modernisierung_Kosten_2"
        Me.Text_Modernisierung_Kosten_2.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Kosten_2.TabIndex = 9
        Me.Text_Modernisierung_Kosten_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(17, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 16)
        Me.Label4.TabIndex = 198
        Me.Label4.Text = "2."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Auswahl_Modernisierung_Bauteil_2
        '
        Me.Auswahl_Modernisierung_Bauteil_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Bauteil_2.FormattingEnabled = True
        Me.Auswahl_Modernisierung_Bauteil_2.Location = New System.Drawing.Point(49, 80)
        Me.Auswahl_Modernisierung_Bauteil_2.Name = "Auswahl_Modernisierung_Bauteil_2"
        Me.Auswahl_Modernisierung_Bauteil_2.Size = New System.Drawing.Size(188, 21)
        Me.Auswahl_Modernisierung_Bauteil_2.TabIndex = 5
        '
        'Text_Modernisierung_Amortisation_2
        '
        Me.Text_Modernisierung_Amortisation_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Amortisation_2.Location = New System.Drawing.Point(673, 81)
        Me.Text_Modernisierung_Amortisation_2.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_Modernisierung_Amortisation_2.Name = "Text_Modernisierung_Amortisation_2"
        Me.Text_Modernisierung_Amortisation_2.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Amortisation_2.TabIndex = 8
        Me.Text_Modernisierung_Amortisation_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Modernisierung_Massnahmenbeschreibung_2
        '
        Me.Text_Modernisierung_Massnahmenbeschreibung_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Massnahmenbeschreibung_2.Location = New System.Drawing.Point(243, 80)
        Me.Text_Modernisierung_Massnahmenbeschreibung_2.MaxLength = 100
        Me.Text_Modernisierung_Massnahmenbeschreibung_2.Name = "Text_Modernisierung_Massnahmenbeschreibung_2"
        Me.Text_Modernisierung_Massnahmenbeschreibung_2.Size = New System.Drawing.Size(272, 20)
        Me.Text_Modernisierung_Massnahmenbeschreibung_2.TabIndex = 6
        '
        'Label_Modernisierung_Durchfuehrung
        '
        Me.Label_Modernisierung_Durchfuehrung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Modernisierung_Durchfuehrung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Modernisierung_Durchfuehrung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Modernisierung_Durchfuehrung.Location = New System.Drawing.Point(519, 28)
        Me.Label_Modernisierung_Durchfuehrung.Name = "Label_Modernisierung_Durchfuehrung"
        Me.Label_Modernisierung_Durchfuehrung.Size = New System.Drawing.Size(146, 16)
        Me.Label_Modernisierung_Durchfuehrung.TabIndex = 194
        Me.Label_Modernisierung_Durchfuehrung.Text = "Durchführung"
        Me.Label_Modernisierung_Durchfuehrung.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_Modernisierung_Kosten
        '
        Me.Label_Modernisierung_Kosten.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Modernisierung_Kosten.BackColor = System.Drawing.Color.Transparent
        Me.Label_Modernisierung_Kosten.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Modernisierung_Kosten.Location = New System.Drawing.Point(767, 28)
        Me.Label_Modernisierung_Kosten.Name = "Label_Modernisierung_Kosten"
        Me.Label_Modernisierung_Kosten.Size = New System.Drawing.Size(88, 16)
        Me.Label_Modernisierung_Kosten.TabIndex = 193
        Me.Label_Modernisierung_Kosten.Text = "Kosten"
        Me.Label_Modernisierung_Kosten.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_Modernisierung_Amortisationszeit
        '
        Me.Label_Modernisierung_Amortisationszeit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Modernisierung_Amortisationszeit.BackColor = System.Drawing.Color.Transparent
        Me.Label_Modernisierung_Amortisationszeit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Modernisierung_Amortisationszeit.Location = New System.Drawing.Point(670, 28)
        Me.Label_Modernisierung_Amortisationszeit.Name = "Label_Modernisierung_Amortisationszeit"
        Me.Label_Modernisierung_Amortisationszeit.Size = New System.Drawing.Size(91, 16)
        Me.Label_Modernisierung_Amortisationszeit.TabIndex = 192
        Me.Label_Modernisierung_Amortisationszeit.Text = "Amortisationszeit"
        Me.Label_Modernisierung_Amortisationszeit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Auswahl_Modernisierung_Massnahme_1
        '
        Me.Auswahl_Modernisierung_Massnahme_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Modernisierung_Massnahme_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Massnahme_1.FormattingEnabled = True
        Me.Auswahl_Modernisierung_Massnahme_1.Location = New System.Drawing.Point(521, 53)
        Me.Auswahl_Modernisierung_Massnahme_1.Name = "Auswahl_Modernisierung_Massnahme_1"
        Me.Auswahl_Modernisierung_Massnahme_1.Size = New System.Drawing.Size(146, 21)
        Me.Auswahl_Modernisierung_Massnahme_1.TabIndex = 2
        '
        'Label_Modernisierung_Massnahmebeschreibung
        '
        Me.Label_Modernisierung_Massnahmebeschreibung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Modernisierung_Massnahmebeschreibung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Modernisierung_Massnahmebeschreibung.Location = New System.Drawing.Point(240, 28)
        Me.Label_Modernisierung_Massnahmebeschreibung.Name = "Label_Modernisierung_Massnahmebeschreibung"
        Me.Label_Modernisierung_Massnahmebeschreibung.Size = New System.Drawing.Size(146, 16)
        Me.Label_Modernisierung_Massnahmebeschreibung.TabIndex = 190
        Me.Label_Modernisierung_Massnahmebeschreibung.Text = "Maßnahmenbeschreibung"
        Me.Label_Modernisierung_Massnahmebeschreibung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Modernisierung_Kosten_1
        '
        Me.Text_Modernisierung_Kosten_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Kosten_1.Location = New System.Drawing.Point(767, 54)
        Me.Text_Modernisierung_Kosten_1.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Modernisierung_Kosten_1.Name = "Text_Modernisierung_Kosten_1"
        Me.Text_Modernisierung_Kosten_1.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Kosten_1.TabIndex = 4
        Me.Text_Modernisierung_Kosten_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Modernisierung_Nr_1
        '
        Me.Label_Modernisierung_Nr_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Modernisierung_Nr_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Modernisierung_Nr_1.Location = New System.Drawing.Point(17, 56)
        Me.Label_Modernisierung_Nr_1.Name = "Label_Modernisierung_Nr_1"
        Me.Label_Modernisierung_Nr_1.Size = New System.Drawing.Size(29, 16)
        Me.Label_Modernisierung_Nr_1.TabIndex = 188
        Me.Label_Modernisierung_Nr_1.Text = "1."
        Me.Label_Modernisierung_Nr_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_Modernisierung_Bauteile
        '
        Me.Label_Modernisierung_Bauteile.BackColor = System.Drawing.Color.Transparent
        Me.Label_Modernisierung_Bauteile.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Modernisierung_Bauteile.Location = New System.Drawing.Point(49, 28)
        Me.Label_Modernisierung_Bauteile.Name = "Label_Modernisierung_Bauteile"
        Me.Label_Modernisierung_Bauteile.Size = New System.Drawing.Size(146, 16)
        Me.Label_Modernisierung_Bauteile.TabIndex = 187
        Me.Label_Modernisierung_Bauteile.Text = "Bau- oder Anlagenteile"
        Me.Label_Modernisierung_Bauteile.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Modernisierung_Bauteil_1
        '
        Me.Auswahl_Modernisierung_Bauteil_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Modernisierung_Bauteil_1.FormattingEnabled = True
        Me.Auswahl_Modernisierung_Bauteil_1.Location = New System.Drawing.Point(49, 53)
        Me.Auswahl_Modernisierung_Bauteil_1.Name = "Auswahl_Modernisierung_Bauteil_1"
        Me.Auswahl_Modernisierung_Bauteil_1.Size = New System.Drawing.Size(188, 21)
        Me.Auswahl_Modernisierung_Bauteil_1.TabIndex = 0
        '
        'Label_Modernisierung_Nr
        '
        Me.Label_Modernisierung_Nr.BackColor = System.Drawing.Color.Transparent
        Me.Label_Modernisierung_Nr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Modernisierung_Nr.Location = New System.Drawing.Point(22, 28)
        Me.Label_Modernisierung_Nr.Name = "Label_Modernisierung_Nr"
        Me.Label_Modernisierung_Nr.Size = New System.Drawing.Size(29, 16)
        Me.Label_Modernisierung_Nr.TabIndex = 185
        Me.Label_Modernisierung_Nr.Text = "Nr."
        Me.Label_Modernisierung_Nr.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Modernisierung_Amortisation_1
        '
        Me.Text_Modernisierung_Amortisation_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Amortisation_1.Location = New System.Drawing.Point(673, 54)
        Me.Text_Modernisierung_Amortisation_1.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Text_Modernisierung_Amortisation_1.Name = "Text_Modernisierung_Amortisation_1"
        Me.Text_Modernisierung_Amortisation_1.Size = New System.Drawing.Size(88, 20)
        Me.Text_Modernisierung_Amortisation_1.TabIndex = 3
        Me.Text_Modernisierung_Amortisation_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Modernisierung_Massnahmenbeschreibung_1
        '
        Me.Text_Modernisierung_Massnahmenbeschreibung_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Modernisierung_Massnahmenbeschreibung_1.Location = New System.Drawing.Point(243, 53)
        Me.Text_Modernisierung_Massnahmenbeschreibung_1.MaxLength = 100
        Me.Text_Modernisierung_Massnahmenbeschreibung_1.Name = "Text_Modernisierung_Massnahmenbeschreibung_1"
        Me.Text_Modernisierung_Massnahmenbeschreibung_1.Size = New System.Drawing.Size(272, 20)
        Me.Text_Modernisierung_Massnahmenbeschreibung_1.TabIndex = 1
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.UltraGroupBox3)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraGroupBox2)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(866, 434)
        '
        'UltraGroupBox3
        '
        Me.UltraGroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraGroupBox3.Controls.Add(Me.Text_Unterschrift)
        Me.UltraGroupBox3.Controls.Add(Me.Button_Unterschrift_Loeschen)
        Me.UltraGroupBox3.Controls.Add(Me.Button_Unterschrift_Laden)
        Me.UltraGroupBox3.Controls.Add(Me.Picture_Unterschrift)
        Me.UltraGroupBox3.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.UltraGroupBox3.Location = New System.Drawing.Point(0, 220)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(866, 214)
        Me.UltraGroupBox3.TabIndex = 4
        Me.UltraGroupBox3.Text = "Bild Unterschrift"
        Me.UltraGroupBox3.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Text_Unterschrift
        '
        Me.Text_Unterschrift.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Unterschrift.Location = New System.Drawing.Point(25, 35)
        Me.Text_Unterschrift.Multiline = True
        Me.Text_Unterschrift.Name = "Text_Unterschrift"
        Me.Text_Unterschrift.ReadOnly = True
        Me.Text_Unterschrift.Size = New System.Drawing.Size(570, 20)
        Me.Text_Unterschrift.TabIndex = 0
        '
        'Button_Unterschrift_Loeschen
        '
        Me.Button_Unterschrift_Loeschen.Location = New System.Drawing.Point(141, 61)
        Me.Button_Unterschrift_Loeschen.Name = "Button_Unterschrift_Loeschen"
        Me.Button_Unterschrift_Loeschen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Unterschrift_Loeschen.TabIndex = 2
        Me.Button_Unterschrift_Loeschen.Text = "Bild löschen"
        Me.Button_Unterschrift_Loeschen.UseVisualStyleBackColor = True
        '
        'Button_Unterschrift_Laden
        '
        Me.Button_Unterschrift_Laden.Location = New System.Drawing.Point(25, 61)
        Me.Button_Unterschrift_Laden.Name = "Button_Unterschrift_Laden"
        Me.Button_Unterschrift_Laden.Size = New System.Drawing.Size(110, 31)
        Me.Button_Unterschrift_Laden.TabIndex = 1
        Me.Button_Unterschrift_Laden.Text = "Bild laden"
        Me.Button_Unterschrift_Laden.UseVisualStyleBackColor = True
        '
        'Picture_Unterschrift
        '
        Me.Picture_Unterschrift.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Picture_Unterschrift.Location = New System.Drawing.Point(601, 35)
        Me.Picture_Unterschrift.Name = "Picture_Unterschrift"
        Me.Picture_Unterschrift.Size = New System.Drawing.Size(250, 163)
        Me.Picture_Unterschrift.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture_Unterschrift.TabIndex = 1
        Me.Picture_Unterschrift.TabStop = False
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraGroupBox2.Controls.Add(Me.Text_Hausfoto)
        Me.UltraGroupBox2.Controls.Add(Me.Button_Bild_Loeschen)
        Me.UltraGroupBox2.Controls.Add(Me.Button_Bild_Laden)
        Me.UltraGroupBox2.Controls.Add(Me.Picture_Hausfoto)
        Me.UltraGroupBox2.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.UltraGroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(866, 214)
        Me.UltraGroupBox2.TabIndex = 3
        Me.UltraGroupBox2.Text = "Gebäudefoto"
        Me.UltraGroupBox2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Text_Hausfoto
        '
        Me.Text_Hausfoto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Hausfoto.Location = New System.Drawing.Point(25, 35)
        Me.Text_Hausfoto.Multiline = True
        Me.Text_Hausfoto.Name = "Text_Hausfoto"
        Me.Text_Hausfoto.ReadOnly = True
        Me.Text_Hausfoto.Size = New System.Drawing.Size(570, 20)
        Me.Text_Hausfoto.TabIndex = 0
        '
        'Button_Bild_Loeschen
        '
        Me.Button_Bild_Loeschen.Location = New System.Drawing.Point(141, 61)
        Me.Button_Bild_Loeschen.Name = "Button_Bild_Loeschen"
        Me.Button_Bild_Loeschen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Bild_Loeschen.TabIndex = 2
        Me.Button_Bild_Loeschen.Text = "Bild löschen"
        Me.Button_Bild_Loeschen.UseVisualStyleBackColor = True
        '
        'Button_Bild_Laden
        '
        Me.Button_Bild_Laden.Location = New System.Drawing.Point(25, 61)
        Me.Button_Bild_Laden.Name = "Button_Bild_Laden"
        Me.Button_Bild_Laden.Size = New System.Drawing.Size(110, 31)
        Me.Button_Bild_Laden.TabIndex = 1
        Me.Button_Bild_Laden.Text = "Bild laden"
        Me.Button_Bild_Laden.UseVisualStyleBackColor = True
        '
        'Picture_Hausfoto
        '
        Me.Picture_Hausfoto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Picture_Hausfoto.Location = New System.Drawing.Point(601, 35)
        Me.Picture_Hausfoto.Name = "Picture_Hausfoto"
        Me.Picture_Hausfoto.Size = New System.Drawing.Size(250, 162)
        Me.Picture_Hausfoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture_Hausfoto.TabIndex = 1
        Me.Picture_Hausfoto.TabStop = False
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(790, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 29)
        Me.Button_OK.TabIndex = 5
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Abbrechen.Location = New System.Drawing.Point(790, 47)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 29)
        Me.Button_Abbrechen.TabIndex = 4
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Button_Energieausweis_erzeugen
        '
        Me.Button_Energieausweis_erzeugen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Energieausweis_erzeugen.Location = New System.Drawing.Point(219, 12)
        Me.Button_Energieausweis_erzeugen.Name = "Button_Energieausweis_erzeugen"
        Me.Button_Energieausweis_erzeugen.Size = New System.Drawing.Size(201, 65)
        Me.Button_Energieausweis_erzeugen.TabIndex = 1
        Me.Button_Energieausweis_erzeugen.Text = "Endgültigen Energieausweis erzeugen / Registriernummer holen"
        Me.Button_Energieausweis_erzeugen.UseVisualStyleBackColor = True
        '
        'Button_Vorschau_Energieausweis_erzeugen
        '
        Me.Button_Vorschau_Energieausweis_erzeugen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Vorschau_Energieausweis_erzeugen.Location = New System.Drawing.Point(12, 12)
        Me.Button_Vorschau_Energieausweis_erzeugen.Name = "Button_Vorschau_Energieausweis_erzeugen"
        Me.Button_Vorschau_Energieausweis_erzeugen.Size = New System.Drawing.Size(201, 29)
        Me.Button_Vorschau_Energieausweis_erzeugen.TabIndex = 0
        Me.Button_Vorschau_Energieausweis_erzeugen.Text = "Vorschau als PDF erzeugen"
        Me.Button_Vorschau_Energieausweis_erzeugen.UseVisualStyleBackColor = True
        '
        'TabControl
        '
        Me.TabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl4)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl2)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl3)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl5)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl6)
        Me.TabControl.Location = New System.Drawing.Point(12, 88)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabControl.Size = New System.Drawing.Size(888, 477)
        Me.TabControl.TabIndex = 14
        Me.TabControl.TabPageMargins.Bottom = 10
        Me.TabControl.TabPageMargins.Left = 10
        Me.TabControl.TabPageMargins.Right = 10
        Me.TabControl.TabPageMargins.Top = 10
        Tab_Energetische_Daten.TabPage = Me.UltraTabPageControl2
        Tab_Energetische_Daten.Text = "Energetische Daten"
        Tab_Projekt_4108_WB_Drucken_EPass_2014.TabPage = Me.UltraTabPageControl4
        Tab_Projekt_4108_WB_Drucken_EPass_2014.Text = "Projektdaten"
        Tab_5_Firmendaten_Druck_V1.TabPage = Me.UltraTabPageControl1
        Tab_5_Firmendaten_Druck_V1.Text = "Firmendaten"
        Tab_6_EEWAermeG.TabPage = Me.UltraTabPageControl3
        Tab_6_EEWAermeG.Text = "EEWärmeG"
        Tab_6_Modernisierung.TabPage = Me.UltraTabPageControl5
        Tab_6_Modernisierung.Text = "Modernisierungsempfehlungen"
        Tab_9_Bilddateien.TabPage = Me.UltraTabPageControl6
        Tab_9_Bilddateien.Text = "Bilddateien"
        Me.TabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab_Energetische_Daten, Tab_Projekt_4108_WB_Drucken_EPass_2014, Tab_5_Firmendaten_Druck_V1, Tab_6_EEWAermeG, Tab_6_Modernisierung, Tab_9_Bilddateien})
        Me.TabControl.TabStop = False
        Me.TabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(866, 434)
        '
        'Button_Ausgabeordner_oeffnen
        '
        Me.Button_Ausgabeordner_oeffnen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Ausgabeordner_oeffnen.Location = New System.Drawing.Point(426, 12)
        Me.Button_Ausgabeordner_oeffnen.Name = "Button_Ausgabeordner_oeffnen"
        Me.Button_Ausgabeordner_oeffnen.Size = New System.Drawing.Size(201, 30)
        Me.Button_Ausgabeordner_oeffnen.TabIndex = 2
        Me.Button_Ausgabeordner_oeffnen.Text = "Ordner Energieausweise / XML öffnen."
        Me.Button_Ausgabeordner_oeffnen.UseVisualStyleBackColor = True
        '
        'Button_LOG_Ordner_oeffnen
        '
        Me.Button_LOG_Ordner_oeffnen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_LOG_Ordner_oeffnen.Location = New System.Drawing.Point(426, 47)
        Me.Button_LOG_Ordner_oeffnen.Name = "Button_LOG_Ordner_oeffnen"
        Me.Button_LOG_Ordner_oeffnen.Size = New System.Drawing.Size(201, 30)
        Me.Button_LOG_Ordner_oeffnen.TabIndex = 15
        Me.Button_LOG_Ordner_oeffnen.Text = "Ordner LOG Datei öffnen."
        Me.Button_LOG_Ordner_oeffnen.UseVisualStyleBackColor = True
        '
        'Button_Vorschau_Druckapplikation
        '
        Me.Button_Vorschau_Druckapplikation.Enabled = False
        Me.Button_Vorschau_Druckapplikation.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Vorschau_Druckapplikation.Location = New System.Drawing.Point(12, 47)
        Me.Button_Vorschau_Druckapplikation.Name = "Button_Vorschau_Druckapplikation"
        Me.Button_Vorschau_Druckapplikation.Size = New System.Drawing.Size(201, 30)
        Me.Button_Vorschau_Druckapplikation.TabIndex = 24
        Me.Button_Vorschau_Druckapplikation.Text = "Vorschau in Druckapplikation öffnen"
        Me.Button_Vorschau_Druckapplikation.UseVisualStyleBackColor = True
        '
        'Form_Projekt_4108_WB_Drucken_EPass_2014
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(912, 704)
        Me.Controls.Add(Me.Button_Vorschau_Druckapplikation)
        Me.Controls.Add(Me.Button_LOG_Ordner_oeffnen)
        Me.Controls.Add(Me.Button_Ausgabeordner_oeffnen)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.Button_Energieausweis_erzeugen)
        Me.Controls.Add(Me.Button_Vorschau_Energieausweis_erzeugen)
        Me.Name = "Form_Projekt_4108_WB_Drucken_EPass_2014"
        Me.Text = "Form_Projekt_4108_WB_Drucken_EPass_2014"
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Group_Energieausweis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Energieausweis.ResumeLayout(False)
        Me.Group_Energieausweis.PerformLayout()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Group_Projektdaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Projektdaten.ResumeLayout(False)
        Me.Group_Projektdaten.PerformLayout()
        CType(Me.Text_ProjektNr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anzahl_Wohneinheiten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Baujahr_Anlage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Baujahr_Gebaeude, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Group_Zugangsdaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Zugangsdaten.ResumeLayout(False)
        Me.Group_Zugangsdaten.PerformLayout()
        CType(Me.Group_Firmendaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Firmendaten.ResumeLayout(False)
        Me.Group_Firmendaten.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Group_EEWaermeG_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_EEWaermeG_2.ResumeLayout(False)
        Me.Group_EEWaermeG_2.PerformLayout()
        CType(Me.Text_verschaerft_nach_EEWaermeG_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_spezifischer_Transmissionsverlust_verschaerft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Primaerenergieanforderungswert_verschaerft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_EEWaermeG_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_EEWaermeG_1.ResumeLayout(False)
        Me.Group_EEWaermeG_1.PerformLayout()
        CType(Me.Text_EEWaermeG_Anteil_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_EEWaermeG_Anteil_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_EEWaermeG_Anteil_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.Text_Modernisierung_Kosten_10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Modernisierung_Amortisation_10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Modernisierung_Kosten_9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Modernisierung_Amortisation_9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Modernisierung_Kosten_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Modernisierung_Amortisation_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Modernisierung_Kosten_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Modernisierung_Amortisation_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Modernisierung_Kosten_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Modernisierung_Amortisation_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Modernisierung_Kosten_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Modernisierung_Amortisation_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Modernisierung_Kosten_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Modernisierung_Amortisation_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Modernisierung_Kosten_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Modernisierung_Amortisation_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Modernisierung_Kosten_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Modernisierung_Amortisation_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Modernisierung_Kosten_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Modernisierung_Amortisation_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        Me.UltraGroupBox3.PerformLayout()
        CType(Me.Picture_Unterschrift, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.UltraGroupBox2.PerformLayout()
        CType(Me.Picture_Hausfoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
