Partial Class Form_Anlage_Warmwasser_Detail
    Inherits System.Windows.Forms.Form
#Region "Vom Windows Form-Designer generierter Code"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Solaranlage_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Check_Speicher_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Label_Solaranlage_vorhanden = New System.Windows.Forms.Label()
        Me.Label_Speicher_vorhanden = New System.Windows.Forms.Label()
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Uebergabe = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Korrektur_Waermebedarf = New System.Windows.Forms.ComboBox()
        Me.Label_Korrektur_Waermebedarf = New System.Windows.Forms.Label()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Verteilung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Dezentral_Regelung = New System.Windows.Forms.CheckBox()
        Me.Auswahl_Gruppe_Dezentral_Typ = New System.Windows.Forms.ComboBox()
        Me.Label_Gruppe_Dezentral_Typ = New System.Windows.Forms.Label()
        Me.Auswahl_Leitungsverlegung = New System.Windows.Forms.ComboBox()
        Me.Label_Leitungsverlegung = New System.Windows.Forms.Label()
        Me.Auswahl_Gruppe_Berechnung = New System.Windows.Forms.ComboBox()
        Me.Label_Gruppe_Verteilung = New System.Windows.Forms.Label()
        Me.Auswahl_Zirkulationspumpe = New System.Windows.Forms.ComboBox()
        Me.Label_Zirkulationspumpe = New System.Windows.Forms.Label()
        Me.Auswahl_Zirkulation = New System.Windows.Forms.ComboBox()
        Me.Label_Zirkulation = New System.Windows.Forms.Label()
        Me.Auswahl_Art_Berechnung = New System.Windows.Forms.ComboBox()
        Me.Label_Art_Verteilung = New System.Windows.Forms.Label()
        Me.Auswahl_Stichleitungen = New System.Windows.Forms.ComboBox()
        Me.Label_Stichleitungen = New System.Windows.Forms.Label()
        Me.Auswahl_Verteilleitungen = New System.Windows.Forms.ComboBox()
        Me.Label_Verteilleitungen = New System.Windows.Forms.Label()
        Me.Auswahl_Strangleitungen = New System.Windows.Forms.ComboBox()
        Me.Label_Strangleitungen = New System.Windows.Forms.Label()
        Me.Auswahl_Gruppe_Dezentral_Berechnung = New System.Windows.Forms.ComboBox()
        Me.Label_Gruppe_Dezentral_Verteilung = New System.Windows.Forms.Label()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Speicherung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Speicher_selber_Raum = New System.Windows.Forms.CheckBox()
        Me.Label_Speicher_selber_Raum = New System.Windows.Forms.Label()
        Me.Auswahl_Speicher_Zone = New System.Windows.Forms.ComboBox()
        Me.Label_Speicher_Zone = New System.Windows.Forms.Label()
        Me.Auswahl_Speicher_Elektrospeichertyp = New System.Windows.Forms.ComboBox()
        Me.Label_Speicher_Elektrospeichertyp = New System.Windows.Forms.Label()
        Me.Auswahl_Speicher_Aufstellung = New System.Windows.Forms.ComboBox()
        Me.Label_Speicher_Aufstellung = New System.Windows.Forms.Label()
        Me.Auswahl_Speicher_Baujahr_1 = New System.Windows.Forms.ComboBox()
        Me.Label_Speicher_Baujahr = New System.Windows.Forms.Label()
        Me.Auswahl_Speicher_Typ = New System.Windows.Forms.ComboBox()
        Me.Label_Speicher_Typ = New System.Windows.Forms.Label()
        Me.Auswahl_Speicher_Baujahr_2 = New System.Windows.Forms.ComboBox()
        Me.Auswahl_Speicher_Baujahr_3 = New System.Windows.Forms.ComboBox()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Erzeuger_Waermepumpe = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Erzeuger_WP_Betriebsmodus = New System.Windows.Forms.Label()
        Me.Auswahl_Erzeuger_WP_Betriebsmodus = New System.Windows.Forms.ComboBox()
        Me.Check_WP_Heizleistung = New System.Windows.Forms.CheckBox()
        Me.Label_Erzeuger_WP_Baujahr = New System.Windows.Forms.Label()
        Me.Einheit_WP_Heizleistung = New System.Windows.Forms.Label()
        Me.Auswahl_WP_Baujahr = New System.Windows.Forms.ComboBox()
        Me.Text_WP_Heizleistung = New System.Windows.Forms.NumericUpDown()
        Me.Label_WP_Heizleistung = New System.Windows.Forms.Label()
        Me.Frame_Erzeuger_Fernwaerme = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Fernwaerme_Hausstation = New System.Windows.Forms.ComboBox()
        Me.Label_Fernwaerme_Hausstation = New System.Windows.Forms.Label()
        Me.Label_Fernwaerme_Daemmklasse = New System.Windows.Forms.Label()
        Me.Auswahl_Fernwaerme_Daemmklasse = New System.Windows.Forms.ComboBox()
        Me.Label_Erzeuger_Fernwaerme_Hausstation_Aufstellung = New System.Windows.Forms.Label()
        Me.Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung = New System.Windows.Forms.ComboBox()
        Me.Label_Erzeuger_Fernwaerme_Vorlauftemperaturregelung = New System.Windows.Forms.Label()
        Me.Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung = New System.Windows.Forms.ComboBox()
        Me.Frame_Erzeuger = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung = New System.Windows.Forms.CheckBox()
        Me.Label_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung = New System.Windows.Forms.Label()
        Me.Auswahl_Gleicher_Erzeuger_Heizung = New System.Windows.Forms.ComboBox()
        Me.Label_Gleicher_Erzeuger_Heizung = New System.Windows.Forms.Label()
        Me.Auswahl_Erzeuger_Zone = New System.Windows.Forms.ComboBox()
        Me.Label_Erzeuger_Zone = New System.Windows.Forms.Label()
        Me.Auswahl_Erzeuger_Brennstoff = New System.Windows.Forms.ComboBox()
        Me.Label_Erzeuger_Brennstoff = New System.Windows.Forms.Label()
        Me.Auswahl_Erzeuger_Typ = New System.Windows.Forms.ComboBox()
        Me.Label_Erzeuger_Typ = New System.Windows.Forms.Label()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Solaranlage_0 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Solar_Anlagentyp = New System.Windows.Forms.ComboBox()
        Me.Label_Solar_Anlagentyp = New System.Windows.Forms.Label()
        Me.Frame_Solaranlage_1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Solar_Manuell_Kollektorflaeche = New System.Windows.Forms.CheckBox()
        Me.Check_Solar_Manuell_Speichervolumen_Solarteil = New System.Windows.Forms.CheckBox()
        Me.Check_Solar_Manuell_Speichervolumen_Bereitschaftsteil = New System.Windows.Forms.CheckBox()
        Me.Wert_Solar_Manuell_Speichervolumen_Solarteil = New System.Windows.Forms.NumericUpDown()
        Me.Label_Solar_Manuell_Speichervolumen_Solarteil = New System.Windows.Forms.Label()
        Me.Wert_Solar_Manuell_Speichervolumen_Bereitschaftsteil = New System.Windows.Forms.NumericUpDown()
        Me.Label_Solar_Manuell_Speichervolumen_Bereitschaftsteil = New System.Windows.Forms.Label()
        Me.Wert_Solar_Manuell_Kollektorflaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label_Solar_Manuell_Kollektorflaeche = New System.Windows.Forms.Label()
        Me.Label_Anzahl_Ventilatoren_5 = New System.Windows.Forms.Label()
        Me.Auswahl_Solar_Anlagenart = New System.Windows.Forms.ComboBox()
        Me.Label_Solar_Anlagenart = New System.Windows.Forms.Label()
        Me.Auswahl_Solar_Ausrichtung = New System.Windows.Forms.ComboBox()
        Me.Label_Solar_Ausrichtung = New System.Windows.Forms.Label()
        Me.Auswahl_Solar_Neigung = New System.Windows.Forms.ComboBox()
        Me.Label_Solar_Neigung = New System.Windows.Forms.Label()
        Me.Auswahl_Solar_Baujahr = New System.Windows.Forms.ComboBox()
        Me.Label_Solar_Baujahr = New System.Windows.Forms.Label()
        Me.Auswahl_Solar_Kollektortyp = New System.Windows.Forms.ComboBox()
        Me.Label_Solar_Kollektortyp = New System.Windows.Forms.Label()
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_EE2024 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Check_Erneuerbare_Energie_Aktiv_2 = New System.Windows.Forms.CheckBox()
        Me.Label_Erneuerbare_Energie_Aktiv_2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Erneuerbare_Energie_Energietraeger_Anteil_2 = New System.Windows.Forms.Label()
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2 = New System.Windows.Forms.ComboBox()
        Me.Label_Erneuerbare_Energie_Energietraeger_2 = New System.Windows.Forms.Label()
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2 = New System.Windows.Forms.ComboBox()
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_2 = New System.Windows.Forms.Label()
        Me.Check_Erneuerbare_Energie_Aktiv_1 = New System.Windows.Forms.CheckBox()
        Me.Label_Erneuerbare_Energie_Aktiv_1 = New System.Windows.Forms.Label()
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1 = New System.Windows.Forms.ComboBox()
        Me.Label_Erneuerbare_Energie_Energietraeger_1 = New System.Windows.Forms.Label()
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1 = New System.Windows.Forms.ComboBox()
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_1 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Referenzanlage = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Referenzanlage_Beschreibung = New System.Windows.Forms.Label()
        Me.Label_Referenzanlage_Beschreibung = New System.Windows.Forms.Label()
        Me.Auswahl_Referenzanlage = New System.Windows.Forms.ComboBox()
        Me.Label_Referenzanlage = New System.Windows.Forms.Label()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.CheckAktiv = New System.Windows.Forms.CheckBox()
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label_Bezeichnung = New System.Windows.Forms.Label()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Text_Flaeche = New System.Windows.Forms.TextBox()
        Me.Label_Flaeche = New System.Windows.Forms.Label()
        Me.Einheit_Flaeche = New System.Windows.Forms.Label()
        Me.Auswahl_WP_Baujahr_Luft_Wasser = New System.Windows.Forms.ComboBox()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Allgemeines.SuspendLayout()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.Frame_Uebergabe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Uebergabe.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.Frame_Verteilung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Verteilung.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Frame_Speicherung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Speicherung.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Frame_Erzeuger_Waermepumpe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Erzeuger_Waermepumpe.SuspendLayout()
        CType(Me.Text_WP_Heizleistung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame_Erzeuger_Fernwaerme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Erzeuger_Fernwaerme.SuspendLayout()
        CType(Me.Frame_Erzeuger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Erzeuger.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.Frame_Solaranlage_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Solaranlage_0.SuspendLayout()
        CType(Me.Frame_Solaranlage_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Solaranlage_1.SuspendLayout()
        CType(Me.Wert_Solar_Manuell_Speichervolumen_Solarteil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Wert_Solar_Manuell_Speichervolumen_Bereitschaftsteil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Wert_Solar_Manuell_Kollektorflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl9.SuspendLayout()
        CType(Me.Frame_EE2024, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_EE2024.SuspendLayout()
        CType(Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.Frame_Referenzanlage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Referenzanlage.SuspendLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Frame_Allgemeines)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(646, 360)
        '
        'Frame_Allgemeines
        '
        Me.Frame_Allgemeines.Controls.Add(Me.Check_Solaranlage_vorhanden)
        Me.Frame_Allgemeines.Controls.Add(Me.Check_Speicher_vorhanden)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Solaranlage_vorhanden)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Speicher_vorhanden)
        Me.Frame_Allgemeines.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Allgemeines.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeft
        Me.Frame_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Allgemeines.Name = "Frame_Allgemeines"
        Me.Frame_Allgemeines.Size = New System.Drawing.Size(646, 360)
        Me.Frame_Allgemeines.TabIndex = 0
        Me.Frame_Allgemeines.Text = "Allgemeines"
        Me.Frame_Allgemeines.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.XPThemed
        '
        'Check_Solaranlage_vorhanden
        '
        Me.Check_Solaranlage_vorhanden.AutoSize = True
        Me.Check_Solaranlage_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Solaranlage_vorhanden.Location = New System.Drawing.Point(239, 63)
        Me.Check_Solaranlage_vorhanden.Name = "Check_Solaranlage_vorhanden"
        Me.Check_Solaranlage_vorhanden.Size = New System.Drawing.Size(15, 14)
        Me.Check_Solaranlage_vorhanden.TabIndex = 1
        Me.Check_Solaranlage_vorhanden.UseVisualStyleBackColor = False
        '
        'Check_Speicher_vorhanden
        '
        Me.Check_Speicher_vorhanden.AutoSize = True
        Me.Check_Speicher_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Speicher_vorhanden.Location = New System.Drawing.Point(239, 36)
        Me.Check_Speicher_vorhanden.Name = "Check_Speicher_vorhanden"
        Me.Check_Speicher_vorhanden.Size = New System.Drawing.Size(15, 14)
        Me.Check_Speicher_vorhanden.TabIndex = 0
        Me.Check_Speicher_vorhanden.UseVisualStyleBackColor = False
        '
        'Label_Solaranlage_vorhanden
        '
        Me.Label_Solaranlage_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solaranlage_vorhanden.Location = New System.Drawing.Point(23, 62)
        Me.Label_Solaranlage_vorhanden.Name = "Label_Solaranlage_vorhanden"
        Me.Label_Solaranlage_vorhanden.Size = New System.Drawing.Size(216, 16)
        Me.Label_Solaranlage_vorhanden.TabIndex = 139
        Me.Label_Solaranlage_vorhanden.Text = "Solaranlage vorhanden"
        Me.Label_Solaranlage_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Speicher_vorhanden
        '
        Me.Label_Speicher_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Speicher_vorhanden.Location = New System.Drawing.Point(23, 35)
        Me.Label_Speicher_vorhanden.Name = "Label_Speicher_vorhanden"
        Me.Label_Speicher_vorhanden.Size = New System.Drawing.Size(216, 16)
        Me.Label_Speicher_vorhanden.TabIndex = 138
        Me.Label_Speicher_vorhanden.Text = "Speicher vorhanden"
        Me.Label_Speicher_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.Frame_Uebergabe)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(646, 360)
        '
        'Frame_Uebergabe
        '
        Me.Frame_Uebergabe.Controls.Add(Me.Auswahl_Korrektur_Waermebedarf)
        Me.Frame_Uebergabe.Controls.Add(Me.Label_Korrektur_Waermebedarf)
        Me.Frame_Uebergabe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Uebergabe.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeft
        Me.Frame_Uebergabe.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Uebergabe.Name = "Frame_Uebergabe"
        Me.Frame_Uebergabe.Size = New System.Drawing.Size(646, 360)
        Me.Frame_Uebergabe.TabIndex = 1
        Me.Frame_Uebergabe.Text = "Übergabe"
        Me.Frame_Uebergabe.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.XPThemed
        '
        'Auswahl_Korrektur_Waermebedarf
        '
        Me.Auswahl_Korrektur_Waermebedarf.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Korrektur_Waermebedarf.DropDownHeight = 250
        Me.Auswahl_Korrektur_Waermebedarf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Korrektur_Waermebedarf.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Korrektur_Waermebedarf.IntegralHeight = False
        Me.Auswahl_Korrektur_Waermebedarf.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Korrektur_Waermebedarf.Name = "Auswahl_Korrektur_Waermebedarf"
        Me.Auswahl_Korrektur_Waermebedarf.Size = New System.Drawing.Size(384, 21)
        Me.Auswahl_Korrektur_Waermebedarf.TabIndex = 155
        '
        'Label_Korrektur_Waermebedarf
        '
        Me.Label_Korrektur_Waermebedarf.BackColor = System.Drawing.Color.Transparent
        Me.Label_Korrektur_Waermebedarf.Location = New System.Drawing.Point(23, 35)
        Me.Label_Korrektur_Waermebedarf.Name = "Label_Korrektur_Waermebedarf"
        Me.Label_Korrektur_Waermebedarf.Size = New System.Drawing.Size(216, 16)
        Me.Label_Korrektur_Waermebedarf.TabIndex = 156
        Me.Label_Korrektur_Waermebedarf.Text = "Korrektur des Trinkwasser Wärmebedarfs"
        Me.Label_Korrektur_Waermebedarf.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.Frame_Verteilung)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(646, 360)
        '
        'Frame_Verteilung
        '
        Me.Frame_Verteilung.Controls.Add(Me.Check_Dezentral_Regelung)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_Gruppe_Dezentral_Typ)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Gruppe_Dezentral_Typ)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_Leitungsverlegung)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Leitungsverlegung)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_Gruppe_Berechnung)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Gruppe_Verteilung)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_Zirkulationspumpe)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Zirkulationspumpe)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_Zirkulation)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Zirkulation)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_Art_Berechnung)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Art_Verteilung)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_Stichleitungen)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Stichleitungen)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_Verteilleitungen)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Verteilleitungen)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_Strangleitungen)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Strangleitungen)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_Gruppe_Dezentral_Berechnung)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Gruppe_Dezentral_Verteilung)
        Me.Frame_Verteilung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Verteilung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeft
        Me.Frame_Verteilung.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Verteilung.Name = "Frame_Verteilung"
        Me.Frame_Verteilung.Size = New System.Drawing.Size(646, 360)
        Me.Frame_Verteilung.TabIndex = 0
        Me.Frame_Verteilung.Text = "Verteilung"
        Me.Frame_Verteilung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.XPThemed
        '
        'Check_Dezentral_Regelung
        '
        Me.Check_Dezentral_Regelung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Check_Dezentral_Regelung.AutoSize = True
        Me.Check_Dezentral_Regelung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Dezentral_Regelung.Location = New System.Drawing.Point(498, 90)
        Me.Check_Dezentral_Regelung.Name = "Check_Dezentral_Regelung"
        Me.Check_Dezentral_Regelung.Size = New System.Drawing.Size(125, 17)
        Me.Check_Dezentral_Regelung.TabIndex = 4
        Me.Check_Dezentral_Regelung.Text = "Elektronisch geregelt"
        Me.Check_Dezentral_Regelung.UseVisualStyleBackColor = False
        '
        'Auswahl_Gruppe_Dezentral_Typ
        '
        Me.Auswahl_Gruppe_Dezentral_Typ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Gruppe_Dezentral_Typ.DropDownHeight = 250
        Me.Auswahl_Gruppe_Dezentral_Typ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Gruppe_Dezentral_Typ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Gruppe_Dezentral_Typ.IntegralHeight = False
        Me.Auswahl_Gruppe_Dezentral_Typ.Location = New System.Drawing.Point(239, 88)
        Me.Auswahl_Gruppe_Dezentral_Typ.Name = "Auswahl_Gruppe_Dezentral_Typ"
        Me.Auswahl_Gruppe_Dezentral_Typ.Size = New System.Drawing.Size(253, 21)
        Me.Auswahl_Gruppe_Dezentral_Typ.TabIndex = 3
        '
        'Label_Gruppe_Dezentral_Typ
        '
        Me.Label_Gruppe_Dezentral_Typ.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gruppe_Dezentral_Typ.Location = New System.Drawing.Point(23, 89)
        Me.Label_Gruppe_Dezentral_Typ.Name = "Label_Gruppe_Dezentral_Typ"
        Me.Label_Gruppe_Dezentral_Typ.Size = New System.Drawing.Size(216, 16)
        Me.Label_Gruppe_Dezentral_Typ.TabIndex = 166
        Me.Label_Gruppe_Dezentral_Typ.Text = "Dezentral Typ"
        Me.Label_Gruppe_Dezentral_Typ.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Leitungsverlegung
        '
        Me.Auswahl_Leitungsverlegung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Leitungsverlegung.DropDownHeight = 250
        Me.Auswahl_Leitungsverlegung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Leitungsverlegung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Leitungsverlegung.IntegralHeight = False
        Me.Auswahl_Leitungsverlegung.Location = New System.Drawing.Point(239, 250)
        Me.Auswahl_Leitungsverlegung.Name = "Auswahl_Leitungsverlegung"
        Me.Auswahl_Leitungsverlegung.Size = New System.Drawing.Size(384, 21)
        Me.Auswahl_Leitungsverlegung.TabIndex = 10
        '
        'Label_Leitungsverlegung
        '
        Me.Label_Leitungsverlegung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Leitungsverlegung.Location = New System.Drawing.Point(23, 251)
        Me.Label_Leitungsverlegung.Name = "Label_Leitungsverlegung"
        Me.Label_Leitungsverlegung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Leitungsverlegung.TabIndex = 162
        Me.Label_Leitungsverlegung.Text = "Leitungsverlegung"
        Me.Label_Leitungsverlegung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Gruppe_Berechnung
        '
        Me.Auswahl_Gruppe_Berechnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Gruppe_Berechnung.DropDownHeight = 250
        Me.Auswahl_Gruppe_Berechnung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Gruppe_Berechnung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Gruppe_Berechnung.IntegralHeight = False
        Me.Auswahl_Gruppe_Berechnung.Location = New System.Drawing.Point(239, 61)
        Me.Auswahl_Gruppe_Berechnung.Name = "Auswahl_Gruppe_Berechnung"
        Me.Auswahl_Gruppe_Berechnung.Size = New System.Drawing.Size(384, 21)
        Me.Auswahl_Gruppe_Berechnung.TabIndex = 1
        '
        'Label_Gruppe_Verteilung
        '
        Me.Label_Gruppe_Verteilung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gruppe_Verteilung.Location = New System.Drawing.Point(23, 62)
        Me.Label_Gruppe_Verteilung.Name = "Label_Gruppe_Verteilung"
        Me.Label_Gruppe_Verteilung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Gruppe_Verteilung.TabIndex = 160
        Me.Label_Gruppe_Verteilung.Text = "Gruppe"
        Me.Label_Gruppe_Verteilung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Zirkulationspumpe
        '
        Me.Auswahl_Zirkulationspumpe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Zirkulationspumpe.DropDownHeight = 250
        Me.Auswahl_Zirkulationspumpe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Zirkulationspumpe.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Zirkulationspumpe.IntegralHeight = False
        Me.Auswahl_Zirkulationspumpe.Location = New System.Drawing.Point(239, 142)
        Me.Auswahl_Zirkulationspumpe.Name = "Auswahl_Zirkulationspumpe"
        Me.Auswahl_Zirkulationspumpe.Size = New System.Drawing.Size(384, 21)
        Me.Auswahl_Zirkulationspumpe.TabIndex = 6
        '
        'Label_Zirkulationspumpe
        '
        Me.Label_Zirkulationspumpe.BackColor = System.Drawing.Color.Transparent
        Me.Label_Zirkulationspumpe.Location = New System.Drawing.Point(23, 143)
        Me.Label_Zirkulationspumpe.Name = "Label_Zirkulationspumpe"
        Me.Label_Zirkulationspumpe.Size = New System.Drawing.Size(216, 16)
        Me.Label_Zirkulationspumpe.TabIndex = 158
        Me.Label_Zirkulationspumpe.Text = "Zirkulationspumpe"
        Me.Label_Zirkulationspumpe.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Zirkulation
        '
        Me.Auswahl_Zirkulation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Zirkulation.DropDownHeight = 250
        Me.Auswahl_Zirkulation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Zirkulation.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Zirkulation.IntegralHeight = False
        Me.Auswahl_Zirkulation.Location = New System.Drawing.Point(239, 115)
        Me.Auswahl_Zirkulation.Name = "Auswahl_Zirkulation"
        Me.Auswahl_Zirkulation.Size = New System.Drawing.Size(384, 21)
        Me.Auswahl_Zirkulation.TabIndex = 5
        '
        'Label_Zirkulation
        '
        Me.Label_Zirkulation.BackColor = System.Drawing.Color.Transparent
        Me.Label_Zirkulation.Location = New System.Drawing.Point(23, 116)
        Me.Label_Zirkulation.Name = "Label_Zirkulation"
        Me.Label_Zirkulation.Size = New System.Drawing.Size(216, 16)
        Me.Label_Zirkulation.TabIndex = 155
        Me.Label_Zirkulation.Text = "Zirkulation"
        Me.Label_Zirkulation.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Art_Berechnung
        '
        Me.Auswahl_Art_Berechnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Art_Berechnung.DropDownHeight = 250
        Me.Auswahl_Art_Berechnung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Art_Berechnung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Art_Berechnung.IntegralHeight = False
        Me.Auswahl_Art_Berechnung.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Art_Berechnung.Name = "Auswahl_Art_Berechnung"
        Me.Auswahl_Art_Berechnung.Size = New System.Drawing.Size(384, 21)
        Me.Auswahl_Art_Berechnung.TabIndex = 0
        '
        'Label_Art_Verteilung
        '
        Me.Label_Art_Verteilung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Art_Verteilung.Location = New System.Drawing.Point(23, 35)
        Me.Label_Art_Verteilung.Name = "Label_Art_Verteilung"
        Me.Label_Art_Verteilung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Art_Verteilung.TabIndex = 154
        Me.Label_Art_Verteilung.Text = "Verteilungsart"
        Me.Label_Art_Verteilung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Stichleitungen
        '
        Me.Auswahl_Stichleitungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Stichleitungen.DropDownHeight = 250
        Me.Auswahl_Stichleitungen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Stichleitungen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Stichleitungen.IntegralHeight = False
        Me.Auswahl_Stichleitungen.Location = New System.Drawing.Point(239, 223)
        Me.Auswahl_Stichleitungen.Name = "Auswahl_Stichleitungen"
        Me.Auswahl_Stichleitungen.Size = New System.Drawing.Size(384, 21)
        Me.Auswahl_Stichleitungen.TabIndex = 9
        '
        'Label_Stichleitungen
        '
        Me.Label_Stichleitungen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Stichleitungen.Location = New System.Drawing.Point(23, 224)
        Me.Label_Stichleitungen.Name = "Label_Stichleitungen"
        Me.Label_Stichleitungen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Stichleitungen.TabIndex = 153
        Me.Label_Stichleitungen.Text = "Stichleitungen"
        Me.Label_Stichleitungen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Verteilleitungen
        '
        Me.Auswahl_Verteilleitungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Verteilleitungen.DropDownHeight = 250
        Me.Auswahl_Verteilleitungen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Verteilleitungen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Verteilleitungen.IntegralHeight = False
        Me.Auswahl_Verteilleitungen.Location = New System.Drawing.Point(239, 169)
        Me.Auswahl_Verteilleitungen.Name = "Auswahl_Verteilleitungen"
        Me.Auswahl_Verteilleitungen.Size = New System.Drawing.Size(384, 21)
        Me.Auswahl_Verteilleitungen.TabIndex = 7
        '
        'Label_Verteilleitungen
        '
        Me.Label_Verteilleitungen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verteilleitungen.Location = New System.Drawing.Point(23, 170)
        Me.Label_Verteilleitungen.Name = "Label_Verteilleitungen"
        Me.Label_Verteilleitungen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Verteilleitungen.TabIndex = 152
        Me.Label_Verteilleitungen.Text = "Verteilleitungen"
        Me.Label_Verteilleitungen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Strangleitungen
        '
        Me.Auswahl_Strangleitungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Strangleitungen.DropDownHeight = 250
        Me.Auswahl_Strangleitungen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Strangleitungen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Strangleitungen.IntegralHeight = False
        Me.Auswahl_Strangleitungen.Location = New System.Drawing.Point(239, 196)
        Me.Auswahl_Strangleitungen.Name = "Auswahl_Strangleitungen"
        Me.Auswahl_Strangleitungen.Size = New System.Drawing.Size(384, 21)
        Me.Auswahl_Strangleitungen.TabIndex = 8
        '
        'Label_Strangleitungen
        '
        Me.Label_Strangleitungen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Strangleitungen.Location = New System.Drawing.Point(23, 197)
        Me.Label_Strangleitungen.Name = "Label_Strangleitungen"
        Me.Label_Strangleitungen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Strangleitungen.TabIndex = 151
        Me.Label_Strangleitungen.Text = "Strangleitungen"
        Me.Label_Strangleitungen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Gruppe_Dezentral_Berechnung
        '
        Me.Auswahl_Gruppe_Dezentral_Berechnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Gruppe_Dezentral_Berechnung.DropDownHeight = 250
        Me.Auswahl_Gruppe_Dezentral_Berechnung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Gruppe_Dezentral_Berechnung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Gruppe_Dezentral_Berechnung.IntegralHeight = False
        Me.Auswahl_Gruppe_Dezentral_Berechnung.Location = New System.Drawing.Point(239, 61)
        Me.Auswahl_Gruppe_Dezentral_Berechnung.Name = "Auswahl_Gruppe_Dezentral_Berechnung"
        Me.Auswahl_Gruppe_Dezentral_Berechnung.Size = New System.Drawing.Size(384, 21)
        Me.Auswahl_Gruppe_Dezentral_Berechnung.TabIndex = 2
        '
        'Label_Gruppe_Dezentral_Verteilung
        '
        Me.Label_Gruppe_Dezentral_Verteilung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gruppe_Dezentral_Verteilung.Location = New System.Drawing.Point(23, 62)
        Me.Label_Gruppe_Dezentral_Verteilung.Name = "Label_Gruppe_Dezentral_Verteilung"
        Me.Label_Gruppe_Dezentral_Verteilung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Gruppe_Dezentral_Verteilung.TabIndex = 164
        Me.Label_Gruppe_Dezentral_Verteilung.Text = "Gruppe (Dezentral)"
        Me.Label_Gruppe_Dezentral_Verteilung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Frame_Speicherung)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(646, 360)
        '
        'Frame_Speicherung
        '
        Me.Frame_Speicherung.Controls.Add(Me.Check_Speicher_selber_Raum)
        Me.Frame_Speicherung.Controls.Add(Me.Label_Speicher_selber_Raum)
        Me.Frame_Speicherung.Controls.Add(Me.Auswahl_Speicher_Zone)
        Me.Frame_Speicherung.Controls.Add(Me.Label_Speicher_Zone)
        Me.Frame_Speicherung.Controls.Add(Me.Auswahl_Speicher_Elektrospeichertyp)
        Me.Frame_Speicherung.Controls.Add(Me.Label_Speicher_Elektrospeichertyp)
        Me.Frame_Speicherung.Controls.Add(Me.Auswahl_Speicher_Aufstellung)
        Me.Frame_Speicherung.Controls.Add(Me.Label_Speicher_Aufstellung)
        Me.Frame_Speicherung.Controls.Add(Me.Auswahl_Speicher_Baujahr_1)
        Me.Frame_Speicherung.Controls.Add(Me.Label_Speicher_Baujahr)
        Me.Frame_Speicherung.Controls.Add(Me.Auswahl_Speicher_Typ)
        Me.Frame_Speicherung.Controls.Add(Me.Label_Speicher_Typ)
        Me.Frame_Speicherung.Controls.Add(Me.Auswahl_Speicher_Baujahr_2)
        Me.Frame_Speicherung.Controls.Add(Me.Auswahl_Speicher_Baujahr_3)
        Me.Frame_Speicherung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Speicherung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeft
        Me.Frame_Speicherung.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Speicherung.Name = "Frame_Speicherung"
        Me.Frame_Speicherung.Size = New System.Drawing.Size(646, 360)
        Me.Frame_Speicherung.TabIndex = 0
        Me.Frame_Speicherung.Text = "Speicherung"
        Me.Frame_Speicherung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.XPThemed
        '
        'Check_Speicher_selber_Raum
        '
        Me.Check_Speicher_selber_Raum.AutoSize = True
        Me.Check_Speicher_selber_Raum.BackColor = System.Drawing.Color.Transparent
        Me.Check_Speicher_selber_Raum.Location = New System.Drawing.Point(239, 172)
        Me.Check_Speicher_selber_Raum.Name = "Check_Speicher_selber_Raum"
        Me.Check_Speicher_selber_Raum.Size = New System.Drawing.Size(15, 14)
        Me.Check_Speicher_selber_Raum.TabIndex = 5
        Me.Check_Speicher_selber_Raum.UseVisualStyleBackColor = False
        '
        'Label_Speicher_selber_Raum
        '
        Me.Label_Speicher_selber_Raum.BackColor = System.Drawing.Color.Transparent
        Me.Label_Speicher_selber_Raum.Location = New System.Drawing.Point(23, 171)
        Me.Label_Speicher_selber_Raum.Name = "Label_Speicher_selber_Raum"
        Me.Label_Speicher_selber_Raum.Size = New System.Drawing.Size(216, 16)
        Me.Label_Speicher_selber_Raum.TabIndex = 140
        Me.Label_Speicher_selber_Raum.Text = "Speicher und Erzeuger im selben Raum"
        Me.Label_Speicher_selber_Raum.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Speicher_Zone
        '
        Me.Auswahl_Speicher_Zone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Speicher_Zone.DropDownHeight = 250
        Me.Auswahl_Speicher_Zone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Speicher_Zone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Speicher_Zone.IntegralHeight = False
        Me.Auswahl_Speicher_Zone.Location = New System.Drawing.Point(239, 61)
        Me.Auswahl_Speicher_Zone.Name = "Auswahl_Speicher_Zone"
        Me.Auswahl_Speicher_Zone.Size = New System.Drawing.Size(393, 21)
        Me.Auswahl_Speicher_Zone.TabIndex = 1
        '
        'Label_Speicher_Zone
        '
        Me.Label_Speicher_Zone.BackColor = System.Drawing.Color.Transparent
        Me.Label_Speicher_Zone.Location = New System.Drawing.Point(23, 62)
        Me.Label_Speicher_Zone.Name = "Label_Speicher_Zone"
        Me.Label_Speicher_Zone.Size = New System.Drawing.Size(216, 16)
        Me.Label_Speicher_Zone.TabIndex = 136
        Me.Label_Speicher_Zone.Text = "Aufstellungsort (Zone)"
        Me.Label_Speicher_Zone.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Speicher_Elektrospeichertyp
        '
        Me.Auswahl_Speicher_Elektrospeichertyp.DropDownHeight = 250
        Me.Auswahl_Speicher_Elektrospeichertyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Speicher_Elektrospeichertyp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Speicher_Elektrospeichertyp.IntegralHeight = False
        Me.Auswahl_Speicher_Elektrospeichertyp.Location = New System.Drawing.Point(239, 142)
        Me.Auswahl_Speicher_Elektrospeichertyp.Name = "Auswahl_Speicher_Elektrospeichertyp"
        Me.Auswahl_Speicher_Elektrospeichertyp.Size = New System.Drawing.Size(183, 21)
        Me.Auswahl_Speicher_Elektrospeichertyp.TabIndex = 4
        '
        'Label_Speicher_Elektrospeichertyp
        '
        Me.Label_Speicher_Elektrospeichertyp.BackColor = System.Drawing.Color.Transparent
        Me.Label_Speicher_Elektrospeichertyp.Location = New System.Drawing.Point(23, 143)
        Me.Label_Speicher_Elektrospeichertyp.Name = "Label_Speicher_Elektrospeichertyp"
        Me.Label_Speicher_Elektrospeichertyp.Size = New System.Drawing.Size(216, 16)
        Me.Label_Speicher_Elektrospeichertyp.TabIndex = 122
        Me.Label_Speicher_Elektrospeichertyp.Text = "Elektrospeichertyp"
        Me.Label_Speicher_Elektrospeichertyp.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Speicher_Aufstellung
        '
        Me.Auswahl_Speicher_Aufstellung.DropDownHeight = 250
        Me.Auswahl_Speicher_Aufstellung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Speicher_Aufstellung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Speicher_Aufstellung.IntegralHeight = False
        Me.Auswahl_Speicher_Aufstellung.Location = New System.Drawing.Point(239, 115)
        Me.Auswahl_Speicher_Aufstellung.Name = "Auswahl_Speicher_Aufstellung"
        Me.Auswahl_Speicher_Aufstellung.Size = New System.Drawing.Size(183, 21)
        Me.Auswahl_Speicher_Aufstellung.TabIndex = 3
        '
        'Label_Speicher_Aufstellung
        '
        Me.Label_Speicher_Aufstellung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Speicher_Aufstellung.Location = New System.Drawing.Point(23, 116)
        Me.Label_Speicher_Aufstellung.Name = "Label_Speicher_Aufstellung"
        Me.Label_Speicher_Aufstellung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Speicher_Aufstellung.TabIndex = 120
        Me.Label_Speicher_Aufstellung.Text = "Lage des Speichers"
        Me.Label_Speicher_Aufstellung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Speicher_Baujahr_1
        '
        Me.Auswahl_Speicher_Baujahr_1.DropDownHeight = 250
        Me.Auswahl_Speicher_Baujahr_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Speicher_Baujahr_1.Enabled = False
        Me.Auswahl_Speicher_Baujahr_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Speicher_Baujahr_1.IntegralHeight = False
        Me.Auswahl_Speicher_Baujahr_1.Location = New System.Drawing.Point(239, 88)
        Me.Auswahl_Speicher_Baujahr_1.Name = "Auswahl_Speicher_Baujahr_1"
        Me.Auswahl_Speicher_Baujahr_1.Size = New System.Drawing.Size(183, 21)
        Me.Auswahl_Speicher_Baujahr_1.TabIndex = 2
        Me.Auswahl_Speicher_Baujahr_1.Visible = False
        '
        'Label_Speicher_Baujahr
        '
        Me.Label_Speicher_Baujahr.BackColor = System.Drawing.Color.Transparent
        Me.Label_Speicher_Baujahr.Location = New System.Drawing.Point(23, 89)
        Me.Label_Speicher_Baujahr.Name = "Label_Speicher_Baujahr"
        Me.Label_Speicher_Baujahr.Size = New System.Drawing.Size(216, 16)
        Me.Label_Speicher_Baujahr.TabIndex = 118
        Me.Label_Speicher_Baujahr.Text = "Baujahr"
        Me.Label_Speicher_Baujahr.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Speicher_Typ
        '
        Me.Auswahl_Speicher_Typ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Speicher_Typ.DropDownHeight = 250
        Me.Auswahl_Speicher_Typ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Speicher_Typ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Speicher_Typ.IntegralHeight = False
        Me.Auswahl_Speicher_Typ.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Speicher_Typ.Name = "Auswahl_Speicher_Typ"
        Me.Auswahl_Speicher_Typ.Size = New System.Drawing.Size(393, 21)
        Me.Auswahl_Speicher_Typ.TabIndex = 0
        '
        'Label_Speicher_Typ
        '
        Me.Label_Speicher_Typ.BackColor = System.Drawing.Color.Transparent
        Me.Label_Speicher_Typ.Location = New System.Drawing.Point(23, 35)
        Me.Label_Speicher_Typ.Name = "Label_Speicher_Typ"
        Me.Label_Speicher_Typ.Size = New System.Drawing.Size(216, 16)
        Me.Label_Speicher_Typ.TabIndex = 117
        Me.Label_Speicher_Typ.Text = "Speichertyp"
        Me.Label_Speicher_Typ.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Speicher_Baujahr_2
        '
        Me.Auswahl_Speicher_Baujahr_2.DropDownHeight = 250
        Me.Auswahl_Speicher_Baujahr_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Speicher_Baujahr_2.Enabled = False
        Me.Auswahl_Speicher_Baujahr_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Speicher_Baujahr_2.IntegralHeight = False
        Me.Auswahl_Speicher_Baujahr_2.Location = New System.Drawing.Point(239, 88)
        Me.Auswahl_Speicher_Baujahr_2.Name = "Auswahl_Speicher_Baujahr_2"
        Me.Auswahl_Speicher_Baujahr_2.Size = New System.Drawing.Size(183, 21)
        Me.Auswahl_Speicher_Baujahr_2.TabIndex = 4
        Me.Auswahl_Speicher_Baujahr_2.Visible = False
        '
        'Auswahl_Speicher_Baujahr_3
        '
        Me.Auswahl_Speicher_Baujahr_3.DropDownHeight = 250
        Me.Auswahl_Speicher_Baujahr_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Speicher_Baujahr_3.Enabled = False
        Me.Auswahl_Speicher_Baujahr_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Speicher_Baujahr_3.IntegralHeight = False
        Me.Auswahl_Speicher_Baujahr_3.Location = New System.Drawing.Point(239, 88)
        Me.Auswahl_Speicher_Baujahr_3.Name = "Auswahl_Speicher_Baujahr_3"
        Me.Auswahl_Speicher_Baujahr_3.Size = New System.Drawing.Size(183, 21)
        Me.Auswahl_Speicher_Baujahr_3.TabIndex = 5
        Me.Auswahl_Speicher_Baujahr_3.Visible = False
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Frame_Erzeuger_Waermepumpe)
        Me.UltraTabPageControl3.Controls.Add(Me.Frame_Erzeuger_Fernwaerme)
        Me.UltraTabPageControl3.Controls.Add(Me.Frame_Erzeuger)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(646, 360)
        '
        'Frame_Erzeuger_Waermepumpe
        '
        Me.Frame_Erzeuger_Waermepumpe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Auswahl_WP_Baujahr_Luft_Wasser)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Label_Erzeuger_WP_Betriebsmodus)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Auswahl_Erzeuger_WP_Betriebsmodus)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Check_WP_Heizleistung)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Label_Erzeuger_WP_Baujahr)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Einheit_WP_Heizleistung)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Auswahl_WP_Baujahr)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Text_WP_Heizleistung)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Label_WP_Heizleistung)
        Me.Frame_Erzeuger_Waermepumpe.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeft
        Me.Frame_Erzeuger_Waermepumpe.Location = New System.Drawing.Point(0, 180)
        Me.Frame_Erzeuger_Waermepumpe.Name = "Frame_Erzeuger_Waermepumpe"
        Me.Frame_Erzeuger_Waermepumpe.Size = New System.Drawing.Size(646, 180)
        Me.Frame_Erzeuger_Waermepumpe.TabIndex = 229
        Me.Frame_Erzeuger_Waermepumpe.Text = "Wärmepumpe"
        Me.Frame_Erzeuger_Waermepumpe.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.XPThemed
        '
        'Label_Erzeuger_WP_Betriebsmodus
        '
        Me.Label_Erzeuger_WP_Betriebsmodus.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeuger_WP_Betriebsmodus.Location = New System.Drawing.Point(23, 35)
        Me.Label_Erzeuger_WP_Betriebsmodus.Name = "Label_Erzeuger_WP_Betriebsmodus"
        Me.Label_Erzeuger_WP_Betriebsmodus.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erzeuger_WP_Betriebsmodus.TabIndex = 204
        Me.Label_Erzeuger_WP_Betriebsmodus.Text = "Betriebsmodus Wärmepumpe"
        Me.Label_Erzeuger_WP_Betriebsmodus.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Erzeuger_WP_Betriebsmodus
        '
        Me.Auswahl_Erzeuger_WP_Betriebsmodus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erzeuger_WP_Betriebsmodus.DropDownHeight = 250
        Me.Auswahl_Erzeuger_WP_Betriebsmodus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erzeuger_WP_Betriebsmodus.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erzeuger_WP_Betriebsmodus.IntegralHeight = False
        Me.Auswahl_Erzeuger_WP_Betriebsmodus.Location = New System.Drawing.Point(239, 33)
        Me.Auswahl_Erzeuger_WP_Betriebsmodus.Name = "Auswahl_Erzeuger_WP_Betriebsmodus"
        Me.Auswahl_Erzeuger_WP_Betriebsmodus.Size = New System.Drawing.Size(393, 21)
        Me.Auswahl_Erzeuger_WP_Betriebsmodus.TabIndex = 5
        '
        'Check_WP_Heizleistung
        '
        Me.Check_WP_Heizleistung.AutoSize = True
        Me.Check_WP_Heizleistung.BackColor = System.Drawing.Color.Transparent
        Me.Check_WP_Heizleistung.Location = New System.Drawing.Point(333, 89)
        Me.Check_WP_Heizleistung.Name = "Check_WP_Heizleistung"
        Me.Check_WP_Heizleistung.Size = New System.Drawing.Size(15, 14)
        Me.Check_WP_Heizleistung.TabIndex = 226
        Me.Check_WP_Heizleistung.UseVisualStyleBackColor = False
        '
        'Label_Erzeuger_WP_Baujahr
        '
        Me.Label_Erzeuger_WP_Baujahr.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeuger_WP_Baujahr.Location = New System.Drawing.Point(23, 62)
        Me.Label_Erzeuger_WP_Baujahr.Name = "Label_Erzeuger_WP_Baujahr"
        Me.Label_Erzeuger_WP_Baujahr.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erzeuger_WP_Baujahr.TabIndex = 206
        Me.Label_Erzeuger_WP_Baujahr.Text = "Baujahr Wärmepumpe"
        Me.Label_Erzeuger_WP_Baujahr.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_WP_Heizleistung
        '
        Me.Einheit_WP_Heizleistung.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_WP_Heizleistung.Enabled = False
        Me.Einheit_WP_Heizleistung.Location = New System.Drawing.Point(203, 87)
        Me.Einheit_WP_Heizleistung.Name = "Einheit_WP_Heizleistung"
        Me.Einheit_WP_Heizleistung.Size = New System.Drawing.Size(36, 16)
        Me.Einheit_WP_Heizleistung.TabIndex = 228
        Me.Einheit_WP_Heizleistung.Text = "[kW]"
        Me.Einheit_WP_Heizleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_WP_Baujahr
        '
        Me.Auswahl_WP_Baujahr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_WP_Baujahr.DropDownHeight = 250
        Me.Auswahl_WP_Baujahr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_WP_Baujahr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_WP_Baujahr.IntegralHeight = False
        Me.Auswahl_WP_Baujahr.Location = New System.Drawing.Point(239, 61)
        Me.Auswahl_WP_Baujahr.Name = "Auswahl_WP_Baujahr"
        Me.Auswahl_WP_Baujahr.Size = New System.Drawing.Size(393, 21)
        Me.Auswahl_WP_Baujahr.TabIndex = 6
        '
        'Text_WP_Heizleistung
        '
        Me.Text_WP_Heizleistung.BackColor = System.Drawing.SystemColors.Window
        Me.Text_WP_Heizleistung.DecimalPlaces = 2
        Me.Text_WP_Heizleistung.Enabled = False
        Me.Text_WP_Heizleistung.Location = New System.Drawing.Point(239, 87)
        Me.Text_WP_Heizleistung.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.Text_WP_Heizleistung.Name = "Text_WP_Heizleistung"
        Me.Text_WP_Heizleistung.Size = New System.Drawing.Size(88, 20)
        Me.Text_WP_Heizleistung.TabIndex = 225
        Me.Text_WP_Heizleistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_WP_Heizleistung.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label_WP_Heizleistung
        '
        Me.Label_WP_Heizleistung.BackColor = System.Drawing.Color.Transparent
        Me.Label_WP_Heizleistung.Enabled = False
        Me.Label_WP_Heizleistung.Location = New System.Drawing.Point(23, 87)
        Me.Label_WP_Heizleistung.Name = "Label_WP_Heizleistung"
        Me.Label_WP_Heizleistung.Size = New System.Drawing.Size(216, 16)
        Me.Label_WP_Heizleistung.TabIndex = 227
        Me.Label_WP_Heizleistung.Text = "Heizleistung (Herstellerwert)"
        Me.Label_WP_Heizleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Frame_Erzeuger_Fernwaerme
        '
        Me.Frame_Erzeuger_Fernwaerme.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Erzeuger_Fernwaerme.Controls.Add(Me.Auswahl_Fernwaerme_Hausstation)
        Me.Frame_Erzeuger_Fernwaerme.Controls.Add(Me.Label_Fernwaerme_Hausstation)
        Me.Frame_Erzeuger_Fernwaerme.Controls.Add(Me.Label_Fernwaerme_Daemmklasse)
        Me.Frame_Erzeuger_Fernwaerme.Controls.Add(Me.Auswahl_Fernwaerme_Daemmklasse)
        Me.Frame_Erzeuger_Fernwaerme.Controls.Add(Me.Label_Erzeuger_Fernwaerme_Hausstation_Aufstellung)
        Me.Frame_Erzeuger_Fernwaerme.Controls.Add(Me.Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung)
        Me.Frame_Erzeuger_Fernwaerme.Controls.Add(Me.Label_Erzeuger_Fernwaerme_Vorlauftemperaturregelung)
        Me.Frame_Erzeuger_Fernwaerme.Controls.Add(Me.Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung)
        Me.Frame_Erzeuger_Fernwaerme.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeft
        Me.Frame_Erzeuger_Fernwaerme.Location = New System.Drawing.Point(0, 180)
        Me.Frame_Erzeuger_Fernwaerme.Name = "Frame_Erzeuger_Fernwaerme"
        Me.Frame_Erzeuger_Fernwaerme.Size = New System.Drawing.Size(646, 180)
        Me.Frame_Erzeuger_Fernwaerme.TabIndex = 230
        Me.Frame_Erzeuger_Fernwaerme.Text = "Fernwärme"
        Me.Frame_Erzeuger_Fernwaerme.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.XPThemed
        '
        'Auswahl_Fernwaerme_Hausstation
        '
        Me.Auswahl_Fernwaerme_Hausstation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Fernwaerme_Hausstation.DropDownHeight = 250
        Me.Auswahl_Fernwaerme_Hausstation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Fernwaerme_Hausstation.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Fernwaerme_Hausstation.IntegralHeight = False
        Me.Auswahl_Fernwaerme_Hausstation.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Fernwaerme_Hausstation.Name = "Auswahl_Fernwaerme_Hausstation"
        Me.Auswahl_Fernwaerme_Hausstation.Size = New System.Drawing.Size(393, 21)
        Me.Auswahl_Fernwaerme_Hausstation.TabIndex = 7
        '
        'Label_Fernwaerme_Hausstation
        '
        Me.Label_Fernwaerme_Hausstation.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fernwaerme_Hausstation.Location = New System.Drawing.Point(23, 35)
        Me.Label_Fernwaerme_Hausstation.Name = "Label_Fernwaerme_Hausstation"
        Me.Label_Fernwaerme_Hausstation.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fernwaerme_Hausstation.TabIndex = 199
        Me.Label_Fernwaerme_Hausstation.Text = "Art der Fernwärme-Hausstation"
        Me.Label_Fernwaerme_Hausstation.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Fernwaerme_Daemmklasse
        '
        Me.Label_Fernwaerme_Daemmklasse.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fernwaerme_Daemmklasse.Location = New System.Drawing.Point(23, 62)
        Me.Label_Fernwaerme_Daemmklasse.Name = "Label_Fernwaerme_Daemmklasse"
        Me.Label_Fernwaerme_Daemmklasse.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fernwaerme_Daemmklasse.TabIndex = 200
        Me.Label_Fernwaerme_Daemmklasse.Text = "Dämmklasse nach DIN EN 12828"
        Me.Label_Fernwaerme_Daemmklasse.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Fernwaerme_Daemmklasse
        '
        Me.Auswahl_Fernwaerme_Daemmklasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Fernwaerme_Daemmklasse.DropDownHeight = 250
        Me.Auswahl_Fernwaerme_Daemmklasse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Fernwaerme_Daemmklasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Fernwaerme_Daemmklasse.IntegralHeight = False
        Me.Auswahl_Fernwaerme_Daemmklasse.Location = New System.Drawing.Point(239, 61)
        Me.Auswahl_Fernwaerme_Daemmklasse.Name = "Auswahl_Fernwaerme_Daemmklasse"
        Me.Auswahl_Fernwaerme_Daemmklasse.Size = New System.Drawing.Size(393, 21)
        Me.Auswahl_Fernwaerme_Daemmklasse.TabIndex = 8
        '
        'Label_Erzeuger_Fernwaerme_Hausstation_Aufstellung
        '
        Me.Label_Erzeuger_Fernwaerme_Hausstation_Aufstellung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeuger_Fernwaerme_Hausstation_Aufstellung.Location = New System.Drawing.Point(23, 89)
        Me.Label_Erzeuger_Fernwaerme_Hausstation_Aufstellung.Name = "Label_Erzeuger_Fernwaerme_Hausstation_Aufstellung"
        Me.Label_Erzeuger_Fernwaerme_Hausstation_Aufstellung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erzeuger_Fernwaerme_Hausstation_Aufstellung.TabIndex = 208
        Me.Label_Erzeuger_Fernwaerme_Hausstation_Aufstellung.Text = "Aufstellung Hausübergabestation"
        Me.Label_Erzeuger_Fernwaerme_Hausstation_Aufstellung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung
        '
        Me.Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung.DropDownHeight = 250
        Me.Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung.IntegralHeight = False
        Me.Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung.Location = New System.Drawing.Point(239, 88)
        Me.Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung.Name = "Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung"
        Me.Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung.Size = New System.Drawing.Size(393, 21)
        Me.Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung.TabIndex = 9
        '
        'Label_Erzeuger_Fernwaerme_Vorlauftemperaturregelung
        '
        Me.Label_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.Location = New System.Drawing.Point(23, 116)
        Me.Label_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.Name = "Label_Erzeuger_Fernwaerme_Vorlauftemperaturregelung"
        Me.Label_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.TabIndex = 210
        Me.Label_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.Text = "Vorlauftemperaturregelung"
        Me.Label_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung
        '
        Me.Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.DropDownHeight = 250
        Me.Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.IntegralHeight = False
        Me.Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.Location = New System.Drawing.Point(239, 115)
        Me.Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.Name = "Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung"
        Me.Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.Size = New System.Drawing.Size(393, 21)
        Me.Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.TabIndex = 10
        '
        'Frame_Erzeuger
        '
        Me.Frame_Erzeuger.Controls.Add(Me.Check_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung)
        Me.Frame_Erzeuger.Controls.Add(Me.Label_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung)
        Me.Frame_Erzeuger.Controls.Add(Me.Auswahl_Gleicher_Erzeuger_Heizung)
        Me.Frame_Erzeuger.Controls.Add(Me.Label_Gleicher_Erzeuger_Heizung)
        Me.Frame_Erzeuger.Controls.Add(Me.Auswahl_Erzeuger_Zone)
        Me.Frame_Erzeuger.Controls.Add(Me.Label_Erzeuger_Zone)
        Me.Frame_Erzeuger.Controls.Add(Me.Auswahl_Erzeuger_Brennstoff)
        Me.Frame_Erzeuger.Controls.Add(Me.Label_Erzeuger_Brennstoff)
        Me.Frame_Erzeuger.Controls.Add(Me.Auswahl_Erzeuger_Typ)
        Me.Frame_Erzeuger.Controls.Add(Me.Label_Erzeuger_Typ)
        Me.Frame_Erzeuger.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame_Erzeuger.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeft
        Me.Frame_Erzeuger.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Erzeuger.Name = "Frame_Erzeuger"
        Me.Frame_Erzeuger.Size = New System.Drawing.Size(646, 173)
        Me.Frame_Erzeuger.TabIndex = 0
        Me.Frame_Erzeuger.Text = "Erzeuger"
        Me.Frame_Erzeuger.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.XPThemed
        '
        'Check_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung
        '
        Me.Check_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung.AutoSize = True
        Me.Check_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung.Location = New System.Drawing.Point(239, 144)
        Me.Check_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung.Name = "Check_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung"
        Me.Check_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung.Size = New System.Drawing.Size(15, 14)
        Me.Check_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung.TabIndex = 4
        Me.Check_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung.UseVisualStyleBackColor = False
        '
        'Label_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung
        '
        Me.Label_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung.Location = New System.Drawing.Point(23, 141)
        Me.Label_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung.Name = "Label_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung"
        Me.Label_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung.TabIndex = 212
        Me.Label_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung.Text = "Elektrisch betriebene Kesselregelung"
        Me.Label_Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Gleicher_Erzeuger_Heizung
        '
        Me.Auswahl_Gleicher_Erzeuger_Heizung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Gleicher_Erzeuger_Heizung.DropDownHeight = 250
        Me.Auswahl_Gleicher_Erzeuger_Heizung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Gleicher_Erzeuger_Heizung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Gleicher_Erzeuger_Heizung.IntegralHeight = False
        Me.Auswahl_Gleicher_Erzeuger_Heizung.Location = New System.Drawing.Point(239, 115)
        Me.Auswahl_Gleicher_Erzeuger_Heizung.Name = "Auswahl_Gleicher_Erzeuger_Heizung"
        Me.Auswahl_Gleicher_Erzeuger_Heizung.Size = New System.Drawing.Size(393, 21)
        Me.Auswahl_Gleicher_Erzeuger_Heizung.TabIndex = 3
        '
        'Label_Gleicher_Erzeuger_Heizung
        '
        Me.Label_Gleicher_Erzeuger_Heizung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gleicher_Erzeuger_Heizung.Location = New System.Drawing.Point(23, 116)
        Me.Label_Gleicher_Erzeuger_Heizung.Name = "Label_Gleicher_Erzeuger_Heizung"
        Me.Label_Gleicher_Erzeuger_Heizung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Gleicher_Erzeuger_Heizung.TabIndex = 202
        Me.Label_Gleicher_Erzeuger_Heizung.Text = "Gleicher Erzeuger wie Heizung"
        Me.Label_Gleicher_Erzeuger_Heizung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Erzeuger_Zone
        '
        Me.Auswahl_Erzeuger_Zone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erzeuger_Zone.DropDownHeight = 250
        Me.Auswahl_Erzeuger_Zone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erzeuger_Zone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erzeuger_Zone.IntegralHeight = False
        Me.Auswahl_Erzeuger_Zone.Location = New System.Drawing.Point(239, 88)
        Me.Auswahl_Erzeuger_Zone.Name = "Auswahl_Erzeuger_Zone"
        Me.Auswahl_Erzeuger_Zone.Size = New System.Drawing.Size(393, 21)
        Me.Auswahl_Erzeuger_Zone.TabIndex = 2
        '
        'Label_Erzeuger_Zone
        '
        Me.Label_Erzeuger_Zone.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeuger_Zone.Location = New System.Drawing.Point(23, 89)
        Me.Label_Erzeuger_Zone.Name = "Label_Erzeuger_Zone"
        Me.Label_Erzeuger_Zone.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erzeuger_Zone.TabIndex = 144
        Me.Label_Erzeuger_Zone.Text = "Aufstellungsort (Zone)"
        Me.Label_Erzeuger_Zone.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Erzeuger_Brennstoff
        '
        Me.Auswahl_Erzeuger_Brennstoff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erzeuger_Brennstoff.DropDownHeight = 250
        Me.Auswahl_Erzeuger_Brennstoff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erzeuger_Brennstoff.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erzeuger_Brennstoff.IntegralHeight = False
        Me.Auswahl_Erzeuger_Brennstoff.Location = New System.Drawing.Point(239, 61)
        Me.Auswahl_Erzeuger_Brennstoff.Name = "Auswahl_Erzeuger_Brennstoff"
        Me.Auswahl_Erzeuger_Brennstoff.Size = New System.Drawing.Size(393, 21)
        Me.Auswahl_Erzeuger_Brennstoff.TabIndex = 1
        '
        'Label_Erzeuger_Brennstoff
        '
        Me.Label_Erzeuger_Brennstoff.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeuger_Brennstoff.Location = New System.Drawing.Point(23, 62)
        Me.Label_Erzeuger_Brennstoff.Name = "Label_Erzeuger_Brennstoff"
        Me.Label_Erzeuger_Brennstoff.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erzeuger_Brennstoff.TabIndex = 140
        Me.Label_Erzeuger_Brennstoff.Text = "Brennstoff"
        Me.Label_Erzeuger_Brennstoff.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Erzeuger_Typ
        '
        Me.Auswahl_Erzeuger_Typ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erzeuger_Typ.DropDownHeight = 250
        Me.Auswahl_Erzeuger_Typ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erzeuger_Typ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erzeuger_Typ.IntegralHeight = False
        Me.Auswahl_Erzeuger_Typ.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Erzeuger_Typ.Name = "Auswahl_Erzeuger_Typ"
        Me.Auswahl_Erzeuger_Typ.Size = New System.Drawing.Size(393, 21)
        Me.Auswahl_Erzeuger_Typ.TabIndex = 0
        '
        'Label_Erzeuger_Typ
        '
        Me.Label_Erzeuger_Typ.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeuger_Typ.Location = New System.Drawing.Point(23, 35)
        Me.Label_Erzeuger_Typ.Name = "Label_Erzeuger_Typ"
        Me.Label_Erzeuger_Typ.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erzeuger_Typ.TabIndex = 139
        Me.Label_Erzeuger_Typ.Text = "Erzeugertyp"
        Me.Label_Erzeuger_Typ.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Frame_Solaranlage_0)
        Me.UltraTabPageControl5.Controls.Add(Me.Frame_Solaranlage_1)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(646, 360)
        '
        'Frame_Solaranlage_0
        '
        Me.Frame_Solaranlage_0.Controls.Add(Me.Auswahl_Solar_Anlagentyp)
        Me.Frame_Solaranlage_0.Controls.Add(Me.Label_Solar_Anlagentyp)
        Me.Frame_Solaranlage_0.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame_Solaranlage_0.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeft
        Me.Frame_Solaranlage_0.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Solaranlage_0.Name = "Frame_Solaranlage_0"
        Me.Frame_Solaranlage_0.Size = New System.Drawing.Size(646, 70)
        Me.Frame_Solaranlage_0.TabIndex = 3
        Me.Frame_Solaranlage_0.Text = "Solaranlage"
        Me.Frame_Solaranlage_0.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.XPThemed
        '
        'Auswahl_Solar_Anlagentyp
        '
        Me.Auswahl_Solar_Anlagentyp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Solar_Anlagentyp.DropDownHeight = 250
        Me.Auswahl_Solar_Anlagentyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Solar_Anlagentyp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Solar_Anlagentyp.IntegralHeight = False
        Me.Auswahl_Solar_Anlagentyp.Location = New System.Drawing.Point(239, 33)
        Me.Auswahl_Solar_Anlagentyp.Name = "Auswahl_Solar_Anlagentyp"
        Me.Auswahl_Solar_Anlagentyp.Size = New System.Drawing.Size(393, 21)
        Me.Auswahl_Solar_Anlagentyp.TabIndex = 0
        '
        'Label_Solar_Anlagentyp
        '
        Me.Label_Solar_Anlagentyp.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Anlagentyp.Location = New System.Drawing.Point(23, 34)
        Me.Label_Solar_Anlagentyp.Name = "Label_Solar_Anlagentyp"
        Me.Label_Solar_Anlagentyp.Size = New System.Drawing.Size(216, 16)
        Me.Label_Solar_Anlagentyp.TabIndex = 143
        Me.Label_Solar_Anlagentyp.Text = "Solaranlage Berechnungstyp"
        Me.Label_Solar_Anlagentyp.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Frame_Solaranlage_1
        '
        Me.Frame_Solaranlage_1.Controls.Add(Me.Check_Solar_Manuell_Kollektorflaeche)
        Me.Frame_Solaranlage_1.Controls.Add(Me.Check_Solar_Manuell_Speichervolumen_Solarteil)
        Me.Frame_Solaranlage_1.Controls.Add(Me.Check_Solar_Manuell_Speichervolumen_Bereitschaftsteil)
        Me.Frame_Solaranlage_1.Controls.Add(Me.Wert_Solar_Manuell_Speichervolumen_Solarteil)
        Me.Frame_Solaranlage_1.Controls.Add(Me.Label_Solar_Manuell_Speichervolumen_Solarteil)
        Me.Frame_Solaranlage_1.Controls.Add(Me.Wert_Solar_Manuell_Speichervolumen_Bereitschaftsteil)
        Me.Frame_Solaranlage_1.Controls.Add(Me.Label_Solar_Manuell_Speichervolumen_Bereitschaftsteil)
        Me.Frame_Solaranlage_1.Controls.Add(Me.Wert_Solar_Manuell_Kollektorflaeche)
        Me.Frame_Solaranlage_1.Controls.Add(Me.Label_Solar_Manuell_Kollektorflaeche)
        Me.Frame_Solaranlage_1.Controls.Add(Me.Label_Anzahl_Ventilatoren_5)
        Me.Frame_Solaranlage_1.Controls.Add(Me.Auswahl_Solar_Anlagenart)
        Me.Frame_Solaranlage_1.Controls.Add(Me.Label_Solar_Anlagenart)
        Me.Frame_Solaranlage_1.Controls.Add(Me.Auswahl_Solar_Ausrichtung)
        Me.Frame_Solaranlage_1.Controls.Add(Me.Label_Solar_Ausrichtung)
        Me.Frame_Solaranlage_1.Controls.Add(Me.Auswahl_Solar_Neigung)
        Me.Frame_Solaranlage_1.Controls.Add(Me.Label_Solar_Neigung)
        Me.Frame_Solaranlage_1.Controls.Add(Me.Auswahl_Solar_Baujahr)
        Me.Frame_Solaranlage_1.Controls.Add(Me.Label_Solar_Baujahr)
        Me.Frame_Solaranlage_1.Controls.Add(Me.Auswahl_Solar_Kollektortyp)
        Me.Frame_Solaranlage_1.Controls.Add(Me.Label_Solar_Kollektortyp)
        Me.Frame_Solaranlage_1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Frame_Solaranlage_1.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeft
        Me.Frame_Solaranlage_1.Location = New System.Drawing.Point(0, 76)
        Me.Frame_Solaranlage_1.Name = "Frame_Solaranlage_1"
        Me.Frame_Solaranlage_1.Size = New System.Drawing.Size(646, 284)
        Me.Frame_Solaranlage_1.TabIndex = 0
        Me.Frame_Solaranlage_1.Text = "Solaranlage deckt den Bedarf dieser Zone"
        Me.Frame_Solaranlage_1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.XPThemed
        '
        'Check_Solar_Manuell_Kollektorflaeche
        '
        Me.Check_Solar_Manuell_Kollektorflaeche.AutoSize = True
        Me.Check_Solar_Manuell_Kollektorflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Check_Solar_Manuell_Kollektorflaeche.Location = New System.Drawing.Point(335, 196)
        Me.Check_Solar_Manuell_Kollektorflaeche.Name = "Check_Solar_Manuell_Kollektorflaeche"
        Me.Check_Solar_Manuell_Kollektorflaeche.Size = New System.Drawing.Size(50, 17)
        Me.Check_Solar_Manuell_Kollektorflaeche.TabIndex = 6
        Me.Check_Solar_Manuell_Kollektorflaeche.Text = "Aktiv"
        Me.Check_Solar_Manuell_Kollektorflaeche.UseVisualStyleBackColor = False
        '
        'Check_Solar_Manuell_Speichervolumen_Solarteil
        '
        Me.Check_Solar_Manuell_Speichervolumen_Solarteil.AutoSize = True
        Me.Check_Solar_Manuell_Speichervolumen_Solarteil.BackColor = System.Drawing.Color.Transparent
        Me.Check_Solar_Manuell_Speichervolumen_Solarteil.Location = New System.Drawing.Point(335, 248)
        Me.Check_Solar_Manuell_Speichervolumen_Solarteil.Name = "Check_Solar_Manuell_Speichervolumen_Solarteil"
        Me.Check_Solar_Manuell_Speichervolumen_Solarteil.Size = New System.Drawing.Size(50, 17)
        Me.Check_Solar_Manuell_Speichervolumen_Solarteil.TabIndex = 10
        Me.Check_Solar_Manuell_Speichervolumen_Solarteil.Text = "Aktiv"
        Me.Check_Solar_Manuell_Speichervolumen_Solarteil.UseVisualStyleBackColor = False
        '
        'Check_Solar_Manuell_Speichervolumen_Bereitschaftsteil
        '
        Me.Check_Solar_Manuell_Speichervolumen_Bereitschaftsteil.AutoSize = True
        Me.Check_Solar_Manuell_Speichervolumen_Bereitschaftsteil.BackColor = System.Drawing.Color.Transparent
        Me.Check_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Location = New System.Drawing.Point(335, 222)
        Me.Check_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Name = "Check_Solar_Manuell_Speichervolumen_Bereitschaftsteil"
        Me.Check_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Size = New System.Drawing.Size(50, 17)
        Me.Check_Solar_Manuell_Speichervolumen_Bereitschaftsteil.TabIndex = 8
        Me.Check_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Text = "Aktiv"
        Me.Check_Solar_Manuell_Speichervolumen_Bereitschaftsteil.UseVisualStyleBackColor = False
        '
        'Wert_Solar_Manuell_Speichervolumen_Solarteil
        '
        Me.Wert_Solar_Manuell_Speichervolumen_Solarteil.Enabled = False
        Me.Wert_Solar_Manuell_Speichervolumen_Solarteil.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        Me.Wert_Solar_Manuell_Speichervolumen_Solarteil.Location = New System.Drawing.Point(239, 247)
        Me.Wert_Solar_Manuell_Speichervolumen_Solarteil.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Wert_Solar_Manuell_Speichervolumen_Solarteil.Name = "Wert_Solar_Manuell_Speichervolumen_Solarteil"
        Me.Wert_Solar_Manuell_Speichervolumen_Solarteil.Size = New System.Drawing.Size(90, 20)
        Me.Wert_Solar_Manuell_Speichervolumen_Solarteil.TabIndex = 9
        Me.Wert_Solar_Manuell_Speichervolumen_Solarteil.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Wert_Solar_Manuell_Speichervolumen_Solarteil.Value = New Decimal(New Integer() {200, 0, 0, 0})
        '
        'Label_Solar_Manuell_Speichervolumen_Solarteil
        '
        Me.Label_Solar_Manuell_Speichervolumen_Solarteil.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Manuell_Speichervolumen_Solarteil.Enabled = False
        Me.Label_Solar_Manuell_Speichervolumen_Solarteil.Location = New System.Drawing.Point(23, 247)
        Me.Label_Solar_Manuell_Speichervolumen_Solarteil.Name = "Label_Solar_Manuell_Speichervolumen_Solarteil"
        Me.Label_Solar_Manuell_Speichervolumen_Solarteil.Size = New System.Drawing.Size(207, 16)
        Me.Label_Solar_Manuell_Speichervolumen_Solarteil.TabIndex = 172
        Me.Label_Solar_Manuell_Speichervolumen_Solarteil.Text = "Speichervolumen (Solarteil)"
        Me.Label_Solar_Manuell_Speichervolumen_Solarteil.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Wert_Solar_Manuell_Speichervolumen_Bereitschaftsteil
        '
        Me.Wert_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Enabled = False
        Me.Wert_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        Me.Wert_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Location = New System.Drawing.Point(239, 221)
        Me.Wert_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Wert_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Name = "Wert_Solar_Manuell_Speichervolumen_Bereitschaftsteil"
        Me.Wert_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Size = New System.Drawing.Size(90, 20)
        Me.Wert_Solar_Manuell_Speichervolumen_Bereitschaftsteil.TabIndex = 7
        Me.Wert_Solar_Manuell_Speichervolumen_Bereitschaftsteil.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Wert_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Value = New Decimal(New Integer() {200, 0, 0, 0})
        '
        'Label_Solar_Manuell_Speichervolumen_Bereitschaftsteil
        '
        Me.Label_Solar_Manuell_Speichervolumen_Bereitschaftsteil.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Enabled = False
        Me.Label_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Location = New System.Drawing.Point(23, 221)
        Me.Label_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Name = "Label_Solar_Manuell_Speichervolumen_Bereitschaftsteil"
        Me.Label_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Size = New System.Drawing.Size(207, 16)
        Me.Label_Solar_Manuell_Speichervolumen_Bereitschaftsteil.TabIndex = 170
        Me.Label_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Text = "Speichervolumen (Bereitschaftsteil)"
        Me.Label_Solar_Manuell_Speichervolumen_Bereitschaftsteil.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Wert_Solar_Manuell_Kollektorflaeche
        '
        Me.Wert_Solar_Manuell_Kollektorflaeche.DecimalPlaces = 1
        Me.Wert_Solar_Manuell_Kollektorflaeche.Enabled = False
        Me.Wert_Solar_Manuell_Kollektorflaeche.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Wert_Solar_Manuell_Kollektorflaeche.Location = New System.Drawing.Point(239, 195)
        Me.Wert_Solar_Manuell_Kollektorflaeche.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Wert_Solar_Manuell_Kollektorflaeche.Name = "Wert_Solar_Manuell_Kollektorflaeche"
        Me.Wert_Solar_Manuell_Kollektorflaeche.Size = New System.Drawing.Size(90, 20)
        Me.Wert_Solar_Manuell_Kollektorflaeche.TabIndex = 5
        Me.Wert_Solar_Manuell_Kollektorflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Wert_Solar_Manuell_Kollektorflaeche.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label_Solar_Manuell_Kollektorflaeche
        '
        Me.Label_Solar_Manuell_Kollektorflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Manuell_Kollektorflaeche.Enabled = False
        Me.Label_Solar_Manuell_Kollektorflaeche.Location = New System.Drawing.Point(23, 195)
        Me.Label_Solar_Manuell_Kollektorflaeche.Name = "Label_Solar_Manuell_Kollektorflaeche"
        Me.Label_Solar_Manuell_Kollektorflaeche.Size = New System.Drawing.Size(207, 16)
        Me.Label_Solar_Manuell_Kollektorflaeche.TabIndex = 168
        Me.Label_Solar_Manuell_Kollektorflaeche.Text = "Kollektorfläche"
        Me.Label_Solar_Manuell_Kollektorflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Anzahl_Ventilatoren_5
        '
        Me.Label_Anzahl_Ventilatoren_5.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Ventilatoren_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Anzahl_Ventilatoren_5.Location = New System.Drawing.Point(23, 169)
        Me.Label_Anzahl_Ventilatoren_5.Name = "Label_Anzahl_Ventilatoren_5"
        Me.Label_Anzahl_Ventilatoren_5.Size = New System.Drawing.Size(207, 16)
        Me.Label_Anzahl_Ventilatoren_5.TabIndex = 166
        Me.Label_Anzahl_Ventilatoren_5.Text = "Manuelle Werte:"
        Me.Label_Anzahl_Ventilatoren_5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Solar_Anlagenart
        '
        Me.Auswahl_Solar_Anlagenart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Solar_Anlagenart.DropDownHeight = 250
        Me.Auswahl_Solar_Anlagenart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Solar_Anlagenart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Solar_Anlagenart.IntegralHeight = False
        Me.Auswahl_Solar_Anlagenart.Location = New System.Drawing.Point(239, 61)
        Me.Auswahl_Solar_Anlagenart.Name = "Auswahl_Solar_Anlagenart"
        Me.Auswahl_Solar_Anlagenart.Size = New System.Drawing.Size(393, 21)
        Me.Auswahl_Solar_Anlagenart.TabIndex = 1
        '
        'Label_Solar_Anlagenart
        '
        Me.Label_Solar_Anlagenart.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Anlagenart.Location = New System.Drawing.Point(23, 62)
        Me.Label_Solar_Anlagenart.Name = "Label_Solar_Anlagenart"
        Me.Label_Solar_Anlagenart.Size = New System.Drawing.Size(216, 16)
        Me.Label_Solar_Anlagenart.TabIndex = 152
        Me.Label_Solar_Anlagenart.Text = "Anlagenart"
        Me.Label_Solar_Anlagenart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Solar_Ausrichtung
        '
        Me.Auswahl_Solar_Ausrichtung.DropDownHeight = 250
        Me.Auswahl_Solar_Ausrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Solar_Ausrichtung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Solar_Ausrichtung.IntegralHeight = False
        Me.Auswahl_Solar_Ausrichtung.Location = New System.Drawing.Point(239, 142)
        Me.Auswahl_Solar_Ausrichtung.Name = "Auswahl_Solar_Ausrichtung"
        Me.Auswahl_Solar_Ausrichtung.Size = New System.Drawing.Size(121, 21)
        Me.Auswahl_Solar_Ausrichtung.TabIndex = 4
        '
        'Label_Solar_Ausrichtung
        '
        Me.Label_Solar_Ausrichtung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Ausrichtung.Location = New System.Drawing.Point(23, 143)
        Me.Label_Solar_Ausrichtung.Name = "Label_Solar_Ausrichtung"
        Me.Label_Solar_Ausrichtung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Solar_Ausrichtung.TabIndex = 150
        Me.Label_Solar_Ausrichtung.Text = "Abweichung von der Südausrichtung"
        Me.Label_Solar_Ausrichtung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Solar_Neigung
        '
        Me.Auswahl_Solar_Neigung.DropDownHeight = 250
        Me.Auswahl_Solar_Neigung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Solar_Neigung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Solar_Neigung.IntegralHeight = False
        Me.Auswahl_Solar_Neigung.Location = New System.Drawing.Point(239, 115)
        Me.Auswahl_Solar_Neigung.Name = "Auswahl_Solar_Neigung"
        Me.Auswahl_Solar_Neigung.Size = New System.Drawing.Size(121, 21)
        Me.Auswahl_Solar_Neigung.TabIndex = 3
        '
        'Label_Solar_Neigung
        '
        Me.Label_Solar_Neigung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Neigung.Location = New System.Drawing.Point(23, 116)
        Me.Label_Solar_Neigung.Name = "Label_Solar_Neigung"
        Me.Label_Solar_Neigung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Solar_Neigung.TabIndex = 148
        Me.Label_Solar_Neigung.Text = "Neigung"
        Me.Label_Solar_Neigung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Solar_Baujahr
        '
        Me.Auswahl_Solar_Baujahr.DropDownHeight = 250
        Me.Auswahl_Solar_Baujahr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Solar_Baujahr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Solar_Baujahr.IntegralHeight = False
        Me.Auswahl_Solar_Baujahr.Location = New System.Drawing.Point(239, 88)
        Me.Auswahl_Solar_Baujahr.Name = "Auswahl_Solar_Baujahr"
        Me.Auswahl_Solar_Baujahr.Size = New System.Drawing.Size(183, 21)
        Me.Auswahl_Solar_Baujahr.TabIndex = 2
        '
        'Label_Solar_Baujahr
        '
        Me.Label_Solar_Baujahr.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Baujahr.Location = New System.Drawing.Point(23, 89)
        Me.Label_Solar_Baujahr.Name = "Label_Solar_Baujahr"
        Me.Label_Solar_Baujahr.Size = New System.Drawing.Size(216, 16)
        Me.Label_Solar_Baujahr.TabIndex = 146
        Me.Label_Solar_Baujahr.Text = "Baujahr"
        Me.Label_Solar_Baujahr.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Solar_Kollektortyp
        '
        Me.Auswahl_Solar_Kollektortyp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Solar_Kollektortyp.DropDownHeight = 250
        Me.Auswahl_Solar_Kollektortyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Solar_Kollektortyp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Solar_Kollektortyp.IntegralHeight = False
        Me.Auswahl_Solar_Kollektortyp.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Solar_Kollektortyp.Name = "Auswahl_Solar_Kollektortyp"
        Me.Auswahl_Solar_Kollektortyp.Size = New System.Drawing.Size(393, 21)
        Me.Auswahl_Solar_Kollektortyp.TabIndex = 0
        '
        'Label_Solar_Kollektortyp
        '
        Me.Label_Solar_Kollektortyp.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Kollektortyp.Location = New System.Drawing.Point(23, 35)
        Me.Label_Solar_Kollektortyp.Name = "Label_Solar_Kollektortyp"
        Me.Label_Solar_Kollektortyp.Size = New System.Drawing.Size(216, 16)
        Me.Label_Solar_Kollektortyp.TabIndex = 144
        Me.Label_Solar_Kollektortyp.Text = "Kollektortyp"
        Me.Label_Solar_Kollektortyp.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.Frame_EE2024)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl9.Margin = New System.Windows.Forms.Padding(2)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(646, 360)
        '
        'Frame_EE2024
        '
        Me.Frame_EE2024.Controls.Add(Me.Auswahl_Erneuerbare_Energie_Zuordnung_2)
        Me.Frame_EE2024.Controls.Add(Me.Label2)
        Me.Frame_EE2024.Controls.Add(Me.Auswahl_Erneuerbare_Energie_Zuordnung_1)
        Me.Frame_EE2024.Controls.Add(Me.Label1)
        Me.Frame_EE2024.Controls.Add(Me.Check_Erneuerbare_Energie_Aktiv_2)
        Me.Frame_EE2024.Controls.Add(Me.Label_Erneuerbare_Energie_Aktiv_2)
        Me.Frame_EE2024.Controls.Add(Me.Label4)
        Me.Frame_EE2024.Controls.Add(Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2)
        Me.Frame_EE2024.Controls.Add(Me.Label_Erneuerbare_Energie_Energietraeger_Anteil_2)
        Me.Frame_EE2024.Controls.Add(Me.Auswahl_Erneuerbare_Energie_Energietraeger_2)
        Me.Frame_EE2024.Controls.Add(Me.Label_Erneuerbare_Energie_Energietraeger_2)
        Me.Frame_EE2024.Controls.Add(Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2)
        Me.Frame_EE2024.Controls.Add(Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_2)
        Me.Frame_EE2024.Controls.Add(Me.Check_Erneuerbare_Energie_Aktiv_1)
        Me.Frame_EE2024.Controls.Add(Me.Label_Erneuerbare_Energie_Aktiv_1)
        Me.Frame_EE2024.Controls.Add(Me.Auswahl_Erneuerbare_Energie_Energietraeger_1)
        Me.Frame_EE2024.Controls.Add(Me.Label_Erneuerbare_Energie_Energietraeger_1)
        Me.Frame_EE2024.Controls.Add(Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1)
        Me.Frame_EE2024.Controls.Add(Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_1)
        Me.Frame_EE2024.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_EE2024.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeft
        Me.Frame_EE2024.Location = New System.Drawing.Point(0, 0)
        Me.Frame_EE2024.Name = "Frame_EE2024"
        Me.Frame_EE2024.Size = New System.Drawing.Size(646, 360)
        Me.Frame_EE2024.TabIndex = 5
        Me.Frame_EE2024.Text = "Erneuerbare Energien"
        Me.Frame_EE2024.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.XPThemed
        '
        'Auswahl_Erneuerbare_Energie_Zuordnung_2
        '
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2.DropDownHeight = 250
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2.Enabled = False
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2.IntegralHeight = False
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2.Location = New System.Drawing.Point(237, 216)
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2.Name = "Auswahl_Erneuerbare_Energie_Zuordnung_2"
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2.Size = New System.Drawing.Size(389, 21)
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(21, 217)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(216, 16)
        Me.Label2.TabIndex = 216
        Me.Label2.Text = "Zuordnung"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Erneuerbare_Energie_Zuordnung_1
        '
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1.DropDownHeight = 250
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1.Enabled = False
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1.IntegralHeight = False
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1.Location = New System.Drawing.Point(237, 108)
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1.Name = "Auswahl_Erneuerbare_Energie_Zuordnung_1"
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1.Size = New System.Drawing.Size(389, 21)
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(21, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(216, 16)
        Me.Label1.TabIndex = 214
        Me.Label1.Text = "Zuordnung"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Erneuerbare_Energie_Aktiv_2
        '
        Me.Check_Erneuerbare_Energie_Aktiv_2.AutoSize = True
        Me.Check_Erneuerbare_Energie_Aktiv_2.BackColor = System.Drawing.Color.Transparent
        Me.Check_Erneuerbare_Energie_Aktiv_2.Location = New System.Drawing.Point(237, 141)
        Me.Check_Erneuerbare_Energie_Aktiv_2.Name = "Check_Erneuerbare_Energie_Aktiv_2"
        Me.Check_Erneuerbare_Energie_Aktiv_2.Size = New System.Drawing.Size(15, 14)
        Me.Check_Erneuerbare_Energie_Aktiv_2.TabIndex = 4
        Me.Check_Erneuerbare_Energie_Aktiv_2.UseVisualStyleBackColor = False
        '
        'Label_Erneuerbare_Energie_Aktiv_2
        '
        Me.Label_Erneuerbare_Energie_Aktiv_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erneuerbare_Energie_Aktiv_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Erneuerbare_Energie_Aktiv_2.Location = New System.Drawing.Point(21, 140)
        Me.Label_Erneuerbare_Energie_Aktiv_2.Name = "Label_Erneuerbare_Energie_Aktiv_2"
        Me.Label_Erneuerbare_Energie_Aktiv_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erneuerbare_Energie_Aktiv_2.TabIndex = 212
        Me.Label_Erneuerbare_Energie_Aktiv_2.Text = "Wärmeerzeuger berücksichtigen"
        Me.Label_Erneuerbare_Energie_Aktiv_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(195, 242)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 16)
        Me.Label4.TabIndex = 210
        Me.Label4.Text = "[%]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Erneuerbare_Energie_Energietraeger_Anteil_2
        '
        Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Enabled = False
        Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Location = New System.Drawing.Point(237, 242)
        Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Name = "Text_Erneuerbare_Energie_Energietraeger_Anteil_2"
        Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Size = New System.Drawing.Size(88, 20)
        Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2.TabIndex = 8
        Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Erneuerbare_Energie_Energietraeger_Anteil_2
        '
        Me.Label_Erneuerbare_Energie_Energietraeger_Anteil_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erneuerbare_Energie_Energietraeger_Anteil_2.Location = New System.Drawing.Point(21, 242)
        Me.Label_Erneuerbare_Energie_Energietraeger_Anteil_2.Name = "Label_Erneuerbare_Energie_Energietraeger_Anteil_2"
        Me.Label_Erneuerbare_Energie_Energietraeger_Anteil_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erneuerbare_Energie_Energietraeger_Anteil_2.TabIndex = 209
        Me.Label_Erneuerbare_Energie_Energietraeger_Anteil_2.Text = "EE-Anteil am Energieträger"
        Me.Label_Erneuerbare_Energie_Energietraeger_Anteil_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Erneuerbare_Energie_Energietraeger_2
        '
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2.DropDownHeight = 250
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2.Enabled = False
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2.IntegralHeight = False
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2.Location = New System.Drawing.Point(237, 190)
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2.Name = "Auswahl_Erneuerbare_Energie_Energietraeger_2"
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2.Size = New System.Drawing.Size(389, 21)
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2.TabIndex = 6
        '
        'Label_Erneuerbare_Energie_Energietraeger_2
        '
        Me.Label_Erneuerbare_Energie_Energietraeger_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erneuerbare_Energie_Energietraeger_2.Location = New System.Drawing.Point(21, 191)
        Me.Label_Erneuerbare_Energie_Energietraeger_2.Name = "Label_Erneuerbare_Energie_Energietraeger_2"
        Me.Label_Erneuerbare_Energie_Energietraeger_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erneuerbare_Energie_Energietraeger_2.TabIndex = 208
        Me.Label_Erneuerbare_Energie_Energietraeger_2.Text = "Energieträger"
        Me.Label_Erneuerbare_Energie_Energietraeger_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2
        '
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.DropDownHeight = 250
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.Enabled = False
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.IntegralHeight = False
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.Location = New System.Drawing.Point(237, 164)
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.Name = "Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2"
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.Size = New System.Drawing.Size(389, 21)
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.TabIndex = 5
        '
        'Label_Erneuerbare_Energie_Heizwaermeerzeuger_2
        '
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_2.Location = New System.Drawing.Point(21, 165)
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_2.Name = "Label_Erneuerbare_Energie_Heizwaermeerzeuger_2"
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_2.TabIndex = 207
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_2.Text = "Wärmeerzeuger"
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Erneuerbare_Energie_Aktiv_1
        '
        Me.Check_Erneuerbare_Energie_Aktiv_1.AutoSize = True
        Me.Check_Erneuerbare_Energie_Aktiv_1.BackColor = System.Drawing.Color.Transparent
        Me.Check_Erneuerbare_Energie_Aktiv_1.Enabled = False
        Me.Check_Erneuerbare_Energie_Aktiv_1.Location = New System.Drawing.Point(237, 32)
        Me.Check_Erneuerbare_Energie_Aktiv_1.Name = "Check_Erneuerbare_Energie_Aktiv_1"
        Me.Check_Erneuerbare_Energie_Aktiv_1.Size = New System.Drawing.Size(15, 14)
        Me.Check_Erneuerbare_Energie_Aktiv_1.TabIndex = 0
        Me.Check_Erneuerbare_Energie_Aktiv_1.UseVisualStyleBackColor = False
        '
        'Label_Erneuerbare_Energie_Aktiv_1
        '
        Me.Label_Erneuerbare_Energie_Aktiv_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erneuerbare_Energie_Aktiv_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Erneuerbare_Energie_Aktiv_1.Location = New System.Drawing.Point(21, 32)
        Me.Label_Erneuerbare_Energie_Aktiv_1.Name = "Label_Erneuerbare_Energie_Aktiv_1"
        Me.Label_Erneuerbare_Energie_Aktiv_1.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erneuerbare_Energie_Aktiv_1.TabIndex = 203
        Me.Label_Erneuerbare_Energie_Aktiv_1.Text = "Solaranlage berücksichtigen"
        Me.Label_Erneuerbare_Energie_Aktiv_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Erneuerbare_Energie_Energietraeger_1
        '
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1.DropDownHeight = 250
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1.Enabled = False
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1.IntegralHeight = False
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1.Location = New System.Drawing.Point(237, 82)
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1.Name = "Auswahl_Erneuerbare_Energie_Energietraeger_1"
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1.Size = New System.Drawing.Size(389, 21)
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1.TabIndex = 2
        '
        'Label_Erneuerbare_Energie_Energietraeger_1
        '
        Me.Label_Erneuerbare_Energie_Energietraeger_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erneuerbare_Energie_Energietraeger_1.Location = New System.Drawing.Point(21, 83)
        Me.Label_Erneuerbare_Energie_Energietraeger_1.Name = "Label_Erneuerbare_Energie_Energietraeger_1"
        Me.Label_Erneuerbare_Energie_Energietraeger_1.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erneuerbare_Energie_Energietraeger_1.TabIndex = 158
        Me.Label_Erneuerbare_Energie_Energietraeger_1.Text = "Energieträger"
        Me.Label_Erneuerbare_Energie_Energietraeger_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1
        '
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.DropDownHeight = 250
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.Enabled = False
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.IntegralHeight = False
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.Location = New System.Drawing.Point(237, 56)
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.Name = "Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1"
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.Size = New System.Drawing.Size(389, 21)
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.TabIndex = 1
        '
        'Label_Erneuerbare_Energie_Heizwaermeerzeuger_1
        '
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_1.Location = New System.Drawing.Point(21, 57)
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_1.Name = "Label_Erneuerbare_Energie_Heizwaermeerzeuger_1"
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_1.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_1.TabIndex = 156
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_1.Text = "Solaranlage"
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.Frame_Referenzanlage)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(646, 360)
        '
        'Frame_Referenzanlage
        '
        Me.Frame_Referenzanlage.Controls.Add(Me.Text_Referenzanlage_Beschreibung)
        Me.Frame_Referenzanlage.Controls.Add(Me.Label_Referenzanlage_Beschreibung)
        Me.Frame_Referenzanlage.Controls.Add(Me.Auswahl_Referenzanlage)
        Me.Frame_Referenzanlage.Controls.Add(Me.Label_Referenzanlage)
        Me.Frame_Referenzanlage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Referenzanlage.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeft
        Me.Frame_Referenzanlage.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Referenzanlage.Name = "Frame_Referenzanlage"
        Me.Frame_Referenzanlage.Size = New System.Drawing.Size(646, 360)
        Me.Frame_Referenzanlage.TabIndex = 2
        Me.Frame_Referenzanlage.Text = "Referenzanlage"
        Me.Frame_Referenzanlage.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.XPThemed
        '
        'Text_Referenzanlage_Beschreibung
        '
        Me.Text_Referenzanlage_Beschreibung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Referenzanlage_Beschreibung.BackColor = System.Drawing.Color.Transparent
        Me.Text_Referenzanlage_Beschreibung.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Referenzanlage_Beschreibung.Location = New System.Drawing.Point(236, 70)
        Me.Text_Referenzanlage_Beschreibung.Name = "Text_Referenzanlage_Beschreibung"
        Me.Text_Referenzanlage_Beschreibung.Size = New System.Drawing.Size(392, 170)
        Me.Text_Referenzanlage_Beschreibung.TabIndex = 158
        Me.Text_Referenzanlage_Beschreibung.Text = "Referenzanlage"
        '
        'Label_Referenzanlage_Beschreibung
        '
        Me.Label_Referenzanlage_Beschreibung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Referenzanlage_Beschreibung.Location = New System.Drawing.Point(23, 70)
        Me.Label_Referenzanlage_Beschreibung.Name = "Label_Referenzanlage_Beschreibung"
        Me.Label_Referenzanlage_Beschreibung.Size = New System.Drawing.Size(122, 16)
        Me.Label_Referenzanlage_Beschreibung.TabIndex = 157
        Me.Label_Referenzanlage_Beschreibung.Text = "Anlagenbeschreibung:"
        '
        'Auswahl_Referenzanlage
        '
        Me.Auswahl_Referenzanlage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Referenzanlage.DropDownHeight = 250
        Me.Auswahl_Referenzanlage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Referenzanlage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Referenzanlage.IntegralHeight = False
        Me.Auswahl_Referenzanlage.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Referenzanlage.Name = "Auswahl_Referenzanlage"
        Me.Auswahl_Referenzanlage.Size = New System.Drawing.Size(389, 21)
        Me.Auswahl_Referenzanlage.TabIndex = 155
        '
        'Label_Referenzanlage
        '
        Me.Label_Referenzanlage.BackColor = System.Drawing.Color.Transparent
        Me.Label_Referenzanlage.Location = New System.Drawing.Point(23, 35)
        Me.Label_Referenzanlage.Name = "Label_Referenzanlage"
        Me.Label_Referenzanlage.Size = New System.Drawing.Size(216, 16)
        Me.Label_Referenzanlage.TabIndex = 156
        Me.Label_Referenzanlage.Text = "Referenzanlage"
        Me.Label_Referenzanlage.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(544, 374)
        '
        'CheckAktiv
        '
        Me.CheckAktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckAktiv.AutoSize = True
        Me.CheckAktiv.Location = New System.Drawing.Point(365, 15)
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.Size = New System.Drawing.Size(50, 17)
        Me.CheckAktiv.TabIndex = 91
        Me.CheckAktiv.Text = "Aktiv"
        Me.CheckAktiv.UseVisualStyleBackColor = True
        Me.CheckAktiv.Visible = False
        '
        'Text_Bezeichnung
        '
        Me.Text_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Bezeichnung.Location = New System.Drawing.Point(110, 17)
        Me.Text_Bezeichnung.Name = "Text_Bezeichnung"
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(340, 20)
        Me.Text_Bezeichnung.TabIndex = 0
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.AutoSize = True
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(17, 20)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.TabIndex = 94
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(572, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 3
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(456, 12)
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
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl7)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl8)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl9)
        Me.UltraTabControl.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl.Size = New System.Drawing.Size(670, 403)
        Me.UltraTabControl.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.PropertyPage
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Me.UltraTabControl.TabHeaderAreaAppearance = Appearance6
        Me.UltraTabControl.TabIndex = 1
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        UltraTab5.Key = "Allgemeines"
        UltraTab5.TabPage = Me.UltraTabPageControl4
        UltraTab5.Text = "Allgemeines"
        UltraTab6.Key = "Uebergabe"
        UltraTab6.TabPage = Me.UltraTabPageControl8
        UltraTab6.Text = "Übergabe"
        UltraTab7.Key = "Verteilung"
        UltraTab7.TabPage = Me.UltraTabPageControl6
        UltraTab7.Text = "Verteilung"
        UltraTab8.Key = "Speicherung"
        UltraTab8.TabPage = Me.UltraTabPageControl2
        UltraTab8.Text = "Speicherung"
        UltraTab8.Visible = False
        UltraTab1.Key = "Erzeuger"
        UltraTab1.TabPage = Me.UltraTabPageControl3
        UltraTab1.Text = "Erzeuger"
        UltraTab2.Key = "Solar"
        UltraTab2.TabPage = Me.UltraTabPageControl5
        UltraTab2.Text = "Solaranlage"
        UltraTab2.Visible = False
        UltraTab3.Key = "EE2024"
        UltraTab3.TabPage = Me.UltraTabPageControl9
        UltraTab3.Text = "Enerneuerbare Energien"
        UltraTab4.Key = "Referenzanlage"
        UltraTab4.TabPage = Me.UltraTabPageControl7
        UltraTab4.Text = "Referenzanlage"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab5, UltraTab6, UltraTab7, UltraTab8, UltraTab1, UltraTab2, UltraTab3, UltraTab4})
        Me.UltraTabControl.TabStop = False
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2010
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(646, 360)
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
        'Text_Flaeche
        '
        Me.Text_Flaeche.Enabled = False
        Me.Text_Flaeche.Location = New System.Drawing.Point(75, 458)
        Me.Text_Flaeche.Name = "Text_Flaeche"
        Me.Text_Flaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Flaeche.TabIndex = 111
        Me.Text_Flaeche.Text = "0"
        Me.Text_Flaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Flaeche.Visible = False
        '
        'Label_Flaeche
        '
        Me.Label_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaeche.Location = New System.Drawing.Point(12, 459)
        Me.Label_Flaeche.Name = "Label_Flaeche"
        Me.Label_Flaeche.Size = New System.Drawing.Size(68, 17)
        Me.Label_Flaeche.TabIndex = 113
        Me.Label_Flaeche.Text = "Fläche"
        Me.Label_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Flaeche.Visible = False
        '
        'Einheit_Flaeche
        '
        Me.Einheit_Flaeche.AutoSize = True
        Me.Einheit_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Flaeche.Location = New System.Drawing.Point(169, 463)
        Me.Einheit_Flaeche.Name = "Einheit_Flaeche"
        Me.Einheit_Flaeche.Size = New System.Drawing.Size(24, 13)
        Me.Einheit_Flaeche.TabIndex = 112
        Me.Einheit_Flaeche.Text = "[m²]"
        Me.Einheit_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Einheit_Flaeche.Visible = False
        '
        'Auswahl_WP_Baujahr_Luft_Wasser
        '
        Me.Auswahl_WP_Baujahr_Luft_Wasser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_WP_Baujahr_Luft_Wasser.DropDownHeight = 250
        Me.Auswahl_WP_Baujahr_Luft_Wasser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_WP_Baujahr_Luft_Wasser.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_WP_Baujahr_Luft_Wasser.IntegralHeight = False
        Me.Auswahl_WP_Baujahr_Luft_Wasser.Location = New System.Drawing.Point(239, 60)
        Me.Auswahl_WP_Baujahr_Luft_Wasser.Name = "Auswahl_WP_Baujahr_Luft_Wasser"
        Me.Auswahl_WP_Baujahr_Luft_Wasser.Size = New System.Drawing.Size(393, 21)
        Me.Auswahl_WP_Baujahr_Luft_Wasser.TabIndex = 231
        Me.Auswahl_WP_Baujahr_Luft_Wasser.Visible = False
        '
        'Form_Anlage_Warmwasser_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(694, 527)
        Me.Controls.Add(Me.Text_Flaeche)
        Me.Controls.Add(Me.Label_Flaeche)
        Me.Controls.Add(Me.Einheit_Flaeche)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.CheckAktiv)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Name = "Form_Anlage_Warmwasser_Detail"
        Me.Text = "Form_Anlage_Warmwasser_Detail"
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Allgemeines.ResumeLayout(False)
        Me.Frame_Allgemeines.PerformLayout()
        Me.UltraTabPageControl8.ResumeLayout(False)
        CType(Me.Frame_Uebergabe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Uebergabe.ResumeLayout(False)
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.Frame_Verteilung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Verteilung.ResumeLayout(False)
        Me.Frame_Verteilung.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Frame_Speicherung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Speicherung.ResumeLayout(False)
        Me.Frame_Speicherung.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Frame_Erzeuger_Waermepumpe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Erzeuger_Waermepumpe.ResumeLayout(False)
        Me.Frame_Erzeuger_Waermepumpe.PerformLayout()
        CType(Me.Text_WP_Heizleistung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame_Erzeuger_Fernwaerme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Erzeuger_Fernwaerme.ResumeLayout(False)
        CType(Me.Frame_Erzeuger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Erzeuger.ResumeLayout(False)
        Me.Frame_Erzeuger.PerformLayout()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.Frame_Solaranlage_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Solaranlage_0.ResumeLayout(False)
        CType(Me.Frame_Solaranlage_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Solaranlage_1.ResumeLayout(False)
        Me.Frame_Solaranlage_1.PerformLayout()
        CType(Me.Wert_Solar_Manuell_Speichervolumen_Solarteil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Wert_Solar_Manuell_Speichervolumen_Bereitschaftsteil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Wert_Solar_Manuell_Kollektorflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl9.ResumeLayout(False)
        CType(Me.Frame_EE2024, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_EE2024.ResumeLayout(False)
        Me.Frame_EE2024.PerformLayout()
        CType(Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        CType(Me.Frame_Referenzanlage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Referenzanlage.ResumeLayout(False)
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
