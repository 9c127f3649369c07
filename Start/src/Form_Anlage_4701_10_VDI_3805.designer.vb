Partial Class Form_Anlage_4701_10_VDI_3805
    Inherits System.Windows.Forms.Form

    'ACHTUNG: Für die Arbeit mit dem Windows Form-Designer ist die folgende Prozedur erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl18 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Text_Internet = New System.Windows.Forms.TextBox
        Me.Text_Bemerkung = New System.Windows.Forms.TextBox
        Me.UltraTabPageControl20 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Speicher = New Infragistics.Win.Misc.UltraGroupBox
        Me.Text_Speicher_Nennleistungsaufnahme_Pumpe = New System.Windows.Forms.NumericUpDown
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label_Speicher_Nennleistungsaufnahme_Pumpe = New System.Windows.Forms.Label
        Me.Auswahl_Speichertyp = New System.Windows.Forms.ComboBox
        Me.Text_Speicher_Speicherinhalt_Solar = New System.Windows.Forms.NumericUpDown
        Me.Einheit_Speicher_Speicherinhalt_Solar = New System.Windows.Forms.Label
        Me.Label_Speicher_Speicherinhalt_Solar = New System.Windows.Forms.Label
        Me.Text_Speicher_Speicherinhalt = New System.Windows.Forms.NumericUpDown
        Me.Einheit_Speicher_Speicherinhalt = New System.Windows.Forms.Label
        Me.Label_Speicher_Speicherinhalt = New System.Windows.Forms.Label
        Me.Text_Speicher_Bereitschafts_Waermeverlust = New System.Windows.Forms.NumericUpDown
        Me.Einheit_Speicher_Bereitschafts_Waermeverlust = New System.Windows.Forms.Label
        Me.Label_Speicher_Bereitschafts_Waermeverlust = New System.Windows.Forms.Label
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Waermeerzeuger = New Infragistics.Win.Misc.UltraGroupBox
        Me.Text_Waermeerzeuger_Leistungsaufnahme_Trinkwasser = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label_Waermeerzeuger_Leistungsaufnahme_Trinkwasser = New System.Windows.Forms.Label
        Me.Auswahl_Waermeerzeuger_Energietraeger = New System.Windows.Forms.ComboBox
        Me.Label_Waermeerzeuger_Energietraeger = New System.Windows.Forms.Label
        Me.Auswahl_Waermeerzeuger_Systemtemperatur = New System.Windows.Forms.ComboBox
        Me.Label_Waermeerzeuger_Systemtemperatur = New System.Windows.Forms.Label
        Me.Auswahl_Waermeerzeugertyp = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Text_Waermeerzeuger_Leistungsaufnahme_Heizung = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label_Waermeerzeuger_Leistungsaufnahme_Heizung = New System.Windows.Forms.Label
        Me.Text_Waermeerzeuger_Vollastwirkungsgrad = New System.Windows.Forms.NumericUpDown
        Me.Label_Waermeerzeuger_Vollastwirkungsgrad = New System.Windows.Forms.Label
        Me.Text_Waermeerzeuger_Bereitschaftswaermeverlust = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label_Waermeerzeuger_Bereitschaftswaermeverlust = New System.Windows.Forms.Label
        Me.Text_Waermeerzeuger_Teillastwirkungsgrad = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label_Waermeerzeuger_Teillastwirkungsgrad = New System.Windows.Forms.Label
        Me.Text_Waermeerzeuger_Nennwaermeleistung = New System.Windows.Forms.NumericUpDown
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label_Waermeerzeuger_Nennwaermeleistung = New System.Windows.Forms.Label
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Waermepumpe = New Infragistics.Win.Misc.UltraGroupBox
        Me.Auswahl_Waermepumpentyp = New System.Windows.Forms.ComboBox
        Me.Auswahl_Waermepumpe_Systemtemperatur = New System.Windows.Forms.ComboBox
        Me.Label_Waermepumpe_Systemtemperatur = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label_Waermepumpe_Leistungszahl_A10 = New System.Windows.Forms.Label
        Me.Text_Waermepumpe_Leistungszahl_A10 = New System.Windows.Forms.NumericUpDown
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label_Waermepumpe_Leistungszahl_A2 = New System.Windows.Forms.Label
        Me.Text_Waermepumpe_Leistungszahl_A2 = New System.Windows.Forms.NumericUpDown
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label_Waermepumpe_Leistungszahl_A7 = New System.Windows.Forms.Label
        Me.Text_Waermepumpe_Leistungszahl_A7 = New System.Windows.Forms.NumericUpDown
        Me.Check_Waermepumpe_Waermequellenpumpe_Intern = New System.Windows.Forms.CheckBox
        Me.Label_Waermepumpe_Waermequellenpumpe_Intern = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label_Waermepumpe_Waermequellenpumpe_Leistung = New System.Windows.Forms.Label
        Me.Text_Waermepumpe_Waermequellenpumpe_Leistung = New System.Windows.Forms.NumericUpDown
        Me.Label_Waermepumpe_Heizkreispumpe_Intern = New System.Windows.Forms.Label
        Me.Check_Waermepumpe_Heizkreispumpe_Intern = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label_Waermepumpe_Heizkreispumpe_Leistung = New System.Windows.Forms.Label
        Me.Text_Waermepumpe_Heizkreispumpe_Leistung = New System.Windows.Forms.NumericUpDown
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label_Waermepumpe_Heizleistung = New System.Windows.Forms.Label
        Me.Text_Waermepumpe_Heizleistung = New System.Windows.Forms.NumericUpDown
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label_Waermepumpe_Leistungszahl = New System.Windows.Forms.Label
        Me.Text_Waermepumpe_Leistungszahl = New System.Windows.Forms.NumericUpDown
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Solar = New Infragistics.Win.Misc.UltraGroupBox
        Me.Auswahl_Solartyp = New System.Windows.Forms.ComboBox
        Me.Text_Solar_Anzahl = New System.Windows.Forms.NumericUpDown
        Me.Label_Solar_Anzahl = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Text_Solar_Einstrahlk_IAM_50 = New System.Windows.Forms.NumericUpDown
        Me.Label_Solar_Einstrahlk_IAM_50 = New System.Windows.Forms.Label
        Me.Text_Solar_Waermekapazitaet = New System.Windows.Forms.NumericUpDown
        Me.Einheit_Erzeugung_Detail_2_Waermekapazitaet = New System.Windows.Forms.Label
        Me.Label_Solar_Waermekapazitaet = New System.Windows.Forms.Label
        Me.Text_Solar_Koeffizient_k2 = New System.Windows.Forms.NumericUpDown
        Me.Einheit_Erzeugung_Detail_2_Koeffizient_k2 = New System.Windows.Forms.Label
        Me.Label_Solar_Koeffizient_k2 = New System.Windows.Forms.Label
        Me.Text_Solar_Koeffizient_k1 = New System.Windows.Forms.NumericUpDown
        Me.Einheit_Erzeugung_Detail_2_Koeffizient_k1 = New System.Windows.Forms.Label
        Me.Label_Solar_Koeffizient_k1 = New System.Windows.Forms.Label
        Me.Text_Solar_Konversionsfaktor = New System.Windows.Forms.NumericUpDown
        Me.Label_Solar_Konversionsfaktor = New System.Windows.Forms.Label
        Me.Text_Solar_Kollektorflaeche = New System.Windows.Forms.NumericUpDown
        Me.Einheit_Erzeugung_Detail_2_Kollektorflaeche = New System.Windows.Forms.Label
        Me.Label_Solar_Kollektorflaeche = New System.Windows.Forms.Label
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_WE_Speicher = New Infragistics.Win.Misc.UltraGroupBox
        Me.Auswahl_WE_Speicher = New System.Windows.Forms.ComboBox
        Me.Text_WE_Speicher_Nennleistungsaufnahme_Pumpe = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label_WE_Speicher_Nennleistungsaufnahme_Pumpe = New System.Windows.Forms.Label
        Me.Auswahl_WE_Speichertyp = New System.Windows.Forms.ComboBox
        Me.Text_WE_Speicher_Speicherinhalt_Solar = New System.Windows.Forms.NumericUpDown
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label_WE_Speicher_Speicherinhalt_Solar = New System.Windows.Forms.Label
        Me.Text_WE_Speicher_Speicherinhalt = New System.Windows.Forms.NumericUpDown
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label_WE_Speicher_Speicherinhalt = New System.Windows.Forms.Label
        Me.Text_WE_Speicher_Bereitschafts_Waermeverlust = New System.Windows.Forms.NumericUpDown
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label_WE_Speicher_Bereitschafts_Waermeverlust = New System.Windows.Forms.Label
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Lueftung = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Check_Lueftung_Frostbetrieb_beruecksichtigt = New System.Windows.Forms.CheckBox
        Me.Auswahl_Lueftung_Versorgung = New System.Windows.Forms.ComboBox
        Me.Label_Lueftung_Versorgung = New System.Windows.Forms.Label
        Me.Auswahl_Lueftung_Ventilator = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Text_Lueftung_Waermebereitstellungsgrad = New System.Windows.Forms.NumericUpDown
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Text_Lueftung_Korrekturfaktor_Laufzeit_Ventilator = New System.Windows.Forms.NumericUpDown
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Text_Lueftung_Volumenbezogene_Ventilatorleistung = New System.Windows.Forms.NumericUpDown
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Frame_Dateistruktur = New Infragistics.Win.Misc.UltraGroupBox
        Me.TreeView_Detail = New System.Windows.Forms.TreeView
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.UltraTabControl_Uebergabe = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage13 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage14 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage15 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Button_OK = New System.Windows.Forms.Button
        Me.Button_Abbrechen = New System.Windows.Forms.Button
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Group_Auswahl = New Infragistics.Win.Misc.UltraGroupBox
        Me.Button_Auswahl_5 = New System.Windows.Forms.Button
        Me.Button_Auswahl_4 = New System.Windows.Forms.Button
        Me.Button_Auswahl_3 = New System.Windows.Forms.Button
        Me.Button_Auswahl_2 = New System.Windows.Forms.Button
        Me.Button_Auswahl_1 = New System.Windows.Forms.Button
        Me.Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1 = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1 = New System.Windows.Forms.Label
        Me.Text_Detailwert_Erzeuger_Teillastwirkungsgrad_1 = New System.Windows.Forms.NumericUpDown
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label_Detailwert_Erzeuger_Teillastwirkungsgrad_1 = New System.Windows.Forms.Label
        Me.UltraTabControl_Erzeugung = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage10 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl18.SuspendLayout()
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Allgemeines.SuspendLayout()
        Me.UltraTabPageControl20.SuspendLayout()
        CType(Me.Frame_Speicher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Speicher.SuspendLayout()
        CType(Me.Text_Speicher_Nennleistungsaufnahme_Pumpe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Speicher_Speicherinhalt_Solar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Speicher_Speicherinhalt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Speicher_Bereitschafts_Waermeverlust, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Frame_Waermeerzeuger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Waermeerzeuger.SuspendLayout()
        CType(Me.Text_Waermeerzeuger_Leistungsaufnahme_Trinkwasser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Waermeerzeuger_Leistungsaufnahme_Heizung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Waermeerzeuger_Vollastwirkungsgrad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Waermeerzeuger_Bereitschaftswaermeverlust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Waermeerzeuger_Teillastwirkungsgrad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Waermeerzeuger_Nennwaermeleistung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Frame_Waermepumpe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Waermepumpe.SuspendLayout()
        CType(Me.Text_Waermepumpe_Leistungszahl_A10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Waermepumpe_Leistungszahl_A2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Waermepumpe_Leistungszahl_A7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Waermepumpe_Waermequellenpumpe_Leistung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Waermepumpe_Heizkreispumpe_Leistung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Waermepumpe_Heizleistung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Waermepumpe_Leistungszahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Frame_Solar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Solar.SuspendLayout()
        CType(Me.Text_Solar_Anzahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Solar_Einstrahlk_IAM_50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Solar_Waermekapazitaet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Solar_Koeffizient_k2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Solar_Koeffizient_k1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Solar_Konversionsfaktor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Solar_Kollektorflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Frame_WE_Speicher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_WE_Speicher.SuspendLayout()
        CType(Me.Text_WE_Speicher_Nennleistungsaufnahme_Pumpe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_WE_Speicher_Speicherinhalt_Solar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_WE_Speicher_Speicherinhalt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_WE_Speicher_Bereitschafts_Waermeverlust, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.Frame_Lueftung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Lueftung.SuspendLayout()
        CType(Me.Text_Lueftung_Waermebereitstellungsgrad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Lueftung_Korrekturfaktor_Laufzeit_Ventilator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Lueftung_Volumenbezogene_Ventilatorleistung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame_Dateistruktur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Dateistruktur.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.UltraTabControl_Uebergabe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl_Uebergabe.SuspendLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_Auswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Auswahl.SuspendLayout()
        CType(Me.Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Detailwert_Erzeuger_Teillastwirkungsgrad_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl_Erzeugung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl18
        '
        Me.UltraTabPageControl18.Controls.Add(Me.Frame_Allgemeines)
        Me.UltraTabPageControl18.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl18.Name = "UltraTabPageControl18"
        Me.UltraTabPageControl18.Size = New System.Drawing.Size(412, 380)
        '
        'Frame_Allgemeines
        '
        Me.Frame_Allgemeines.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Allgemeines.Controls.Add(Me.Label4)
        Me.Frame_Allgemeines.Controls.Add(Me.Label2)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Internet)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Bemerkung)
        Me.Frame_Allgemeines.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeftCorner
        Me.Frame_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Allgemeines.Name = "Frame_Allgemeines"
        Me.Frame_Allgemeines.Size = New System.Drawing.Size(412, 379)
        Me.Frame_Allgemeines.TabIndex = 0
        Me.Frame_Allgemeines.Text = "VDI 3805"
        Me.Frame_Allgemeines.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(6, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 16)
        Me.Label4.TabIndex = 144
        Me.Label4.Text = "Bemerkungen"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(6, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 16)
        Me.Label2.TabIndex = 142
        Me.Label2.Text = "Internet"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Internet
        '
        Me.Text_Internet.BackColor = System.Drawing.Color.AliceBlue
        Me.Text_Internet.Location = New System.Drawing.Point(89, 27)
        Me.Text_Internet.Name = "Text_Internet"
        Me.Text_Internet.Size = New System.Drawing.Size(317, 20)
        Me.Text_Internet.TabIndex = 138
        '
        'Text_Bemerkung
        '
        Me.Text_Bemerkung.BackColor = System.Drawing.Color.AliceBlue
        Me.Text_Bemerkung.Location = New System.Drawing.Point(89, 53)
        Me.Text_Bemerkung.Multiline = True
        Me.Text_Bemerkung.Name = "Text_Bemerkung"
        Me.Text_Bemerkung.Size = New System.Drawing.Size(317, 73)
        Me.Text_Bemerkung.TabIndex = 137
        '
        'UltraTabPageControl20
        '
        Me.UltraTabPageControl20.Controls.Add(Me.Frame_Speicher)
        Me.UltraTabPageControl20.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl20.Name = "UltraTabPageControl20"
        Me.UltraTabPageControl20.Size = New System.Drawing.Size(412, 380)
        '
        'Frame_Speicher
        '
        Me.Frame_Speicher.Controls.Add(Me.Text_Speicher_Nennleistungsaufnahme_Pumpe)
        Me.Frame_Speicher.Controls.Add(Me.Label22)
        Me.Frame_Speicher.Controls.Add(Me.Label_Speicher_Nennleistungsaufnahme_Pumpe)
        Me.Frame_Speicher.Controls.Add(Me.Auswahl_Speichertyp)
        Me.Frame_Speicher.Controls.Add(Me.Text_Speicher_Speicherinhalt_Solar)
        Me.Frame_Speicher.Controls.Add(Me.Einheit_Speicher_Speicherinhalt_Solar)
        Me.Frame_Speicher.Controls.Add(Me.Label_Speicher_Speicherinhalt_Solar)
        Me.Frame_Speicher.Controls.Add(Me.Text_Speicher_Speicherinhalt)
        Me.Frame_Speicher.Controls.Add(Me.Einheit_Speicher_Speicherinhalt)
        Me.Frame_Speicher.Controls.Add(Me.Label_Speicher_Speicherinhalt)
        Me.Frame_Speicher.Controls.Add(Me.Text_Speicher_Bereitschafts_Waermeverlust)
        Me.Frame_Speicher.Controls.Add(Me.Einheit_Speicher_Bereitschafts_Waermeverlust)
        Me.Frame_Speicher.Controls.Add(Me.Label_Speicher_Bereitschafts_Waermeverlust)
        Me.Frame_Speicher.Dock = System.Windows.Forms.DockStyle.Fill
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.FontData.SizeInPoints = 9.0!
        Me.Frame_Speicher.HeaderAppearance = Appearance1
        Me.Frame_Speicher.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeftCorner
        Me.Frame_Speicher.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Speicher.Name = "Frame_Speicher"
        Me.Frame_Speicher.Size = New System.Drawing.Size(412, 380)
        Me.Frame_Speicher.TabIndex = 0
        Me.Frame_Speicher.Text = "x"
        Me.Frame_Speicher.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_Speicher_Nennleistungsaufnahme_Pumpe
        '
        Me.Text_Speicher_Nennleistungsaufnahme_Pumpe.DecimalPlaces = 2
        Me.Text_Speicher_Nennleistungsaufnahme_Pumpe.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Speicher_Nennleistungsaufnahme_Pumpe.Location = New System.Drawing.Point(300, 134)
        Me.Text_Speicher_Nennleistungsaufnahme_Pumpe.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Speicher_Nennleistungsaufnahme_Pumpe.Name = "Text_Speicher_Nennleistungsaufnahme_Pumpe"
        Me.Text_Speicher_Nennleistungsaufnahme_Pumpe.Size = New System.Drawing.Size(88, 20)
        Me.Text_Speicher_Nennleistungsaufnahme_Pumpe.TabIndex = 4
        Me.Text_Speicher_Nennleistungsaufnahme_Pumpe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(241, 138)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(24, 13)
        Me.Label22.TabIndex = 166
        Me.Label22.Text = "[W]"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Speicher_Nennleistungsaufnahme_Pumpe
        '
        Me.Label_Speicher_Nennleistungsaufnahme_Pumpe.BackColor = System.Drawing.Color.Transparent
        Me.Label_Speicher_Nennleistungsaufnahme_Pumpe.Location = New System.Drawing.Point(23, 134)
        Me.Label_Speicher_Nennleistungsaufnahme_Pumpe.Name = "Label_Speicher_Nennleistungsaufnahme_Pumpe"
        Me.Label_Speicher_Nennleistungsaufnahme_Pumpe.Size = New System.Drawing.Size(216, 16)
        Me.Label_Speicher_Nennleistungsaufnahme_Pumpe.TabIndex = 167
        Me.Label_Speicher_Nennleistungsaufnahme_Pumpe.Text = "Nennleistungsaufnahme Pumpe"
        Me.Label_Speicher_Nennleistungsaufnahme_Pumpe.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Speichertyp
        '
        Me.Auswahl_Speichertyp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Speichertyp.DropDownHeight = 250
        Me.Auswahl_Speichertyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Speichertyp.Enabled = False
        Me.Auswahl_Speichertyp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Speichertyp.IntegralHeight = False
        Me.Auswahl_Speichertyp.Location = New System.Drawing.Point(26, 29)
        Me.Auswahl_Speichertyp.Name = "Auswahl_Speichertyp"
        Me.Auswahl_Speichertyp.Size = New System.Drawing.Size(362, 21)
        Me.Auswahl_Speichertyp.TabIndex = 0
        '
        'Text_Speicher_Speicherinhalt_Solar
        '
        Me.Text_Speicher_Speicherinhalt_Solar.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Speicher_Speicherinhalt_Solar.Location = New System.Drawing.Point(300, 108)
        Me.Text_Speicher_Speicherinhalt_Solar.Maximum = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.Text_Speicher_Speicherinhalt_Solar.Name = "Text_Speicher_Speicherinhalt_Solar"
        Me.Text_Speicher_Speicherinhalt_Solar.Size = New System.Drawing.Size(88, 20)
        Me.Text_Speicher_Speicherinhalt_Solar.TabIndex = 3
        Me.Text_Speicher_Speicherinhalt_Solar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Einheit_Speicher_Speicherinhalt_Solar
        '
        Me.Einheit_Speicher_Speicherinhalt_Solar.AutoSize = True
        Me.Einheit_Speicher_Speicherinhalt_Solar.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Speicher_Speicherinhalt_Solar.Location = New System.Drawing.Point(241, 112)
        Me.Einheit_Speicher_Speicherinhalt_Solar.Name = "Einheit_Speicher_Speicherinhalt_Solar"
        Me.Einheit_Speicher_Speicherinhalt_Solar.Size = New System.Drawing.Size(21, 13)
        Me.Einheit_Speicher_Speicherinhalt_Solar.TabIndex = 134
        Me.Einheit_Speicher_Speicherinhalt_Solar.Text = "[ l ]"
        Me.Einheit_Speicher_Speicherinhalt_Solar.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Speicher_Speicherinhalt_Solar
        '
        Me.Label_Speicher_Speicherinhalt_Solar.BackColor = System.Drawing.Color.Transparent
        Me.Label_Speicher_Speicherinhalt_Solar.Location = New System.Drawing.Point(23, 108)
        Me.Label_Speicher_Speicherinhalt_Solar.Name = "Label_Speicher_Speicherinhalt_Solar"
        Me.Label_Speicher_Speicherinhalt_Solar.Size = New System.Drawing.Size(216, 16)
        Me.Label_Speicher_Speicherinhalt_Solar.TabIndex = 135
        Me.Label_Speicher_Speicherinhalt_Solar.Text = "Speicherinhalt (Solar)"
        Me.Label_Speicher_Speicherinhalt_Solar.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Speicher_Speicherinhalt
        '
        Me.Text_Speicher_Speicherinhalt.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Speicher_Speicherinhalt.Location = New System.Drawing.Point(300, 82)
        Me.Text_Speicher_Speicherinhalt.Maximum = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.Text_Speicher_Speicherinhalt.Name = "Text_Speicher_Speicherinhalt"
        Me.Text_Speicher_Speicherinhalt.Size = New System.Drawing.Size(88, 20)
        Me.Text_Speicher_Speicherinhalt.TabIndex = 2
        Me.Text_Speicher_Speicherinhalt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Einheit_Speicher_Speicherinhalt
        '
        Me.Einheit_Speicher_Speicherinhalt.AutoSize = True
        Me.Einheit_Speicher_Speicherinhalt.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Speicher_Speicherinhalt.Location = New System.Drawing.Point(241, 86)
        Me.Einheit_Speicher_Speicherinhalt.Name = "Einheit_Speicher_Speicherinhalt"
        Me.Einheit_Speicher_Speicherinhalt.Size = New System.Drawing.Size(21, 13)
        Me.Einheit_Speicher_Speicherinhalt.TabIndex = 131
        Me.Einheit_Speicher_Speicherinhalt.Text = "[ l ]"
        Me.Einheit_Speicher_Speicherinhalt.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Speicher_Speicherinhalt
        '
        Me.Label_Speicher_Speicherinhalt.BackColor = System.Drawing.Color.Transparent
        Me.Label_Speicher_Speicherinhalt.Location = New System.Drawing.Point(23, 82)
        Me.Label_Speicher_Speicherinhalt.Name = "Label_Speicher_Speicherinhalt"
        Me.Label_Speicher_Speicherinhalt.Size = New System.Drawing.Size(216, 16)
        Me.Label_Speicher_Speicherinhalt.TabIndex = 132
        Me.Label_Speicher_Speicherinhalt.Text = "Speicherinhalt"
        Me.Label_Speicher_Speicherinhalt.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Speicher_Bereitschafts_Waermeverlust
        '
        Me.Text_Speicher_Bereitschafts_Waermeverlust.DecimalPlaces = 2
        Me.Text_Speicher_Bereitschafts_Waermeverlust.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.Text_Speicher_Bereitschafts_Waermeverlust.Location = New System.Drawing.Point(300, 56)
        Me.Text_Speicher_Bereitschafts_Waermeverlust.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Speicher_Bereitschafts_Waermeverlust.Name = "Text_Speicher_Bereitschafts_Waermeverlust"
        Me.Text_Speicher_Bereitschafts_Waermeverlust.Size = New System.Drawing.Size(88, 20)
        Me.Text_Speicher_Bereitschafts_Waermeverlust.TabIndex = 1
        Me.Text_Speicher_Bereitschafts_Waermeverlust.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Einheit_Speicher_Bereitschafts_Waermeverlust
        '
        Me.Einheit_Speicher_Bereitschafts_Waermeverlust.AutoSize = True
        Me.Einheit_Speicher_Bereitschafts_Waermeverlust.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Speicher_Bereitschafts_Waermeverlust.Location = New System.Drawing.Point(241, 60)
        Me.Einheit_Speicher_Bereitschafts_Waermeverlust.Name = "Einheit_Speicher_Bereitschafts_Waermeverlust"
        Me.Einheit_Speicher_Bereitschafts_Waermeverlust.Size = New System.Drawing.Size(47, 13)
        Me.Einheit_Speicher_Bereitschafts_Waermeverlust.TabIndex = 128
        Me.Einheit_Speicher_Bereitschafts_Waermeverlust.Text = "[kWh/d]"
        Me.Einheit_Speicher_Bereitschafts_Waermeverlust.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Speicher_Bereitschafts_Waermeverlust
        '
        Me.Label_Speicher_Bereitschafts_Waermeverlust.BackColor = System.Drawing.Color.Transparent
        Me.Label_Speicher_Bereitschafts_Waermeverlust.Location = New System.Drawing.Point(23, 56)
        Me.Label_Speicher_Bereitschafts_Waermeverlust.Name = "Label_Speicher_Bereitschafts_Waermeverlust"
        Me.Label_Speicher_Bereitschafts_Waermeverlust.Size = New System.Drawing.Size(216, 16)
        Me.Label_Speicher_Bereitschafts_Waermeverlust.TabIndex = 129
        Me.Label_Speicher_Bereitschafts_Waermeverlust.Text = "Bereitschafts-Wärmeverlust"
        Me.Label_Speicher_Bereitschafts_Waermeverlust.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Waermeerzeuger)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(412, 380)
        '
        'Frame_Waermeerzeuger
        '
        Me.Frame_Waermeerzeuger.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Text_Waermeerzeuger_Leistungsaufnahme_Trinkwasser)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Label3)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Label_Waermeerzeuger_Leistungsaufnahme_Trinkwasser)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Auswahl_Waermeerzeuger_Energietraeger)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Label_Waermeerzeuger_Energietraeger)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Auswahl_Waermeerzeuger_Systemtemperatur)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Label_Waermeerzeuger_Systemtemperatur)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Auswahl_Waermeerzeugertyp)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Label17)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Text_Waermeerzeuger_Leistungsaufnahme_Heizung)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Label12)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Label_Waermeerzeuger_Leistungsaufnahme_Heizung)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Text_Waermeerzeuger_Vollastwirkungsgrad)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Label_Waermeerzeuger_Vollastwirkungsgrad)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Text_Waermeerzeuger_Bereitschaftswaermeverlust)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Label1)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Label_Waermeerzeuger_Bereitschaftswaermeverlust)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Text_Waermeerzeuger_Teillastwirkungsgrad)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Label9)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Label_Waermeerzeuger_Teillastwirkungsgrad)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Text_Waermeerzeuger_Nennwaermeleistung)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Label27)
        Me.Frame_Waermeerzeuger.Controls.Add(Me.Label_Waermeerzeuger_Nennwaermeleistung)
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.SizeInPoints = 9.0!
        Me.Frame_Waermeerzeuger.HeaderAppearance = Appearance2
        Me.Frame_Waermeerzeuger.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeftCorner
        Me.Frame_Waermeerzeuger.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Waermeerzeuger.Name = "Frame_Waermeerzeuger"
        Me.Frame_Waermeerzeuger.Size = New System.Drawing.Size(412, 380)
        Me.Frame_Waermeerzeuger.TabIndex = 0
        Me.Frame_Waermeerzeuger.Text = "x"
        Me.Frame_Waermeerzeuger.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_Waermeerzeuger_Leistungsaufnahme_Trinkwasser
        '
        Me.Text_Waermeerzeuger_Leistungsaufnahme_Trinkwasser.DecimalPlaces = 1
        Me.Text_Waermeerzeuger_Leistungsaufnahme_Trinkwasser.Location = New System.Drawing.Point(300, 186)
        Me.Text_Waermeerzeuger_Leistungsaufnahme_Trinkwasser.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Waermeerzeuger_Leistungsaufnahme_Trinkwasser.Name = "Text_Waermeerzeuger_Leistungsaufnahme_Trinkwasser"
        Me.Text_Waermeerzeuger_Leistungsaufnahme_Trinkwasser.Size = New System.Drawing.Size(88, 20)
        Me.Text_Waermeerzeuger_Leistungsaufnahme_Trinkwasser.TabIndex = 6
        Me.Text_Waermeerzeuger_Leistungsaufnahme_Trinkwasser.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(252, 190)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 13)
        Me.Label3.TabIndex = 208
        Me.Label3.Text = "[W]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Waermeerzeuger_Leistungsaufnahme_Trinkwasser
        '
        Me.Label_Waermeerzeuger_Leistungsaufnahme_Trinkwasser.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermeerzeuger_Leistungsaufnahme_Trinkwasser.Location = New System.Drawing.Point(23, 186)
        Me.Label_Waermeerzeuger_Leistungsaufnahme_Trinkwasser.Name = "Label_Waermeerzeuger_Leistungsaufnahme_Trinkwasser"
        Me.Label_Waermeerzeuger_Leistungsaufnahme_Trinkwasser.Size = New System.Drawing.Size(216, 17)
        Me.Label_Waermeerzeuger_Leistungsaufnahme_Trinkwasser.TabIndex = 209
        Me.Label_Waermeerzeuger_Leistungsaufnahme_Trinkwasser.Text = "Leistungsaufnahme Trinkwasser"
        Me.Label_Waermeerzeuger_Leistungsaufnahme_Trinkwasser.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Waermeerzeuger_Energietraeger
        '
        Me.Auswahl_Waermeerzeuger_Energietraeger.DropDownHeight = 250
        Me.Auswahl_Waermeerzeuger_Energietraeger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Waermeerzeuger_Energietraeger.Enabled = False
        Me.Auswahl_Waermeerzeuger_Energietraeger.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Waermeerzeuger_Energietraeger.IntegralHeight = False
        Me.Auswahl_Waermeerzeuger_Energietraeger.Location = New System.Drawing.Point(300, 211)
        Me.Auswahl_Waermeerzeuger_Energietraeger.Name = "Auswahl_Waermeerzeuger_Energietraeger"
        Me.Auswahl_Waermeerzeuger_Energietraeger.Size = New System.Drawing.Size(88, 21)
        Me.Auswahl_Waermeerzeuger_Energietraeger.TabIndex = 7
        '
        'Label_Waermeerzeuger_Energietraeger
        '
        Me.Label_Waermeerzeuger_Energietraeger.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermeerzeuger_Energietraeger.Location = New System.Drawing.Point(23, 214)
        Me.Label_Waermeerzeuger_Energietraeger.Name = "Label_Waermeerzeuger_Energietraeger"
        Me.Label_Waermeerzeuger_Energietraeger.Size = New System.Drawing.Size(216, 16)
        Me.Label_Waermeerzeuger_Energietraeger.TabIndex = 206
        Me.Label_Waermeerzeuger_Energietraeger.Text = "Energieträger"
        Me.Label_Waermeerzeuger_Energietraeger.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Waermeerzeuger_Systemtemperatur
        '
        Me.Auswahl_Waermeerzeuger_Systemtemperatur.DropDownHeight = 250
        Me.Auswahl_Waermeerzeuger_Systemtemperatur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Waermeerzeuger_Systemtemperatur.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Waermeerzeuger_Systemtemperatur.IntegralHeight = False
        Me.Auswahl_Waermeerzeuger_Systemtemperatur.Location = New System.Drawing.Point(300, 238)
        Me.Auswahl_Waermeerzeuger_Systemtemperatur.Name = "Auswahl_Waermeerzeuger_Systemtemperatur"
        Me.Auswahl_Waermeerzeuger_Systemtemperatur.Size = New System.Drawing.Size(88, 21)
        Me.Auswahl_Waermeerzeuger_Systemtemperatur.TabIndex = 8
        '
        'Label_Waermeerzeuger_Systemtemperatur
        '
        Me.Label_Waermeerzeuger_Systemtemperatur.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermeerzeuger_Systemtemperatur.Location = New System.Drawing.Point(23, 241)
        Me.Label_Waermeerzeuger_Systemtemperatur.Name = "Label_Waermeerzeuger_Systemtemperatur"
        Me.Label_Waermeerzeuger_Systemtemperatur.Size = New System.Drawing.Size(216, 16)
        Me.Label_Waermeerzeuger_Systemtemperatur.TabIndex = 204
        Me.Label_Waermeerzeuger_Systemtemperatur.Text = "Systemtemperatur"
        Me.Label_Waermeerzeuger_Systemtemperatur.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Waermeerzeugertyp
        '
        Me.Auswahl_Waermeerzeugertyp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Waermeerzeugertyp.DropDownHeight = 250
        Me.Auswahl_Waermeerzeugertyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Waermeerzeugertyp.Enabled = False
        Me.Auswahl_Waermeerzeugertyp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Waermeerzeugertyp.IntegralHeight = False
        Me.Auswahl_Waermeerzeugertyp.Location = New System.Drawing.Point(26, 29)
        Me.Auswahl_Waermeerzeugertyp.Name = "Auswahl_Waermeerzeugertyp"
        Me.Auswahl_Waermeerzeugertyp.Size = New System.Drawing.Size(362, 21)
        Me.Auswahl_Waermeerzeugertyp.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(252, 164)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 13)
        Me.Label17.TabIndex = 196
        Me.Label17.Text = "[-]"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Waermeerzeuger_Leistungsaufnahme_Heizung
        '
        Me.Text_Waermeerzeuger_Leistungsaufnahme_Heizung.DecimalPlaces = 1
        Me.Text_Waermeerzeuger_Leistungsaufnahme_Heizung.Location = New System.Drawing.Point(300, 134)
        Me.Text_Waermeerzeuger_Leistungsaufnahme_Heizung.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Waermeerzeuger_Leistungsaufnahme_Heizung.Name = "Text_Waermeerzeuger_Leistungsaufnahme_Heizung"
        Me.Text_Waermeerzeuger_Leistungsaufnahme_Heizung.Size = New System.Drawing.Size(88, 20)
        Me.Text_Waermeerzeuger_Leistungsaufnahme_Heizung.TabIndex = 4
        Me.Text_Waermeerzeuger_Leistungsaufnahme_Heizung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(252, 138)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 13)
        Me.Label12.TabIndex = 194
        Me.Label12.Text = "[W]"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Waermeerzeuger_Leistungsaufnahme_Heizung
        '
        Me.Label_Waermeerzeuger_Leistungsaufnahme_Heizung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermeerzeuger_Leistungsaufnahme_Heizung.Location = New System.Drawing.Point(23, 134)
        Me.Label_Waermeerzeuger_Leistungsaufnahme_Heizung.Name = "Label_Waermeerzeuger_Leistungsaufnahme_Heizung"
        Me.Label_Waermeerzeuger_Leistungsaufnahme_Heizung.Size = New System.Drawing.Size(216, 17)
        Me.Label_Waermeerzeuger_Leistungsaufnahme_Heizung.TabIndex = 195
        Me.Label_Waermeerzeuger_Leistungsaufnahme_Heizung.Text = "Leistungsaufnahme Heizung"
        Me.Label_Waermeerzeuger_Leistungsaufnahme_Heizung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Waermeerzeuger_Vollastwirkungsgrad
        '
        Me.Text_Waermeerzeuger_Vollastwirkungsgrad.DecimalPlaces = 3
        Me.Text_Waermeerzeuger_Vollastwirkungsgrad.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Waermeerzeuger_Vollastwirkungsgrad.Location = New System.Drawing.Point(300, 160)
        Me.Text_Waermeerzeuger_Vollastwirkungsgrad.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.Text_Waermeerzeuger_Vollastwirkungsgrad.Name = "Text_Waermeerzeuger_Vollastwirkungsgrad"
        Me.Text_Waermeerzeuger_Vollastwirkungsgrad.Size = New System.Drawing.Size(88, 20)
        Me.Text_Waermeerzeuger_Vollastwirkungsgrad.TabIndex = 5
        Me.Text_Waermeerzeuger_Vollastwirkungsgrad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Waermeerzeuger_Vollastwirkungsgrad
        '
        Me.Label_Waermeerzeuger_Vollastwirkungsgrad.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermeerzeuger_Vollastwirkungsgrad.Location = New System.Drawing.Point(23, 160)
        Me.Label_Waermeerzeuger_Vollastwirkungsgrad.Name = "Label_Waermeerzeuger_Vollastwirkungsgrad"
        Me.Label_Waermeerzeuger_Vollastwirkungsgrad.Size = New System.Drawing.Size(231, 17)
        Me.Label_Waermeerzeuger_Vollastwirkungsgrad.TabIndex = 192
        Me.Label_Waermeerzeuger_Vollastwirkungsgrad.Text = "Vollastwirkungsgrad Trinkwasser"
        Me.Label_Waermeerzeuger_Vollastwirkungsgrad.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Waermeerzeuger_Bereitschaftswaermeverlust
        '
        Me.Text_Waermeerzeuger_Bereitschaftswaermeverlust.DecimalPlaces = 2
        Me.Text_Waermeerzeuger_Bereitschaftswaermeverlust.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Waermeerzeuger_Bereitschaftswaermeverlust.Location = New System.Drawing.Point(300, 82)
        Me.Text_Waermeerzeuger_Bereitschaftswaermeverlust.Name = "Text_Waermeerzeuger_Bereitschaftswaermeverlust"
        Me.Text_Waermeerzeuger_Bereitschaftswaermeverlust.Size = New System.Drawing.Size(88, 20)
        Me.Text_Waermeerzeuger_Bereitschaftswaermeverlust.TabIndex = 2
        Me.Text_Waermeerzeuger_Bereitschaftswaermeverlust.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(252, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 13)
        Me.Label1.TabIndex = 187
        Me.Label1.Text = "[-]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Waermeerzeuger_Bereitschaftswaermeverlust
        '
        Me.Label_Waermeerzeuger_Bereitschaftswaermeverlust.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermeerzeuger_Bereitschaftswaermeverlust.Location = New System.Drawing.Point(23, 82)
        Me.Label_Waermeerzeuger_Bereitschaftswaermeverlust.Name = "Label_Waermeerzeuger_Bereitschaftswaermeverlust"
        Me.Label_Waermeerzeuger_Bereitschaftswaermeverlust.Size = New System.Drawing.Size(216, 16)
        Me.Label_Waermeerzeuger_Bereitschaftswaermeverlust.TabIndex = 188
        Me.Label_Waermeerzeuger_Bereitschaftswaermeverlust.Text = "Bereitschaftswärmeverlust"
        Me.Label_Waermeerzeuger_Bereitschaftswaermeverlust.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Waermeerzeuger_Teillastwirkungsgrad
        '
        Me.Text_Waermeerzeuger_Teillastwirkungsgrad.DecimalPlaces = 3
        Me.Text_Waermeerzeuger_Teillastwirkungsgrad.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Waermeerzeuger_Teillastwirkungsgrad.Location = New System.Drawing.Point(300, 108)
        Me.Text_Waermeerzeuger_Teillastwirkungsgrad.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.Text_Waermeerzeuger_Teillastwirkungsgrad.Name = "Text_Waermeerzeuger_Teillastwirkungsgrad"
        Me.Text_Waermeerzeuger_Teillastwirkungsgrad.Size = New System.Drawing.Size(88, 20)
        Me.Text_Waermeerzeuger_Teillastwirkungsgrad.TabIndex = 3
        Me.Text_Waermeerzeuger_Teillastwirkungsgrad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(252, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 13)
        Me.Label9.TabIndex = 185
        Me.Label9.Text = "[-]"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Waermeerzeuger_Teillastwirkungsgrad
        '
        Me.Label_Waermeerzeuger_Teillastwirkungsgrad.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermeerzeuger_Teillastwirkungsgrad.Location = New System.Drawing.Point(23, 108)
        Me.Label_Waermeerzeuger_Teillastwirkungsgrad.Name = "Label_Waermeerzeuger_Teillastwirkungsgrad"
        Me.Label_Waermeerzeuger_Teillastwirkungsgrad.Size = New System.Drawing.Size(216, 16)
        Me.Label_Waermeerzeuger_Teillastwirkungsgrad.TabIndex = 186
        Me.Label_Waermeerzeuger_Teillastwirkungsgrad.Text = "Teillastwirkungsgrad Heizung"
        Me.Label_Waermeerzeuger_Teillastwirkungsgrad.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Waermeerzeuger_Nennwaermeleistung
        '
        Me.Text_Waermeerzeuger_Nennwaermeleistung.DecimalPlaces = 1
        Me.Text_Waermeerzeuger_Nennwaermeleistung.Location = New System.Drawing.Point(300, 56)
        Me.Text_Waermeerzeuger_Nennwaermeleistung.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Waermeerzeuger_Nennwaermeleistung.Name = "Text_Waermeerzeuger_Nennwaermeleistung"
        Me.Text_Waermeerzeuger_Nennwaermeleistung.Size = New System.Drawing.Size(88, 20)
        Me.Text_Waermeerzeuger_Nennwaermeleistung.TabIndex = 1
        Me.Text_Waermeerzeuger_Nennwaermeleistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(252, 60)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(30, 13)
        Me.Label27.TabIndex = 183
        Me.Label27.Text = "[kW]"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Waermeerzeuger_Nennwaermeleistung
        '
        Me.Label_Waermeerzeuger_Nennwaermeleistung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermeerzeuger_Nennwaermeleistung.Location = New System.Drawing.Point(23, 56)
        Me.Label_Waermeerzeuger_Nennwaermeleistung.Name = "Label_Waermeerzeuger_Nennwaermeleistung"
        Me.Label_Waermeerzeuger_Nennwaermeleistung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Waermeerzeuger_Nennwaermeleistung.TabIndex = 184
        Me.Label_Waermeerzeuger_Nennwaermeleistung.Text = "Nennwärmeleistung"
        Me.Label_Waermeerzeuger_Nennwaermeleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Frame_Waermepumpe)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(412, 380)
        '
        'Frame_Waermepumpe
        '
        Me.Frame_Waermepumpe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Waermepumpe.Controls.Add(Me.Auswahl_Waermepumpentyp)
        Me.Frame_Waermepumpe.Controls.Add(Me.Auswahl_Waermepumpe_Systemtemperatur)
        Me.Frame_Waermepumpe.Controls.Add(Me.Label_Waermepumpe_Systemtemperatur)
        Me.Frame_Waermepumpe.Controls.Add(Me.Label14)
        Me.Frame_Waermepumpe.Controls.Add(Me.Label_Waermepumpe_Leistungszahl_A10)
        Me.Frame_Waermepumpe.Controls.Add(Me.Text_Waermepumpe_Leistungszahl_A10)
        Me.Frame_Waermepumpe.Controls.Add(Me.Label18)
        Me.Frame_Waermepumpe.Controls.Add(Me.Label_Waermepumpe_Leistungszahl_A2)
        Me.Frame_Waermepumpe.Controls.Add(Me.Text_Waermepumpe_Leistungszahl_A2)
        Me.Frame_Waermepumpe.Controls.Add(Me.Label21)
        Me.Frame_Waermepumpe.Controls.Add(Me.Label_Waermepumpe_Leistungszahl_A7)
        Me.Frame_Waermepumpe.Controls.Add(Me.Text_Waermepumpe_Leistungszahl_A7)
        Me.Frame_Waermepumpe.Controls.Add(Me.Check_Waermepumpe_Waermequellenpumpe_Intern)
        Me.Frame_Waermepumpe.Controls.Add(Me.Label_Waermepumpe_Waermequellenpumpe_Intern)
        Me.Frame_Waermepumpe.Controls.Add(Me.Label15)
        Me.Frame_Waermepumpe.Controls.Add(Me.Label_Waermepumpe_Waermequellenpumpe_Leistung)
        Me.Frame_Waermepumpe.Controls.Add(Me.Text_Waermepumpe_Waermequellenpumpe_Leistung)
        Me.Frame_Waermepumpe.Controls.Add(Me.Label_Waermepumpe_Heizkreispumpe_Intern)
        Me.Frame_Waermepumpe.Controls.Add(Me.Check_Waermepumpe_Heizkreispumpe_Intern)
        Me.Frame_Waermepumpe.Controls.Add(Me.Label13)
        Me.Frame_Waermepumpe.Controls.Add(Me.Label_Waermepumpe_Heizkreispumpe_Leistung)
        Me.Frame_Waermepumpe.Controls.Add(Me.Text_Waermepumpe_Heizkreispumpe_Leistung)
        Me.Frame_Waermepumpe.Controls.Add(Me.Label19)
        Me.Frame_Waermepumpe.Controls.Add(Me.Label_Waermepumpe_Heizleistung)
        Me.Frame_Waermepumpe.Controls.Add(Me.Text_Waermepumpe_Heizleistung)
        Me.Frame_Waermepumpe.Controls.Add(Me.Label38)
        Me.Frame_Waermepumpe.Controls.Add(Me.Label_Waermepumpe_Leistungszahl)
        Me.Frame_Waermepumpe.Controls.Add(Me.Text_Waermepumpe_Leistungszahl)
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.FontData.SizeInPoints = 9.0!
        Me.Frame_Waermepumpe.HeaderAppearance = Appearance3
        Me.Frame_Waermepumpe.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeftCorner
        Me.Frame_Waermepumpe.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Waermepumpe.Name = "Frame_Waermepumpe"
        Me.Frame_Waermepumpe.Size = New System.Drawing.Size(412, 380)
        Me.Frame_Waermepumpe.TabIndex = 0
        Me.Frame_Waermepumpe.Text = "x"
        Me.Frame_Waermepumpe.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_Waermepumpentyp
        '
        Me.Auswahl_Waermepumpentyp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Waermepumpentyp.DropDownHeight = 250
        Me.Auswahl_Waermepumpentyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Waermepumpentyp.Enabled = False
        Me.Auswahl_Waermepumpentyp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Waermepumpentyp.IntegralHeight = False
        Me.Auswahl_Waermepumpentyp.Location = New System.Drawing.Point(26, 29)
        Me.Auswahl_Waermepumpentyp.Name = "Auswahl_Waermepumpentyp"
        Me.Auswahl_Waermepumpentyp.Size = New System.Drawing.Size(362, 21)
        Me.Auswahl_Waermepumpentyp.TabIndex = 0
        '
        'Auswahl_Waermepumpe_Systemtemperatur
        '
        Me.Auswahl_Waermepumpe_Systemtemperatur.DropDownHeight = 250
        Me.Auswahl_Waermepumpe_Systemtemperatur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Waermepumpe_Systemtemperatur.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Waermepumpe_Systemtemperatur.IntegralHeight = False
        Me.Auswahl_Waermepumpe_Systemtemperatur.Location = New System.Drawing.Point(300, 289)
        Me.Auswahl_Waermepumpe_Systemtemperatur.Name = "Auswahl_Waermepumpe_Systemtemperatur"
        Me.Auswahl_Waermepumpe_Systemtemperatur.Size = New System.Drawing.Size(88, 21)
        Me.Auswahl_Waermepumpe_Systemtemperatur.TabIndex = 10
        '
        'Label_Waermepumpe_Systemtemperatur
        '
        Me.Label_Waermepumpe_Systemtemperatur.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermepumpe_Systemtemperatur.Location = New System.Drawing.Point(23, 292)
        Me.Label_Waermepumpe_Systemtemperatur.Name = "Label_Waermepumpe_Systemtemperatur"
        Me.Label_Waermepumpe_Systemtemperatur.Size = New System.Drawing.Size(216, 16)
        Me.Label_Waermepumpe_Systemtemperatur.TabIndex = 202
        Me.Label_Waermepumpe_Systemtemperatur.Text = "Systemtemperatur"
        Me.Label_Waermepumpe_Systemtemperatur.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(252, 138)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 13)
        Me.Label14.TabIndex = 199
        Me.Label14.Text = "[-]"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Waermepumpe_Leistungszahl_A10
        '
        Me.Label_Waermepumpe_Leistungszahl_A10.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermepumpe_Leistungszahl_A10.Location = New System.Drawing.Point(23, 134)
        Me.Label_Waermepumpe_Leistungszahl_A10.Name = "Label_Waermepumpe_Leistungszahl_A10"
        Me.Label_Waermepumpe_Leistungszahl_A10.Size = New System.Drawing.Size(271, 16)
        Me.Label_Waermepumpe_Leistungszahl_A10.TabIndex = 198
        Me.Label_Waermepumpe_Leistungszahl_A10.Text = "Leistungszahl bei A10/W35"
        Me.Label_Waermepumpe_Leistungszahl_A10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Waermepumpe_Leistungszahl_A10
        '
        Me.Text_Waermepumpe_Leistungszahl_A10.DecimalPlaces = 4
        Me.Text_Waermepumpe_Leistungszahl_A10.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Waermepumpe_Leistungszahl_A10.Location = New System.Drawing.Point(300, 134)
        Me.Text_Waermepumpe_Leistungszahl_A10.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Waermepumpe_Leistungszahl_A10.Name = "Text_Waermepumpe_Leistungszahl_A10"
        Me.Text_Waermepumpe_Leistungszahl_A10.Size = New System.Drawing.Size(88, 20)
        Me.Text_Waermepumpe_Leistungszahl_A10.TabIndex = 4
        Me.Text_Waermepumpe_Leistungszahl_A10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(252, 112)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(16, 13)
        Me.Label18.TabIndex = 196
        Me.Label18.Text = "[-]"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Waermepumpe_Leistungszahl_A2
        '
        Me.Label_Waermepumpe_Leistungszahl_A2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermepumpe_Leistungszahl_A2.Location = New System.Drawing.Point(23, 108)
        Me.Label_Waermepumpe_Leistungszahl_A2.Name = "Label_Waermepumpe_Leistungszahl_A2"
        Me.Label_Waermepumpe_Leistungszahl_A2.Size = New System.Drawing.Size(271, 16)
        Me.Label_Waermepumpe_Leistungszahl_A2.TabIndex = 195
        Me.Label_Waermepumpe_Leistungszahl_A2.Text = "Leistungszahl bei A2/W35"
        Me.Label_Waermepumpe_Leistungszahl_A2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Waermepumpe_Leistungszahl_A2
        '
        Me.Text_Waermepumpe_Leistungszahl_A2.DecimalPlaces = 4
        Me.Text_Waermepumpe_Leistungszahl_A2.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Waermepumpe_Leistungszahl_A2.Location = New System.Drawing.Point(300, 108)
        Me.Text_Waermepumpe_Leistungszahl_A2.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Waermepumpe_Leistungszahl_A2.Name = "Text_Waermepumpe_Leistungszahl_A2"
        Me.Text_Waermepumpe_Leistungszahl_A2.Size = New System.Drawing.Size(88, 20)
        Me.Text_Waermepumpe_Leistungszahl_A2.TabIndex = 3
        Me.Text_Waermepumpe_Leistungszahl_A2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(252, 86)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(16, 13)
        Me.Label21.TabIndex = 194
        Me.Label21.Text = "[-]"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Waermepumpe_Leistungszahl_A7
        '
        Me.Label_Waermepumpe_Leistungszahl_A7.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermepumpe_Leistungszahl_A7.Location = New System.Drawing.Point(23, 82)
        Me.Label_Waermepumpe_Leistungszahl_A7.Name = "Label_Waermepumpe_Leistungszahl_A7"
        Me.Label_Waermepumpe_Leistungszahl_A7.Size = New System.Drawing.Size(216, 16)
        Me.Label_Waermepumpe_Leistungszahl_A7.TabIndex = 193
        Me.Label_Waermepumpe_Leistungszahl_A7.Text = "Leistungszahl bei A7/W35"
        Me.Label_Waermepumpe_Leistungszahl_A7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Waermepumpe_Leistungszahl_A7
        '
        Me.Text_Waermepumpe_Leistungszahl_A7.DecimalPlaces = 4
        Me.Text_Waermepumpe_Leistungszahl_A7.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Waermepumpe_Leistungszahl_A7.Location = New System.Drawing.Point(300, 82)
        Me.Text_Waermepumpe_Leistungszahl_A7.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Waermepumpe_Leistungszahl_A7.Name = "Text_Waermepumpe_Leistungszahl_A7"
        Me.Text_Waermepumpe_Leistungszahl_A7.Size = New System.Drawing.Size(88, 20)
        Me.Text_Waermepumpe_Leistungszahl_A7.TabIndex = 2
        Me.Text_Waermepumpe_Leistungszahl_A7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Check_Waermepumpe_Waermequellenpumpe_Intern
        '
        Me.Check_Waermepumpe_Waermequellenpumpe_Intern.AutoSize = True
        Me.Check_Waermepumpe_Waermequellenpumpe_Intern.BackColor = System.Drawing.Color.Transparent
        Me.Check_Waermepumpe_Waermequellenpumpe_Intern.Location = New System.Drawing.Point(300, 269)
        Me.Check_Waermepumpe_Waermequellenpumpe_Intern.Name = "Check_Waermepumpe_Waermequellenpumpe_Intern"
        Me.Check_Waermepumpe_Waermequellenpumpe_Intern.Size = New System.Drawing.Size(15, 14)
        Me.Check_Waermepumpe_Waermequellenpumpe_Intern.TabIndex = 9
        Me.Check_Waermepumpe_Waermequellenpumpe_Intern.UseVisualStyleBackColor = False
        '
        'Label_Waermepumpe_Waermequellenpumpe_Intern
        '
        Me.Label_Waermepumpe_Waermequellenpumpe_Intern.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermepumpe_Waermequellenpumpe_Intern.Location = New System.Drawing.Point(23, 265)
        Me.Label_Waermepumpe_Waermequellenpumpe_Intern.Name = "Label_Waermepumpe_Waermequellenpumpe_Intern"
        Me.Label_Waermepumpe_Waermequellenpumpe_Intern.Size = New System.Drawing.Size(274, 16)
        Me.Label_Waermepumpe_Waermequellenpumpe_Intern.TabIndex = 189
        Me.Label_Waermepumpe_Waermequellenpumpe_Intern.Text = "Wärmequellenpumpe intern"
        Me.Label_Waermepumpe_Waermequellenpumpe_Intern.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(252, 239)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 13)
        Me.Label15.TabIndex = 188
        Me.Label15.Text = "[W]"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Waermepumpe_Waermequellenpumpe_Leistung
        '
        Me.Label_Waermepumpe_Waermequellenpumpe_Leistung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermepumpe_Waermequellenpumpe_Leistung.Location = New System.Drawing.Point(23, 238)
        Me.Label_Waermepumpe_Waermequellenpumpe_Leistung.Name = "Label_Waermepumpe_Waermequellenpumpe_Leistung"
        Me.Label_Waermepumpe_Waermequellenpumpe_Leistung.Size = New System.Drawing.Size(271, 16)
        Me.Label_Waermepumpe_Waermequellenpumpe_Leistung.TabIndex = 187
        Me.Label_Waermepumpe_Waermequellenpumpe_Leistung.Text = "Leistungsaufnahme der Wärmequellenpumpe"
        Me.Label_Waermepumpe_Waermequellenpumpe_Leistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Waermepumpe_Waermequellenpumpe_Leistung
        '
        Me.Text_Waermepumpe_Waermequellenpumpe_Leistung.DecimalPlaces = 2
        Me.Text_Waermepumpe_Waermequellenpumpe_Leistung.Location = New System.Drawing.Point(300, 238)
        Me.Text_Waermepumpe_Waermequellenpumpe_Leistung.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Waermepumpe_Waermequellenpumpe_Leistung.Name = "Text_Waermepumpe_Waermequellenpumpe_Leistung"
        Me.Text_Waermepumpe_Waermequellenpumpe_Leistung.Size = New System.Drawing.Size(88, 20)
        Me.Text_Waermepumpe_Waermequellenpumpe_Leistung.TabIndex = 8
        Me.Text_Waermepumpe_Waermequellenpumpe_Leistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Waermepumpe_Heizkreispumpe_Intern
        '
        Me.Label_Waermepumpe_Heizkreispumpe_Intern.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermepumpe_Heizkreispumpe_Intern.Location = New System.Drawing.Point(23, 213)
        Me.Label_Waermepumpe_Heizkreispumpe_Intern.Name = "Label_Waermepumpe_Heizkreispumpe_Intern"
        Me.Label_Waermepumpe_Heizkreispumpe_Intern.Size = New System.Drawing.Size(274, 16)
        Me.Label_Waermepumpe_Heizkreispumpe_Intern.TabIndex = 185
        Me.Label_Waermepumpe_Heizkreispumpe_Intern.Text = "Heizkreispumpe intern"
        Me.Label_Waermepumpe_Heizkreispumpe_Intern.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Waermepumpe_Heizkreispumpe_Intern
        '
        Me.Check_Waermepumpe_Heizkreispumpe_Intern.AutoSize = True
        Me.Check_Waermepumpe_Heizkreispumpe_Intern.BackColor = System.Drawing.Color.Transparent
        Me.Check_Waermepumpe_Heizkreispumpe_Intern.Location = New System.Drawing.Point(300, 217)
        Me.Check_Waermepumpe_Heizkreispumpe_Intern.Name = "Check_Waermepumpe_Heizkreispumpe_Intern"
        Me.Check_Waermepumpe_Heizkreispumpe_Intern.Size = New System.Drawing.Size(15, 14)
        Me.Check_Waermepumpe_Heizkreispumpe_Intern.TabIndex = 7
        Me.Check_Waermepumpe_Heizkreispumpe_Intern.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(252, 190)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 13)
        Me.Label13.TabIndex = 183
        Me.Label13.Text = "[W]"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Waermepumpe_Heizkreispumpe_Leistung
        '
        Me.Label_Waermepumpe_Heizkreispumpe_Leistung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermepumpe_Heizkreispumpe_Leistung.Location = New System.Drawing.Point(23, 186)
        Me.Label_Waermepumpe_Heizkreispumpe_Leistung.Name = "Label_Waermepumpe_Heizkreispumpe_Leistung"
        Me.Label_Waermepumpe_Heizkreispumpe_Leistung.Size = New System.Drawing.Size(271, 16)
        Me.Label_Waermepumpe_Heizkreispumpe_Leistung.TabIndex = 182
        Me.Label_Waermepumpe_Heizkreispumpe_Leistung.Text = "Leistungsaufnahme der Heizkreispumpe"
        Me.Label_Waermepumpe_Heizkreispumpe_Leistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Waermepumpe_Heizkreispumpe_Leistung
        '
        Me.Text_Waermepumpe_Heizkreispumpe_Leistung.DecimalPlaces = 2
        Me.Text_Waermepumpe_Heizkreispumpe_Leistung.Location = New System.Drawing.Point(300, 186)
        Me.Text_Waermepumpe_Heizkreispumpe_Leistung.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Waermepumpe_Heizkreispumpe_Leistung.Name = "Text_Waermepumpe_Heizkreispumpe_Leistung"
        Me.Text_Waermepumpe_Heizkreispumpe_Leistung.Size = New System.Drawing.Size(88, 20)
        Me.Text_Waermepumpe_Heizkreispumpe_Leistung.TabIndex = 6
        Me.Text_Waermepumpe_Heizkreispumpe_Leistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(252, 164)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(30, 13)
        Me.Label19.TabIndex = 180
        Me.Label19.Text = "[kW]"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Waermepumpe_Heizleistung
        '
        Me.Label_Waermepumpe_Heizleistung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermepumpe_Heizleistung.Location = New System.Drawing.Point(23, 160)
        Me.Label_Waermepumpe_Heizleistung.Name = "Label_Waermepumpe_Heizleistung"
        Me.Label_Waermepumpe_Heizleistung.Size = New System.Drawing.Size(271, 16)
        Me.Label_Waermepumpe_Heizleistung.TabIndex = 179
        Me.Label_Waermepumpe_Heizleistung.Text = "Heizleistung"
        Me.Label_Waermepumpe_Heizleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Waermepumpe_Heizleistung
        '
        Me.Text_Waermepumpe_Heizleistung.DecimalPlaces = 2
        Me.Text_Waermepumpe_Heizleistung.Location = New System.Drawing.Point(300, 160)
        Me.Text_Waermepumpe_Heizleistung.Name = "Text_Waermepumpe_Heizleistung"
        Me.Text_Waermepumpe_Heizleistung.Size = New System.Drawing.Size(88, 20)
        Me.Text_Waermepumpe_Heizleistung.TabIndex = 5
        Me.Text_Waermepumpe_Heizleistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Location = New System.Drawing.Point(252, 60)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(16, 13)
        Me.Label38.TabIndex = 178
        Me.Label38.Text = "[-]"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Waermepumpe_Leistungszahl
        '
        Me.Label_Waermepumpe_Leistungszahl.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermepumpe_Leistungszahl.Location = New System.Drawing.Point(23, 56)
        Me.Label_Waermepumpe_Leistungszahl.Name = "Label_Waermepumpe_Leistungszahl"
        Me.Label_Waermepumpe_Leistungszahl.Size = New System.Drawing.Size(216, 16)
        Me.Label_Waermepumpe_Leistungszahl.TabIndex = 177
        Me.Label_Waermepumpe_Leistungszahl.Text = "Leistungszahl"
        Me.Label_Waermepumpe_Leistungszahl.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Waermepumpe_Leistungszahl
        '
        Me.Text_Waermepumpe_Leistungszahl.DecimalPlaces = 4
        Me.Text_Waermepumpe_Leistungszahl.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Waermepumpe_Leistungszahl.Location = New System.Drawing.Point(300, 56)
        Me.Text_Waermepumpe_Leistungszahl.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Waermepumpe_Leistungszahl.Name = "Text_Waermepumpe_Leistungszahl"
        Me.Text_Waermepumpe_Leistungszahl.Size = New System.Drawing.Size(88, 20)
        Me.Text_Waermepumpe_Leistungszahl.TabIndex = 1
        Me.Text_Waermepumpe_Leistungszahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Frame_Solar)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(412, 380)
        '
        'Frame_Solar
        '
        Me.Frame_Solar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Solar.Controls.Add(Me.Auswahl_Solartyp)
        Me.Frame_Solar.Controls.Add(Me.Text_Solar_Anzahl)
        Me.Frame_Solar.Controls.Add(Me.Label_Solar_Anzahl)
        Me.Frame_Solar.Controls.Add(Me.Label52)
        Me.Frame_Solar.Controls.Add(Me.Label51)
        Me.Frame_Solar.Controls.Add(Me.Text_Solar_Einstrahlk_IAM_50)
        Me.Frame_Solar.Controls.Add(Me.Label_Solar_Einstrahlk_IAM_50)
        Me.Frame_Solar.Controls.Add(Me.Text_Solar_Waermekapazitaet)
        Me.Frame_Solar.Controls.Add(Me.Einheit_Erzeugung_Detail_2_Waermekapazitaet)
        Me.Frame_Solar.Controls.Add(Me.Label_Solar_Waermekapazitaet)
        Me.Frame_Solar.Controls.Add(Me.Text_Solar_Koeffizient_k2)
        Me.Frame_Solar.Controls.Add(Me.Einheit_Erzeugung_Detail_2_Koeffizient_k2)
        Me.Frame_Solar.Controls.Add(Me.Label_Solar_Koeffizient_k2)
        Me.Frame_Solar.Controls.Add(Me.Text_Solar_Koeffizient_k1)
        Me.Frame_Solar.Controls.Add(Me.Einheit_Erzeugung_Detail_2_Koeffizient_k1)
        Me.Frame_Solar.Controls.Add(Me.Label_Solar_Koeffizient_k1)
        Me.Frame_Solar.Controls.Add(Me.Text_Solar_Konversionsfaktor)
        Me.Frame_Solar.Controls.Add(Me.Label_Solar_Konversionsfaktor)
        Me.Frame_Solar.Controls.Add(Me.Text_Solar_Kollektorflaeche)
        Me.Frame_Solar.Controls.Add(Me.Einheit_Erzeugung_Detail_2_Kollektorflaeche)
        Me.Frame_Solar.Controls.Add(Me.Label_Solar_Kollektorflaeche)
        Me.Frame_Solar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance4.FontData.BoldAsString = "True"
        Appearance4.FontData.SizeInPoints = 9.0!
        Me.Frame_Solar.HeaderAppearance = Appearance4
        Me.Frame_Solar.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeftCorner
        Me.Frame_Solar.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Solar.Name = "Frame_Solar"
        Me.Frame_Solar.Size = New System.Drawing.Size(412, 380)
        Me.Frame_Solar.TabIndex = 0
        Me.Frame_Solar.Text = "x"
        Me.Frame_Solar.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_Solartyp
        '
        Me.Auswahl_Solartyp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Solartyp.DropDownHeight = 250
        Me.Auswahl_Solartyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Solartyp.Enabled = False
        Me.Auswahl_Solartyp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Solartyp.IntegralHeight = False
        Me.Auswahl_Solartyp.Location = New System.Drawing.Point(26, 29)
        Me.Auswahl_Solartyp.Name = "Auswahl_Solartyp"
        Me.Auswahl_Solartyp.Size = New System.Drawing.Size(362, 21)
        Me.Auswahl_Solartyp.TabIndex = 0
        '
        'Text_Solar_Anzahl
        '
        Me.Text_Solar_Anzahl.Location = New System.Drawing.Point(300, 56)
        Me.Text_Solar_Anzahl.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Solar_Anzahl.Name = "Text_Solar_Anzahl"
        Me.Text_Solar_Anzahl.Size = New System.Drawing.Size(88, 20)
        Me.Text_Solar_Anzahl.TabIndex = 1
        Me.Text_Solar_Anzahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Solar_Anzahl.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Solar_Anzahl
        '
        Me.Label_Solar_Anzahl.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Anzahl.Location = New System.Drawing.Point(23, 59)
        Me.Label_Solar_Anzahl.Name = "Label_Solar_Anzahl"
        Me.Label_Solar_Anzahl.Size = New System.Drawing.Size(216, 16)
        Me.Label_Solar_Anzahl.TabIndex = 204
        Me.Label_Solar_Anzahl.Text = "Anzahl der Kollektoren"
        Me.Label_Solar_Anzahl.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Location = New System.Drawing.Point(249, 217)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(16, 13)
        Me.Label52.TabIndex = 194
        Me.Label52.Text = "[-]"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Location = New System.Drawing.Point(249, 113)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(16, 13)
        Me.Label51.TabIndex = 193
        Me.Label51.Text = "[-]"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Solar_Einstrahlk_IAM_50
        '
        Me.Text_Solar_Einstrahlk_IAM_50.DecimalPlaces = 2
        Me.Text_Solar_Einstrahlk_IAM_50.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_Solar_Einstrahlk_IAM_50.Location = New System.Drawing.Point(300, 213)
        Me.Text_Solar_Einstrahlk_IAM_50.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Solar_Einstrahlk_IAM_50.Name = "Text_Solar_Einstrahlk_IAM_50"
        Me.Text_Solar_Einstrahlk_IAM_50.Size = New System.Drawing.Size(88, 20)
        Me.Text_Solar_Einstrahlk_IAM_50.TabIndex = 7
        Me.Text_Solar_Einstrahlk_IAM_50.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Solar_Einstrahlk_IAM_50
        '
        Me.Label_Solar_Einstrahlk_IAM_50.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Einstrahlk_IAM_50.Location = New System.Drawing.Point(23, 213)
        Me.Label_Solar_Einstrahlk_IAM_50.Name = "Label_Solar_Einstrahlk_IAM_50"
        Me.Label_Solar_Einstrahlk_IAM_50.Size = New System.Drawing.Size(237, 16)
        Me.Label_Solar_Einstrahlk_IAM_50.TabIndex = 192
        Me.Label_Solar_Einstrahlk_IAM_50.Text = "Einstrahlwinkelkorrektur, IAM(50°)"
        Me.Label_Solar_Einstrahlk_IAM_50.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Solar_Waermekapazitaet
        '
        Me.Text_Solar_Waermekapazitaet.DecimalPlaces = 3
        Me.Text_Solar_Waermekapazitaet.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_Solar_Waermekapazitaet.Location = New System.Drawing.Point(300, 187)
        Me.Text_Solar_Waermekapazitaet.Name = "Text_Solar_Waermekapazitaet"
        Me.Text_Solar_Waermekapazitaet.Size = New System.Drawing.Size(88, 20)
        Me.Text_Solar_Waermekapazitaet.TabIndex = 6
        Me.Text_Solar_Waermekapazitaet.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Einheit_Erzeugung_Detail_2_Waermekapazitaet
        '
        Me.Einheit_Erzeugung_Detail_2_Waermekapazitaet.AutoSize = True
        Me.Einheit_Erzeugung_Detail_2_Waermekapazitaet.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Erzeugung_Detail_2_Waermekapazitaet.Location = New System.Drawing.Point(249, 191)
        Me.Einheit_Erzeugung_Detail_2_Waermekapazitaet.Name = "Einheit_Erzeugung_Detail_2_Waermekapazitaet"
        Me.Einheit_Erzeugung_Detail_2_Waermekapazitaet.Size = New System.Drawing.Size(47, 13)
        Me.Einheit_Erzeugung_Detail_2_Waermekapazitaet.TabIndex = 190
        Me.Einheit_Erzeugung_Detail_2_Waermekapazitaet.Text = "[kJ/m²K]"
        Me.Einheit_Erzeugung_Detail_2_Waermekapazitaet.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Solar_Waermekapazitaet
        '
        Me.Label_Solar_Waermekapazitaet.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Waermekapazitaet.Location = New System.Drawing.Point(23, 187)
        Me.Label_Solar_Waermekapazitaet.Name = "Label_Solar_Waermekapazitaet"
        Me.Label_Solar_Waermekapazitaet.Size = New System.Drawing.Size(237, 16)
        Me.Label_Solar_Waermekapazitaet.TabIndex = 191
        Me.Label_Solar_Waermekapazitaet.Text = "effektive Wärmekapazität"
        Me.Label_Solar_Waermekapazitaet.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Solar_Koeffizient_k2
        '
        Me.Text_Solar_Koeffizient_k2.DecimalPlaces = 3
        Me.Text_Solar_Koeffizient_k2.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_Solar_Koeffizient_k2.Location = New System.Drawing.Point(300, 161)
        Me.Text_Solar_Koeffizient_k2.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Solar_Koeffizient_k2.Name = "Text_Solar_Koeffizient_k2"
        Me.Text_Solar_Koeffizient_k2.Size = New System.Drawing.Size(88, 20)
        Me.Text_Solar_Koeffizient_k2.TabIndex = 5
        Me.Text_Solar_Koeffizient_k2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Einheit_Erzeugung_Detail_2_Koeffizient_k2
        '
        Me.Einheit_Erzeugung_Detail_2_Koeffizient_k2.AutoSize = True
        Me.Einheit_Erzeugung_Detail_2_Koeffizient_k2.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Erzeugung_Detail_2_Koeffizient_k2.Location = New System.Drawing.Point(249, 165)
        Me.Einheit_Erzeugung_Detail_2_Koeffizient_k2.Name = "Einheit_Erzeugung_Detail_2_Koeffizient_k2"
        Me.Einheit_Erzeugung_Detail_2_Koeffizient_k2.Size = New System.Drawing.Size(47, 13)
        Me.Einheit_Erzeugung_Detail_2_Koeffizient_k2.TabIndex = 188
        Me.Einheit_Erzeugung_Detail_2_Koeffizient_k2.Text = "[W/m²K]"
        Me.Einheit_Erzeugung_Detail_2_Koeffizient_k2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Solar_Koeffizient_k2
        '
        Me.Label_Solar_Koeffizient_k2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Koeffizient_k2.Location = New System.Drawing.Point(23, 161)
        Me.Label_Solar_Koeffizient_k2.Name = "Label_Solar_Koeffizient_k2"
        Me.Label_Solar_Koeffizient_k2.Size = New System.Drawing.Size(237, 16)
        Me.Label_Solar_Koeffizient_k2.TabIndex = 189
        Me.Label_Solar_Koeffizient_k2.Text = "Wärmedurchgangskoeffizient k2"
        Me.Label_Solar_Koeffizient_k2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Solar_Koeffizient_k1
        '
        Me.Text_Solar_Koeffizient_k1.DecimalPlaces = 3
        Me.Text_Solar_Koeffizient_k1.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_Solar_Koeffizient_k1.Location = New System.Drawing.Point(300, 135)
        Me.Text_Solar_Koeffizient_k1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Solar_Koeffizient_k1.Name = "Text_Solar_Koeffizient_k1"
        Me.Text_Solar_Koeffizient_k1.Size = New System.Drawing.Size(88, 20)
        Me.Text_Solar_Koeffizient_k1.TabIndex = 4
        Me.Text_Solar_Koeffizient_k1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Einheit_Erzeugung_Detail_2_Koeffizient_k1
        '
        Me.Einheit_Erzeugung_Detail_2_Koeffizient_k1.AutoSize = True
        Me.Einheit_Erzeugung_Detail_2_Koeffizient_k1.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Erzeugung_Detail_2_Koeffizient_k1.Location = New System.Drawing.Point(249, 139)
        Me.Einheit_Erzeugung_Detail_2_Koeffizient_k1.Name = "Einheit_Erzeugung_Detail_2_Koeffizient_k1"
        Me.Einheit_Erzeugung_Detail_2_Koeffizient_k1.Size = New System.Drawing.Size(47, 13)
        Me.Einheit_Erzeugung_Detail_2_Koeffizient_k1.TabIndex = 186
        Me.Einheit_Erzeugung_Detail_2_Koeffizient_k1.Text = "[W/m²K]"
        Me.Einheit_Erzeugung_Detail_2_Koeffizient_k1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Solar_Koeffizient_k1
        '
        Me.Label_Solar_Koeffizient_k1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Koeffizient_k1.Location = New System.Drawing.Point(23, 135)
        Me.Label_Solar_Koeffizient_k1.Name = "Label_Solar_Koeffizient_k1"
        Me.Label_Solar_Koeffizient_k1.Size = New System.Drawing.Size(237, 16)
        Me.Label_Solar_Koeffizient_k1.TabIndex = 187
        Me.Label_Solar_Koeffizient_k1.Text = "Wärmedurchgangskoeffizient k1"
        Me.Label_Solar_Koeffizient_k1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Solar_Konversionsfaktor
        '
        Me.Text_Solar_Konversionsfaktor.DecimalPlaces = 2
        Me.Text_Solar_Konversionsfaktor.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_Solar_Konversionsfaktor.Location = New System.Drawing.Point(300, 109)
        Me.Text_Solar_Konversionsfaktor.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Solar_Konversionsfaktor.Name = "Text_Solar_Konversionsfaktor"
        Me.Text_Solar_Konversionsfaktor.Size = New System.Drawing.Size(88, 20)
        Me.Text_Solar_Konversionsfaktor.TabIndex = 3
        Me.Text_Solar_Konversionsfaktor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Solar_Konversionsfaktor
        '
        Me.Label_Solar_Konversionsfaktor.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Konversionsfaktor.Location = New System.Drawing.Point(23, 109)
        Me.Label_Solar_Konversionsfaktor.Name = "Label_Solar_Konversionsfaktor"
        Me.Label_Solar_Konversionsfaktor.Size = New System.Drawing.Size(237, 16)
        Me.Label_Solar_Konversionsfaktor.TabIndex = 185
        Me.Label_Solar_Konversionsfaktor.Text = "Konversionsfaktor"
        Me.Label_Solar_Konversionsfaktor.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Solar_Kollektorflaeche
        '
        Me.Text_Solar_Kollektorflaeche.DecimalPlaces = 2
        Me.Text_Solar_Kollektorflaeche.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.Text_Solar_Kollektorflaeche.Location = New System.Drawing.Point(300, 83)
        Me.Text_Solar_Kollektorflaeche.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Solar_Kollektorflaeche.Name = "Text_Solar_Kollektorflaeche"
        Me.Text_Solar_Kollektorflaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Solar_Kollektorflaeche.TabIndex = 2
        Me.Text_Solar_Kollektorflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Einheit_Erzeugung_Detail_2_Kollektorflaeche
        '
        Me.Einheit_Erzeugung_Detail_2_Kollektorflaeche.AutoSize = True
        Me.Einheit_Erzeugung_Detail_2_Kollektorflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Erzeugung_Detail_2_Kollektorflaeche.Location = New System.Drawing.Point(249, 87)
        Me.Einheit_Erzeugung_Detail_2_Kollektorflaeche.Name = "Einheit_Erzeugung_Detail_2_Kollektorflaeche"
        Me.Einheit_Erzeugung_Detail_2_Kollektorflaeche.Size = New System.Drawing.Size(24, 13)
        Me.Einheit_Erzeugung_Detail_2_Kollektorflaeche.TabIndex = 181
        Me.Einheit_Erzeugung_Detail_2_Kollektorflaeche.Text = "[m²]"
        Me.Einheit_Erzeugung_Detail_2_Kollektorflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Solar_Kollektorflaeche
        '
        Me.Label_Solar_Kollektorflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Kollektorflaeche.Location = New System.Drawing.Point(23, 83)
        Me.Label_Solar_Kollektorflaeche.Name = "Label_Solar_Kollektorflaeche"
        Me.Label_Solar_Kollektorflaeche.Size = New System.Drawing.Size(237, 16)
        Me.Label_Solar_Kollektorflaeche.TabIndex = 182
        Me.Label_Solar_Kollektorflaeche.Text = "Kollektorfläche"
        Me.Label_Solar_Kollektorflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Frame_WE_Speicher)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(412, 380)
        '
        'Frame_WE_Speicher
        '
        Me.Frame_WE_Speicher.Controls.Add(Me.Auswahl_WE_Speicher)
        Me.Frame_WE_Speicher.Controls.Add(Me.Text_WE_Speicher_Nennleistungsaufnahme_Pumpe)
        Me.Frame_WE_Speicher.Controls.Add(Me.Label11)
        Me.Frame_WE_Speicher.Controls.Add(Me.Label_WE_Speicher_Nennleistungsaufnahme_Pumpe)
        Me.Frame_WE_Speicher.Controls.Add(Me.Auswahl_WE_Speichertyp)
        Me.Frame_WE_Speicher.Controls.Add(Me.Text_WE_Speicher_Speicherinhalt_Solar)
        Me.Frame_WE_Speicher.Controls.Add(Me.Label20)
        Me.Frame_WE_Speicher.Controls.Add(Me.Label_WE_Speicher_Speicherinhalt_Solar)
        Me.Frame_WE_Speicher.Controls.Add(Me.Text_WE_Speicher_Speicherinhalt)
        Me.Frame_WE_Speicher.Controls.Add(Me.Label25)
        Me.Frame_WE_Speicher.Controls.Add(Me.Label_WE_Speicher_Speicherinhalt)
        Me.Frame_WE_Speicher.Controls.Add(Me.Text_WE_Speicher_Bereitschafts_Waermeverlust)
        Me.Frame_WE_Speicher.Controls.Add(Me.Label28)
        Me.Frame_WE_Speicher.Controls.Add(Me.Label_WE_Speicher_Bereitschafts_Waermeverlust)
        Me.Frame_WE_Speicher.Dock = System.Windows.Forms.DockStyle.Fill
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.SizeInPoints = 9.0!
        Me.Frame_WE_Speicher.HeaderAppearance = Appearance5
        Me.Frame_WE_Speicher.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeftCorner
        Me.Frame_WE_Speicher.Location = New System.Drawing.Point(0, 0)
        Me.Frame_WE_Speicher.Name = "Frame_WE_Speicher"
        Me.Frame_WE_Speicher.Size = New System.Drawing.Size(412, 380)
        Me.Frame_WE_Speicher.TabIndex = 0
        Me.Frame_WE_Speicher.Text = "Externer Speicher"
        Me.Frame_WE_Speicher.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_WE_Speicher
        '
        Me.Auswahl_WE_Speicher.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_WE_Speicher.DropDownHeight = 250
        Me.Auswahl_WE_Speicher.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_WE_Speicher.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_WE_Speicher.IntegralHeight = False
        Me.Auswahl_WE_Speicher.Location = New System.Drawing.Point(26, 29)
        Me.Auswahl_WE_Speicher.Name = "Auswahl_WE_Speicher"
        Me.Auswahl_WE_Speicher.Size = New System.Drawing.Size(362, 21)
        Me.Auswahl_WE_Speicher.TabIndex = 0
        '
        'Text_WE_Speicher_Nennleistungsaufnahme_Pumpe
        '
        Me.Text_WE_Speicher_Nennleistungsaufnahme_Pumpe.DecimalPlaces = 2
        Me.Text_WE_Speicher_Nennleistungsaufnahme_Pumpe.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_WE_Speicher_Nennleistungsaufnahme_Pumpe.Location = New System.Drawing.Point(300, 161)
        Me.Text_WE_Speicher_Nennleistungsaufnahme_Pumpe.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_WE_Speicher_Nennleistungsaufnahme_Pumpe.Name = "Text_WE_Speicher_Nennleistungsaufnahme_Pumpe"
        Me.Text_WE_Speicher_Nennleistungsaufnahme_Pumpe.Size = New System.Drawing.Size(88, 20)
        Me.Text_WE_Speicher_Nennleistungsaufnahme_Pumpe.TabIndex = 5
        Me.Text_WE_Speicher_Nennleistungsaufnahme_Pumpe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(241, 165)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 13)
        Me.Label11.TabIndex = 166
        Me.Label11.Text = "[W]"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_WE_Speicher_Nennleistungsaufnahme_Pumpe
        '
        Me.Label_WE_Speicher_Nennleistungsaufnahme_Pumpe.BackColor = System.Drawing.Color.Transparent
        Me.Label_WE_Speicher_Nennleistungsaufnahme_Pumpe.Location = New System.Drawing.Point(23, 161)
        Me.Label_WE_Speicher_Nennleistungsaufnahme_Pumpe.Name = "Label_WE_Speicher_Nennleistungsaufnahme_Pumpe"
        Me.Label_WE_Speicher_Nennleistungsaufnahme_Pumpe.Size = New System.Drawing.Size(216, 16)
        Me.Label_WE_Speicher_Nennleistungsaufnahme_Pumpe.TabIndex = 167
        Me.Label_WE_Speicher_Nennleistungsaufnahme_Pumpe.Text = "Nennleistungsaufnahme Pumpe"
        Me.Label_WE_Speicher_Nennleistungsaufnahme_Pumpe.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_WE_Speichertyp
        '
        Me.Auswahl_WE_Speichertyp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_WE_Speichertyp.DropDownHeight = 250
        Me.Auswahl_WE_Speichertyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_WE_Speichertyp.Enabled = False
        Me.Auswahl_WE_Speichertyp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_WE_Speichertyp.IntegralHeight = False
        Me.Auswahl_WE_Speichertyp.Location = New System.Drawing.Point(26, 56)
        Me.Auswahl_WE_Speichertyp.Name = "Auswahl_WE_Speichertyp"
        Me.Auswahl_WE_Speichertyp.Size = New System.Drawing.Size(362, 21)
        Me.Auswahl_WE_Speichertyp.TabIndex = 1
        '
        'Text_WE_Speicher_Speicherinhalt_Solar
        '
        Me.Text_WE_Speicher_Speicherinhalt_Solar.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_WE_Speicher_Speicherinhalt_Solar.Location = New System.Drawing.Point(300, 135)
        Me.Text_WE_Speicher_Speicherinhalt_Solar.Maximum = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.Text_WE_Speicher_Speicherinhalt_Solar.Name = "Text_WE_Speicher_Speicherinhalt_Solar"
        Me.Text_WE_Speicher_Speicherinhalt_Solar.Size = New System.Drawing.Size(88, 20)
        Me.Text_WE_Speicher_Speicherinhalt_Solar.TabIndex = 4
        Me.Text_WE_Speicher_Speicherinhalt_Solar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(241, 139)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(21, 13)
        Me.Label20.TabIndex = 134
        Me.Label20.Text = "[ l ]"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_WE_Speicher_Speicherinhalt_Solar
        '
        Me.Label_WE_Speicher_Speicherinhalt_Solar.BackColor = System.Drawing.Color.Transparent
        Me.Label_WE_Speicher_Speicherinhalt_Solar.Location = New System.Drawing.Point(23, 135)
        Me.Label_WE_Speicher_Speicherinhalt_Solar.Name = "Label_WE_Speicher_Speicherinhalt_Solar"
        Me.Label_WE_Speicher_Speicherinhalt_Solar.Size = New System.Drawing.Size(216, 16)
        Me.Label_WE_Speicher_Speicherinhalt_Solar.TabIndex = 135
        Me.Label_WE_Speicher_Speicherinhalt_Solar.Text = "Speicherinhalt (Solar)"
        Me.Label_WE_Speicher_Speicherinhalt_Solar.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_WE_Speicher_Speicherinhalt
        '
        Me.Text_WE_Speicher_Speicherinhalt.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_WE_Speicher_Speicherinhalt.Location = New System.Drawing.Point(300, 109)
        Me.Text_WE_Speicher_Speicherinhalt.Maximum = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.Text_WE_Speicher_Speicherinhalt.Name = "Text_WE_Speicher_Speicherinhalt"
        Me.Text_WE_Speicher_Speicherinhalt.Size = New System.Drawing.Size(88, 20)
        Me.Text_WE_Speicher_Speicherinhalt.TabIndex = 3
        Me.Text_WE_Speicher_Speicherinhalt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(241, 113)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(21, 13)
        Me.Label25.TabIndex = 131
        Me.Label25.Text = "[ l ]"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_WE_Speicher_Speicherinhalt
        '
        Me.Label_WE_Speicher_Speicherinhalt.BackColor = System.Drawing.Color.Transparent
        Me.Label_WE_Speicher_Speicherinhalt.Location = New System.Drawing.Point(23, 109)
        Me.Label_WE_Speicher_Speicherinhalt.Name = "Label_WE_Speicher_Speicherinhalt"
        Me.Label_WE_Speicher_Speicherinhalt.Size = New System.Drawing.Size(216, 16)
        Me.Label_WE_Speicher_Speicherinhalt.TabIndex = 132
        Me.Label_WE_Speicher_Speicherinhalt.Text = "Speicherinhalt"
        Me.Label_WE_Speicher_Speicherinhalt.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_WE_Speicher_Bereitschafts_Waermeverlust
        '
        Me.Text_WE_Speicher_Bereitschafts_Waermeverlust.DecimalPlaces = 2
        Me.Text_WE_Speicher_Bereitschafts_Waermeverlust.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.Text_WE_Speicher_Bereitschafts_Waermeverlust.Location = New System.Drawing.Point(300, 83)
        Me.Text_WE_Speicher_Bereitschafts_Waermeverlust.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_WE_Speicher_Bereitschafts_Waermeverlust.Name = "Text_WE_Speicher_Bereitschafts_Waermeverlust"
        Me.Text_WE_Speicher_Bereitschafts_Waermeverlust.Size = New System.Drawing.Size(88, 20)
        Me.Text_WE_Speicher_Bereitschafts_Waermeverlust.TabIndex = 2
        Me.Text_WE_Speicher_Bereitschafts_Waermeverlust.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(241, 87)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(47, 13)
        Me.Label28.TabIndex = 128
        Me.Label28.Text = "[kWh/d]"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_WE_Speicher_Bereitschafts_Waermeverlust
        '
        Me.Label_WE_Speicher_Bereitschafts_Waermeverlust.BackColor = System.Drawing.Color.Transparent
        Me.Label_WE_Speicher_Bereitschafts_Waermeverlust.Location = New System.Drawing.Point(23, 83)
        Me.Label_WE_Speicher_Bereitschafts_Waermeverlust.Name = "Label_WE_Speicher_Bereitschafts_Waermeverlust"
        Me.Label_WE_Speicher_Bereitschafts_Waermeverlust.Size = New System.Drawing.Size(216, 16)
        Me.Label_WE_Speicher_Bereitschafts_Waermeverlust.TabIndex = 129
        Me.Label_WE_Speicher_Bereitschafts_Waermeverlust.Text = "Bereitschafts-Wärmeverlust"
        Me.Label_WE_Speicher_Bereitschafts_Waermeverlust.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Frame_Lueftung)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(412, 380)
        '
        'Frame_Lueftung
        '
        Me.Frame_Lueftung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Lueftung.Controls.Add(Me.Label24)
        Me.Frame_Lueftung.Controls.Add(Me.Check_Lueftung_Frostbetrieb_beruecksichtigt)
        Me.Frame_Lueftung.Controls.Add(Me.Auswahl_Lueftung_Versorgung)
        Me.Frame_Lueftung.Controls.Add(Me.Label_Lueftung_Versorgung)
        Me.Frame_Lueftung.Controls.Add(Me.Auswahl_Lueftung_Ventilator)
        Me.Frame_Lueftung.Controls.Add(Me.Label40)
        Me.Frame_Lueftung.Controls.Add(Me.Text_Lueftung_Waermebereitstellungsgrad)
        Me.Frame_Lueftung.Controls.Add(Me.Label16)
        Me.Frame_Lueftung.Controls.Add(Me.Label26)
        Me.Frame_Lueftung.Controls.Add(Me.Text_Lueftung_Korrekturfaktor_Laufzeit_Ventilator)
        Me.Frame_Lueftung.Controls.Add(Me.Label34)
        Me.Frame_Lueftung.Controls.Add(Me.Label35)
        Me.Frame_Lueftung.Controls.Add(Me.Text_Lueftung_Volumenbezogene_Ventilatorleistung)
        Me.Frame_Lueftung.Controls.Add(Me.Label36)
        Me.Frame_Lueftung.Controls.Add(Me.Label39)
        Me.Frame_Lueftung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.FontData.SizeInPoints = 9.0!
        Me.Frame_Lueftung.HeaderAppearance = Appearance6
        Me.Frame_Lueftung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeftCorner
        Me.Frame_Lueftung.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Lueftung.Name = "Frame_Lueftung"
        Me.Frame_Lueftung.Size = New System.Drawing.Size(412, 380)
        Me.Frame_Lueftung.TabIndex = 0
        Me.Frame_Lueftung.Text = "x"
        Me.Frame_Lueftung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(23, 163)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(257, 33)
        Me.Label24.TabIndex = 211
        Me.Label24.Text = "Gehäuseverluste, Frostbetrieb und Volumenbilanz bereits im Wärmebereitstellungsgr" & _
            "ad berücksichtigt."
        '
        'Check_Lueftung_Frostbetrieb_beruecksichtigt
        '
        Me.Check_Lueftung_Frostbetrieb_beruecksichtigt.AutoSize = True
        Me.Check_Lueftung_Frostbetrieb_beruecksichtigt.BackColor = System.Drawing.Color.Transparent
        Me.Check_Lueftung_Frostbetrieb_beruecksichtigt.Location = New System.Drawing.Point(302, 168)
        Me.Check_Lueftung_Frostbetrieb_beruecksichtigt.Name = "Check_Lueftung_Frostbetrieb_beruecksichtigt"
        Me.Check_Lueftung_Frostbetrieb_beruecksichtigt.Size = New System.Drawing.Size(15, 14)
        Me.Check_Lueftung_Frostbetrieb_beruecksichtigt.TabIndex = 5
        Me.Check_Lueftung_Frostbetrieb_beruecksichtigt.UseVisualStyleBackColor = False
        '
        'Auswahl_Lueftung_Versorgung
        '
        Me.Auswahl_Lueftung_Versorgung.DropDownHeight = 250
        Me.Auswahl_Lueftung_Versorgung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Lueftung_Versorgung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Lueftung_Versorgung.IntegralHeight = False
        Me.Auswahl_Lueftung_Versorgung.Location = New System.Drawing.Point(300, 29)
        Me.Auswahl_Lueftung_Versorgung.Name = "Auswahl_Lueftung_Versorgung"
        Me.Auswahl_Lueftung_Versorgung.Size = New System.Drawing.Size(87, 21)
        Me.Auswahl_Lueftung_Versorgung.TabIndex = 0
        '
        'Label_Lueftung_Versorgung
        '
        Me.Label_Lueftung_Versorgung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung_Versorgung.Location = New System.Drawing.Point(23, 30)
        Me.Label_Lueftung_Versorgung.Name = "Label_Lueftung_Versorgung"
        Me.Label_Lueftung_Versorgung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftung_Versorgung.TabIndex = 209
        Me.Label_Lueftung_Versorgung.Text = "Versorgung"
        Me.Label_Lueftung_Versorgung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Lueftung_Ventilator
        '
        Me.Auswahl_Lueftung_Ventilator.DropDownHeight = 250
        Me.Auswahl_Lueftung_Ventilator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Lueftung_Ventilator.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Lueftung_Ventilator.IntegralHeight = False
        Me.Auswahl_Lueftung_Ventilator.Location = New System.Drawing.Point(300, 82)
        Me.Auswahl_Lueftung_Ventilator.Name = "Auswahl_Lueftung_Ventilator"
        Me.Auswahl_Lueftung_Ventilator.Size = New System.Drawing.Size(87, 21)
        Me.Auswahl_Lueftung_Ventilator.TabIndex = 2
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Location = New System.Drawing.Point(249, 58)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(16, 13)
        Me.Label40.TabIndex = 1
        Me.Label40.Text = "[-]"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Lueftung_Waermebereitstellungsgrad
        '
        Me.Text_Lueftung_Waermebereitstellungsgrad.DecimalPlaces = 3
        Me.Text_Lueftung_Waermebereitstellungsgrad.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Lueftung_Waermebereitstellungsgrad.Location = New System.Drawing.Point(300, 56)
        Me.Text_Lueftung_Waermebereitstellungsgrad.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Lueftung_Waermebereitstellungsgrad.Minimum = New Decimal(New Integer() {6, 0, 0, 65536})
        Me.Text_Lueftung_Waermebereitstellungsgrad.Name = "Text_Lueftung_Waermebereitstellungsgrad"
        Me.Text_Lueftung_Waermebereitstellungsgrad.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Waermebereitstellungsgrad.TabIndex = 1
        Me.Text_Lueftung_Waermebereitstellungsgrad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Lueftung_Waermebereitstellungsgrad.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(23, 59)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(216, 16)
        Me.Label16.TabIndex = 204
        Me.Label16.Text = "Wärmebereitstellungsgrad"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(249, 113)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(46, 13)
        Me.Label26.TabIndex = 193
        Me.Label26.Text = "[W/m³h]"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Lueftung_Korrekturfaktor_Laufzeit_Ventilator
        '
        Me.Text_Lueftung_Korrekturfaktor_Laufzeit_Ventilator.DecimalPlaces = 2
        Me.Text_Lueftung_Korrekturfaktor_Laufzeit_Ventilator.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Lueftung_Korrekturfaktor_Laufzeit_Ventilator.Location = New System.Drawing.Point(300, 135)
        Me.Text_Lueftung_Korrekturfaktor_Laufzeit_Ventilator.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Lueftung_Korrekturfaktor_Laufzeit_Ventilator.Name = "Text_Lueftung_Korrekturfaktor_Laufzeit_Ventilator"
        Me.Text_Lueftung_Korrekturfaktor_Laufzeit_Ventilator.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Korrekturfaktor_Laufzeit_Ventilator.TabIndex = 4
        Me.Text_Lueftung_Korrekturfaktor_Laufzeit_Ventilator.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Location = New System.Drawing.Point(249, 139)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(16, 13)
        Me.Label34.TabIndex = 186
        Me.Label34.Text = "[-]"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(23, 135)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(237, 16)
        Me.Label35.TabIndex = 187
        Me.Label35.Text = "Korrekturfaktor für Laufzeit der Ventilatoren"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Lueftung_Volumenbezogene_Ventilatorleistung
        '
        Me.Text_Lueftung_Volumenbezogene_Ventilatorleistung.DecimalPlaces = 2
        Me.Text_Lueftung_Volumenbezogene_Ventilatorleistung.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Lueftung_Volumenbezogene_Ventilatorleistung.Location = New System.Drawing.Point(300, 109)
        Me.Text_Lueftung_Volumenbezogene_Ventilatorleistung.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Lueftung_Volumenbezogene_Ventilatorleistung.Name = "Text_Lueftung_Volumenbezogene_Ventilatorleistung"
        Me.Text_Lueftung_Volumenbezogene_Ventilatorleistung.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftung_Volumenbezogene_Ventilatorleistung.TabIndex = 3
        Me.Text_Lueftung_Volumenbezogene_Ventilatorleistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Location = New System.Drawing.Point(23, 109)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(237, 16)
        Me.Label36.TabIndex = 185
        Me.Label36.Text = "Volumenbezogene Ventilatorleistung"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Location = New System.Drawing.Point(23, 83)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(237, 16)
        Me.Label39.TabIndex = 182
        Me.Label39.Text = "Ventilator"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Frame_Dateistruktur
        '
        Me.Frame_Dateistruktur.Controls.Add(Me.TreeView_Detail)
        Me.Frame_Dateistruktur.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Dateistruktur.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeftCorner
        Me.Frame_Dateistruktur.Location = New System.Drawing.Point(5, 5)
        Me.Frame_Dateistruktur.Name = "Frame_Dateistruktur"
        Me.Frame_Dateistruktur.Size = New System.Drawing.Size(450, 462)
        Me.Frame_Dateistruktur.TabIndex = 1
        Me.Frame_Dateistruktur.Text = "Dateistruktur"
        Me.Frame_Dateistruktur.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'TreeView_Detail
        '
        Me.TreeView_Detail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView_Detail.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView_Detail.ItemHeight = 30
        Me.TreeView_Detail.Location = New System.Drawing.Point(3, 21)
        Me.TreeView_Detail.Name = "TreeView_Detail"
        Me.TreeView_Detail.Size = New System.Drawing.Size(444, 438)
        Me.TreeView_Detail.TabIndex = 135
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Frame_Dateistruktur)
        Me.SplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(5)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.UltraTabControl_Uebergabe)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button_OK)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button_Abbrechen)
        Me.SplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(7)
        Me.SplitContainer1.Size = New System.Drawing.Size(914, 472)
        Me.SplitContainer1.SplitterDistance = 460
        Me.SplitContainer1.TabIndex = 2
        '
        'UltraTabControl_Uebergabe
        '
        Me.UltraTabControl_Uebergabe.Controls.Add(Me.UltraTabSharedControlsPage13)
        Me.UltraTabControl_Uebergabe.Controls.Add(Me.UltraTabSharedControlsPage14)
        Me.UltraTabControl_Uebergabe.Controls.Add(Me.UltraTabSharedControlsPage15)
        Me.UltraTabControl_Uebergabe.Controls.Add(Me.UltraTabPageControl18)
        Me.UltraTabControl_Uebergabe.Controls.Add(Me.UltraTabPageControl20)
        Me.UltraTabControl_Uebergabe.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl_Uebergabe.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl_Uebergabe.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl_Uebergabe.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl_Uebergabe.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl_Uebergabe.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UltraTabControl_Uebergabe.Location = New System.Drawing.Point(7, 42)
        Me.UltraTabControl_Uebergabe.Name = "UltraTabControl_Uebergabe"
        Me.UltraTabControl_Uebergabe.SharedControlsPage = Me.UltraTabSharedControlsPage13
        Me.UltraTabControl_Uebergabe.Size = New System.Drawing.Size(436, 423)
        Me.UltraTabControl_Uebergabe.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio2005
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.UltraTabControl_Uebergabe.TabHeaderAreaAppearance = Appearance7
        Me.UltraTabControl_Uebergabe.TabIndex = 135
        Me.UltraTabControl_Uebergabe.TabPageMargins.Bottom = 10
        Me.UltraTabControl_Uebergabe.TabPageMargins.Left = 10
        Me.UltraTabControl_Uebergabe.TabPageMargins.Right = 10
        Me.UltraTabControl_Uebergabe.TabPageMargins.Top = 10
        UltraTab1.Key = "Allgemeines"
        UltraTab1.TabPage = Me.UltraTabPageControl18
        UltraTab1.Text = "Allgemeines"
        UltraTab2.Key = "Speicher"
        UltraTab2.TabPage = Me.UltraTabPageControl20
        UltraTab2.Text = "Speicher"
        UltraTab2.Visible = False
        UltraTab3.Key = "Waermeerzeuger"
        UltraTab3.TabPage = Me.UltraTabPageControl1
        UltraTab3.Text = "Wärmeerzeuger"
        UltraTab3.Visible = False
        UltraTab4.Key = "Waermepumpe"
        UltraTab4.TabPage = Me.UltraTabPageControl2
        UltraTab4.Text = "Wärmepumpe"
        UltraTab4.Visible = False
        UltraTab5.Key = "Solarkollektor"
        UltraTab5.TabPage = Me.UltraTabPageControl3
        UltraTab5.Text = "Solarkollektor"
        UltraTab5.Visible = False
        UltraTab6.Key = "WE_Speicher"
        UltraTab6.TabPage = Me.UltraTabPageControl4
        UltraTab6.Text = "Speicher"
        UltraTab6.Visible = False
        UltraTab7.Key = "Lüftung"
        UltraTab7.TabPage = Me.UltraTabPageControl5
        UltraTab7.Text = "Lüftung"
        UltraTab7.Visible = False
        Me.UltraTabControl_Uebergabe.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab7})
        Me.UltraTabControl_Uebergabe.TabStop = False
        Me.UltraTabControl_Uebergabe.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio2005
        '
        'UltraTabSharedControlsPage13
        '
        Me.UltraTabSharedControlsPage13.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage13.Name = "UltraTabSharedControlsPage13"
        Me.UltraTabSharedControlsPage13.Size = New System.Drawing.Size(412, 380)
        '
        'UltraTabSharedControlsPage14
        '
        Me.UltraTabSharedControlsPage14.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage14.Name = "UltraTabSharedControlsPage14"
        Me.UltraTabSharedControlsPage14.Size = New System.Drawing.Size(564, 265)
        '
        'UltraTabSharedControlsPage15
        '
        Me.UltraTabSharedControlsPage15.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage15.Name = "UltraTabSharedControlsPage15"
        Me.UltraTabSharedControlsPage15.Size = New System.Drawing.Size(564, 268)
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(333, 5)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 134
        Me.Button_OK.Text = "Übernehmen"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(217, 5)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 133
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.DecimalPlaces = 2
        Me.NumericUpDown3.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.NumericUpDown3.Location = New System.Drawing.Point(239, 51)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(88, 20)
        Me.NumericUpDown3.TabIndex = 134
        Me.NumericUpDown3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(180, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 137
        Me.Label5.Text = "[kWh/m²a]"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(23, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(216, 16)
        Me.Label6.TabIndex = 138
        Me.Label6.Text = "x"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.DecimalPlaces = 2
        Me.NumericUpDown4.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.NumericUpDown4.Location = New System.Drawing.Point(239, 25)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(88, 20)
        Me.NumericUpDown4.TabIndex = 133
        Me.NumericUpDown4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(180, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 135
        Me.Label7.Text = "[kWh/m²a]"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(23, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(216, 16)
        Me.Label8.TabIndex = 136
        Me.Label8.Text = "x"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Group_Auswahl
        '
        Me.Group_Auswahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Auswahl.Controls.Add(Me.Button_Auswahl_5)
        Me.Group_Auswahl.Controls.Add(Me.Button_Auswahl_4)
        Me.Group_Auswahl.Controls.Add(Me.Button_Auswahl_3)
        Me.Group_Auswahl.Controls.Add(Me.Button_Auswahl_2)
        Me.Group_Auswahl.Controls.Add(Me.Button_Auswahl_1)
        Me.Group_Auswahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_Auswahl.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeftCorner
        Me.Group_Auswahl.Location = New System.Drawing.Point(302, 131)
        Me.Group_Auswahl.Name = "Group_Auswahl"
        Me.Group_Auswahl.Size = New System.Drawing.Size(319, 215)
        Me.Group_Auswahl.TabIndex = 3
        Me.Group_Auswahl.Text = "Auswahl Datensatz - VDI 3805"
        Me.Group_Auswahl.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Button_Auswahl_5
        '
        Me.Button_Auswahl_5.BackColor = System.Drawing.Color.White
        Me.Button_Auswahl_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Auswahl_5.Image = My.Resources.Resources.Solteria
        Me.Button_Auswahl_5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Auswahl_5.Location = New System.Drawing.Point(9, 174)
        Me.Button_Auswahl_5.Name = "Button_Auswahl_5"
        Me.Button_Auswahl_5.Size = New System.Drawing.Size(300, 29)
        Me.Button_Auswahl_5.TabIndex = 138
        Me.Button_Auswahl_5.Text = "               Produktdaten - Lüftung"
        Me.Button_Auswahl_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Auswahl_5.UseVisualStyleBackColor = False
        '
        'Button_Auswahl_4
        '
        Me.Button_Auswahl_4.BackColor = System.Drawing.Color.White
        Me.Button_Auswahl_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Auswahl_4.Image = My.Resources.Resources.Solteria
        Me.Button_Auswahl_4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Auswahl_4.Location = New System.Drawing.Point(9, 139)
        Me.Button_Auswahl_4.Name = "Button_Auswahl_4"
        Me.Button_Auswahl_4.Size = New System.Drawing.Size(300, 29)
        Me.Button_Auswahl_4.TabIndex = 137
        Me.Button_Auswahl_4.Text = "               Produktdaten - Solaranlagen"
        Me.Button_Auswahl_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Auswahl_4.UseVisualStyleBackColor = False
        '
        'Button_Auswahl_3
        '
        Me.Button_Auswahl_3.BackColor = System.Drawing.Color.White
        Me.Button_Auswahl_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Auswahl_3.Image = My.Resources.Resources.Solteria
        Me.Button_Auswahl_3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Auswahl_3.Location = New System.Drawing.Point(9, 104)
        Me.Button_Auswahl_3.Name = "Button_Auswahl_3"
        Me.Button_Auswahl_3.Size = New System.Drawing.Size(300, 29)
        Me.Button_Auswahl_3.TabIndex = 136
        Me.Button_Auswahl_3.Text = "               Produktdaten - Wärmepumpen"
        Me.Button_Auswahl_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Auswahl_3.UseVisualStyleBackColor = False
        '
        'Button_Auswahl_2
        '
        Me.Button_Auswahl_2.BackColor = System.Drawing.Color.White
        Me.Button_Auswahl_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Auswahl_2.Image = My.Resources.Resources.Solteria
        Me.Button_Auswahl_2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Auswahl_2.Location = New System.Drawing.Point(9, 69)
        Me.Button_Auswahl_2.Name = "Button_Auswahl_2"
        Me.Button_Auswahl_2.Size = New System.Drawing.Size(300, 29)
        Me.Button_Auswahl_2.TabIndex = 135
        Me.Button_Auswahl_2.Text = "               Produktdaten - Wärmeerzeuger"
        Me.Button_Auswahl_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Auswahl_2.UseVisualStyleBackColor = False
        '
        'Button_Auswahl_1
        '
        Me.Button_Auswahl_1.BackColor = System.Drawing.Color.White
        Me.Button_Auswahl_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Auswahl_1.Image = My.Resources.Resources.Solteria
        Me.Button_Auswahl_1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Auswahl_1.Location = New System.Drawing.Point(9, 34)
        Me.Button_Auswahl_1.Name = "Button_Auswahl_1"
        Me.Button_Auswahl_1.Size = New System.Drawing.Size(300, 29)
        Me.Button_Auswahl_1.TabIndex = 134
        Me.Button_Auswahl_1.Text = "               Produktdaten - Speicher"
        Me.Button_Auswahl_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Auswahl_1.UseVisualStyleBackColor = False
        '
        'Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1
        '
        Me.Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.DecimalPlaces = 4
        Me.Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Enabled = False
        Me.Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Location = New System.Drawing.Point(366, 77)
        Me.Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Name = "Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1"
        Me.Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Size = New System.Drawing.Size(88, 20)
        Me.Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.TabIndex = 2
        Me.Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(318, 79)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 13)
        Me.Label10.TabIndex = 178
        Me.Label10.Text = "[-]"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1
        '
        Me.Label_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Location = New System.Drawing.Point(41, 77)
        Me.Label_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Name = "Label_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1"
        Me.Label_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Size = New System.Drawing.Size(216, 16)
        Me.Label_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.TabIndex = 179
        Me.Label_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Text = "Bereitschaftswärmeverlust bei 70°C"
        Me.Label_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Detailwert_Erzeuger_Teillastwirkungsgrad_1
        '
        Me.Text_Detailwert_Erzeuger_Teillastwirkungsgrad_1.DecimalPlaces = 4
        Me.Text_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Enabled = False
        Me.Text_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Location = New System.Drawing.Point(366, 51)
        Me.Text_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.Text_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Name = "Text_Detailwert_Erzeuger_Teillastwirkungsgrad_1"
        Me.Text_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Size = New System.Drawing.Size(88, 20)
        Me.Text_Detailwert_Erzeuger_Teillastwirkungsgrad_1.TabIndex = 1
        Me.Text_Detailwert_Erzeuger_Teillastwirkungsgrad_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(318, 53)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(16, 13)
        Me.Label23.TabIndex = 174
        Me.Label23.Text = "[-]"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Detailwert_Erzeuger_Teillastwirkungsgrad_1
        '
        Me.Label_Detailwert_Erzeuger_Teillastwirkungsgrad_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Location = New System.Drawing.Point(41, 51)
        Me.Label_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Name = "Label_Detailwert_Erzeuger_Teillastwirkungsgrad_1"
        Me.Label_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Size = New System.Drawing.Size(216, 16)
        Me.Label_Detailwert_Erzeuger_Teillastwirkungsgrad_1.TabIndex = 175
        Me.Label_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Text = "30% Teillast-Wirkungsgrad"
        Me.Label_Detailwert_Erzeuger_Teillastwirkungsgrad_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabControl_Erzeugung
        '
        Me.UltraTabControl_Erzeugung.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl_Erzeugung.Name = "UltraTabControl_Erzeugung"
        Me.UltraTabControl_Erzeugung.SharedControlsPage = Me.UltraTabSharedControlsPage10
        Me.UltraTabControl_Erzeugung.Size = New System.Drawing.Size(200, 100)
        Me.UltraTabControl_Erzeugung.TabIndex = 0
        Me.UltraTabControl_Erzeugung.TabPageMargins.Bottom = 10
        Me.UltraTabControl_Erzeugung.TabPageMargins.Left = 10
        Me.UltraTabControl_Erzeugung.TabPageMargins.Right = 10
        Me.UltraTabControl_Erzeugung.TabPageMargins.Top = 10
        '
        'UltraTabSharedControlsPage10
        '
        Me.UltraTabSharedControlsPage10.Location = New System.Drawing.Point(11, 30)
        Me.UltraTabSharedControlsPage10.Name = "UltraTabSharedControlsPage10"
        Me.UltraTabSharedControlsPage10.Size = New System.Drawing.Size(176, 57)
        '
        'Form_Anlage_4701_10_VDI_3805
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(914, 472)
        Me.Controls.Add(Me.Group_Auswahl)
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Anlage_4701_10_VDI_3805"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Datenimport VDI 3805"
        Me.UltraTabPageControl18.ResumeLayout(False)
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Allgemeines.ResumeLayout(False)
        Me.Frame_Allgemeines.PerformLayout()
        Me.UltraTabPageControl20.ResumeLayout(False)
        CType(Me.Frame_Speicher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Speicher.ResumeLayout(False)
        Me.Frame_Speicher.PerformLayout()
        CType(Me.Text_Speicher_Nennleistungsaufnahme_Pumpe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Speicher_Speicherinhalt_Solar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Speicher_Speicherinhalt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Speicher_Bereitschafts_Waermeverlust, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Frame_Waermeerzeuger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Waermeerzeuger.ResumeLayout(False)
        Me.Frame_Waermeerzeuger.PerformLayout()
        CType(Me.Text_Waermeerzeuger_Leistungsaufnahme_Trinkwasser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Waermeerzeuger_Leistungsaufnahme_Heizung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Waermeerzeuger_Vollastwirkungsgrad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Waermeerzeuger_Bereitschaftswaermeverlust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Waermeerzeuger_Teillastwirkungsgrad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Waermeerzeuger_Nennwaermeleistung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Frame_Waermepumpe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Waermepumpe.ResumeLayout(False)
        Me.Frame_Waermepumpe.PerformLayout()
        CType(Me.Text_Waermepumpe_Leistungszahl_A10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Waermepumpe_Leistungszahl_A2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Waermepumpe_Leistungszahl_A7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Waermepumpe_Waermequellenpumpe_Leistung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Waermepumpe_Heizkreispumpe_Leistung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Waermepumpe_Heizleistung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Waermepumpe_Leistungszahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Frame_Solar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Solar.ResumeLayout(False)
        Me.Frame_Solar.PerformLayout()
        CType(Me.Text_Solar_Anzahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Solar_Einstrahlk_IAM_50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Solar_Waermekapazitaet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Solar_Koeffizient_k2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Solar_Koeffizient_k1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Solar_Konversionsfaktor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Solar_Kollektorflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Frame_WE_Speicher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_WE_Speicher.ResumeLayout(False)
        Me.Frame_WE_Speicher.PerformLayout()
        CType(Me.Text_WE_Speicher_Nennleistungsaufnahme_Pumpe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_WE_Speicher_Speicherinhalt_Solar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_WE_Speicher_Speicherinhalt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_WE_Speicher_Bereitschafts_Waermeverlust, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.Frame_Lueftung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Lueftung.ResumeLayout(False)
        Me.Frame_Lueftung.PerformLayout()
        CType(Me.Text_Lueftung_Waermebereitstellungsgrad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Lueftung_Korrekturfaktor_Laufzeit_Ventilator, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Lueftung_Volumenbezogene_Ventilatorleistung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame_Dateistruktur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Dateistruktur.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.UltraTabControl_Uebergabe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl_Uebergabe.ResumeLayout(False)
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_Auswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Auswahl.ResumeLayout(False)
        CType(Me.Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Detailwert_Erzeuger_Teillastwirkungsgrad_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl_Erzeugung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
