Partial Class Form_Allgemeines_Nutzungsprofile_Detail
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Allgemein = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_DIN_Hinweis = New System.Windows.Forms.Label()
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.CheckDIN = New System.Windows.Forms.CheckBox()
        Me.CheckAktiv = New System.Windows.Forms.CheckBox()
        Me.Text_Beschreibung = New System.Windows.Forms.TextBox()
        Me.Label_Bezeichnung = New System.Windows.Forms.Label()
        Me.Label_Beschreibung = New System.Windows.Forms.Label()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Nutzungszeiten = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Uebergeordnete_Nutzung = New System.Windows.Forms.CheckBox()
        Me.Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung = New System.Windows.Forms.NumericUpDown()
        Me.Text_jaehrliche_Nutzungsstunden_Nacht = New System.Windows.Forms.NumericUpDown()
        Me.Text_jaehrliche_Nutzungsstunden_Tag = New System.Windows.Forms.NumericUpDown()
        Me.Text_jaehrliche_Nutzungstage = New System.Windows.Forms.NumericUpDown()
        Me.Label_bis = New System.Windows.Forms.Label()
        Me.Label_Nutzungszeit = New System.Windows.Forms.Label()
        Me.Label_von = New System.Windows.Forms.Label()
        Me.Combo_Taegliche_Betriebszeit_Heizung_bis = New System.Windows.Forms.ComboBox()
        Me.Combo_Taegliche_Nutzungszeit_von = New System.Windows.Forms.ComboBox()
        Me.Combo_Taegliche_Betriebszeit_Heizung_von = New System.Windows.Forms.ComboBox()
        Me.Combo_Taegliche_Nutzungszeit_bis = New System.Windows.Forms.ComboBox()
        Me.Combo_Taegliche_Betriebszeit_RLT_bis = New System.Windows.Forms.ComboBox()
        Me.Combo_Taegliche_Betriebszeit_RLT_von = New System.Windows.Forms.ComboBox()
        Me.Label_Uhr_3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label_Nutzungstage = New System.Windows.Forms.Label()
        Me.Label_Uhr_2 = New System.Windows.Forms.Label()
        Me.Label_Nutzungsstunden_Tag = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label_Nutzungsstunden_Nacht = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label_Betriebszeit_RLT = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label_Betriebstage_RLT = New System.Windows.Forms.Label()
        Me.Label_Uhr_1 = New System.Windows.Forms.Label()
        Me.Label_Betriebszeit_Heizung = New System.Windows.Forms.Label()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Raumluftkonditionen = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Nutzung_niedrige_Innentemperatur = New System.Windows.Forms.CheckBox()
        Me.Combo_Klimakennwerttabelle_2_2023 = New System.Windows.Forms.ComboBox()
        Me.Combo_Klimakennwerttabelle_1_2023 = New System.Windows.Forms.ComboBox()
        Me.Label_Klima_Kennwerttabelle_2023 = New System.Windows.Forms.Label()
        Me.Label_keine_Kuehlfunktion_Referenzgebaeude = New System.Windows.Forms.Label()
        Me.Check_keine_Kuehlfunktion_Referenzgebaeude = New System.Windows.Forms.CheckBox()
        Me.Combo_Klimakennwerttabelle_2018 = New System.Windows.Forms.ComboBox()
        Me.Label_Klimakennwerttabelle = New System.Windows.Forms.Label()
        Me.Text_Temperaturabsenkung_reduzierter_Betrieb = New System.Windows.Forms.NumericUpDown()
        Me.Text_Minimaltemperatur_Auslegung_Kuehlung = New System.Windows.Forms.NumericUpDown()
        Me.Text_Minimaltemperatur_Auslegung_Heizung = New System.Windows.Forms.NumericUpDown()
        Me.Text_Raum_Solltemperatur_Kuehlung = New System.Windows.Forms.NumericUpDown()
        Me.Text_Raum_Solltemperatur_Heizung = New System.Windows.Forms.NumericUpDown()
        Me.Combo_Feuchteanforderung = New System.Windows.Forms.ComboBox()
        Me.Label_Raum_Solltemperatur_Heizung = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label_Feuchteanforderung = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label_Temperaturabsenkung_reduzierter_Betrieb = New System.Windows.Forms.Label()
        Me.Label_Raum_Solltemperatur_Kuehlung = New System.Windows.Forms.Label()
        Me.Label_Minimaltemperatur_Auslegung_Heizung = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label_Minimaltemperatur_Auslegung_Kuehlung = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Luftvolumenstrom = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_mechanischer_Aussenluftvolumenstrom = New System.Windows.Forms.Label()
        Me.Text_Luftvolumenstrom_Luftwechsel_Luft_bis = New System.Windows.Forms.NumericUpDown()
        Me.Text_Luftvolumenstrom_Luftwechsel_Luft_von = New System.Windows.Forms.NumericUpDown()
        Me.Text_Luftvolumenstrom_Luftwechsel_bis = New System.Windows.Forms.NumericUpDown()
        Me.Text_Luftvolumenstrom_Luftwechsel_von = New System.Windows.Forms.NumericUpDown()
        Me.Label_Luftwechsel = New System.Windows.Forms.Label()
        Me.Label_von_2 = New System.Windows.Forms.Label()
        Me.Label_Luftwechsel_nur_Luft = New System.Windows.Forms.Label()
        Me.Label_bis_2 = New System.Windows.Forms.Label()
        Me.Text_Teilbetriebsfaktor_Gebaeudebetriebszeit = New System.Windows.Forms.NumericUpDown()
        Me.Label_Teilbetriebsfaktor_Gebaeudebetriebszeit = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Text_Relative_Abwesenheit_RLT = New System.Windows.Forms.NumericUpDown()
        Me.Label_Relative_Abwesenheit_RLT = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Text_Mindestaußenluftvolumenstrom_Gebaeude = New System.Windows.Forms.NumericUpDown()
        Me.Label_Mindestaußenluftvolumenstrom_Gebaeude = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text_Luftvolumenstrom_flaechenbezogen = New System.Windows.Forms.NumericUpDown()
        Me.Text_Luftvolumenstrom_personenbezogen = New System.Windows.Forms.NumericUpDown()
        Me.Label_Mindesaussenluftvolumenstrom = New System.Windows.Forms.Label()
        Me.Label_personenbezogen = New System.Windows.Forms.Label()
        Me.Label_flaechenbezogen = New System.Windows.Forms.Label()
        Me.Label_Einheit_Personenbezogen = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Beleuchtung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Anpassungsfaktor_vertikaler_Flaechen = New System.Windows.Forms.NumericUpDown()
        Me.Einheit_Anpassungsfaktor_vertikaler_Flaechen = New System.Windows.Forms.Label()
        Me.Label_Anpassungsfaktor_vertikaler_Flaechen = New System.Windows.Forms.Label()
        Me.Text_Wartungswert_der_Beleuchtung_plus_2_Stufe = New System.Windows.Forms.NumericUpDown()
        Me.Text_Wartungswert_der_Beleuchtung_plus_1_Stufe = New System.Windows.Forms.NumericUpDown()
        Me.Text_Wartungswert_der_Beleuchtung_minus_1_Stufe = New System.Windows.Forms.NumericUpDown()
        Me.Label_plus_2_Stufe = New System.Windows.Forms.Label()
        Me.Label_plus_1_Stufe = New System.Windows.Forms.Label()
        Me.Label_minus_1_Stufe = New System.Windows.Forms.Label()
        Me.Label_Erforderlich = New System.Windows.Forms.Label()
        Me.Text_Minderungsfaktor_Betriebszeit = New System.Windows.Forms.NumericUpDown()
        Me.Text_Raumindex = New System.Windows.Forms.NumericUpDown()
        Me.Text_relative_Abwesenheit = New System.Windows.Forms.NumericUpDown()
        Me.Text_Minderungsfaktor = New System.Windows.Forms.NumericUpDown()
        Me.Text_Hoehe_der_Nutzebene = New System.Windows.Forms.NumericUpDown()
        Me.Text_Wartungswert_der_Beleuchtung_erforderlich = New System.Windows.Forms.NumericUpDown()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label_Wartungswert_der_Beleuchtungsstaerke = New System.Windows.Forms.Label()
        Me.Label_Minderungsfaktor_Gebaeudebetriebszeit = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label_Raumindex = New System.Windows.Forms.Label()
        Me.Label_Hoehe_der_Nutzebene = New System.Windows.Forms.Label()
        Me.Label_Minderungsfaktor = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label_relative_Abwesenheit = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Personenbelegung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Belegungsdichte_hoch = New System.Windows.Forms.NumericUpDown()
        Me.Text_Belegungsdichte_mittel = New System.Windows.Forms.NumericUpDown()
        Me.Text_Belegungsdichte_gering = New System.Windows.Forms.NumericUpDown()
        Me.Label_maximale_Belegungsdichte = New System.Windows.Forms.Label()
        Me.Label_hoch = New System.Windows.Forms.Label()
        Me.Label_Person = New System.Windows.Forms.Label()
        Me.Label_mittel = New System.Windows.Forms.Label()
        Me.Label_gering = New System.Windows.Forms.Label()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Innere_Waermequellen = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Waermezufuhr = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Text_Intern_Waermezufuhr_hoch = New System.Windows.Forms.NumericUpDown()
        Me.Text_Intern_Waermezufuhr_mittel = New System.Windows.Forms.NumericUpDown()
        Me.Text_Intern_Waermezufuhr_tief = New System.Windows.Forms.NumericUpDown()
        Me.Label_Waermezufuhr_je_Tag = New System.Windows.Forms.Label()
        Me.Einheit_Waermezufuhr_je_Tag = New System.Windows.Forms.Label()
        Me.Text_Intern_Arbeitshilfen_Vollnutzung = New System.Windows.Forms.NumericUpDown()
        Me.Text_Intern_Personen_Vollnutzung = New System.Windows.Forms.NumericUpDown()
        Me.Text_Intern_Arbeitshilfen_hoch = New System.Windows.Forms.NumericUpDown()
        Me.Text_Intern_Arbeitshilfen_mittel = New System.Windows.Forms.NumericUpDown()
        Me.Text_Intern_Arbeitshilfen_tief = New System.Windows.Forms.NumericUpDown()
        Me.Text_Intern_Personen_hoch = New System.Windows.Forms.NumericUpDown()
        Me.Text_Intern_Personen_mittel = New System.Windows.Forms.NumericUpDown()
        Me.Text_Intern_Personen_tief = New System.Windows.Forms.NumericUpDown()
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_hoch = New System.Windows.Forms.NumericUpDown()
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_mittel = New System.Windows.Forms.NumericUpDown()
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_tief = New System.Windows.Forms.NumericUpDown()
        Me.Text_Intern_Waermezufuhr_Personen_hoch = New System.Windows.Forms.NumericUpDown()
        Me.Text_Intern_Waermezufuhr_Personen_mittel = New System.Windows.Forms.NumericUpDown()
        Me.Text_Intern_Waermezufuhr_Personen_tief = New System.Windows.Forms.NumericUpDown()
        Me.Label_Waermezufuhr_Arbeitshilfen_je_Tag = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_Watt_Personen = New System.Windows.Forms.Label()
        Me.Label_tief = New System.Windows.Forms.Label()
        Me.Label_Arbeitshilfen = New System.Windows.Forms.Label()
        Me.Label_mittel_2 = New System.Windows.Forms.Label()
        Me.Label_hoch_2 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label_Waermezufuhr_Personen_je_Tag = New System.Windows.Forms.Label()
        Me.Label_Vollnutzungsstunden = New System.Windows.Forms.Label()
        Me.Label_max_spezifische_Leistung = New System.Windows.Forms.Label()
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Automationsgrad = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_f_adapt_A = New System.Windows.Forms.NumericUpDown()
        Me.Text_f_adapt_B = New System.Windows.Forms.NumericUpDown()
        Me.Text_f_adapt_C = New System.Windows.Forms.NumericUpDown()
        Me.Text_f_adapt_D = New System.Windows.Forms.NumericUpDown()
        Me.Label_f_adapt = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Text_Summand_Automationsgrad_A = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Text_Summand_Automationsgrad_B = New System.Windows.Forms.NumericUpDown()
        Me.Text_Summand_Automationsgrad_C = New System.Windows.Forms.NumericUpDown()
        Me.Text_Summand_Automationsgrad_D = New System.Windows.Forms.NumericUpDown()
        Me.Label_Summand_Automation = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Text_Nummer_2018 = New System.Windows.Forms.TextBox()
        Me.Text_Nutzungsprofil_XML_2018 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text_Nutzungsprofil_XML_2023 = New System.Windows.Forms.TextBox()
        Me.Text_Nummer_2023 = New System.Windows.Forms.TextBox()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Group_Allgemein, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Allgemein.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Group_Nutzungszeiten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Nutzungszeiten.SuspendLayout()
        CType(Me.Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_jaehrliche_Nutzungsstunden_Nacht, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_jaehrliche_Nutzungsstunden_Tag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_jaehrliche_Nutzungstage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Group_Raumluftkonditionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Raumluftkonditionen.SuspendLayout()
        CType(Me.Text_Temperaturabsenkung_reduzierter_Betrieb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Minimaltemperatur_Auslegung_Kuehlung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Minimaltemperatur_Auslegung_Heizung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Raum_Solltemperatur_Kuehlung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Raum_Solltemperatur_Heizung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Group_Luftvolumenstrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Luftvolumenstrom.SuspendLayout()
        CType(Me.Text_Luftvolumenstrom_Luftwechsel_Luft_bis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Luftvolumenstrom_Luftwechsel_Luft_von, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Luftvolumenstrom_Luftwechsel_bis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Luftvolumenstrom_Luftwechsel_von, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Teilbetriebsfaktor_Gebaeudebetriebszeit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Relative_Abwesenheit_RLT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Mindestaußenluftvolumenstrom_Gebaeude, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Luftvolumenstrom_flaechenbezogen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Luftvolumenstrom_personenbezogen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.Group_Beleuchtung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Beleuchtung.SuspendLayout()
        CType(Me.Text_Anpassungsfaktor_vertikaler_Flaechen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Wartungswert_der_Beleuchtung_plus_2_Stufe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Wartungswert_der_Beleuchtung_plus_1_Stufe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Wartungswert_der_Beleuchtung_minus_1_Stufe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Minderungsfaktor_Betriebszeit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Raumindex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_relative_Abwesenheit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Minderungsfaktor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Hoehe_der_Nutzebene, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Wartungswert_der_Beleuchtung_erforderlich, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.Group_Personenbelegung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Personenbelegung.SuspendLayout()
        CType(Me.Text_Belegungsdichte_hoch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Belegungsdichte_mittel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Belegungsdichte_gering, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.Group_Innere_Waermequellen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Innere_Waermequellen.SuspendLayout()
        CType(Me.Text_Intern_Waermezufuhr_hoch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Intern_Waermezufuhr_mittel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Intern_Waermezufuhr_tief, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Intern_Arbeitshilfen_Vollnutzung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Intern_Personen_Vollnutzung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Intern_Arbeitshilfen_hoch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Intern_Arbeitshilfen_mittel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Intern_Arbeitshilfen_tief, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Intern_Personen_hoch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Intern_Personen_mittel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Intern_Personen_tief, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Intern_Waermezufuhr_Arbeitshilfen_hoch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Intern_Waermezufuhr_Arbeitshilfen_mittel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Intern_Waermezufuhr_Arbeitshilfen_tief, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Intern_Waermezufuhr_Personen_hoch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Intern_Waermezufuhr_Personen_mittel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Intern_Waermezufuhr_Personen_tief, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.Group_Automationsgrad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Automationsgrad.SuspendLayout()
        CType(Me.Text_f_adapt_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_f_adapt_B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_f_adapt_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_f_adapt_D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Summand_Automationsgrad_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Summand_Automationsgrad_B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Summand_Automationsgrad_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Summand_Automationsgrad_D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Allgemein)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(807, 266)
        '
        'Group_Allgemein
        '
        Me.Group_Allgemein.Controls.Add(Me.Label_DIN_Hinweis)
        Me.Group_Allgemein.Controls.Add(Me.Text_Bezeichnung)
        Me.Group_Allgemein.Controls.Add(Me.CheckDIN)
        Me.Group_Allgemein.Controls.Add(Me.CheckAktiv)
        Me.Group_Allgemein.Controls.Add(Me.Text_Beschreibung)
        Me.Group_Allgemein.Controls.Add(Me.Label_Bezeichnung)
        Me.Group_Allgemein.Controls.Add(Me.Label_Beschreibung)
        Me.Group_Allgemein.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Allgemein.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Allgemein.Location = New System.Drawing.Point(0, 0)
        Me.Group_Allgemein.Name = "Group_Allgemein"
        Me.Group_Allgemein.Size = New System.Drawing.Size(807, 266)
        Me.Group_Allgemein.TabIndex = 0
        Me.Group_Allgemein.Text = "Allgemein"
        Me.Group_Allgemein.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Label_DIN_Hinweis
        '
        Me.Label_DIN_Hinweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_DIN_Hinweis.BackColor = System.Drawing.Color.Transparent
        Me.Label_DIN_Hinweis.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_DIN_Hinweis.ForeColor = System.Drawing.Color.Red
        Me.Label_DIN_Hinweis.Location = New System.Drawing.Point(25, 121)
        Me.Label_DIN_Hinweis.Name = "Label_DIN_Hinweis"
        Me.Label_DIN_Hinweis.Size = New System.Drawing.Size(754, 100)
        Me.Label_DIN_Hinweis.TabIndex = 8
        Me.Label_DIN_Hinweis.Text = "Achtung: -"
        Me.Label_DIN_Hinweis.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label_DIN_Hinweis.Visible = False
        '
        'Text_Bezeichnung
        '
        Me.Text_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Bezeichnung.Location = New System.Drawing.Point(140, 32)
        Me.Text_Bezeichnung.Name = "Text_Bezeichnung"
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(540, 20)
        Me.Text_Bezeichnung.TabIndex = 0
        '
        'CheckDIN
        '
        Me.CheckDIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckDIN.AutoSize = True
        Me.CheckDIN.BackColor = System.Drawing.Color.Transparent
        Me.CheckDIN.Enabled = False
        Me.CheckDIN.Location = New System.Drawing.Point(708, 66)
        Me.CheckDIN.Name = "CheckDIN"
        Me.CheckDIN.Size = New System.Drawing.Size(45, 17)
        Me.CheckDIN.TabIndex = 3
        Me.CheckDIN.Text = "DIN"
        Me.CheckDIN.UseVisualStyleBackColor = False
        '
        'CheckAktiv
        '
        Me.CheckAktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckAktiv.AutoSize = True
        Me.CheckAktiv.BackColor = System.Drawing.Color.Transparent
        Me.CheckAktiv.Location = New System.Drawing.Point(708, 34)
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.Size = New System.Drawing.Size(50, 17)
        Me.CheckAktiv.TabIndex = 2
        Me.CheckAktiv.Text = "Aktiv"
        Me.CheckAktiv.UseVisualStyleBackColor = False
        '
        'Text_Beschreibung
        '
        Me.Text_Beschreibung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Beschreibung.Location = New System.Drawing.Point(140, 58)
        Me.Text_Beschreibung.Name = "Text_Beschreibung"
        Me.Text_Beschreibung.Size = New System.Drawing.Size(540, 20)
        Me.Text_Beschreibung.TabIndex = 1
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(25, 35)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(109, 13)
        Me.Label_Bezeichnung.TabIndex = 1
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        '
        'Label_Beschreibung
        '
        Me.Label_Beschreibung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Beschreibung.Location = New System.Drawing.Point(25, 61)
        Me.Label_Beschreibung.Name = "Label_Beschreibung"
        Me.Label_Beschreibung.Size = New System.Drawing.Size(109, 13)
        Me.Label_Beschreibung.TabIndex = 7
        Me.Label_Beschreibung.Text = "Beschreibung"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Group_Nutzungszeiten)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(807, 266)
        '
        'Group_Nutzungszeiten
        '
        Me.Group_Nutzungszeiten.Controls.Add(Me.Check_Uebergeordnete_Nutzung)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Text_jaehrliche_Nutzungsstunden_Nacht)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Text_jaehrliche_Nutzungsstunden_Tag)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Text_jaehrliche_Nutzungstage)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label_bis)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label_Nutzungszeit)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label_von)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Combo_Taegliche_Betriebszeit_Heizung_bis)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Combo_Taegliche_Nutzungszeit_von)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Combo_Taegliche_Betriebszeit_Heizung_von)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Combo_Taegliche_Nutzungszeit_bis)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Combo_Taegliche_Betriebszeit_RLT_bis)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Combo_Taegliche_Betriebszeit_RLT_von)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label_Uhr_3)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label11)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label_Nutzungstage)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label_Uhr_2)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label_Nutzungsstunden_Tag)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label13)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label_Nutzungsstunden_Nacht)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label14)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label_Betriebszeit_RLT)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label15)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label_Betriebstage_RLT)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label_Uhr_1)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label_Betriebszeit_Heizung)
        Me.Group_Nutzungszeiten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Nutzungszeiten.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Nutzungszeiten.Location = New System.Drawing.Point(0, 0)
        Me.Group_Nutzungszeiten.Name = "Group_Nutzungszeiten"
        Me.Group_Nutzungszeiten.Size = New System.Drawing.Size(807, 266)
        Me.Group_Nutzungszeiten.TabIndex = 0
        Me.Group_Nutzungszeiten.Text = "Nutzungszeiten"
        Me.Group_Nutzungszeiten.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Uebergeordnete_Nutzung
        '
        Me.Check_Uebergeordnete_Nutzung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Uebergeordnete_Nutzung.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Uebergeordnete_Nutzung.Location = New System.Drawing.Point(552, 38)
        Me.Check_Uebergeordnete_Nutzung.Name = "Check_Uebergeordnete_Nutzung"
        Me.Check_Uebergeordnete_Nutzung.Size = New System.Drawing.Size(244, 51)
        Me.Check_Uebergeordnete_Nutzung.TabIndex = 2
        Me.Check_Uebergeordnete_Nutzung.Text = "Die Nutzungs- und Betriebszeiten werden aus den Tabellenwerten des Nutzungsprofils" &
        " einer übergeordneten Nutzung übernommen."
        Me.Check_Uebergeordnete_Nutzung.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Uebergeordnete_Nutzung.UseVisualStyleBackColor = False
        '
        'Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        '
        Me.Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.Location = New System.Drawing.Point(350, 190)
        Me.Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.Name = "Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung"
        Me.Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.Size = New System.Drawing.Size(92, 20)
        Me.Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.TabIndex = 8
        Me.Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_jaehrliche_Nutzungsstunden_Nacht
        '
        Me.Text_jaehrliche_Nutzungsstunden_Nacht.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_jaehrliche_Nutzungsstunden_Nacht.Location = New System.Drawing.Point(350, 137)
        Me.Text_jaehrliche_Nutzungsstunden_Nacht.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.Text_jaehrliche_Nutzungsstunden_Nacht.Name = "Text_jaehrliche_Nutzungsstunden_Nacht"
        Me.Text_jaehrliche_Nutzungsstunden_Nacht.Size = New System.Drawing.Size(92, 20)
        Me.Text_jaehrliche_Nutzungsstunden_Nacht.TabIndex = 5
        Me.Text_jaehrliche_Nutzungsstunden_Nacht.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_jaehrliche_Nutzungsstunden_Tag
        '
        Me.Text_jaehrliche_Nutzungsstunden_Tag.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_jaehrliche_Nutzungsstunden_Tag.Location = New System.Drawing.Point(350, 111)
        Me.Text_jaehrliche_Nutzungsstunden_Tag.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.Text_jaehrliche_Nutzungsstunden_Tag.Name = "Text_jaehrliche_Nutzungsstunden_Tag"
        Me.Text_jaehrliche_Nutzungsstunden_Tag.Size = New System.Drawing.Size(92, 20)
        Me.Text_jaehrliche_Nutzungsstunden_Tag.TabIndex = 4
        Me.Text_jaehrliche_Nutzungsstunden_Tag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_jaehrliche_Nutzungstage
        '
        Me.Text_jaehrliche_Nutzungstage.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_jaehrliche_Nutzungstage.Location = New System.Drawing.Point(350, 85)
        Me.Text_jaehrliche_Nutzungstage.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.Text_jaehrliche_Nutzungstage.Name = "Text_jaehrliche_Nutzungstage"
        Me.Text_jaehrliche_Nutzungstage.Size = New System.Drawing.Size(92, 20)
        Me.Text_jaehrliche_Nutzungstage.TabIndex = 3
        Me.Text_jaehrliche_Nutzungstage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_bis
        '
        Me.Label_bis.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_bis.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_bis.Location = New System.Drawing.Point(448, 37)
        Me.Label_bis.Name = "Label_bis"
        Me.Label_bis.Size = New System.Drawing.Size(92, 18)
        Me.Label_bis.TabIndex = 30
        Me.Label_bis.Text = "bis"
        Me.Label_bis.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Nutzungszeit
        '
        Me.Label_Nutzungszeit.AutoSize = True
        Me.Label_Nutzungszeit.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzungszeit.Location = New System.Drawing.Point(25, 61)
        Me.Label_Nutzungszeit.Name = "Label_Nutzungszeit"
        Me.Label_Nutzungszeit.Size = New System.Drawing.Size(108, 13)
        Me.Label_Nutzungszeit.TabIndex = 3
        Me.Label_Nutzungszeit.Text = "tägliche Nutzungszeit"
        '
        'Label_von
        '
        Me.Label_von.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_von.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_von.Location = New System.Drawing.Point(350, 37)
        Me.Label_von.Name = "Label_von"
        Me.Label_von.Size = New System.Drawing.Size(92, 18)
        Me.Label_von.TabIndex = 29
        Me.Label_von.Text = "von"
        Me.Label_von.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Combo_Taegliche_Betriebszeit_Heizung_bis
        '
        Me.Combo_Taegliche_Betriebszeit_Heizung_bis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Taegliche_Betriebszeit_Heizung_bis.FormattingEnabled = True
        Me.Combo_Taegliche_Betriebszeit_Heizung_bis.Location = New System.Drawing.Point(448, 216)
        Me.Combo_Taegliche_Betriebszeit_Heizung_bis.Name = "Combo_Taegliche_Betriebszeit_Heizung_bis"
        Me.Combo_Taegliche_Betriebszeit_Heizung_bis.Size = New System.Drawing.Size(92, 21)
        Me.Combo_Taegliche_Betriebszeit_Heizung_bis.TabIndex = 10
        '
        'Combo_Taegliche_Nutzungszeit_von
        '
        Me.Combo_Taegliche_Nutzungszeit_von.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Taegliche_Nutzungszeit_von.FormattingEnabled = True
        Me.Combo_Taegliche_Nutzungszeit_von.Location = New System.Drawing.Point(350, 58)
        Me.Combo_Taegliche_Nutzungszeit_von.Name = "Combo_Taegliche_Nutzungszeit_von"
        Me.Combo_Taegliche_Nutzungszeit_von.Size = New System.Drawing.Size(92, 21)
        Me.Combo_Taegliche_Nutzungszeit_von.TabIndex = 0
        '
        'Combo_Taegliche_Betriebszeit_Heizung_von
        '
        Me.Combo_Taegliche_Betriebszeit_Heizung_von.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Taegliche_Betriebszeit_Heizung_von.FormattingEnabled = True
        Me.Combo_Taegliche_Betriebszeit_Heizung_von.Location = New System.Drawing.Point(350, 216)
        Me.Combo_Taegliche_Betriebszeit_Heizung_von.Name = "Combo_Taegliche_Betriebszeit_Heizung_von"
        Me.Combo_Taegliche_Betriebszeit_Heizung_von.Size = New System.Drawing.Size(92, 21)
        Me.Combo_Taegliche_Betriebszeit_Heizung_von.TabIndex = 9
        '
        'Combo_Taegliche_Nutzungszeit_bis
        '
        Me.Combo_Taegliche_Nutzungszeit_bis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Taegliche_Nutzungszeit_bis.FormattingEnabled = True
        Me.Combo_Taegliche_Nutzungszeit_bis.Location = New System.Drawing.Point(448, 58)
        Me.Combo_Taegliche_Nutzungszeit_bis.Name = "Combo_Taegliche_Nutzungszeit_bis"
        Me.Combo_Taegliche_Nutzungszeit_bis.Size = New System.Drawing.Size(92, 21)
        Me.Combo_Taegliche_Nutzungszeit_bis.TabIndex = 1
        '
        'Combo_Taegliche_Betriebszeit_RLT_bis
        '
        Me.Combo_Taegliche_Betriebszeit_RLT_bis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Taegliche_Betriebszeit_RLT_bis.FormattingEnabled = True
        Me.Combo_Taegliche_Betriebszeit_RLT_bis.Location = New System.Drawing.Point(448, 163)
        Me.Combo_Taegliche_Betriebszeit_RLT_bis.Name = "Combo_Taegliche_Betriebszeit_RLT_bis"
        Me.Combo_Taegliche_Betriebszeit_RLT_bis.Size = New System.Drawing.Size(92, 21)
        Me.Combo_Taegliche_Betriebszeit_RLT_bis.TabIndex = 7
        '
        'Combo_Taegliche_Betriebszeit_RLT_von
        '
        Me.Combo_Taegliche_Betriebszeit_RLT_von.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Taegliche_Betriebszeit_RLT_von.FormattingEnabled = True
        Me.Combo_Taegliche_Betriebszeit_RLT_von.Location = New System.Drawing.Point(350, 163)
        Me.Combo_Taegliche_Betriebszeit_RLT_von.Name = "Combo_Taegliche_Betriebszeit_RLT_von"
        Me.Combo_Taegliche_Betriebszeit_RLT_von.Size = New System.Drawing.Size(92, 21)
        Me.Combo_Taegliche_Betriebszeit_RLT_von.TabIndex = 6
        '
        'Label_Uhr_3
        '
        Me.Label_Uhr_3.AutoSize = True
        Me.Label_Uhr_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Uhr_3.Location = New System.Drawing.Point(300, 218)
        Me.Label_Uhr_3.Name = "Label_Uhr_3"
        Me.Label_Uhr_3.Size = New System.Drawing.Size(24, 13)
        Me.Label_Uhr_3.TabIndex = 28
        Me.Label_Uhr_3.Text = "Uhr"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(300, 192)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 13)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "d/a"
        '
        'Label_Nutzungstage
        '
        Me.Label_Nutzungstage.AutoSize = True
        Me.Label_Nutzungstage.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzungstage.Location = New System.Drawing.Point(25, 88)
        Me.Label_Nutzungstage.Name = "Label_Nutzungstage"
        Me.Label_Nutzungstage.Size = New System.Drawing.Size(185, 13)
        Me.Label_Nutzungstage.TabIndex = 16
        Me.Label_Nutzungstage.Text = "jährliche Nutzungstage (Nutzungszeit)"
        '
        'Label_Uhr_2
        '
        Me.Label_Uhr_2.AutoSize = True
        Me.Label_Uhr_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Uhr_2.Location = New System.Drawing.Point(300, 166)
        Me.Label_Uhr_2.Name = "Label_Uhr_2"
        Me.Label_Uhr_2.Size = New System.Drawing.Size(24, 13)
        Me.Label_Uhr_2.TabIndex = 26
        Me.Label_Uhr_2.Text = "Uhr"
        '
        'Label_Nutzungsstunden_Tag
        '
        Me.Label_Nutzungsstunden_Tag.AutoSize = True
        Me.Label_Nutzungsstunden_Tag.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzungsstunden_Tag.Location = New System.Drawing.Point(25, 114)
        Me.Label_Nutzungsstunden_Tag.Name = "Label_Nutzungsstunden_Tag"
        Me.Label_Nutzungsstunden_Tag.Size = New System.Drawing.Size(187, 13)
        Me.Label_Nutzungsstunden_Tag.TabIndex = 17
        Me.Label_Nutzungsstunden_Tag.Text = "jährliche Nutzungsstunden zur Tagzeit"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(300, 140)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 13)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "h/a"
        '
        'Label_Nutzungsstunden_Nacht
        '
        Me.Label_Nutzungsstunden_Nacht.AutoSize = True
        Me.Label_Nutzungsstunden_Nacht.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzungsstunden_Nacht.Location = New System.Drawing.Point(25, 140)
        Me.Label_Nutzungsstunden_Nacht.Name = "Label_Nutzungsstunden_Nacht"
        Me.Label_Nutzungsstunden_Nacht.Size = New System.Drawing.Size(197, 13)
        Me.Label_Nutzungsstunden_Nacht.TabIndex = 18
        Me.Label_Nutzungsstunden_Nacht.Text = "jährliche Nutzungsstunden zur Nachtzeit"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(300, 114)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(24, 13)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "h/a"
        '
        'Label_Betriebszeit_RLT
        '
        Me.Label_Betriebszeit_RLT.AutoSize = True
        Me.Label_Betriebszeit_RLT.BackColor = System.Drawing.Color.Transparent
        Me.Label_Betriebszeit_RLT.Location = New System.Drawing.Point(25, 166)
        Me.Label_Betriebszeit_RLT.Name = "Label_Betriebszeit_RLT"
        Me.Label_Betriebszeit_RLT.Size = New System.Drawing.Size(188, 13)
        Me.Label_Betriebszeit_RLT.TabIndex = 19
        Me.Label_Betriebszeit_RLT.Text = "tägliche Betriebszeit RLT und Kühlung"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(300, 88)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 13)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = "d/a"
        '
        'Label_Betriebstage_RLT
        '
        Me.Label_Betriebstage_RLT.AutoSize = True
        Me.Label_Betriebstage_RLT.BackColor = System.Drawing.Color.Transparent
        Me.Label_Betriebstage_RLT.Location = New System.Drawing.Point(25, 192)
        Me.Label_Betriebstage_RLT.Name = "Label_Betriebstage_RLT"
        Me.Label_Betriebstage_RLT.Size = New System.Drawing.Size(240, 13)
        Me.Label_Betriebstage_RLT.TabIndex = 20
        Me.Label_Betriebstage_RLT.Text = "jährliche Betriebstage RLT, Kühlung und Heizung"
        '
        'Label_Uhr_1
        '
        Me.Label_Uhr_1.AutoSize = True
        Me.Label_Uhr_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Uhr_1.Location = New System.Drawing.Point(300, 61)
        Me.Label_Uhr_1.Name = "Label_Uhr_1"
        Me.Label_Uhr_1.Size = New System.Drawing.Size(24, 13)
        Me.Label_Uhr_1.TabIndex = 22
        Me.Label_Uhr_1.Text = "Uhr"
        '
        'Label_Betriebszeit_Heizung
        '
        Me.Label_Betriebszeit_Heizung.AutoSize = True
        Me.Label_Betriebszeit_Heizung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Betriebszeit_Heizung.Location = New System.Drawing.Point(25, 218)
        Me.Label_Betriebszeit_Heizung.Name = "Label_Betriebszeit_Heizung"
        Me.Label_Betriebszeit_Heizung.Size = New System.Drawing.Size(143, 13)
        Me.Label_Betriebszeit_Heizung.TabIndex = 21
        Me.Label_Betriebszeit_Heizung.Text = "tägliche Betriebszeit Heizung"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Group_Raumluftkonditionen)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(807, 266)
        '
        'Group_Raumluftkonditionen
        '
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Check_Nutzung_niedrige_Innentemperatur)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Combo_Klimakennwerttabelle_2_2023)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Combo_Klimakennwerttabelle_1_2023)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label_Klima_Kennwerttabelle_2023)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label_keine_Kuehlfunktion_Referenzgebaeude)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Check_keine_Kuehlfunktion_Referenzgebaeude)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Combo_Klimakennwerttabelle_2018)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label_Klimakennwerttabelle)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Text_Temperaturabsenkung_reduzierter_Betrieb)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Text_Minimaltemperatur_Auslegung_Kuehlung)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Text_Minimaltemperatur_Auslegung_Heizung)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Text_Raum_Solltemperatur_Kuehlung)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Text_Raum_Solltemperatur_Heizung)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Combo_Feuchteanforderung)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label_Raum_Solltemperatur_Heizung)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label27)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label_Feuchteanforderung)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label25)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label_Temperaturabsenkung_reduzierter_Betrieb)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label_Raum_Solltemperatur_Kuehlung)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label_Minimaltemperatur_Auslegung_Heizung)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label23)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label19)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label_Minimaltemperatur_Auslegung_Kuehlung)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label18)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label17)
        Me.Group_Raumluftkonditionen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Raumluftkonditionen.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Raumluftkonditionen.Location = New System.Drawing.Point(0, 0)
        Me.Group_Raumluftkonditionen.Name = "Group_Raumluftkonditionen"
        Me.Group_Raumluftkonditionen.Size = New System.Drawing.Size(807, 266)
        Me.Group_Raumluftkonditionen.TabIndex = 0
        Me.Group_Raumluftkonditionen.Text = "Raumluftkonditionen"
        Me.Group_Raumluftkonditionen.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Nutzung_niedrige_Innentemperatur
        '
        Me.Check_Nutzung_niedrige_Innentemperatur.BackColor = System.Drawing.Color.Transparent
        Me.Check_Nutzung_niedrige_Innentemperatur.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Nutzung_niedrige_Innentemperatur.Location = New System.Drawing.Point(509, 28)
        Me.Check_Nutzung_niedrige_Innentemperatur.Name = "Check_Nutzung_niedrige_Innentemperatur"
        Me.Check_Nutzung_niedrige_Innentemperatur.Size = New System.Drawing.Size(239, 44)
        Me.Check_Nutzung_niedrige_Innentemperatur.TabIndex = 1
        Me.Check_Nutzung_niedrige_Innentemperatur.Text = "Eine Nutzung mit niedriger Innentemperatur ist mit diesem Nutzungsprofil möglich."
        Me.Check_Nutzung_niedrige_Innentemperatur.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Nutzung_niedrige_Innentemperatur.UseVisualStyleBackColor = False
        '
        'Combo_Klimakennwerttabelle_2_2023
        '
        Me.Combo_Klimakennwerttabelle_2_2023.DropDownHeight = 200
        Me.Combo_Klimakennwerttabelle_2_2023.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Klimakennwerttabelle_2_2023.FormattingEnabled = True
        Me.Combo_Klimakennwerttabelle_2_2023.IntegralHeight = False
        Me.Combo_Klimakennwerttabelle_2_2023.Location = New System.Drawing.Point(509, 236)
        Me.Combo_Klimakennwerttabelle_2_2023.Name = "Combo_Klimakennwerttabelle_2_2023"
        Me.Combo_Klimakennwerttabelle_2_2023.Size = New System.Drawing.Size(92, 21)
        Me.Combo_Klimakennwerttabelle_2_2023.TabIndex = 10
        '
        'Combo_Klimakennwerttabelle_1_2023
        '
        Me.Combo_Klimakennwerttabelle_1_2023.DropDownHeight = 200
        Me.Combo_Klimakennwerttabelle_1_2023.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Klimakennwerttabelle_1_2023.FormattingEnabled = True
        Me.Combo_Klimakennwerttabelle_1_2023.IntegralHeight = False
        Me.Combo_Klimakennwerttabelle_1_2023.Location = New System.Drawing.Point(411, 236)
        Me.Combo_Klimakennwerttabelle_1_2023.Name = "Combo_Klimakennwerttabelle_1_2023"
        Me.Combo_Klimakennwerttabelle_1_2023.Size = New System.Drawing.Size(92, 21)
        Me.Combo_Klimakennwerttabelle_1_2023.TabIndex = 9
        '
        'Label_Klima_Kennwerttabelle_2023
        '
        Me.Label_Klima_Kennwerttabelle_2023.AutoSize = True
        Me.Label_Klima_Kennwerttabelle_2023.BackColor = System.Drawing.Color.Transparent
        Me.Label_Klima_Kennwerttabelle_2023.Location = New System.Drawing.Point(25, 238)
        Me.Label_Klima_Kennwerttabelle_2023.Name = "Label_Klima_Kennwerttabelle_2023"
        Me.Label_Klima_Kennwerttabelle_2023.Size = New System.Drawing.Size(291, 13)
        Me.Label_Klima_Kennwerttabelle_2023.TabIndex = 49
        Me.Label_Klima_Kennwerttabelle_2023.Text = "Klima Kennwerttabelle (DIN/TS 18599:2023 Teil 7 Tab. A.2)"
        '
        'Label_keine_Kuehlfunktion_Referenzgebaeude
        '
        Me.Label_keine_Kuehlfunktion_Referenzgebaeude.AutoSize = True
        Me.Label_keine_Kuehlfunktion_Referenzgebaeude.BackColor = System.Drawing.Color.Transparent
        Me.Label_keine_Kuehlfunktion_Referenzgebaeude.Location = New System.Drawing.Point(25, 184)
        Me.Label_keine_Kuehlfunktion_Referenzgebaeude.Name = "Label_keine_Kuehlfunktion_Referenzgebaeude"
        Me.Label_keine_Kuehlfunktion_Referenzgebaeude.Size = New System.Drawing.Size(197, 13)
        Me.Label_keine_Kuehlfunktion_Referenzgebaeude.TabIndex = 47
        Me.Label_keine_Kuehlfunktion_Referenzgebaeude.Text = "Keine Kühlfunktion im Referenzgebäude"
        '
        'Check_keine_Kuehlfunktion_Referenzgebaeude
        '
        Me.Check_keine_Kuehlfunktion_Referenzgebaeude.AutoSize = True
        Me.Check_keine_Kuehlfunktion_Referenzgebaeude.BackColor = System.Drawing.Color.Transparent
        Me.Check_keine_Kuehlfunktion_Referenzgebaeude.Location = New System.Drawing.Point(411, 186)
        Me.Check_keine_Kuehlfunktion_Referenzgebaeude.Name = "Check_keine_Kuehlfunktion_Referenzgebaeude"
        Me.Check_keine_Kuehlfunktion_Referenzgebaeude.Size = New System.Drawing.Size(15, 14)
        Me.Check_keine_Kuehlfunktion_Referenzgebaeude.TabIndex = 7
        Me.Check_keine_Kuehlfunktion_Referenzgebaeude.UseVisualStyleBackColor = False
        '
        'Combo_Klimakennwerttabelle_2018
        '
        Me.Combo_Klimakennwerttabelle_2018.DropDownHeight = 200
        Me.Combo_Klimakennwerttabelle_2018.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Klimakennwerttabelle_2018.FormattingEnabled = True
        Me.Combo_Klimakennwerttabelle_2018.IntegralHeight = False
        Me.Combo_Klimakennwerttabelle_2018.Location = New System.Drawing.Point(411, 209)
        Me.Combo_Klimakennwerttabelle_2018.Name = "Combo_Klimakennwerttabelle_2018"
        Me.Combo_Klimakennwerttabelle_2018.Size = New System.Drawing.Size(92, 21)
        Me.Combo_Klimakennwerttabelle_2018.TabIndex = 8
        '
        'Label_Klimakennwerttabelle
        '
        Me.Label_Klimakennwerttabelle.AutoSize = True
        Me.Label_Klimakennwerttabelle.BackColor = System.Drawing.Color.Transparent
        Me.Label_Klimakennwerttabelle.Location = New System.Drawing.Point(25, 211)
        Me.Label_Klimakennwerttabelle.Name = "Label_Klimakennwerttabelle"
        Me.Label_Klimakennwerttabelle.Size = New System.Drawing.Size(282, 13)
        Me.Label_Klimakennwerttabelle.TabIndex = 45
        Me.Label_Klimakennwerttabelle.Text = "Klima Kennwerttabelle (DIN V 18599:2018 Teil 7 Tab. A.1)"
        '
        'Text_Temperaturabsenkung_reduzierter_Betrieb
        '
        Me.Text_Temperaturabsenkung_reduzierter_Betrieb.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Temperaturabsenkung_reduzierter_Betrieb.DecimalPlaces = 2
        Me.Text_Temperaturabsenkung_reduzierter_Betrieb.Location = New System.Drawing.Point(411, 130)
        Me.Text_Temperaturabsenkung_reduzierter_Betrieb.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.Text_Temperaturabsenkung_reduzierter_Betrieb.Name = "Text_Temperaturabsenkung_reduzierter_Betrieb"
        Me.Text_Temperaturabsenkung_reduzierter_Betrieb.Size = New System.Drawing.Size(92, 20)
        Me.Text_Temperaturabsenkung_reduzierter_Betrieb.TabIndex = 5
        Me.Text_Temperaturabsenkung_reduzierter_Betrieb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Minimaltemperatur_Auslegung_Kuehlung
        '
        Me.Text_Minimaltemperatur_Auslegung_Kuehlung.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Minimaltemperatur_Auslegung_Kuehlung.DecimalPlaces = 2
        Me.Text_Minimaltemperatur_Auslegung_Kuehlung.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Minimaltemperatur_Auslegung_Kuehlung.Location = New System.Drawing.Point(411, 104)
        Me.Text_Minimaltemperatur_Auslegung_Kuehlung.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.Text_Minimaltemperatur_Auslegung_Kuehlung.Name = "Text_Minimaltemperatur_Auslegung_Kuehlung"
        Me.Text_Minimaltemperatur_Auslegung_Kuehlung.Size = New System.Drawing.Size(92, 20)
        Me.Text_Minimaltemperatur_Auslegung_Kuehlung.TabIndex = 4
        Me.Text_Minimaltemperatur_Auslegung_Kuehlung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Minimaltemperatur_Auslegung_Heizung
        '
        Me.Text_Minimaltemperatur_Auslegung_Heizung.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Minimaltemperatur_Auslegung_Heizung.DecimalPlaces = 2
        Me.Text_Minimaltemperatur_Auslegung_Heizung.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Minimaltemperatur_Auslegung_Heizung.Location = New System.Drawing.Point(411, 78)
        Me.Text_Minimaltemperatur_Auslegung_Heizung.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.Text_Minimaltemperatur_Auslegung_Heizung.Name = "Text_Minimaltemperatur_Auslegung_Heizung"
        Me.Text_Minimaltemperatur_Auslegung_Heizung.Size = New System.Drawing.Size(92, 20)
        Me.Text_Minimaltemperatur_Auslegung_Heizung.TabIndex = 3
        Me.Text_Minimaltemperatur_Auslegung_Heizung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Raum_Solltemperatur_Kuehlung
        '
        Me.Text_Raum_Solltemperatur_Kuehlung.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Raum_Solltemperatur_Kuehlung.DecimalPlaces = 2
        Me.Text_Raum_Solltemperatur_Kuehlung.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Raum_Solltemperatur_Kuehlung.Location = New System.Drawing.Point(411, 52)
        Me.Text_Raum_Solltemperatur_Kuehlung.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.Text_Raum_Solltemperatur_Kuehlung.Name = "Text_Raum_Solltemperatur_Kuehlung"
        Me.Text_Raum_Solltemperatur_Kuehlung.Size = New System.Drawing.Size(92, 20)
        Me.Text_Raum_Solltemperatur_Kuehlung.TabIndex = 2
        Me.Text_Raum_Solltemperatur_Kuehlung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Raum_Solltemperatur_Heizung
        '
        Me.Text_Raum_Solltemperatur_Heizung.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Raum_Solltemperatur_Heizung.DecimalPlaces = 2
        Me.Text_Raum_Solltemperatur_Heizung.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Raum_Solltemperatur_Heizung.Location = New System.Drawing.Point(411, 26)
        Me.Text_Raum_Solltemperatur_Heizung.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.Text_Raum_Solltemperatur_Heizung.Name = "Text_Raum_Solltemperatur_Heizung"
        Me.Text_Raum_Solltemperatur_Heizung.Size = New System.Drawing.Size(92, 20)
        Me.Text_Raum_Solltemperatur_Heizung.TabIndex = 0
        Me.Text_Raum_Solltemperatur_Heizung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Combo_Feuchteanforderung
        '
        Me.Combo_Feuchteanforderung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Feuchteanforderung.FormattingEnabled = True
        Me.Combo_Feuchteanforderung.Location = New System.Drawing.Point(411, 156)
        Me.Combo_Feuchteanforderung.Name = "Combo_Feuchteanforderung"
        Me.Combo_Feuchteanforderung.Size = New System.Drawing.Size(190, 21)
        Me.Combo_Feuchteanforderung.TabIndex = 6
        '
        'Label_Raum_Solltemperatur_Heizung
        '
        Me.Label_Raum_Solltemperatur_Heizung.AutoSize = True
        Me.Label_Raum_Solltemperatur_Heizung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Raum_Solltemperatur_Heizung.Location = New System.Drawing.Point(25, 28)
        Me.Label_Raum_Solltemperatur_Heizung.Name = "Label_Raum_Solltemperatur_Heizung"
        Me.Label_Raum_Solltemperatur_Heizung.Size = New System.Drawing.Size(159, 13)
        Me.Label_Raum_Solltemperatur_Heizung.TabIndex = 29
        Me.Label_Raum_Solltemperatur_Heizung.Text = "Raum-Solltemperaturen Heizung"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(361, 162)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(10, 13)
        Me.Label27.TabIndex = 43
        Me.Label27.Text = "-"
        '
        'Label_Feuchteanforderung
        '
        Me.Label_Feuchteanforderung.AutoSize = True
        Me.Label_Feuchteanforderung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Feuchteanforderung.Location = New System.Drawing.Point(25, 158)
        Me.Label_Feuchteanforderung.Name = "Label_Feuchteanforderung"
        Me.Label_Feuchteanforderung.Size = New System.Drawing.Size(103, 13)
        Me.Label_Feuchteanforderung.TabIndex = 42
        Me.Label_Feuchteanforderung.Text = "Feuchteanforderung"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(361, 136)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(14, 13)
        Me.Label25.TabIndex = 40
        Me.Label25.Text = "K"
        '
        'Label_Temperaturabsenkung_reduzierter_Betrieb
        '
        Me.Label_Temperaturabsenkung_reduzierter_Betrieb.AutoSize = True
        Me.Label_Temperaturabsenkung_reduzierter_Betrieb.BackColor = System.Drawing.Color.Transparent
        Me.Label_Temperaturabsenkung_reduzierter_Betrieb.Location = New System.Drawing.Point(25, 132)
        Me.Label_Temperaturabsenkung_reduzierter_Betrieb.Name = "Label_Temperaturabsenkung_reduzierter_Betrieb"
        Me.Label_Temperaturabsenkung_reduzierter_Betrieb.Size = New System.Drawing.Size(202, 13)
        Me.Label_Temperaturabsenkung_reduzierter_Betrieb.TabIndex = 39
        Me.Label_Temperaturabsenkung_reduzierter_Betrieb.Text = "Temperaturabsenkung reduzierter Betrieb"
        '
        'Label_Raum_Solltemperatur_Kuehlung
        '
        Me.Label_Raum_Solltemperatur_Kuehlung.AutoSize = True
        Me.Label_Raum_Solltemperatur_Kuehlung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Raum_Solltemperatur_Kuehlung.Location = New System.Drawing.Point(25, 54)
        Me.Label_Raum_Solltemperatur_Kuehlung.Name = "Label_Raum_Solltemperatur_Kuehlung"
        Me.Label_Raum_Solltemperatur_Kuehlung.Size = New System.Drawing.Size(159, 13)
        Me.Label_Raum_Solltemperatur_Kuehlung.TabIndex = 30
        Me.Label_Raum_Solltemperatur_Kuehlung.Text = "Raum-Solltemperaturen Kühlung"
        '
        'Label_Minimaltemperatur_Auslegung_Heizung
        '
        Me.Label_Minimaltemperatur_Auslegung_Heizung.AutoSize = True
        Me.Label_Minimaltemperatur_Auslegung_Heizung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Minimaltemperatur_Auslegung_Heizung.Location = New System.Drawing.Point(25, 80)
        Me.Label_Minimaltemperatur_Auslegung_Heizung.Name = "Label_Minimaltemperatur_Auslegung_Heizung"
        Me.Label_Minimaltemperatur_Auslegung_Heizung.Size = New System.Drawing.Size(187, 13)
        Me.Label_Minimaltemperatur_Auslegung_Heizung.TabIndex = 31
        Me.Label_Minimaltemperatur_Auslegung_Heizung.Text = "Minimaltemperatur Auslegung Heizung"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(361, 110)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(18, 13)
        Me.Label23.TabIndex = 37
        Me.Label23.Text = "°C"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(361, 32)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(18, 13)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "°C"
        '
        'Label_Minimaltemperatur_Auslegung_Kuehlung
        '
        Me.Label_Minimaltemperatur_Auslegung_Kuehlung.AutoSize = True
        Me.Label_Minimaltemperatur_Auslegung_Kuehlung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Minimaltemperatur_Auslegung_Kuehlung.Location = New System.Drawing.Point(25, 106)
        Me.Label_Minimaltemperatur_Auslegung_Kuehlung.Name = "Label_Minimaltemperatur_Auslegung_Kuehlung"
        Me.Label_Minimaltemperatur_Auslegung_Kuehlung.Size = New System.Drawing.Size(187, 13)
        Me.Label_Minimaltemperatur_Auslegung_Kuehlung.TabIndex = 36
        Me.Label_Minimaltemperatur_Auslegung_Kuehlung.Text = "Minimaltemperatur Auslegung Kühlung"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(361, 58)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(18, 13)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "°C"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(361, 84)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(18, 13)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "°C"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Group_Luftvolumenstrom)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(807, 266)
        '
        'Group_Luftvolumenstrom
        '
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Label_mechanischer_Aussenluftvolumenstrom)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Text_Luftvolumenstrom_Luftwechsel_Luft_bis)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Text_Luftvolumenstrom_Luftwechsel_Luft_von)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Text_Luftvolumenstrom_Luftwechsel_bis)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Text_Luftvolumenstrom_Luftwechsel_von)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Label_Luftwechsel)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Label_von_2)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Label_Luftwechsel_nur_Luft)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Label_bis_2)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Text_Teilbetriebsfaktor_Gebaeudebetriebszeit)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Label_Teilbetriebsfaktor_Gebaeudebetriebszeit)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Label7)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Text_Relative_Abwesenheit_RLT)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Label_Relative_Abwesenheit_RLT)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Label5)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Text_Mindestaußenluftvolumenstrom_Gebaeude)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Label_Mindestaußenluftvolumenstrom_Gebaeude)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Label3)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Text_Luftvolumenstrom_flaechenbezogen)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Text_Luftvolumenstrom_personenbezogen)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Label_Mindesaussenluftvolumenstrom)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Label_personenbezogen)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Label_flaechenbezogen)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Label_Einheit_Personenbezogen)
        Me.Group_Luftvolumenstrom.Controls.Add(Me.Label33)
        Me.Group_Luftvolumenstrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Luftvolumenstrom.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Luftvolumenstrom.Location = New System.Drawing.Point(0, 0)
        Me.Group_Luftvolumenstrom.Name = "Group_Luftvolumenstrom"
        Me.Group_Luftvolumenstrom.Size = New System.Drawing.Size(807, 266)
        Me.Group_Luftvolumenstrom.TabIndex = 0
        Me.Group_Luftvolumenstrom.Text = "Luftvolumenstrom"
        Me.Group_Luftvolumenstrom.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Label_mechanischer_Aussenluftvolumenstrom
        '
        Me.Label_mechanischer_Aussenluftvolumenstrom.AutoSize = True
        Me.Label_mechanischer_Aussenluftvolumenstrom.BackColor = System.Drawing.Color.Transparent
        Me.Label_mechanischer_Aussenluftvolumenstrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_mechanischer_Aussenluftvolumenstrom.Location = New System.Drawing.Point(28, 185)
        Me.Label_mechanischer_Aussenluftvolumenstrom.Name = "Label_mechanischer_Aussenluftvolumenstrom"
        Me.Label_mechanischer_Aussenluftvolumenstrom.Size = New System.Drawing.Size(223, 13)
        Me.Label_mechanischer_Aussenluftvolumenstrom.TabIndex = 95
        Me.Label_mechanischer_Aussenluftvolumenstrom.Text = "mechanischer Außenluftvolumenstrom (Praxis)"
        '
        'Text_Luftvolumenstrom_Luftwechsel_Luft_bis
        '
        Me.Text_Luftvolumenstrom_Luftwechsel_Luft_bis.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Luftvolumenstrom_Luftwechsel_Luft_bis.Location = New System.Drawing.Point(509, 231)
        Me.Text_Luftvolumenstrom_Luftwechsel_Luft_bis.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Luftvolumenstrom_Luftwechsel_Luft_bis.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.Text_Luftvolumenstrom_Luftwechsel_Luft_bis.Name = "Text_Luftvolumenstrom_Luftwechsel_Luft_bis"
        Me.Text_Luftvolumenstrom_Luftwechsel_Luft_bis.Size = New System.Drawing.Size(92, 20)
        Me.Text_Luftvolumenstrom_Luftwechsel_Luft_bis.TabIndex = 8
        Me.Text_Luftvolumenstrom_Luftwechsel_Luft_bis.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Luftvolumenstrom_Luftwechsel_Luft_von
        '
        Me.Text_Luftvolumenstrom_Luftwechsel_Luft_von.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Luftvolumenstrom_Luftwechsel_Luft_von.Location = New System.Drawing.Point(411, 231)
        Me.Text_Luftvolumenstrom_Luftwechsel_Luft_von.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Luftvolumenstrom_Luftwechsel_Luft_von.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.Text_Luftvolumenstrom_Luftwechsel_Luft_von.Name = "Text_Luftvolumenstrom_Luftwechsel_Luft_von"
        Me.Text_Luftvolumenstrom_Luftwechsel_Luft_von.Size = New System.Drawing.Size(92, 20)
        Me.Text_Luftvolumenstrom_Luftwechsel_Luft_von.TabIndex = 7
        Me.Text_Luftvolumenstrom_Luftwechsel_Luft_von.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Luftvolumenstrom_Luftwechsel_bis
        '
        Me.Text_Luftvolumenstrom_Luftwechsel_bis.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Luftvolumenstrom_Luftwechsel_bis.Location = New System.Drawing.Point(509, 205)
        Me.Text_Luftvolumenstrom_Luftwechsel_bis.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Luftvolumenstrom_Luftwechsel_bis.Name = "Text_Luftvolumenstrom_Luftwechsel_bis"
        Me.Text_Luftvolumenstrom_Luftwechsel_bis.Size = New System.Drawing.Size(92, 20)
        Me.Text_Luftvolumenstrom_Luftwechsel_bis.TabIndex = 6
        Me.Text_Luftvolumenstrom_Luftwechsel_bis.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Luftvolumenstrom_Luftwechsel_von
        '
        Me.Text_Luftvolumenstrom_Luftwechsel_von.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Luftvolumenstrom_Luftwechsel_von.Location = New System.Drawing.Point(411, 205)
        Me.Text_Luftvolumenstrom_Luftwechsel_von.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Luftvolumenstrom_Luftwechsel_von.Name = "Text_Luftvolumenstrom_Luftwechsel_von"
        Me.Text_Luftvolumenstrom_Luftwechsel_von.Size = New System.Drawing.Size(92, 20)
        Me.Text_Luftvolumenstrom_Luftwechsel_von.TabIndex = 5
        Me.Text_Luftvolumenstrom_Luftwechsel_von.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Luftwechsel
        '
        Me.Label_Luftwechsel.AutoSize = True
        Me.Label_Luftwechsel.BackColor = System.Drawing.Color.Transparent
        Me.Label_Luftwechsel.Location = New System.Drawing.Point(28, 207)
        Me.Label_Luftwechsel.Name = "Label_Luftwechsel"
        Me.Label_Luftwechsel.Size = New System.Drawing.Size(117, 13)
        Me.Label_Luftwechsel.TabIndex = 90
        Me.Label_Luftwechsel.Text = "Luftwechsel (allgemein)"
        '
        'Label_von_2
        '
        Me.Label_von_2.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_von_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_von_2.Location = New System.Drawing.Point(411, 184)
        Me.Label_von_2.Name = "Label_von_2"
        Me.Label_von_2.Size = New System.Drawing.Size(92, 18)
        Me.Label_von_2.TabIndex = 91
        Me.Label_von_2.Text = "von"
        Me.Label_von_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Luftwechsel_nur_Luft
        '
        Me.Label_Luftwechsel_nur_Luft.AutoSize = True
        Me.Label_Luftwechsel_nur_Luft.BackColor = System.Drawing.Color.Transparent
        Me.Label_Luftwechsel_nur_Luft.Location = New System.Drawing.Point(28, 233)
        Me.Label_Luftwechsel_nur_Luft.Name = "Label_Luftwechsel_nur_Luft"
        Me.Label_Luftwechsel_nur_Luft.Size = New System.Drawing.Size(211, 13)
        Me.Label_Luftwechsel_nur_Luft.TabIndex = 94
        Me.Label_Luftwechsel_nur_Luft.Text = "Luftwechsel (volle Kühlfunktion über Zuluft)"
        '
        'Label_bis_2
        '
        Me.Label_bis_2.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_bis_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_bis_2.Location = New System.Drawing.Point(509, 184)
        Me.Label_bis_2.Name = "Label_bis_2"
        Me.Label_bis_2.Size = New System.Drawing.Size(92, 18)
        Me.Label_bis_2.TabIndex = 92
        Me.Label_bis_2.Text = "bis"
        Me.Label_bis_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Text_Teilbetriebsfaktor_Gebaeudebetriebszeit
        '
        Me.Text_Teilbetriebsfaktor_Gebaeudebetriebszeit.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Teilbetriebsfaktor_Gebaeudebetriebszeit.DecimalPlaces = 2
        Me.Text_Teilbetriebsfaktor_Gebaeudebetriebszeit.Location = New System.Drawing.Point(411, 156)
        Me.Text_Teilbetriebsfaktor_Gebaeudebetriebszeit.Name = "Text_Teilbetriebsfaktor_Gebaeudebetriebszeit"
        Me.Text_Teilbetriebsfaktor_Gebaeudebetriebszeit.Size = New System.Drawing.Size(92, 20)
        Me.Text_Teilbetriebsfaktor_Gebaeudebetriebszeit.TabIndex = 4
        Me.Text_Teilbetriebsfaktor_Gebaeudebetriebszeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Teilbetriebsfaktor_Gebaeudebetriebszeit
        '
        Me.Label_Teilbetriebsfaktor_Gebaeudebetriebszeit.AutoSize = True
        Me.Label_Teilbetriebsfaktor_Gebaeudebetriebszeit.BackColor = System.Drawing.Color.Transparent
        Me.Label_Teilbetriebsfaktor_Gebaeudebetriebszeit.Location = New System.Drawing.Point(25, 162)
        Me.Label_Teilbetriebsfaktor_Gebaeudebetriebszeit.Name = "Label_Teilbetriebsfaktor_Gebaeudebetriebszeit"
        Me.Label_Teilbetriebsfaktor_Gebaeudebetriebszeit.Size = New System.Drawing.Size(206, 13)
        Me.Label_Teilbetriebsfaktor_Gebaeudebetriebszeit.TabIndex = 64
        Me.Label_Teilbetriebsfaktor_Gebaeudebetriebszeit.Text = "Teilbetriebsfaktor der Gebäudebetriebszeit"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(300, 159)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(10, 13)
        Me.Label7.TabIndex = 65
        Me.Label7.Text = "-"
        '
        'Text_Relative_Abwesenheit_RLT
        '
        Me.Text_Relative_Abwesenheit_RLT.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Relative_Abwesenheit_RLT.DecimalPlaces = 2
        Me.Text_Relative_Abwesenheit_RLT.Location = New System.Drawing.Point(411, 130)
        Me.Text_Relative_Abwesenheit_RLT.Name = "Text_Relative_Abwesenheit_RLT"
        Me.Text_Relative_Abwesenheit_RLT.Size = New System.Drawing.Size(92, 20)
        Me.Text_Relative_Abwesenheit_RLT.TabIndex = 3
        Me.Text_Relative_Abwesenheit_RLT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Relative_Abwesenheit_RLT
        '
        Me.Label_Relative_Abwesenheit_RLT.AutoSize = True
        Me.Label_Relative_Abwesenheit_RLT.BackColor = System.Drawing.Color.Transparent
        Me.Label_Relative_Abwesenheit_RLT.Location = New System.Drawing.Point(25, 136)
        Me.Label_Relative_Abwesenheit_RLT.Name = "Label_Relative_Abwesenheit_RLT"
        Me.Label_Relative_Abwesenheit_RLT.Size = New System.Drawing.Size(134, 13)
        Me.Label_Relative_Abwesenheit_RLT.TabIndex = 61
        Me.Label_Relative_Abwesenheit_RLT.Text = "Relative Abwesenheit RLT"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(300, 133)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 13)
        Me.Label5.TabIndex = 62
        Me.Label5.Text = "-"
        '
        'Text_Mindestaußenluftvolumenstrom_Gebaeude
        '
        Me.Text_Mindestaußenluftvolumenstrom_Gebaeude.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Mindestaußenluftvolumenstrom_Gebaeude.DecimalPlaces = 2
        Me.Text_Mindestaußenluftvolumenstrom_Gebaeude.Location = New System.Drawing.Point(411, 104)
        Me.Text_Mindestaußenluftvolumenstrom_Gebaeude.Name = "Text_Mindestaußenluftvolumenstrom_Gebaeude"
        Me.Text_Mindestaußenluftvolumenstrom_Gebaeude.Size = New System.Drawing.Size(92, 20)
        Me.Text_Mindestaußenluftvolumenstrom_Gebaeude.TabIndex = 2
        Me.Text_Mindestaußenluftvolumenstrom_Gebaeude.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Mindestaußenluftvolumenstrom_Gebaeude
        '
        Me.Label_Mindestaußenluftvolumenstrom_Gebaeude.AutoSize = True
        Me.Label_Mindestaußenluftvolumenstrom_Gebaeude.BackColor = System.Drawing.Color.Transparent
        Me.Label_Mindestaußenluftvolumenstrom_Gebaeude.Location = New System.Drawing.Point(25, 110)
        Me.Label_Mindestaußenluftvolumenstrom_Gebaeude.Name = "Label_Mindestaußenluftvolumenstrom_Gebaeude"
        Me.Label_Mindestaußenluftvolumenstrom_Gebaeude.Size = New System.Drawing.Size(215, 13)
        Me.Label_Mindestaußenluftvolumenstrom_Gebaeude.TabIndex = 58
        Me.Label_Mindestaußenluftvolumenstrom_Gebaeude.Text = "Mindestaußenluftvolumenstrom für Gebäude"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(300, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 59
        Me.Label3.Text = "m³/(h*m²)"
        '
        'Text_Luftvolumenstrom_flaechenbezogen
        '
        Me.Text_Luftvolumenstrom_flaechenbezogen.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Luftvolumenstrom_flaechenbezogen.DecimalPlaces = 2
        Me.Text_Luftvolumenstrom_flaechenbezogen.Location = New System.Drawing.Point(411, 78)
        Me.Text_Luftvolumenstrom_flaechenbezogen.Name = "Text_Luftvolumenstrom_flaechenbezogen"
        Me.Text_Luftvolumenstrom_flaechenbezogen.Size = New System.Drawing.Size(92, 20)
        Me.Text_Luftvolumenstrom_flaechenbezogen.TabIndex = 1
        Me.Text_Luftvolumenstrom_flaechenbezogen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Luftvolumenstrom_personenbezogen
        '
        Me.Text_Luftvolumenstrom_personenbezogen.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Luftvolumenstrom_personenbezogen.DecimalPlaces = 2
        Me.Text_Luftvolumenstrom_personenbezogen.Location = New System.Drawing.Point(411, 52)
        Me.Text_Luftvolumenstrom_personenbezogen.Name = "Text_Luftvolumenstrom_personenbezogen"
        Me.Text_Luftvolumenstrom_personenbezogen.Size = New System.Drawing.Size(92, 20)
        Me.Text_Luftvolumenstrom_personenbezogen.TabIndex = 0
        Me.Text_Luftvolumenstrom_personenbezogen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Mindesaussenluftvolumenstrom
        '
        Me.Label_Mindesaussenluftvolumenstrom.AutoSize = True
        Me.Label_Mindesaussenluftvolumenstrom.BackColor = System.Drawing.Color.Transparent
        Me.Label_Mindesaussenluftvolumenstrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Mindesaussenluftvolumenstrom.Location = New System.Drawing.Point(25, 33)
        Me.Label_Mindesaussenluftvolumenstrom.Name = "Label_Mindesaussenluftvolumenstrom"
        Me.Label_Mindesaussenluftvolumenstrom.Size = New System.Drawing.Size(153, 13)
        Me.Label_Mindesaussenluftvolumenstrom.TabIndex = 53
        Me.Label_Mindesaussenluftvolumenstrom.Text = "Mindestaußenluftvolumenstrom"
        '
        'Label_personenbezogen
        '
        Me.Label_personenbezogen.AutoSize = True
        Me.Label_personenbezogen.BackColor = System.Drawing.Color.Transparent
        Me.Label_personenbezogen.Location = New System.Drawing.Point(25, 58)
        Me.Label_personenbezogen.Name = "Label_personenbezogen"
        Me.Label_personenbezogen.Size = New System.Drawing.Size(92, 13)
        Me.Label_personenbezogen.TabIndex = 45
        Me.Label_personenbezogen.Text = "personenbezogen"
        '
        'Label_flaechenbezogen
        '
        Me.Label_flaechenbezogen.AutoSize = True
        Me.Label_flaechenbezogen.BackColor = System.Drawing.Color.Transparent
        Me.Label_flaechenbezogen.Location = New System.Drawing.Point(25, 84)
        Me.Label_flaechenbezogen.Name = "Label_flaechenbezogen"
        Me.Label_flaechenbezogen.Size = New System.Drawing.Size(83, 13)
        Me.Label_flaechenbezogen.TabIndex = 46
        Me.Label_flaechenbezogen.Text = "flächenbezogen"
        '
        'Label_Einheit_Personenbezogen
        '
        Me.Label_Einheit_Personenbezogen.AutoSize = True
        Me.Label_Einheit_Personenbezogen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Einheit_Personenbezogen.Location = New System.Drawing.Point(300, 55)
        Me.Label_Einheit_Personenbezogen.Name = "Label_Einheit_Personenbezogen"
        Me.Label_Einheit_Personenbezogen.Size = New System.Drawing.Size(105, 13)
        Me.Label_Einheit_Personenbezogen.TabIndex = 47
        Me.Label_Einheit_Personenbezogen.Text = "m³ je Std und Person"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(300, 81)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(50, 13)
        Me.Label33.TabIndex = 48
        Me.Label33.Text = "m³/(h*m²)"
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Group_Beleuchtung)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(807, 266)
        '
        'Group_Beleuchtung
        '
        Me.Group_Beleuchtung.Controls.Add(Me.Text_Anpassungsfaktor_vertikaler_Flaechen)
        Me.Group_Beleuchtung.Controls.Add(Me.Einheit_Anpassungsfaktor_vertikaler_Flaechen)
        Me.Group_Beleuchtung.Controls.Add(Me.Label_Anpassungsfaktor_vertikaler_Flaechen)
        Me.Group_Beleuchtung.Controls.Add(Me.Text_Wartungswert_der_Beleuchtung_plus_2_Stufe)
        Me.Group_Beleuchtung.Controls.Add(Me.Text_Wartungswert_der_Beleuchtung_plus_1_Stufe)
        Me.Group_Beleuchtung.Controls.Add(Me.Text_Wartungswert_der_Beleuchtung_minus_1_Stufe)
        Me.Group_Beleuchtung.Controls.Add(Me.Label_plus_2_Stufe)
        Me.Group_Beleuchtung.Controls.Add(Me.Label_plus_1_Stufe)
        Me.Group_Beleuchtung.Controls.Add(Me.Label_minus_1_Stufe)
        Me.Group_Beleuchtung.Controls.Add(Me.Label_Erforderlich)
        Me.Group_Beleuchtung.Controls.Add(Me.Text_Minderungsfaktor_Betriebszeit)
        Me.Group_Beleuchtung.Controls.Add(Me.Text_Raumindex)
        Me.Group_Beleuchtung.Controls.Add(Me.Text_relative_Abwesenheit)
        Me.Group_Beleuchtung.Controls.Add(Me.Text_Minderungsfaktor)
        Me.Group_Beleuchtung.Controls.Add(Me.Text_Hoehe_der_Nutzebene)
        Me.Group_Beleuchtung.Controls.Add(Me.Text_Wartungswert_der_Beleuchtung_erforderlich)
        Me.Group_Beleuchtung.Controls.Add(Me.Label58)
        Me.Group_Beleuchtung.Controls.Add(Me.Label_Wartungswert_der_Beleuchtungsstaerke)
        Me.Group_Beleuchtung.Controls.Add(Me.Label_Minderungsfaktor_Gebaeudebetriebszeit)
        Me.Group_Beleuchtung.Controls.Add(Me.Label48)
        Me.Group_Beleuchtung.Controls.Add(Me.Label_Raumindex)
        Me.Group_Beleuchtung.Controls.Add(Me.Label_Hoehe_der_Nutzebene)
        Me.Group_Beleuchtung.Controls.Add(Me.Label_Minderungsfaktor)
        Me.Group_Beleuchtung.Controls.Add(Me.Label50)
        Me.Group_Beleuchtung.Controls.Add(Me.Label54)
        Me.Group_Beleuchtung.Controls.Add(Me.Label_relative_Abwesenheit)
        Me.Group_Beleuchtung.Controls.Add(Me.Label53)
        Me.Group_Beleuchtung.Controls.Add(Me.Label52)
        Me.Group_Beleuchtung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Beleuchtung.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Beleuchtung.Location = New System.Drawing.Point(0, 0)
        Me.Group_Beleuchtung.Name = "Group_Beleuchtung"
        Me.Group_Beleuchtung.Size = New System.Drawing.Size(807, 266)
        Me.Group_Beleuchtung.TabIndex = 0
        Me.Group_Beleuchtung.Text = "Beleuchtung"
        Me.Group_Beleuchtung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Text_Anpassungsfaktor_vertikaler_Flaechen
        '
        Me.Text_Anpassungsfaktor_vertikaler_Flaechen.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Anpassungsfaktor_vertikaler_Flaechen.DecimalPlaces = 1
        Me.Text_Anpassungsfaktor_vertikaler_Flaechen.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Anpassungsfaktor_vertikaler_Flaechen.Location = New System.Drawing.Point(350, 213)
        Me.Text_Anpassungsfaktor_vertikaler_Flaechen.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Anpassungsfaktor_vertikaler_Flaechen.Name = "Text_Anpassungsfaktor_vertikaler_Flaechen"
        Me.Text_Anpassungsfaktor_vertikaler_Flaechen.Size = New System.Drawing.Size(92, 20)
        Me.Text_Anpassungsfaktor_vertikaler_Flaechen.TabIndex = 9
        Me.Text_Anpassungsfaktor_vertikaler_Flaechen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Einheit_Anpassungsfaktor_vertikaler_Flaechen
        '
        Me.Einheit_Anpassungsfaktor_vertikaler_Flaechen.AutoSize = True
        Me.Einheit_Anpassungsfaktor_vertikaler_Flaechen.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Anpassungsfaktor_vertikaler_Flaechen.Location = New System.Drawing.Point(300, 216)
        Me.Einheit_Anpassungsfaktor_vertikaler_Flaechen.Name = "Einheit_Anpassungsfaktor_vertikaler_Flaechen"
        Me.Einheit_Anpassungsfaktor_vertikaler_Flaechen.Size = New System.Drawing.Size(10, 13)
        Me.Einheit_Anpassungsfaktor_vertikaler_Flaechen.TabIndex = 77
        Me.Einheit_Anpassungsfaktor_vertikaler_Flaechen.Text = "-"
        '
        'Label_Anpassungsfaktor_vertikaler_Flaechen
        '
        Me.Label_Anpassungsfaktor_vertikaler_Flaechen.AutoSize = True
        Me.Label_Anpassungsfaktor_vertikaler_Flaechen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anpassungsfaktor_vertikaler_Flaechen.Location = New System.Drawing.Point(25, 216)
        Me.Label_Anpassungsfaktor_vertikaler_Flaechen.Name = "Label_Anpassungsfaktor_vertikaler_Flaechen"
        Me.Label_Anpassungsfaktor_vertikaler_Flaechen.Size = New System.Drawing.Size(220, 13)
        Me.Label_Anpassungsfaktor_vertikaler_Flaechen.TabIndex = 76
        Me.Label_Anpassungsfaktor_vertikaler_Flaechen.Text = "Anpassungsfaktor Beleuchtung vert. Flächen"
        '
        'Text_Wartungswert_der_Beleuchtung_plus_2_Stufe
        '
        Me.Text_Wartungswert_der_Beleuchtung_plus_2_Stufe.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Wartungswert_der_Beleuchtung_plus_2_Stufe.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Wartungswert_der_Beleuchtung_plus_2_Stufe.Location = New System.Drawing.Point(644, 58)
        Me.Text_Wartungswert_der_Beleuchtung_plus_2_Stufe.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.Text_Wartungswert_der_Beleuchtung_plus_2_Stufe.Name = "Text_Wartungswert_der_Beleuchtung_plus_2_Stufe"
        Me.Text_Wartungswert_der_Beleuchtung_plus_2_Stufe.Size = New System.Drawing.Size(92, 20)
        Me.Text_Wartungswert_der_Beleuchtung_plus_2_Stufe.TabIndex = 3
        Me.Text_Wartungswert_der_Beleuchtung_plus_2_Stufe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Wartungswert_der_Beleuchtung_plus_1_Stufe
        '
        Me.Text_Wartungswert_der_Beleuchtung_plus_1_Stufe.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Wartungswert_der_Beleuchtung_plus_1_Stufe.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Wartungswert_der_Beleuchtung_plus_1_Stufe.Location = New System.Drawing.Point(546, 58)
        Me.Text_Wartungswert_der_Beleuchtung_plus_1_Stufe.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.Text_Wartungswert_der_Beleuchtung_plus_1_Stufe.Name = "Text_Wartungswert_der_Beleuchtung_plus_1_Stufe"
        Me.Text_Wartungswert_der_Beleuchtung_plus_1_Stufe.Size = New System.Drawing.Size(92, 20)
        Me.Text_Wartungswert_der_Beleuchtung_plus_1_Stufe.TabIndex = 2
        Me.Text_Wartungswert_der_Beleuchtung_plus_1_Stufe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Wartungswert_der_Beleuchtung_minus_1_Stufe
        '
        Me.Text_Wartungswert_der_Beleuchtung_minus_1_Stufe.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Wartungswert_der_Beleuchtung_minus_1_Stufe.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Wartungswert_der_Beleuchtung_minus_1_Stufe.Location = New System.Drawing.Point(448, 58)
        Me.Text_Wartungswert_der_Beleuchtung_minus_1_Stufe.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.Text_Wartungswert_der_Beleuchtung_minus_1_Stufe.Name = "Text_Wartungswert_der_Beleuchtung_minus_1_Stufe"
        Me.Text_Wartungswert_der_Beleuchtung_minus_1_Stufe.Size = New System.Drawing.Size(92, 20)
        Me.Text_Wartungswert_der_Beleuchtung_minus_1_Stufe.TabIndex = 1
        Me.Text_Wartungswert_der_Beleuchtung_minus_1_Stufe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_plus_2_Stufe
        '
        Me.Label_plus_2_Stufe.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_plus_2_Stufe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_plus_2_Stufe.Location = New System.Drawing.Point(644, 37)
        Me.Label_plus_2_Stufe.Name = "Label_plus_2_Stufe"
        Me.Label_plus_2_Stufe.Size = New System.Drawing.Size(76, 18)
        Me.Label_plus_2_Stufe.TabIndex = 71
        Me.Label_plus_2_Stufe.Text = "+2 Stufen"
        Me.Label_plus_2_Stufe.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_plus_1_Stufe
        '
        Me.Label_plus_1_Stufe.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_plus_1_Stufe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_plus_1_Stufe.Location = New System.Drawing.Point(546, 37)
        Me.Label_plus_1_Stufe.Name = "Label_plus_1_Stufe"
        Me.Label_plus_1_Stufe.Size = New System.Drawing.Size(76, 18)
        Me.Label_plus_1_Stufe.TabIndex = 70
        Me.Label_plus_1_Stufe.Text = "+1 Stufe"
        Me.Label_plus_1_Stufe.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_minus_1_Stufe
        '
        Me.Label_minus_1_Stufe.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_minus_1_Stufe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_minus_1_Stufe.Location = New System.Drawing.Point(448, 37)
        Me.Label_minus_1_Stufe.Name = "Label_minus_1_Stufe"
        Me.Label_minus_1_Stufe.Size = New System.Drawing.Size(76, 18)
        Me.Label_minus_1_Stufe.TabIndex = 69
        Me.Label_minus_1_Stufe.Text = "-1 Stufe"
        Me.Label_minus_1_Stufe.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Erforderlich
        '
        Me.Label_Erforderlich.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_Erforderlich.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Erforderlich.Location = New System.Drawing.Point(350, 37)
        Me.Label_Erforderlich.Name = "Label_Erforderlich"
        Me.Label_Erforderlich.Size = New System.Drawing.Size(76, 18)
        Me.Label_Erforderlich.TabIndex = 68
        Me.Label_Erforderlich.Text = "Erforderlich"
        Me.Label_Erforderlich.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Text_Minderungsfaktor_Betriebszeit
        '
        Me.Text_Minderungsfaktor_Betriebszeit.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Minderungsfaktor_Betriebszeit.DecimalPlaces = 1
        Me.Text_Minderungsfaktor_Betriebszeit.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Minderungsfaktor_Betriebszeit.Location = New System.Drawing.Point(350, 187)
        Me.Text_Minderungsfaktor_Betriebszeit.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Minderungsfaktor_Betriebszeit.Name = "Text_Minderungsfaktor_Betriebszeit"
        Me.Text_Minderungsfaktor_Betriebszeit.Size = New System.Drawing.Size(92, 20)
        Me.Text_Minderungsfaktor_Betriebszeit.TabIndex = 8
        Me.Text_Minderungsfaktor_Betriebszeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Raumindex
        '
        Me.Text_Raumindex.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Raumindex.DecimalPlaces = 2
        Me.Text_Raumindex.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Raumindex.Location = New System.Drawing.Point(350, 161)
        Me.Text_Raumindex.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Raumindex.Name = "Text_Raumindex"
        Me.Text_Raumindex.Size = New System.Drawing.Size(92, 20)
        Me.Text_Raumindex.TabIndex = 7
        Me.Text_Raumindex.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_relative_Abwesenheit
        '
        Me.Text_relative_Abwesenheit.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_relative_Abwesenheit.DecimalPlaces = 2
        Me.Text_relative_Abwesenheit.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_relative_Abwesenheit.Location = New System.Drawing.Point(350, 135)
        Me.Text_relative_Abwesenheit.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_relative_Abwesenheit.Name = "Text_relative_Abwesenheit"
        Me.Text_relative_Abwesenheit.Size = New System.Drawing.Size(92, 20)
        Me.Text_relative_Abwesenheit.TabIndex = 6
        Me.Text_relative_Abwesenheit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Minderungsfaktor
        '
        Me.Text_Minderungsfaktor.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Minderungsfaktor.DecimalPlaces = 2
        Me.Text_Minderungsfaktor.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Minderungsfaktor.Location = New System.Drawing.Point(350, 109)
        Me.Text_Minderungsfaktor.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Minderungsfaktor.Name = "Text_Minderungsfaktor"
        Me.Text_Minderungsfaktor.Size = New System.Drawing.Size(92, 20)
        Me.Text_Minderungsfaktor.TabIndex = 5
        Me.Text_Minderungsfaktor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Hoehe_der_Nutzebene
        '
        Me.Text_Hoehe_der_Nutzebene.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Hoehe_der_Nutzebene.DecimalPlaces = 1
        Me.Text_Hoehe_der_Nutzebene.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Hoehe_der_Nutzebene.Location = New System.Drawing.Point(350, 83)
        Me.Text_Hoehe_der_Nutzebene.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Hoehe_der_Nutzebene.Name = "Text_Hoehe_der_Nutzebene"
        Me.Text_Hoehe_der_Nutzebene.Size = New System.Drawing.Size(92, 20)
        Me.Text_Hoehe_der_Nutzebene.TabIndex = 4
        Me.Text_Hoehe_der_Nutzebene.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Wartungswert_der_Beleuchtung_erforderlich
        '
        Me.Text_Wartungswert_der_Beleuchtung_erforderlich.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Wartungswert_der_Beleuchtung_erforderlich.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Wartungswert_der_Beleuchtung_erforderlich.Location = New System.Drawing.Point(350, 58)
        Me.Text_Wartungswert_der_Beleuchtung_erforderlich.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.Text_Wartungswert_der_Beleuchtung_erforderlich.Name = "Text_Wartungswert_der_Beleuchtung_erforderlich"
        Me.Text_Wartungswert_der_Beleuchtung_erforderlich.Size = New System.Drawing.Size(92, 20)
        Me.Text_Wartungswert_der_Beleuchtung_erforderlich.TabIndex = 0
        Me.Text_Wartungswert_der_Beleuchtung_erforderlich.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Location = New System.Drawing.Point(300, 190)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(10, 13)
        Me.Label58.TabIndex = 58
        Me.Label58.Text = "-"
        '
        'Label_Wartungswert_der_Beleuchtungsstaerke
        '
        Me.Label_Wartungswert_der_Beleuchtungsstaerke.AutoSize = True
        Me.Label_Wartungswert_der_Beleuchtungsstaerke.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wartungswert_der_Beleuchtungsstaerke.Location = New System.Drawing.Point(25, 60)
        Me.Label_Wartungswert_der_Beleuchtungsstaerke.Name = "Label_Wartungswert_der_Beleuchtungsstaerke"
        Me.Label_Wartungswert_der_Beleuchtungsstaerke.Size = New System.Drawing.Size(188, 13)
        Me.Label_Wartungswert_der_Beleuchtungsstaerke.TabIndex = 46
        Me.Label_Wartungswert_der_Beleuchtungsstaerke.Text = "Wartungswert der Beleuchtungsstärke"
        '
        'Label_Minderungsfaktor_Gebaeudebetriebszeit
        '
        Me.Label_Minderungsfaktor_Gebaeudebetriebszeit.AutoSize = True
        Me.Label_Minderungsfaktor_Gebaeudebetriebszeit.BackColor = System.Drawing.Color.Transparent
        Me.Label_Minderungsfaktor_Gebaeudebetriebszeit.Location = New System.Drawing.Point(25, 190)
        Me.Label_Minderungsfaktor_Gebaeudebetriebszeit.Name = "Label_Minderungsfaktor_Gebaeudebetriebszeit"
        Me.Label_Minderungsfaktor_Gebaeudebetriebszeit.Size = New System.Drawing.Size(189, 13)
        Me.Label_Minderungsfaktor_Gebaeudebetriebszeit.TabIndex = 57
        Me.Label_Minderungsfaktor_Gebaeudebetriebszeit.Text = "Minderungsfaktor Gebäudebetriebszeit"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Location = New System.Drawing.Point(300, 164)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(10, 13)
        Me.Label48.TabIndex = 55
        Me.Label48.Text = "-"
        '
        'Label_Raumindex
        '
        Me.Label_Raumindex.AutoSize = True
        Me.Label_Raumindex.BackColor = System.Drawing.Color.Transparent
        Me.Label_Raumindex.Location = New System.Drawing.Point(25, 164)
        Me.Label_Raumindex.Name = "Label_Raumindex"
        Me.Label_Raumindex.Size = New System.Drawing.Size(60, 13)
        Me.Label_Raumindex.TabIndex = 54
        Me.Label_Raumindex.Text = "Raumindex"
        '
        'Label_Hoehe_der_Nutzebene
        '
        Me.Label_Hoehe_der_Nutzebene.AutoSize = True
        Me.Label_Hoehe_der_Nutzebene.BackColor = System.Drawing.Color.Transparent
        Me.Label_Hoehe_der_Nutzebene.Location = New System.Drawing.Point(25, 86)
        Me.Label_Hoehe_der_Nutzebene.Name = "Label_Hoehe_der_Nutzebene"
        Me.Label_Hoehe_der_Nutzebene.Size = New System.Drawing.Size(129, 13)
        Me.Label_Hoehe_der_Nutzebene.TabIndex = 47
        Me.Label_Hoehe_der_Nutzebene.Text = "Höhe der Nutzungsebene"
        '
        'Label_Minderungsfaktor
        '
        Me.Label_Minderungsfaktor.AutoSize = True
        Me.Label_Minderungsfaktor.BackColor = System.Drawing.Color.Transparent
        Me.Label_Minderungsfaktor.Location = New System.Drawing.Point(25, 112)
        Me.Label_Minderungsfaktor.Name = "Label_Minderungsfaktor"
        Me.Label_Minderungsfaktor.Size = New System.Drawing.Size(89, 13)
        Me.Label_Minderungsfaktor.TabIndex = 48
        Me.Label_Minderungsfaktor.Text = "Minderungsfaktor"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Location = New System.Drawing.Point(300, 138)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(10, 13)
        Me.Label50.TabIndex = 53
        Me.Label50.Text = "-"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Location = New System.Drawing.Point(300, 60)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(14, 13)
        Me.Label54.TabIndex = 49
        Me.Label54.Text = "lx"
        '
        'Label_relative_Abwesenheit
        '
        Me.Label_relative_Abwesenheit.AutoSize = True
        Me.Label_relative_Abwesenheit.BackColor = System.Drawing.Color.Transparent
        Me.Label_relative_Abwesenheit.Location = New System.Drawing.Point(25, 138)
        Me.Label_relative_Abwesenheit.Name = "Label_relative_Abwesenheit"
        Me.Label_relative_Abwesenheit.Size = New System.Drawing.Size(105, 13)
        Me.Label_relative_Abwesenheit.TabIndex = 52
        Me.Label_relative_Abwesenheit.Text = "relative Abwesenheit"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Location = New System.Drawing.Point(300, 86)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(15, 13)
        Me.Label53.TabIndex = 50
        Me.Label53.Text = "m"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Location = New System.Drawing.Point(300, 112)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(10, 13)
        Me.Label52.TabIndex = 51
        Me.Label52.Text = "-"
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.Group_Personenbelegung)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(807, 266)
        '
        'Group_Personenbelegung
        '
        Me.Group_Personenbelegung.Controls.Add(Me.Text_Belegungsdichte_hoch)
        Me.Group_Personenbelegung.Controls.Add(Me.Text_Belegungsdichte_mittel)
        Me.Group_Personenbelegung.Controls.Add(Me.Text_Belegungsdichte_gering)
        Me.Group_Personenbelegung.Controls.Add(Me.Label_maximale_Belegungsdichte)
        Me.Group_Personenbelegung.Controls.Add(Me.Label_hoch)
        Me.Group_Personenbelegung.Controls.Add(Me.Label_Person)
        Me.Group_Personenbelegung.Controls.Add(Me.Label_mittel)
        Me.Group_Personenbelegung.Controls.Add(Me.Label_gering)
        Me.Group_Personenbelegung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Personenbelegung.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Personenbelegung.Location = New System.Drawing.Point(0, 0)
        Me.Group_Personenbelegung.Name = "Group_Personenbelegung"
        Me.Group_Personenbelegung.Size = New System.Drawing.Size(807, 266)
        Me.Group_Personenbelegung.TabIndex = 0
        Me.Group_Personenbelegung.Text = "Personenbelegung"
        Me.Group_Personenbelegung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Text_Belegungsdichte_hoch
        '
        Me.Text_Belegungsdichte_hoch.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Belegungsdichte_hoch.DecimalPlaces = 2
        Me.Text_Belegungsdichte_hoch.Location = New System.Drawing.Point(546, 58)
        Me.Text_Belegungsdichte_hoch.Name = "Text_Belegungsdichte_hoch"
        Me.Text_Belegungsdichte_hoch.Size = New System.Drawing.Size(92, 20)
        Me.Text_Belegungsdichte_hoch.TabIndex = 2
        Me.Text_Belegungsdichte_hoch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Belegungsdichte_mittel
        '
        Me.Text_Belegungsdichte_mittel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Belegungsdichte_mittel.DecimalPlaces = 2
        Me.Text_Belegungsdichte_mittel.Location = New System.Drawing.Point(448, 58)
        Me.Text_Belegungsdichte_mittel.Name = "Text_Belegungsdichte_mittel"
        Me.Text_Belegungsdichte_mittel.Size = New System.Drawing.Size(92, 20)
        Me.Text_Belegungsdichte_mittel.TabIndex = 1
        Me.Text_Belegungsdichte_mittel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Belegungsdichte_gering
        '
        Me.Text_Belegungsdichte_gering.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Belegungsdichte_gering.DecimalPlaces = 2
        Me.Text_Belegungsdichte_gering.Location = New System.Drawing.Point(350, 58)
        Me.Text_Belegungsdichte_gering.Name = "Text_Belegungsdichte_gering"
        Me.Text_Belegungsdichte_gering.Size = New System.Drawing.Size(92, 20)
        Me.Text_Belegungsdichte_gering.TabIndex = 0
        Me.Text_Belegungsdichte_gering.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_maximale_Belegungsdichte
        '
        Me.Label_maximale_Belegungsdichte.AutoSize = True
        Me.Label_maximale_Belegungsdichte.BackColor = System.Drawing.Color.Transparent
        Me.Label_maximale_Belegungsdichte.Location = New System.Drawing.Point(25, 63)
        Me.Label_maximale_Belegungsdichte.Name = "Label_maximale_Belegungsdichte"
        Me.Label_maximale_Belegungsdichte.Size = New System.Drawing.Size(132, 13)
        Me.Label_maximale_Belegungsdichte.TabIndex = 59
        Me.Label_maximale_Belegungsdichte.Text = "maximale Belegungsdichte"
        '
        'Label_hoch
        '
        Me.Label_hoch.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_hoch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_hoch.Location = New System.Drawing.Point(546, 36)
        Me.Label_hoch.Name = "Label_hoch"
        Me.Label_hoch.Size = New System.Drawing.Size(92, 18)
        Me.Label_hoch.TabIndex = 65
        Me.Label_hoch.Text = "hoch"
        Me.Label_hoch.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Person
        '
        Me.Label_Person.AutoSize = True
        Me.Label_Person.BackColor = System.Drawing.Color.Transparent
        Me.Label_Person.Location = New System.Drawing.Point(279, 60)
        Me.Label_Person.Name = "Label_Person"
        Me.Label_Person.Size = New System.Drawing.Size(65, 13)
        Me.Label_Person.TabIndex = 60
        Me.Label_Person.Text = "m² je Person"
        '
        'Label_mittel
        '
        Me.Label_mittel.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_mittel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_mittel.Location = New System.Drawing.Point(448, 36)
        Me.Label_mittel.Name = "Label_mittel"
        Me.Label_mittel.Size = New System.Drawing.Size(92, 18)
        Me.Label_mittel.TabIndex = 63
        Me.Label_mittel.Text = "mittel"
        Me.Label_mittel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_gering
        '
        Me.Label_gering.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_gering.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_gering.Location = New System.Drawing.Point(350, 36)
        Me.Label_gering.Name = "Label_gering"
        Me.Label_gering.Size = New System.Drawing.Size(92, 18)
        Me.Label_gering.TabIndex = 62
        Me.Label_gering.Text = "gering"
        Me.Label_gering.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.Group_Innere_Waermequellen)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(807, 266)
        '
        'Group_Innere_Waermequellen
        '
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Label_Waermezufuhr)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Label30)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Text_Intern_Waermezufuhr_hoch)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Text_Intern_Waermezufuhr_mittel)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Text_Intern_Waermezufuhr_tief)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Label_Waermezufuhr_je_Tag)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Einheit_Waermezufuhr_je_Tag)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Text_Intern_Arbeitshilfen_Vollnutzung)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Text_Intern_Personen_Vollnutzung)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Text_Intern_Arbeitshilfen_hoch)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Text_Intern_Arbeitshilfen_mittel)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Text_Intern_Arbeitshilfen_tief)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Text_Intern_Personen_hoch)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Text_Intern_Personen_mittel)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Text_Intern_Personen_tief)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Text_Intern_Waermezufuhr_Arbeitshilfen_hoch)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Text_Intern_Waermezufuhr_Arbeitshilfen_mittel)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Text_Intern_Waermezufuhr_Arbeitshilfen_tief)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Text_Intern_Waermezufuhr_Personen_hoch)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Text_Intern_Waermezufuhr_Personen_mittel)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Text_Intern_Waermezufuhr_Personen_tief)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Label_Waermezufuhr_Arbeitshilfen_je_Tag)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Label1)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Label_Watt_Personen)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Label_tief)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Label_Arbeitshilfen)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Label_mittel_2)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Label_hoch_2)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Label71)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Label_Waermezufuhr_Personen_je_Tag)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Label_Vollnutzungsstunden)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Label_max_spezifische_Leistung)
        Me.Group_Innere_Waermequellen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Innere_Waermequellen.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Innere_Waermequellen.Location = New System.Drawing.Point(0, 0)
        Me.Group_Innere_Waermequellen.Name = "Group_Innere_Waermequellen"
        Me.Group_Innere_Waermequellen.Size = New System.Drawing.Size(807, 266)
        Me.Group_Innere_Waermequellen.TabIndex = 0
        Me.Group_Innere_Waermequellen.Text = "Interne Wärmequellen"
        Me.Group_Innere_Waermequellen.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Label_Waermezufuhr
        '
        Me.Label_Waermezufuhr.AutoSize = True
        Me.Label_Waermezufuhr.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermezufuhr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Waermezufuhr.Location = New System.Drawing.Point(25, 195)
        Me.Label_Waermezufuhr.Name = "Label_Waermezufuhr"
        Me.Label_Waermezufuhr.Size = New System.Drawing.Size(165, 13)
        Me.Label_Waermezufuhr.TabIndex = 97
        Me.Label_Waermezufuhr.Text = "DIN/TS 18599:2023 Teil 10"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(25, 119)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(155, 13)
        Me.Label30.TabIndex = 96
        Me.Label30.Text = "DIN V 18599:2018 Teil 10"
        '
        'Text_Intern_Waermezufuhr_hoch
        '
        Me.Text_Intern_Waermezufuhr_hoch.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Intern_Waermezufuhr_hoch.Location = New System.Drawing.Point(644, 214)
        Me.Text_Intern_Waermezufuhr_hoch.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Intern_Waermezufuhr_hoch.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.Text_Intern_Waermezufuhr_hoch.Name = "Text_Intern_Waermezufuhr_hoch"
        Me.Text_Intern_Waermezufuhr_hoch.Size = New System.Drawing.Size(92, 20)
        Me.Text_Intern_Waermezufuhr_hoch.TabIndex = 16
        Me.Text_Intern_Waermezufuhr_hoch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Intern_Waermezufuhr_mittel
        '
        Me.Text_Intern_Waermezufuhr_mittel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Intern_Waermezufuhr_mittel.Location = New System.Drawing.Point(546, 214)
        Me.Text_Intern_Waermezufuhr_mittel.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Intern_Waermezufuhr_mittel.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.Text_Intern_Waermezufuhr_mittel.Name = "Text_Intern_Waermezufuhr_mittel"
        Me.Text_Intern_Waermezufuhr_mittel.Size = New System.Drawing.Size(92, 20)
        Me.Text_Intern_Waermezufuhr_mittel.TabIndex = 15
        Me.Text_Intern_Waermezufuhr_mittel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Intern_Waermezufuhr_tief
        '
        Me.Text_Intern_Waermezufuhr_tief.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Intern_Waermezufuhr_tief.Location = New System.Drawing.Point(448, 214)
        Me.Text_Intern_Waermezufuhr_tief.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Intern_Waermezufuhr_tief.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.Text_Intern_Waermezufuhr_tief.Name = "Text_Intern_Waermezufuhr_tief"
        Me.Text_Intern_Waermezufuhr_tief.Size = New System.Drawing.Size(92, 20)
        Me.Text_Intern_Waermezufuhr_tief.TabIndex = 14
        Me.Text_Intern_Waermezufuhr_tief.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Waermezufuhr_je_Tag
        '
        Me.Label_Waermezufuhr_je_Tag.AutoSize = True
        Me.Label_Waermezufuhr_je_Tag.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermezufuhr_je_Tag.Location = New System.Drawing.Point(25, 217)
        Me.Label_Waermezufuhr_je_Tag.Name = "Label_Waermezufuhr_je_Tag"
        Me.Label_Waermezufuhr_je_Tag.Size = New System.Drawing.Size(103, 13)
        Me.Label_Waermezufuhr_je_Tag.TabIndex = 95
        Me.Label_Waermezufuhr_je_Tag.Text = "Wärmezufuhr je Tag"
        '
        'Einheit_Waermezufuhr_je_Tag
        '
        Me.Einheit_Waermezufuhr_je_Tag.AutoSize = True
        Me.Einheit_Waermezufuhr_je_Tag.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Waermezufuhr_je_Tag.Location = New System.Drawing.Point(355, 217)
        Me.Einheit_Waermezufuhr_je_Tag.Name = "Einheit_Waermezufuhr_je_Tag"
        Me.Einheit_Waermezufuhr_je_Tag.Size = New System.Drawing.Size(56, 13)
        Me.Einheit_Waermezufuhr_je_Tag.TabIndex = 94
        Me.Einheit_Waermezufuhr_je_Tag.Text = "Wh/(m²*d)"
        '
        'Text_Intern_Arbeitshilfen_Vollnutzung
        '
        Me.Text_Intern_Arbeitshilfen_Vollnutzung.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Intern_Arbeitshilfen_Vollnutzung.Location = New System.Drawing.Point(349, 84)
        Me.Text_Intern_Arbeitshilfen_Vollnutzung.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Intern_Arbeitshilfen_Vollnutzung.Name = "Text_Intern_Arbeitshilfen_Vollnutzung"
        Me.Text_Intern_Arbeitshilfen_Vollnutzung.Size = New System.Drawing.Size(93, 20)
        Me.Text_Intern_Arbeitshilfen_Vollnutzung.TabIndex = 4
        Me.Text_Intern_Arbeitshilfen_Vollnutzung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Intern_Personen_Vollnutzung
        '
        Me.Text_Intern_Personen_Vollnutzung.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Intern_Personen_Vollnutzung.Location = New System.Drawing.Point(349, 58)
        Me.Text_Intern_Personen_Vollnutzung.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Intern_Personen_Vollnutzung.Name = "Text_Intern_Personen_Vollnutzung"
        Me.Text_Intern_Personen_Vollnutzung.Size = New System.Drawing.Size(93, 20)
        Me.Text_Intern_Personen_Vollnutzung.TabIndex = 0
        Me.Text_Intern_Personen_Vollnutzung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Intern_Arbeitshilfen_hoch
        '
        Me.Text_Intern_Arbeitshilfen_hoch.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Intern_Arbeitshilfen_hoch.DecimalPlaces = 1
        Me.Text_Intern_Arbeitshilfen_hoch.Location = New System.Drawing.Point(644, 84)
        Me.Text_Intern_Arbeitshilfen_hoch.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Intern_Arbeitshilfen_hoch.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.Text_Intern_Arbeitshilfen_hoch.Name = "Text_Intern_Arbeitshilfen_hoch"
        Me.Text_Intern_Arbeitshilfen_hoch.Size = New System.Drawing.Size(92, 20)
        Me.Text_Intern_Arbeitshilfen_hoch.TabIndex = 7
        Me.Text_Intern_Arbeitshilfen_hoch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Intern_Arbeitshilfen_mittel
        '
        Me.Text_Intern_Arbeitshilfen_mittel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Intern_Arbeitshilfen_mittel.DecimalPlaces = 1
        Me.Text_Intern_Arbeitshilfen_mittel.Location = New System.Drawing.Point(546, 84)
        Me.Text_Intern_Arbeitshilfen_mittel.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Intern_Arbeitshilfen_mittel.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.Text_Intern_Arbeitshilfen_mittel.Name = "Text_Intern_Arbeitshilfen_mittel"
        Me.Text_Intern_Arbeitshilfen_mittel.Size = New System.Drawing.Size(92, 20)
        Me.Text_Intern_Arbeitshilfen_mittel.TabIndex = 6
        Me.Text_Intern_Arbeitshilfen_mittel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Intern_Arbeitshilfen_tief
        '
        Me.Text_Intern_Arbeitshilfen_tief.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Intern_Arbeitshilfen_tief.DecimalPlaces = 1
        Me.Text_Intern_Arbeitshilfen_tief.Location = New System.Drawing.Point(448, 84)
        Me.Text_Intern_Arbeitshilfen_tief.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Intern_Arbeitshilfen_tief.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.Text_Intern_Arbeitshilfen_tief.Name = "Text_Intern_Arbeitshilfen_tief"
        Me.Text_Intern_Arbeitshilfen_tief.Size = New System.Drawing.Size(92, 20)
        Me.Text_Intern_Arbeitshilfen_tief.TabIndex = 5
        Me.Text_Intern_Arbeitshilfen_tief.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Intern_Personen_hoch
        '
        Me.Text_Intern_Personen_hoch.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Intern_Personen_hoch.DecimalPlaces = 1
        Me.Text_Intern_Personen_hoch.Location = New System.Drawing.Point(644, 58)
        Me.Text_Intern_Personen_hoch.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Intern_Personen_hoch.Name = "Text_Intern_Personen_hoch"
        Me.Text_Intern_Personen_hoch.Size = New System.Drawing.Size(92, 20)
        Me.Text_Intern_Personen_hoch.TabIndex = 3
        Me.Text_Intern_Personen_hoch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Intern_Personen_mittel
        '
        Me.Text_Intern_Personen_mittel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Intern_Personen_mittel.DecimalPlaces = 1
        Me.Text_Intern_Personen_mittel.Location = New System.Drawing.Point(546, 58)
        Me.Text_Intern_Personen_mittel.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Intern_Personen_mittel.Name = "Text_Intern_Personen_mittel"
        Me.Text_Intern_Personen_mittel.Size = New System.Drawing.Size(92, 20)
        Me.Text_Intern_Personen_mittel.TabIndex = 2
        Me.Text_Intern_Personen_mittel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Intern_Personen_tief
        '
        Me.Text_Intern_Personen_tief.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Intern_Personen_tief.DecimalPlaces = 1
        Me.Text_Intern_Personen_tief.Location = New System.Drawing.Point(448, 58)
        Me.Text_Intern_Personen_tief.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Intern_Personen_tief.Name = "Text_Intern_Personen_tief"
        Me.Text_Intern_Personen_tief.Size = New System.Drawing.Size(92, 20)
        Me.Text_Intern_Personen_tief.TabIndex = 1
        Me.Text_Intern_Personen_tief.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Intern_Waermezufuhr_Arbeitshilfen_hoch
        '
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_hoch.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_hoch.Location = New System.Drawing.Point(644, 162)
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_hoch.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_hoch.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_hoch.Name = "Text_Intern_Waermezufuhr_Arbeitshilfen_hoch"
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_hoch.Size = New System.Drawing.Size(92, 20)
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_hoch.TabIndex = 13
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_hoch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Intern_Waermezufuhr_Arbeitshilfen_mittel
        '
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_mittel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_mittel.Location = New System.Drawing.Point(546, 162)
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_mittel.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_mittel.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_mittel.Name = "Text_Intern_Waermezufuhr_Arbeitshilfen_mittel"
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_mittel.Size = New System.Drawing.Size(92, 20)
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_mittel.TabIndex = 12
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_mittel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Intern_Waermezufuhr_Arbeitshilfen_tief
        '
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_tief.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_tief.Location = New System.Drawing.Point(448, 162)
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_tief.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_tief.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_tief.Name = "Text_Intern_Waermezufuhr_Arbeitshilfen_tief"
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_tief.Size = New System.Drawing.Size(92, 20)
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_tief.TabIndex = 11
        Me.Text_Intern_Waermezufuhr_Arbeitshilfen_tief.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Intern_Waermezufuhr_Personen_hoch
        '
        Me.Text_Intern_Waermezufuhr_Personen_hoch.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Intern_Waermezufuhr_Personen_hoch.Location = New System.Drawing.Point(644, 136)
        Me.Text_Intern_Waermezufuhr_Personen_hoch.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Intern_Waermezufuhr_Personen_hoch.Name = "Text_Intern_Waermezufuhr_Personen_hoch"
        Me.Text_Intern_Waermezufuhr_Personen_hoch.Size = New System.Drawing.Size(92, 20)
        Me.Text_Intern_Waermezufuhr_Personen_hoch.TabIndex = 10
        Me.Text_Intern_Waermezufuhr_Personen_hoch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Intern_Waermezufuhr_Personen_mittel
        '
        Me.Text_Intern_Waermezufuhr_Personen_mittel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Intern_Waermezufuhr_Personen_mittel.Location = New System.Drawing.Point(546, 136)
        Me.Text_Intern_Waermezufuhr_Personen_mittel.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Intern_Waermezufuhr_Personen_mittel.Name = "Text_Intern_Waermezufuhr_Personen_mittel"
        Me.Text_Intern_Waermezufuhr_Personen_mittel.Size = New System.Drawing.Size(92, 20)
        Me.Text_Intern_Waermezufuhr_Personen_mittel.TabIndex = 9
        Me.Text_Intern_Waermezufuhr_Personen_mittel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Intern_Waermezufuhr_Personen_tief
        '
        Me.Text_Intern_Waermezufuhr_Personen_tief.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Intern_Waermezufuhr_Personen_tief.Location = New System.Drawing.Point(448, 136)
        Me.Text_Intern_Waermezufuhr_Personen_tief.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Intern_Waermezufuhr_Personen_tief.Name = "Text_Intern_Waermezufuhr_Personen_tief"
        Me.Text_Intern_Waermezufuhr_Personen_tief.Size = New System.Drawing.Size(92, 20)
        Me.Text_Intern_Waermezufuhr_Personen_tief.TabIndex = 8
        Me.Text_Intern_Waermezufuhr_Personen_tief.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Waermezufuhr_Arbeitshilfen_je_Tag
        '
        Me.Label_Waermezufuhr_Arbeitshilfen_je_Tag.AutoSize = True
        Me.Label_Waermezufuhr_Arbeitshilfen_je_Tag.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermezufuhr_Arbeitshilfen_je_Tag.Location = New System.Drawing.Point(25, 165)
        Me.Label_Waermezufuhr_Arbeitshilfen_je_Tag.Name = "Label_Waermezufuhr_Arbeitshilfen_je_Tag"
        Me.Label_Waermezufuhr_Arbeitshilfen_je_Tag.Size = New System.Drawing.Size(169, 13)
        Me.Label_Waermezufuhr_Arbeitshilfen_je_Tag.TabIndex = 90
        Me.Label_Waermezufuhr_Arbeitshilfen_je_Tag.Text = "Wärmezufuhr je Tag (Arbeitshilfen)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(355, 165)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 89
        Me.Label1.Text = "Wh/(m²*d)"
        '
        'Label_Watt_Personen
        '
        Me.Label_Watt_Personen.AutoSize = True
        Me.Label_Watt_Personen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Watt_Personen.Location = New System.Drawing.Point(25, 61)
        Me.Label_Watt_Personen.Name = "Label_Watt_Personen"
        Me.Label_Watt_Personen.Size = New System.Drawing.Size(131, 13)
        Me.Label_Watt_Personen.TabIndex = 69
        Me.Label_Watt_Personen.Text = "Personen (70W je Person)"
        '
        'Label_tief
        '
        Me.Label_tief.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_tief.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_tief.Location = New System.Drawing.Point(448, 37)
        Me.Label_tief.Name = "Label_tief"
        Me.Label_tief.Size = New System.Drawing.Size(92, 18)
        Me.Label_tief.TabIndex = 71
        Me.Label_tief.Text = "tief"
        Me.Label_tief.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Arbeitshilfen
        '
        Me.Label_Arbeitshilfen.AutoSize = True
        Me.Label_Arbeitshilfen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Arbeitshilfen.Location = New System.Drawing.Point(25, 87)
        Me.Label_Arbeitshilfen.Name = "Label_Arbeitshilfen"
        Me.Label_Arbeitshilfen.Size = New System.Drawing.Size(64, 13)
        Me.Label_Arbeitshilfen.TabIndex = 85
        Me.Label_Arbeitshilfen.Text = "Arbeitshilfen"
        '
        'Label_mittel_2
        '
        Me.Label_mittel_2.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_mittel_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_mittel_2.Location = New System.Drawing.Point(546, 37)
        Me.Label_mittel_2.Name = "Label_mittel_2"
        Me.Label_mittel_2.Size = New System.Drawing.Size(92, 18)
        Me.Label_mittel_2.TabIndex = 72
        Me.Label_mittel_2.Text = "mittel"
        Me.Label_mittel_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_hoch_2
        '
        Me.Label_hoch_2.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_hoch_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_hoch_2.Location = New System.Drawing.Point(644, 37)
        Me.Label_hoch_2.Name = "Label_hoch_2"
        Me.Label_hoch_2.Size = New System.Drawing.Size(92, 18)
        Me.Label_hoch_2.TabIndex = 73
        Me.Label_hoch_2.Text = "hoch"
        Me.Label_hoch_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Location = New System.Drawing.Point(355, 139)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(56, 13)
        Me.Label71.TabIndex = 81
        Me.Label71.Text = "Wh/(m²*d)"
        '
        'Label_Waermezufuhr_Personen_je_Tag
        '
        Me.Label_Waermezufuhr_Personen_je_Tag.AutoSize = True
        Me.Label_Waermezufuhr_Personen_je_Tag.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermezufuhr_Personen_je_Tag.Location = New System.Drawing.Point(25, 139)
        Me.Label_Waermezufuhr_Personen_je_Tag.Name = "Label_Waermezufuhr_Personen_je_Tag"
        Me.Label_Waermezufuhr_Personen_je_Tag.Size = New System.Drawing.Size(157, 13)
        Me.Label_Waermezufuhr_Personen_je_Tag.TabIndex = 80
        Me.Label_Waermezufuhr_Personen_je_Tag.Text = "Wärmezufuhr je Tag (Personen)"
        '
        'Label_Vollnutzungsstunden
        '
        Me.Label_Vollnutzungsstunden.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_Vollnutzungsstunden.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Vollnutzungsstunden.Location = New System.Drawing.Point(349, 19)
        Me.Label_Vollnutzungsstunden.Name = "Label_Vollnutzungsstunden"
        Me.Label_Vollnutzungsstunden.Size = New System.Drawing.Size(93, 36)
        Me.Label_Vollnutzungsstunden.TabIndex = 75
        Me.Label_Vollnutzungsstunden.Text = "Vollnutzungs- stunden (h/d)"
        Me.Label_Vollnutzungsstunden.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_max_spezifische_Leistung
        '
        Me.Label_max_spezifische_Leistung.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_max_spezifische_Leistung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_max_spezifische_Leistung.Location = New System.Drawing.Point(448, 19)
        Me.Label_max_spezifische_Leistung.Name = "Label_max_spezifische_Leistung"
        Me.Label_max_spezifische_Leistung.Size = New System.Drawing.Size(288, 18)
        Me.Label_max_spezifische_Leistung.TabIndex = 76
        Me.Label_max_spezifische_Leistung.Text = "max. spezifische Leistung (W/m²)"
        Me.Label_max_spezifische_Leistung.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.Group_Automationsgrad)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(807, 266)
        '
        'Group_Automationsgrad
        '
        Me.Group_Automationsgrad.Controls.Add(Me.Text_f_adapt_A)
        Me.Group_Automationsgrad.Controls.Add(Me.Text_f_adapt_B)
        Me.Group_Automationsgrad.Controls.Add(Me.Text_f_adapt_C)
        Me.Group_Automationsgrad.Controls.Add(Me.Text_f_adapt_D)
        Me.Group_Automationsgrad.Controls.Add(Me.Label_f_adapt)
        Me.Group_Automationsgrad.Controls.Add(Me.Label22)
        Me.Group_Automationsgrad.Controls.Add(Me.Text_Summand_Automationsgrad_A)
        Me.Group_Automationsgrad.Controls.Add(Me.Label20)
        Me.Group_Automationsgrad.Controls.Add(Me.Text_Summand_Automationsgrad_B)
        Me.Group_Automationsgrad.Controls.Add(Me.Text_Summand_Automationsgrad_C)
        Me.Group_Automationsgrad.Controls.Add(Me.Text_Summand_Automationsgrad_D)
        Me.Group_Automationsgrad.Controls.Add(Me.Label_Summand_Automation)
        Me.Group_Automationsgrad.Controls.Add(Me.Label9)
        Me.Group_Automationsgrad.Controls.Add(Me.Label10)
        Me.Group_Automationsgrad.Controls.Add(Me.Label12)
        Me.Group_Automationsgrad.Controls.Add(Me.Label16)
        Me.Group_Automationsgrad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Automationsgrad.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Automationsgrad.Location = New System.Drawing.Point(0, 0)
        Me.Group_Automationsgrad.Name = "Group_Automationsgrad"
        Me.Group_Automationsgrad.Size = New System.Drawing.Size(807, 266)
        Me.Group_Automationsgrad.TabIndex = 1
        Me.Group_Automationsgrad.Text = "Automationsgrad"
        Me.Group_Automationsgrad.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Text_f_adapt_A
        '
        Me.Text_f_adapt_A.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_f_adapt_A.DecimalPlaces = 2
        Me.Text_f_adapt_A.Location = New System.Drawing.Point(644, 84)
        Me.Text_f_adapt_A.Name = "Text_f_adapt_A"
        Me.Text_f_adapt_A.Size = New System.Drawing.Size(92, 20)
        Me.Text_f_adapt_A.TabIndex = 7
        Me.Text_f_adapt_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_f_adapt_B
        '
        Me.Text_f_adapt_B.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_f_adapt_B.DecimalPlaces = 2
        Me.Text_f_adapt_B.Location = New System.Drawing.Point(546, 84)
        Me.Text_f_adapt_B.Name = "Text_f_adapt_B"
        Me.Text_f_adapt_B.Size = New System.Drawing.Size(92, 20)
        Me.Text_f_adapt_B.TabIndex = 6
        Me.Text_f_adapt_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_f_adapt_C
        '
        Me.Text_f_adapt_C.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_f_adapt_C.DecimalPlaces = 2
        Me.Text_f_adapt_C.Location = New System.Drawing.Point(448, 84)
        Me.Text_f_adapt_C.Name = "Text_f_adapt_C"
        Me.Text_f_adapt_C.Size = New System.Drawing.Size(92, 20)
        Me.Text_f_adapt_C.TabIndex = 5
        Me.Text_f_adapt_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_f_adapt_D
        '
        Me.Text_f_adapt_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_f_adapt_D.DecimalPlaces = 2
        Me.Text_f_adapt_D.Location = New System.Drawing.Point(350, 84)
        Me.Text_f_adapt_D.Name = "Text_f_adapt_D"
        Me.Text_f_adapt_D.Size = New System.Drawing.Size(92, 20)
        Me.Text_f_adapt_D.TabIndex = 4
        Me.Text_f_adapt_D.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_f_adapt
        '
        Me.Label_f_adapt.AutoSize = True
        Me.Label_f_adapt.BackColor = System.Drawing.Color.Transparent
        Me.Label_f_adapt.Location = New System.Drawing.Point(25, 89)
        Me.Label_f_adapt.Name = "Label_f_adapt"
        Me.Label_f_adapt.Size = New System.Drawing.Size(133, 13)
        Me.Label_f_adapt.TabIndex = 71
        Me.Label_f_adapt.Text = "Faktor adaptives Anheizen"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(283, 86)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(10, 13)
        Me.Label22.TabIndex = 72
        Me.Label22.Text = "-"
        '
        'Text_Summand_Automationsgrad_A
        '
        Me.Text_Summand_Automationsgrad_A.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Summand_Automationsgrad_A.DecimalPlaces = 2
        Me.Text_Summand_Automationsgrad_A.Location = New System.Drawing.Point(644, 58)
        Me.Text_Summand_Automationsgrad_A.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.Text_Summand_Automationsgrad_A.Name = "Text_Summand_Automationsgrad_A"
        Me.Text_Summand_Automationsgrad_A.Size = New System.Drawing.Size(92, 20)
        Me.Text_Summand_Automationsgrad_A.TabIndex = 3
        Me.Text_Summand_Automationsgrad_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.AliceBlue
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label20.Location = New System.Drawing.Point(644, 37)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(76, 18)
        Me.Label20.TabIndex = 67
        Me.Label20.Text = "A"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Text_Summand_Automationsgrad_B
        '
        Me.Text_Summand_Automationsgrad_B.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Summand_Automationsgrad_B.DecimalPlaces = 2
        Me.Text_Summand_Automationsgrad_B.Location = New System.Drawing.Point(546, 58)
        Me.Text_Summand_Automationsgrad_B.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.Text_Summand_Automationsgrad_B.Name = "Text_Summand_Automationsgrad_B"
        Me.Text_Summand_Automationsgrad_B.Size = New System.Drawing.Size(92, 20)
        Me.Text_Summand_Automationsgrad_B.TabIndex = 2
        Me.Text_Summand_Automationsgrad_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Summand_Automationsgrad_C
        '
        Me.Text_Summand_Automationsgrad_C.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Summand_Automationsgrad_C.DecimalPlaces = 2
        Me.Text_Summand_Automationsgrad_C.Location = New System.Drawing.Point(448, 58)
        Me.Text_Summand_Automationsgrad_C.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.Text_Summand_Automationsgrad_C.Name = "Text_Summand_Automationsgrad_C"
        Me.Text_Summand_Automationsgrad_C.Size = New System.Drawing.Size(92, 20)
        Me.Text_Summand_Automationsgrad_C.TabIndex = 1
        Me.Text_Summand_Automationsgrad_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Summand_Automationsgrad_D
        '
        Me.Text_Summand_Automationsgrad_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Summand_Automationsgrad_D.DecimalPlaces = 2
        Me.Text_Summand_Automationsgrad_D.Location = New System.Drawing.Point(350, 58)
        Me.Text_Summand_Automationsgrad_D.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.Text_Summand_Automationsgrad_D.Name = "Text_Summand_Automationsgrad_D"
        Me.Text_Summand_Automationsgrad_D.Size = New System.Drawing.Size(92, 20)
        Me.Text_Summand_Automationsgrad_D.TabIndex = 0
        Me.Text_Summand_Automationsgrad_D.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Summand_Automation
        '
        Me.Label_Summand_Automation.AutoSize = True
        Me.Label_Summand_Automation.BackColor = System.Drawing.Color.Transparent
        Me.Label_Summand_Automation.Location = New System.Drawing.Point(25, 63)
        Me.Label_Summand_Automation.Name = "Label_Summand_Automation"
        Me.Label_Summand_Automation.Size = New System.Drawing.Size(110, 13)
        Me.Label_Summand_Automation.TabIndex = 59
        Me.Label_Summand_Automation.Text = "Summand Automation"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.AliceBlue
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(546, 37)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 18)
        Me.Label9.TabIndex = 65
        Me.Label9.Text = "B"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(283, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(14, 13)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "K"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.AliceBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Location = New System.Drawing.Point(448, 37)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 18)
        Me.Label12.TabIndex = 63
        Me.Label12.Text = "C"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.AliceBlue
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label16.Location = New System.Drawing.Point(350, 37)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(76, 18)
        Me.Label16.TabIndex = 62
        Me.Label16.Text = "D"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(731, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 3
        Me.Button_OK.Text = "Speichern"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(615, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 2
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'UltraTabControl
        '
        Me.UltraTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl7)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl8)
        Me.UltraTabControl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.UltraTabControl.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl.Size = New System.Drawing.Size(829, 309)
        Me.UltraTabControl.TabIndex = 0
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Allgemein"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Nutzungszeiten"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Raumluftkonditionen"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Luftvolumenstrom"
        UltraTab5.TabPage = Me.UltraTabPageControl5
        UltraTab5.Text = "Beleuchtung"
        UltraTab6.TabPage = Me.UltraTabPageControl6
        UltraTab6.Text = "Personenbelegung"
        UltraTab7.TabPage = Me.UltraTabPageControl7
        UltraTab7.Text = "Interne Wärmequellen"
        UltraTab8.TabPage = Me.UltraTabPageControl8
        UltraTab8.Text = "Automationsgrad"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab7, UltraTab8})
        Me.UltraTabControl.TabStop = False
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(807, 266)
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(524, 132)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(92, 20)
        Me.TextBox1.TabIndex = 4
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(524, 106)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(92, 20)
        Me.TextBox2.TabIndex = 3
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Location = New System.Drawing.Point(360, 83)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(18, 13)
        Me.Label43.TabIndex = 34
        Me.Label43.Text = "°C"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Location = New System.Drawing.Point(360, 57)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(18, 13)
        Me.Label44.TabIndex = 33
        Me.Label44.Text = "°C"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Location = New System.Drawing.Point(360, 31)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(18, 13)
        Me.Label45.TabIndex = 32
        Me.Label45.Text = "°C"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(524, 80)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(92, 20)
        Me.TextBox3.TabIndex = 2
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(524, 54)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(92, 20)
        Me.TextBox4.TabIndex = 1
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(524, 28)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(92, 20)
        Me.TextBox5.TabIndex = 0
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Location = New System.Drawing.Point(20, 135)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(202, 13)
        Me.Label46.TabIndex = 39
        Me.Label46.Text = "Temperaturabsenkung reduzierter Betrieb"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Location = New System.Drawing.Point(360, 135)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(14, 13)
        Me.Label47.TabIndex = 40
        Me.Label47.Text = "K"
        '
        'UltraTabControl2
        '
        Me.UltraTabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl2.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl2.Name = "UltraTabControl2"
        Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl2.Size = New System.Drawing.Size(200, 100)
        Me.UltraTabControl2.TabIndex = 0
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(196, 77)
        '
        'Text_Nummer_2018
        '
        Me.Text_Nummer_2018.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Nummer_2018.Location = New System.Drawing.Point(12, 12)
        Me.Text_Nummer_2018.Name = "Text_Nummer_2018"
        Me.Text_Nummer_2018.Size = New System.Drawing.Size(55, 24)
        Me.Text_Nummer_2018.TabIndex = 0
        Me.Text_Nummer_2018.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Nutzungsprofil_XML_2018
        '
        Me.Text_Nutzungsprofil_XML_2018.Location = New System.Drawing.Point(242, 16)
        Me.Text_Nutzungsprofil_XML_2018.Name = "Text_Nutzungsprofil_XML_2018"
        Me.Text_Nutzungsprofil_XML_2018.Size = New System.Drawing.Size(154, 20)
        Me.Text_Nutzungsprofil_XML_2018.TabIndex = 9
        Me.Text_Nutzungsprofil_XML_2018.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(134, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Nutzungsprofil XML"
        Me.Label2.Visible = False
        '
        'Text_Nutzungsprofil_XML_2023
        '
        Me.Text_Nutzungsprofil_XML_2023.Location = New System.Drawing.Point(402, 16)
        Me.Text_Nutzungsprofil_XML_2023.Name = "Text_Nutzungsprofil_XML_2023"
        Me.Text_Nutzungsprofil_XML_2023.Size = New System.Drawing.Size(154, 20)
        Me.Text_Nutzungsprofil_XML_2023.TabIndex = 11
        Me.Text_Nutzungsprofil_XML_2023.Visible = False
        '
        'Text_Nummer_2023
        '
        Me.Text_Nummer_2023.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Nummer_2023.Location = New System.Drawing.Point(12, 12)
        Me.Text_Nummer_2023.Name = "Text_Nummer_2023"
        Me.Text_Nummer_2023.Size = New System.Drawing.Size(55, 24)
        Me.Text_Nummer_2023.TabIndex = 1
        Me.Text_Nummer_2023.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Form_Allgemeines_Nutzungsprofile_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(853, 466)
        Me.Controls.Add(Me.Text_Nummer_2023)
        Me.Controls.Add(Me.Text_Nutzungsprofil_XML_2023)
        Me.Controls.Add(Me.Text_Nutzungsprofil_XML_2018)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Text_Nummer_2018)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Name = "Form_Allgemeines_Nutzungsprofile_Detail"
        Me.Text = "Form_Randbedingungen_Detail"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Group_Allgemein, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Allgemein.ResumeLayout(False)
        Me.Group_Allgemein.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Group_Nutzungszeiten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Nutzungszeiten.ResumeLayout(False)
        Me.Group_Nutzungszeiten.PerformLayout()
        CType(Me.Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_jaehrliche_Nutzungsstunden_Nacht, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_jaehrliche_Nutzungsstunden_Tag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_jaehrliche_Nutzungstage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Group_Raumluftkonditionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Raumluftkonditionen.ResumeLayout(False)
        Me.Group_Raumluftkonditionen.PerformLayout()
        CType(Me.Text_Temperaturabsenkung_reduzierter_Betrieb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Minimaltemperatur_Auslegung_Kuehlung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Minimaltemperatur_Auslegung_Heizung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Raum_Solltemperatur_Kuehlung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Raum_Solltemperatur_Heizung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Group_Luftvolumenstrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Luftvolumenstrom.ResumeLayout(False)
        Me.Group_Luftvolumenstrom.PerformLayout()
        CType(Me.Text_Luftvolumenstrom_Luftwechsel_Luft_bis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Luftvolumenstrom_Luftwechsel_Luft_von, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Luftvolumenstrom_Luftwechsel_bis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Luftvolumenstrom_Luftwechsel_von, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Teilbetriebsfaktor_Gebaeudebetriebszeit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Relative_Abwesenheit_RLT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Mindestaußenluftvolumenstrom_Gebaeude, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Luftvolumenstrom_flaechenbezogen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Luftvolumenstrom_personenbezogen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.Group_Beleuchtung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Beleuchtung.ResumeLayout(False)
        Me.Group_Beleuchtung.PerformLayout()
        CType(Me.Text_Anpassungsfaktor_vertikaler_Flaechen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Wartungswert_der_Beleuchtung_plus_2_Stufe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Wartungswert_der_Beleuchtung_plus_1_Stufe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Wartungswert_der_Beleuchtung_minus_1_Stufe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Minderungsfaktor_Betriebszeit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Raumindex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_relative_Abwesenheit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Minderungsfaktor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Hoehe_der_Nutzebene, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Wartungswert_der_Beleuchtung_erforderlich, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.Group_Personenbelegung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Personenbelegung.ResumeLayout(False)
        Me.Group_Personenbelegung.PerformLayout()
        CType(Me.Text_Belegungsdichte_hoch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Belegungsdichte_mittel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Belegungsdichte_gering, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        CType(Me.Group_Innere_Waermequellen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Innere_Waermequellen.ResumeLayout(False)
        Me.Group_Innere_Waermequellen.PerformLayout()
        CType(Me.Text_Intern_Waermezufuhr_hoch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Intern_Waermezufuhr_mittel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Intern_Waermezufuhr_tief, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Intern_Arbeitshilfen_Vollnutzung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Intern_Personen_Vollnutzung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Intern_Arbeitshilfen_hoch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Intern_Arbeitshilfen_mittel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Intern_Arbeitshilfen_tief, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Intern_Personen_hoch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Intern_Personen_mittel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Intern_Personen_tief, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Intern_Waermezufuhr_Arbeitshilfen_hoch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Intern_Waermezufuhr_Arbeitshilfen_mittel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Intern_Waermezufuhr_Arbeitshilfen_tief, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Intern_Waermezufuhr_Personen_hoch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Intern_Waermezufuhr_Personen_mittel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Intern_Waermezufuhr_Personen_tief, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl8.ResumeLayout(False)
        CType(Me.Group_Automationsgrad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Automationsgrad.ResumeLayout(False)
        Me.Group_Automationsgrad.PerformLayout()
        CType(Me.Text_f_adapt_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_f_adapt_B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_f_adapt_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_f_adapt_D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Summand_Automationsgrad_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Summand_Automationsgrad_B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Summand_Automationsgrad_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Summand_Automationsgrad_D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
