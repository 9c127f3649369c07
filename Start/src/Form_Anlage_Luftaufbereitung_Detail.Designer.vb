Partial Class Form_Anlage_Luftaufbereitung_Detail
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox
        Me.Auswahl_Feuchteanforderung = New System.Windows.Forms.ComboBox
        Me.Label_Feuchteanforderung = New System.Windows.Forms.Label
        Me.Auswahl_RLT_Deckung_Kuehlleistung = New System.Windows.Forms.ComboBox
        Me.Label_RLT_Deckung_Kuehlleistung = New System.Windows.Forms.Label
        Me.Auswahl_RLT_Anlagentyp = New System.Windows.Forms.ComboBox
        Me.Label_RLT_Anlagentyp = New System.Windows.Forms.Label
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Waermerueckgewinnung = New Infragistics.Win.Misc.UltraGroupBox
        Me.Check_Waermerueckgewinnung_vorhanden = New System.Windows.Forms.CheckBox
        Me.Auswahl_WRG_Groesse = New System.Windows.Forms.ComboBox
        Me.Auswahl_WRG_Typ = New System.Windows.Forms.ComboBox
        Me.Label_WRG_Typ = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label_Nutzungsfaktor_Waermetauscher = New System.Windows.Forms.Label
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Heizregister = New Infragistics.Win.Misc.UltraGroupBox
        Me.Auswahl_Energietraeger_h = New System.Windows.Forms.ComboBox
        Me.Label_Energietraeger_h = New System.Windows.Forms.Label
        Me.Text_Ruecklauftemperatur = New System.Windows.Forms.NumericUpDown
        Me.Label_Ruecklauftemperatur = New System.Windows.Forms.Label
        Me.Text_Vorlauftemperatur = New System.Windows.Forms.NumericUpDown
        Me.Label_Vorlauftemperatur = New System.Windows.Forms.Label
        Me.Auswahl_Auslegungstemperaturen = New System.Windows.Forms.ComboBox
        Me.Label_Auslegungstemperaturen = New System.Windows.Forms.Label
        Me.Check_Heizregister_vorhanden = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Kuehlregister = New Infragistics.Win.Misc.UltraGroupBox
        Me.Auswahl_Energietraeger_c = New System.Windows.Forms.ComboBox
        Me.Label_Energietraeger_c = New System.Windows.Forms.Label
        Me.Check_Kuehlregister_vorhanden = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Befeuchter = New Infragistics.Win.Misc.UltraGroupBox
        Me.Auswahl_Energietraeger_m = New System.Windows.Forms.ComboBox
        Me.Label_Energietraeger_m = New System.Windows.Forms.Label
        Me.Check_Befeuchter_vorhanden = New System.Windows.Forms.CheckBox
        Me.Auswahl_Befeuchter_Typ = New System.Windows.Forms.ComboBox
        Me.Label_Befeuchter_Typ = New System.Windows.Forms.Label
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Zuluftventilator = New Infragistics.Win.Misc.UltraGroupBox
        Me.Check_Leistungsaufnahme_Zuluft = New System.Windows.Forms.CheckBox
        Me.Text_Leistungsaufnahme_Zuluft = New System.Windows.Forms.NumericUpDown
        Me.Text_Anlagenspezifische_Zulufttemperatur = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label_Leistungsaufnahme_Zuluft = New System.Windows.Forms.Label
        Me.Label_Anlagenspezifische_Zulufttemperatur = New System.Windows.Forms.Label
        Me.Text_Gesamtwirkungsgrad_Zuluft = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label_Gesamtwirkungsgrad_Zuluft = New System.Windows.Forms.Label
        Me.Text_Gesamtdruckverlust_Zuluft = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label_Gesamtdruckverlust_Zuluft = New System.Windows.Forms.Label
        Me.Check_Zuluftventilator_vorhanden = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Abluftventilator = New Infragistics.Win.Misc.UltraGroupBox
        Me.Check_Leistungsaufnahme_Abluft = New System.Windows.Forms.CheckBox
        Me.Text_Leistungsaufnahme_Abluft = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label_Leistungsaufnahme_Abluft = New System.Windows.Forms.Label
        Me.Text_Gesamtwirkungsgrad_Abluft = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label_Gesamtwirkungsgrad_Abluft = New System.Windows.Forms.Label
        Me.Text_Gesamtdruckverlust_Abluft = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label_Gesamtdruckverlust_Abluft = New System.Windows.Forms.Label
        Me.Check_Abluftventilator_vorhanden = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Uebergabe_Verteilung = New Infragistics.Win.Misc.UltraGroupBox
        Me.Text_Verteilung_Oberflaeche = New System.Windows.Forms.NumericUpDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label_Verteilung_Oberflaeche = New System.Windows.Forms.Label
        Me.Auswahl_Verteilung_Lage = New System.Windows.Forms.ComboBox
        Me.Label_Verteilung_Lage = New System.Windows.Forms.Label
        Me.Text_Nutzungsgrad_Uebergabe_Kuehlen = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label_Nutzungsgrad_Uebergabe_Kuehlen = New System.Windows.Forms.Label
        Me.Text_Nutzungsgrad_Uebergabe_Heizen = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label_Nutzungsgrad_Uebergabe_Heizen = New System.Windows.Forms.Label
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Referenzanlage = New Infragistics.Win.Misc.UltraGroupBox
        Me.Text_Referenzanlage_Beschreibung = New System.Windows.Forms.Label
        Me.Label_Referenzanlage_Beschreibung = New System.Windows.Forms.Label
        Me.Auswahl_Referenzanlage = New System.Windows.Forms.ComboBox
        Me.Label_Referenzanlage = New System.Windows.Forms.Label
        Me.Button_OK = New System.Windows.Forms.Button
        Me.Button_Abbrechen = New System.Windows.Forms.Button
        Me.CheckAktiv = New System.Windows.Forms.CheckBox
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Label_Bezeichnung = New System.Windows.Forms.Label
        Me.Tab_Lueftung = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Text_Flaeche = New System.Windows.Forms.TextBox
        Me.Label_Flaeche = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Steuerelement_Anlage = New Steuerelement_Grafik_Anlage.Steuerelement_Grafik_Anlage_Lueftung
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Allgemeines.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.Frame_Waermerueckgewinnung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Waermerueckgewinnung.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Frame_Heizregister, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Heizregister.SuspendLayout()
        CType(Me.Text_Ruecklauftemperatur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Vorlauftemperatur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Frame_Kuehlregister, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Kuehlregister.SuspendLayout()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.Frame_Befeuchter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Befeuchter.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.Frame_Zuluftventilator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Zuluftventilator.SuspendLayout()
        CType(Me.Text_Leistungsaufnahme_Zuluft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anlagenspezifische_Zulufttemperatur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Gesamtwirkungsgrad_Zuluft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Gesamtdruckverlust_Zuluft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.Frame_Abluftventilator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Abluftventilator.SuspendLayout()
        CType(Me.Text_Leistungsaufnahme_Abluft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Gesamtwirkungsgrad_Abluft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Gesamtdruckverlust_Abluft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl9.SuspendLayout()
        CType(Me.Frame_Uebergabe_Verteilung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Uebergabe_Verteilung.SuspendLayout()
        CType(Me.Text_Verteilung_Oberflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Nutzungsgrad_Uebergabe_Kuehlen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Nutzungsgrad_Uebergabe_Heizen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Frame_Referenzanlage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Referenzanlage.SuspendLayout()
        CType(Me.Tab_Lueftung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Lueftung.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Allgemeines)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(12, 32)
        Me.UltraTabPageControl1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(1128, 262)
        '
        'Frame_Allgemeines
        '
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Feuchteanforderung)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Feuchteanforderung)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_RLT_Deckung_Kuehlleistung)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_RLT_Deckung_Kuehlleistung)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_RLT_Anlagentyp)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_RLT_Anlagentyp)
        Me.Frame_Allgemeines.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame_Allgemeines.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Allgemeines.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Frame_Allgemeines.Name = "Frame_Allgemeines"
        Me.Frame_Allgemeines.Size = New System.Drawing.Size(1128, 268)
        Me.Frame_Allgemeines.TabIndex = 0
        Me.Frame_Allgemeines.Text = "Allgemeines"
        Me.Frame_Allgemeines.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_Feuchteanforderung
        '
        Me.Auswahl_Feuchteanforderung.DropDownHeight = 250
        Me.Auswahl_Feuchteanforderung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Feuchteanforderung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Feuchteanforderung.IntegralHeight = False
        Me.Auswahl_Feuchteanforderung.Location = New System.Drawing.Point(319, 106)
        Me.Auswahl_Feuchteanforderung.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Auswahl_Feuchteanforderung.Name = "Auswahl_Feuchteanforderung"
        Me.Auswahl_Feuchteanforderung.Size = New System.Drawing.Size(515, 24)
        Me.Auswahl_Feuchteanforderung.TabIndex = 2
        '
        'Label_Feuchteanforderung
        '
        Me.Label_Feuchteanforderung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Feuchteanforderung.Location = New System.Drawing.Point(33, 107)
        Me.Label_Feuchteanforderung.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Feuchteanforderung.Name = "Label_Feuchteanforderung"
        Me.Label_Feuchteanforderung.Size = New System.Drawing.Size(288, 20)
        Me.Label_Feuchteanforderung.TabIndex = 100
        Me.Label_Feuchteanforderung.Text = "Feuchteanforderung"
        Me.Label_Feuchteanforderung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_RLT_Deckung_Kuehlleistung
        '
        Me.Auswahl_RLT_Deckung_Kuehlleistung.DropDownHeight = 250
        Me.Auswahl_RLT_Deckung_Kuehlleistung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_RLT_Deckung_Kuehlleistung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_RLT_Deckung_Kuehlleistung.IntegralHeight = False
        Me.Auswahl_RLT_Deckung_Kuehlleistung.Location = New System.Drawing.Point(319, 73)
        Me.Auswahl_RLT_Deckung_Kuehlleistung.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Auswahl_RLT_Deckung_Kuehlleistung.Name = "Auswahl_RLT_Deckung_Kuehlleistung"
        Me.Auswahl_RLT_Deckung_Kuehlleistung.Size = New System.Drawing.Size(515, 24)
        Me.Auswahl_RLT_Deckung_Kuehlleistung.TabIndex = 1
        '
        'Label_RLT_Deckung_Kuehlleistung
        '
        Me.Label_RLT_Deckung_Kuehlleistung.BackColor = System.Drawing.Color.Transparent
        Me.Label_RLT_Deckung_Kuehlleistung.Location = New System.Drawing.Point(32, 74)
        Me.Label_RLT_Deckung_Kuehlleistung.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_RLT_Deckung_Kuehlleistung.Name = "Label_RLT_Deckung_Kuehlleistung"
        Me.Label_RLT_Deckung_Kuehlleistung.Size = New System.Drawing.Size(288, 20)
        Me.Label_RLT_Deckung_Kuehlleistung.TabIndex = 93
        Me.Label_RLT_Deckung_Kuehlleistung.Text = "Deckung des Kühlbedarfs"
        Me.Label_RLT_Deckung_Kuehlleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_RLT_Anlagentyp
        '
        Me.Auswahl_RLT_Anlagentyp.DropDownHeight = 250
        Me.Auswahl_RLT_Anlagentyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_RLT_Anlagentyp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_RLT_Anlagentyp.IntegralHeight = False
        Me.Auswahl_RLT_Anlagentyp.Location = New System.Drawing.Point(319, 39)
        Me.Auswahl_RLT_Anlagentyp.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Auswahl_RLT_Anlagentyp.Name = "Auswahl_RLT_Anlagentyp"
        Me.Auswahl_RLT_Anlagentyp.Size = New System.Drawing.Size(515, 24)
        Me.Auswahl_RLT_Anlagentyp.TabIndex = 0
        '
        'Label_RLT_Anlagentyp
        '
        Me.Label_RLT_Anlagentyp.BackColor = System.Drawing.Color.Transparent
        Me.Label_RLT_Anlagentyp.Location = New System.Drawing.Point(32, 41)
        Me.Label_RLT_Anlagentyp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_RLT_Anlagentyp.Name = "Label_RLT_Anlagentyp"
        Me.Label_RLT_Anlagentyp.Size = New System.Drawing.Size(288, 20)
        Me.Label_RLT_Anlagentyp.TabIndex = 91
        Me.Label_RLT_Anlagentyp.Text = "RLT Anlagentyp"
        Me.Label_RLT_Anlagentyp.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Frame_Waermerueckgewinnung)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-13333, -12308)
        Me.UltraTabPageControl5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(1128, 262)
        '
        'Frame_Waermerueckgewinnung
        '
        Me.Frame_Waermerueckgewinnung.Controls.Add(Me.Check_Waermerueckgewinnung_vorhanden)
        Me.Frame_Waermerueckgewinnung.Controls.Add(Me.Auswahl_WRG_Groesse)
        Me.Frame_Waermerueckgewinnung.Controls.Add(Me.Auswahl_WRG_Typ)
        Me.Frame_Waermerueckgewinnung.Controls.Add(Me.Label_WRG_Typ)
        Me.Frame_Waermerueckgewinnung.Controls.Add(Me.Label1)
        Me.Frame_Waermerueckgewinnung.Controls.Add(Me.Label_Nutzungsfaktor_Waermetauscher)
        Me.Frame_Waermerueckgewinnung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Waermerueckgewinnung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Waermerueckgewinnung.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Waermerueckgewinnung.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Frame_Waermerueckgewinnung.Name = "Frame_Waermerueckgewinnung"
        Me.Frame_Waermerueckgewinnung.Size = New System.Drawing.Size(1128, 262)
        Me.Frame_Waermerueckgewinnung.TabIndex = 0
        Me.Frame_Waermerueckgewinnung.Text = "Wärmerückgewinnung"
        Me.Frame_Waermerueckgewinnung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Check_Waermerueckgewinnung_vorhanden
        '
        Me.Check_Waermerueckgewinnung_vorhanden.AutoSize = True
        Me.Check_Waermerueckgewinnung_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Waermerueckgewinnung_vorhanden.Location = New System.Drawing.Point(320, 43)
        Me.Check_Waermerueckgewinnung_vorhanden.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Waermerueckgewinnung_vorhanden.Name = "Check_Waermerueckgewinnung_vorhanden"
        Me.Check_Waermerueckgewinnung_vorhanden.Size = New System.Drawing.Size(242, 21)
        Me.Check_Waermerueckgewinnung_vorhanden.TabIndex = 0
        Me.Check_Waermerueckgewinnung_vorhanden.Text = "Wärmerückgewinnung vorhanden"
        Me.Check_Waermerueckgewinnung_vorhanden.UseVisualStyleBackColor = False
        '
        'Auswahl_WRG_Groesse
        '
        Me.Auswahl_WRG_Groesse.DropDownHeight = 250
        Me.Auswahl_WRG_Groesse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_WRG_Groesse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_WRG_Groesse.IntegralHeight = False
        Me.Auswahl_WRG_Groesse.Location = New System.Drawing.Point(319, 106)
        Me.Auswahl_WRG_Groesse.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Auswahl_WRG_Groesse.Name = "Auswahl_WRG_Groesse"
        Me.Auswahl_WRG_Groesse.Size = New System.Drawing.Size(116, 24)
        Me.Auswahl_WRG_Groesse.TabIndex = 2
        '
        'Auswahl_WRG_Typ
        '
        Me.Auswahl_WRG_Typ.DropDownHeight = 250
        Me.Auswahl_WRG_Typ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_WRG_Typ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_WRG_Typ.IntegralHeight = False
        Me.Auswahl_WRG_Typ.Location = New System.Drawing.Point(319, 73)
        Me.Auswahl_WRG_Typ.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Auswahl_WRG_Typ.Name = "Auswahl_WRG_Typ"
        Me.Auswahl_WRG_Typ.Size = New System.Drawing.Size(515, 24)
        Me.Auswahl_WRG_Typ.TabIndex = 1
        '
        'Label_WRG_Typ
        '
        Me.Label_WRG_Typ.BackColor = System.Drawing.Color.Transparent
        Me.Label_WRG_Typ.Location = New System.Drawing.Point(32, 74)
        Me.Label_WRG_Typ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_WRG_Typ.Name = "Label_WRG_Typ"
        Me.Label_WRG_Typ.Size = New System.Drawing.Size(288, 20)
        Me.Label_WRG_Typ.TabIndex = 104
        Me.Label_WRG_Typ.Text = "Typ der Wärmerückgewinnung"
        Me.Label_WRG_Typ.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(275, 110)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 17)
        Me.Label1.TabIndex = 94
        Me.Label1.Text = "[-]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Nutzungsfaktor_Waermetauscher
        '
        Me.Label_Nutzungsfaktor_Waermetauscher.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzungsfaktor_Waermetauscher.Location = New System.Drawing.Point(33, 107)
        Me.Label_Nutzungsfaktor_Waermetauscher.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Nutzungsfaktor_Waermetauscher.Name = "Label_Nutzungsfaktor_Waermetauscher"
        Me.Label_Nutzungsfaktor_Waermetauscher.Size = New System.Drawing.Size(288, 20)
        Me.Label_Nutzungsfaktor_Waermetauscher.TabIndex = 96
        Me.Label_Nutzungsfaktor_Waermetauscher.Text = "Nutzungsfaktor Wärmetauscher"
        Me.Label_Nutzungsfaktor_Waermetauscher.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Frame_Heizregister)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(1128, 262)
        '
        'Frame_Heizregister
        '
        Me.Frame_Heizregister.Controls.Add(Me.Auswahl_Energietraeger_h)
        Me.Frame_Heizregister.Controls.Add(Me.Label_Energietraeger_h)
        Me.Frame_Heizregister.Controls.Add(Me.Text_Ruecklauftemperatur)
        Me.Frame_Heizregister.Controls.Add(Me.Label_Ruecklauftemperatur)
        Me.Frame_Heizregister.Controls.Add(Me.Text_Vorlauftemperatur)
        Me.Frame_Heizregister.Controls.Add(Me.Label_Vorlauftemperatur)
        Me.Frame_Heizregister.Controls.Add(Me.Auswahl_Auslegungstemperaturen)
        Me.Frame_Heizregister.Controls.Add(Me.Label_Auslegungstemperaturen)
        Me.Frame_Heizregister.Controls.Add(Me.Check_Heizregister_vorhanden)
        Me.Frame_Heizregister.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Heizregister.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Heizregister.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Heizregister.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Frame_Heizregister.Name = "Frame_Heizregister"
        Me.Frame_Heizregister.Size = New System.Drawing.Size(1128, 262)
        Me.Frame_Heizregister.TabIndex = 0
        Me.Frame_Heizregister.Text = "Heizregister"
        Me.Frame_Heizregister.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_Energietraeger_h
        '
        Me.Auswahl_Energietraeger_h.DropDownHeight = 250
        Me.Auswahl_Energietraeger_h.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Energietraeger_h.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Energietraeger_h.IntegralHeight = False
        Me.Auswahl_Energietraeger_h.Location = New System.Drawing.Point(319, 170)
        Me.Auswahl_Energietraeger_h.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Auswahl_Energietraeger_h.Name = "Auswahl_Energietraeger_h"
        Me.Auswahl_Energietraeger_h.Size = New System.Drawing.Size(515, 24)
        Me.Auswahl_Energietraeger_h.TabIndex = 4
        '
        'Label_Energietraeger_h
        '
        Me.Label_Energietraeger_h.BackColor = System.Drawing.Color.Transparent
        Me.Label_Energietraeger_h.Location = New System.Drawing.Point(32, 171)
        Me.Label_Energietraeger_h.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Energietraeger_h.Name = "Label_Energietraeger_h"
        Me.Label_Energietraeger_h.Size = New System.Drawing.Size(288, 20)
        Me.Label_Energietraeger_h.TabIndex = 192
        Me.Label_Energietraeger_h.Text = "Energieträger"
        Me.Label_Energietraeger_h.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Ruecklauftemperatur
        '
        Me.Text_Ruecklauftemperatur.Enabled = False
        Me.Text_Ruecklauftemperatur.Location = New System.Drawing.Point(319, 138)
        Me.Text_Ruecklauftemperatur.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Text_Ruecklauftemperatur.Name = "Text_Ruecklauftemperatur"
        Me.Text_Ruecklauftemperatur.ReadOnly = True
        Me.Text_Ruecklauftemperatur.Size = New System.Drawing.Size(117, 22)
        Me.Text_Ruecklauftemperatur.TabIndex = 3
        Me.Text_Ruecklauftemperatur.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Ruecklauftemperatur
        '
        Me.Label_Ruecklauftemperatur.BackColor = System.Drawing.Color.Transparent
        Me.Label_Ruecklauftemperatur.Location = New System.Drawing.Point(32, 138)
        Me.Label_Ruecklauftemperatur.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Ruecklauftemperatur.Name = "Label_Ruecklauftemperatur"
        Me.Label_Ruecklauftemperatur.Size = New System.Drawing.Size(288, 20)
        Me.Label_Ruecklauftemperatur.TabIndex = 190
        Me.Label_Ruecklauftemperatur.Text = "Rücklauftemperatur"
        Me.Label_Ruecklauftemperatur.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Vorlauftemperatur
        '
        Me.Text_Vorlauftemperatur.Enabled = False
        Me.Text_Vorlauftemperatur.Location = New System.Drawing.Point(319, 106)
        Me.Text_Vorlauftemperatur.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Text_Vorlauftemperatur.Name = "Text_Vorlauftemperatur"
        Me.Text_Vorlauftemperatur.ReadOnly = True
        Me.Text_Vorlauftemperatur.Size = New System.Drawing.Size(117, 22)
        Me.Text_Vorlauftemperatur.TabIndex = 2
        Me.Text_Vorlauftemperatur.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Vorlauftemperatur
        '
        Me.Label_Vorlauftemperatur.BackColor = System.Drawing.Color.Transparent
        Me.Label_Vorlauftemperatur.Location = New System.Drawing.Point(32, 106)
        Me.Label_Vorlauftemperatur.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Vorlauftemperatur.Name = "Label_Vorlauftemperatur"
        Me.Label_Vorlauftemperatur.Size = New System.Drawing.Size(288, 20)
        Me.Label_Vorlauftemperatur.TabIndex = 189
        Me.Label_Vorlauftemperatur.Text = "Vorlauftemperatur"
        Me.Label_Vorlauftemperatur.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Auslegungstemperaturen
        '
        Me.Auswahl_Auslegungstemperaturen.DropDownHeight = 250
        Me.Auswahl_Auslegungstemperaturen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Auslegungstemperaturen.Enabled = False
        Me.Auswahl_Auslegungstemperaturen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Auslegungstemperaturen.IntegralHeight = False
        Me.Auswahl_Auslegungstemperaturen.Location = New System.Drawing.Point(319, 73)
        Me.Auswahl_Auslegungstemperaturen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Auswahl_Auslegungstemperaturen.Name = "Auswahl_Auslegungstemperaturen"
        Me.Auswahl_Auslegungstemperaturen.Size = New System.Drawing.Size(116, 24)
        Me.Auswahl_Auslegungstemperaturen.TabIndex = 1
        '
        'Label_Auslegungstemperaturen
        '
        Me.Label_Auslegungstemperaturen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Auslegungstemperaturen.Location = New System.Drawing.Point(32, 74)
        Me.Label_Auslegungstemperaturen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Auslegungstemperaturen.Name = "Label_Auslegungstemperaturen"
        Me.Label_Auslegungstemperaturen.Size = New System.Drawing.Size(288, 20)
        Me.Label_Auslegungstemperaturen.TabIndex = 188
        Me.Label_Auslegungstemperaturen.Text = "Auslegungstemperaturen"
        Me.Label_Auslegungstemperaturen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Heizregister_vorhanden
        '
        Me.Check_Heizregister_vorhanden.AutoSize = True
        Me.Check_Heizregister_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Heizregister_vorhanden.Location = New System.Drawing.Point(320, 43)
        Me.Check_Heizregister_vorhanden.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Heizregister_vorhanden.Name = "Check_Heizregister_vorhanden"
        Me.Check_Heizregister_vorhanden.Size = New System.Drawing.Size(178, 21)
        Me.Check_Heizregister_vorhanden.TabIndex = 0
        Me.Check_Heizregister_vorhanden.Text = "Heizregister vorhanden"
        Me.Check_Heizregister_vorhanden.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Frame_Kuehlregister)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-13333, -12308)
        Me.UltraTabPageControl4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(1128, 262)
        '
        'Frame_Kuehlregister
        '
        Me.Frame_Kuehlregister.Controls.Add(Me.Auswahl_Energietraeger_c)
        Me.Frame_Kuehlregister.Controls.Add(Me.Label_Energietraeger_c)
        Me.Frame_Kuehlregister.Controls.Add(Me.Check_Kuehlregister_vorhanden)
        Me.Frame_Kuehlregister.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Kuehlregister.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Kuehlregister.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Kuehlregister.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Frame_Kuehlregister.Name = "Frame_Kuehlregister"
        Me.Frame_Kuehlregister.Size = New System.Drawing.Size(1128, 262)
        Me.Frame_Kuehlregister.TabIndex = 0
        Me.Frame_Kuehlregister.Text = "Kühlregister"
        Me.Frame_Kuehlregister.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_Energietraeger_c
        '
        Me.Auswahl_Energietraeger_c.DropDownHeight = 250
        Me.Auswahl_Energietraeger_c.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Energietraeger_c.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Energietraeger_c.IntegralHeight = False
        Me.Auswahl_Energietraeger_c.Location = New System.Drawing.Point(319, 73)
        Me.Auswahl_Energietraeger_c.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Auswahl_Energietraeger_c.Name = "Auswahl_Energietraeger_c"
        Me.Auswahl_Energietraeger_c.Size = New System.Drawing.Size(515, 24)
        Me.Auswahl_Energietraeger_c.TabIndex = 1
        '
        'Label_Energietraeger_c
        '
        Me.Label_Energietraeger_c.BackColor = System.Drawing.Color.Transparent
        Me.Label_Energietraeger_c.Location = New System.Drawing.Point(32, 74)
        Me.Label_Energietraeger_c.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Energietraeger_c.Name = "Label_Energietraeger_c"
        Me.Label_Energietraeger_c.Size = New System.Drawing.Size(288, 20)
        Me.Label_Energietraeger_c.TabIndex = 118
        Me.Label_Energietraeger_c.Text = "Energieträger"
        Me.Label_Energietraeger_c.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Kuehlregister_vorhanden
        '
        Me.Check_Kuehlregister_vorhanden.AutoSize = True
        Me.Check_Kuehlregister_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Kuehlregister_vorhanden.Location = New System.Drawing.Point(320, 43)
        Me.Check_Kuehlregister_vorhanden.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Kuehlregister_vorhanden.Name = "Check_Kuehlregister_vorhanden"
        Me.Check_Kuehlregister_vorhanden.Size = New System.Drawing.Size(178, 21)
        Me.Check_Kuehlregister_vorhanden.TabIndex = 0
        Me.Check_Kuehlregister_vorhanden.Text = "Kühlregister vorhanden"
        Me.Check_Kuehlregister_vorhanden.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.Frame_Befeuchter)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-13333, -12308)
        Me.UltraTabPageControl8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(1128, 262)
        '
        'Frame_Befeuchter
        '
        Me.Frame_Befeuchter.Controls.Add(Me.Auswahl_Energietraeger_m)
        Me.Frame_Befeuchter.Controls.Add(Me.Label_Energietraeger_m)
        Me.Frame_Befeuchter.Controls.Add(Me.Check_Befeuchter_vorhanden)
        Me.Frame_Befeuchter.Controls.Add(Me.Auswahl_Befeuchter_Typ)
        Me.Frame_Befeuchter.Controls.Add(Me.Label_Befeuchter_Typ)
        Me.Frame_Befeuchter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Befeuchter.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Befeuchter.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Befeuchter.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Frame_Befeuchter.Name = "Frame_Befeuchter"
        Me.Frame_Befeuchter.Size = New System.Drawing.Size(1128, 262)
        Me.Frame_Befeuchter.TabIndex = 0
        Me.Frame_Befeuchter.Text = "Befeuchter"
        Me.Frame_Befeuchter.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_Energietraeger_m
        '
        Me.Auswahl_Energietraeger_m.DropDownHeight = 250
        Me.Auswahl_Energietraeger_m.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Energietraeger_m.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Energietraeger_m.IntegralHeight = False
        Me.Auswahl_Energietraeger_m.Location = New System.Drawing.Point(319, 106)
        Me.Auswahl_Energietraeger_m.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Auswahl_Energietraeger_m.Name = "Auswahl_Energietraeger_m"
        Me.Auswahl_Energietraeger_m.Size = New System.Drawing.Size(515, 24)
        Me.Auswahl_Energietraeger_m.TabIndex = 2
        '
        'Label_Energietraeger_m
        '
        Me.Label_Energietraeger_m.BackColor = System.Drawing.Color.Transparent
        Me.Label_Energietraeger_m.Location = New System.Drawing.Point(32, 107)
        Me.Label_Energietraeger_m.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Energietraeger_m.Name = "Label_Energietraeger_m"
        Me.Label_Energietraeger_m.Size = New System.Drawing.Size(288, 20)
        Me.Label_Energietraeger_m.TabIndex = 116
        Me.Label_Energietraeger_m.Text = "Energieträger"
        Me.Label_Energietraeger_m.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Befeuchter_vorhanden
        '
        Me.Check_Befeuchter_vorhanden.AutoSize = True
        Me.Check_Befeuchter_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Befeuchter_vorhanden.Location = New System.Drawing.Point(320, 43)
        Me.Check_Befeuchter_vorhanden.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Befeuchter_vorhanden.Name = "Check_Befeuchter_vorhanden"
        Me.Check_Befeuchter_vorhanden.Size = New System.Drawing.Size(171, 21)
        Me.Check_Befeuchter_vorhanden.TabIndex = 0
        Me.Check_Befeuchter_vorhanden.Text = "Befeuchter vorhanden"
        Me.Check_Befeuchter_vorhanden.UseVisualStyleBackColor = False
        '
        'Auswahl_Befeuchter_Typ
        '
        Me.Auswahl_Befeuchter_Typ.DropDownHeight = 250
        Me.Auswahl_Befeuchter_Typ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Befeuchter_Typ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Befeuchter_Typ.IntegralHeight = False
        Me.Auswahl_Befeuchter_Typ.Location = New System.Drawing.Point(319, 73)
        Me.Auswahl_Befeuchter_Typ.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Auswahl_Befeuchter_Typ.Name = "Auswahl_Befeuchter_Typ"
        Me.Auswahl_Befeuchter_Typ.Size = New System.Drawing.Size(515, 24)
        Me.Auswahl_Befeuchter_Typ.TabIndex = 1
        '
        'Label_Befeuchter_Typ
        '
        Me.Label_Befeuchter_Typ.BackColor = System.Drawing.Color.Transparent
        Me.Label_Befeuchter_Typ.Location = New System.Drawing.Point(32, 74)
        Me.Label_Befeuchter_Typ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Befeuchter_Typ.Name = "Label_Befeuchter_Typ"
        Me.Label_Befeuchter_Typ.Size = New System.Drawing.Size(288, 20)
        Me.Label_Befeuchter_Typ.TabIndex = 102
        Me.Label_Befeuchter_Typ.Text = "Typ des Befeuchters"
        Me.Label_Befeuchter_Typ.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.Frame_Zuluftventilator)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-13333, -12308)
        Me.UltraTabPageControl6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(1128, 262)
        '
        'Frame_Zuluftventilator
        '
        Me.Frame_Zuluftventilator.Controls.Add(Me.Check_Leistungsaufnahme_Zuluft)
        Me.Frame_Zuluftventilator.Controls.Add(Me.Text_Leistungsaufnahme_Zuluft)
        Me.Frame_Zuluftventilator.Controls.Add(Me.Text_Anlagenspezifische_Zulufttemperatur)
        Me.Frame_Zuluftventilator.Controls.Add(Me.Label8)
        Me.Frame_Zuluftventilator.Controls.Add(Me.Label10)
        Me.Frame_Zuluftventilator.Controls.Add(Me.Label_Leistungsaufnahme_Zuluft)
        Me.Frame_Zuluftventilator.Controls.Add(Me.Label_Anlagenspezifische_Zulufttemperatur)
        Me.Frame_Zuluftventilator.Controls.Add(Me.Text_Gesamtwirkungsgrad_Zuluft)
        Me.Frame_Zuluftventilator.Controls.Add(Me.Label3)
        Me.Frame_Zuluftventilator.Controls.Add(Me.Label_Gesamtwirkungsgrad_Zuluft)
        Me.Frame_Zuluftventilator.Controls.Add(Me.Text_Gesamtdruckverlust_Zuluft)
        Me.Frame_Zuluftventilator.Controls.Add(Me.Label7)
        Me.Frame_Zuluftventilator.Controls.Add(Me.Label_Gesamtdruckverlust_Zuluft)
        Me.Frame_Zuluftventilator.Controls.Add(Me.Check_Zuluftventilator_vorhanden)
        Me.Frame_Zuluftventilator.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Zuluftventilator.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Zuluftventilator.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Zuluftventilator.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Frame_Zuluftventilator.Name = "Frame_Zuluftventilator"
        Me.Frame_Zuluftventilator.Size = New System.Drawing.Size(1128, 262)
        Me.Frame_Zuluftventilator.TabIndex = 0
        Me.Frame_Zuluftventilator.Text = "Zuluftkanalnetz"
        Me.Frame_Zuluftventilator.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Check_Leistungsaufnahme_Zuluft
        '
        Me.Check_Leistungsaufnahme_Zuluft.AutoSize = True
        Me.Check_Leistungsaufnahme_Zuluft.BackColor = System.Drawing.Color.Transparent
        Me.Check_Leistungsaufnahme_Zuluft.Location = New System.Drawing.Point(444, 140)
        Me.Check_Leistungsaufnahme_Zuluft.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Leistungsaufnahme_Zuluft.Name = "Check_Leistungsaufnahme_Zuluft"
        Me.Check_Leistungsaufnahme_Zuluft.Size = New System.Drawing.Size(117, 21)
        Me.Check_Leistungsaufnahme_Zuluft.TabIndex = 4
        Me.Check_Leistungsaufnahme_Zuluft.Text = "Herstellerwert"
        Me.Check_Leistungsaufnahme_Zuluft.UseVisualStyleBackColor = False
        '
        'Text_Leistungsaufnahme_Zuluft
        '
        Me.Text_Leistungsaufnahme_Zuluft.DecimalPlaces = 2
        Me.Text_Leistungsaufnahme_Zuluft.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Leistungsaufnahme_Zuluft.Location = New System.Drawing.Point(319, 138)
        Me.Text_Leistungsaufnahme_Zuluft.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Text_Leistungsaufnahme_Zuluft.Name = "Text_Leistungsaufnahme_Zuluft"
        Me.Text_Leistungsaufnahme_Zuluft.Size = New System.Drawing.Size(117, 22)
        Me.Text_Leistungsaufnahme_Zuluft.TabIndex = 3
        Me.Text_Leistungsaufnahme_Zuluft.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Leistungsaufnahme_Zuluft.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Text_Anlagenspezifische_Zulufttemperatur
        '
        Me.Text_Anlagenspezifische_Zulufttemperatur.DecimalPlaces = 1
        Me.Text_Anlagenspezifische_Zulufttemperatur.Location = New System.Drawing.Point(319, 170)
        Me.Text_Anlagenspezifische_Zulufttemperatur.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Text_Anlagenspezifische_Zulufttemperatur.Maximum = New Decimal(New Integer() {22, 0, 0, 0})
        Me.Text_Anlagenspezifische_Zulufttemperatur.Minimum = New Decimal(New Integer() {14, 0, 0, 0})
        Me.Text_Anlagenspezifische_Zulufttemperatur.Name = "Text_Anlagenspezifische_Zulufttemperatur"
        Me.Text_Anlagenspezifische_Zulufttemperatur.Size = New System.Drawing.Size(117, 22)
        Me.Text_Anlagenspezifische_Zulufttemperatur.TabIndex = 5
        Me.Text_Anlagenspezifische_Zulufttemperatur.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Anlagenspezifische_Zulufttemperatur.Value = New Decimal(New Integer() {14, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(273, 172)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 17)
        Me.Label8.TabIndex = 95
        Me.Label8.Text = "[°C]"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(236, 140)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 17)
        Me.Label10.TabIndex = 124
        Me.Label10.Text = "[kW/(m³/s)]"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Leistungsaufnahme_Zuluft
        '
        Me.Label_Leistungsaufnahme_Zuluft.BackColor = System.Drawing.Color.Transparent
        Me.Label_Leistungsaufnahme_Zuluft.Location = New System.Drawing.Point(32, 138)
        Me.Label_Leistungsaufnahme_Zuluft.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Leistungsaufnahme_Zuluft.Name = "Label_Leistungsaufnahme_Zuluft"
        Me.Label_Leistungsaufnahme_Zuluft.Size = New System.Drawing.Size(288, 20)
        Me.Label_Leistungsaufnahme_Zuluft.TabIndex = 125
        Me.Label_Leistungsaufnahme_Zuluft.Text = "Spez. Leistungsaufnahme"
        Me.Label_Leistungsaufnahme_Zuluft.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Anlagenspezifische_Zulufttemperatur
        '
        Me.Label_Anlagenspezifische_Zulufttemperatur.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlagenspezifische_Zulufttemperatur.Location = New System.Drawing.Point(32, 170)
        Me.Label_Anlagenspezifische_Zulufttemperatur.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Anlagenspezifische_Zulufttemperatur.Name = "Label_Anlagenspezifische_Zulufttemperatur"
        Me.Label_Anlagenspezifische_Zulufttemperatur.Size = New System.Drawing.Size(288, 20)
        Me.Label_Anlagenspezifische_Zulufttemperatur.TabIndex = 97
        Me.Label_Anlagenspezifische_Zulufttemperatur.Text = "Anlagenspezifische Zulufttemperatur"
        Me.Label_Anlagenspezifische_Zulufttemperatur.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Gesamtwirkungsgrad_Zuluft
        '
        Me.Text_Gesamtwirkungsgrad_Zuluft.DecimalPlaces = 2
        Me.Text_Gesamtwirkungsgrad_Zuluft.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Gesamtwirkungsgrad_Zuluft.Location = New System.Drawing.Point(317, 106)
        Me.Text_Gesamtwirkungsgrad_Zuluft.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Text_Gesamtwirkungsgrad_Zuluft.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Gesamtwirkungsgrad_Zuluft.Minimum = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.Text_Gesamtwirkungsgrad_Zuluft.Name = "Text_Gesamtwirkungsgrad_Zuluft"
        Me.Text_Gesamtwirkungsgrad_Zuluft.Size = New System.Drawing.Size(117, 22)
        Me.Text_Gesamtwirkungsgrad_Zuluft.TabIndex = 2
        Me.Text_Gesamtwirkungsgrad_Zuluft.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Gesamtwirkungsgrad_Zuluft.Value = New Decimal(New Integer() {4, 0, 0, 65536})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(237, 108)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 17)
        Me.Label3.TabIndex = 121
        Me.Label3.Text = "[-]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Gesamtwirkungsgrad_Zuluft
        '
        Me.Label_Gesamtwirkungsgrad_Zuluft.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gesamtwirkungsgrad_Zuluft.Location = New System.Drawing.Point(31, 106)
        Me.Label_Gesamtwirkungsgrad_Zuluft.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Gesamtwirkungsgrad_Zuluft.Name = "Label_Gesamtwirkungsgrad_Zuluft"
        Me.Label_Gesamtwirkungsgrad_Zuluft.Size = New System.Drawing.Size(288, 20)
        Me.Label_Gesamtwirkungsgrad_Zuluft.TabIndex = 122
        Me.Label_Gesamtwirkungsgrad_Zuluft.Text = "Gesamtwirkungsgrad Zuluft"
        Me.Label_Gesamtwirkungsgrad_Zuluft.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Gesamtdruckverlust_Zuluft
        '
        Me.Text_Gesamtdruckverlust_Zuluft.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Gesamtdruckverlust_Zuluft.Location = New System.Drawing.Point(319, 74)
        Me.Text_Gesamtdruckverlust_Zuluft.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Text_Gesamtdruckverlust_Zuluft.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Gesamtdruckverlust_Zuluft.Minimum = New Decimal(New Integer() {4, 0, 0, 65536})
        Me.Text_Gesamtdruckverlust_Zuluft.Name = "Text_Gesamtdruckverlust_Zuluft"
        Me.Text_Gesamtdruckverlust_Zuluft.Size = New System.Drawing.Size(117, 22)
        Me.Text_Gesamtdruckverlust_Zuluft.TabIndex = 1
        Me.Text_Gesamtdruckverlust_Zuluft.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Gesamtdruckverlust_Zuluft.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(237, 76)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 17)
        Me.Label7.TabIndex = 118
        Me.Label7.Text = "[Pa]"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Gesamtdruckverlust_Zuluft
        '
        Me.Label_Gesamtdruckverlust_Zuluft.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gesamtdruckverlust_Zuluft.Location = New System.Drawing.Point(32, 74)
        Me.Label_Gesamtdruckverlust_Zuluft.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Gesamtdruckverlust_Zuluft.Name = "Label_Gesamtdruckverlust_Zuluft"
        Me.Label_Gesamtdruckverlust_Zuluft.Size = New System.Drawing.Size(288, 20)
        Me.Label_Gesamtdruckverlust_Zuluft.TabIndex = 119
        Me.Label_Gesamtdruckverlust_Zuluft.Text = "Gesamtdruckverlust Zuluft"
        Me.Label_Gesamtdruckverlust_Zuluft.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Zuluftventilator_vorhanden
        '
        Me.Check_Zuluftventilator_vorhanden.AutoSize = True
        Me.Check_Zuluftventilator_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Zuluftventilator_vorhanden.Enabled = False
        Me.Check_Zuluftventilator_vorhanden.Location = New System.Drawing.Point(320, 43)
        Me.Check_Zuluftventilator_vorhanden.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Zuluftventilator_vorhanden.Name = "Check_Zuluftventilator_vorhanden"
        Me.Check_Zuluftventilator_vorhanden.Size = New System.Drawing.Size(196, 21)
        Me.Check_Zuluftventilator_vorhanden.TabIndex = 0
        Me.Check_Zuluftventilator_vorhanden.Text = "Zuluftventilator vorhanden"
        Me.Check_Zuluftventilator_vorhanden.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.Frame_Abluftventilator)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-13333, -12308)
        Me.UltraTabPageControl7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(1128, 262)
        '
        'Frame_Abluftventilator
        '
        Me.Frame_Abluftventilator.Controls.Add(Me.Check_Leistungsaufnahme_Abluft)
        Me.Frame_Abluftventilator.Controls.Add(Me.Text_Leistungsaufnahme_Abluft)
        Me.Frame_Abluftventilator.Controls.Add(Me.Label12)
        Me.Frame_Abluftventilator.Controls.Add(Me.Label_Leistungsaufnahme_Abluft)
        Me.Frame_Abluftventilator.Controls.Add(Me.Text_Gesamtwirkungsgrad_Abluft)
        Me.Frame_Abluftventilator.Controls.Add(Me.Label6)
        Me.Frame_Abluftventilator.Controls.Add(Me.Label_Gesamtwirkungsgrad_Abluft)
        Me.Frame_Abluftventilator.Controls.Add(Me.Text_Gesamtdruckverlust_Abluft)
        Me.Frame_Abluftventilator.Controls.Add(Me.Label11)
        Me.Frame_Abluftventilator.Controls.Add(Me.Label_Gesamtdruckverlust_Abluft)
        Me.Frame_Abluftventilator.Controls.Add(Me.Check_Abluftventilator_vorhanden)
        Me.Frame_Abluftventilator.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Abluftventilator.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Abluftventilator.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Abluftventilator.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Frame_Abluftventilator.Name = "Frame_Abluftventilator"
        Me.Frame_Abluftventilator.Size = New System.Drawing.Size(1128, 262)
        Me.Frame_Abluftventilator.TabIndex = 0
        Me.Frame_Abluftventilator.Text = "Abluftkanalnetz"
        Me.Frame_Abluftventilator.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Check_Leistungsaufnahme_Abluft
        '
        Me.Check_Leistungsaufnahme_Abluft.AutoSize = True
        Me.Check_Leistungsaufnahme_Abluft.BackColor = System.Drawing.Color.Transparent
        Me.Check_Leistungsaufnahme_Abluft.Location = New System.Drawing.Point(444, 140)
        Me.Check_Leistungsaufnahme_Abluft.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Leistungsaufnahme_Abluft.Name = "Check_Leistungsaufnahme_Abluft"
        Me.Check_Leistungsaufnahme_Abluft.Size = New System.Drawing.Size(117, 21)
        Me.Check_Leistungsaufnahme_Abluft.TabIndex = 4
        Me.Check_Leistungsaufnahme_Abluft.Text = "Herstellerwert"
        Me.Check_Leistungsaufnahme_Abluft.UseVisualStyleBackColor = False
        '
        'Text_Leistungsaufnahme_Abluft
        '
        Me.Text_Leistungsaufnahme_Abluft.DecimalPlaces = 2
        Me.Text_Leistungsaufnahme_Abluft.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Leistungsaufnahme_Abluft.Location = New System.Drawing.Point(319, 138)
        Me.Text_Leistungsaufnahme_Abluft.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Text_Leistungsaufnahme_Abluft.Name = "Text_Leistungsaufnahme_Abluft"
        Me.Text_Leistungsaufnahme_Abluft.Size = New System.Drawing.Size(117, 22)
        Me.Text_Leistungsaufnahme_Abluft.TabIndex = 3
        Me.Text_Leistungsaufnahme_Abluft.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Leistungsaufnahme_Abluft.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(236, 140)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(77, 17)
        Me.Label12.TabIndex = 137
        Me.Label12.Text = "[kW/(m³/s)]"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Leistungsaufnahme_Abluft
        '
        Me.Label_Leistungsaufnahme_Abluft.BackColor = System.Drawing.Color.Transparent
        Me.Label_Leistungsaufnahme_Abluft.Location = New System.Drawing.Point(32, 139)
        Me.Label_Leistungsaufnahme_Abluft.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Leistungsaufnahme_Abluft.Name = "Label_Leistungsaufnahme_Abluft"
        Me.Label_Leistungsaufnahme_Abluft.Size = New System.Drawing.Size(288, 18)
        Me.Label_Leistungsaufnahme_Abluft.TabIndex = 138
        Me.Label_Leistungsaufnahme_Abluft.Text = "Spez. Leistungsaufnahme"
        Me.Label_Leistungsaufnahme_Abluft.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Gesamtwirkungsgrad_Abluft
        '
        Me.Text_Gesamtwirkungsgrad_Abluft.DecimalPlaces = 2
        Me.Text_Gesamtwirkungsgrad_Abluft.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Gesamtwirkungsgrad_Abluft.Location = New System.Drawing.Point(317, 106)
        Me.Text_Gesamtwirkungsgrad_Abluft.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Text_Gesamtwirkungsgrad_Abluft.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Gesamtwirkungsgrad_Abluft.Minimum = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.Text_Gesamtwirkungsgrad_Abluft.Name = "Text_Gesamtwirkungsgrad_Abluft"
        Me.Text_Gesamtwirkungsgrad_Abluft.Size = New System.Drawing.Size(117, 22)
        Me.Text_Gesamtwirkungsgrad_Abluft.TabIndex = 2
        Me.Text_Gesamtwirkungsgrad_Abluft.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Gesamtwirkungsgrad_Abluft.Value = New Decimal(New Integer() {4, 0, 0, 65536})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(237, 108)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 17)
        Me.Label6.TabIndex = 133
        Me.Label6.Text = "[-]"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Gesamtwirkungsgrad_Abluft
        '
        Me.Label_Gesamtwirkungsgrad_Abluft.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gesamtwirkungsgrad_Abluft.Location = New System.Drawing.Point(31, 107)
        Me.Label_Gesamtwirkungsgrad_Abluft.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Gesamtwirkungsgrad_Abluft.Name = "Label_Gesamtwirkungsgrad_Abluft"
        Me.Label_Gesamtwirkungsgrad_Abluft.Size = New System.Drawing.Size(288, 18)
        Me.Label_Gesamtwirkungsgrad_Abluft.TabIndex = 134
        Me.Label_Gesamtwirkungsgrad_Abluft.Text = "Gesamtwirkungsgrad Abluft"
        Me.Label_Gesamtwirkungsgrad_Abluft.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Gesamtdruckverlust_Abluft
        '
        Me.Text_Gesamtdruckverlust_Abluft.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Gesamtdruckverlust_Abluft.Location = New System.Drawing.Point(319, 74)
        Me.Text_Gesamtdruckverlust_Abluft.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Text_Gesamtdruckverlust_Abluft.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Gesamtdruckverlust_Abluft.Minimum = New Decimal(New Integer() {4, 0, 0, 65536})
        Me.Text_Gesamtdruckverlust_Abluft.Name = "Text_Gesamtdruckverlust_Abluft"
        Me.Text_Gesamtdruckverlust_Abluft.Size = New System.Drawing.Size(117, 22)
        Me.Text_Gesamtdruckverlust_Abluft.TabIndex = 1
        Me.Text_Gesamtdruckverlust_Abluft.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Gesamtdruckverlust_Abluft.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(237, 76)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(33, 17)
        Me.Label11.TabIndex = 130
        Me.Label11.Text = "[Pa]"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Gesamtdruckverlust_Abluft
        '
        Me.Label_Gesamtdruckverlust_Abluft.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gesamtdruckverlust_Abluft.Location = New System.Drawing.Point(32, 75)
        Me.Label_Gesamtdruckverlust_Abluft.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Gesamtdruckverlust_Abluft.Name = "Label_Gesamtdruckverlust_Abluft"
        Me.Label_Gesamtdruckverlust_Abluft.Size = New System.Drawing.Size(288, 18)
        Me.Label_Gesamtdruckverlust_Abluft.TabIndex = 131
        Me.Label_Gesamtdruckverlust_Abluft.Text = "Gesamtdruckverlust Abluft"
        Me.Label_Gesamtdruckverlust_Abluft.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Abluftventilator_vorhanden
        '
        Me.Check_Abluftventilator_vorhanden.AutoSize = True
        Me.Check_Abluftventilator_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Abluftventilator_vorhanden.Enabled = False
        Me.Check_Abluftventilator_vorhanden.Location = New System.Drawing.Point(320, 43)
        Me.Check_Abluftventilator_vorhanden.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Check_Abluftventilator_vorhanden.Name = "Check_Abluftventilator_vorhanden"
        Me.Check_Abluftventilator_vorhanden.Size = New System.Drawing.Size(196, 21)
        Me.Check_Abluftventilator_vorhanden.TabIndex = 0
        Me.Check_Abluftventilator_vorhanden.Text = "Abluftventilator vorhanden"
        Me.Check_Abluftventilator_vorhanden.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.Frame_Uebergabe_Verteilung)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-13333, -12308)
        Me.UltraTabPageControl9.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(1128, 262)
        '
        'Frame_Uebergabe_Verteilung
        '
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Text_Verteilung_Oberflaeche)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Label15)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Label_Verteilung_Oberflaeche)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Auswahl_Verteilung_Lage)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Label_Verteilung_Lage)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Text_Nutzungsgrad_Uebergabe_Kuehlen)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Label2)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Label_Nutzungsgrad_Uebergabe_Kuehlen)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Text_Nutzungsgrad_Uebergabe_Heizen)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Label9)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Label_Nutzungsgrad_Uebergabe_Heizen)
        Me.Frame_Uebergabe_Verteilung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Uebergabe_Verteilung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Uebergabe_Verteilung.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Uebergabe_Verteilung.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Frame_Uebergabe_Verteilung.Name = "Frame_Uebergabe_Verteilung"
        Me.Frame_Uebergabe_Verteilung.Size = New System.Drawing.Size(1128, 262)
        Me.Frame_Uebergabe_Verteilung.TabIndex = 0
        Me.Frame_Uebergabe_Verteilung.Text = "Übergabe/Verteilung"
        Me.Frame_Uebergabe_Verteilung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_Verteilung_Oberflaeche
        '
        Me.Text_Verteilung_Oberflaeche.DecimalPlaces = 2
        Me.Text_Verteilung_Oberflaeche.Location = New System.Drawing.Point(319, 138)
        Me.Text_Verteilung_Oberflaeche.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Text_Verteilung_Oberflaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Verteilung_Oberflaeche.Name = "Text_Verteilung_Oberflaeche"
        Me.Text_Verteilung_Oberflaeche.Size = New System.Drawing.Size(117, 22)
        Me.Text_Verteilung_Oberflaeche.TabIndex = 3
        Me.Text_Verteilung_Oberflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(260, 140)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 17)
        Me.Label15.TabIndex = 132
        Me.Label15.Text = "[m²]"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Verteilung_Oberflaeche
        '
        Me.Label_Verteilung_Oberflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verteilung_Oberflaeche.Location = New System.Drawing.Point(32, 138)
        Me.Label_Verteilung_Oberflaeche.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Verteilung_Oberflaeche.Name = "Label_Verteilung_Oberflaeche"
        Me.Label_Verteilung_Oberflaeche.Size = New System.Drawing.Size(288, 20)
        Me.Label_Verteilung_Oberflaeche.TabIndex = 133
        Me.Label_Verteilung_Oberflaeche.Text = "Oberfläche Verteilung außerhalb"
        Me.Label_Verteilung_Oberflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Verteilung_Lage
        '
        Me.Auswahl_Verteilung_Lage.DropDownHeight = 250
        Me.Auswahl_Verteilung_Lage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Verteilung_Lage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Verteilung_Lage.IntegralHeight = False
        Me.Auswahl_Verteilung_Lage.Location = New System.Drawing.Point(319, 105)
        Me.Auswahl_Verteilung_Lage.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Auswahl_Verteilung_Lage.Name = "Auswahl_Verteilung_Lage"
        Me.Auswahl_Verteilung_Lage.Size = New System.Drawing.Size(515, 24)
        Me.Auswahl_Verteilung_Lage.TabIndex = 2
        '
        'Label_Verteilung_Lage
        '
        Me.Label_Verteilung_Lage.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verteilung_Lage.Location = New System.Drawing.Point(32, 106)
        Me.Label_Verteilung_Lage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Verteilung_Lage.Name = "Label_Verteilung_Lage"
        Me.Label_Verteilung_Lage.Size = New System.Drawing.Size(288, 20)
        Me.Label_Verteilung_Lage.TabIndex = 130
        Me.Label_Verteilung_Lage.Text = "Lage der Verteilung"
        Me.Label_Verteilung_Lage.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Nutzungsgrad_Uebergabe_Kuehlen
        '
        Me.Text_Nutzungsgrad_Uebergabe_Kuehlen.DecimalPlaces = 2
        Me.Text_Nutzungsgrad_Uebergabe_Kuehlen.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Nutzungsgrad_Uebergabe_Kuehlen.Location = New System.Drawing.Point(317, 73)
        Me.Text_Nutzungsgrad_Uebergabe_Kuehlen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Text_Nutzungsgrad_Uebergabe_Kuehlen.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Nutzungsgrad_Uebergabe_Kuehlen.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Nutzungsgrad_Uebergabe_Kuehlen.Name = "Text_Nutzungsgrad_Uebergabe_Kuehlen"
        Me.Text_Nutzungsgrad_Uebergabe_Kuehlen.Size = New System.Drawing.Size(117, 22)
        Me.Text_Nutzungsgrad_Uebergabe_Kuehlen.TabIndex = 1
        Me.Text_Nutzungsgrad_Uebergabe_Kuehlen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Nutzungsgrad_Uebergabe_Kuehlen.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(259, 75)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 17)
        Me.Label2.TabIndex = 127
        Me.Label2.Text = "[-]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Nutzungsgrad_Uebergabe_Kuehlen
        '
        Me.Label_Nutzungsgrad_Uebergabe_Kuehlen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzungsgrad_Uebergabe_Kuehlen.Location = New System.Drawing.Point(31, 73)
        Me.Label_Nutzungsgrad_Uebergabe_Kuehlen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Nutzungsgrad_Uebergabe_Kuehlen.Name = "Label_Nutzungsgrad_Uebergabe_Kuehlen"
        Me.Label_Nutzungsgrad_Uebergabe_Kuehlen.Size = New System.Drawing.Size(288, 20)
        Me.Label_Nutzungsgrad_Uebergabe_Kuehlen.TabIndex = 128
        Me.Label_Nutzungsgrad_Uebergabe_Kuehlen.Text = "Nutzungsgrad Übergabe Kühlen"
        Me.Label_Nutzungsgrad_Uebergabe_Kuehlen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Nutzungsgrad_Uebergabe_Heizen
        '
        Me.Text_Nutzungsgrad_Uebergabe_Heizen.DecimalPlaces = 2
        Me.Text_Nutzungsgrad_Uebergabe_Heizen.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Nutzungsgrad_Uebergabe_Heizen.Location = New System.Drawing.Point(319, 41)
        Me.Text_Nutzungsgrad_Uebergabe_Heizen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Text_Nutzungsgrad_Uebergabe_Heizen.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Nutzungsgrad_Uebergabe_Heizen.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Nutzungsgrad_Uebergabe_Heizen.Name = "Text_Nutzungsgrad_Uebergabe_Heizen"
        Me.Text_Nutzungsgrad_Uebergabe_Heizen.Size = New System.Drawing.Size(117, 22)
        Me.Text_Nutzungsgrad_Uebergabe_Heizen.TabIndex = 0
        Me.Text_Nutzungsgrad_Uebergabe_Heizen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Nutzungsgrad_Uebergabe_Heizen.Value = New Decimal(New Integer() {9, 0, 0, 65536})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(259, 43)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(21, 17)
        Me.Label9.TabIndex = 125
        Me.Label9.Text = "[-]"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Nutzungsgrad_Uebergabe_Heizen
        '
        Me.Label_Nutzungsgrad_Uebergabe_Heizen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzungsgrad_Uebergabe_Heizen.Location = New System.Drawing.Point(32, 41)
        Me.Label_Nutzungsgrad_Uebergabe_Heizen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Nutzungsgrad_Uebergabe_Heizen.Name = "Label_Nutzungsgrad_Uebergabe_Heizen"
        Me.Label_Nutzungsgrad_Uebergabe_Heizen.Size = New System.Drawing.Size(288, 20)
        Me.Label_Nutzungsgrad_Uebergabe_Heizen.TabIndex = 126
        Me.Label_Nutzungsgrad_Uebergabe_Heizen.Text = "Nutzungsgrad Übergabe Heizen"
        Me.Label_Nutzungsgrad_Uebergabe_Heizen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Frame_Referenzanlage)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-13333, -12308)
        Me.UltraTabPageControl2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(1128, 262)
        '
        'Frame_Referenzanlage
        '
        Me.Frame_Referenzanlage.Controls.Add(Me.Text_Referenzanlage_Beschreibung)
        Me.Frame_Referenzanlage.Controls.Add(Me.Label_Referenzanlage_Beschreibung)
        Me.Frame_Referenzanlage.Controls.Add(Me.Auswahl_Referenzanlage)
        Me.Frame_Referenzanlage.Controls.Add(Me.Label_Referenzanlage)
        Me.Frame_Referenzanlage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Referenzanlage.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Referenzanlage.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Referenzanlage.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Frame_Referenzanlage.Name = "Frame_Referenzanlage"
        Me.Frame_Referenzanlage.Size = New System.Drawing.Size(1128, 262)
        Me.Frame_Referenzanlage.TabIndex = 0
        Me.Frame_Referenzanlage.Text = "Referenzanlage"
        Me.Frame_Referenzanlage.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_Referenzanlage_Beschreibung
        '
        Me.Text_Referenzanlage_Beschreibung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Referenzanlage_Beschreibung.BackColor = System.Drawing.Color.Transparent
        Me.Text_Referenzanlage_Beschreibung.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Referenzanlage_Beschreibung.Location = New System.Drawing.Point(319, 78)
        Me.Text_Referenzanlage_Beschreibung.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Text_Referenzanlage_Beschreibung.Name = "Text_Referenzanlage_Beschreibung"
        Me.Text_Referenzanlage_Beschreibung.Size = New System.Drawing.Size(685, 164)
        Me.Text_Referenzanlage_Beschreibung.TabIndex = 162
        Me.Text_Referenzanlage_Beschreibung.Text = "Referenzanlage"
        '
        'Label_Referenzanlage_Beschreibung
        '
        Me.Label_Referenzanlage_Beschreibung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Referenzanlage_Beschreibung.Location = New System.Drawing.Point(31, 82)
        Me.Label_Referenzanlage_Beschreibung.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Referenzanlage_Beschreibung.Name = "Label_Referenzanlage_Beschreibung"
        Me.Label_Referenzanlage_Beschreibung.Size = New System.Drawing.Size(280, 20)
        Me.Label_Referenzanlage_Beschreibung.TabIndex = 161
        Me.Label_Referenzanlage_Beschreibung.Text = "Anlagenbeschreibung:"
        '
        'Auswahl_Referenzanlage
        '
        Me.Auswahl_Referenzanlage.DropDownHeight = 250
        Me.Auswahl_Referenzanlage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Referenzanlage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Referenzanlage.IntegralHeight = False
        Me.Auswahl_Referenzanlage.Location = New System.Drawing.Point(319, 42)
        Me.Auswahl_Referenzanlage.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Auswahl_Referenzanlage.Name = "Auswahl_Referenzanlage"
        Me.Auswahl_Referenzanlage.Size = New System.Drawing.Size(515, 24)
        Me.Auswahl_Referenzanlage.TabIndex = 0
        '
        'Label_Referenzanlage
        '
        Me.Label_Referenzanlage.BackColor = System.Drawing.Color.Transparent
        Me.Label_Referenzanlage.Location = New System.Drawing.Point(31, 43)
        Me.Label_Referenzanlage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Referenzanlage.Name = "Label_Referenzanlage"
        Me.Label_Referenzanlage.Size = New System.Drawing.Size(288, 20)
        Me.Label_Referenzanlage.TabIndex = 156
        Me.Label_Referenzanlage.Text = "Referenzanlage"
        Me.Label_Referenzanlage.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(1021, 15)
        Me.Button_OK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(147, 38)
        Me.Button_OK.TabIndex = 3
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(867, 15)
        Me.Button_Abbrechen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(147, 38)
        Me.Button_Abbrechen.TabIndex = 2
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'CheckAktiv
        '
        Me.CheckAktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckAktiv.AutoSize = True
        Me.CheckAktiv.Location = New System.Drawing.Point(735, 17)
        Me.CheckAktiv.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.Size = New System.Drawing.Size(60, 21)
        Me.CheckAktiv.TabIndex = 105
        Me.CheckAktiv.Text = "Aktiv"
        Me.CheckAktiv.UseVisualStyleBackColor = True
        Me.CheckAktiv.Visible = False
        '
        'Text_Bezeichnung
        '
        Me.Text_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Bezeichnung.Location = New System.Drawing.Point(147, 21)
        Me.Text_Bezeichnung.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Text_Bezeichnung.Name = "Text_Bezeichnung"
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(711, 22)
        Me.Text_Bezeichnung.TabIndex = 0
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.AutoSize = True
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(23, 25)
        Me.Label_Bezeichnung.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(90, 17)
        Me.Label_Bezeichnung.TabIndex = 106
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        '
        'Tab_Lueftung
        '
        Me.Tab_Lueftung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Lueftung.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab_Lueftung.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.Tab_Lueftung.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.Tab_Lueftung.Controls.Add(Me.UltraTabPageControl1)
        Me.Tab_Lueftung.Controls.Add(Me.UltraTabPageControl2)
        Me.Tab_Lueftung.Controls.Add(Me.UltraTabPageControl3)
        Me.Tab_Lueftung.Controls.Add(Me.UltraTabPageControl4)
        Me.Tab_Lueftung.Controls.Add(Me.UltraTabPageControl5)
        Me.Tab_Lueftung.Controls.Add(Me.UltraTabPageControl6)
        Me.Tab_Lueftung.Controls.Add(Me.UltraTabPageControl7)
        Me.Tab_Lueftung.Controls.Add(Me.UltraTabPageControl8)
        Me.Tab_Lueftung.Controls.Add(Me.UltraTabPageControl9)
        Me.Tab_Lueftung.Location = New System.Drawing.Point(16, 313)
        Me.Tab_Lueftung.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Tab_Lueftung.Name = "Tab_Lueftung"
        Me.Tab_Lueftung.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab_Lueftung.Size = New System.Drawing.Size(1152, 306)
        Me.Tab_Lueftung.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.WindowsXP
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.Tab_Lueftung.TabHeaderAreaAppearance = Appearance1
        Me.Tab_Lueftung.TabIndex = 1
        Me.Tab_Lueftung.TabPageMargins.Bottom = 10
        Me.Tab_Lueftung.TabPageMargins.Left = 10
        Me.Tab_Lueftung.TabPageMargins.Right = 10
        Me.Tab_Lueftung.TabPageMargins.Top = 10
        UltraTab1.Key = "Allgemeines"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Allgemeines"
        UltraTab5.Key = "Waermerueckgewinnung"
        UltraTab5.TabPage = Me.UltraTabPageControl5
        UltraTab5.Text = "Wärmerückgewinnung"
        UltraTab3.Key = "Heizregister"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Heizregister"
        UltraTab4.Key = "Kuehlregister"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Kühlregister"
        UltraTab8.Key = "Befeuchter"
        UltraTab8.TabPage = Me.UltraTabPageControl8
        UltraTab8.Text = "Befeuchter"
        UltraTab6.Key = "Zuluftventilator"
        UltraTab6.TabPage = Me.UltraTabPageControl6
        UltraTab6.Text = "Zuluftkanalnetz"
        UltraTab7.Key = "Abluftventilator"
        UltraTab7.TabPage = Me.UltraTabPageControl7
        UltraTab7.Text = "Abluftkanalnetz"
        UltraTab9.Key = "Uebergabe"
        UltraTab9.TabPage = Me.UltraTabPageControl9
        UltraTab9.Text = "Übergabe/Verteilung"
        UltraTab2.Key = "Referenzanlage"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Referenzanlage"
        Me.Tab_Lueftung.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab5, UltraTab3, UltraTab4, UltraTab8, UltraTab6, UltraTab7, UltraTab9, UltraTab2})
        Me.Tab_Lueftung.TabStop = False
        Me.Tab_Lueftung.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio2005
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(1128, 262)
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-13333, -12308)
        Me.UltraTabSharedControlsPage2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(752, 326)
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-13333, -12308)
        Me.UltraTabSharedControlsPage3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(752, 330)
        '
        'Text_Flaeche
        '
        Me.Text_Flaeche.Enabled = False
        Me.Text_Flaeche.Location = New System.Drawing.Point(304, 622)
        Me.Text_Flaeche.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Text_Flaeche.Name = "Text_Flaeche"
        Me.Text_Flaeche.Size = New System.Drawing.Size(116, 22)
        Me.Text_Flaeche.TabIndex = 114
        Me.Text_Flaeche.Text = "0"
        Me.Text_Flaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Flaeche.Visible = False
        '
        'Label_Flaeche
        '
        Me.Label_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaeche.Location = New System.Drawing.Point(16, 623)
        Me.Label_Flaeche.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Flaeche.Name = "Label_Flaeche"
        Me.Label_Flaeche.Size = New System.Drawing.Size(201, 20)
        Me.Label_Flaeche.TabIndex = 116
        Me.Label_Flaeche.Text = "Fläche"
        Me.Label_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Flaeche.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(225, 628)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 17)
        Me.Label4.TabIndex = 115
        Me.Label4.Text = "[m²]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label4.Visible = False
        '
        'Steuerelement_Anlage
        '
        Me.Steuerelement_Anlage.Abluftventilator_vorhanden = False
        Me.Steuerelement_Anlage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Steuerelement_Anlage.Anlagennummer = 0!
        Me.Steuerelement_Anlage.BackColor = System.Drawing.Color.White
        Me.Steuerelement_Anlage.Befeuchter_Typ = 0.0!
        Me.Steuerelement_Anlage.Befeuchter_vorhanden = False
        Me.Steuerelement_Anlage.DatenPfad = "C:\Users\Entwicklung\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\1m" & _
            "pm1oop01"
        Me.Steuerelement_Anlage.Feuchteanforderung = 0.0!
        Me.Steuerelement_Anlage.Heizregister_vorhanden = False
        Me.Steuerelement_Anlage.Kuehlregister_vorhanden = False
        Me.Steuerelement_Anlage.Location = New System.Drawing.Point(16, 60)
        Me.Steuerelement_Anlage.Margin = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.Steuerelement_Anlage.MinimumSize = New System.Drawing.Size(800, 246)
        Me.Steuerelement_Anlage.Name = "Steuerelement_Anlage"
        Me.Steuerelement_Anlage.RLT_Anlagentyp = 0.0!
        Me.Steuerelement_Anlage.Size = New System.Drawing.Size(1152, 246)
        Me.Steuerelement_Anlage.TabIndex = 107
        Me.Steuerelement_Anlage.Waermerueckgewinnung_vorhanden = False
        Me.Steuerelement_Anlage.WRG_Typ = 0.0!
        Me.Steuerelement_Anlage.Zuluftventilator_vorhanden = False
        '
        'Form_Anlage_Luftaufbereitung_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1184, 721)
        Me.Controls.Add(Me.Steuerelement_Anlage)
        Me.Controls.Add(Me.Text_Flaeche)
        Me.Controls.Add(Me.Label_Flaeche)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.CheckAktiv)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Controls.Add(Me.Tab_Lueftung)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "Form_Anlage_Luftaufbereitung_Detail"
        Me.Text = "Form_Anlage_Luftaufbereitung_Detail"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Allgemeines.ResumeLayout(False)
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.Frame_Waermerueckgewinnung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Waermerueckgewinnung.ResumeLayout(False)
        Me.Frame_Waermerueckgewinnung.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Frame_Heizregister, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Heizregister.ResumeLayout(False)
        Me.Frame_Heizregister.PerformLayout()
        CType(Me.Text_Ruecklauftemperatur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Vorlauftemperatur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Frame_Kuehlregister, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Kuehlregister.ResumeLayout(False)
        Me.Frame_Kuehlregister.PerformLayout()
        Me.UltraTabPageControl8.ResumeLayout(False)
        CType(Me.Frame_Befeuchter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Befeuchter.ResumeLayout(False)
        Me.Frame_Befeuchter.PerformLayout()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.Frame_Zuluftventilator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Zuluftventilator.ResumeLayout(False)
        Me.Frame_Zuluftventilator.PerformLayout()
        CType(Me.Text_Leistungsaufnahme_Zuluft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anlagenspezifische_Zulufttemperatur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Gesamtwirkungsgrad_Zuluft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Gesamtdruckverlust_Zuluft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        CType(Me.Frame_Abluftventilator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Abluftventilator.ResumeLayout(False)
        Me.Frame_Abluftventilator.PerformLayout()
        CType(Me.Text_Leistungsaufnahme_Abluft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Gesamtwirkungsgrad_Abluft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Gesamtdruckverlust_Abluft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl9.ResumeLayout(False)
        CType(Me.Frame_Uebergabe_Verteilung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Uebergabe_Verteilung.ResumeLayout(False)
        Me.Frame_Uebergabe_Verteilung.PerformLayout()
        CType(Me.Text_Verteilung_Oberflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Nutzungsgrad_Uebergabe_Kuehlen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Nutzungsgrad_Uebergabe_Heizen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Frame_Referenzanlage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Referenzanlage.ResumeLayout(False)
        CType(Me.Tab_Lueftung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Lueftung.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
