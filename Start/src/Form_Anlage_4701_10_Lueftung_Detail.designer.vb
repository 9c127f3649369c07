Partial Class Form_Anlage_4701_10_Lueftung_Detail
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Tab26 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab27 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab28 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab29 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab35 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab36 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab31 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab32 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Tab12 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab13 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab34 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Tab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Detailwerte_WRG = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Lueftung_Detailwerte_Grenz_Temperatur = New System.Windows.Forms.CheckBox()
        Me.Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator = New System.Windows.Forms.NumericUpDown()
        Me.Einheit_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator = New System.Windows.Forms.Label()
        Me.Text_Lueftung_Detailwerte_Grenz_Temperatur = New System.Windows.Forms.NumericUpDown()
        Me.Einheit_Lueftung_Detailwerte_Grenz_Temperatur = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Detailwerte_Grenz_Temperatur = New System.Windows.Forms.Label()
        Me.Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren = New System.Windows.Forms.ComboBox()
        Me.Label_Lueftung_Detailwerte_Schutz_Einfrieren = New System.Windows.Forms.Label()
        Me.Check_Lueftung_Detailwerte_Frostbetrieb_beruecksichtigt = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Detailwerte_WP = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraTabPageControl11 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Detailwerte_HR = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Detailwerte_Ventilator = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung = New System.Windows.Forms.CheckBox()
        Me.Text_Lueftung_Detailwerte_Leistungsbedarf_Regelung = New System.Windows.Forms.NumericUpDown()
        Me.Einheit_Lueftung_Detailwerte_Leistungsbedarf_Regelung = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Detailwerte_Leistungsbedarf_Regelung = New System.Windows.Forms.Label()
        Me.Check_Lueftung_Detailwerte_Leistungsbedarf_Regelung_beruecksichtigt = New System.Windows.Forms.CheckBox()
        Me.Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung = New System.Windows.Forms.NumericUpDown()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung = New System.Windows.Forms.Label()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Herstellerwerte_Allgemein = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Lueftung_Herstellerwerte_fg = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_fg = New System.Windows.Forms.Label()
        Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Anlage = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel_Anlage = New System.Windows.Forms.Label()
        Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Korrektur = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel_Korrektur = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel = New System.Windows.Forms.Label()
        Me.Text_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie = New System.Windows.Forms.Label()
        Me.Text_Lueftung_Herstellerwerte_Verteilung_Waermeverlust = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_Verteilung_Waermeverlust = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_Verteilung = New System.Windows.Forms.Label()
        Me.Text_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie = New System.Windows.Forms.Label()
        Me.Text_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_Uebergabe = New System.Windows.Forms.Label()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Herstellerwerte_WRG = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Lueftung_Herstellerwerte_WRG_Hilfsenergie = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_WRG_Hilfsenergie = New System.Windows.Forms.Label()
        Me.Text_Lueftung_Herstellerwerte_WRG_Aufwandszahl = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_WRG_Aufwandszahl = New System.Windows.Forms.Label()
        Me.Text_Lueftung_Herstellerwerte_WRG_Heizarbeit = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_WRG_Heizarbeit = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_WRG = New System.Windows.Forms.Label()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Herstellerwerte_WP = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Lueftung_Herstellerwerte_WP_Hilfsenergie = New System.Windows.Forms.NumericUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_WP_Hilfsenergie = New System.Windows.Forms.Label()
        Me.Text_Lueftung_Herstellerwerte_WP_Aufwandszahl = New System.Windows.Forms.NumericUpDown()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_WP_Aufwandszahl = New System.Windows.Forms.Label()
        Me.Text_Lueftung_Herstellerwerte_WP_Heizarbeit = New System.Windows.Forms.NumericUpDown()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_WP_Heizarbeit = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_WP = New System.Windows.Forms.Label()
        Me.Auswahl_Lueftung_Herstellerwerte_WP_Energietraeger = New System.Windows.Forms.ComboBox()
        Me.Label_Lueftung_Herstellerwerte_WP_Energietraeger = New System.Windows.Forms.Label()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Herstellerwerte_HR = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Lueftung_Herstellerwerte_HR_Hilfsenergie = New System.Windows.Forms.NumericUpDown()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_HR_Hilfsenergie = New System.Windows.Forms.Label()
        Me.Text_Lueftung_Herstellerwerte_HR_Aufwandszahl = New System.Windows.Forms.NumericUpDown()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_HR_Aufwandszahl = New System.Windows.Forms.Label()
        Me.Text_Lueftung_Herstellerwerte_HR_Heizarbeit = New System.Windows.Forms.NumericUpDown()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_HR_Heizarbeit = New System.Windows.Forms.Label()
        Me.Label_Lueftung_Herstellerwerte_HR = New System.Windows.Forms.Label()
        Me.Auswahl_Lueftung_Herstellerwerte_HR_Energietraeger = New System.Windows.Forms.ComboBox()
        Me.Label_Lueftung_Herstellerwerte_HR_Energietraeger = New System.Windows.Forms.Label()
        Me.UltraTabPageControl13 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Berechnungsverfahren = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Lueftung_Berechnungsverfahren = New System.Windows.Forms.Label()
        Me.Auswahl_Lueftung_Berechnungsverfahren = New System.Windows.Forms.ComboBox()
        Me.Frame_Allgemein = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Lueftung_Anlagenluftwechsel = New System.Windows.Forms.NumericUpDown()
        Me.Text_Lueftung_Waermebereitstellungsgrad = New System.Windows.Forms.NumericUpDown()
        Me.Auswahl_Lueftung_Versorgung = New System.Windows.Forms.ComboBox()
        Me.Label_Lueftung_Versorgung = New System.Windows.Forms.Label()
        Me.Auswahl_Lueftung_WP_Typ = New System.Windows.Forms.ComboBox()
        Me.Label_Lueftung_WP_Typ = New System.Windows.Forms.Label()
        Me.Auswahl_Lueftung_Regelung = New System.Windows.Forms.ComboBox()
        Me.Label_Lueftung_Regelung = New System.Windows.Forms.Label()
        Me.Auswahl_Lueftung_Anordnung = New System.Windows.Forms.ComboBox()
        Me.Label_Lueftung_Anordnung = New System.Windows.Forms.Label()
        Me.Auswahl_Lueftung_Auslegungstemperatur = New System.Windows.Forms.ComboBox()
        Me.Label_Lueftung_Auslegungstemperatur = New System.Windows.Forms.Label()
        Me.Auswahl_Lueftung_Waermeverlust = New System.Windows.Forms.ComboBox()
        Me.Label_Lueftung_Waermeverlust = New System.Windows.Forms.Label()
        Me.Auswahl_Lueftung_Ventilator = New System.Windows.Forms.ComboBox()
        Me.Label_Lueftung_Ventilator = New System.Windows.Forms.Label()
        Me.Auswahl_Lueftung_Anlagenluftwechsel = New System.Windows.Forms.ComboBox()
        Me.Label_Lueftung_Anlagenluftwechsel = New System.Windows.Forms.Label()
        Me.Auswahl_Lueftung_Waermebereitstellungsgrad = New System.Windows.Forms.ComboBox()
        Me.Label_Lueftung_Waermebereitstellungsgrad = New System.Windows.Forms.Label()
        Me.Check_Lueftung_HR = New System.Windows.Forms.CheckBox()
        Me.Label_Lueftung_HR = New System.Windows.Forms.Label()
        Me.Check_Lueftung_WP = New System.Windows.Forms.CheckBox()
        Me.Label_Lueftung_WP = New System.Windows.Forms.Label()
        Me.Check_Lueftung_WRG = New System.Windows.Forms.CheckBox()
        Me.Label_Lueftung_WRG = New System.Windows.Forms.Label()
        Me.Check_Lueftung_Abluftanlage = New System.Windows.Forms.CheckBox()
        Me.Label_Lueftung_Abluftanlage = New System.Windows.Forms.Label()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Text_Detailwert_Lueftung_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label_Detailwert_Lueftung_Bezeichnung = New System.Windows.Forms.Label()
        Me.UltraTabControl_Detailwerte = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage8 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage9 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl12 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabControl_Herstellerwerte = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabControl_Allgemein = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage10 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage11 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage12 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label_Bezeichnung = New System.Windows.Forms.Label()
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Text_Anteil = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label_Anteil = New System.Windows.Forms.Label()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.Button_VDI = New System.Windows.Forms.Button()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.Frame_Detailwerte_WRG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Detailwerte_WRG.SuspendLayout()
        CType(Me.Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Lueftung_Detailwerte_Grenz_Temperatur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl10.SuspendLayout()
        CType(Me.Frame_Detailwerte_WP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl11.SuspendLayout()
        CType(Me.Frame_Detailwerte_HR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl9.SuspendLayout()
        CType(Me.Frame_Detailwerte_Ventilator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Detailwerte_Ventilator.SuspendLayout()
        CType(Me.Text_Lueftung_Detailwerte_Leistungsbedarf_Regelung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Frame_Herstellerwerte_Allgemein, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Herstellerwerte_Allgemein.SuspendLayout()
        CType(Me.Text_Lueftung_Herstellerwerte_fg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Anlage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Korrektur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Lueftung_Herstellerwerte_Verteilung_Waermeverlust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Frame_Herstellerwerte_WRG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Herstellerwerte_WRG.SuspendLayout()
        CType(Me.Text_Lueftung_Herstellerwerte_WRG_Hilfsenergie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Lueftung_Herstellerwerte_WRG_Aufwandszahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Lueftung_Herstellerwerte_WRG_Heizarbeit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Frame_Herstellerwerte_WP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Herstellerwerte_WP.SuspendLayout()
        CType(Me.Text_Lueftung_Herstellerwerte_WP_Hilfsenergie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Lueftung_Herstellerwerte_WP_Aufwandszahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Lueftung_Herstellerwerte_WP_Heizarbeit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.Frame_Herstellerwerte_HR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Herstellerwerte_HR.SuspendLayout()
        CType(Me.Text_Lueftung_Herstellerwerte_HR_Hilfsenergie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Lueftung_Herstellerwerte_HR_Aufwandszahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Lueftung_Herstellerwerte_HR_Heizarbeit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl13.SuspendLayout()
        CType(Me.Frame_Berechnungsverfahren, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Berechnungsverfahren.SuspendLayout()
        CType(Me.Frame_Allgemein, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Allgemein.SuspendLayout()
        CType(Me.Text_Lueftung_Anlagenluftwechsel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Lueftung_Waermebereitstellungsgrad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.UltraTabControl_Detailwerte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl_Detailwerte.SuspendLayout()
        Me.UltraTabPageControl12.SuspendLayout()
        CType(Me.UltraTabControl_Herstellerwerte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl_Herstellerwerte.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.UltraTabControl_Allgemein, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl_Allgemein.SuspendLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        CType(Me.Text_Anteil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.Frame_Detailwerte_WRG)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(596, 328)
        '
        'Frame_Detailwerte_WRG
        '
        Me.Frame_Detailwerte_WRG.Controls.Add(Me.Check_Lueftung_Detailwerte_Grenz_Temperatur)
        Me.Frame_Detailwerte_WRG.Controls.Add(Me.Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator)
        Me.Frame_Detailwerte_WRG.Controls.Add(Me.Einheit_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator)
        Me.Frame_Detailwerte_WRG.Controls.Add(Me.Label_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator)
        Me.Frame_Detailwerte_WRG.Controls.Add(Me.Text_Lueftung_Detailwerte_Grenz_Temperatur)
        Me.Frame_Detailwerte_WRG.Controls.Add(Me.Einheit_Lueftung_Detailwerte_Grenz_Temperatur)
        Me.Frame_Detailwerte_WRG.Controls.Add(Me.Label_Lueftung_Detailwerte_Grenz_Temperatur)
        Me.Frame_Detailwerte_WRG.Controls.Add(Me.Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren)
        Me.Frame_Detailwerte_WRG.Controls.Add(Me.Label_Lueftung_Detailwerte_Schutz_Einfrieren)
        Me.Frame_Detailwerte_WRG.Controls.Add(Me.Check_Lueftung_Detailwerte_Frostbetrieb_beruecksichtigt)
        Me.Frame_Detailwerte_WRG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Detailwerte_WRG.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Detailwerte_WRG.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Detailwerte_WRG.Name = "Frame_Detailwerte_WRG"
        Me.Frame_Detailwerte_WRG.Size = New System.Drawing.Size(596, 328)
        Me.Frame_Detailwerte_WRG.TabIndex = 0
        Me.Frame_Detailwerte_WRG.Text = "Wärmerückgewinnung"
        Me.Frame_Detailwerte_WRG.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Check_Lueftung_Detailwerte_Grenz_Temperatur
        '
        Me.Check_Lueftung_Detailwerte_Grenz_Temperatur.AutoSize = True
        Me.Check_Lueftung_Detailwerte_Grenz_Temperatur.BackColor = System.Drawing.Color.Transparent
        Me.Check_Lueftung_Detailwerte_Grenz_Temperatur.Location = New System.Drawing.Point(379, 87)
        Me.Check_Lueftung_Detailwerte_Grenz_Temperatur.Name = "Check_Lueftung_Detailwerte_Grenz_Temperatur"
        Me.Check_Lueftung_Detailwerte_Grenz_Temperatur.Size = New System.Drawing.Size(15, 14)
        Me.Check_Lueftung_Detailwerte_Grenz_Temperatur.TabIndex = 162
        Me.Check_Lueftung_Detailwerte_Grenz_Temperatur.UseVisualStyleBackColor = False
        '
        'Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator
        '
        Me.Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.DecimalPlaces = 2
        Me.Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Enabled = False
        Me.Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Location = New System.Drawing.Point(285, 110)
        Me.Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Minimum = New Decimal(New Integer() {8, 0, 0, 65536})
        Me.Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Name = "Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator"
        Me.Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.TabIndex = 2
        Me.Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Value = New Decimal(New Integer() {8, 0, 0, 65536})
        '
        'Einheit_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator
        '
        Me.Einheit_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.AutoSize = True
        Me.Einheit_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Location = New System.Drawing.Point(255, 112)
        Me.Einheit_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Name = "Einheit_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator"
        Me.Einheit_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Size = New System.Drawing.Size(16, 13)
        Me.Einheit_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.TabIndex = 159
        Me.Einheit_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Text = "[-]"
        Me.Einheit_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator
        '
        Me.Label_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Location = New System.Drawing.Point(20, 110)
        Me.Label_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Name = "Label_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator"
        Me.Label_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.TabIndex = 161
        Me.Label_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.Text = "Korrekturfaktor für Laufzeit der Ventilatoren"
        Me.Label_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Lueftung_Detailwerte_Grenz_Temperatur
        '
        Me.Text_Lueftung_Detailwerte_Grenz_Temperatur.DecimalPlaces = 1
        Me.Text_Lueftung_Detailwerte_Grenz_Temperatur.Enabled = False
        Me.Text_Lueftung_Detailwerte_Grenz_Temperatur.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.Text_Lueftung_Detailwerte_Grenz_Temperatur.Location = New System.Drawing.Point(285, 84)
        Me.Text_Lueftung_Detailwerte_Grenz_Temperatur.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.Text_Lueftung_Detailwerte_Grenz_Temperatur.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.Text_Lueftung_Detailwerte_Grenz_Temperatur.Name = "Text_Lueftung_Detailwerte_Grenz_Temperatur"
        Me.Text_Lueftung_Detailwerte_Grenz_Temperatur.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Detailwerte_Grenz_Temperatur.TabIndex = 1
        Me.Text_Lueftung_Detailwerte_Grenz_Temperatur.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Einheit_Lueftung_Detailwerte_Grenz_Temperatur
        '
        Me.Einheit_Lueftung_Detailwerte_Grenz_Temperatur.AutoSize = True
        Me.Einheit_Lueftung_Detailwerte_Grenz_Temperatur.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Lueftung_Detailwerte_Grenz_Temperatur.Location = New System.Drawing.Point(255, 86)
        Me.Einheit_Lueftung_Detailwerte_Grenz_Temperatur.Name = "Einheit_Lueftung_Detailwerte_Grenz_Temperatur"
        Me.Einheit_Lueftung_Detailwerte_Grenz_Temperatur.Size = New System.Drawing.Size(24, 13)
        Me.Einheit_Lueftung_Detailwerte_Grenz_Temperatur.TabIndex = 156
        Me.Einheit_Lueftung_Detailwerte_Grenz_Temperatur.Text = "[°C]"
        Me.Einheit_Lueftung_Detailwerte_Grenz_Temperatur.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Detailwerte_Grenz_Temperatur
        '
        Me.Label_Lueftung_Detailwerte_Grenz_Temperatur.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Detailwerte_Grenz_Temperatur.Location = New System.Drawing.Point(20, 84)
        Me.Label_Lueftung_Detailwerte_Grenz_Temperatur.Name = "Label_Lueftung_Detailwerte_Grenz_Temperatur"
        Me.Label_Lueftung_Detailwerte_Grenz_Temperatur.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Detailwerte_Grenz_Temperatur.TabIndex = 158
        Me.Label_Lueftung_Detailwerte_Grenz_Temperatur.Text = "Grenz-Außentemperatur für Zulufterwärmung"
        Me.Label_Lueftung_Detailwerte_Grenz_Temperatur.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren
        '
        Me.Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren.DropDownHeight = 250
        Me.Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren.IntegralHeight = False
        Me.Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren.Location = New System.Drawing.Point(285, 57)
        Me.Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren.Name = "Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren"
        Me.Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren.Size = New System.Drawing.Size(241, 21)
        Me.Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren.TabIndex = 0
        '
        'Label_Lueftung_Detailwerte_Schutz_Einfrieren
        '
        Me.Label_Lueftung_Detailwerte_Schutz_Einfrieren.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Detailwerte_Schutz_Einfrieren.Location = New System.Drawing.Point(20, 58)
        Me.Label_Lueftung_Detailwerte_Schutz_Einfrieren.Name = "Label_Lueftung_Detailwerte_Schutz_Einfrieren"
        Me.Label_Lueftung_Detailwerte_Schutz_Einfrieren.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Detailwerte_Schutz_Einfrieren.TabIndex = 145
        Me.Label_Lueftung_Detailwerte_Schutz_Einfrieren.Text = "Schutz des Wärmeerzeugers vor Einfrieren"
        Me.Label_Lueftung_Detailwerte_Schutz_Einfrieren.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Lueftung_Detailwerte_Frostbetrieb_beruecksichtigt
        '
        Me.Check_Lueftung_Detailwerte_Frostbetrieb_beruecksichtigt.AutoSize = True
        Me.Check_Lueftung_Detailwerte_Frostbetrieb_beruecksichtigt.BackColor = System.Drawing.Color.Transparent
        Me.Check_Lueftung_Detailwerte_Frostbetrieb_beruecksichtigt.Location = New System.Drawing.Point(23, 30)
        Me.Check_Lueftung_Detailwerte_Frostbetrieb_beruecksichtigt.Name = "Check_Lueftung_Detailwerte_Frostbetrieb_beruecksichtigt"
        Me.Check_Lueftung_Detailwerte_Frostbetrieb_beruecksichtigt.Size = New System.Drawing.Size(503, 17)
        Me.Check_Lueftung_Detailwerte_Frostbetrieb_beruecksichtigt.TabIndex = 1
        Me.Check_Lueftung_Detailwerte_Frostbetrieb_beruecksichtigt.Text = "Gehäuseverluste, Frostbetrieb und Volumenbilanz bereits im Wärmebereitstellungsgr" & _
            "ad berücksichtigt."
        Me.Check_Lueftung_Detailwerte_Frostbetrieb_beruecksichtigt.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl10
        '
        Me.UltraTabPageControl10.Controls.Add(Me.Frame_Detailwerte_WP)
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(596, 328)
        '
        'Frame_Detailwerte_WP
        '
        Me.Frame_Detailwerte_WP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Detailwerte_WP.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Detailwerte_WP.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Detailwerte_WP.Name = "Frame_Detailwerte_WP"
        Me.Frame_Detailwerte_WP.Size = New System.Drawing.Size(596, 328)
        Me.Frame_Detailwerte_WP.TabIndex = 0
        Me.Frame_Detailwerte_WP.Text = "Wärmepumpe"
        Me.Frame_Detailwerte_WP.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'UltraTabPageControl11
        '
        Me.UltraTabPageControl11.Controls.Add(Me.Frame_Detailwerte_HR)
        Me.UltraTabPageControl11.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl11.Name = "UltraTabPageControl11"
        Me.UltraTabPageControl11.Size = New System.Drawing.Size(596, 328)
        '
        'Frame_Detailwerte_HR
        '
        Me.Frame_Detailwerte_HR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Detailwerte_HR.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Detailwerte_HR.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Detailwerte_HR.Name = "Frame_Detailwerte_HR"
        Me.Frame_Detailwerte_HR.Size = New System.Drawing.Size(596, 328)
        Me.Frame_Detailwerte_HR.TabIndex = 0
        Me.Frame_Detailwerte_HR.Text = "Heizregister"
        Me.Frame_Detailwerte_HR.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.Frame_Detailwerte_Ventilator)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(596, 328)
        '
        'Frame_Detailwerte_Ventilator
        '
        Me.Frame_Detailwerte_Ventilator.Controls.Add(Me.Check_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung)
        Me.Frame_Detailwerte_Ventilator.Controls.Add(Me.Text_Lueftung_Detailwerte_Leistungsbedarf_Regelung)
        Me.Frame_Detailwerte_Ventilator.Controls.Add(Me.Einheit_Lueftung_Detailwerte_Leistungsbedarf_Regelung)
        Me.Frame_Detailwerte_Ventilator.Controls.Add(Me.Label_Lueftung_Detailwerte_Leistungsbedarf_Regelung)
        Me.Frame_Detailwerte_Ventilator.Controls.Add(Me.Check_Lueftung_Detailwerte_Leistungsbedarf_Regelung_beruecksichtigt)
        Me.Frame_Detailwerte_Ventilator.Controls.Add(Me.Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung)
        Me.Frame_Detailwerte_Ventilator.Controls.Add(Me.Label39)
        Me.Frame_Detailwerte_Ventilator.Controls.Add(Me.Label_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung)
        Me.Frame_Detailwerte_Ventilator.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Detailwerte_Ventilator.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Detailwerte_Ventilator.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Detailwerte_Ventilator.Name = "Frame_Detailwerte_Ventilator"
        Me.Frame_Detailwerte_Ventilator.Size = New System.Drawing.Size(596, 328)
        Me.Frame_Detailwerte_Ventilator.TabIndex = 0
        Me.Frame_Detailwerte_Ventilator.Text = "Ventilator"
        Me.Frame_Detailwerte_Ventilator.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Check_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung
        '
        Me.Check_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.AutoSize = True
        Me.Check_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Location = New System.Drawing.Point(411, 28)
        Me.Check_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Name = "Check_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung"
        Me.Check_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Size = New System.Drawing.Size(15, 14)
        Me.Check_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.TabIndex = 161
        Me.Check_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.UseVisualStyleBackColor = False
        '
        'Text_Lueftung_Detailwerte_Leistungsbedarf_Regelung
        '
        Me.Text_Lueftung_Detailwerte_Leistungsbedarf_Regelung.DecimalPlaces = 2
        Me.Text_Lueftung_Detailwerte_Leistungsbedarf_Regelung.Location = New System.Drawing.Point(317, 86)
        Me.Text_Lueftung_Detailwerte_Leistungsbedarf_Regelung.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Lueftung_Detailwerte_Leistungsbedarf_Regelung.Name = "Text_Lueftung_Detailwerte_Leistungsbedarf_Regelung"
        Me.Text_Lueftung_Detailwerte_Leistungsbedarf_Regelung.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Detailwerte_Leistungsbedarf_Regelung.TabIndex = 158
        Me.Text_Lueftung_Detailwerte_Leistungsbedarf_Regelung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Einheit_Lueftung_Detailwerte_Leistungsbedarf_Regelung
        '
        Me.Einheit_Lueftung_Detailwerte_Leistungsbedarf_Regelung.AutoSize = True
        Me.Einheit_Lueftung_Detailwerte_Leistungsbedarf_Regelung.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Lueftung_Detailwerte_Leistungsbedarf_Regelung.Location = New System.Drawing.Point(258, 88)
        Me.Einheit_Lueftung_Detailwerte_Leistungsbedarf_Regelung.Name = "Einheit_Lueftung_Detailwerte_Leistungsbedarf_Regelung"
        Me.Einheit_Lueftung_Detailwerte_Leistungsbedarf_Regelung.Size = New System.Drawing.Size(24, 13)
        Me.Einheit_Lueftung_Detailwerte_Leistungsbedarf_Regelung.TabIndex = 157
        Me.Einheit_Lueftung_Detailwerte_Leistungsbedarf_Regelung.Text = "[W]"
        Me.Einheit_Lueftung_Detailwerte_Leistungsbedarf_Regelung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Detailwerte_Leistungsbedarf_Regelung
        '
        Me.Label_Lueftung_Detailwerte_Leistungsbedarf_Regelung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Detailwerte_Leistungsbedarf_Regelung.Location = New System.Drawing.Point(23, 86)
        Me.Label_Lueftung_Detailwerte_Leistungsbedarf_Regelung.Name = "Label_Lueftung_Detailwerte_Leistungsbedarf_Regelung"
        Me.Label_Lueftung_Detailwerte_Leistungsbedarf_Regelung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Detailwerte_Leistungsbedarf_Regelung.TabIndex = 159
        Me.Label_Lueftung_Detailwerte_Leistungsbedarf_Regelung.Text = "Leistungsbedarf der Regelung"
        Me.Label_Lueftung_Detailwerte_Leistungsbedarf_Regelung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Lueftung_Detailwerte_Leistungsbedarf_Regelung_beruecksichtigt
        '
        Me.Check_Lueftung_Detailwerte_Leistungsbedarf_Regelung_beruecksichtigt.AutoSize = True
        Me.Check_Lueftung_Detailwerte_Leistungsbedarf_Regelung_beruecksichtigt.BackColor = System.Drawing.Color.Transparent
        Me.Check_Lueftung_Detailwerte_Leistungsbedarf_Regelung_beruecksichtigt.Location = New System.Drawing.Point(25, 58)
        Me.Check_Lueftung_Detailwerte_Leistungsbedarf_Regelung_beruecksichtigt.Name = "Check_Lueftung_Detailwerte_Leistungsbedarf_Regelung_beruecksichtigt"
        Me.Check_Lueftung_Detailwerte_Leistungsbedarf_Regelung_beruecksichtigt.Size = New System.Drawing.Size(337, 17)
        Me.Check_Lueftung_Detailwerte_Leistungsbedarf_Regelung_beruecksichtigt.TabIndex = 156
        Me.Check_Lueftung_Detailwerte_Leistungsbedarf_Regelung_beruecksichtigt.Text = "Hilfsenergiebedarf der Regelung in der Ventilatorleistung enthalten"
        Me.Check_Lueftung_Detailwerte_Leistungsbedarf_Regelung_beruecksichtigt.UseVisualStyleBackColor = False
        '
        'Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung
        '
        Me.Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.DecimalPlaces = 2
        Me.Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Enabled = False
        Me.Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Location = New System.Drawing.Point(317, 25)
        Me.Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Name = "Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung"
        Me.Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.TabIndex = 0
        Me.Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Location = New System.Drawing.Point(258, 27)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(46, 13)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "[W/m³h]"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung
        '
        Me.Label_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Location = New System.Drawing.Point(23, 25)
        Me.Label_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Name = "Label_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung"
        Me.Label_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.TabIndex = 155
        Me.Label_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.Text = "Volumenbezogene Ventilatorleistung"
        Me.Label_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Frame_Herstellerwerte_Allgemein)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(596, 357)
        '
        'Frame_Herstellerwerte_Allgemein
        '
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Text_Lueftung_Herstellerwerte_fg)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Label21)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Label_Lueftung_Herstellerwerte_fg)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Anlage)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Label18)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Label_Lueftung_Herstellerwerte_Luftwechsel_Anlage)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Korrektur)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Label7)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Label_Lueftung_Herstellerwerte_Luftwechsel_Korrektur)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Label_Lueftung_Herstellerwerte_Luftwechsel)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Text_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Label1)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Label_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Text_Lueftung_Herstellerwerte_Verteilung_Waermeverlust)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Label4)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Label_Lueftung_Herstellerwerte_Verteilung_Waermeverlust)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Label_Lueftung_Herstellerwerte_Verteilung)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Text_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Label20)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Label_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Text_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Label9)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Label_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust)
        Me.Frame_Herstellerwerte_Allgemein.Controls.Add(Me.Label_Lueftung_Herstellerwerte_Uebergabe)
        Me.Frame_Herstellerwerte_Allgemein.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Herstellerwerte_Allgemein.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Herstellerwerte_Allgemein.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Herstellerwerte_Allgemein.Name = "Frame_Herstellerwerte_Allgemein"
        Me.Frame_Herstellerwerte_Allgemein.Size = New System.Drawing.Size(596, 357)
        Me.Frame_Herstellerwerte_Allgemein.TabIndex = 0
        Me.Frame_Herstellerwerte_Allgemein.Text = "Allgemeines"
        Me.Frame_Herstellerwerte_Allgemein.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_Lueftung_Herstellerwerte_fg
        '
        Me.Text_Lueftung_Herstellerwerte_fg.DecimalPlaces = 2
        Me.Text_Lueftung_Herstellerwerte_fg.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Lueftung_Herstellerwerte_fg.Location = New System.Drawing.Point(239, 261)
        Me.Text_Lueftung_Herstellerwerte_fg.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Lueftung_Herstellerwerte_fg.Name = "Text_Lueftung_Herstellerwerte_fg"
        Me.Text_Lueftung_Herstellerwerte_fg.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Herstellerwerte_fg.TabIndex = 6
        Me.Text_Lueftung_Herstellerwerte_fg.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(180, 263)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(16, 13)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "[-]"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_fg
        '
        Me.Label_Lueftung_Herstellerwerte_fg.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_fg.Location = New System.Drawing.Point(23, 261)
        Me.Label_Lueftung_Herstellerwerte_fg.Name = "Label_Lueftung_Herstellerwerte_fg"
        Me.Label_Lueftung_Herstellerwerte_fg.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_fg.TabIndex = 176
        Me.Label_Lueftung_Herstellerwerte_fg.Text = "Korrekturfaktor fg"
        Me.Label_Lueftung_Herstellerwerte_fg.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Lueftung_Herstellerwerte_Luftwechsel_Anlage
        '
        Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Anlage.DecimalPlaces = 2
        Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Anlage.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Anlage.Location = New System.Drawing.Point(239, 209)
        Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Anlage.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Anlage.Minimum = New Decimal(New Integer() {4, 0, 0, 65536})
        Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Anlage.Name = "Text_Lueftung_Herstellerwerte_Luftwechsel_Anlage"
        Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Anlage.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Anlage.TabIndex = 4
        Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Anlage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Anlage.Value = New Decimal(New Integer() {4, 0, 0, 65536})
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(180, 211)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(30, 13)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "[1/h]"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_Luftwechsel_Anlage
        '
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel_Anlage.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel_Anlage.Location = New System.Drawing.Point(23, 209)
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel_Anlage.Name = "Label_Lueftung_Herstellerwerte_Luftwechsel_Anlage"
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel_Anlage.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel_Anlage.TabIndex = 173
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel_Anlage.Text = "Anlagen-Luftwechsel"
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel_Anlage.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Lueftung_Herstellerwerte_Luftwechsel_Korrektur
        '
        Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Korrektur.DecimalPlaces = 2
        Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Korrektur.Location = New System.Drawing.Point(239, 235)
        Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Korrektur.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Korrektur.Name = "Text_Lueftung_Herstellerwerte_Luftwechsel_Korrektur"
        Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Korrektur.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Korrektur.TabIndex = 5
        Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Korrektur.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(180, 237)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "[kWh/m²a]"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_Luftwechsel_Korrektur
        '
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel_Korrektur.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel_Korrektur.Location = New System.Drawing.Point(23, 235)
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel_Korrektur.Name = "Label_Lueftung_Herstellerwerte_Luftwechsel_Korrektur"
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel_Korrektur.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel_Korrektur.TabIndex = 169
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel_Korrektur.Text = "Luftwechsel-Korrektur"
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel_Korrektur.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_Luftwechsel
        '
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel.Location = New System.Drawing.Point(23, 183)
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel.Name = "Label_Lueftung_Herstellerwerte_Luftwechsel"
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel.TabIndex = 167
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel.Text = "Luftwechsel"
        Me.Label_Lueftung_Herstellerwerte_Luftwechsel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie
        '
        Me.Text_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie.DecimalPlaces = 2
        Me.Text_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie.Location = New System.Drawing.Point(239, 156)
        Me.Text_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie.Name = "Text_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie"
        Me.Text_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie.TabIndex = 3
        Me.Text_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(180, 158)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "[kWh/m²a]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie
        '
        Me.Label_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie.Location = New System.Drawing.Point(23, 156)
        Me.Label_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie.Name = "Label_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie"
        Me.Label_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie.TabIndex = 165
        Me.Label_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie.Text = "Hilfsenergie"
        Me.Label_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Lueftung_Herstellerwerte_Verteilung_Waermeverlust
        '
        Me.Text_Lueftung_Herstellerwerte_Verteilung_Waermeverlust.DecimalPlaces = 2
        Me.Text_Lueftung_Herstellerwerte_Verteilung_Waermeverlust.Location = New System.Drawing.Point(239, 130)
        Me.Text_Lueftung_Herstellerwerte_Verteilung_Waermeverlust.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Lueftung_Herstellerwerte_Verteilung_Waermeverlust.Name = "Text_Lueftung_Herstellerwerte_Verteilung_Waermeverlust"
        Me.Text_Lueftung_Herstellerwerte_Verteilung_Waermeverlust.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Herstellerwerte_Verteilung_Waermeverlust.TabIndex = 2
        Me.Text_Lueftung_Herstellerwerte_Verteilung_Waermeverlust.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(180, 132)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "[kWh/m²a]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_Verteilung_Waermeverlust
        '
        Me.Label_Lueftung_Herstellerwerte_Verteilung_Waermeverlust.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_Verteilung_Waermeverlust.Location = New System.Drawing.Point(23, 130)
        Me.Label_Lueftung_Herstellerwerte_Verteilung_Waermeverlust.Name = "Label_Lueftung_Herstellerwerte_Verteilung_Waermeverlust"
        Me.Label_Lueftung_Herstellerwerte_Verteilung_Waermeverlust.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_Verteilung_Waermeverlust.TabIndex = 163
        Me.Label_Lueftung_Herstellerwerte_Verteilung_Waermeverlust.Text = "Wärmeverlust"
        Me.Label_Lueftung_Herstellerwerte_Verteilung_Waermeverlust.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_Verteilung
        '
        Me.Label_Lueftung_Herstellerwerte_Verteilung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_Verteilung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Lueftung_Herstellerwerte_Verteilung.Location = New System.Drawing.Point(23, 104)
        Me.Label_Lueftung_Herstellerwerte_Verteilung.Name = "Label_Lueftung_Herstellerwerte_Verteilung"
        Me.Label_Lueftung_Herstellerwerte_Verteilung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_Verteilung.TabIndex = 161
        Me.Label_Lueftung_Herstellerwerte_Verteilung.Text = "Verteilung"
        Me.Label_Lueftung_Herstellerwerte_Verteilung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie
        '
        Me.Text_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie.DecimalPlaces = 2
        Me.Text_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie.Location = New System.Drawing.Point(239, 77)
        Me.Text_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie.Name = "Text_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie"
        Me.Text_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie.TabIndex = 1
        Me.Text_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(180, 79)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 13)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "[kWh/m²a]"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie
        '
        Me.Label_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie.Location = New System.Drawing.Point(23, 77)
        Me.Label_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie.Name = "Label_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie"
        Me.Label_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie.TabIndex = 157
        Me.Label_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie.Text = "Hilfsenergie"
        Me.Label_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust
        '
        Me.Text_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust.DecimalPlaces = 2
        Me.Text_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust.Location = New System.Drawing.Point(239, 51)
        Me.Text_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust.Name = "Text_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust"
        Me.Text_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust.TabIndex = 0
        Me.Text_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(180, 53)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "[kWh/m²a]"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust
        '
        Me.Label_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust.Location = New System.Drawing.Point(23, 51)
        Me.Label_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust.Name = "Label_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust"
        Me.Label_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust.TabIndex = 155
        Me.Label_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust.Text = "Wärmeverlust"
        Me.Label_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_Uebergabe
        '
        Me.Label_Lueftung_Herstellerwerte_Uebergabe.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_Uebergabe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Lueftung_Herstellerwerte_Uebergabe.Location = New System.Drawing.Point(23, 25)
        Me.Label_Lueftung_Herstellerwerte_Uebergabe.Name = "Label_Lueftung_Herstellerwerte_Uebergabe"
        Me.Label_Lueftung_Herstellerwerte_Uebergabe.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_Uebergabe.TabIndex = 153
        Me.Label_Lueftung_Herstellerwerte_Uebergabe.Text = "Übergabe"
        Me.Label_Lueftung_Herstellerwerte_Uebergabe.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Frame_Herstellerwerte_WRG)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(596, 357)
        '
        'Frame_Herstellerwerte_WRG
        '
        Me.Frame_Herstellerwerte_WRG.Controls.Add(Me.Text_Lueftung_Herstellerwerte_WRG_Hilfsenergie)
        Me.Frame_Herstellerwerte_WRG.Controls.Add(Me.Label16)
        Me.Frame_Herstellerwerte_WRG.Controls.Add(Me.Label_Lueftung_Herstellerwerte_WRG_Hilfsenergie)
        Me.Frame_Herstellerwerte_WRG.Controls.Add(Me.Text_Lueftung_Herstellerwerte_WRG_Aufwandszahl)
        Me.Frame_Herstellerwerte_WRG.Controls.Add(Me.Label11)
        Me.Frame_Herstellerwerte_WRG.Controls.Add(Me.Label_Lueftung_Herstellerwerte_WRG_Aufwandszahl)
        Me.Frame_Herstellerwerte_WRG.Controls.Add(Me.Text_Lueftung_Herstellerwerte_WRG_Heizarbeit)
        Me.Frame_Herstellerwerte_WRG.Controls.Add(Me.Label13)
        Me.Frame_Herstellerwerte_WRG.Controls.Add(Me.Label_Lueftung_Herstellerwerte_WRG_Heizarbeit)
        Me.Frame_Herstellerwerte_WRG.Controls.Add(Me.Label_Lueftung_Herstellerwerte_WRG)
        Me.Frame_Herstellerwerte_WRG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Herstellerwerte_WRG.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Herstellerwerte_WRG.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Herstellerwerte_WRG.Name = "Frame_Herstellerwerte_WRG"
        Me.Frame_Herstellerwerte_WRG.Size = New System.Drawing.Size(596, 357)
        Me.Frame_Herstellerwerte_WRG.TabIndex = 0
        Me.Frame_Herstellerwerte_WRG.Text = "Wärmerückgewinnung"
        Me.Frame_Herstellerwerte_WRG.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_Lueftung_Herstellerwerte_WRG_Hilfsenergie
        '
        Me.Text_Lueftung_Herstellerwerte_WRG_Hilfsenergie.DecimalPlaces = 2
        Me.Text_Lueftung_Herstellerwerte_WRG_Hilfsenergie.Location = New System.Drawing.Point(239, 103)
        Me.Text_Lueftung_Herstellerwerte_WRG_Hilfsenergie.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Lueftung_Herstellerwerte_WRG_Hilfsenergie.Name = "Text_Lueftung_Herstellerwerte_WRG_Hilfsenergie"
        Me.Text_Lueftung_Herstellerwerte_WRG_Hilfsenergie.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Herstellerwerte_WRG_Hilfsenergie.TabIndex = 2
        Me.Text_Lueftung_Herstellerwerte_WRG_Hilfsenergie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(180, 105)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 13)
        Me.Label16.TabIndex = 173
        Me.Label16.Text = "[kWh/m²a]"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_WRG_Hilfsenergie
        '
        Me.Label_Lueftung_Herstellerwerte_WRG_Hilfsenergie.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_WRG_Hilfsenergie.Location = New System.Drawing.Point(23, 103)
        Me.Label_Lueftung_Herstellerwerte_WRG_Hilfsenergie.Name = "Label_Lueftung_Herstellerwerte_WRG_Hilfsenergie"
        Me.Label_Lueftung_Herstellerwerte_WRG_Hilfsenergie.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_WRG_Hilfsenergie.TabIndex = 174
        Me.Label_Lueftung_Herstellerwerte_WRG_Hilfsenergie.Text = "Hilfsenergie"
        Me.Label_Lueftung_Herstellerwerte_WRG_Hilfsenergie.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Lueftung_Herstellerwerte_WRG_Aufwandszahl
        '
        Me.Text_Lueftung_Herstellerwerte_WRG_Aufwandszahl.DecimalPlaces = 2
        Me.Text_Lueftung_Herstellerwerte_WRG_Aufwandszahl.Enabled = False
        Me.Text_Lueftung_Herstellerwerte_WRG_Aufwandszahl.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Lueftung_Herstellerwerte_WRG_Aufwandszahl.Location = New System.Drawing.Point(239, 77)
        Me.Text_Lueftung_Herstellerwerte_WRG_Aufwandszahl.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Lueftung_Herstellerwerte_WRG_Aufwandszahl.Name = "Text_Lueftung_Herstellerwerte_WRG_Aufwandszahl"
        Me.Text_Lueftung_Herstellerwerte_WRG_Aufwandszahl.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Herstellerwerte_WRG_Aufwandszahl.TabIndex = 1
        Me.Text_Lueftung_Herstellerwerte_WRG_Aufwandszahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(180, 79)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 13)
        Me.Label11.TabIndex = 169
        Me.Label11.Text = "[-]"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_WRG_Aufwandszahl
        '
        Me.Label_Lueftung_Herstellerwerte_WRG_Aufwandszahl.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_WRG_Aufwandszahl.Enabled = False
        Me.Label_Lueftung_Herstellerwerte_WRG_Aufwandszahl.Location = New System.Drawing.Point(23, 77)
        Me.Label_Lueftung_Herstellerwerte_WRG_Aufwandszahl.Name = "Label_Lueftung_Herstellerwerte_WRG_Aufwandszahl"
        Me.Label_Lueftung_Herstellerwerte_WRG_Aufwandszahl.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_WRG_Aufwandszahl.TabIndex = 170
        Me.Label_Lueftung_Herstellerwerte_WRG_Aufwandszahl.Text = "Aufwandszahl"
        Me.Label_Lueftung_Herstellerwerte_WRG_Aufwandszahl.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Lueftung_Herstellerwerte_WRG_Heizarbeit
        '
        Me.Text_Lueftung_Herstellerwerte_WRG_Heizarbeit.DecimalPlaces = 2
        Me.Text_Lueftung_Herstellerwerte_WRG_Heizarbeit.Location = New System.Drawing.Point(239, 51)
        Me.Text_Lueftung_Herstellerwerte_WRG_Heizarbeit.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Lueftung_Herstellerwerte_WRG_Heizarbeit.Name = "Text_Lueftung_Herstellerwerte_WRG_Heizarbeit"
        Me.Text_Lueftung_Herstellerwerte_WRG_Heizarbeit.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Herstellerwerte_WRG_Heizarbeit.TabIndex = 0
        Me.Text_Lueftung_Herstellerwerte_WRG_Heizarbeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(180, 53)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 13)
        Me.Label13.TabIndex = 167
        Me.Label13.Text = "[kWh/m²a]"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_WRG_Heizarbeit
        '
        Me.Label_Lueftung_Herstellerwerte_WRG_Heizarbeit.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_WRG_Heizarbeit.Location = New System.Drawing.Point(23, 51)
        Me.Label_Lueftung_Herstellerwerte_WRG_Heizarbeit.Name = "Label_Lueftung_Herstellerwerte_WRG_Heizarbeit"
        Me.Label_Lueftung_Herstellerwerte_WRG_Heizarbeit.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_WRG_Heizarbeit.TabIndex = 168
        Me.Label_Lueftung_Herstellerwerte_WRG_Heizarbeit.Text = "Jahres-Heizarbeit"
        Me.Label_Lueftung_Herstellerwerte_WRG_Heizarbeit.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_WRG
        '
        Me.Label_Lueftung_Herstellerwerte_WRG.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_WRG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Lueftung_Herstellerwerte_WRG.Location = New System.Drawing.Point(23, 25)
        Me.Label_Lueftung_Herstellerwerte_WRG.Name = "Label_Lueftung_Herstellerwerte_WRG"
        Me.Label_Lueftung_Herstellerwerte_WRG.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_WRG.TabIndex = 166
        Me.Label_Lueftung_Herstellerwerte_WRG.Text = "Wärmerückgewinnung"
        Me.Label_Lueftung_Herstellerwerte_WRG.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Frame_Herstellerwerte_WP)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(596, 357)
        '
        'Frame_Herstellerwerte_WP
        '
        Me.Frame_Herstellerwerte_WP.Controls.Add(Me.Text_Lueftung_Herstellerwerte_WP_Hilfsenergie)
        Me.Frame_Herstellerwerte_WP.Controls.Add(Me.Label23)
        Me.Frame_Herstellerwerte_WP.Controls.Add(Me.Label_Lueftung_Herstellerwerte_WP_Hilfsenergie)
        Me.Frame_Herstellerwerte_WP.Controls.Add(Me.Text_Lueftung_Herstellerwerte_WP_Aufwandszahl)
        Me.Frame_Herstellerwerte_WP.Controls.Add(Me.Label25)
        Me.Frame_Herstellerwerte_WP.Controls.Add(Me.Label_Lueftung_Herstellerwerte_WP_Aufwandszahl)
        Me.Frame_Herstellerwerte_WP.Controls.Add(Me.Text_Lueftung_Herstellerwerte_WP_Heizarbeit)
        Me.Frame_Herstellerwerte_WP.Controls.Add(Me.Label27)
        Me.Frame_Herstellerwerte_WP.Controls.Add(Me.Label_Lueftung_Herstellerwerte_WP_Heizarbeit)
        Me.Frame_Herstellerwerte_WP.Controls.Add(Me.Label_Lueftung_Herstellerwerte_WP)
        Me.Frame_Herstellerwerte_WP.Controls.Add(Me.Auswahl_Lueftung_Herstellerwerte_WP_Energietraeger)
        Me.Frame_Herstellerwerte_WP.Controls.Add(Me.Label_Lueftung_Herstellerwerte_WP_Energietraeger)
        Me.Frame_Herstellerwerte_WP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Herstellerwerte_WP.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Herstellerwerte_WP.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Herstellerwerte_WP.Name = "Frame_Herstellerwerte_WP"
        Me.Frame_Herstellerwerte_WP.Size = New System.Drawing.Size(596, 357)
        Me.Frame_Herstellerwerte_WP.TabIndex = 0
        Me.Frame_Herstellerwerte_WP.Text = "Wärmepumpe"
        Me.Frame_Herstellerwerte_WP.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_Lueftung_Herstellerwerte_WP_Hilfsenergie
        '
        Me.Text_Lueftung_Herstellerwerte_WP_Hilfsenergie.DecimalPlaces = 2
        Me.Text_Lueftung_Herstellerwerte_WP_Hilfsenergie.Location = New System.Drawing.Point(239, 103)
        Me.Text_Lueftung_Herstellerwerte_WP_Hilfsenergie.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Lueftung_Herstellerwerte_WP_Hilfsenergie.Name = "Text_Lueftung_Herstellerwerte_WP_Hilfsenergie"
        Me.Text_Lueftung_Herstellerwerte_WP_Hilfsenergie.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Herstellerwerte_WP_Hilfsenergie.TabIndex = 2
        Me.Text_Lueftung_Herstellerwerte_WP_Hilfsenergie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(180, 105)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(58, 13)
        Me.Label23.TabIndex = 173
        Me.Label23.Text = "[kWh/m²a]"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_WP_Hilfsenergie
        '
        Me.Label_Lueftung_Herstellerwerte_WP_Hilfsenergie.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_WP_Hilfsenergie.Location = New System.Drawing.Point(23, 103)
        Me.Label_Lueftung_Herstellerwerte_WP_Hilfsenergie.Name = "Label_Lueftung_Herstellerwerte_WP_Hilfsenergie"
        Me.Label_Lueftung_Herstellerwerte_WP_Hilfsenergie.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_WP_Hilfsenergie.TabIndex = 174
        Me.Label_Lueftung_Herstellerwerte_WP_Hilfsenergie.Text = "Hilfsenergie"
        Me.Label_Lueftung_Herstellerwerte_WP_Hilfsenergie.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Lueftung_Herstellerwerte_WP_Aufwandszahl
        '
        Me.Text_Lueftung_Herstellerwerte_WP_Aufwandszahl.DecimalPlaces = 2
        Me.Text_Lueftung_Herstellerwerte_WP_Aufwandszahl.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Lueftung_Herstellerwerte_WP_Aufwandszahl.Location = New System.Drawing.Point(239, 77)
        Me.Text_Lueftung_Herstellerwerte_WP_Aufwandszahl.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Lueftung_Herstellerwerte_WP_Aufwandszahl.Name = "Text_Lueftung_Herstellerwerte_WP_Aufwandszahl"
        Me.Text_Lueftung_Herstellerwerte_WP_Aufwandszahl.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Herstellerwerte_WP_Aufwandszahl.TabIndex = 1
        Me.Text_Lueftung_Herstellerwerte_WP_Aufwandszahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(180, 79)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(16, 13)
        Me.Label25.TabIndex = 169
        Me.Label25.Text = "[-]"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_WP_Aufwandszahl
        '
        Me.Label_Lueftung_Herstellerwerte_WP_Aufwandszahl.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_WP_Aufwandszahl.Location = New System.Drawing.Point(23, 77)
        Me.Label_Lueftung_Herstellerwerte_WP_Aufwandszahl.Name = "Label_Lueftung_Herstellerwerte_WP_Aufwandszahl"
        Me.Label_Lueftung_Herstellerwerte_WP_Aufwandszahl.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_WP_Aufwandszahl.TabIndex = 170
        Me.Label_Lueftung_Herstellerwerte_WP_Aufwandszahl.Text = "Aufwandszahl"
        Me.Label_Lueftung_Herstellerwerte_WP_Aufwandszahl.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Lueftung_Herstellerwerte_WP_Heizarbeit
        '
        Me.Text_Lueftung_Herstellerwerte_WP_Heizarbeit.DecimalPlaces = 2
        Me.Text_Lueftung_Herstellerwerte_WP_Heizarbeit.Location = New System.Drawing.Point(239, 51)
        Me.Text_Lueftung_Herstellerwerte_WP_Heizarbeit.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Lueftung_Herstellerwerte_WP_Heizarbeit.Name = "Text_Lueftung_Herstellerwerte_WP_Heizarbeit"
        Me.Text_Lueftung_Herstellerwerte_WP_Heizarbeit.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Herstellerwerte_WP_Heizarbeit.TabIndex = 0
        Me.Text_Lueftung_Herstellerwerte_WP_Heizarbeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(180, 53)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(58, 13)
        Me.Label27.TabIndex = 167
        Me.Label27.Text = "[kWh/m²a]"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_WP_Heizarbeit
        '
        Me.Label_Lueftung_Herstellerwerte_WP_Heizarbeit.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_WP_Heizarbeit.Location = New System.Drawing.Point(23, 51)
        Me.Label_Lueftung_Herstellerwerte_WP_Heizarbeit.Name = "Label_Lueftung_Herstellerwerte_WP_Heizarbeit"
        Me.Label_Lueftung_Herstellerwerte_WP_Heizarbeit.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_WP_Heizarbeit.TabIndex = 168
        Me.Label_Lueftung_Herstellerwerte_WP_Heizarbeit.Text = "Jahres-Heizarbeit"
        Me.Label_Lueftung_Herstellerwerte_WP_Heizarbeit.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_WP
        '
        Me.Label_Lueftung_Herstellerwerte_WP.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_WP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Lueftung_Herstellerwerte_WP.Location = New System.Drawing.Point(23, 25)
        Me.Label_Lueftung_Herstellerwerte_WP.Name = "Label_Lueftung_Herstellerwerte_WP"
        Me.Label_Lueftung_Herstellerwerte_WP.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_WP.TabIndex = 166
        Me.Label_Lueftung_Herstellerwerte_WP.Text = "Wärmepumpe"
        Me.Label_Lueftung_Herstellerwerte_WP.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Lueftung_Herstellerwerte_WP_Energietraeger
        '
        Me.Auswahl_Lueftung_Herstellerwerte_WP_Energietraeger.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Lueftung_Herstellerwerte_WP_Energietraeger.DropDownHeight = 250
        Me.Auswahl_Lueftung_Herstellerwerte_WP_Energietraeger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Lueftung_Herstellerwerte_WP_Energietraeger.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Lueftung_Herstellerwerte_WP_Energietraeger.IntegralHeight = False
        Me.Auswahl_Lueftung_Herstellerwerte_WP_Energietraeger.Location = New System.Drawing.Point(239, 129)
        Me.Auswahl_Lueftung_Herstellerwerte_WP_Energietraeger.Name = "Auswahl_Lueftung_Herstellerwerte_WP_Energietraeger"
        Me.Auswahl_Lueftung_Herstellerwerte_WP_Energietraeger.Size = New System.Drawing.Size(308, 21)
        Me.Auswahl_Lueftung_Herstellerwerte_WP_Energietraeger.TabIndex = 3
        '
        'Label_Lueftung_Herstellerwerte_WP_Energietraeger
        '
        Me.Label_Lueftung_Herstellerwerte_WP_Energietraeger.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_WP_Energietraeger.Location = New System.Drawing.Point(23, 130)
        Me.Label_Lueftung_Herstellerwerte_WP_Energietraeger.Name = "Label_Lueftung_Herstellerwerte_WP_Energietraeger"
        Me.Label_Lueftung_Herstellerwerte_WP_Energietraeger.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_WP_Energietraeger.TabIndex = 163
        Me.Label_Lueftung_Herstellerwerte_WP_Energietraeger.Text = "Energieträger"
        Me.Label_Lueftung_Herstellerwerte_WP_Energietraeger.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Frame_Herstellerwerte_HR)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(596, 357)
        '
        'Frame_Herstellerwerte_HR
        '
        Me.Frame_Herstellerwerte_HR.Controls.Add(Me.Text_Lueftung_Herstellerwerte_HR_Hilfsenergie)
        Me.Frame_Herstellerwerte_HR.Controls.Add(Me.Label31)
        Me.Frame_Herstellerwerte_HR.Controls.Add(Me.Label_Lueftung_Herstellerwerte_HR_Hilfsenergie)
        Me.Frame_Herstellerwerte_HR.Controls.Add(Me.Text_Lueftung_Herstellerwerte_HR_Aufwandszahl)
        Me.Frame_Herstellerwerte_HR.Controls.Add(Me.Label33)
        Me.Frame_Herstellerwerte_HR.Controls.Add(Me.Label_Lueftung_Herstellerwerte_HR_Aufwandszahl)
        Me.Frame_Herstellerwerte_HR.Controls.Add(Me.Text_Lueftung_Herstellerwerte_HR_Heizarbeit)
        Me.Frame_Herstellerwerte_HR.Controls.Add(Me.Label35)
        Me.Frame_Herstellerwerte_HR.Controls.Add(Me.Label_Lueftung_Herstellerwerte_HR_Heizarbeit)
        Me.Frame_Herstellerwerte_HR.Controls.Add(Me.Label_Lueftung_Herstellerwerte_HR)
        Me.Frame_Herstellerwerte_HR.Controls.Add(Me.Auswahl_Lueftung_Herstellerwerte_HR_Energietraeger)
        Me.Frame_Herstellerwerte_HR.Controls.Add(Me.Label_Lueftung_Herstellerwerte_HR_Energietraeger)
        Me.Frame_Herstellerwerte_HR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Herstellerwerte_HR.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Herstellerwerte_HR.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Herstellerwerte_HR.Name = "Frame_Herstellerwerte_HR"
        Me.Frame_Herstellerwerte_HR.Size = New System.Drawing.Size(596, 357)
        Me.Frame_Herstellerwerte_HR.TabIndex = 0
        Me.Frame_Herstellerwerte_HR.Text = "Heizregister"
        Me.Frame_Herstellerwerte_HR.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_Lueftung_Herstellerwerte_HR_Hilfsenergie
        '
        Me.Text_Lueftung_Herstellerwerte_HR_Hilfsenergie.DecimalPlaces = 2
        Me.Text_Lueftung_Herstellerwerte_HR_Hilfsenergie.Location = New System.Drawing.Point(239, 103)
        Me.Text_Lueftung_Herstellerwerte_HR_Hilfsenergie.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Lueftung_Herstellerwerte_HR_Hilfsenergie.Name = "Text_Lueftung_Herstellerwerte_HR_Hilfsenergie"
        Me.Text_Lueftung_Herstellerwerte_HR_Hilfsenergie.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Herstellerwerte_HR_Hilfsenergie.TabIndex = 2
        Me.Text_Lueftung_Herstellerwerte_HR_Hilfsenergie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(180, 105)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(58, 13)
        Me.Label31.TabIndex = 173
        Me.Label31.Text = "[kWh/m²a]"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_HR_Hilfsenergie
        '
        Me.Label_Lueftung_Herstellerwerte_HR_Hilfsenergie.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_HR_Hilfsenergie.Location = New System.Drawing.Point(23, 103)
        Me.Label_Lueftung_Herstellerwerte_HR_Hilfsenergie.Name = "Label_Lueftung_Herstellerwerte_HR_Hilfsenergie"
        Me.Label_Lueftung_Herstellerwerte_HR_Hilfsenergie.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_HR_Hilfsenergie.TabIndex = 174
        Me.Label_Lueftung_Herstellerwerte_HR_Hilfsenergie.Text = "Hilfsenergie"
        Me.Label_Lueftung_Herstellerwerte_HR_Hilfsenergie.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Lueftung_Herstellerwerte_HR_Aufwandszahl
        '
        Me.Text_Lueftung_Herstellerwerte_HR_Aufwandszahl.DecimalPlaces = 2
        Me.Text_Lueftung_Herstellerwerte_HR_Aufwandszahl.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Lueftung_Herstellerwerte_HR_Aufwandszahl.Location = New System.Drawing.Point(239, 77)
        Me.Text_Lueftung_Herstellerwerte_HR_Aufwandszahl.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Lueftung_Herstellerwerte_HR_Aufwandszahl.Name = "Text_Lueftung_Herstellerwerte_HR_Aufwandszahl"
        Me.Text_Lueftung_Herstellerwerte_HR_Aufwandszahl.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Herstellerwerte_HR_Aufwandszahl.TabIndex = 1
        Me.Text_Lueftung_Herstellerwerte_HR_Aufwandszahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(180, 79)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(16, 13)
        Me.Label33.TabIndex = 169
        Me.Label33.Text = "[-]"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_HR_Aufwandszahl
        '
        Me.Label_Lueftung_Herstellerwerte_HR_Aufwandszahl.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_HR_Aufwandszahl.Location = New System.Drawing.Point(23, 77)
        Me.Label_Lueftung_Herstellerwerte_HR_Aufwandszahl.Name = "Label_Lueftung_Herstellerwerte_HR_Aufwandszahl"
        Me.Label_Lueftung_Herstellerwerte_HR_Aufwandszahl.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_HR_Aufwandszahl.TabIndex = 170
        Me.Label_Lueftung_Herstellerwerte_HR_Aufwandszahl.Text = "Aufwandszahl"
        Me.Label_Lueftung_Herstellerwerte_HR_Aufwandszahl.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Lueftung_Herstellerwerte_HR_Heizarbeit
        '
        Me.Text_Lueftung_Herstellerwerte_HR_Heizarbeit.DecimalPlaces = 2
        Me.Text_Lueftung_Herstellerwerte_HR_Heizarbeit.Location = New System.Drawing.Point(239, 51)
        Me.Text_Lueftung_Herstellerwerte_HR_Heizarbeit.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Lueftung_Herstellerwerte_HR_Heizarbeit.Name = "Text_Lueftung_Herstellerwerte_HR_Heizarbeit"
        Me.Text_Lueftung_Herstellerwerte_HR_Heizarbeit.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Herstellerwerte_HR_Heizarbeit.TabIndex = 0
        Me.Text_Lueftung_Herstellerwerte_HR_Heizarbeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(180, 53)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(58, 13)
        Me.Label35.TabIndex = 167
        Me.Label35.Text = "[kWh/m²a]"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_HR_Heizarbeit
        '
        Me.Label_Lueftung_Herstellerwerte_HR_Heizarbeit.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_HR_Heizarbeit.Location = New System.Drawing.Point(23, 51)
        Me.Label_Lueftung_Herstellerwerte_HR_Heizarbeit.Name = "Label_Lueftung_Herstellerwerte_HR_Heizarbeit"
        Me.Label_Lueftung_Herstellerwerte_HR_Heizarbeit.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_HR_Heizarbeit.TabIndex = 168
        Me.Label_Lueftung_Herstellerwerte_HR_Heizarbeit.Text = "Jahres-Heizarbeit"
        Me.Label_Lueftung_Herstellerwerte_HR_Heizarbeit.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftung_Herstellerwerte_HR
        '
        Me.Label_Lueftung_Herstellerwerte_HR.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_HR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Lueftung_Herstellerwerte_HR.Location = New System.Drawing.Point(23, 25)
        Me.Label_Lueftung_Herstellerwerte_HR.Name = "Label_Lueftung_Herstellerwerte_HR"
        Me.Label_Lueftung_Herstellerwerte_HR.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_HR.TabIndex = 166
        Me.Label_Lueftung_Herstellerwerte_HR.Text = "Heizregister"
        Me.Label_Lueftung_Herstellerwerte_HR.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Lueftung_Herstellerwerte_HR_Energietraeger
        '
        Me.Auswahl_Lueftung_Herstellerwerte_HR_Energietraeger.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Lueftung_Herstellerwerte_HR_Energietraeger.DropDownHeight = 250
        Me.Auswahl_Lueftung_Herstellerwerte_HR_Energietraeger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Lueftung_Herstellerwerte_HR_Energietraeger.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Lueftung_Herstellerwerte_HR_Energietraeger.IntegralHeight = False
        Me.Auswahl_Lueftung_Herstellerwerte_HR_Energietraeger.Location = New System.Drawing.Point(239, 129)
        Me.Auswahl_Lueftung_Herstellerwerte_HR_Energietraeger.Name = "Auswahl_Lueftung_Herstellerwerte_HR_Energietraeger"
        Me.Auswahl_Lueftung_Herstellerwerte_HR_Energietraeger.Size = New System.Drawing.Size(308, 21)
        Me.Auswahl_Lueftung_Herstellerwerte_HR_Energietraeger.TabIndex = 3
        '
        'Label_Lueftung_Herstellerwerte_HR_Energietraeger
        '
        Me.Label_Lueftung_Herstellerwerte_HR_Energietraeger.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Herstellerwerte_HR_Energietraeger.Location = New System.Drawing.Point(23, 130)
        Me.Label_Lueftung_Herstellerwerte_HR_Energietraeger.Name = "Label_Lueftung_Herstellerwerte_HR_Energietraeger"
        Me.Label_Lueftung_Herstellerwerte_HR_Energietraeger.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Herstellerwerte_HR_Energietraeger.TabIndex = 163
        Me.Label_Lueftung_Herstellerwerte_HR_Energietraeger.Text = "Energieträger"
        Me.Label_Lueftung_Herstellerwerte_HR_Energietraeger.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl13
        '
        Me.UltraTabPageControl13.Controls.Add(Me.Frame_Berechnungsverfahren)
        Me.UltraTabPageControl13.Controls.Add(Me.Frame_Allgemein)
        Me.UltraTabPageControl13.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl13.Name = "UltraTabPageControl13"
        Me.UltraTabPageControl13.Size = New System.Drawing.Size(620, 400)
        '
        'Frame_Berechnungsverfahren
        '
        Me.Frame_Berechnungsverfahren.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Berechnungsverfahren.Controls.Add(Me.Label_Lueftung_Berechnungsverfahren)
        Me.Frame_Berechnungsverfahren.Controls.Add(Me.Auswahl_Lueftung_Berechnungsverfahren)
        Me.Frame_Berechnungsverfahren.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Berechnungsverfahren.Location = New System.Drawing.Point(0, 3)
        Me.Frame_Berechnungsverfahren.Name = "Frame_Berechnungsverfahren"
        Me.Frame_Berechnungsverfahren.Size = New System.Drawing.Size(620, 56)
        Me.Frame_Berechnungsverfahren.TabIndex = 0
        Me.Frame_Berechnungsverfahren.Text = "Berechnungsverfahren"
        Me.Frame_Berechnungsverfahren.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label_Lueftung_Berechnungsverfahren
        '
        Me.Label_Lueftung_Berechnungsverfahren.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Berechnungsverfahren.Location = New System.Drawing.Point(23, 25)
        Me.Label_Lueftung_Berechnungsverfahren.Name = "Label_Lueftung_Berechnungsverfahren"
        Me.Label_Lueftung_Berechnungsverfahren.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Berechnungsverfahren.TabIndex = 116
        Me.Label_Lueftung_Berechnungsverfahren.Text = "Berechnungsverfahren"
        Me.Label_Lueftung_Berechnungsverfahren.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Lueftung_Berechnungsverfahren
        '
        Me.Auswahl_Lueftung_Berechnungsverfahren.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Lueftung_Berechnungsverfahren.DropDownHeight = 250
        Me.Auswahl_Lueftung_Berechnungsverfahren.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Lueftung_Berechnungsverfahren.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Lueftung_Berechnungsverfahren.IntegralHeight = False
        Me.Auswahl_Lueftung_Berechnungsverfahren.Location = New System.Drawing.Point(239, 24)
        Me.Auswahl_Lueftung_Berechnungsverfahren.Name = "Auswahl_Lueftung_Berechnungsverfahren"
        Me.Auswahl_Lueftung_Berechnungsverfahren.Size = New System.Drawing.Size(363, 21)
        Me.Auswahl_Lueftung_Berechnungsverfahren.TabIndex = 0
        '
        'Frame_Allgemein
        '
        Me.Frame_Allgemein.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Allgemein.Controls.Add(Me.Text_Lueftung_Anlagenluftwechsel)
        Me.Frame_Allgemein.Controls.Add(Me.Text_Lueftung_Waermebereitstellungsgrad)
        Me.Frame_Allgemein.Controls.Add(Me.Auswahl_Lueftung_Versorgung)
        Me.Frame_Allgemein.Controls.Add(Me.Label_Lueftung_Versorgung)
        Me.Frame_Allgemein.Controls.Add(Me.Auswahl_Lueftung_WP_Typ)
        Me.Frame_Allgemein.Controls.Add(Me.Label_Lueftung_WP_Typ)
        Me.Frame_Allgemein.Controls.Add(Me.Auswahl_Lueftung_Regelung)
        Me.Frame_Allgemein.Controls.Add(Me.Label_Lueftung_Regelung)
        Me.Frame_Allgemein.Controls.Add(Me.Auswahl_Lueftung_Anordnung)
        Me.Frame_Allgemein.Controls.Add(Me.Label_Lueftung_Anordnung)
        Me.Frame_Allgemein.Controls.Add(Me.Auswahl_Lueftung_Auslegungstemperatur)
        Me.Frame_Allgemein.Controls.Add(Me.Label_Lueftung_Auslegungstemperatur)
        Me.Frame_Allgemein.Controls.Add(Me.Auswahl_Lueftung_Waermeverlust)
        Me.Frame_Allgemein.Controls.Add(Me.Label_Lueftung_Waermeverlust)
        Me.Frame_Allgemein.Controls.Add(Me.Auswahl_Lueftung_Ventilator)
        Me.Frame_Allgemein.Controls.Add(Me.Label_Lueftung_Ventilator)
        Me.Frame_Allgemein.Controls.Add(Me.Auswahl_Lueftung_Anlagenluftwechsel)
        Me.Frame_Allgemein.Controls.Add(Me.Label_Lueftung_Anlagenluftwechsel)
        Me.Frame_Allgemein.Controls.Add(Me.Auswahl_Lueftung_Waermebereitstellungsgrad)
        Me.Frame_Allgemein.Controls.Add(Me.Label_Lueftung_Waermebereitstellungsgrad)
        Me.Frame_Allgemein.Controls.Add(Me.Check_Lueftung_HR)
        Me.Frame_Allgemein.Controls.Add(Me.Label_Lueftung_HR)
        Me.Frame_Allgemein.Controls.Add(Me.Check_Lueftung_WP)
        Me.Frame_Allgemein.Controls.Add(Me.Label_Lueftung_WP)
        Me.Frame_Allgemein.Controls.Add(Me.Check_Lueftung_WRG)
        Me.Frame_Allgemein.Controls.Add(Me.Label_Lueftung_WRG)
        Me.Frame_Allgemein.Controls.Add(Me.Check_Lueftung_Abluftanlage)
        Me.Frame_Allgemein.Controls.Add(Me.Label_Lueftung_Abluftanlage)
        Me.Frame_Allgemein.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Allgemein.Location = New System.Drawing.Point(0, 65)
        Me.Frame_Allgemein.Name = "Frame_Allgemein"
        Me.Frame_Allgemein.Size = New System.Drawing.Size(620, 336)
        Me.Frame_Allgemein.TabIndex = 1
        Me.Frame_Allgemein.Text = "Allgemeines"
        Me.Frame_Allgemein.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_Lueftung_Anlagenluftwechsel
        '
        Me.Text_Lueftung_Anlagenluftwechsel.DecimalPlaces = 2
        Me.Text_Lueftung_Anlagenluftwechsel.Enabled = False
        Me.Text_Lueftung_Anlagenluftwechsel.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Lueftung_Anlagenluftwechsel.Location = New System.Drawing.Point(239, 87)
        Me.Text_Lueftung_Anlagenluftwechsel.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Lueftung_Anlagenluftwechsel.Minimum = New Decimal(New Integer() {35, 0, 0, 131072})
        Me.Text_Lueftung_Anlagenluftwechsel.Name = "Text_Lueftung_Anlagenluftwechsel"
        Me.Text_Lueftung_Anlagenluftwechsel.Size = New System.Drawing.Size(87, 20)
        Me.Text_Lueftung_Anlagenluftwechsel.TabIndex = 4
        Me.Text_Lueftung_Anlagenluftwechsel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Lueftung_Anlagenluftwechsel.Value = New Decimal(New Integer() {35, 0, 0, 131072})
        Me.Text_Lueftung_Anlagenluftwechsel.Visible = False
        '
        'Text_Lueftung_Waermebereitstellungsgrad
        '
        Me.Text_Lueftung_Waermebereitstellungsgrad.DecimalPlaces = 3
        Me.Text_Lueftung_Waermebereitstellungsgrad.Enabled = False
        Me.Text_Lueftung_Waermebereitstellungsgrad.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Lueftung_Waermebereitstellungsgrad.Location = New System.Drawing.Point(239, 114)
        Me.Text_Lueftung_Waermebereitstellungsgrad.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Lueftung_Waermebereitstellungsgrad.Minimum = New Decimal(New Integer() {6, 0, 0, 65536})
        Me.Text_Lueftung_Waermebereitstellungsgrad.Name = "Text_Lueftung_Waermebereitstellungsgrad"
        Me.Text_Lueftung_Waermebereitstellungsgrad.Size = New System.Drawing.Size(87, 20)
        Me.Text_Lueftung_Waermebereitstellungsgrad.TabIndex = 6
        Me.Text_Lueftung_Waermebereitstellungsgrad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Lueftung_Waermebereitstellungsgrad.Value = New Decimal(New Integer() {6, 0, 0, 65536})
        Me.Text_Lueftung_Waermebereitstellungsgrad.Visible = False
        '
        'Auswahl_Lueftung_Versorgung
        '
        Me.Auswahl_Lueftung_Versorgung.DropDownHeight = 250
        Me.Auswahl_Lueftung_Versorgung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Lueftung_Versorgung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Lueftung_Versorgung.IntegralHeight = False
        Me.Auswahl_Lueftung_Versorgung.Location = New System.Drawing.Point(239, 140)
        Me.Auswahl_Lueftung_Versorgung.Name = "Auswahl_Lueftung_Versorgung"
        Me.Auswahl_Lueftung_Versorgung.Size = New System.Drawing.Size(87, 21)
        Me.Auswahl_Lueftung_Versorgung.TabIndex = 8
        '
        'Label_Lueftung_Versorgung
        '
        Me.Label_Lueftung_Versorgung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Versorgung.Location = New System.Drawing.Point(23, 141)
        Me.Label_Lueftung_Versorgung.Name = "Label_Lueftung_Versorgung"
        Me.Label_Lueftung_Versorgung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Versorgung.TabIndex = 148
        Me.Label_Lueftung_Versorgung.Text = "Versorgung"
        Me.Label_Lueftung_Versorgung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Lueftung_WP_Typ
        '
        Me.Auswahl_Lueftung_WP_Typ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Lueftung_WP_Typ.DropDownHeight = 250
        Me.Auswahl_Lueftung_WP_Typ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Lueftung_WP_Typ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Lueftung_WP_Typ.IntegralHeight = False
        Me.Auswahl_Lueftung_WP_Typ.Location = New System.Drawing.Point(239, 302)
        Me.Auswahl_Lueftung_WP_Typ.Name = "Auswahl_Lueftung_WP_Typ"
        Me.Auswahl_Lueftung_WP_Typ.Size = New System.Drawing.Size(363, 21)
        Me.Auswahl_Lueftung_WP_Typ.TabIndex = 14
        '
        'Label_Lueftung_WP_Typ
        '
        Me.Label_Lueftung_WP_Typ.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_WP_Typ.Location = New System.Drawing.Point(23, 303)
        Me.Label_Lueftung_WP_Typ.Name = "Label_Lueftung_WP_Typ"
        Me.Label_Lueftung_WP_Typ.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_WP_Typ.TabIndex = 147
        Me.Label_Lueftung_WP_Typ.Text = "Abluft/Zuluft Wärmepumpe"
        Me.Label_Lueftung_WP_Typ.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Lueftung_Regelung
        '
        Me.Auswahl_Lueftung_Regelung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Lueftung_Regelung.DropDownHeight = 250
        Me.Auswahl_Lueftung_Regelung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Lueftung_Regelung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Lueftung_Regelung.IntegralHeight = False
        Me.Auswahl_Lueftung_Regelung.Location = New System.Drawing.Point(239, 275)
        Me.Auswahl_Lueftung_Regelung.Name = "Auswahl_Lueftung_Regelung"
        Me.Auswahl_Lueftung_Regelung.Size = New System.Drawing.Size(363, 21)
        Me.Auswahl_Lueftung_Regelung.TabIndex = 13
        '
        'Label_Lueftung_Regelung
        '
        Me.Label_Lueftung_Regelung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Regelung.Location = New System.Drawing.Point(23, 276)
        Me.Label_Lueftung_Regelung.Name = "Label_Lueftung_Regelung"
        Me.Label_Lueftung_Regelung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Regelung.TabIndex = 146
        Me.Label_Lueftung_Regelung.Text = "Regelung"
        Me.Label_Lueftung_Regelung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Lueftung_Anordnung
        '
        Me.Auswahl_Lueftung_Anordnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Lueftung_Anordnung.DropDownHeight = 250
        Me.Auswahl_Lueftung_Anordnung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Lueftung_Anordnung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Lueftung_Anordnung.IntegralHeight = False
        Me.Auswahl_Lueftung_Anordnung.Location = New System.Drawing.Point(239, 248)
        Me.Auswahl_Lueftung_Anordnung.Name = "Auswahl_Lueftung_Anordnung"
        Me.Auswahl_Lueftung_Anordnung.Size = New System.Drawing.Size(363, 21)
        Me.Auswahl_Lueftung_Anordnung.TabIndex = 12
        '
        'Label_Lueftung_Anordnung
        '
        Me.Label_Lueftung_Anordnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Anordnung.Location = New System.Drawing.Point(23, 249)
        Me.Label_Lueftung_Anordnung.Name = "Label_Lueftung_Anordnung"
        Me.Label_Lueftung_Anordnung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Anordnung.TabIndex = 145
        Me.Label_Lueftung_Anordnung.Text = "Anordnung der Luftauslässe"
        Me.Label_Lueftung_Anordnung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Lueftung_Auslegungstemperatur
        '
        Me.Auswahl_Lueftung_Auslegungstemperatur.DropDownHeight = 250
        Me.Auswahl_Lueftung_Auslegungstemperatur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Lueftung_Auslegungstemperatur.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Lueftung_Auslegungstemperatur.IntegralHeight = False
        Me.Auswahl_Lueftung_Auslegungstemperatur.Location = New System.Drawing.Point(239, 194)
        Me.Auswahl_Lueftung_Auslegungstemperatur.Name = "Auswahl_Lueftung_Auslegungstemperatur"
        Me.Auswahl_Lueftung_Auslegungstemperatur.Size = New System.Drawing.Size(87, 21)
        Me.Auswahl_Lueftung_Auslegungstemperatur.TabIndex = 10
        '
        'Label_Lueftung_Auslegungstemperatur
        '
        Me.Label_Lueftung_Auslegungstemperatur.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Auslegungstemperatur.Location = New System.Drawing.Point(23, 195)
        Me.Label_Lueftung_Auslegungstemperatur.Name = "Label_Lueftung_Auslegungstemperatur"
        Me.Label_Lueftung_Auslegungstemperatur.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Auslegungstemperatur.TabIndex = 144
        Me.Label_Lueftung_Auslegungstemperatur.Text = "Auslegungstemperatur"
        Me.Label_Lueftung_Auslegungstemperatur.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Lueftung_Waermeverlust
        '
        Me.Auswahl_Lueftung_Waermeverlust.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Lueftung_Waermeverlust.DropDownHeight = 250
        Me.Auswahl_Lueftung_Waermeverlust.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Lueftung_Waermeverlust.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Lueftung_Waermeverlust.IntegralHeight = False
        Me.Auswahl_Lueftung_Waermeverlust.Location = New System.Drawing.Point(239, 221)
        Me.Auswahl_Lueftung_Waermeverlust.Name = "Auswahl_Lueftung_Waermeverlust"
        Me.Auswahl_Lueftung_Waermeverlust.Size = New System.Drawing.Size(363, 21)
        Me.Auswahl_Lueftung_Waermeverlust.TabIndex = 11
        '
        'Label_Lueftung_Waermeverlust
        '
        Me.Label_Lueftung_Waermeverlust.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Waermeverlust.Location = New System.Drawing.Point(23, 222)
        Me.Label_Lueftung_Waermeverlust.Name = "Label_Lueftung_Waermeverlust"
        Me.Label_Lueftung_Waermeverlust.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Waermeverlust.TabIndex = 143
        Me.Label_Lueftung_Waermeverlust.Text = "Wärmeverlust der Verteilung"
        Me.Label_Lueftung_Waermeverlust.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Lueftung_Ventilator
        '
        Me.Auswahl_Lueftung_Ventilator.DropDownHeight = 250
        Me.Auswahl_Lueftung_Ventilator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Lueftung_Ventilator.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Lueftung_Ventilator.IntegralHeight = False
        Me.Auswahl_Lueftung_Ventilator.Location = New System.Drawing.Point(239, 167)
        Me.Auswahl_Lueftung_Ventilator.Name = "Auswahl_Lueftung_Ventilator"
        Me.Auswahl_Lueftung_Ventilator.Size = New System.Drawing.Size(87, 21)
        Me.Auswahl_Lueftung_Ventilator.TabIndex = 9
        '
        'Label_Lueftung_Ventilator
        '
        Me.Label_Lueftung_Ventilator.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Ventilator.Location = New System.Drawing.Point(23, 168)
        Me.Label_Lueftung_Ventilator.Name = "Label_Lueftung_Ventilator"
        Me.Label_Lueftung_Ventilator.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Ventilator.TabIndex = 142
        Me.Label_Lueftung_Ventilator.Text = "Ventilator"
        Me.Label_Lueftung_Ventilator.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Lueftung_Anlagenluftwechsel
        '
        Me.Auswahl_Lueftung_Anlagenluftwechsel.DropDownHeight = 250
        Me.Auswahl_Lueftung_Anlagenluftwechsel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Lueftung_Anlagenluftwechsel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Lueftung_Anlagenluftwechsel.IntegralHeight = False
        Me.Auswahl_Lueftung_Anlagenluftwechsel.Location = New System.Drawing.Point(239, 86)
        Me.Auswahl_Lueftung_Anlagenluftwechsel.Name = "Auswahl_Lueftung_Anlagenluftwechsel"
        Me.Auswahl_Lueftung_Anlagenluftwechsel.Size = New System.Drawing.Size(87, 21)
        Me.Auswahl_Lueftung_Anlagenluftwechsel.TabIndex = 5
        '
        'Label_Lueftung_Anlagenluftwechsel
        '
        Me.Label_Lueftung_Anlagenluftwechsel.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Anlagenluftwechsel.Location = New System.Drawing.Point(23, 87)
        Me.Label_Lueftung_Anlagenluftwechsel.Name = "Label_Lueftung_Anlagenluftwechsel"
        Me.Label_Lueftung_Anlagenluftwechsel.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Anlagenluftwechsel.TabIndex = 140
        Me.Label_Lueftung_Anlagenluftwechsel.Text = "Anlagenluftwechsel"
        Me.Label_Lueftung_Anlagenluftwechsel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Lueftung_Waermebereitstellungsgrad
        '
        Me.Auswahl_Lueftung_Waermebereitstellungsgrad.DropDownHeight = 250
        Me.Auswahl_Lueftung_Waermebereitstellungsgrad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Lueftung_Waermebereitstellungsgrad.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Lueftung_Waermebereitstellungsgrad.IntegralHeight = False
        Me.Auswahl_Lueftung_Waermebereitstellungsgrad.Location = New System.Drawing.Point(239, 113)
        Me.Auswahl_Lueftung_Waermebereitstellungsgrad.Name = "Auswahl_Lueftung_Waermebereitstellungsgrad"
        Me.Auswahl_Lueftung_Waermebereitstellungsgrad.Size = New System.Drawing.Size(87, 21)
        Me.Auswahl_Lueftung_Waermebereitstellungsgrad.TabIndex = 7
        '
        'Label_Lueftung_Waermebereitstellungsgrad
        '
        Me.Label_Lueftung_Waermebereitstellungsgrad.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Waermebereitstellungsgrad.Location = New System.Drawing.Point(23, 114)
        Me.Label_Lueftung_Waermebereitstellungsgrad.Name = "Label_Lueftung_Waermebereitstellungsgrad"
        Me.Label_Lueftung_Waermebereitstellungsgrad.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Waermebereitstellungsgrad.TabIndex = 141
        Me.Label_Lueftung_Waermebereitstellungsgrad.Text = "Wärmebereitstellungsgrad"
        Me.Label_Lueftung_Waermebereitstellungsgrad.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Lueftung_HR
        '
        Me.Check_Lueftung_HR.AutoSize = True
        Me.Check_Lueftung_HR.BackColor = System.Drawing.Color.Transparent
        Me.Check_Lueftung_HR.Location = New System.Drawing.Point(504, 55)
        Me.Check_Lueftung_HR.Name = "Check_Lueftung_HR"
        Me.Check_Lueftung_HR.Size = New System.Drawing.Size(15, 14)
        Me.Check_Lueftung_HR.TabIndex = 3
        Me.Check_Lueftung_HR.UseVisualStyleBackColor = False
        '
        'Label_Lueftung_HR
        '
        Me.Label_Lueftung_HR.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_HR.Location = New System.Drawing.Point(288, 50)
        Me.Label_Lueftung_HR.Name = "Label_Lueftung_HR"
        Me.Label_Lueftung_HR.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_HR.TabIndex = 122
        Me.Label_Lueftung_HR.Text = "Heizregister"
        Me.Label_Lueftung_HR.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Lueftung_WP
        '
        Me.Check_Lueftung_WP.AutoSize = True
        Me.Check_Lueftung_WP.BackColor = System.Drawing.Color.Transparent
        Me.Check_Lueftung_WP.Location = New System.Drawing.Point(504, 30)
        Me.Check_Lueftung_WP.Name = "Check_Lueftung_WP"
        Me.Check_Lueftung_WP.Size = New System.Drawing.Size(15, 14)
        Me.Check_Lueftung_WP.TabIndex = 1
        Me.Check_Lueftung_WP.UseVisualStyleBackColor = False
        '
        'Label_Lueftung_WP
        '
        Me.Label_Lueftung_WP.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_WP.Location = New System.Drawing.Point(288, 25)
        Me.Label_Lueftung_WP.Name = "Label_Lueftung_WP"
        Me.Label_Lueftung_WP.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_WP.TabIndex = 120
        Me.Label_Lueftung_WP.Text = "Abluft/Zuluft Wärmepumpe"
        Me.Label_Lueftung_WP.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Lueftung_WRG
        '
        Me.Check_Lueftung_WRG.AutoSize = True
        Me.Check_Lueftung_WRG.BackColor = System.Drawing.Color.Transparent
        Me.Check_Lueftung_WRG.Location = New System.Drawing.Point(239, 55)
        Me.Check_Lueftung_WRG.Name = "Check_Lueftung_WRG"
        Me.Check_Lueftung_WRG.Size = New System.Drawing.Size(15, 14)
        Me.Check_Lueftung_WRG.TabIndex = 2
        Me.Check_Lueftung_WRG.UseVisualStyleBackColor = False
        '
        'Label_Lueftung_WRG
        '
        Me.Label_Lueftung_WRG.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_WRG.Location = New System.Drawing.Point(23, 50)
        Me.Label_Lueftung_WRG.Name = "Label_Lueftung_WRG"
        Me.Label_Lueftung_WRG.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_WRG.TabIndex = 118
        Me.Label_Lueftung_WRG.Text = "Wärmerückgewinnung"
        Me.Label_Lueftung_WRG.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Lueftung_Abluftanlage
        '
        Me.Check_Lueftung_Abluftanlage.AutoSize = True
        Me.Check_Lueftung_Abluftanlage.BackColor = System.Drawing.Color.Transparent
        Me.Check_Lueftung_Abluftanlage.Location = New System.Drawing.Point(239, 30)
        Me.Check_Lueftung_Abluftanlage.Name = "Check_Lueftung_Abluftanlage"
        Me.Check_Lueftung_Abluftanlage.Size = New System.Drawing.Size(15, 14)
        Me.Check_Lueftung_Abluftanlage.TabIndex = 0
        Me.Check_Lueftung_Abluftanlage.UseVisualStyleBackColor = False
        '
        'Label_Lueftung_Abluftanlage
        '
        Me.Label_Lueftung_Abluftanlage.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Abluftanlage.Location = New System.Drawing.Point(23, 25)
        Me.Label_Lueftung_Abluftanlage.Name = "Label_Lueftung_Abluftanlage"
        Me.Label_Lueftung_Abluftanlage.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Abluftanlage.TabIndex = 116
        Me.Label_Lueftung_Abluftanlage.Text = "Reine Abluftanlage"
        Me.Label_Lueftung_Abluftanlage.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.Text_Detailwert_Lueftung_Bezeichnung)
        Me.UltraTabPageControl7.Controls.Add(Me.Label_Detailwert_Lueftung_Bezeichnung)
        Me.UltraTabPageControl7.Controls.Add(Me.UltraTabControl_Detailwerte)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(620, 400)
        '
        'Text_Detailwert_Lueftung_Bezeichnung
        '
        Me.Text_Detailwert_Lueftung_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Detailwert_Lueftung_Bezeichnung.Location = New System.Drawing.Point(97, 3)
        Me.Text_Detailwert_Lueftung_Bezeichnung.Name = "Text_Detailwert_Lueftung_Bezeichnung"
        Me.Text_Detailwert_Lueftung_Bezeichnung.Size = New System.Drawing.Size(520, 20)
        Me.Text_Detailwert_Lueftung_Bezeichnung.TabIndex = 123
        '
        'Label_Detailwert_Lueftung_Bezeichnung
        '
        Me.Label_Detailwert_Lueftung_Bezeichnung.AutoSize = True
        Me.Label_Detailwert_Lueftung_Bezeichnung.Location = New System.Drawing.Point(4, 6)
        Me.Label_Detailwert_Lueftung_Bezeichnung.Name = "Label_Detailwert_Lueftung_Bezeichnung"
        Me.Label_Detailwert_Lueftung_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Detailwert_Lueftung_Bezeichnung.TabIndex = 124
        Me.Label_Detailwert_Lueftung_Bezeichnung.Text = "Bezeichnung"
        '
        'UltraTabControl_Detailwerte
        '
        Me.UltraTabControl_Detailwerte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl_Detailwerte.Controls.Add(Me.UltraTabSharedControlsPage7)
        Me.UltraTabControl_Detailwerte.Controls.Add(Me.UltraTabSharedControlsPage8)
        Me.UltraTabControl_Detailwerte.Controls.Add(Me.UltraTabSharedControlsPage9)
        Me.UltraTabControl_Detailwerte.Controls.Add(Me.UltraTabPageControl8)
        Me.UltraTabControl_Detailwerte.Controls.Add(Me.UltraTabPageControl9)
        Me.UltraTabControl_Detailwerte.Controls.Add(Me.UltraTabPageControl10)
        Me.UltraTabControl_Detailwerte.Controls.Add(Me.UltraTabPageControl11)
        Me.UltraTabControl_Detailwerte.Location = New System.Drawing.Point(0, 29)
        Me.UltraTabControl_Detailwerte.Name = "UltraTabControl_Detailwerte"
        Me.UltraTabControl_Detailwerte.SharedControlsPage = Me.UltraTabSharedControlsPage7
        Me.UltraTabControl_Detailwerte.Size = New System.Drawing.Size(620, 371)
        Me.UltraTabControl_Detailwerte.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio2005
        Me.UltraTabControl_Detailwerte.TabIndex = 1
        Me.UltraTabControl_Detailwerte.TabPageMargins.Bottom = 10
        Me.UltraTabControl_Detailwerte.TabPageMargins.Left = 10
        Me.UltraTabControl_Detailwerte.TabPageMargins.Right = 10
        Me.UltraTabControl_Detailwerte.TabPageMargins.Top = 10
        Tab26.Key = "WRG"
        Tab26.TabPage = Me.UltraTabPageControl8
        Tab26.Text = "Wärmerückgewinngung"
        Tab27.Key = "WP"
        Tab27.TabPage = Me.UltraTabPageControl10
        Tab27.Text = "Wärmepumpe"
        Tab28.Key = "HR"
        Tab28.TabPage = Me.UltraTabPageControl11
        Tab28.Text = "Heizregister"
        Tab29.Key = "Ventilator"
        Tab29.TabPage = Me.UltraTabPageControl9
        Tab29.Text = "Ventilator"
        Me.UltraTabControl_Detailwerte.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab26, Tab27, Tab28, Tab29})
        Me.UltraTabControl_Detailwerte.TabStop = False
        Me.UltraTabControl_Detailwerte.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio2005
        '
        'UltraTabSharedControlsPage7
        '
        Me.UltraTabSharedControlsPage7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage7.Name = "UltraTabSharedControlsPage7"
        Me.UltraTabSharedControlsPage7.Size = New System.Drawing.Size(596, 328)
        '
        'UltraTabSharedControlsPage8
        '
        Me.UltraTabSharedControlsPage8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage8.Name = "UltraTabSharedControlsPage8"
        Me.UltraTabSharedControlsPage8.Size = New System.Drawing.Size(564, 265)
        '
        'UltraTabSharedControlsPage9
        '
        Me.UltraTabSharedControlsPage9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage9.Name = "UltraTabSharedControlsPage9"
        Me.UltraTabSharedControlsPage9.Size = New System.Drawing.Size(564, 268)
        '
        'UltraTabPageControl12
        '
        Me.UltraTabPageControl12.Controls.Add(Me.UltraTabControl_Herstellerwerte)
        Me.UltraTabPageControl12.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl12.Name = "UltraTabPageControl12"
        Me.UltraTabPageControl12.Size = New System.Drawing.Size(620, 400)
        '
        'UltraTabControl_Herstellerwerte
        '
        Me.UltraTabControl_Herstellerwerte.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.UltraTabControl_Herstellerwerte.Controls.Add(Me.UltraTabSharedControlsPage5)
        Me.UltraTabControl_Herstellerwerte.Controls.Add(Me.UltraTabSharedControlsPage6)
        Me.UltraTabControl_Herstellerwerte.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl_Herstellerwerte.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl_Herstellerwerte.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl_Herstellerwerte.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl_Herstellerwerte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl_Herstellerwerte.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl_Herstellerwerte.Name = "UltraTabControl_Herstellerwerte"
        Me.UltraTabControl_Herstellerwerte.SharedControlsPage = Me.UltraTabSharedControlsPage4
        Me.UltraTabControl_Herstellerwerte.Size = New System.Drawing.Size(620, 400)
        Me.UltraTabControl_Herstellerwerte.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio2005
        Me.UltraTabControl_Herstellerwerte.TabIndex = 0
        Me.UltraTabControl_Herstellerwerte.TabPageMargins.Bottom = 10
        Me.UltraTabControl_Herstellerwerte.TabPageMargins.Left = 10
        Me.UltraTabControl_Herstellerwerte.TabPageMargins.Right = 10
        Me.UltraTabControl_Herstellerwerte.TabPageMargins.Top = 10
        Tab31.Key = "Allgemeines"
        Tab31.TabPage = Me.UltraTabPageControl3
        Tab31.Text = "Allgemeines"
        Tab32.Key = "WRG"
        Tab32.TabPage = Me.UltraTabPageControl2
        Tab32.Text = "Wärmerückgewinngung"
        Tab35.Key = "WP"
        Tab35.TabPage = Me.UltraTabPageControl4
        Tab35.Text = "Wärmepumpe"
        Tab36.Key = "HR"
        Tab36.TabPage = Me.UltraTabPageControl5
        Tab36.Text = "Heizregister"
        Me.UltraTabControl_Herstellerwerte.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab31, Tab32, Tab35, Tab36})
        Me.UltraTabControl_Herstellerwerte.TabStop = False
        Me.UltraTabControl_Herstellerwerte.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio2005
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(596, 357)
        '
        'UltraTabSharedControlsPage5
        '
        Me.UltraTabSharedControlsPage5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
        Me.UltraTabSharedControlsPage5.Size = New System.Drawing.Size(564, 265)
        '
        'UltraTabSharedControlsPage6
        '
        Me.UltraTabSharedControlsPage6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage6.Name = "UltraTabSharedControlsPage6"
        Me.UltraTabSharedControlsPage6.Size = New System.Drawing.Size(564, 268)
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.UltraTabControl_Allgemein)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(644, 443)
        '
        'UltraTabControl_Allgemein
        '
        Me.UltraTabControl_Allgemein.Controls.Add(Me.UltraTabSharedControlsPage10)
        Me.UltraTabControl_Allgemein.Controls.Add(Me.UltraTabSharedControlsPage11)
        Me.UltraTabControl_Allgemein.Controls.Add(Me.UltraTabSharedControlsPage12)
        Me.UltraTabControl_Allgemein.Controls.Add(Me.UltraTabPageControl13)
        Me.UltraTabControl_Allgemein.Controls.Add(Me.UltraTabPageControl12)
        Me.UltraTabControl_Allgemein.Controls.Add(Me.UltraTabPageControl7)
        Me.UltraTabControl_Allgemein.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl_Allgemein.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl_Allgemein.Name = "UltraTabControl_Allgemein"
        Me.UltraTabControl_Allgemein.SharedControlsPage = Me.UltraTabSharedControlsPage10
        Me.UltraTabControl_Allgemein.Size = New System.Drawing.Size(644, 443)
        Me.UltraTabControl_Allgemein.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio2005
        Appearance34.BackColor = System.Drawing.Color.Transparent
        Me.UltraTabControl_Allgemein.TabHeaderAreaAppearance = Appearance34
        Me.UltraTabControl_Allgemein.TabIndex = 0
        Me.UltraTabControl_Allgemein.TabPageMargins.Bottom = 10
        Me.UltraTabControl_Allgemein.TabPageMargins.Left = 10
        Me.UltraTabControl_Allgemein.TabPageMargins.Right = 10
        Me.UltraTabControl_Allgemein.TabPageMargins.Top = 10
        Tab12.Key = "Allgemeines"
        Tab12.TabPage = Me.UltraTabPageControl13
        Tab12.Text = "Allgemeines"
        Tab13.Key = "Detailwerte"
        Tab13.TabPage = Me.UltraTabPageControl7
        Tab13.Text = "Detailwerte"
        Tab34.Key = "Herstellerwerte"
        Tab34.TabPage = Me.UltraTabPageControl12
        Tab34.Text = "Herstellerwerte"
        Me.UltraTabControl_Allgemein.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab12, Tab13, Tab34})
        Me.UltraTabControl_Allgemein.TabStop = False
        Me.UltraTabControl_Allgemein.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio2005
        '
        'UltraTabSharedControlsPage10
        '
        Me.UltraTabSharedControlsPage10.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage10.Name = "UltraTabSharedControlsPage10"
        Me.UltraTabSharedControlsPage10.Size = New System.Drawing.Size(620, 400)
        '
        'UltraTabSharedControlsPage11
        '
        Me.UltraTabSharedControlsPage11.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage11.Name = "UltraTabSharedControlsPage11"
        Me.UltraTabSharedControlsPage11.Size = New System.Drawing.Size(564, 265)
        '
        'UltraTabSharedControlsPage12
        '
        Me.UltraTabSharedControlsPage12.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage12.Name = "UltraTabSharedControlsPage12"
        Me.UltraTabSharedControlsPage12.Size = New System.Drawing.Size(564, 268)
        '
        'Text_Bezeichnung
        '
        Me.Text_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Bezeichnung.Location = New System.Drawing.Point(110, 17)
        Me.Text_Bezeichnung.Name = "Text_Bezeichnung"
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(222, 20)
        Me.Text_Bezeichnung.TabIndex = 0
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.AutoSize = True
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(17, 20)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.TabIndex = 122
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        '
        'UltraTabControl
        '
        Me.UltraTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl.Size = New System.Drawing.Size(668, 486)
        Me.UltraTabControl.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio2005
        Appearance89.BackColor = System.Drawing.Color.Transparent
        Me.UltraTabControl.TabHeaderAreaAppearance = Appearance89
        Me.UltraTabControl.TabIndex = 1
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        Tab1.Key = "Allgemeines"
        Tab1.TabPage = Me.UltraTabPageControl1
        Tab1.Text = "Allgemeines"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab1})
        Me.UltraTabControl.TabStop = False
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio2005
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(644, 443)
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(564, 265)
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(564, 268)
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(544, 321)
        '
        'Text_Anteil
        '
        Me.Text_Anteil.Enabled = False
        Me.Text_Anteil.Location = New System.Drawing.Point(133, 538)
        Me.Text_Anteil.Name = "Text_Anteil"
        Me.Text_Anteil.Size = New System.Drawing.Size(74, 20)
        Me.Text_Anteil.TabIndex = 138
        Me.Text_Anteil.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Anteil.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Enabled = False
        Me.Label2.Location = New System.Drawing.Point(92, 540)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 140
        Me.Label2.Text = "[%]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label2.Visible = False
        '
        'Label_Anteil
        '
        Me.Label_Anteil.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anteil.Enabled = False
        Me.Label_Anteil.Location = New System.Drawing.Point(12, 538)
        Me.Label_Anteil.Name = "Label_Anteil"
        Me.Label_Anteil.Size = New System.Drawing.Size(74, 16)
        Me.Label_Anteil.TabIndex = 139
        Me.Label_Anteil.Text = "Anteil"
        Me.Label_Anteil.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Anteil.Visible = False
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(570, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 2
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(454, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 1
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Button_VDI
        '
        Me.Button_VDI.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_VDI.Location = New System.Drawing.Point(338, 12)
        Me.Button_VDI.Name = "Button_VDI"
        Me.Button_VDI.Size = New System.Drawing.Size(110, 31)
        Me.Button_VDI.TabIndex = 141
        Me.Button_VDI.Text = "Import VDI 3805"
        Me.Button_VDI.UseVisualStyleBackColor = True
        '
        'Form_Anlage_4701_10_Lueftung_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(692, 616)
        Me.Controls.Add(Me.Button_VDI)
        Me.Controls.Add(Me.Text_Anteil)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label_Anteil)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Name = "Form_Anlage_4701_10_Lueftung_Detail"
        Me.Text = "Lüftung"
        Me.UltraTabPageControl8.ResumeLayout(False)
        CType(Me.Frame_Detailwerte_WRG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Detailwerte_WRG.ResumeLayout(False)
        Me.Frame_Detailwerte_WRG.PerformLayout()
        CType(Me.Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Lueftung_Detailwerte_Grenz_Temperatur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl10.ResumeLayout(False)
        CType(Me.Frame_Detailwerte_WP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl11.ResumeLayout(False)
        CType(Me.Frame_Detailwerte_HR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl9.ResumeLayout(False)
        CType(Me.Frame_Detailwerte_Ventilator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Detailwerte_Ventilator.ResumeLayout(False)
        Me.Frame_Detailwerte_Ventilator.PerformLayout()
        CType(Me.Text_Lueftung_Detailwerte_Leistungsbedarf_Regelung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Frame_Herstellerwerte_Allgemein, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Herstellerwerte_Allgemein.ResumeLayout(False)
        Me.Frame_Herstellerwerte_Allgemein.PerformLayout()
        CType(Me.Text_Lueftung_Herstellerwerte_fg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Anlage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Lueftung_Herstellerwerte_Luftwechsel_Korrektur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Lueftung_Herstellerwerte_Verteilung_Hilfsenergie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Lueftung_Herstellerwerte_Verteilung_Waermeverlust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Lueftung_Herstellerwerte_Uebergabe_Hilfsenergie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Lueftung_Herstellerwerte_Uebergabe_Waermeverlust, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Frame_Herstellerwerte_WRG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Herstellerwerte_WRG.ResumeLayout(False)
        Me.Frame_Herstellerwerte_WRG.PerformLayout()
        CType(Me.Text_Lueftung_Herstellerwerte_WRG_Hilfsenergie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Lueftung_Herstellerwerte_WRG_Aufwandszahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Lueftung_Herstellerwerte_WRG_Heizarbeit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Frame_Herstellerwerte_WP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Herstellerwerte_WP.ResumeLayout(False)
        Me.Frame_Herstellerwerte_WP.PerformLayout()
        CType(Me.Text_Lueftung_Herstellerwerte_WP_Hilfsenergie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Lueftung_Herstellerwerte_WP_Aufwandszahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Lueftung_Herstellerwerte_WP_Heizarbeit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.Frame_Herstellerwerte_HR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Herstellerwerte_HR.ResumeLayout(False)
        Me.Frame_Herstellerwerte_HR.PerformLayout()
        CType(Me.Text_Lueftung_Herstellerwerte_HR_Hilfsenergie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Lueftung_Herstellerwerte_HR_Aufwandszahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Lueftung_Herstellerwerte_HR_Heizarbeit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl13.ResumeLayout(False)
        CType(Me.Frame_Berechnungsverfahren, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Berechnungsverfahren.ResumeLayout(False)
        CType(Me.Frame_Allgemein, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Allgemein.ResumeLayout(False)
        Me.Frame_Allgemein.PerformLayout()
        CType(Me.Text_Lueftung_Anlagenluftwechsel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Lueftung_Waermebereitstellungsgrad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.UltraTabPageControl7.PerformLayout()
        CType(Me.UltraTabControl_Detailwerte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl_Detailwerte.ResumeLayout(False)
        Me.UltraTabPageControl12.ResumeLayout(False)
        CType(Me.UltraTabControl_Herstellerwerte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl_Herstellerwerte.ResumeLayout(False)
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.UltraTabControl_Allgemein, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl_Allgemein.ResumeLayout(False)
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        CType(Me.Text_Anteil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
