Partial Class Form_Export_KfW
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container()
        Dim UltraTab12 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab13 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab14 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl12 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Photovoltaik = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_Simulation = New System.Windows.Forms.CheckBox()
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung = New System.Windows.Forms.Label()
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung = New System.Windows.Forms.Label()
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche = New System.Windows.Forms.Label()
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche = New System.Windows.Forms.Label()
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag = New System.Windows.Forms.Label()
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag = New System.Windows.Forms.Label()
        Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl13 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Windkraft = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Einheit_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag = New System.Windows.Forms.Label()
        Me.Text_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag = New System.Windows.Forms.Label()
        Me.Check_Anlagenstromerzeugung_Windkraftanlage_vorhanden = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl14 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_KWKAnlage = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Einheit_Anlagenstromerzeugung_KWKanlage_Jahresertrag = New System.Windows.Forms.Label()
        Me.Text_Anlagenstromerzeugung_KWKanlage_Jahresertrag = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anlagenstromerzeugung_KWKanlage_Jahresertrag = New System.Windows.Forms.Label()
        Me.Check_Anlagenstromerzeugung_KWKanlage_vorhanden = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Primaerenergiebedarf = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_PE_Referenz = New System.Windows.Forms.NumericUpDown()
        Me.Label_PE_Referenz = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Text_PE_Projekt = New System.Windows.Forms.NumericUpDown()
        Me.Label_PE_Projekt = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Transmissionswaermeverlust = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_HT_Referenz = New System.Windows.Forms.NumericUpDown()
        Me.Label_HT_Referenz = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Text_HT_Projekt = New System.Windows.Forms.NumericUpDown()
        Me.Label_HT_Projekt = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Einsparung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Einsparung_Neubau = New System.Windows.Forms.Label()
        Me.Label_Einsparung_Moderniserung = New System.Windows.Forms.Label()
        Me.Text_Einsparungen_CO2 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Einsparungen_CO2 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Text_Einsparungen_Primaerenergie = New System.Windows.Forms.NumericUpDown()
        Me.Label_Einsparungen_Primaerenergie = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Text_Einsparungen_Endenergie = New System.Windows.Forms.NumericUpDown()
        Me.Label_Einsparungen_Endenergie = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Waermebruecken = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Einheit_Waermebrueckenansatz_Differenzierterwert = New System.Windows.Forms.Label()
        Me.Text_Waermebrueckenansatz_Differenzierterwert = New System.Windows.Forms.NumericUpDown()
        Me.Label_Waermebrueckenansatz_Differenzierterwert = New System.Windows.Forms.Label()
        Me.Label_Waermebrueckenansatz_Pauschalerwert = New System.Windows.Forms.Label()
        Me.Combo_Waermebrueckenansatz_Pauschalerwert = New System.Windows.Forms.ComboBox()
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Solarthermische_Anlagen = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Solarthermischeanlage_Heizkreistemperatur = New System.Windows.Forms.Label()
        Me.Combo_Solarthermischeanlage_Heizkreistemperatur = New System.Windows.Forms.ComboBox()
        Me.Einheit_Solarthermischeanlage_Waermeabgabe = New System.Windows.Forms.Label()
        Me.Text_Solarthermischeanlage_Waermeabgabe = New System.Windows.Forms.NumericUpDown()
        Me.Label_Solarthermischeanlage_Waermeabgabe = New System.Windows.Forms.Label()
        Me.Einheit_Solarthermischeanlage_Kollektoren_Kollektorengroesse = New System.Windows.Forms.Label()
        Me.Text_Solarthermischeanlage_Kollektoren_Kollektorengroesse = New System.Windows.Forms.NumericUpDown()
        Me.Label_Solarthermischeanlage_Kollektoren_Kollektorengroesse = New System.Windows.Forms.Label()
        Me.Label_Solarthermischeanlage_Kollektoren_Kollektorenart = New System.Windows.Forms.Label()
        Me.Combo_Solarthermischeanlage_Kollektoren_Kollektorenart = New System.Windows.Forms.ComboBox()
        Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_Simulation = New System.Windows.Forms.CheckBox()
        Me.Einheit_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil = New System.Windows.Forms.Label()
        Me.Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil = New System.Windows.Forms.NumericUpDown()
        Me.Label_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil = New System.Windows.Forms.Label()
        Me.Einheit_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil = New System.Windows.Forms.Label()
        Me.Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil = New System.Windows.Forms.NumericUpDown()
        Me.Label_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil = New System.Windows.Forms.Label()
        Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Anlage_Stromerzeugung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Einheit_Anlagenstromerzeugung_Stromspeicherkapazitaet = New System.Windows.Forms.Label()
        Me.Text_Anlagenstromerzeugung_Stromspeicherkapazitaet = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anlagenstromerzeugung_Stromspeicherkapazitaet = New System.Windows.Forms.Label()
        Me.TabControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Erneuerbare_Energien = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Hinweis_EEdeckungsanteile_Fernwaerme = New System.Windows.Forms.Label()
        Me.Hinweis_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse = New System.Windows.Forms.Label()
        Me.Hinweis_EEdeckungsanteile_Verfeuerungfesterbiomasse = New System.Windows.Forms.Label()
        Me.Hinweis_EEdeckungsanteile_Abwaermeabwasser = New System.Windows.Forms.Label()
        Me.Hinweis_EEdeckungsanteile_Umweltwaerme = New System.Windows.Forms.Label()
        Me.Hinweis_EEdeckungsanteile_Geothermie = New System.Windows.Forms.Label()
        Me.Hinweis_EEdeckungsanteile_Eigenerzeugungstrom = New System.Windows.Forms.Label()
        Me.Hinweis_EEdeckungsanteile_Solarthermie = New System.Windows.Forms.Label()
        Me.Einheit_EEdeckungsanteile_Fernwaerme = New System.Windows.Forms.Label()
        Me.Text_EEdeckungsanteile_Fernwaerme = New System.Windows.Forms.NumericUpDown()
        Me.Label_EEdeckungsanteile_Fernwaerme = New System.Windows.Forms.Label()
        Me.Einheit_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse = New System.Windows.Forms.Label()
        Me.Text_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse = New System.Windows.Forms.NumericUpDown()
        Me.Label_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse = New System.Windows.Forms.Label()
        Me.Einheit_EEdeckungsanteile_Verfeuerungfesterbiomasse = New System.Windows.Forms.Label()
        Me.Text_EEdeckungsanteile_Verfeuerungfesterbiomasse = New System.Windows.Forms.NumericUpDown()
        Me.Label_EEdeckungsanteile_Verfeuerungfesterbiomasse = New System.Windows.Forms.Label()
        Me.Einheit_EEdeckungsanteile_Abwaermeabwasser = New System.Windows.Forms.Label()
        Me.Text_EEdeckungsanteile_Abwaermeabwasser = New System.Windows.Forms.NumericUpDown()
        Me.Label_EEdeckungsanteile_Abwaermeabwasser = New System.Windows.Forms.Label()
        Me.Einheit_EEdeckungsanteile_Umweltwaerme = New System.Windows.Forms.Label()
        Me.Text_EEdeckungsanteile_Umweltwaerme = New System.Windows.Forms.NumericUpDown()
        Me.Label_EEdeckungsanteile_Umweltwaerme = New System.Windows.Forms.Label()
        Me.Einheit_EEdeckungsanteile_Geothermie = New System.Windows.Forms.Label()
        Me.Text_EEdeckungsanteile_Geothermie = New System.Windows.Forms.NumericUpDown()
        Me.Label_EEdeckungsanteile_Geothermie = New System.Windows.Forms.Label()
        Me.Einheit__EEdeckungsanteile_Eigenerzeugungstrom = New System.Windows.Forms.Label()
        Me.Text_EEdeckungsanteile_Eigenerzeugungstrom = New System.Windows.Forms.NumericUpDown()
        Me.Label_EEdeckungsanteile_Eigenerzeugungstrom = New System.Windows.Forms.Label()
        Me.Einheit_EEdeckungsanteile_Solarthermie = New System.Windows.Forms.Label()
        Me.Text_EEdeckungsanteile_Solarthermie = New System.Windows.Forms.NumericUpDown()
        Me.Label_EEdeckungsanteile_Solarthermie = New System.Windows.Forms.Label()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Antragsteller = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Hinweis_Wohnungsbestand = New System.Windows.Forms.Label()
        Me.Label_Wohnungsbestand = New System.Windows.Forms.Label()
        Me.Combo_Wohnungsbestand = New System.Windows.Forms.ComboBox()
        Me.Hinweis_Anzahl_Wohnungen = New System.Windows.Forms.Label()
        Me.Text_Anzahl_Wohnungen = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anzahl_Wohnungen = New System.Windows.Forms.Label()
        Me.Labe_Art_Antragsteller = New System.Windows.Forms.Label()
        Me.Combo_Art_Antragsteller = New System.Windows.Forms.ComboBox()
        Me.Label_Name = New System.Windows.Forms.Label()
        Me.Text_Name = New System.Windows.Forms.TextBox()
        Me.Label_Vorname = New System.Windows.Forms.Label()
        Me.Text_Vorname = New System.Windows.Forms.TextBox()
        Me.Label_Anrede = New System.Windows.Forms.Label()
        Me.Combo_Anrede = New System.Windows.Forms.ComboBox()
        Me.Group_Investitionsobjekt = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_PLZ = New System.Windows.Forms.TextBox()
        Me.Label_StrasseHausnummer = New System.Windows.Forms.Label()
        Me.Label_PLZ = New System.Windows.Forms.Label()
        Me.Text_StrasseHausnummer = New System.Windows.Forms.TextBox()
        Me.Text_Ort = New System.Windows.Forms.TextBox()
        Me.Label_Ort = New System.Windows.Forms.Label()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Basisanganben = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Aussentuerflaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label_Aussentuerflaeche = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Text_Fensterflaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label_Fensterflaeche = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Text_Umfassungsflaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label_Umfassungsflaeche = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Text_Gebaeudenutzflaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label_Gebaeudenutzflaeche = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label_Gebaeudetyp = New System.Windows.Forms.Label()
        Me.Combo_Gebaeudetyp = New System.Windows.Forms.ComboBox()
        Me.Label_Bauart = New System.Windows.Forms.Label()
        Me.Text_Gebaeudevolumen = New System.Windows.Forms.NumericUpDown()
        Me.Label_Gebaeudevolumen = New System.Windows.Forms.Label()
        Me.Combo_Bauart = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_Berechnungsart = New System.Windows.Forms.Label()
        Me.Combo_Berechnungsart = New System.Windows.Forms.ComboBox()
        Me.Label_Effizienzhaus = New System.Windows.Forms.Label()
        Me.Combo_Effizienzhaus = New System.Windows.Forms.ComboBox()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.TabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.TabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.Button_XML_speichern = New System.Windows.Forms.Button()
        Me.Button_Projekt_auslesen = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.UltraTabPageControl12.SuspendLayout()
        CType(Me.Group_Photovoltaik, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Photovoltaik.SuspendLayout()
        CType(Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl13.SuspendLayout()
        CType(Me.Group_Windkraft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Windkraft.SuspendLayout()
        CType(Me.Text_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl14.SuspendLayout()
        CType(Me.Group_KWKAnlage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_KWKAnlage.SuspendLayout()
        CType(Me.Text_Anlagenstromerzeugung_KWKanlage_Jahresertrag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Group_Primaerenergiebedarf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Primaerenergiebedarf.SuspendLayout()
        CType(Me.Text_PE_Referenz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_PE_Projekt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.Group_Transmissionswaermeverlust, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Transmissionswaermeverlust.SuspendLayout()
        CType(Me.Text_HT_Referenz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_HT_Projekt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.Group_Einsparung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Einsparung.SuspendLayout()
        CType(Me.Text_Einsparungen_CO2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Einsparungen_Primaerenergie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Einsparungen_Endenergie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.Group_Waermebruecken, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Waermebruecken.SuspendLayout()
        CType(Me.Text_Waermebrueckenansatz_Differenzierterwert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.Group_Solarthermische_Anlagen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Solarthermische_Anlagen.SuspendLayout()
        CType(Me.Text_Solarthermischeanlage_Waermeabgabe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Solarthermischeanlage_Kollektoren_Kollektorengroesse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl9.SuspendLayout()
        CType(Me.Group_Anlage_Stromerzeugung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Anlage_Stromerzeugung.SuspendLayout()
        CType(Me.Text_Anlagenstromerzeugung_Stromspeicherkapazitaet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl3.SuspendLayout()
        Me.UltraTabPageControl10.SuspendLayout()
        CType(Me.Group_Erneuerbare_Energien, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Erneuerbare_Energien.SuspendLayout()
        CType(Me.Text_EEdeckungsanteile_Fernwaerme, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_EEdeckungsanteile_Verfeuerungfesterbiomasse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_EEdeckungsanteile_Abwaermeabwasser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_EEdeckungsanteile_Umweltwaerme, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_EEdeckungsanteile_Geothermie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_EEdeckungsanteile_Eigenerzeugungstrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_EEdeckungsanteile_Solarthermie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Group_Antragsteller, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Antragsteller.SuspendLayout()
        CType(Me.Text_Anzahl_Wohnungen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_Investitionsobjekt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Investitionsobjekt.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Group_Basisanganben, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Basisanganben.SuspendLayout()
        CType(Me.Text_Aussentuerflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Fensterflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Umfassungsflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Gebaeudenutzflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Gebaeudevolumen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.TabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl12
        '
        Me.UltraTabPageControl12.Controls.Add(Me.Group_Photovoltaik)
        Me.UltraTabPageControl12.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl12.Name = "UltraTabPageControl12"
        Me.UltraTabPageControl12.Size = New System.Drawing.Size(846, 205)
        '
        'Group_Photovoltaik
        '
        Me.Group_Photovoltaik.Controls.Add(Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_Simulation)
        Me.Group_Photovoltaik.Controls.Add(Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung)
        Me.Group_Photovoltaik.Controls.Add(Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung)
        Me.Group_Photovoltaik.Controls.Add(Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung)
        Me.Group_Photovoltaik.Controls.Add(Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche)
        Me.Group_Photovoltaik.Controls.Add(Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche)
        Me.Group_Photovoltaik.Controls.Add(Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche)
        Me.Group_Photovoltaik.Controls.Add(Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag)
        Me.Group_Photovoltaik.Controls.Add(Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag)
        Me.Group_Photovoltaik.Controls.Add(Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag)
        Me.Group_Photovoltaik.Controls.Add(Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden)
        Me.Group_Photovoltaik.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Photovoltaik.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Photovoltaik.Location = New System.Drawing.Point(0, 0)
        Me.Group_Photovoltaik.Name = "Group_Photovoltaik"
        Me.Group_Photovoltaik.Size = New System.Drawing.Size(846, 205)
        Me.Group_Photovoltaik.TabIndex = 0
        Me.Group_Photovoltaik.Text = "Photovoltaik"
        Me.Group_Photovoltaik.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Check_Anlagenstromerzeugung_Photovoltaikanlage_Simulation
        '
        Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_Simulation.AutoSize = True
        Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_Simulation.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_Simulation.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_Simulation.Enabled = False
        Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_Simulation.Location = New System.Drawing.Point(52, 131)
        Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_Simulation.Name = "Check_Anlagenstromerzeugung_Photovoltaikanlage_Simulation"
        Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_Simulation.Size = New System.Drawing.Size(169, 17)
        Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_Simulation.TabIndex = 4
        Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_Simulation.Text = "Simulation wurde durchgeführt"
        Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_Simulation.UseVisualStyleBackColor = False
        '
        'Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung
        '
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.AutoSize = True
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Enabled = False
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Location = New System.Drawing.Point(294, 107)
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Name = "Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung"
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Size = New System.Drawing.Size(30, 13)
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.TabIndex = 235
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Text = "[kW]"
        '
        'Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung
        '
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.DecimalPlaces = 3
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Enabled = False
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Location = New System.Drawing.Point(200, 102)
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Name = "Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung"
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.TabIndex = 3
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung
        '
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Enabled = False
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Location = New System.Drawing.Point(49, 104)
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Name = "Label_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung"
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.TabIndex = 234
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.Text = "Peakleistung"
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche
        '
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.AutoSize = True
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Enabled = False
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Location = New System.Drawing.Point(294, 81)
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Name = "Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche"
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Size = New System.Drawing.Size(24, 13)
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.TabIndex = 232
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Text = "[m²]"
        '
        'Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche
        '
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.DecimalPlaces = 3
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Enabled = False
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Location = New System.Drawing.Point(200, 76)
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Name = "Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche"
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.TabIndex = 2
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche
        '
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Enabled = False
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Location = New System.Drawing.Point(49, 78)
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Name = "Label_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche"
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.TabIndex = 231
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.Text = "Kollektorfläche"
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag
        '
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.AutoSize = True
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Enabled = False
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Location = New System.Drawing.Point(294, 55)
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Name = "Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag"
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Size = New System.Drawing.Size(47, 13)
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.TabIndex = 229
        Me.Einheit_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Text = "[kWh/a]"
        '
        'Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag
        '
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.DecimalPlaces = 3
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Enabled = False
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Location = New System.Drawing.Point(200, 50)
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Name = "Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag"
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.TabIndex = 1
        Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag
        '
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Enabled = False
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Location = New System.Drawing.Point(49, 52)
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Name = "Label_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag"
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.TabIndex = 228
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.Text = "Jahresertrag"
        Me.Label_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden
        '
        Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.AutoSize = True
        Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.Location = New System.Drawing.Point(22, 26)
        Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.Name = "Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden"
        Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.Size = New System.Drawing.Size(139, 17)
        Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.TabIndex = 0
        Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.Text = "Photovoltaik vorhanden"
        Me.Check_Anlagenstromerzeugung_Photovoltaikanlage_vorhanden.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl13
        '
        Me.UltraTabPageControl13.Controls.Add(Me.Group_Windkraft)
        Me.UltraTabPageControl13.Location = New System.Drawing.Point(-5455, -5417)
        Me.UltraTabPageControl13.Name = "UltraTabPageControl13"
        Me.UltraTabPageControl13.Size = New System.Drawing.Size(846, 205)
        '
        'Group_Windkraft
        '
        Me.Group_Windkraft.Controls.Add(Me.Label24)
        Me.Group_Windkraft.Controls.Add(Me.Einheit_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag)
        Me.Group_Windkraft.Controls.Add(Me.Text_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag)
        Me.Group_Windkraft.Controls.Add(Me.Label_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag)
        Me.Group_Windkraft.Controls.Add(Me.Check_Anlagenstromerzeugung_Windkraftanlage_vorhanden)
        Me.Group_Windkraft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Windkraft.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Windkraft.Location = New System.Drawing.Point(0, 0)
        Me.Group_Windkraft.Name = "Group_Windkraft"
        Me.Group_Windkraft.Size = New System.Drawing.Size(846, 205)
        Me.Group_Windkraft.TabIndex = 0
        Me.Group_Windkraft.Text = "Windkraft"
        Me.Group_Windkraft.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label24
        '
        Me.Label24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(10, 157)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(826, 22)
        Me.Label24.TabIndex = 263
        Me.Label24.Text = "Der Wert des Jahresertrags, wird nicht automatisch ermittelt."
        '
        'Einheit_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag
        '
        Me.Einheit_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.AutoSize = True
        Me.Einheit_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Enabled = False
        Me.Einheit_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Location = New System.Drawing.Point(294, 55)
        Me.Einheit_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Name = "Einheit_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag"
        Me.Einheit_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Size = New System.Drawing.Size(47, 13)
        Me.Einheit_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.TabIndex = 233
        Me.Einheit_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Text = "[kWh/a]"
        '
        'Text_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag
        '
        Me.Text_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.DecimalPlaces = 3
        Me.Text_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Enabled = False
        Me.Text_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Location = New System.Drawing.Point(200, 50)
        Me.Text_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.Text_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Name = "Text_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag"
        Me.Text_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.TabIndex = 1
        Me.Text_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag
        '
        Me.Label_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Enabled = False
        Me.Label_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Location = New System.Drawing.Point(49, 52)
        Me.Label_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Name = "Label_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag"
        Me.Label_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.TabIndex = 232
        Me.Label_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.Text = "Jahresertrag"
        Me.Label_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Anlagenstromerzeugung_Windkraftanlage_vorhanden
        '
        Me.Check_Anlagenstromerzeugung_Windkraftanlage_vorhanden.AutoSize = True
        Me.Check_Anlagenstromerzeugung_Windkraftanlage_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anlagenstromerzeugung_Windkraftanlage_vorhanden.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Anlagenstromerzeugung_Windkraftanlage_vorhanden.Location = New System.Drawing.Point(22, 26)
        Me.Check_Anlagenstromerzeugung_Windkraftanlage_vorhanden.Name = "Check_Anlagenstromerzeugung_Windkraftanlage_vorhanden"
        Me.Check_Anlagenstromerzeugung_Windkraftanlage_vorhanden.Size = New System.Drawing.Size(126, 17)
        Me.Check_Anlagenstromerzeugung_Windkraftanlage_vorhanden.TabIndex = 0
        Me.Check_Anlagenstromerzeugung_Windkraftanlage_vorhanden.Text = "Windkraft vorhanden"
        Me.Check_Anlagenstromerzeugung_Windkraftanlage_vorhanden.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl14
        '
        Me.UltraTabPageControl14.Controls.Add(Me.Group_KWKAnlage)
        Me.UltraTabPageControl14.Location = New System.Drawing.Point(-5455, -5417)
        Me.UltraTabPageControl14.Name = "UltraTabPageControl14"
        Me.UltraTabPageControl14.Size = New System.Drawing.Size(846, 205)
        '
        'Group_KWKAnlage
        '
        Me.Group_KWKAnlage.Controls.Add(Me.Label25)
        Me.Group_KWKAnlage.Controls.Add(Me.Einheit_Anlagenstromerzeugung_KWKanlage_Jahresertrag)
        Me.Group_KWKAnlage.Controls.Add(Me.Text_Anlagenstromerzeugung_KWKanlage_Jahresertrag)
        Me.Group_KWKAnlage.Controls.Add(Me.Label_Anlagenstromerzeugung_KWKanlage_Jahresertrag)
        Me.Group_KWKAnlage.Controls.Add(Me.Check_Anlagenstromerzeugung_KWKanlage_vorhanden)
        Me.Group_KWKAnlage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_KWKAnlage.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_KWKAnlage.Location = New System.Drawing.Point(0, 0)
        Me.Group_KWKAnlage.Name = "Group_KWKAnlage"
        Me.Group_KWKAnlage.Size = New System.Drawing.Size(846, 205)
        Me.Group_KWKAnlage.TabIndex = 0
        Me.Group_KWKAnlage.Text = "KWK Anlage"
        Me.Group_KWKAnlage.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label25
        '
        Me.Label25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(10, 157)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(826, 22)
        Me.Label25.TabIndex = 264
        Me.Label25.Text = "Der Wert des Jahresertrags, wird nicht automatisch ermittelt."
        '
        'Einheit_Anlagenstromerzeugung_KWKanlage_Jahresertrag
        '
        Me.Einheit_Anlagenstromerzeugung_KWKanlage_Jahresertrag.AutoSize = True
        Me.Einheit_Anlagenstromerzeugung_KWKanlage_Jahresertrag.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Enabled = False
        Me.Einheit_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Location = New System.Drawing.Point(294, 55)
        Me.Einheit_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Name = "Einheit_Anlagenstromerzeugung_KWKanlage_Jahresertrag"
        Me.Einheit_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Size = New System.Drawing.Size(47, 13)
        Me.Einheit_Anlagenstromerzeugung_KWKanlage_Jahresertrag.TabIndex = 237
        Me.Einheit_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Text = "[kWh/a]"
        '
        'Text_Anlagenstromerzeugung_KWKanlage_Jahresertrag
        '
        Me.Text_Anlagenstromerzeugung_KWKanlage_Jahresertrag.DecimalPlaces = 3
        Me.Text_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Enabled = False
        Me.Text_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Location = New System.Drawing.Point(200, 50)
        Me.Text_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.Text_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Name = "Text_Anlagenstromerzeugung_KWKanlage_Jahresertrag"
        Me.Text_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anlagenstromerzeugung_KWKanlage_Jahresertrag.TabIndex = 1
        Me.Text_Anlagenstromerzeugung_KWKanlage_Jahresertrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Anlagenstromerzeugung_KWKanlage_Jahresertrag
        '
        Me.Label_Anlagenstromerzeugung_KWKanlage_Jahresertrag.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Enabled = False
        Me.Label_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Anlagenstromerzeugung_KWKanlage_Jahresertrag.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Location = New System.Drawing.Point(49, 52)
        Me.Label_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Name = "Label_Anlagenstromerzeugung_KWKanlage_Jahresertrag"
        Me.Label_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anlagenstromerzeugung_KWKanlage_Jahresertrag.TabIndex = 236
        Me.Label_Anlagenstromerzeugung_KWKanlage_Jahresertrag.Text = "Jahresertrag"
        Me.Label_Anlagenstromerzeugung_KWKanlage_Jahresertrag.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Anlagenstromerzeugung_KWKanlage_vorhanden
        '
        Me.Check_Anlagenstromerzeugung_KWKanlage_vorhanden.AutoSize = True
        Me.Check_Anlagenstromerzeugung_KWKanlage_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anlagenstromerzeugung_KWKanlage_vorhanden.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Anlagenstromerzeugung_KWKanlage_vorhanden.Location = New System.Drawing.Point(22, 26)
        Me.Check_Anlagenstromerzeugung_KWKanlage_vorhanden.Name = "Check_Anlagenstromerzeugung_KWKanlage_vorhanden"
        Me.Check_Anlagenstromerzeugung_KWKanlage_vorhanden.Size = New System.Drawing.Size(140, 17)
        Me.Check_Anlagenstromerzeugung_KWKanlage_vorhanden.TabIndex = 0
        Me.Check_Anlagenstromerzeugung_KWKanlage_vorhanden.Text = "KWL Anlage vorhanden"
        Me.Check_Anlagenstromerzeugung_KWKanlage_vorhanden.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Group_Primaerenergiebedarf)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(868, 309)
        '
        'Group_Primaerenergiebedarf
        '
        Me.Group_Primaerenergiebedarf.Controls.Add(Me.Text_PE_Referenz)
        Me.Group_Primaerenergiebedarf.Controls.Add(Me.Label_PE_Referenz)
        Me.Group_Primaerenergiebedarf.Controls.Add(Me.Label8)
        Me.Group_Primaerenergiebedarf.Controls.Add(Me.Text_PE_Projekt)
        Me.Group_Primaerenergiebedarf.Controls.Add(Me.Label_PE_Projekt)
        Me.Group_Primaerenergiebedarf.Controls.Add(Me.Label4)
        Me.Group_Primaerenergiebedarf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Primaerenergiebedarf.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Primaerenergiebedarf.Location = New System.Drawing.Point(0, 0)
        Me.Group_Primaerenergiebedarf.Name = "Group_Primaerenergiebedarf"
        Me.Group_Primaerenergiebedarf.Size = New System.Drawing.Size(868, 309)
        Me.Group_Primaerenergiebedarf.TabIndex = 0
        Me.Group_Primaerenergiebedarf.Text = "Jahres-Primärenergiebedarf"
        Me.Group_Primaerenergiebedarf.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_PE_Referenz
        '
        Me.Text_PE_Referenz.DecimalPlaces = 1
        Me.Text_PE_Referenz.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_PE_Referenz.Location = New System.Drawing.Point(200, 50)
        Me.Text_PE_Referenz.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.Text_PE_Referenz.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_PE_Referenz.Name = "Text_PE_Referenz"
        Me.Text_PE_Referenz.Size = New System.Drawing.Size(88, 20)
        Me.Text_PE_Referenz.TabIndex = 1
        Me.Text_PE_Referenz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_PE_Referenz.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label_PE_Referenz
        '
        Me.Label_PE_Referenz.BackColor = System.Drawing.Color.Transparent
        Me.Label_PE_Referenz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_PE_Referenz.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PE_Referenz.Location = New System.Drawing.Point(22, 52)
        Me.Label_PE_Referenz.Name = "Label_PE_Referenz"
        Me.Label_PE_Referenz.Size = New System.Drawing.Size(126, 16)
        Me.Label_PE_Referenz.TabIndex = 211
        Me.Label_PE_Referenz.Text = "Referenzgebäude"
        Me.Label_PE_Referenz.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(303, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 13)
        Me.Label8.TabIndex = 212
        Me.Label8.Text = "[kWh/m²a]"
        '
        'Text_PE_Projekt
        '
        Me.Text_PE_Projekt.DecimalPlaces = 1
        Me.Text_PE_Projekt.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_PE_Projekt.Location = New System.Drawing.Point(200, 24)
        Me.Text_PE_Projekt.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.Text_PE_Projekt.Name = "Text_PE_Projekt"
        Me.Text_PE_Projekt.Size = New System.Drawing.Size(88, 20)
        Me.Text_PE_Projekt.TabIndex = 0
        Me.Text_PE_Projekt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_PE_Projekt.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label_PE_Projekt
        '
        Me.Label_PE_Projekt.BackColor = System.Drawing.Color.Transparent
        Me.Label_PE_Projekt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_PE_Projekt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PE_Projekt.Location = New System.Drawing.Point(22, 26)
        Me.Label_PE_Projekt.Name = "Label_PE_Projekt"
        Me.Label_PE_Projekt.Size = New System.Drawing.Size(126, 16)
        Me.Label_PE_Projekt.TabIndex = 208
        Me.Label_PE_Projekt.Text = "Projekt"
        Me.Label_PE_Projekt.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(303, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 209
        Me.Label4.Text = "[kWh/m²a]"
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Group_Transmissionswaermeverlust)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-5455, -5417)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(868, 309)
        '
        'Group_Transmissionswaermeverlust
        '
        Me.Group_Transmissionswaermeverlust.Controls.Add(Me.Text_HT_Referenz)
        Me.Group_Transmissionswaermeverlust.Controls.Add(Me.Label_HT_Referenz)
        Me.Group_Transmissionswaermeverlust.Controls.Add(Me.Label11)
        Me.Group_Transmissionswaermeverlust.Controls.Add(Me.Text_HT_Projekt)
        Me.Group_Transmissionswaermeverlust.Controls.Add(Me.Label_HT_Projekt)
        Me.Group_Transmissionswaermeverlust.Controls.Add(Me.Label13)
        Me.Group_Transmissionswaermeverlust.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Transmissionswaermeverlust.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Transmissionswaermeverlust.Location = New System.Drawing.Point(0, 0)
        Me.Group_Transmissionswaermeverlust.Name = "Group_Transmissionswaermeverlust"
        Me.Group_Transmissionswaermeverlust.Size = New System.Drawing.Size(868, 309)
        Me.Group_Transmissionswaermeverlust.TabIndex = 0
        Me.Group_Transmissionswaermeverlust.Text = "Transmissionswärmeverlust"
        Me.Group_Transmissionswaermeverlust.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_HT_Referenz
        '
        Me.Text_HT_Referenz.DecimalPlaces = 3
        Me.Text_HT_Referenz.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_HT_Referenz.Location = New System.Drawing.Point(200, 50)
        Me.Text_HT_Referenz.Maximum = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_HT_Referenz.Minimum = New Decimal(New Integer() {14, 0, 0, 131072})
        Me.Text_HT_Referenz.Name = "Text_HT_Referenz"
        Me.Text_HT_Referenz.Size = New System.Drawing.Size(88, 20)
        Me.Text_HT_Referenz.TabIndex = 1
        Me.Text_HT_Referenz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_HT_Referenz.Value = New Decimal(New Integer() {85, 0, 0, 131072})
        '
        'Label_HT_Referenz
        '
        Me.Label_HT_Referenz.BackColor = System.Drawing.Color.Transparent
        Me.Label_HT_Referenz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_HT_Referenz.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_HT_Referenz.Location = New System.Drawing.Point(22, 52)
        Me.Label_HT_Referenz.Name = "Label_HT_Referenz"
        Me.Label_HT_Referenz.Size = New System.Drawing.Size(126, 16)
        Me.Label_HT_Referenz.TabIndex = 217
        Me.Label_HT_Referenz.Text = "Referenzgebäude"
        Me.Label_HT_Referenz.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(303, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 13)
        Me.Label11.TabIndex = 218
        Me.Label11.Text = "[W/m²K]"
        '
        'Text_HT_Projekt
        '
        Me.Text_HT_Projekt.DecimalPlaces = 3
        Me.Text_HT_Projekt.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_HT_Projekt.Location = New System.Drawing.Point(200, 24)
        Me.Text_HT_Projekt.Maximum = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_HT_Projekt.Minimum = New Decimal(New Integer() {14, 0, 0, 131072})
        Me.Text_HT_Projekt.Name = "Text_HT_Projekt"
        Me.Text_HT_Projekt.Size = New System.Drawing.Size(88, 20)
        Me.Text_HT_Projekt.TabIndex = 0
        Me.Text_HT_Projekt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_HT_Projekt.Value = New Decimal(New Integer() {25, 0, 0, 65536})
        '
        'Label_HT_Projekt
        '
        Me.Label_HT_Projekt.BackColor = System.Drawing.Color.Transparent
        Me.Label_HT_Projekt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_HT_Projekt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_HT_Projekt.Location = New System.Drawing.Point(22, 26)
        Me.Label_HT_Projekt.Name = "Label_HT_Projekt"
        Me.Label_HT_Projekt.Size = New System.Drawing.Size(126, 16)
        Me.Label_HT_Projekt.TabIndex = 214
        Me.Label_HT_Projekt.Text = "Projekt"
        Me.Label_HT_Projekt.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(303, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 13)
        Me.Label13.TabIndex = 215
        Me.Label13.Text = "[W/m²K]"
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.Group_Einsparung)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-5455, -5417)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(868, 309)
        '
        'Group_Einsparung
        '
        Me.Group_Einsparung.Controls.Add(Me.Label_Einsparung_Neubau)
        Me.Group_Einsparung.Controls.Add(Me.Label_Einsparung_Moderniserung)
        Me.Group_Einsparung.Controls.Add(Me.Text_Einsparungen_CO2)
        Me.Group_Einsparung.Controls.Add(Me.Label_Einsparungen_CO2)
        Me.Group_Einsparung.Controls.Add(Me.Label15)
        Me.Group_Einsparung.Controls.Add(Me.Text_Einsparungen_Primaerenergie)
        Me.Group_Einsparung.Controls.Add(Me.Label_Einsparungen_Primaerenergie)
        Me.Group_Einsparung.Controls.Add(Me.Label6)
        Me.Group_Einsparung.Controls.Add(Me.Text_Einsparungen_Endenergie)
        Me.Group_Einsparung.Controls.Add(Me.Label_Einsparungen_Endenergie)
        Me.Group_Einsparung.Controls.Add(Me.Label12)
        Me.Group_Einsparung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Einsparung.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Einsparung.Location = New System.Drawing.Point(0, 0)
        Me.Group_Einsparung.Name = "Group_Einsparung"
        Me.Group_Einsparung.Size = New System.Drawing.Size(868, 309)
        Me.Group_Einsparung.TabIndex = 0
        Me.Group_Einsparung.Text = "Einsparung von Energie und CO2"
        Me.Group_Einsparung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label_Einsparung_Neubau
        '
        Me.Label_Einsparung_Neubau.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Einsparung_Neubau.BackColor = System.Drawing.Color.Transparent
        Me.Label_Einsparung_Neubau.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Einsparung_Neubau.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Einsparung_Neubau.Location = New System.Drawing.Point(21, 104)
        Me.Label_Einsparung_Neubau.Name = "Label_Einsparung_Neubau"
        Me.Label_Einsparung_Neubau.Size = New System.Drawing.Size(825, 52)
        Me.Label_Einsparung_Neubau.TabIndex = 224
        Me.Label_Einsparung_Neubau.Text = "Tragen Sie hier bitte bei einem Neubau die Differenzwerte zwischen dem 0,75-fache" & _
    "n Wert des Referenzgebäude nach GEG Anlage 1 und dem Wert für das Effizienzhaus " & _
    "ein."
        '
        'Label_Einsparung_Moderniserung
        '
        Me.Label_Einsparung_Moderniserung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Einsparung_Moderniserung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Einsparung_Moderniserung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Einsparung_Moderniserung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Einsparung_Moderniserung.Location = New System.Drawing.Point(22, 104)
        Me.Label_Einsparung_Moderniserung.Name = "Label_Einsparung_Moderniserung"
        Me.Label_Einsparung_Moderniserung.Size = New System.Drawing.Size(825, 52)
        Me.Label_Einsparung_Moderniserung.TabIndex = 223
        Me.Label_Einsparung_Moderniserung.Text = "Tragen Sie hier bitte bei einer Modernisierung die Differenzwerte zwischen Urspru" & _
    "ng und Modernisierung ein. Dazu ist eine weitere Berechnung des Ursprungszustand" & _
    "es notwendig."
        '
        'Text_Einsparungen_CO2
        '
        Me.Text_Einsparungen_CO2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Einsparungen_CO2.Location = New System.Drawing.Point(200, 76)
        Me.Text_Einsparungen_CO2.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.Text_Einsparungen_CO2.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.Text_Einsparungen_CO2.Name = "Text_Einsparungen_CO2"
        Me.Text_Einsparungen_CO2.Size = New System.Drawing.Size(88, 20)
        Me.Text_Einsparungen_CO2.TabIndex = 2
        Me.Text_Einsparungen_CO2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Einsparungen_CO2.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label_Einsparungen_CO2
        '
        Me.Label_Einsparungen_CO2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Einsparungen_CO2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Einsparungen_CO2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Einsparungen_CO2.Location = New System.Drawing.Point(22, 78)
        Me.Label_Einsparungen_CO2.Name = "Label_Einsparungen_CO2"
        Me.Label_Einsparungen_CO2.Size = New System.Drawing.Size(126, 16)
        Me.Label_Einsparungen_CO2.TabIndex = 220
        Me.Label_Einsparungen_CO2.Text = "CO2"
        Me.Label_Einsparungen_CO2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(303, 81)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(36, 13)
        Me.Label15.TabIndex = 221
        Me.Label15.Text = "[kg/a]"
        '
        'Text_Einsparungen_Primaerenergie
        '
        Me.Text_Einsparungen_Primaerenergie.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Einsparungen_Primaerenergie.Location = New System.Drawing.Point(200, 50)
        Me.Text_Einsparungen_Primaerenergie.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.Text_Einsparungen_Primaerenergie.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.Text_Einsparungen_Primaerenergie.Name = "Text_Einsparungen_Primaerenergie"
        Me.Text_Einsparungen_Primaerenergie.Size = New System.Drawing.Size(88, 20)
        Me.Text_Einsparungen_Primaerenergie.TabIndex = 1
        Me.Text_Einsparungen_Primaerenergie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Einsparungen_Primaerenergie.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label_Einsparungen_Primaerenergie
        '
        Me.Label_Einsparungen_Primaerenergie.BackColor = System.Drawing.Color.Transparent
        Me.Label_Einsparungen_Primaerenergie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Einsparungen_Primaerenergie.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Einsparungen_Primaerenergie.Location = New System.Drawing.Point(22, 52)
        Me.Label_Einsparungen_Primaerenergie.Name = "Label_Einsparungen_Primaerenergie"
        Me.Label_Einsparungen_Primaerenergie.Size = New System.Drawing.Size(126, 16)
        Me.Label_Einsparungen_Primaerenergie.TabIndex = 217
        Me.Label_Einsparungen_Primaerenergie.Text = "Primärenergiebedarf"
        Me.Label_Einsparungen_Primaerenergie.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(303, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 218
        Me.Label6.Text = "[kWh/a]"
        '
        'Text_Einsparungen_Endenergie
        '
        Me.Text_Einsparungen_Endenergie.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Einsparungen_Endenergie.Location = New System.Drawing.Point(200, 24)
        Me.Text_Einsparungen_Endenergie.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.Text_Einsparungen_Endenergie.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.Text_Einsparungen_Endenergie.Name = "Text_Einsparungen_Endenergie"
        Me.Text_Einsparungen_Endenergie.Size = New System.Drawing.Size(88, 20)
        Me.Text_Einsparungen_Endenergie.TabIndex = 0
        Me.Text_Einsparungen_Endenergie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Einsparungen_Endenergie.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label_Einsparungen_Endenergie
        '
        Me.Label_Einsparungen_Endenergie.BackColor = System.Drawing.Color.Transparent
        Me.Label_Einsparungen_Endenergie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Einsparungen_Endenergie.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Einsparungen_Endenergie.Location = New System.Drawing.Point(22, 26)
        Me.Label_Einsparungen_Endenergie.Name = "Label_Einsparungen_Endenergie"
        Me.Label_Einsparungen_Endenergie.Size = New System.Drawing.Size(126, 16)
        Me.Label_Einsparungen_Endenergie.TabIndex = 214
        Me.Label_Einsparungen_Endenergie.Text = "Endenergiebedarf"
        Me.Label_Einsparungen_Endenergie.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(303, 29)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 13)
        Me.Label12.TabIndex = 215
        Me.Label12.Text = "[kWh/a]"
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.Group_Waermebruecken)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-5455, -5417)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(868, 309)
        '
        'Group_Waermebruecken
        '
        Me.Group_Waermebruecken.Controls.Add(Me.Einheit_Waermebrueckenansatz_Differenzierterwert)
        Me.Group_Waermebruecken.Controls.Add(Me.Text_Waermebrueckenansatz_Differenzierterwert)
        Me.Group_Waermebruecken.Controls.Add(Me.Label_Waermebrueckenansatz_Differenzierterwert)
        Me.Group_Waermebruecken.Controls.Add(Me.Label_Waermebrueckenansatz_Pauschalerwert)
        Me.Group_Waermebruecken.Controls.Add(Me.Combo_Waermebrueckenansatz_Pauschalerwert)
        Me.Group_Waermebruecken.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Waermebruecken.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Waermebruecken.Location = New System.Drawing.Point(0, 0)
        Me.Group_Waermebruecken.Name = "Group_Waermebruecken"
        Me.Group_Waermebruecken.Size = New System.Drawing.Size(868, 309)
        Me.Group_Waermebruecken.TabIndex = 1
        Me.Group_Waermebruecken.Text = "Wärmebrücken"
        Me.Group_Waermebruecken.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Einheit_Waermebrueckenansatz_Differenzierterwert
        '
        Me.Einheit_Waermebrueckenansatz_Differenzierterwert.AutoSize = True
        Me.Einheit_Waermebrueckenansatz_Differenzierterwert.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Waermebrueckenansatz_Differenzierterwert.Location = New System.Drawing.Point(294, 56)
        Me.Einheit_Waermebrueckenansatz_Differenzierterwert.Name = "Einheit_Waermebrueckenansatz_Differenzierterwert"
        Me.Einheit_Waermebrueckenansatz_Differenzierterwert.Size = New System.Drawing.Size(47, 13)
        Me.Einheit_Waermebrueckenansatz_Differenzierterwert.TabIndex = 222
        Me.Einheit_Waermebrueckenansatz_Differenzierterwert.Text = "[W/m²K]"
        '
        'Text_Waermebrueckenansatz_Differenzierterwert
        '
        Me.Text_Waermebrueckenansatz_Differenzierterwert.DecimalPlaces = 3
        Me.Text_Waermebrueckenansatz_Differenzierterwert.Enabled = False
        Me.Text_Waermebrueckenansatz_Differenzierterwert.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Waermebrueckenansatz_Differenzierterwert.Location = New System.Drawing.Point(200, 51)
        Me.Text_Waermebrueckenansatz_Differenzierterwert.Maximum = New Decimal(New Integer() {15, 0, 0, 131072})
        Me.Text_Waermebrueckenansatz_Differenzierterwert.Minimum = New Decimal(New Integer() {5, 0, 0, -2147352576})
        Me.Text_Waermebrueckenansatz_Differenzierterwert.Name = "Text_Waermebrueckenansatz_Differenzierterwert"
        Me.Text_Waermebrueckenansatz_Differenzierterwert.Size = New System.Drawing.Size(88, 20)
        Me.Text_Waermebrueckenansatz_Differenzierterwert.TabIndex = 1
        Me.Text_Waermebrueckenansatz_Differenzierterwert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Waermebrueckenansatz_Differenzierterwert
        '
        Me.Label_Waermebrueckenansatz_Differenzierterwert.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermebrueckenansatz_Differenzierterwert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Waermebrueckenansatz_Differenzierterwert.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Waermebrueckenansatz_Differenzierterwert.Location = New System.Drawing.Point(22, 53)
        Me.Label_Waermebrueckenansatz_Differenzierterwert.Name = "Label_Waermebrueckenansatz_Differenzierterwert"
        Me.Label_Waermebrueckenansatz_Differenzierterwert.Size = New System.Drawing.Size(126, 16)
        Me.Label_Waermebrueckenansatz_Differenzierterwert.TabIndex = 181
        Me.Label_Waermebrueckenansatz_Differenzierterwert.Text = "Wärmebrückenzuschlag"
        Me.Label_Waermebrueckenansatz_Differenzierterwert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Waermebrueckenansatz_Pauschalerwert
        '
        Me.Label_Waermebrueckenansatz_Pauschalerwert.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermebrueckenansatz_Pauschalerwert.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Waermebrueckenansatz_Pauschalerwert.Location = New System.Drawing.Point(22, 26)
        Me.Label_Waermebrueckenansatz_Pauschalerwert.Name = "Label_Waermebrueckenansatz_Pauschalerwert"
        Me.Label_Waermebrueckenansatz_Pauschalerwert.Size = New System.Drawing.Size(123, 16)
        Me.Label_Waermebrueckenansatz_Pauschalerwert.TabIndex = 179
        Me.Label_Waermebrueckenansatz_Pauschalerwert.Text = "Auswahl Wärmebrücken"
        Me.Label_Waermebrueckenansatz_Pauschalerwert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Waermebrueckenansatz_Pauschalerwert
        '
        Me.Combo_Waermebrueckenansatz_Pauschalerwert.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Waermebrueckenansatz_Pauschalerwert.FormattingEnabled = True
        Me.Combo_Waermebrueckenansatz_Pauschalerwert.Location = New System.Drawing.Point(200, 24)
        Me.Combo_Waermebrueckenansatz_Pauschalerwert.Name = "Combo_Waermebrueckenansatz_Pauschalerwert"
        Me.Combo_Waermebrueckenansatz_Pauschalerwert.Size = New System.Drawing.Size(223, 21)
        Me.Combo_Waermebrueckenansatz_Pauschalerwert.TabIndex = 0
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.Group_Solarthermische_Anlagen)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-5455, -5417)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(868, 309)
        '
        'Group_Solarthermische_Anlagen
        '
        Me.Group_Solarthermische_Anlagen.Controls.Add(Me.Label_Solarthermischeanlage_Heizkreistemperatur)
        Me.Group_Solarthermische_Anlagen.Controls.Add(Me.Combo_Solarthermischeanlage_Heizkreistemperatur)
        Me.Group_Solarthermische_Anlagen.Controls.Add(Me.Einheit_Solarthermischeanlage_Waermeabgabe)
        Me.Group_Solarthermische_Anlagen.Controls.Add(Me.Text_Solarthermischeanlage_Waermeabgabe)
        Me.Group_Solarthermische_Anlagen.Controls.Add(Me.Label_Solarthermischeanlage_Waermeabgabe)
        Me.Group_Solarthermische_Anlagen.Controls.Add(Me.Einheit_Solarthermischeanlage_Kollektoren_Kollektorengroesse)
        Me.Group_Solarthermische_Anlagen.Controls.Add(Me.Text_Solarthermischeanlage_Kollektoren_Kollektorengroesse)
        Me.Group_Solarthermische_Anlagen.Controls.Add(Me.Label_Solarthermischeanlage_Kollektoren_Kollektorengroesse)
        Me.Group_Solarthermische_Anlagen.Controls.Add(Me.Label_Solarthermischeanlage_Kollektoren_Kollektorenart)
        Me.Group_Solarthermische_Anlagen.Controls.Add(Me.Combo_Solarthermischeanlage_Kollektoren_Kollektorenart)
        Me.Group_Solarthermische_Anlagen.Controls.Add(Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_Simulation)
        Me.Group_Solarthermische_Anlagen.Controls.Add(Me.Einheit_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil)
        Me.Group_Solarthermische_Anlagen.Controls.Add(Me.Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil)
        Me.Group_Solarthermische_Anlagen.Controls.Add(Me.Label_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil)
        Me.Group_Solarthermische_Anlagen.Controls.Add(Me.Einheit_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil)
        Me.Group_Solarthermische_Anlagen.Controls.Add(Me.Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil)
        Me.Group_Solarthermische_Anlagen.Controls.Add(Me.Label_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil)
        Me.Group_Solarthermische_Anlagen.Controls.Add(Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden)
        Me.Group_Solarthermische_Anlagen.Controls.Add(Me.Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden)
        Me.Group_Solarthermische_Anlagen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Solarthermische_Anlagen.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Solarthermische_Anlagen.Location = New System.Drawing.Point(0, 0)
        Me.Group_Solarthermische_Anlagen.Name = "Group_Solarthermische_Anlagen"
        Me.Group_Solarthermische_Anlagen.Size = New System.Drawing.Size(868, 309)
        Me.Group_Solarthermische_Anlagen.TabIndex = 1
        Me.Group_Solarthermische_Anlagen.Text = "Solarthermische Anlagen"
        Me.Group_Solarthermische_Anlagen.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label_Solarthermischeanlage_Heizkreistemperatur
        '
        Me.Label_Solarthermischeanlage_Heizkreistemperatur.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solarthermischeanlage_Heizkreistemperatur.Enabled = False
        Me.Label_Solarthermischeanlage_Heizkreistemperatur.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Solarthermischeanlage_Heizkreistemperatur.Location = New System.Drawing.Point(22, 252)
        Me.Label_Solarthermischeanlage_Heizkreistemperatur.Name = "Label_Solarthermischeanlage_Heizkreistemperatur"
        Me.Label_Solarthermischeanlage_Heizkreistemperatur.Size = New System.Drawing.Size(123, 16)
        Me.Label_Solarthermischeanlage_Heizkreistemperatur.TabIndex = 239
        Me.Label_Solarthermischeanlage_Heizkreistemperatur.Text = "Heizkreistemperatur"
        Me.Label_Solarthermischeanlage_Heizkreistemperatur.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Solarthermischeanlage_Heizkreistemperatur
        '
        Me.Combo_Solarthermischeanlage_Heizkreistemperatur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Solarthermischeanlage_Heizkreistemperatur.Enabled = False
        Me.Combo_Solarthermischeanlage_Heizkreistemperatur.FormattingEnabled = True
        Me.Combo_Solarthermischeanlage_Heizkreistemperatur.Location = New System.Drawing.Point(200, 250)
        Me.Combo_Solarthermischeanlage_Heizkreistemperatur.Name = "Combo_Solarthermischeanlage_Heizkreistemperatur"
        Me.Combo_Solarthermischeanlage_Heizkreistemperatur.Size = New System.Drawing.Size(290, 21)
        Me.Combo_Solarthermischeanlage_Heizkreistemperatur.TabIndex = 8
        '
        'Einheit_Solarthermischeanlage_Waermeabgabe
        '
        Me.Einheit_Solarthermischeanlage_Waermeabgabe.AutoSize = True
        Me.Einheit_Solarthermischeanlage_Waermeabgabe.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Solarthermischeanlage_Waermeabgabe.Enabled = False
        Me.Einheit_Solarthermischeanlage_Waermeabgabe.Location = New System.Drawing.Point(294, 177)
        Me.Einheit_Solarthermischeanlage_Waermeabgabe.Name = "Einheit_Solarthermischeanlage_Waermeabgabe"
        Me.Einheit_Solarthermischeanlage_Waermeabgabe.Size = New System.Drawing.Size(16, 13)
        Me.Einheit_Solarthermischeanlage_Waermeabgabe.TabIndex = 237
        Me.Einheit_Solarthermischeanlage_Waermeabgabe.Text = "[-]"
        '
        'Text_Solarthermischeanlage_Waermeabgabe
        '
        Me.Text_Solarthermischeanlage_Waermeabgabe.Enabled = False
        Me.Text_Solarthermischeanlage_Waermeabgabe.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Solarthermischeanlage_Waermeabgabe.Location = New System.Drawing.Point(200, 171)
        Me.Text_Solarthermischeanlage_Waermeabgabe.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.Text_Solarthermischeanlage_Waermeabgabe.Name = "Text_Solarthermischeanlage_Waermeabgabe"
        Me.Text_Solarthermischeanlage_Waermeabgabe.Size = New System.Drawing.Size(88, 20)
        Me.Text_Solarthermischeanlage_Waermeabgabe.TabIndex = 5
        Me.Text_Solarthermischeanlage_Waermeabgabe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Solarthermischeanlage_Waermeabgabe
        '
        Me.Label_Solarthermischeanlage_Waermeabgabe.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solarthermischeanlage_Waermeabgabe.Enabled = False
        Me.Label_Solarthermischeanlage_Waermeabgabe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Solarthermischeanlage_Waermeabgabe.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Solarthermischeanlage_Waermeabgabe.Location = New System.Drawing.Point(22, 173)
        Me.Label_Solarthermischeanlage_Waermeabgabe.Name = "Label_Solarthermischeanlage_Waermeabgabe"
        Me.Label_Solarthermischeanlage_Waermeabgabe.Size = New System.Drawing.Size(169, 16)
        Me.Label_Solarthermischeanlage_Waermeabgabe.TabIndex = 236
        Me.Label_Solarthermischeanlage_Waermeabgabe.Text = "Erzeugernutzwärmeabgabe"
        Me.Label_Solarthermischeanlage_Waermeabgabe.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_Solarthermischeanlage_Kollektoren_Kollektorengroesse
        '
        Me.Einheit_Solarthermischeanlage_Kollektoren_Kollektorengroesse.AutoSize = True
        Me.Einheit_Solarthermischeanlage_Kollektoren_Kollektorengroesse.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Enabled = False
        Me.Einheit_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Location = New System.Drawing.Point(294, 229)
        Me.Einheit_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Name = "Einheit_Solarthermischeanlage_Kollektoren_Kollektorengroesse"
        Me.Einheit_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Size = New System.Drawing.Size(24, 13)
        Me.Einheit_Solarthermischeanlage_Kollektoren_Kollektorengroesse.TabIndex = 234
        Me.Einheit_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Text = "[m²]"
        '
        'Text_Solarthermischeanlage_Kollektoren_Kollektorengroesse
        '
        Me.Text_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Enabled = False
        Me.Text_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Location = New System.Drawing.Point(200, 224)
        Me.Text_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.Text_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Name = "Text_Solarthermischeanlage_Kollektoren_Kollektorengroesse"
        Me.Text_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Size = New System.Drawing.Size(88, 20)
        Me.Text_Solarthermischeanlage_Kollektoren_Kollektorengroesse.TabIndex = 7
        Me.Text_Solarthermischeanlage_Kollektoren_Kollektorengroesse.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Solarthermischeanlage_Kollektoren_Kollektorengroesse
        '
        Me.Label_Solarthermischeanlage_Kollektoren_Kollektorengroesse.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Enabled = False
        Me.Label_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Solarthermischeanlage_Kollektoren_Kollektorengroesse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Location = New System.Drawing.Point(22, 226)
        Me.Label_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Name = "Label_Solarthermischeanlage_Kollektoren_Kollektorengroesse"
        Me.Label_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Size = New System.Drawing.Size(126, 16)
        Me.Label_Solarthermischeanlage_Kollektoren_Kollektorengroesse.TabIndex = 233
        Me.Label_Solarthermischeanlage_Kollektoren_Kollektorengroesse.Text = "Kollektorfläche"
        Me.Label_Solarthermischeanlage_Kollektoren_Kollektorengroesse.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Solarthermischeanlage_Kollektoren_Kollektorenart
        '
        Me.Label_Solarthermischeanlage_Kollektoren_Kollektorenart.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solarthermischeanlage_Kollektoren_Kollektorenart.Enabled = False
        Me.Label_Solarthermischeanlage_Kollektoren_Kollektorenart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Solarthermischeanlage_Kollektoren_Kollektorenart.Location = New System.Drawing.Point(22, 199)
        Me.Label_Solarthermischeanlage_Kollektoren_Kollektorenart.Name = "Label_Solarthermischeanlage_Kollektoren_Kollektorenart"
        Me.Label_Solarthermischeanlage_Kollektoren_Kollektorenart.Size = New System.Drawing.Size(123, 16)
        Me.Label_Solarthermischeanlage_Kollektoren_Kollektorenart.TabIndex = 231
        Me.Label_Solarthermischeanlage_Kollektoren_Kollektorenart.Text = "Kollektorart"
        Me.Label_Solarthermischeanlage_Kollektoren_Kollektorenart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Solarthermischeanlage_Kollektoren_Kollektorenart
        '
        Me.Combo_Solarthermischeanlage_Kollektoren_Kollektorenart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Solarthermischeanlage_Kollektoren_Kollektorenart.Enabled = False
        Me.Combo_Solarthermischeanlage_Kollektoren_Kollektorenart.FormattingEnabled = True
        Me.Combo_Solarthermischeanlage_Kollektoren_Kollektorenart.Location = New System.Drawing.Point(200, 197)
        Me.Combo_Solarthermischeanlage_Kollektoren_Kollektorenart.Name = "Combo_Solarthermischeanlage_Kollektoren_Kollektorenart"
        Me.Combo_Solarthermischeanlage_Kollektoren_Kollektorenart.Size = New System.Drawing.Size(290, 21)
        Me.Combo_Solarthermischeanlage_Kollektoren_Kollektorenart.TabIndex = 6
        '
        'Check_Solarthermischeanlage_Heizungsunterstuetzung_Simulation
        '
        Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_Simulation.AutoSize = True
        Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_Simulation.BackColor = System.Drawing.Color.Transparent
        Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_Simulation.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_Simulation.Enabled = False
        Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_Simulation.Location = New System.Drawing.Point(22, 142)
        Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_Simulation.Name = "Check_Solarthermischeanlage_Heizungsunterstuetzung_Simulation"
        Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_Simulation.Size = New System.Drawing.Size(169, 17)
        Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_Simulation.TabIndex = 4
        Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_Simulation.Text = "Simulation wurde durchgeführt"
        Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_Simulation.UseVisualStyleBackColor = False
        '
        'Einheit_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil
        '
        Me.Einheit_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.AutoSize = True
        Me.Einheit_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Enabled = False
        Me.Einheit_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Location = New System.Drawing.Point(294, 116)
        Me.Einheit_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Name = "Einheit_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil"
        Me.Einheit_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Size = New System.Drawing.Size(16, 13)
        Me.Einheit_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.TabIndex = 228
        Me.Einheit_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Text = "[-]"
        '
        'Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil
        '
        Me.Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.DecimalPlaces = 3
        Me.Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Enabled = False
        Me.Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Location = New System.Drawing.Point(200, 112)
        Me.Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Name = "Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil"
        Me.Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Size = New System.Drawing.Size(88, 20)
        Me.Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.TabIndex = 3
        Me.Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil
        '
        Me.Label_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Enabled = False
        Me.Label_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Location = New System.Drawing.Point(49, 113)
        Me.Label_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Name = "Label_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil"
        Me.Label_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Size = New System.Drawing.Size(126, 16)
        Me.Label_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.TabIndex = 227
        Me.Label_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.Text = "Deckungsanteil"
        Me.Label_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil
        '
        Me.Einheit_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.AutoSize = True
        Me.Einheit_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Enabled = False
        Me.Einheit_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Location = New System.Drawing.Point(294, 56)
        Me.Einheit_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Name = "Einheit_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil"
        Me.Einheit_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Size = New System.Drawing.Size(16, 13)
        Me.Einheit_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.TabIndex = 225
        Me.Einheit_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Text = "[-]"
        '
        'Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil
        '
        Me.Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.DecimalPlaces = 3
        Me.Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Enabled = False
        Me.Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Location = New System.Drawing.Point(200, 51)
        Me.Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Name = "Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil"
        Me.Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Size = New System.Drawing.Size(88, 20)
        Me.Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.TabIndex = 1
        Me.Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil
        '
        Me.Label_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Enabled = False
        Me.Label_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Location = New System.Drawing.Point(49, 53)
        Me.Label_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Name = "Label_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil"
        Me.Label_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Size = New System.Drawing.Size(126, 16)
        Me.Label_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.TabIndex = 224
        Me.Label_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.Text = "Deckungsanteil"
        Me.Label_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden
        '
        Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.AutoSize = True
        Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.Location = New System.Drawing.Point(22, 86)
        Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.Name = "Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden"
        Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.Size = New System.Drawing.Size(298, 17)
        Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.TabIndex = 2
        Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.Text = "Solarthermischeanlage Heizungsunterstützung vorhanden"
        Me.Check_Solarthermischeanlage_Heizungsunterstuetzung_vorhanden.UseVisualStyleBackColor = False
        '
        'Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden
        '
        Me.Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.AutoSize = True
        Me.Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.Location = New System.Drawing.Point(22, 26)
        Me.Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.Name = "Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden"
        Me.Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.Size = New System.Drawing.Size(291, 17)
        Me.Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.TabIndex = 0
        Me.Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.Text = "Solarthermischeanlage Trinkwasserbereitung vorhanden"
        Me.Check_Solarthermischeanlage_Trinkwasserbereitung_vorhanden.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.Group_Anlage_Stromerzeugung)
        Me.UltraTabPageControl9.Controls.Add(Me.TabControl3)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-5455, -5417)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(868, 309)
        '
        'Group_Anlage_Stromerzeugung
        '
        Me.Group_Anlage_Stromerzeugung.Controls.Add(Me.Label21)
        Me.Group_Anlage_Stromerzeugung.Controls.Add(Me.Einheit_Anlagenstromerzeugung_Stromspeicherkapazitaet)
        Me.Group_Anlage_Stromerzeugung.Controls.Add(Me.Text_Anlagenstromerzeugung_Stromspeicherkapazitaet)
        Me.Group_Anlage_Stromerzeugung.Controls.Add(Me.Label_Anlagenstromerzeugung_Stromspeicherkapazitaet)
        Me.Group_Anlage_Stromerzeugung.Dock = System.Windows.Forms.DockStyle.Top
        Me.Group_Anlage_Stromerzeugung.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Anlage_Stromerzeugung.Location = New System.Drawing.Point(0, 0)
        Me.Group_Anlage_Stromerzeugung.Name = "Group_Anlage_Stromerzeugung"
        Me.Group_Anlage_Stromerzeugung.Size = New System.Drawing.Size(868, 55)
        Me.Group_Anlage_Stromerzeugung.TabIndex = 9
        Me.Group_Anlage_Stromerzeugung.Text = "Anlage zur Stromerzeugung"
        Me.Group_Anlage_Stromerzeugung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Enabled = False
        Me.Label21.Location = New System.Drawing.Point(343, 31)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(239, 13)
        Me.Label21.TabIndex = 239
        Me.Label21.Text = "Nutzbare Speicherkapauzität des Stromspeichers"
        '
        'Einheit_Anlagenstromerzeugung_Stromspeicherkapazitaet
        '
        Me.Einheit_Anlagenstromerzeugung_Stromspeicherkapazitaet.AutoSize = True
        Me.Einheit_Anlagenstromerzeugung_Stromspeicherkapazitaet.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Anlagenstromerzeugung_Stromspeicherkapazitaet.Enabled = False
        Me.Einheit_Anlagenstromerzeugung_Stromspeicherkapazitaet.Location = New System.Drawing.Point(294, 31)
        Me.Einheit_Anlagenstromerzeugung_Stromspeicherkapazitaet.Name = "Einheit_Anlagenstromerzeugung_Stromspeicherkapazitaet"
        Me.Einheit_Anlagenstromerzeugung_Stromspeicherkapazitaet.Size = New System.Drawing.Size(36, 13)
        Me.Einheit_Anlagenstromerzeugung_Stromspeicherkapazitaet.TabIndex = 238
        Me.Einheit_Anlagenstromerzeugung_Stromspeicherkapazitaet.Text = "[kWh]"
        '
        'Text_Anlagenstromerzeugung_Stromspeicherkapazitaet
        '
        Me.Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.DecimalPlaces = 1
        Me.Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Enabled = False
        Me.Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Location = New System.Drawing.Point(200, 26)
        Me.Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Name = "Text_Anlagenstromerzeugung_Stromspeicherkapazitaet"
        Me.Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.TabIndex = 0
        Me.Text_Anlagenstromerzeugung_Stromspeicherkapazitaet.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Anlagenstromerzeugung_Stromspeicherkapazitaet
        '
        Me.Label_Anlagenstromerzeugung_Stromspeicherkapazitaet.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlagenstromerzeugung_Stromspeicherkapazitaet.Enabled = False
        Me.Label_Anlagenstromerzeugung_Stromspeicherkapazitaet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Anlagenstromerzeugung_Stromspeicherkapazitaet.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anlagenstromerzeugung_Stromspeicherkapazitaet.Location = New System.Drawing.Point(22, 28)
        Me.Label_Anlagenstromerzeugung_Stromspeicherkapazitaet.Name = "Label_Anlagenstromerzeugung_Stromspeicherkapazitaet"
        Me.Label_Anlagenstromerzeugung_Stromspeicherkapazitaet.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anlagenstromerzeugung_Stromspeicherkapazitaet.TabIndex = 237
        Me.Label_Anlagenstromerzeugung_Stromspeicherkapazitaet.Text = "Stromspeicherkapazität"
        Me.Label_Anlagenstromerzeugung_Stromspeicherkapazitaet.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.TabControl3.Controls.Add(Me.UltraTabPageControl12)
        Me.TabControl3.Controls.Add(Me.UltraTabPageControl13)
        Me.TabControl3.Controls.Add(Me.UltraTabPageControl14)
        Me.TabControl3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TabControl3.Location = New System.Drawing.Point(0, 61)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SharedControlsPage = Me.UltraTabSharedControlsPage3
        Me.TabControl3.Size = New System.Drawing.Size(868, 248)
        Me.TabControl3.TabIndex = 8
        Me.TabControl3.TabPageMargins.Bottom = 10
        Me.TabControl3.TabPageMargins.Left = 10
        Me.TabControl3.TabPageMargins.Right = 10
        Me.TabControl3.TabPageMargins.Top = 10
        UltraTab12.TabPage = Me.UltraTabPageControl12
        UltraTab12.Text = "Photovoltaik"
        UltraTab13.TabPage = Me.UltraTabPageControl13
        UltraTab13.Text = "Windkraft"
        UltraTab14.TabPage = Me.UltraTabPageControl14
        UltraTab14.Text = "KWK Anlage"
        Me.TabControl3.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab12, UltraTab13, UltraTab14})
        Me.TabControl3.TabStop = False
        Me.TabControl3.ViewStyle = CType(4, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(846, 205)
        '
        'UltraTabPageControl10
        '
        Me.UltraTabPageControl10.Controls.Add(Me.Group_Erneuerbare_Energien)
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(-5455, -5417)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(868, 309)
        '
        'Group_Erneuerbare_Energien
        '
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Hinweis_EEdeckungsanteile_Fernwaerme)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Hinweis_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Hinweis_EEdeckungsanteile_Verfeuerungfesterbiomasse)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Hinweis_EEdeckungsanteile_Abwaermeabwasser)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Hinweis_EEdeckungsanteile_Umweltwaerme)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Hinweis_EEdeckungsanteile_Geothermie)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Hinweis_EEdeckungsanteile_Eigenerzeugungstrom)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Hinweis_EEdeckungsanteile_Solarthermie)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Einheit_EEdeckungsanteile_Fernwaerme)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Text_EEdeckungsanteile_Fernwaerme)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Label_EEdeckungsanteile_Fernwaerme)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Einheit_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Text_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Label_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Einheit_EEdeckungsanteile_Verfeuerungfesterbiomasse)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Text_EEdeckungsanteile_Verfeuerungfesterbiomasse)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Label_EEdeckungsanteile_Verfeuerungfesterbiomasse)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Einheit_EEdeckungsanteile_Abwaermeabwasser)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Text_EEdeckungsanteile_Abwaermeabwasser)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Label_EEdeckungsanteile_Abwaermeabwasser)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Einheit_EEdeckungsanteile_Umweltwaerme)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Text_EEdeckungsanteile_Umweltwaerme)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Label_EEdeckungsanteile_Umweltwaerme)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Einheit_EEdeckungsanteile_Geothermie)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Text_EEdeckungsanteile_Geothermie)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Label_EEdeckungsanteile_Geothermie)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Einheit__EEdeckungsanteile_Eigenerzeugungstrom)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Text_EEdeckungsanteile_Eigenerzeugungstrom)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Label_EEdeckungsanteile_Eigenerzeugungstrom)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Einheit_EEdeckungsanteile_Solarthermie)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Text_EEdeckungsanteile_Solarthermie)
        Me.Group_Erneuerbare_Energien.Controls.Add(Me.Label_EEdeckungsanteile_Solarthermie)
        Me.Group_Erneuerbare_Energien.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Erneuerbare_Energien.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Erneuerbare_Energien.Location = New System.Drawing.Point(0, 0)
        Me.Group_Erneuerbare_Energien.Name = "Group_Erneuerbare_Energien"
        Me.Group_Erneuerbare_Energien.Size = New System.Drawing.Size(868, 309)
        Me.Group_Erneuerbare_Energien.TabIndex = 1
        Me.Group_Erneuerbare_Energien.Text = "Nutzung von Erneuerbaren Energien"
        Me.Group_Erneuerbare_Energien.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Hinweis_EEdeckungsanteile_Fernwaerme
        '
        Me.Hinweis_EEdeckungsanteile_Fernwaerme.AutoSize = True
        Me.Hinweis_EEdeckungsanteile_Fernwaerme.BackColor = System.Drawing.Color.Transparent
        Me.Hinweis_EEdeckungsanteile_Fernwaerme.Location = New System.Drawing.Point(321, 211)
        Me.Hinweis_EEdeckungsanteile_Fernwaerme.Name = "Hinweis_EEdeckungsanteile_Fernwaerme"
        Me.Hinweis_EEdeckungsanteile_Fernwaerme.Size = New System.Drawing.Size(201, 13)
        Me.Hinweis_EEdeckungsanteile_Fernwaerme.TabIndex = 261
        Me.Hinweis_EEdeckungsanteile_Fernwaerme.Text = "Anschluss an Wärme- oder Gebäudenetz"
        '
        'Hinweis_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse
        '
        Me.Hinweis_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.AutoSize = True
        Me.Hinweis_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.BackColor = System.Drawing.Color.Transparent
        Me.Hinweis_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Location = New System.Drawing.Point(321, 185)
        Me.Hinweis_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Name = "Hinweis_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse"
        Me.Hinweis_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Size = New System.Drawing.Size(191, 13)
        Me.Hinweis_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.TabIndex = 260
        Me.Hinweis_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Text = "Verfeuerung von gasförmiger Biomasse"
        '
        'Hinweis_EEdeckungsanteile_Verfeuerungfesterbiomasse
        '
        Me.Hinweis_EEdeckungsanteile_Verfeuerungfesterbiomasse.AutoSize = True
        Me.Hinweis_EEdeckungsanteile_Verfeuerungfesterbiomasse.BackColor = System.Drawing.Color.Transparent
        Me.Hinweis_EEdeckungsanteile_Verfeuerungfesterbiomasse.Location = New System.Drawing.Point(321, 159)
        Me.Hinweis_EEdeckungsanteile_Verfeuerungfesterbiomasse.Name = "Hinweis_EEdeckungsanteile_Verfeuerungfesterbiomasse"
        Me.Hinweis_EEdeckungsanteile_Verfeuerungfesterbiomasse.Size = New System.Drawing.Size(163, 13)
        Me.Hinweis_EEdeckungsanteile_Verfeuerungfesterbiomasse.TabIndex = 259
        Me.Hinweis_EEdeckungsanteile_Verfeuerungfesterbiomasse.Text = "Verfeuerung von fester Biomasse"
        '
        'Hinweis_EEdeckungsanteile_Abwaermeabwasser
        '
        Me.Hinweis_EEdeckungsanteile_Abwaermeabwasser.AutoSize = True
        Me.Hinweis_EEdeckungsanteile_Abwaermeabwasser.BackColor = System.Drawing.Color.Transparent
        Me.Hinweis_EEdeckungsanteile_Abwaermeabwasser.Location = New System.Drawing.Point(321, 133)
        Me.Hinweis_EEdeckungsanteile_Abwaermeabwasser.Name = "Hinweis_EEdeckungsanteile_Abwaermeabwasser"
        Me.Hinweis_EEdeckungsanteile_Abwaermeabwasser.Size = New System.Drawing.Size(216, 13)
        Me.Hinweis_EEdeckungsanteile_Abwaermeabwasser.TabIndex = 258
        Me.Hinweis_EEdeckungsanteile_Abwaermeabwasser.Text = "Nutzung von Abwärme mittels Wärmepumpe"
        '
        'Hinweis_EEdeckungsanteile_Umweltwaerme
        '
        Me.Hinweis_EEdeckungsanteile_Umweltwaerme.AutoSize = True
        Me.Hinweis_EEdeckungsanteile_Umweltwaerme.BackColor = System.Drawing.Color.Transparent
        Me.Hinweis_EEdeckungsanteile_Umweltwaerme.Location = New System.Drawing.Point(321, 107)
        Me.Hinweis_EEdeckungsanteile_Umweltwaerme.Name = "Hinweis_EEdeckungsanteile_Umweltwaerme"
        Me.Hinweis_EEdeckungsanteile_Umweltwaerme.Size = New System.Drawing.Size(238, 13)
        Me.Hinweis_EEdeckungsanteile_Umweltwaerme.TabIndex = 257
        Me.Hinweis_EEdeckungsanteile_Umweltwaerme.Text = "Nutzung von Umweltwärme mittels Wärmepumpe"
        '
        'Hinweis_EEdeckungsanteile_Geothermie
        '
        Me.Hinweis_EEdeckungsanteile_Geothermie.AutoSize = True
        Me.Hinweis_EEdeckungsanteile_Geothermie.BackColor = System.Drawing.Color.Transparent
        Me.Hinweis_EEdeckungsanteile_Geothermie.Location = New System.Drawing.Point(321, 81)
        Me.Hinweis_EEdeckungsanteile_Geothermie.Name = "Hinweis_EEdeckungsanteile_Geothermie"
        Me.Hinweis_EEdeckungsanteile_Geothermie.Size = New System.Drawing.Size(226, 13)
        Me.Hinweis_EEdeckungsanteile_Geothermie.TabIndex = 256
        Me.Hinweis_EEdeckungsanteile_Geothermie.Text = "Nutzung von Geothermie mittels Wärmepumpe"
        '
        'Hinweis_EEdeckungsanteile_Eigenerzeugungstrom
        '
        Me.Hinweis_EEdeckungsanteile_Eigenerzeugungstrom.AutoSize = True
        Me.Hinweis_EEdeckungsanteile_Eigenerzeugungstrom.BackColor = System.Drawing.Color.Transparent
        Me.Hinweis_EEdeckungsanteile_Eigenerzeugungstrom.Location = New System.Drawing.Point(321, 55)
        Me.Hinweis_EEdeckungsanteile_Eigenerzeugungstrom.Name = "Hinweis_EEdeckungsanteile_Eigenerzeugungstrom"
        Me.Hinweis_EEdeckungsanteile_Eigenerzeugungstrom.Size = New System.Drawing.Size(460, 13)
        Me.Hinweis_EEdeckungsanteile_Eigenerzeugungstrom.TabIndex = 255
        Me.Hinweis_EEdeckungsanteile_Eigenerzeugungstrom.Text = "Eigene Erzeugung und Nutzung vom Strom aus erneuerbaren Energiegien zur Wärmeerze" & _
    "ugung"
        '
        'Hinweis_EEdeckungsanteile_Solarthermie
        '
        Me.Hinweis_EEdeckungsanteile_Solarthermie.AutoSize = True
        Me.Hinweis_EEdeckungsanteile_Solarthermie.BackColor = System.Drawing.Color.Transparent
        Me.Hinweis_EEdeckungsanteile_Solarthermie.Location = New System.Drawing.Point(321, 29)
        Me.Hinweis_EEdeckungsanteile_Solarthermie.Name = "Hinweis_EEdeckungsanteile_Solarthermie"
        Me.Hinweis_EEdeckungsanteile_Solarthermie.Size = New System.Drawing.Size(129, 13)
        Me.Hinweis_EEdeckungsanteile_Solarthermie.TabIndex = 254
        Me.Hinweis_EEdeckungsanteile_Solarthermie.Text = "Nutzung von Solarthermie"
        '
        'Einheit_EEdeckungsanteile_Fernwaerme
        '
        Me.Einheit_EEdeckungsanteile_Fernwaerme.AutoSize = True
        Me.Einheit_EEdeckungsanteile_Fernwaerme.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_EEdeckungsanteile_Fernwaerme.Location = New System.Drawing.Point(294, 211)
        Me.Einheit_EEdeckungsanteile_Fernwaerme.Name = "Einheit_EEdeckungsanteile_Fernwaerme"
        Me.Einheit_EEdeckungsanteile_Fernwaerme.Size = New System.Drawing.Size(21, 13)
        Me.Einheit_EEdeckungsanteile_Fernwaerme.TabIndex = 253
        Me.Einheit_EEdeckungsanteile_Fernwaerme.Text = "[-]"
        '
        'Text_EEdeckungsanteile_Fernwaerme
        '
        Me.Text_EEdeckungsanteile_Fernwaerme.DecimalPlaces = 3
        Me.Text_EEdeckungsanteile_Fernwaerme.Enabled = False
        Me.Text_EEdeckungsanteile_Fernwaerme.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_EEdeckungsanteile_Fernwaerme.Location = New System.Drawing.Point(200, 206)
        Me.Text_EEdeckungsanteile_Fernwaerme.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_EEdeckungsanteile_Fernwaerme.Name = "Text_EEdeckungsanteile_Fernwaerme"
        Me.Text_EEdeckungsanteile_Fernwaerme.Size = New System.Drawing.Size(88, 20)
        Me.Text_EEdeckungsanteile_Fernwaerme.TabIndex = 7
        Me.Text_EEdeckungsanteile_Fernwaerme.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_EEdeckungsanteile_Fernwaerme
        '
        Me.Label_EEdeckungsanteile_Fernwaerme.BackColor = System.Drawing.Color.Transparent
        Me.Label_EEdeckungsanteile_Fernwaerme.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_EEdeckungsanteile_Fernwaerme.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_EEdeckungsanteile_Fernwaerme.Location = New System.Drawing.Point(22, 208)
        Me.Label_EEdeckungsanteile_Fernwaerme.Name = "Label_EEdeckungsanteile_Fernwaerme"
        Me.Label_EEdeckungsanteile_Fernwaerme.Size = New System.Drawing.Size(126, 16)
        Me.Label_EEdeckungsanteile_Fernwaerme.TabIndex = 252
        Me.Label_EEdeckungsanteile_Fernwaerme.Text = "Fernwärme"
        Me.Label_EEdeckungsanteile_Fernwaerme.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse
        '
        Me.Einheit_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.AutoSize = True
        Me.Einheit_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Location = New System.Drawing.Point(294, 185)
        Me.Einheit_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Name = "Einheit_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse"
        Me.Einheit_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Size = New System.Drawing.Size(21, 13)
        Me.Einheit_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.TabIndex = 250
        Me.Einheit_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Text = "[-]"
        '
        'Text_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse
        '
        Me.Text_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.DecimalPlaces = 3
        Me.Text_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Enabled = False
        Me.Text_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Location = New System.Drawing.Point(200, 180)
        Me.Text_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Name = "Text_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse"
        Me.Text_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Size = New System.Drawing.Size(88, 20)
        Me.Text_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.TabIndex = 6
        Me.Text_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse
        '
        Me.Label_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.BackColor = System.Drawing.Color.Transparent
        Me.Label_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Location = New System.Drawing.Point(22, 182)
        Me.Label_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Name = "Label_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse"
        Me.Label_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Size = New System.Drawing.Size(126, 16)
        Me.Label_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.TabIndex = 249
        Me.Label_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.Text = "Gasförmige Biomasse"
        Me.Label_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_EEdeckungsanteile_Verfeuerungfesterbiomasse
        '
        Me.Einheit_EEdeckungsanteile_Verfeuerungfesterbiomasse.AutoSize = True
        Me.Einheit_EEdeckungsanteile_Verfeuerungfesterbiomasse.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_EEdeckungsanteile_Verfeuerungfesterbiomasse.Location = New System.Drawing.Point(294, 159)
        Me.Einheit_EEdeckungsanteile_Verfeuerungfesterbiomasse.Name = "Einheit_EEdeckungsanteile_Verfeuerungfesterbiomasse"
        Me.Einheit_EEdeckungsanteile_Verfeuerungfesterbiomasse.Size = New System.Drawing.Size(21, 13)
        Me.Einheit_EEdeckungsanteile_Verfeuerungfesterbiomasse.TabIndex = 247
        Me.Einheit_EEdeckungsanteile_Verfeuerungfesterbiomasse.Text = "[-]"
        '
        'Text_EEdeckungsanteile_Verfeuerungfesterbiomasse
        '
        Me.Text_EEdeckungsanteile_Verfeuerungfesterbiomasse.DecimalPlaces = 3
        Me.Text_EEdeckungsanteile_Verfeuerungfesterbiomasse.Enabled = False
        Me.Text_EEdeckungsanteile_Verfeuerungfesterbiomasse.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_EEdeckungsanteile_Verfeuerungfesterbiomasse.Location = New System.Drawing.Point(200, 154)
        Me.Text_EEdeckungsanteile_Verfeuerungfesterbiomasse.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_EEdeckungsanteile_Verfeuerungfesterbiomasse.Name = "Text_EEdeckungsanteile_Verfeuerungfesterbiomasse"
        Me.Text_EEdeckungsanteile_Verfeuerungfesterbiomasse.Size = New System.Drawing.Size(88, 20)
        Me.Text_EEdeckungsanteile_Verfeuerungfesterbiomasse.TabIndex = 5
        Me.Text_EEdeckungsanteile_Verfeuerungfesterbiomasse.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_EEdeckungsanteile_Verfeuerungfesterbiomasse
        '
        Me.Label_EEdeckungsanteile_Verfeuerungfesterbiomasse.BackColor = System.Drawing.Color.Transparent
        Me.Label_EEdeckungsanteile_Verfeuerungfesterbiomasse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_EEdeckungsanteile_Verfeuerungfesterbiomasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_EEdeckungsanteile_Verfeuerungfesterbiomasse.Location = New System.Drawing.Point(22, 156)
        Me.Label_EEdeckungsanteile_Verfeuerungfesterbiomasse.Name = "Label_EEdeckungsanteile_Verfeuerungfesterbiomasse"
        Me.Label_EEdeckungsanteile_Verfeuerungfesterbiomasse.Size = New System.Drawing.Size(126, 16)
        Me.Label_EEdeckungsanteile_Verfeuerungfesterbiomasse.TabIndex = 246
        Me.Label_EEdeckungsanteile_Verfeuerungfesterbiomasse.Text = "Feste Biomasse"
        Me.Label_EEdeckungsanteile_Verfeuerungfesterbiomasse.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_EEdeckungsanteile_Abwaermeabwasser
        '
        Me.Einheit_EEdeckungsanteile_Abwaermeabwasser.AutoSize = True
        Me.Einheit_EEdeckungsanteile_Abwaermeabwasser.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_EEdeckungsanteile_Abwaermeabwasser.Location = New System.Drawing.Point(294, 133)
        Me.Einheit_EEdeckungsanteile_Abwaermeabwasser.Name = "Einheit_EEdeckungsanteile_Abwaermeabwasser"
        Me.Einheit_EEdeckungsanteile_Abwaermeabwasser.Size = New System.Drawing.Size(21, 13)
        Me.Einheit_EEdeckungsanteile_Abwaermeabwasser.TabIndex = 244
        Me.Einheit_EEdeckungsanteile_Abwaermeabwasser.Text = "[-]"
        '
        'Text_EEdeckungsanteile_Abwaermeabwasser
        '
        Me.Text_EEdeckungsanteile_Abwaermeabwasser.DecimalPlaces = 3
        Me.Text_EEdeckungsanteile_Abwaermeabwasser.Enabled = False
        Me.Text_EEdeckungsanteile_Abwaermeabwasser.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_EEdeckungsanteile_Abwaermeabwasser.Location = New System.Drawing.Point(200, 128)
        Me.Text_EEdeckungsanteile_Abwaermeabwasser.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_EEdeckungsanteile_Abwaermeabwasser.Name = "Text_EEdeckungsanteile_Abwaermeabwasser"
        Me.Text_EEdeckungsanteile_Abwaermeabwasser.Size = New System.Drawing.Size(88, 20)
        Me.Text_EEdeckungsanteile_Abwaermeabwasser.TabIndex = 4
        Me.Text_EEdeckungsanteile_Abwaermeabwasser.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_EEdeckungsanteile_Abwaermeabwasser
        '
        Me.Label_EEdeckungsanteile_Abwaermeabwasser.BackColor = System.Drawing.Color.Transparent
        Me.Label_EEdeckungsanteile_Abwaermeabwasser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_EEdeckungsanteile_Abwaermeabwasser.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_EEdeckungsanteile_Abwaermeabwasser.Location = New System.Drawing.Point(22, 130)
        Me.Label_EEdeckungsanteile_Abwaermeabwasser.Name = "Label_EEdeckungsanteile_Abwaermeabwasser"
        Me.Label_EEdeckungsanteile_Abwaermeabwasser.Size = New System.Drawing.Size(126, 16)
        Me.Label_EEdeckungsanteile_Abwaermeabwasser.TabIndex = 243
        Me.Label_EEdeckungsanteile_Abwaermeabwasser.Text = "Abwärme"
        Me.Label_EEdeckungsanteile_Abwaermeabwasser.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_EEdeckungsanteile_Umweltwaerme
        '
        Me.Einheit_EEdeckungsanteile_Umweltwaerme.AutoSize = True
        Me.Einheit_EEdeckungsanteile_Umweltwaerme.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_EEdeckungsanteile_Umweltwaerme.Location = New System.Drawing.Point(294, 107)
        Me.Einheit_EEdeckungsanteile_Umweltwaerme.Name = "Einheit_EEdeckungsanteile_Umweltwaerme"
        Me.Einheit_EEdeckungsanteile_Umweltwaerme.Size = New System.Drawing.Size(21, 13)
        Me.Einheit_EEdeckungsanteile_Umweltwaerme.TabIndex = 241
        Me.Einheit_EEdeckungsanteile_Umweltwaerme.Text = "[-]"
        '
        'Text_EEdeckungsanteile_Umweltwaerme
        '
        Me.Text_EEdeckungsanteile_Umweltwaerme.DecimalPlaces = 3
        Me.Text_EEdeckungsanteile_Umweltwaerme.Enabled = False
        Me.Text_EEdeckungsanteile_Umweltwaerme.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_EEdeckungsanteile_Umweltwaerme.Location = New System.Drawing.Point(200, 102)
        Me.Text_EEdeckungsanteile_Umweltwaerme.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_EEdeckungsanteile_Umweltwaerme.Name = "Text_EEdeckungsanteile_Umweltwaerme"
        Me.Text_EEdeckungsanteile_Umweltwaerme.Size = New System.Drawing.Size(88, 20)
        Me.Text_EEdeckungsanteile_Umweltwaerme.TabIndex = 3
        Me.Text_EEdeckungsanteile_Umweltwaerme.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_EEdeckungsanteile_Umweltwaerme
        '
        Me.Label_EEdeckungsanteile_Umweltwaerme.BackColor = System.Drawing.Color.Transparent
        Me.Label_EEdeckungsanteile_Umweltwaerme.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_EEdeckungsanteile_Umweltwaerme.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_EEdeckungsanteile_Umweltwaerme.Location = New System.Drawing.Point(22, 104)
        Me.Label_EEdeckungsanteile_Umweltwaerme.Name = "Label_EEdeckungsanteile_Umweltwaerme"
        Me.Label_EEdeckungsanteile_Umweltwaerme.Size = New System.Drawing.Size(126, 16)
        Me.Label_EEdeckungsanteile_Umweltwaerme.TabIndex = 240
        Me.Label_EEdeckungsanteile_Umweltwaerme.Text = "Umweltwärme"
        Me.Label_EEdeckungsanteile_Umweltwaerme.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_EEdeckungsanteile_Geothermie
        '
        Me.Einheit_EEdeckungsanteile_Geothermie.AutoSize = True
        Me.Einheit_EEdeckungsanteile_Geothermie.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_EEdeckungsanteile_Geothermie.Location = New System.Drawing.Point(294, 81)
        Me.Einheit_EEdeckungsanteile_Geothermie.Name = "Einheit_EEdeckungsanteile_Geothermie"
        Me.Einheit_EEdeckungsanteile_Geothermie.Size = New System.Drawing.Size(21, 13)
        Me.Einheit_EEdeckungsanteile_Geothermie.TabIndex = 238
        Me.Einheit_EEdeckungsanteile_Geothermie.Text = "[-]"
        '
        'Text_EEdeckungsanteile_Geothermie
        '
        Me.Text_EEdeckungsanteile_Geothermie.DecimalPlaces = 3
        Me.Text_EEdeckungsanteile_Geothermie.Enabled = False
        Me.Text_EEdeckungsanteile_Geothermie.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_EEdeckungsanteile_Geothermie.Location = New System.Drawing.Point(200, 76)
        Me.Text_EEdeckungsanteile_Geothermie.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_EEdeckungsanteile_Geothermie.Name = "Text_EEdeckungsanteile_Geothermie"
        Me.Text_EEdeckungsanteile_Geothermie.Size = New System.Drawing.Size(88, 20)
        Me.Text_EEdeckungsanteile_Geothermie.TabIndex = 2
        Me.Text_EEdeckungsanteile_Geothermie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_EEdeckungsanteile_Geothermie
        '
        Me.Label_EEdeckungsanteile_Geothermie.BackColor = System.Drawing.Color.Transparent
        Me.Label_EEdeckungsanteile_Geothermie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_EEdeckungsanteile_Geothermie.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_EEdeckungsanteile_Geothermie.Location = New System.Drawing.Point(22, 78)
        Me.Label_EEdeckungsanteile_Geothermie.Name = "Label_EEdeckungsanteile_Geothermie"
        Me.Label_EEdeckungsanteile_Geothermie.Size = New System.Drawing.Size(126, 16)
        Me.Label_EEdeckungsanteile_Geothermie.TabIndex = 237
        Me.Label_EEdeckungsanteile_Geothermie.Text = "Geothermie"
        Me.Label_EEdeckungsanteile_Geothermie.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit__EEdeckungsanteile_Eigenerzeugungstrom
        '
        Me.Einheit__EEdeckungsanteile_Eigenerzeugungstrom.AutoSize = True
        Me.Einheit__EEdeckungsanteile_Eigenerzeugungstrom.BackColor = System.Drawing.Color.Transparent
        Me.Einheit__EEdeckungsanteile_Eigenerzeugungstrom.Location = New System.Drawing.Point(294, 55)
        Me.Einheit__EEdeckungsanteile_Eigenerzeugungstrom.Name = "Einheit__EEdeckungsanteile_Eigenerzeugungstrom"
        Me.Einheit__EEdeckungsanteile_Eigenerzeugungstrom.Size = New System.Drawing.Size(21, 13)
        Me.Einheit__EEdeckungsanteile_Eigenerzeugungstrom.TabIndex = 235
        Me.Einheit__EEdeckungsanteile_Eigenerzeugungstrom.Text = "[-]"
        '
        'Text_EEdeckungsanteile_Eigenerzeugungstrom
        '
        Me.Text_EEdeckungsanteile_Eigenerzeugungstrom.DecimalPlaces = 3
        Me.Text_EEdeckungsanteile_Eigenerzeugungstrom.Enabled = False
        Me.Text_EEdeckungsanteile_Eigenerzeugungstrom.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_EEdeckungsanteile_Eigenerzeugungstrom.Location = New System.Drawing.Point(200, 50)
        Me.Text_EEdeckungsanteile_Eigenerzeugungstrom.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_EEdeckungsanteile_Eigenerzeugungstrom.Name = "Text_EEdeckungsanteile_Eigenerzeugungstrom"
        Me.Text_EEdeckungsanteile_Eigenerzeugungstrom.Size = New System.Drawing.Size(88, 20)
        Me.Text_EEdeckungsanteile_Eigenerzeugungstrom.TabIndex = 1
        Me.Text_EEdeckungsanteile_Eigenerzeugungstrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_EEdeckungsanteile_Eigenerzeugungstrom
        '
        Me.Label_EEdeckungsanteile_Eigenerzeugungstrom.BackColor = System.Drawing.Color.Transparent
        Me.Label_EEdeckungsanteile_Eigenerzeugungstrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_EEdeckungsanteile_Eigenerzeugungstrom.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_EEdeckungsanteile_Eigenerzeugungstrom.Location = New System.Drawing.Point(22, 52)
        Me.Label_EEdeckungsanteile_Eigenerzeugungstrom.Name = "Label_EEdeckungsanteile_Eigenerzeugungstrom"
        Me.Label_EEdeckungsanteile_Eigenerzeugungstrom.Size = New System.Drawing.Size(126, 16)
        Me.Label_EEdeckungsanteile_Eigenerzeugungstrom.TabIndex = 234
        Me.Label_EEdeckungsanteile_Eigenerzeugungstrom.Text = "Eigenstromerzeugung"
        Me.Label_EEdeckungsanteile_Eigenerzeugungstrom.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_EEdeckungsanteile_Solarthermie
        '
        Me.Einheit_EEdeckungsanteile_Solarthermie.AutoSize = True
        Me.Einheit_EEdeckungsanteile_Solarthermie.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_EEdeckungsanteile_Solarthermie.Location = New System.Drawing.Point(294, 29)
        Me.Einheit_EEdeckungsanteile_Solarthermie.Name = "Einheit_EEdeckungsanteile_Solarthermie"
        Me.Einheit_EEdeckungsanteile_Solarthermie.Size = New System.Drawing.Size(21, 13)
        Me.Einheit_EEdeckungsanteile_Solarthermie.TabIndex = 232
        Me.Einheit_EEdeckungsanteile_Solarthermie.Text = "[-]"
        '
        'Text_EEdeckungsanteile_Solarthermie
        '
        Me.Text_EEdeckungsanteile_Solarthermie.DecimalPlaces = 3
        Me.Text_EEdeckungsanteile_Solarthermie.Enabled = False
        Me.Text_EEdeckungsanteile_Solarthermie.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_EEdeckungsanteile_Solarthermie.Location = New System.Drawing.Point(200, 24)
        Me.Text_EEdeckungsanteile_Solarthermie.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_EEdeckungsanteile_Solarthermie.Name = "Text_EEdeckungsanteile_Solarthermie"
        Me.Text_EEdeckungsanteile_Solarthermie.Size = New System.Drawing.Size(88, 20)
        Me.Text_EEdeckungsanteile_Solarthermie.TabIndex = 0
        Me.Text_EEdeckungsanteile_Solarthermie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_EEdeckungsanteile_Solarthermie
        '
        Me.Label_EEdeckungsanteile_Solarthermie.BackColor = System.Drawing.Color.Transparent
        Me.Label_EEdeckungsanteile_Solarthermie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_EEdeckungsanteile_Solarthermie.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_EEdeckungsanteile_Solarthermie.Location = New System.Drawing.Point(22, 26)
        Me.Label_EEdeckungsanteile_Solarthermie.Name = "Label_EEdeckungsanteile_Solarthermie"
        Me.Label_EEdeckungsanteile_Solarthermie.Size = New System.Drawing.Size(126, 16)
        Me.Label_EEdeckungsanteile_Solarthermie.TabIndex = 231
        Me.Label_EEdeckungsanteile_Solarthermie.Text = "Solarthermie"
        Me.Label_EEdeckungsanteile_Solarthermie.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Antragsteller)
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Investitionsobjekt)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(890, 352)
        '
        'Group_Antragsteller
        '
        Me.Group_Antragsteller.Controls.Add(Me.Hinweis_Wohnungsbestand)
        Me.Group_Antragsteller.Controls.Add(Me.Label_Wohnungsbestand)
        Me.Group_Antragsteller.Controls.Add(Me.Combo_Wohnungsbestand)
        Me.Group_Antragsteller.Controls.Add(Me.Hinweis_Anzahl_Wohnungen)
        Me.Group_Antragsteller.Controls.Add(Me.Text_Anzahl_Wohnungen)
        Me.Group_Antragsteller.Controls.Add(Me.Label_Anzahl_Wohnungen)
        Me.Group_Antragsteller.Controls.Add(Me.Labe_Art_Antragsteller)
        Me.Group_Antragsteller.Controls.Add(Me.Combo_Art_Antragsteller)
        Me.Group_Antragsteller.Controls.Add(Me.Label_Name)
        Me.Group_Antragsteller.Controls.Add(Me.Text_Name)
        Me.Group_Antragsteller.Controls.Add(Me.Label_Vorname)
        Me.Group_Antragsteller.Controls.Add(Me.Text_Vorname)
        Me.Group_Antragsteller.Controls.Add(Me.Label_Anrede)
        Me.Group_Antragsteller.Controls.Add(Me.Combo_Anrede)
        Me.Group_Antragsteller.Dock = System.Windows.Forms.DockStyle.Top
        Me.Group_Antragsteller.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Antragsteller.Location = New System.Drawing.Point(0, 113)
        Me.Group_Antragsteller.Name = "Group_Antragsteller"
        Me.Group_Antragsteller.Size = New System.Drawing.Size(890, 239)
        Me.Group_Antragsteller.TabIndex = 1
        Me.Group_Antragsteller.Text = "Antragsteller"
        Me.Group_Antragsteller.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Hinweis_Wohnungsbestand
        '
        Me.Hinweis_Wohnungsbestand.BackColor = System.Drawing.Color.Transparent
        Me.Hinweis_Wohnungsbestand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hinweis_Wohnungsbestand.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Hinweis_Wohnungsbestand.Location = New System.Drawing.Point(502, 158)
        Me.Hinweis_Wohnungsbestand.Name = "Hinweis_Wohnungsbestand"
        Me.Hinweis_Wohnungsbestand.Size = New System.Drawing.Size(302, 16)
        Me.Hinweis_Wohnungsbestand.TabIndex = 181
        Me.Hinweis_Wohnungsbestand.Text = "[Nur bei Vermieter (ohne ETW)]"
        Me.Hinweis_Wohnungsbestand.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Wohnungsbestand
        '
        Me.Label_Wohnungsbestand.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wohnungsbestand.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Wohnungsbestand.Location = New System.Drawing.Point(22, 158)
        Me.Label_Wohnungsbestand.Name = "Label_Wohnungsbestand"
        Me.Label_Wohnungsbestand.Size = New System.Drawing.Size(123, 16)
        Me.Label_Wohnungsbestand.TabIndex = 180
        Me.Label_Wohnungsbestand.Text = "Wohnungsbestand"
        Me.Label_Wohnungsbestand.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Wohnungsbestand
        '
        Me.Combo_Wohnungsbestand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Wohnungsbestand.FormattingEnabled = True
        Me.Combo_Wohnungsbestand.Location = New System.Drawing.Point(200, 156)
        Me.Combo_Wohnungsbestand.Name = "Combo_Wohnungsbestand"
        Me.Combo_Wohnungsbestand.Size = New System.Drawing.Size(285, 21)
        Me.Combo_Wohnungsbestand.TabIndex = 5
        '
        'Hinweis_Anzahl_Wohnungen
        '
        Me.Hinweis_Anzahl_Wohnungen.BackColor = System.Drawing.Color.Transparent
        Me.Hinweis_Anzahl_Wohnungen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hinweis_Anzahl_Wohnungen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Hinweis_Anzahl_Wohnungen.Location = New System.Drawing.Point(301, 132)
        Me.Hinweis_Anzahl_Wohnungen.Name = "Hinweis_Anzahl_Wohnungen"
        Me.Hinweis_Anzahl_Wohnungen.Size = New System.Drawing.Size(302, 16)
        Me.Hinweis_Anzahl_Wohnungen.TabIndex = 178
        Me.Hinweis_Anzahl_Wohnungen.Text = "[Nur bei Wohnungseigentümergemeinschaft (WEG)]"
        Me.Hinweis_Anzahl_Wohnungen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anzahl_Wohnungen
        '
        Me.Text_Anzahl_Wohnungen.Enabled = False
        Me.Text_Anzahl_Wohnungen.Location = New System.Drawing.Point(200, 130)
        Me.Text_Anzahl_Wohnungen.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.Text_Anzahl_Wohnungen.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Anzahl_Wohnungen.Name = "Text_Anzahl_Wohnungen"
        Me.Text_Anzahl_Wohnungen.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Wohnungen.TabIndex = 4
        Me.Text_Anzahl_Wohnungen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Anzahl_Wohnungen.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Anzahl_Wohnungen
        '
        Me.Label_Anzahl_Wohnungen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Wohnungen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Anzahl_Wohnungen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anzahl_Wohnungen.Location = New System.Drawing.Point(22, 132)
        Me.Label_Anzahl_Wohnungen.Name = "Label_Anzahl_Wohnungen"
        Me.Label_Anzahl_Wohnungen.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anzahl_Wohnungen.TabIndex = 177
        Me.Label_Anzahl_Wohnungen.Text = "Anzahl Wohnungen"
        Me.Label_Anzahl_Wohnungen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Labe_Art_Antragsteller
        '
        Me.Labe_Art_Antragsteller.BackColor = System.Drawing.Color.Transparent
        Me.Labe_Art_Antragsteller.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Labe_Art_Antragsteller.Location = New System.Drawing.Point(22, 105)
        Me.Labe_Art_Antragsteller.Name = "Labe_Art_Antragsteller"
        Me.Labe_Art_Antragsteller.Size = New System.Drawing.Size(123, 16)
        Me.Labe_Art_Antragsteller.TabIndex = 175
        Me.Labe_Art_Antragsteller.Text = "Art Antragsteller"
        Me.Labe_Art_Antragsteller.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Art_Antragsteller
        '
        Me.Combo_Art_Antragsteller.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Art_Antragsteller.FormattingEnabled = True
        Me.Combo_Art_Antragsteller.Location = New System.Drawing.Point(200, 103)
        Me.Combo_Art_Antragsteller.Name = "Combo_Art_Antragsteller"
        Me.Combo_Art_Antragsteller.Size = New System.Drawing.Size(450, 21)
        Me.Combo_Art_Antragsteller.TabIndex = 3
        '
        'Label_Name
        '
        Me.Label_Name.BackColor = System.Drawing.Color.Transparent
        Me.Label_Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Name.Location = New System.Drawing.Point(22, 78)
        Me.Label_Name.Name = "Label_Name"
        Me.Label_Name.Size = New System.Drawing.Size(123, 16)
        Me.Label_Name.TabIndex = 173
        Me.Label_Name.Text = "Name"
        Me.Label_Name.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Name
        '
        Me.Text_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Name.Location = New System.Drawing.Point(200, 77)
        Me.Text_Name.MaxLength = 40
        Me.Text_Name.Name = "Text_Name"
        Me.Text_Name.Size = New System.Drawing.Size(504, 20)
        Me.Text_Name.TabIndex = 2
        '
        'Label_Vorname
        '
        Me.Label_Vorname.BackColor = System.Drawing.Color.Transparent
        Me.Label_Vorname.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Vorname.Location = New System.Drawing.Point(22, 52)
        Me.Label_Vorname.Name = "Label_Vorname"
        Me.Label_Vorname.Size = New System.Drawing.Size(123, 16)
        Me.Label_Vorname.TabIndex = 171
        Me.Label_Vorname.Text = "Vorname"
        Me.Label_Vorname.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Vorname
        '
        Me.Text_Vorname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Vorname.Location = New System.Drawing.Point(200, 51)
        Me.Text_Vorname.MaxLength = 40
        Me.Text_Vorname.Name = "Text_Vorname"
        Me.Text_Vorname.Size = New System.Drawing.Size(504, 20)
        Me.Text_Vorname.TabIndex = 1
        '
        'Label_Anrede
        '
        Me.Label_Anrede.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anrede.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anrede.Location = New System.Drawing.Point(22, 26)
        Me.Label_Anrede.Name = "Label_Anrede"
        Me.Label_Anrede.Size = New System.Drawing.Size(123, 16)
        Me.Label_Anrede.TabIndex = 169
        Me.Label_Anrede.Text = "Anrede"
        Me.Label_Anrede.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Anrede
        '
        Me.Combo_Anrede.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Anrede.FormattingEnabled = True
        Me.Combo_Anrede.Location = New System.Drawing.Point(200, 24)
        Me.Combo_Anrede.Name = "Combo_Anrede"
        Me.Combo_Anrede.Size = New System.Drawing.Size(450, 21)
        Me.Combo_Anrede.TabIndex = 0
        '
        'Group_Investitionsobjekt
        '
        Me.Group_Investitionsobjekt.Controls.Add(Me.Text_PLZ)
        Me.Group_Investitionsobjekt.Controls.Add(Me.Label_StrasseHausnummer)
        Me.Group_Investitionsobjekt.Controls.Add(Me.Label_PLZ)
        Me.Group_Investitionsobjekt.Controls.Add(Me.Text_StrasseHausnummer)
        Me.Group_Investitionsobjekt.Controls.Add(Me.Text_Ort)
        Me.Group_Investitionsobjekt.Controls.Add(Me.Label_Ort)
        Me.Group_Investitionsobjekt.Dock = System.Windows.Forms.DockStyle.Top
        Me.Group_Investitionsobjekt.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Investitionsobjekt.Location = New System.Drawing.Point(0, 0)
        Me.Group_Investitionsobjekt.Name = "Group_Investitionsobjekt"
        Me.Group_Investitionsobjekt.Size = New System.Drawing.Size(890, 113)
        Me.Group_Investitionsobjekt.TabIndex = 0
        Me.Group_Investitionsobjekt.Text = "Investitionsobjekt"
        Me.Group_Investitionsobjekt.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_PLZ
        '
        Me.Text_PLZ.Location = New System.Drawing.Point(200, 54)
        Me.Text_PLZ.MaxLength = 5
        Me.Text_PLZ.Name = "Text_PLZ"
        Me.Text_PLZ.Size = New System.Drawing.Size(88, 20)
        Me.Text_PLZ.TabIndex = 1
        Me.Text_PLZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_StrasseHausnummer
        '
        Me.Label_StrasseHausnummer.BackColor = System.Drawing.Color.Transparent
        Me.Label_StrasseHausnummer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_StrasseHausnummer.Location = New System.Drawing.Point(22, 28)
        Me.Label_StrasseHausnummer.Name = "Label_StrasseHausnummer"
        Me.Label_StrasseHausnummer.Size = New System.Drawing.Size(123, 16)
        Me.Label_StrasseHausnummer.TabIndex = 164
        Me.Label_StrasseHausnummer.Text = "Straße / Nr"
        Me.Label_StrasseHausnummer.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_PLZ
        '
        Me.Label_PLZ.BackColor = System.Drawing.Color.Transparent
        Me.Label_PLZ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PLZ.Location = New System.Drawing.Point(22, 54)
        Me.Label_PLZ.Name = "Label_PLZ"
        Me.Label_PLZ.Size = New System.Drawing.Size(118, 16)
        Me.Label_PLZ.TabIndex = 166
        Me.Label_PLZ.Text = "PLZ"
        Me.Label_PLZ.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_StrasseHausnummer
        '
        Me.Text_StrasseHausnummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_StrasseHausnummer.Location = New System.Drawing.Point(200, 27)
        Me.Text_StrasseHausnummer.MaxLength = 40
        Me.Text_StrasseHausnummer.Name = "Text_StrasseHausnummer"
        Me.Text_StrasseHausnummer.Size = New System.Drawing.Size(504, 20)
        Me.Text_StrasseHausnummer.TabIndex = 0
        '
        'Text_Ort
        '
        Me.Text_Ort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Ort.Location = New System.Drawing.Point(200, 79)
        Me.Text_Ort.MaxLength = 35
        Me.Text_Ort.Name = "Text_Ort"
        Me.Text_Ort.Size = New System.Drawing.Size(504, 20)
        Me.Text_Ort.TabIndex = 2
        '
        'Label_Ort
        '
        Me.Label_Ort.BackColor = System.Drawing.Color.Transparent
        Me.Label_Ort.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Ort.Location = New System.Drawing.Point(22, 80)
        Me.Label_Ort.Name = "Label_Ort"
        Me.Label_Ort.Size = New System.Drawing.Size(123, 16)
        Me.Label_Ort.TabIndex = 165
        Me.Label_Ort.Text = "Ort"
        Me.Label_Ort.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Group_Basisanganben)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(890, 352)
        '
        'Group_Basisanganben
        '
        Me.Group_Basisanganben.Controls.Add(Me.Text_Aussentuerflaeche)
        Me.Group_Basisanganben.Controls.Add(Me.Label_Aussentuerflaeche)
        Me.Group_Basisanganben.Controls.Add(Me.Label9)
        Me.Group_Basisanganben.Controls.Add(Me.Text_Fensterflaeche)
        Me.Group_Basisanganben.Controls.Add(Me.Label_Fensterflaeche)
        Me.Group_Basisanganben.Controls.Add(Me.Label7)
        Me.Group_Basisanganben.Controls.Add(Me.Text_Umfassungsflaeche)
        Me.Group_Basisanganben.Controls.Add(Me.Label_Umfassungsflaeche)
        Me.Group_Basisanganben.Controls.Add(Me.Label5)
        Me.Group_Basisanganben.Controls.Add(Me.Text_Gebaeudenutzflaeche)
        Me.Group_Basisanganben.Controls.Add(Me.Label_Gebaeudenutzflaeche)
        Me.Group_Basisanganben.Controls.Add(Me.Label3)
        Me.Group_Basisanganben.Controls.Add(Me.Label_Gebaeudetyp)
        Me.Group_Basisanganben.Controls.Add(Me.Combo_Gebaeudetyp)
        Me.Group_Basisanganben.Controls.Add(Me.Label_Bauart)
        Me.Group_Basisanganben.Controls.Add(Me.Text_Gebaeudevolumen)
        Me.Group_Basisanganben.Controls.Add(Me.Label_Gebaeudevolumen)
        Me.Group_Basisanganben.Controls.Add(Me.Combo_Bauart)
        Me.Group_Basisanganben.Controls.Add(Me.Label1)
        Me.Group_Basisanganben.Controls.Add(Me.Label_Berechnungsart)
        Me.Group_Basisanganben.Controls.Add(Me.Combo_Berechnungsart)
        Me.Group_Basisanganben.Controls.Add(Me.Label_Effizienzhaus)
        Me.Group_Basisanganben.Controls.Add(Me.Combo_Effizienzhaus)
        Me.Group_Basisanganben.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Basisanganben.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Basisanganben.Location = New System.Drawing.Point(0, 0)
        Me.Group_Basisanganben.Name = "Group_Basisanganben"
        Me.Group_Basisanganben.Size = New System.Drawing.Size(890, 352)
        Me.Group_Basisanganben.TabIndex = 0
        Me.Group_Basisanganben.Text = "Basisanganben"
        Me.Group_Basisanganben.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_Aussentuerflaeche
        '
        Me.Text_Aussentuerflaeche.DecimalPlaces = 1
        Me.Text_Aussentuerflaeche.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Aussentuerflaeche.Location = New System.Drawing.Point(200, 236)
        Me.Text_Aussentuerflaeche.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.Text_Aussentuerflaeche.Name = "Text_Aussentuerflaeche"
        Me.Text_Aussentuerflaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Aussentuerflaeche.TabIndex = 8
        Me.Text_Aussentuerflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Aussentuerflaeche.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label_Aussentuerflaeche
        '
        Me.Label_Aussentuerflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Aussentuerflaeche.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Aussentuerflaeche.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Aussentuerflaeche.Location = New System.Drawing.Point(22, 238)
        Me.Label_Aussentuerflaeche.Name = "Label_Aussentuerflaeche"
        Me.Label_Aussentuerflaeche.Size = New System.Drawing.Size(126, 16)
        Me.Label_Aussentuerflaeche.TabIndex = 214
        Me.Label_Aussentuerflaeche.Text = "Aussentuerflaeche"
        Me.Label_Aussentuerflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(303, 242)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 13)
        Me.Label9.TabIndex = 215
        Me.Label9.Text = "[m²]"
        '
        'Text_Fensterflaeche
        '
        Me.Text_Fensterflaeche.DecimalPlaces = 1
        Me.Text_Fensterflaeche.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Fensterflaeche.Location = New System.Drawing.Point(200, 210)
        Me.Text_Fensterflaeche.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.Text_Fensterflaeche.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Fensterflaeche.Name = "Text_Fensterflaeche"
        Me.Text_Fensterflaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Fensterflaeche.TabIndex = 7
        Me.Text_Fensterflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Fensterflaeche.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label_Fensterflaeche
        '
        Me.Label_Fensterflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fensterflaeche.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Fensterflaeche.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Fensterflaeche.Location = New System.Drawing.Point(22, 212)
        Me.Label_Fensterflaeche.Name = "Label_Fensterflaeche"
        Me.Label_Fensterflaeche.Size = New System.Drawing.Size(126, 16)
        Me.Label_Fensterflaeche.TabIndex = 211
        Me.Label_Fensterflaeche.Text = "Fensterflaeche"
        Me.Label_Fensterflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(303, 216)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 13)
        Me.Label7.TabIndex = 212
        Me.Label7.Text = "[m²]"
        '
        'Text_Umfassungsflaeche
        '
        Me.Text_Umfassungsflaeche.DecimalPlaces = 1
        Me.Text_Umfassungsflaeche.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Umfassungsflaeche.Location = New System.Drawing.Point(200, 184)
        Me.Text_Umfassungsflaeche.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.Text_Umfassungsflaeche.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.Text_Umfassungsflaeche.Name = "Text_Umfassungsflaeche"
        Me.Text_Umfassungsflaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Umfassungsflaeche.TabIndex = 6
        Me.Text_Umfassungsflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Umfassungsflaeche.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label_Umfassungsflaeche
        '
        Me.Label_Umfassungsflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Umfassungsflaeche.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Umfassungsflaeche.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Umfassungsflaeche.Location = New System.Drawing.Point(22, 186)
        Me.Label_Umfassungsflaeche.Name = "Label_Umfassungsflaeche"
        Me.Label_Umfassungsflaeche.Size = New System.Drawing.Size(126, 16)
        Me.Label_Umfassungsflaeche.TabIndex = 208
        Me.Label_Umfassungsflaeche.Text = "Umfassungsflaeche"
        Me.Label_Umfassungsflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(303, 190)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 209
        Me.Label5.Text = "[m²]"
        '
        'Text_Gebaeudenutzflaeche
        '
        Me.Text_Gebaeudenutzflaeche.DecimalPlaces = 1
        Me.Text_Gebaeudenutzflaeche.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Gebaeudenutzflaeche.Location = New System.Drawing.Point(200, 158)
        Me.Text_Gebaeudenutzflaeche.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.Text_Gebaeudenutzflaeche.Name = "Text_Gebaeudenutzflaeche"
        Me.Text_Gebaeudenutzflaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Gebaeudenutzflaeche.TabIndex = 5
        Me.Text_Gebaeudenutzflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Gebaeudenutzflaeche.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label_Gebaeudenutzflaeche
        '
        Me.Label_Gebaeudenutzflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gebaeudenutzflaeche.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Gebaeudenutzflaeche.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Gebaeudenutzflaeche.Location = New System.Drawing.Point(22, 160)
        Me.Label_Gebaeudenutzflaeche.Name = "Label_Gebaeudenutzflaeche"
        Me.Label_Gebaeudenutzflaeche.Size = New System.Drawing.Size(126, 16)
        Me.Label_Gebaeudenutzflaeche.TabIndex = 205
        Me.Label_Gebaeudenutzflaeche.Text = "Gebäudenutzflaeche"
        Me.Label_Gebaeudenutzflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(303, 164)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 13)
        Me.Label3.TabIndex = 206
        Me.Label3.Text = "[m²]"
        '
        'Label_Gebaeudetyp
        '
        Me.Label_Gebaeudetyp.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gebaeudetyp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Gebaeudetyp.Location = New System.Drawing.Point(22, 107)
        Me.Label_Gebaeudetyp.Name = "Label_Gebaeudetyp"
        Me.Label_Gebaeudetyp.Size = New System.Drawing.Size(123, 16)
        Me.Label_Gebaeudetyp.TabIndex = 177
        Me.Label_Gebaeudetyp.Text = "Gebäudetyp"
        Me.Label_Gebaeudetyp.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Gebaeudetyp
        '
        Me.Combo_Gebaeudetyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Gebaeudetyp.FormattingEnabled = True
        Me.Combo_Gebaeudetyp.Location = New System.Drawing.Point(200, 105)
        Me.Combo_Gebaeudetyp.Name = "Combo_Gebaeudetyp"
        Me.Combo_Gebaeudetyp.Size = New System.Drawing.Size(450, 21)
        Me.Combo_Gebaeudetyp.TabIndex = 3
        '
        'Label_Bauart
        '
        Me.Label_Bauart.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Bauart.Location = New System.Drawing.Point(22, 80)
        Me.Label_Bauart.Name = "Label_Bauart"
        Me.Label_Bauart.Size = New System.Drawing.Size(123, 16)
        Me.Label_Bauart.TabIndex = 175
        Me.Label_Bauart.Text = "Bauart"
        Me.Label_Bauart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Gebaeudevolumen
        '
        Me.Text_Gebaeudevolumen.DecimalPlaces = 1
        Me.Text_Gebaeudevolumen.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Gebaeudevolumen.Location = New System.Drawing.Point(200, 132)
        Me.Text_Gebaeudevolumen.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.Text_Gebaeudevolumen.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Gebaeudevolumen.Name = "Text_Gebaeudevolumen"
        Me.Text_Gebaeudevolumen.Size = New System.Drawing.Size(88, 20)
        Me.Text_Gebaeudevolumen.TabIndex = 4
        Me.Text_Gebaeudevolumen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Gebaeudevolumen.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label_Gebaeudevolumen
        '
        Me.Label_Gebaeudevolumen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gebaeudevolumen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Gebaeudevolumen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Gebaeudevolumen.Location = New System.Drawing.Point(22, 134)
        Me.Label_Gebaeudevolumen.Name = "Label_Gebaeudevolumen"
        Me.Label_Gebaeudevolumen.Size = New System.Drawing.Size(126, 16)
        Me.Label_Gebaeudevolumen.TabIndex = 123
        Me.Label_Gebaeudevolumen.Text = "Gebäudevolumen"
        Me.Label_Gebaeudevolumen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Bauart
        '
        Me.Combo_Bauart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Bauart.FormattingEnabled = True
        Me.Combo_Bauart.Location = New System.Drawing.Point(200, 78)
        Me.Combo_Bauart.Name = "Combo_Bauart"
        Me.Combo_Bauart.Size = New System.Drawing.Size(450, 21)
        Me.Combo_Bauart.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(303, 138)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 203
        Me.Label1.Text = "[m³]"
        '
        'Label_Berechnungsart
        '
        Me.Label_Berechnungsart.BackColor = System.Drawing.Color.Transparent
        Me.Label_Berechnungsart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Berechnungsart.Location = New System.Drawing.Point(22, 53)
        Me.Label_Berechnungsart.Name = "Label_Berechnungsart"
        Me.Label_Berechnungsart.Size = New System.Drawing.Size(123, 16)
        Me.Label_Berechnungsart.TabIndex = 173
        Me.Label_Berechnungsart.Text = "Berechnungsart"
        Me.Label_Berechnungsart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Berechnungsart
        '
        Me.Combo_Berechnungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Berechnungsart.Enabled = False
        Me.Combo_Berechnungsart.FormattingEnabled = True
        Me.Combo_Berechnungsart.Location = New System.Drawing.Point(200, 51)
        Me.Combo_Berechnungsart.Name = "Combo_Berechnungsart"
        Me.Combo_Berechnungsart.Size = New System.Drawing.Size(450, 21)
        Me.Combo_Berechnungsart.TabIndex = 1
        '
        'Label_Effizienzhaus
        '
        Me.Label_Effizienzhaus.BackColor = System.Drawing.Color.Transparent
        Me.Label_Effizienzhaus.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Effizienzhaus.Location = New System.Drawing.Point(22, 26)
        Me.Label_Effizienzhaus.Name = "Label_Effizienzhaus"
        Me.Label_Effizienzhaus.Size = New System.Drawing.Size(177, 16)
        Me.Label_Effizienzhaus.TabIndex = 171
        Me.Label_Effizienzhaus.Text = "Angestrebtes Effizienzhausniveau"
        Me.Label_Effizienzhaus.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Effizienzhaus
        '
        Me.Combo_Effizienzhaus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Effizienzhaus.FormattingEnabled = True
        Me.Combo_Effizienzhaus.Location = New System.Drawing.Point(200, 24)
        Me.Combo_Effizienzhaus.Name = "Combo_Effizienzhaus"
        Me.Combo_Effizienzhaus.Size = New System.Drawing.Size(450, 21)
        Me.Combo_Effizienzhaus.TabIndex = 0
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.TabControl2)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(890, 352)
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.TabControl2.Controls.Add(Me.UltraTabPageControl4)
        Me.TabControl2.Controls.Add(Me.UltraTabPageControl5)
        Me.TabControl2.Controls.Add(Me.UltraTabPageControl6)
        Me.TabControl2.Controls.Add(Me.UltraTabPageControl7)
        Me.TabControl2.Controls.Add(Me.UltraTabPageControl8)
        Me.TabControl2.Controls.Add(Me.UltraTabPageControl9)
        Me.TabControl2.Controls.Add(Me.UltraTabPageControl10)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.TabControl2.Size = New System.Drawing.Size(890, 352)
        Me.TabControl2.TabIndex = 7
        Me.TabControl2.TabPageMargins.Bottom = 10
        Me.TabControl2.TabPageMargins.Left = 10
        Me.TabControl2.TabPageMargins.Right = 10
        Me.TabControl2.TabPageMargins.Top = 10
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Primärenergiebedarf"
        UltraTab5.TabPage = Me.UltraTabPageControl5
        UltraTab5.Text = "Transmissionswärmeverlust"
        UltraTab6.TabPage = Me.UltraTabPageControl6
        UltraTab6.Text = "Einsparung"
        UltraTab7.TabPage = Me.UltraTabPageControl7
        UltraTab7.Text = "Wärmebrücken"
        UltraTab8.TabPage = Me.UltraTabPageControl8
        UltraTab8.Text = "Solarthermische Anlagen"
        UltraTab9.TabPage = Me.UltraTabPageControl9
        UltraTab9.Text = "Anlagen zur Stromerzeugung"
        UltraTab10.TabPage = Me.UltraTabPageControl10
        UltraTab10.Text = "Erneuerbare Energien"
        Me.TabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab4, UltraTab5, UltraTab6, UltraTab7, UltraTab8, UltraTab9, UltraTab10})
        Me.TabControl2.TabStop = False
        Me.TabControl2.ViewStyle = CType(4, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(868, 309)
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(814, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 8
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Abbrechen.Location = New System.Drawing.Point(698, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 7
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'TabControl
        '
        Me.TabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl2)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl3)
        Me.TabControl.Location = New System.Drawing.Point(12, 49)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabControl.Size = New System.Drawing.Size(912, 395)
        Me.TabControl.TabIndex = 6
        Me.TabControl.TabPageMargins.Bottom = 10
        Me.TabControl.TabPageMargins.Left = 10
        Me.TabControl.TabPageMargins.Right = 10
        Me.TabControl.TabPageMargins.Top = 10
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Investitionsobjekt / Antragsteller"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Basisangaben"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Anganben energetische Kennwerte"
        Me.TabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        Me.TabControl.TabStop = False
        Me.TabControl.ViewStyle = CType(4, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(890, 352)
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        Me.UltraToolTipManager1.DisplayStyle = Infragistics.Win.ToolTipDisplayStyle.BalloonTip
        Me.UltraToolTipManager1.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        '
        'Button_XML_speichern
        '
        Me.Button_XML_speichern.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_XML_speichern.Location = New System.Drawing.Point(12, 12)
        Me.Button_XML_speichern.Name = "Button_XML_speichern"
        Me.Button_XML_speichern.Size = New System.Drawing.Size(170, 31)
        Me.Button_XML_speichern.TabIndex = 9
        Me.Button_XML_speichern.Text = "KfW XML speichern"
        Me.Button_XML_speichern.UseVisualStyleBackColor = True
        '
        'Button_Projekt_auslesen
        '
        Me.Button_Projekt_auslesen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Projekt_auslesen.Location = New System.Drawing.Point(188, 12)
        Me.Button_Projekt_auslesen.Name = "Button_Projekt_auslesen"
        Me.Button_Projekt_auslesen.Size = New System.Drawing.Size(170, 31)
        Me.Button_Projekt_auslesen.TabIndex = 10
        Me.Button_Projekt_auslesen.Text = "Projekt auslesen"
        Me.Button_Projekt_auslesen.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Form_Export_KfW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(936, 564)
        Me.Controls.Add(Me.Button_Projekt_auslesen)
        Me.Controls.Add(Me.Button_XML_speichern)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.TabControl)
        Me.Name = "Form_Export_KfW"
        Me.Text = "Form_Export_KfW"
        Me.UltraTabPageControl12.ResumeLayout(False)
        CType(Me.Group_Photovoltaik, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Photovoltaik.ResumeLayout(False)
        Me.Group_Photovoltaik.PerformLayout()
        CType(Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Peakleistung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Flaeche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anlagenstromerzeugung_Photovoltaikanlage_Jahresertrag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl13.ResumeLayout(False)
        CType(Me.Group_Windkraft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Windkraft.ResumeLayout(False)
        Me.Group_Windkraft.PerformLayout()
        CType(Me.Text_Anlagenstromerzeugung_Windkraftanlage_Jahresertrag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl14.ResumeLayout(False)
        CType(Me.Group_KWKAnlage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_KWKAnlage.ResumeLayout(False)
        Me.Group_KWKAnlage.PerformLayout()
        CType(Me.Text_Anlagenstromerzeugung_KWKanlage_Jahresertrag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Group_Primaerenergiebedarf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Primaerenergiebedarf.ResumeLayout(False)
        Me.Group_Primaerenergiebedarf.PerformLayout()
        CType(Me.Text_PE_Referenz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_PE_Projekt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.Group_Transmissionswaermeverlust, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Transmissionswaermeverlust.ResumeLayout(False)
        Me.Group_Transmissionswaermeverlust.PerformLayout()
        CType(Me.Text_HT_Referenz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_HT_Projekt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.Group_Einsparung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Einsparung.ResumeLayout(False)
        Me.Group_Einsparung.PerformLayout()
        CType(Me.Text_Einsparungen_CO2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Einsparungen_Primaerenergie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Einsparungen_Endenergie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        CType(Me.Group_Waermebruecken, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Waermebruecken.ResumeLayout(False)
        Me.Group_Waermebruecken.PerformLayout()
        CType(Me.Text_Waermebrueckenansatz_Differenzierterwert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl8.ResumeLayout(False)
        CType(Me.Group_Solarthermische_Anlagen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Solarthermische_Anlagen.ResumeLayout(False)
        Me.Group_Solarthermische_Anlagen.PerformLayout()
        CType(Me.Text_Solarthermischeanlage_Waermeabgabe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Solarthermischeanlage_Kollektoren_Kollektorengroesse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Solarthermischeanlage_Heizungsunterstuetzung_Deckungsanteil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Solarthermischeanlage_Trinkwasserbereitung_Deckungsanteil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl9.ResumeLayout(False)
        CType(Me.Group_Anlage_Stromerzeugung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Anlage_Stromerzeugung.ResumeLayout(False)
        Me.Group_Anlage_Stromerzeugung.PerformLayout()
        CType(Me.Text_Anlagenstromerzeugung_Stromspeicherkapazitaet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl3.ResumeLayout(False)
        Me.UltraTabPageControl10.ResumeLayout(False)
        CType(Me.Group_Erneuerbare_Energien, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Erneuerbare_Energien.ResumeLayout(False)
        Me.Group_Erneuerbare_Energien.PerformLayout()
        CType(Me.Text_EEdeckungsanteile_Fernwaerme, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_EEdeckungsanteile_Verfeuerunggasfoermigebiomasse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_EEdeckungsanteile_Verfeuerungfesterbiomasse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_EEdeckungsanteile_Abwaermeabwasser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_EEdeckungsanteile_Umweltwaerme, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_EEdeckungsanteile_Geothermie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_EEdeckungsanteile_Eigenerzeugungstrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_EEdeckungsanteile_Solarthermie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Group_Antragsteller, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Antragsteller.ResumeLayout(False)
        Me.Group_Antragsteller.PerformLayout()
        CType(Me.Text_Anzahl_Wohnungen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_Investitionsobjekt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Investitionsobjekt.ResumeLayout(False)
        Me.Group_Investitionsobjekt.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Group_Basisanganben, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Basisanganben.ResumeLayout(False)
        Me.Group_Basisanganben.PerformLayout()
        CType(Me.Text_Aussentuerflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Fensterflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Umfassungsflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Gebaeudenutzflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Gebaeudevolumen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.TabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
