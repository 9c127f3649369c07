Partial Class Form_Bauteil_Fenster_Detail_NWB_WB_18599
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Zone = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Auswahl_Zone2 = New System.Windows.Forms.Label()
        Me.Button_Zone_Bauteillage1 = New System.Windows.Forms.RadioButton()
        Me.Auswahl_Zone2 = New System.Windows.Forms.ComboBox()
        Me.Button_Zone_Bauteillage2 = New System.Windows.Forms.RadioButton()
        Me.Label_Auswahl_Zone1 = New System.Windows.Forms.Label()
        Me.Auswahl_Zone1 = New System.Windows.Forms.ComboBox()
        Me.Frame_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Auswahl_Glastyp = New System.Windows.Forms.ComboBox()
        Me.Check_Sonnenschutzverglasung = New System.Windows.Forms.CheckBox()
        Me.Auswahl_Berechnungsart = New System.Windows.Forms.ComboBox()
        Me.Label_Berechnungsart = New System.Windows.Forms.Label()
        Me.Label_Zuordnung = New System.Windows.Forms.Label()
        Me.Auswahl_Himmelsrichtung = New System.Windows.Forms.ComboBox()
        Me.Auswahl_Nutzungsart = New System.Windows.Forms.ComboBox()
        Me.Label_Nutzungsart = New System.Windows.Forms.Label()
        Me.Frame_DIN10077 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_UWert_Abstandshalter = New System.Windows.Forms.NumericUpDown()
        Me.Label_Geometrie = New System.Windows.Forms.Label()
        Me.Text_UWert_Rahmen = New System.Windows.Forms.NumericUpDown()
        Me.Label_GWert = New System.Windows.Forms.Label()
        Me.Text_GWert = New System.Windows.Forms.NumericUpDown()
        Me.Label_UWert_Verglasung = New System.Windows.Forms.Label()
        Me.Text_UWert_Verglasung = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text_Rahmendicke = New System.Windows.Forms.NumericUpDown()
        Me.Label_Breite = New System.Windows.Forms.Label()
        Me.Text_Anzahl = New System.Windows.Forms.NumericUpDown()
        Me.Label_Hoehe = New System.Windows.Forms.Label()
        Me.Text_Bruestung = New System.Windows.Forms.NumericUpDown()
        Me.Label_Bruestungshoehe = New System.Windows.Forms.Label()
        Me.Text_Hoehe = New System.Windows.Forms.NumericUpDown()
        Me.Label_UWert_Rahmen = New System.Windows.Forms.Label()
        Me.Text_Breite = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label_Anzahl = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label_Verglasung = New System.Windows.Forms.Label()
        Me.Label_Rahmenbreite = New System.Windows.Forms.Label()
        Me.Auswahl_Verglasung = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label_Rahmen = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Auswahl_Rahmen = New System.Windows.Forms.ComboBox()
        Me.Label_UWert_Abstandshalter = New System.Windows.Forms.Label()
        Me.Label_Abstandshalter = New System.Windows.Forms.Label()
        Me.Auswahl_Abstandshalter = New System.Windows.Forms.ComboBox()
        Me.Frame_Herstellerwerte = New Infragistics.Win.Misc.UltraGroupBox()
        Me.FormelControl_Flaeche = New Steuerelement_Formelberechnung.FormelControl()
        Me.Label_D65 = New System.Windows.Forms.Label()
        Me.Label_Teta = New System.Windows.Forms.Label()
        Me.Einheit_Herstellerwerte_TD65 = New System.Windows.Forms.Label()
        Me.Text_Herstellerwerte_TD65 = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label_Herstellerwerte_Flaeche = New System.Windows.Forms.Label()
        Me.Label_Herstellerwerte_GWert = New System.Windows.Forms.Label()
        Me.Label_Herstellerwerte_UWert = New System.Windows.Forms.Label()
        Me.Text_Herstellerwerte_GWert = New System.Windows.Forms.NumericUpDown()
        Me.Text_Herstellerwerte_UWert = New System.Windows.Forms.NumericUpDown()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Abminderungsfaktor = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Text_gtot_14 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Text_gtot_15 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Text_gtot_16 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Text_gtot_17 = New System.Windows.Forms.TextBox()
        Me.Text_TD65 = New System.Windows.Forms.TextBox()
        Me.Text_gtot_13 = New System.Windows.Forms.TextBox()
        Me.Label_Te = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Text_Te = New System.Windows.Forms.TextBox()
        Me.Text_gtot_12 = New System.Windows.Forms.TextBox()
        Me.Label_TD65 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label_gtot_1 = New System.Windows.Forms.Label()
        Me.Text_gtot_11 = New System.Windows.Forms.TextBox()
        Me.Text_gtot_1 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Text_gtot_10 = New System.Windows.Forms.TextBox()
        Me.Text_gtot_2 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Text_gtot_9 = New System.Windows.Forms.TextBox()
        Me.Text_gtot_3 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Text_gtot_8 = New System.Windows.Forms.TextBox()
        Me.Text_gtot_4 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text_gtot_7 = New System.Windows.Forms.TextBox()
        Me.Text_gtot_5 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Text_gtot_6 = New System.Windows.Forms.TextBox()
        Me.Auswahl_Sonnenschutz_Typ = New System.Windows.Forms.ComboBox()
        Me.Label_Sonnenschutz_Typ = New System.Windows.Forms.Label()
        Me.Text_Tageslichtbereich_Breite = New System.Windows.Forms.NumericUpDown()
        Me.Text_Tageslichtbereich_Tiefe = New System.Windows.Forms.NumericUpDown()
        Me.Text_Rahmenanteil = New System.Windows.Forms.NumericUpDown()
        Me.Label_Tageslichtbereich = New System.Windows.Forms.Label()
        Me.Einheit_Tageslichtbereich_Breite = New System.Windows.Forms.Label()
        Me.Label_Tageslichtbereich_Breite = New System.Windows.Forms.Label()
        Me.Einheit_Tageslichtbereich_Tiefe = New System.Windows.Forms.Label()
        Me.Label_Tageslichtbereich_Tiefe = New System.Windows.Forms.Label()
        Me.Label_Verschattung_Standard = New System.Windows.Forms.Label()
        Me.Check_Verschattung_Standard = New System.Windows.Forms.CheckBox()
        Me.Auswahl_Sonnenschutz_Art = New System.Windows.Forms.ComboBox()
        Me.Label_Seitenwinkel = New System.Windows.Forms.Label()
        Me.Label_Horizontwinkel = New System.Windows.Forms.Label()
        Me.Label_Seitenwinkel_2 = New System.Windows.Forms.Label()
        Me.Label_Ueberhangwinkel = New System.Windows.Forms.Label()
        Me.Label_Sonnenschutz_Art = New System.Windows.Forms.Label()
        Me.Auswahl_Seitenwinkel = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Auswahl_Horizontwinkel = New System.Windows.Forms.ComboBox()
        Me.Label_Ueberhangwinkel_2 = New System.Windows.Forms.Label()
        Me.Label_Rahmenanteil = New System.Windows.Forms.Label()
        Me.Label_Horizontwinkel_2 = New System.Windows.Forms.Label()
        Me.Auswahl_Ueberhangwinkel = New System.Windows.Forms.ComboBox()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label_Flaeche = New System.Windows.Forms.Label()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.CheckAktiv = New System.Windows.Forms.CheckBox()
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label_Bezeichnung = New System.Windows.Forms.Label()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Label_UWert = New System.Windows.Forms.Label()
        Me.Button_Berechnen = New System.Windows.Forms.Button()
        Me.Check_Berechnung_Fensterflaechenanteil = New System.Windows.Forms.CheckBox()
        Me.UltraPanel1 = New Infragistics.Win.Misc.UltraPanel()
        Me.Auswahl_Referenzbauteil = New System.Windows.Forms.ComboBox()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Frame_Zone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Zone.SuspendLayout()
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Allgemeines.SuspendLayout()
        CType(Me.Frame_DIN10077, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_DIN10077.SuspendLayout()
        CType(Me.Text_UWert_Abstandshalter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_UWert_Rahmen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_GWert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_UWert_Verglasung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Rahmendicke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anzahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Bruestung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Hoehe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Breite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame_Herstellerwerte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Herstellerwerte.SuspendLayout()
        CType(Me.Text_Herstellerwerte_TD65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Herstellerwerte_GWert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Herstellerwerte_UWert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Frame_Abminderungsfaktor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Abminderungsfaktor.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.Text_Tageslichtbereich_Breite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Tageslichtbereich_Tiefe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Rahmenanteil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.UltraPanel1.ClientArea.SuspendLayout()
        Me.UltraPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Zone)
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Allgemeines)
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Herstellerwerte)
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_DIN10077)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(691, 551)
        '
        'Frame_Zone
        '
        Me.Frame_Zone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Zone.Controls.Add(Me.Label_Auswahl_Zone2)
        Me.Frame_Zone.Controls.Add(Me.Button_Zone_Bauteillage1)
        Me.Frame_Zone.Controls.Add(Me.Auswahl_Zone2)
        Me.Frame_Zone.Controls.Add(Me.Button_Zone_Bauteillage2)
        Me.Frame_Zone.Controls.Add(Me.Label_Auswahl_Zone1)
        Me.Frame_Zone.Controls.Add(Me.Auswahl_Zone1)
        Me.Frame_Zone.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Zone.Location = New System.Drawing.Point(3, 442)
        Me.Frame_Zone.Name = "Frame_Zone"
        Me.Frame_Zone.Size = New System.Drawing.Size(688, 110)
        Me.Frame_Zone.TabIndex = 2
        Me.Frame_Zone.Text = "Zonenzuordnung"
        Me.Frame_Zone.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label_Auswahl_Zone2
        '
        Me.Label_Auswahl_Zone2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Auswahl_Zone2.Enabled = False
        Me.Label_Auswahl_Zone2.Location = New System.Drawing.Point(14, 65)
        Me.Label_Auswahl_Zone2.Name = "Label_Auswahl_Zone2"
        Me.Label_Auswahl_Zone2.Size = New System.Drawing.Size(84, 21)
        Me.Label_Auswahl_Zone2.TabIndex = 68
        Me.Label_Auswahl_Zone2.Text = "Zone 2"
        Me.Label_Auswahl_Zone2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button_Zone_Bauteillage1
        '
        Me.Button_Zone_Bauteillage1.AutoSize = True
        Me.Button_Zone_Bauteillage1.BackColor = System.Drawing.Color.Transparent
        Me.Button_Zone_Bauteillage1.Location = New System.Drawing.Point(17, 24)
        Me.Button_Zone_Bauteillage1.Name = "Button_Zone_Bauteillage1"
        Me.Button_Zone_Bauteillage1.Size = New System.Drawing.Size(174, 17)
        Me.Button_Zone_Bauteillage1.TabIndex = 0
        Me.Button_Zone_Bauteillage1.Text = "Außenbauteil (gegen Außenluft)"
        Me.Button_Zone_Bauteillage1.UseVisualStyleBackColor = False
        '
        'Auswahl_Zone2
        '
        Me.Auswahl_Zone2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Zone2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Zone2.Enabled = False
        Me.Auswahl_Zone2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Zone2.Location = New System.Drawing.Point(104, 74)
        Me.Auswahl_Zone2.Name = "Auswahl_Zone2"
        Me.Auswahl_Zone2.Size = New System.Drawing.Size(569, 21)
        Me.Auswahl_Zone2.TabIndex = 3
        '
        'Button_Zone_Bauteillage2
        '
        Me.Button_Zone_Bauteillage2.AutoSize = True
        Me.Button_Zone_Bauteillage2.BackColor = System.Drawing.Color.Transparent
        Me.Button_Zone_Bauteillage2.Checked = True
        Me.Button_Zone_Bauteillage2.Location = New System.Drawing.Point(255, 24)
        Me.Button_Zone_Bauteillage2.Name = "Button_Zone_Bauteillage2"
        Me.Button_Zone_Bauteillage2.Size = New System.Drawing.Size(179, 17)
        Me.Button_Zone_Bauteillage2.TabIndex = 1
        Me.Button_Zone_Bauteillage2.TabStop = True
        Me.Button_Zone_Bauteillage2.Text = "Innenbauteil (zwischen 2 Zonen)"
        Me.Button_Zone_Bauteillage2.UseVisualStyleBackColor = False
        '
        'Label_Auswahl_Zone1
        '
        Me.Label_Auswahl_Zone1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Auswahl_Zone1.Location = New System.Drawing.Point(14, 38)
        Me.Label_Auswahl_Zone1.Name = "Label_Auswahl_Zone1"
        Me.Label_Auswahl_Zone1.Size = New System.Drawing.Size(84, 21)
        Me.Label_Auswahl_Zone1.TabIndex = 66
        Me.Label_Auswahl_Zone1.Text = "Zone 1"
        Me.Label_Auswahl_Zone1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Zone1
        '
        Me.Auswahl_Zone1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Zone1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Zone1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Zone1.Location = New System.Drawing.Point(104, 47)
        Me.Auswahl_Zone1.Name = "Auswahl_Zone1"
        Me.Auswahl_Zone1.Size = New System.Drawing.Size(569, 21)
        Me.Auswahl_Zone1.TabIndex = 2
        '
        'Frame_Allgemeines
        '
        Me.Frame_Allgemeines.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Allgemeines.Controls.Add(Me.Label31)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Glastyp)
        Me.Frame_Allgemeines.Controls.Add(Me.Check_Sonnenschutzverglasung)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Berechnungsart)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Berechnungsart)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Zuordnung)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Himmelsrichtung)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Nutzungsart)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Nutzungsart)
        Me.Frame_Allgemeines.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Allgemeines.Location = New System.Drawing.Point(0, 3)
        Me.Frame_Allgemeines.Name = "Frame_Allgemeines"
        Me.Frame_Allgemeines.Size = New System.Drawing.Size(688, 142)
        Me.Frame_Allgemeines.TabIndex = 0
        Me.Frame_Allgemeines.Text = "Allgemeines"
        Me.Frame_Allgemeines.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(16, 111)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(209, 16)
        Me.Label31.TabIndex = 159
        Me.Label31.Text = "Art der Verglasung"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Glastyp
        '
        Me.Auswahl_Glastyp.DropDownHeight = 200
        Me.Auswahl_Glastyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Glastyp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Glastyp.IntegralHeight = False
        Me.Auswahl_Glastyp.Location = New System.Drawing.Point(231, 110)
        Me.Auswahl_Glastyp.Name = "Auswahl_Glastyp"
        Me.Auswahl_Glastyp.Size = New System.Drawing.Size(256, 21)
        Me.Auswahl_Glastyp.TabIndex = 3
        '
        'Check_Sonnenschutzverglasung
        '
        Me.Check_Sonnenschutzverglasung.AutoSize = True
        Me.Check_Sonnenschutzverglasung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Sonnenschutzverglasung.Location = New System.Drawing.Point(493, 112)
        Me.Check_Sonnenschutzverglasung.Name = "Check_Sonnenschutzverglasung"
        Me.Check_Sonnenschutzverglasung.Size = New System.Drawing.Size(146, 17)
        Me.Check_Sonnenschutzverglasung.TabIndex = 4
        Me.Check_Sonnenschutzverglasung.Text = "Sonnenschutzverglasung"
        Me.Check_Sonnenschutzverglasung.UseVisualStyleBackColor = False
        '
        'Auswahl_Berechnungsart
        '
        Me.Auswahl_Berechnungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Berechnungsart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Berechnungsart.Location = New System.Drawing.Point(231, 29)
        Me.Auswahl_Berechnungsart.Name = "Auswahl_Berechnungsart"
        Me.Auswahl_Berechnungsart.Size = New System.Drawing.Size(417, 21)
        Me.Auswahl_Berechnungsart.TabIndex = 0
        '
        'Label_Berechnungsart
        '
        Me.Label_Berechnungsart.BackColor = System.Drawing.Color.Transparent
        Me.Label_Berechnungsart.Location = New System.Drawing.Point(15, 30)
        Me.Label_Berechnungsart.Name = "Label_Berechnungsart"
        Me.Label_Berechnungsart.Size = New System.Drawing.Size(209, 16)
        Me.Label_Berechnungsart.TabIndex = 157
        Me.Label_Berechnungsart.Text = "Berechnungsart"
        Me.Label_Berechnungsart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Zuordnung
        '
        Me.Label_Zuordnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Zuordnung.Location = New System.Drawing.Point(16, 84)
        Me.Label_Zuordnung.Name = "Label_Zuordnung"
        Me.Label_Zuordnung.Size = New System.Drawing.Size(209, 16)
        Me.Label_Zuordnung.TabIndex = 101
        Me.Label_Zuordnung.Text = "Zuordnung/Himmelsrichtung"
        Me.Label_Zuordnung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Himmelsrichtung
        '
        Me.Auswahl_Himmelsrichtung.DropDownHeight = 200
        Me.Auswahl_Himmelsrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Himmelsrichtung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Himmelsrichtung.IntegralHeight = False
        Me.Auswahl_Himmelsrichtung.Location = New System.Drawing.Point(231, 83)
        Me.Auswahl_Himmelsrichtung.Name = "Auswahl_Himmelsrichtung"
        Me.Auswahl_Himmelsrichtung.Size = New System.Drawing.Size(416, 21)
        Me.Auswahl_Himmelsrichtung.TabIndex = 2
        '
        'Auswahl_Nutzungsart
        '
        Me.Auswahl_Nutzungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Nutzungsart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Nutzungsart.Location = New System.Drawing.Point(231, 56)
        Me.Auswahl_Nutzungsart.Name = "Auswahl_Nutzungsart"
        Me.Auswahl_Nutzungsart.Size = New System.Drawing.Size(416, 21)
        Me.Auswahl_Nutzungsart.TabIndex = 1
        '
        'Label_Nutzungsart
        '
        Me.Label_Nutzungsart.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzungsart.Location = New System.Drawing.Point(15, 57)
        Me.Label_Nutzungsart.Name = "Label_Nutzungsart"
        Me.Label_Nutzungsart.Size = New System.Drawing.Size(209, 16)
        Me.Label_Nutzungsart.TabIndex = 100
        Me.Label_Nutzungsart.Text = "Nutzungsart"
        Me.Label_Nutzungsart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Frame_DIN10077
        '
        Me.Frame_DIN10077.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_DIN10077.Controls.Add(Me.Text_UWert_Abstandshalter)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Geometrie)
        Me.Frame_DIN10077.Controls.Add(Me.Text_UWert_Rahmen)
        Me.Frame_DIN10077.Controls.Add(Me.Label_GWert)
        Me.Frame_DIN10077.Controls.Add(Me.Text_GWert)
        Me.Frame_DIN10077.Controls.Add(Me.Label_UWert_Verglasung)
        Me.Frame_DIN10077.Controls.Add(Me.Text_UWert_Verglasung)
        Me.Frame_DIN10077.Controls.Add(Me.Label1)
        Me.Frame_DIN10077.Controls.Add(Me.Text_Rahmendicke)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Breite)
        Me.Frame_DIN10077.Controls.Add(Me.Text_Anzahl)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Hoehe)
        Me.Frame_DIN10077.Controls.Add(Me.Text_Bruestung)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Bruestungshoehe)
        Me.Frame_DIN10077.Controls.Add(Me.Text_Hoehe)
        Me.Frame_DIN10077.Controls.Add(Me.Label_UWert_Rahmen)
        Me.Frame_DIN10077.Controls.Add(Me.Text_Breite)
        Me.Frame_DIN10077.Controls.Add(Me.Label9)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Anzahl)
        Me.Frame_DIN10077.Controls.Add(Me.Label11)
        Me.Frame_DIN10077.Controls.Add(Me.Label22)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Verglasung)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Rahmenbreite)
        Me.Frame_DIN10077.Controls.Add(Me.Auswahl_Verglasung)
        Me.Frame_DIN10077.Controls.Add(Me.Label20)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Rahmen)
        Me.Frame_DIN10077.Controls.Add(Me.Label18)
        Me.Frame_DIN10077.Controls.Add(Me.Auswahl_Rahmen)
        Me.Frame_DIN10077.Controls.Add(Me.Label_UWert_Abstandshalter)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Abstandshalter)
        Me.Frame_DIN10077.Controls.Add(Me.Auswahl_Abstandshalter)
        Me.Frame_DIN10077.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_DIN10077.Location = New System.Drawing.Point(3, 153)
        Me.Frame_DIN10077.Name = "Frame_DIN10077"
        Me.Frame_DIN10077.Size = New System.Drawing.Size(688, 282)
        Me.Frame_DIN10077.TabIndex = 1
        Me.Frame_DIN10077.Text = "Berechnungsart DIN 10077-1"
        Me.Frame_DIN10077.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_UWert_Abstandshalter
        '
        Me.Text_UWert_Abstandshalter.DecimalPlaces = 2
        Me.Text_UWert_Abstandshalter.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_UWert_Abstandshalter.Location = New System.Drawing.Point(229, 251)
        Me.Text_UWert_Abstandshalter.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_UWert_Abstandshalter.Name = "Text_UWert_Abstandshalter"
        Me.Text_UWert_Abstandshalter.Size = New System.Drawing.Size(100, 20)
        Me.Text_UWert_Abstandshalter.TabIndex = 12
        Me.Text_UWert_Abstandshalter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Geometrie
        '
        Me.Label_Geometrie.BackColor = System.Drawing.Color.Transparent
        Me.Label_Geometrie.Location = New System.Drawing.Point(14, 44)
        Me.Label_Geometrie.Name = "Label_Geometrie"
        Me.Label_Geometrie.Size = New System.Drawing.Size(210, 16)
        Me.Label_Geometrie.TabIndex = 123
        Me.Label_Geometrie.Text = "Geometrie"
        Me.Label_Geometrie.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_UWert_Rahmen
        '
        Me.Text_UWert_Rahmen.DecimalPlaces = 2
        Me.Text_UWert_Rahmen.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_UWert_Rahmen.Location = New System.Drawing.Point(229, 198)
        Me.Text_UWert_Rahmen.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_UWert_Rahmen.Name = "Text_UWert_Rahmen"
        Me.Text_UWert_Rahmen.Size = New System.Drawing.Size(100, 20)
        Me.Text_UWert_Rahmen.TabIndex = 10
        Me.Text_UWert_Rahmen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_GWert
        '
        Me.Label_GWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_GWert.Location = New System.Drawing.Point(13, 146)
        Me.Label_GWert.Name = "Label_GWert"
        Me.Label_GWert.Size = New System.Drawing.Size(209, 16)
        Me.Label_GWert.TabIndex = 102
        Me.Label_GWert.Text = "G-Wert"
        Me.Label_GWert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_GWert
        '
        Me.Text_GWert.DecimalPlaces = 2
        Me.Text_GWert.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_GWert.Location = New System.Drawing.Point(229, 146)
        Me.Text_GWert.Maximum = New Decimal(New Integer() {99, 0, 0, 131072})
        Me.Text_GWert.Name = "Text_GWert"
        Me.Text_GWert.Size = New System.Drawing.Size(100, 20)
        Me.Text_GWert.TabIndex = 8
        Me.Text_GWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_UWert_Verglasung
        '
        Me.Label_UWert_Verglasung.BackColor = System.Drawing.Color.Transparent
        Me.Label_UWert_Verglasung.Location = New System.Drawing.Point(13, 120)
        Me.Label_UWert_Verglasung.Name = "Label_UWert_Verglasung"
        Me.Label_UWert_Verglasung.Size = New System.Drawing.Size(209, 16)
        Me.Label_UWert_Verglasung.TabIndex = 82
        Me.Label_UWert_Verglasung.Text = "U-Wert Verglasung"
        Me.Label_UWert_Verglasung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_UWert_Verglasung
        '
        Me.Text_UWert_Verglasung.DecimalPlaces = 2
        Me.Text_UWert_Verglasung.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_UWert_Verglasung.Location = New System.Drawing.Point(229, 120)
        Me.Text_UWert_Verglasung.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_UWert_Verglasung.Name = "Text_UWert_Verglasung"
        Me.Text_UWert_Verglasung.Size = New System.Drawing.Size(100, 20)
        Me.Text_UWert_Verglasung.TabIndex = 6
        Me.Text_UWert_Verglasung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(167, 122)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 104
        Me.Label1.Text = "[W/(m²K)]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Rahmendicke
        '
        Me.Text_Rahmendicke.DecimalPlaces = 2
        Me.Text_Rahmendicke.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Rahmendicke.Location = New System.Drawing.Point(229, 69)
        Me.Text_Rahmendicke.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Rahmendicke.Name = "Text_Rahmendicke"
        Me.Text_Rahmendicke.Size = New System.Drawing.Size(100, 20)
        Me.Text_Rahmendicke.TabIndex = 4
        Me.Text_Rahmendicke.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Breite
        '
        Me.Label_Breite.BackColor = System.Drawing.Color.Transparent
        Me.Label_Breite.Location = New System.Drawing.Point(229, 24)
        Me.Label_Breite.Name = "Label_Breite"
        Me.Label_Breite.Size = New System.Drawing.Size(100, 16)
        Me.Label_Breite.TabIndex = 108
        Me.Label_Breite.Text = "Fensterbreite [m]"
        Me.Label_Breite.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Text_Anzahl
        '
        Me.Text_Anzahl.Location = New System.Drawing.Point(547, 44)
        Me.Text_Anzahl.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Anzahl.Name = "Text_Anzahl"
        Me.Text_Anzahl.Size = New System.Drawing.Size(100, 20)
        Me.Text_Anzahl.TabIndex = 3
        Me.Text_Anzahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Hoehe
        '
        Me.Label_Hoehe.BackColor = System.Drawing.Color.Transparent
        Me.Label_Hoehe.Location = New System.Drawing.Point(335, 24)
        Me.Label_Hoehe.Name = "Label_Hoehe"
        Me.Label_Hoehe.Size = New System.Drawing.Size(100, 16)
        Me.Label_Hoehe.TabIndex = 111
        Me.Label_Hoehe.Text = "Fensterhöhe [m]"
        Me.Label_Hoehe.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Text_Bruestung
        '
        Me.Text_Bruestung.DecimalPlaces = 2
        Me.Text_Bruestung.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Bruestung.Location = New System.Drawing.Point(441, 44)
        Me.Text_Bruestung.Name = "Text_Bruestung"
        Me.Text_Bruestung.Size = New System.Drawing.Size(100, 20)
        Me.Text_Bruestung.TabIndex = 2
        Me.Text_Bruestung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Bruestungshoehe
        '
        Me.Label_Bruestungshoehe.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bruestungshoehe.Location = New System.Drawing.Point(441, 24)
        Me.Label_Bruestungshoehe.Name = "Label_Bruestungshoehe"
        Me.Label_Bruestungshoehe.Size = New System.Drawing.Size(100, 16)
        Me.Label_Bruestungshoehe.TabIndex = 114
        Me.Label_Bruestungshoehe.Text = "Brüstungshöhe [m]"
        Me.Label_Bruestungshoehe.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Text_Hoehe
        '
        Me.Text_Hoehe.DecimalPlaces = 2
        Me.Text_Hoehe.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Hoehe.Location = New System.Drawing.Point(335, 44)
        Me.Text_Hoehe.Name = "Text_Hoehe"
        Me.Text_Hoehe.Size = New System.Drawing.Size(100, 20)
        Me.Text_Hoehe.TabIndex = 1
        Me.Text_Hoehe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_UWert_Rahmen
        '
        Me.Label_UWert_Rahmen.BackColor = System.Drawing.Color.Transparent
        Me.Label_UWert_Rahmen.Location = New System.Drawing.Point(13, 199)
        Me.Label_UWert_Rahmen.Name = "Label_UWert_Rahmen"
        Me.Label_UWert_Rahmen.Size = New System.Drawing.Size(209, 16)
        Me.Label_UWert_Rahmen.TabIndex = 117
        Me.Label_UWert_Rahmen.Text = "U-Wert Rahmen"
        Me.Label_UWert_Rahmen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Breite
        '
        Me.Text_Breite.DecimalPlaces = 2
        Me.Text_Breite.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Breite.Location = New System.Drawing.Point(229, 44)
        Me.Text_Breite.Name = "Text_Breite"
        Me.Text_Breite.Size = New System.Drawing.Size(100, 20)
        Me.Text_Breite.TabIndex = 0
        Me.Text_Breite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(167, 201)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 13)
        Me.Label9.TabIndex = 118
        Me.Label9.Text = "[W/(m²K)]"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Anzahl
        '
        Me.Label_Anzahl.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl.Location = New System.Drawing.Point(547, 24)
        Me.Label_Anzahl.Name = "Label_Anzahl"
        Me.Label_Anzahl.Size = New System.Drawing.Size(100, 16)
        Me.Label_Anzahl.TabIndex = 144
        Me.Label_Anzahl.Text = "Anzahl  [m]"
        Me.Label_Anzahl.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(167, 148)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 13)
        Me.Label11.TabIndex = 119
        Me.Label11.Text = "[-]"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(167, 72)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(21, 13)
        Me.Label22.TabIndex = 142
        Me.Label22.Text = "[m]"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Verglasung
        '
        Me.Label_Verglasung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verglasung.Location = New System.Drawing.Point(13, 95)
        Me.Label_Verglasung.Name = "Label_Verglasung"
        Me.Label_Verglasung.Size = New System.Drawing.Size(209, 16)
        Me.Label_Verglasung.TabIndex = 131
        Me.Label_Verglasung.Text = "Verglasung"
        Me.Label_Verglasung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Rahmenbreite
        '
        Me.Label_Rahmenbreite.BackColor = System.Drawing.Color.Transparent
        Me.Label_Rahmenbreite.Location = New System.Drawing.Point(14, 70)
        Me.Label_Rahmenbreite.Name = "Label_Rahmenbreite"
        Me.Label_Rahmenbreite.Size = New System.Drawing.Size(210, 16)
        Me.Label_Rahmenbreite.TabIndex = 141
        Me.Label_Rahmenbreite.Text = "Rahmenbreite"
        Me.Label_Rahmenbreite.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Verglasung
        '
        Me.Auswahl_Verglasung.DropDownHeight = 200
        Me.Auswahl_Verglasung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Verglasung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Verglasung.IntegralHeight = False
        Me.Auswahl_Verglasung.Location = New System.Drawing.Point(229, 94)
        Me.Auswahl_Verglasung.Name = "Auswahl_Verglasung"
        Me.Auswahl_Verglasung.Size = New System.Drawing.Size(419, 21)
        Me.Auswahl_Verglasung.TabIndex = 5
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label20.Location = New System.Drawing.Point(14, 248)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 20)
        Me.Label20.TabIndex = 139
        Me.Label20.Text = "y"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_Rahmen
        '
        Me.Label_Rahmen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Rahmen.Location = New System.Drawing.Point(13, 172)
        Me.Label_Rahmen.Name = "Label_Rahmen"
        Me.Label_Rahmen.Size = New System.Drawing.Size(209, 16)
        Me.Label_Rahmen.TabIndex = 133
        Me.Label_Rahmen.Text = "Rahmen"
        Me.Label_Rahmen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(167, 254)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(50, 13)
        Me.Label18.TabIndex = 138
        Me.Label18.Text = "[W/(mK)]"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Rahmen
        '
        Me.Auswahl_Rahmen.DropDownHeight = 200
        Me.Auswahl_Rahmen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Rahmen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Rahmen.IntegralHeight = False
        Me.Auswahl_Rahmen.Location = New System.Drawing.Point(229, 171)
        Me.Auswahl_Rahmen.Name = "Auswahl_Rahmen"
        Me.Auswahl_Rahmen.Size = New System.Drawing.Size(419, 21)
        Me.Auswahl_Rahmen.TabIndex = 9
        '
        'Label_UWert_Abstandshalter
        '
        Me.Label_UWert_Abstandshalter.BackColor = System.Drawing.Color.Transparent
        Me.Label_UWert_Abstandshalter.Location = New System.Drawing.Point(27, 252)
        Me.Label_UWert_Abstandshalter.Name = "Label_UWert_Abstandshalter"
        Me.Label_UWert_Abstandshalter.Size = New System.Drawing.Size(187, 16)
        Me.Label_UWert_Abstandshalter.TabIndex = 137
        Me.Label_UWert_Abstandshalter.Text = "-Wert Übergang"
        Me.Label_UWert_Abstandshalter.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Abstandshalter
        '
        Me.Label_Abstandshalter.BackColor = System.Drawing.Color.Transparent
        Me.Label_Abstandshalter.Location = New System.Drawing.Point(13, 225)
        Me.Label_Abstandshalter.Name = "Label_Abstandshalter"
        Me.Label_Abstandshalter.Size = New System.Drawing.Size(209, 16)
        Me.Label_Abstandshalter.TabIndex = 135
        Me.Label_Abstandshalter.Text = "Abstandshalter (Verglasung-Rahmen)"
        Me.Label_Abstandshalter.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Abstandshalter
        '
        Me.Auswahl_Abstandshalter.DropDownHeight = 200
        Me.Auswahl_Abstandshalter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Abstandshalter.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Abstandshalter.IntegralHeight = False
        Me.Auswahl_Abstandshalter.Location = New System.Drawing.Point(229, 224)
        Me.Auswahl_Abstandshalter.Name = "Auswahl_Abstandshalter"
        Me.Auswahl_Abstandshalter.Size = New System.Drawing.Size(419, 21)
        Me.Auswahl_Abstandshalter.TabIndex = 11
        '
        'Frame_Herstellerwerte
        '
        Me.Frame_Herstellerwerte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Herstellerwerte.Controls.Add(Me.FormelControl_Flaeche)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Text_Herstellerwerte_UWert)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Auswahl_Referenzbauteil)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Text_Herstellerwerte_GWert)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Text_Herstellerwerte_TD65)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Label_D65)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Label_Teta)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Einheit_Herstellerwerte_TD65)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Label21)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Label24)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Label25)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Label_Herstellerwerte_Flaeche)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Label_Herstellerwerte_GWert)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Label_Herstellerwerte_UWert)
        Me.Frame_Herstellerwerte.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Herstellerwerte.Location = New System.Drawing.Point(3, 154)
        Me.Frame_Herstellerwerte.Name = "Frame_Herstellerwerte"
        Me.Frame_Herstellerwerte.Size = New System.Drawing.Size(688, 282)
        Me.Frame_Herstellerwerte.TabIndex = 0
        Me.Frame_Herstellerwerte.Text = "Herstellerwerte"
        Me.Frame_Herstellerwerte.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        Me.Frame_Herstellerwerte.Visible = False
        '
        'FormelControl_Flaeche
        '
        Me.FormelControl_Flaeche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Flaeche.Formel = ""
        Me.FormelControl_Flaeche.Location = New System.Drawing.Point(230, 30)
        Me.FormelControl_Flaeche.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Flaeche.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Flaeche.Nachkommastellen = 2.0!
        Me.FormelControl_Flaeche.Name = "FormelControl_Flaeche"
        Me.FormelControl_Flaeche.Size = New System.Drawing.Size(422, 20)
        Me.FormelControl_Flaeche.TabIndex = 0
        Me.FormelControl_Flaeche.Wert = 0.0!
        '
        'Label_D65
        '
        Me.Label_D65.BackColor = System.Drawing.Color.Transparent
        Me.Label_D65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_D65.Location = New System.Drawing.Point(26, 114)
        Me.Label_D65.Name = "Label_D65"
        Me.Label_D65.Size = New System.Drawing.Size(71, 16)
        Me.Label_D65.TabIndex = 129
        Me.Label_D65.Text = "D65"
        Me.Label_D65.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Teta
        '
        Me.Label_Teta.BackColor = System.Drawing.Color.Transparent
        Me.Label_Teta.Font = New System.Drawing.Font("Symbol", 14.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label_Teta.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Teta.Location = New System.Drawing.Point(13, 104)
        Me.Label_Teta.Name = "Label_Teta"
        Me.Label_Teta.Size = New System.Drawing.Size(36, 21)
        Me.Label_Teta.TabIndex = 128
        Me.Label_Teta.Text = "t"
        Me.Label_Teta.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_Herstellerwerte_TD65
        '
        Me.Einheit_Herstellerwerte_TD65.AutoSize = True
        Me.Einheit_Herstellerwerte_TD65.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Herstellerwerte_TD65.Location = New System.Drawing.Point(168, 111)
        Me.Einheit_Herstellerwerte_TD65.Name = "Einheit_Herstellerwerte_TD65"
        Me.Einheit_Herstellerwerte_TD65.Size = New System.Drawing.Size(16, 13)
        Me.Einheit_Herstellerwerte_TD65.TabIndex = 127
        Me.Einheit_Herstellerwerte_TD65.Text = "[-]"
        Me.Einheit_Herstellerwerte_TD65.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Herstellerwerte_TD65
        '
        Me.Text_Herstellerwerte_TD65.DecimalPlaces = 2
        Me.Text_Herstellerwerte_TD65.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Herstellerwerte_TD65.Location = New System.Drawing.Point(230, 108)
        Me.Text_Herstellerwerte_TD65.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Herstellerwerte_TD65.Name = "Text_Herstellerwerte_TD65"
        Me.Text_Herstellerwerte_TD65.Size = New System.Drawing.Size(78, 20)
        Me.Text_Herstellerwerte_TD65.TabIndex = 3
        Me.Text_Herstellerwerte_TD65.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(168, 33)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(24, 13)
        Me.Label21.TabIndex = 124
        Me.Label21.Text = "[m²]"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(168, 85)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(16, 13)
        Me.Label24.TabIndex = 119
        Me.Label24.Text = "[-]"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(168, 59)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 13)
        Me.Label25.TabIndex = 104
        Me.Label25.Text = "[W/(m²K)]"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Herstellerwerte_Flaeche
        '
        Me.Label_Herstellerwerte_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Herstellerwerte_Flaeche.Location = New System.Drawing.Point(15, 30)
        Me.Label_Herstellerwerte_Flaeche.Name = "Label_Herstellerwerte_Flaeche"
        Me.Label_Herstellerwerte_Flaeche.Size = New System.Drawing.Size(210, 16)
        Me.Label_Herstellerwerte_Flaeche.TabIndex = 123
        Me.Label_Herstellerwerte_Flaeche.Text = "Fläche"
        Me.Label_Herstellerwerte_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Herstellerwerte_GWert
        '
        Me.Label_Herstellerwerte_GWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_Herstellerwerte_GWert.Location = New System.Drawing.Point(14, 82)
        Me.Label_Herstellerwerte_GWert.Name = "Label_Herstellerwerte_GWert"
        Me.Label_Herstellerwerte_GWert.Size = New System.Drawing.Size(209, 16)
        Me.Label_Herstellerwerte_GWert.TabIndex = 102
        Me.Label_Herstellerwerte_GWert.Text = "G-Wert"
        Me.Label_Herstellerwerte_GWert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Herstellerwerte_UWert
        '
        Me.Label_Herstellerwerte_UWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_Herstellerwerte_UWert.Location = New System.Drawing.Point(14, 56)
        Me.Label_Herstellerwerte_UWert.Name = "Label_Herstellerwerte_UWert"
        Me.Label_Herstellerwerte_UWert.Size = New System.Drawing.Size(209, 16)
        Me.Label_Herstellerwerte_UWert.TabIndex = 82
        Me.Label_Herstellerwerte_UWert.Text = "U-Wert Gesamt"
        Me.Label_Herstellerwerte_UWert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Herstellerwerte_GWert
        '
        Me.Text_Herstellerwerte_GWert.DecimalPlaces = 2
        Me.Text_Herstellerwerte_GWert.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Herstellerwerte_GWert.Location = New System.Drawing.Point(230, 82)
        Me.Text_Herstellerwerte_GWert.Maximum = New Decimal(New Integer() {99, 0, 0, 131072})
        Me.Text_Herstellerwerte_GWert.Name = "Text_Herstellerwerte_GWert"
        Me.Text_Herstellerwerte_GWert.Size = New System.Drawing.Size(78, 20)
        Me.Text_Herstellerwerte_GWert.TabIndex = 2
        Me.Text_Herstellerwerte_GWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Herstellerwerte_UWert
        '
        Me.Text_Herstellerwerte_UWert.DecimalPlaces = 4
        Me.Text_Herstellerwerte_UWert.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Herstellerwerte_UWert.Location = New System.Drawing.Point(230, 56)
        Me.Text_Herstellerwerte_UWert.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Herstellerwerte_UWert.Name = "Text_Herstellerwerte_UWert"
        Me.Text_Herstellerwerte_UWert.Size = New System.Drawing.Size(78, 20)
        Me.Text_Herstellerwerte_UWert.TabIndex = 1
        Me.Text_Herstellerwerte_UWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Frame_Abminderungsfaktor)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(691, 551)
        '
        'Frame_Abminderungsfaktor
        '
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.UltraGroupBox1)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Auswahl_Sonnenschutz_Typ)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Sonnenschutz_Typ)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Text_Tageslichtbereich_Breite)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Text_Tageslichtbereich_Tiefe)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Text_Rahmenanteil)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Tageslichtbereich)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Einheit_Tageslichtbereich_Breite)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Tageslichtbereich_Breite)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Einheit_Tageslichtbereich_Tiefe)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Tageslichtbereich_Tiefe)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Verschattung_Standard)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Check_Verschattung_Standard)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Auswahl_Sonnenschutz_Art)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Seitenwinkel)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Horizontwinkel)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Seitenwinkel_2)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Ueberhangwinkel)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Sonnenschutz_Art)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Auswahl_Seitenwinkel)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.PictureBox1)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label2)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Auswahl_Horizontwinkel)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Ueberhangwinkel_2)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Rahmenanteil)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Horizontwinkel_2)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Auswahl_Ueberhangwinkel)
        Me.Frame_Abminderungsfaktor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Abminderungsfaktor.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Abminderungsfaktor.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Abminderungsfaktor.Name = "Frame_Abminderungsfaktor"
        Me.Frame_Abminderungsfaktor.Size = New System.Drawing.Size(691, 551)
        Me.Frame_Abminderungsfaktor.TabIndex = 0
        Me.Frame_Abminderungsfaktor.Text = "Abminderungsfaktoren"
        Me.Frame_Abminderungsfaktor.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.Label7)
        Me.UltraGroupBox1.Controls.Add(Me.Text_gtot_14)
        Me.UltraGroupBox1.Controls.Add(Me.Label28)
        Me.UltraGroupBox1.Controls.Add(Me.Text_gtot_15)
        Me.UltraGroupBox1.Controls.Add(Me.Label29)
        Me.UltraGroupBox1.Controls.Add(Me.Text_gtot_16)
        Me.UltraGroupBox1.Controls.Add(Me.Label30)
        Me.UltraGroupBox1.Controls.Add(Me.Text_gtot_17)
        Me.UltraGroupBox1.Controls.Add(Me.Text_TD65)
        Me.UltraGroupBox1.Controls.Add(Me.Text_gtot_13)
        Me.UltraGroupBox1.Controls.Add(Me.Label_Te)
        Me.UltraGroupBox1.Controls.Add(Me.Label19)
        Me.UltraGroupBox1.Controls.Add(Me.Text_Te)
        Me.UltraGroupBox1.Controls.Add(Me.Text_gtot_12)
        Me.UltraGroupBox1.Controls.Add(Me.Label_TD65)
        Me.UltraGroupBox1.Controls.Add(Me.Label17)
        Me.UltraGroupBox1.Controls.Add(Me.Label_gtot_1)
        Me.UltraGroupBox1.Controls.Add(Me.Text_gtot_11)
        Me.UltraGroupBox1.Controls.Add(Me.Text_gtot_1)
        Me.UltraGroupBox1.Controls.Add(Me.Label16)
        Me.UltraGroupBox1.Controls.Add(Me.Label5)
        Me.UltraGroupBox1.Controls.Add(Me.Text_gtot_10)
        Me.UltraGroupBox1.Controls.Add(Me.Text_gtot_2)
        Me.UltraGroupBox1.Controls.Add(Me.Label15)
        Me.UltraGroupBox1.Controls.Add(Me.Label6)
        Me.UltraGroupBox1.Controls.Add(Me.Text_gtot_9)
        Me.UltraGroupBox1.Controls.Add(Me.Text_gtot_3)
        Me.UltraGroupBox1.Controls.Add(Me.Label14)
        Me.UltraGroupBox1.Controls.Add(Me.Label8)
        Me.UltraGroupBox1.Controls.Add(Me.Text_gtot_8)
        Me.UltraGroupBox1.Controls.Add(Me.Text_gtot_4)
        Me.UltraGroupBox1.Controls.Add(Me.Label13)
        Me.UltraGroupBox1.Controls.Add(Me.Label3)
        Me.UltraGroupBox1.Controls.Add(Me.Text_gtot_7)
        Me.UltraGroupBox1.Controls.Add(Me.Text_gtot_5)
        Me.UltraGroupBox1.Controls.Add(Me.Label10)
        Me.UltraGroupBox1.Controls.Add(Me.Label4)
        Me.UltraGroupBox1.Controls.Add(Me.Text_gtot_6)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(400, 150)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(291, 344)
        Me.UltraGroupBox1.TabIndex = 6
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        Me.UltraGroupBox1.Visible = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(16, 233)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 16)
        Me.Label7.TabIndex = 164
        Me.Label7.Text = "gtot 14"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_14
        '
        Me.Text_gtot_14.Location = New System.Drawing.Point(73, 232)
        Me.Text_gtot_14.Name = "Text_gtot_14"
        Me.Text_gtot_14.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_14.TabIndex = 160
        Me.Text_gtot_14.Text = "0"
        Me.Text_gtot_14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(16, 259)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(50, 16)
        Me.Label28.TabIndex = 165
        Me.Label28.Text = "gtot 15"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_15
        '
        Me.Text_gtot_15.Location = New System.Drawing.Point(73, 258)
        Me.Text_gtot_15.Name = "Text_gtot_15"
        Me.Text_gtot_15.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_15.TabIndex = 161
        Me.Text_gtot_15.Text = "0"
        Me.Text_gtot_15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(16, 285)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(50, 16)
        Me.Label29.TabIndex = 166
        Me.Label29.Text = "gtot 16"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_16
        '
        Me.Text_gtot_16.Location = New System.Drawing.Point(73, 284)
        Me.Text_gtot_16.Name = "Text_gtot_16"
        Me.Text_gtot_16.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_16.TabIndex = 162
        Me.Text_gtot_16.Text = "0"
        Me.Text_gtot_16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(16, 311)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(50, 16)
        Me.Label30.TabIndex = 167
        Me.Label30.Text = "gtot 17"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_17
        '
        Me.Text_gtot_17.Location = New System.Drawing.Point(73, 310)
        Me.Text_gtot_17.Name = "Text_gtot_17"
        Me.Text_gtot_17.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_17.TabIndex = 163
        Me.Text_gtot_17.Text = "0"
        Me.Text_gtot_17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_TD65
        '
        Me.Text_TD65.Location = New System.Drawing.Point(73, 50)
        Me.Text_TD65.Name = "Text_TD65"
        Me.Text_TD65.Size = New System.Drawing.Size(60, 20)
        Me.Text_TD65.TabIndex = 1
        Me.Text_TD65.Text = "0"
        Me.Text_TD65.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_gtot_13
        '
        Me.Text_gtot_13.Location = New System.Drawing.Point(202, 206)
        Me.Text_gtot_13.Name = "Text_gtot_13"
        Me.Text_gtot_13.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_13.TabIndex = 14
        Me.Text_gtot_13.Text = "0"
        Me.Text_gtot_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Te
        '
        Me.Label_Te.BackColor = System.Drawing.Color.Transparent
        Me.Label_Te.Location = New System.Drawing.Point(16, 25)
        Me.Label_Te.Name = "Label_Te"
        Me.Label_Te.Size = New System.Drawing.Size(50, 16)
        Me.Label_Te.TabIndex = 131
        Me.Label_Te.Text = "Te"
        Me.Label_Te.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(145, 207)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(50, 16)
        Me.Label19.TabIndex = 159
        Me.Label19.Text = "gtot 13"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Te
        '
        Me.Text_Te.Location = New System.Drawing.Point(73, 24)
        Me.Text_Te.Name = "Text_Te"
        Me.Text_Te.Size = New System.Drawing.Size(60, 20)
        Me.Text_Te.TabIndex = 0
        Me.Text_Te.Text = "0"
        Me.Text_Te.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_gtot_12
        '
        Me.Text_gtot_12.Location = New System.Drawing.Point(202, 180)
        Me.Text_gtot_12.Name = "Text_gtot_12"
        Me.Text_gtot_12.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_12.TabIndex = 13
        Me.Text_gtot_12.Text = "0"
        Me.Text_gtot_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_TD65
        '
        Me.Label_TD65.BackColor = System.Drawing.Color.Transparent
        Me.Label_TD65.Location = New System.Drawing.Point(16, 51)
        Me.Label_TD65.Name = "Label_TD65"
        Me.Label_TD65.Size = New System.Drawing.Size(50, 16)
        Me.Label_TD65.TabIndex = 133
        Me.Label_TD65.Text = "TD65"
        Me.Label_TD65.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(145, 181)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(50, 16)
        Me.Label17.TabIndex = 157
        Me.Label17.Text = "gtot 12"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_gtot_1
        '
        Me.Label_gtot_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_gtot_1.Location = New System.Drawing.Point(16, 77)
        Me.Label_gtot_1.Name = "Label_gtot_1"
        Me.Label_gtot_1.Size = New System.Drawing.Size(50, 16)
        Me.Label_gtot_1.TabIndex = 135
        Me.Label_gtot_1.Text = "gtot 1"
        Me.Label_gtot_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_11
        '
        Me.Text_gtot_11.Location = New System.Drawing.Point(202, 154)
        Me.Text_gtot_11.Name = "Text_gtot_11"
        Me.Text_gtot_11.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_11.TabIndex = 12
        Me.Text_gtot_11.Text = "0"
        Me.Text_gtot_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_gtot_1
        '
        Me.Text_gtot_1.Location = New System.Drawing.Point(73, 76)
        Me.Text_gtot_1.Name = "Text_gtot_1"
        Me.Text_gtot_1.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_1.TabIndex = 2
        Me.Text_gtot_1.Text = "0"
        Me.Text_gtot_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(145, 155)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50, 16)
        Me.Label16.TabIndex = 155
        Me.Label16.Text = "gtot 11"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(16, 103)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 16)
        Me.Label5.TabIndex = 137
        Me.Label5.Text = "gtot 2"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_10
        '
        Me.Text_gtot_10.Location = New System.Drawing.Point(202, 128)
        Me.Text_gtot_10.Name = "Text_gtot_10"
        Me.Text_gtot_10.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_10.TabIndex = 11
        Me.Text_gtot_10.Text = "0"
        Me.Text_gtot_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_gtot_2
        '
        Me.Text_gtot_2.Location = New System.Drawing.Point(73, 102)
        Me.Text_gtot_2.Name = "Text_gtot_2"
        Me.Text_gtot_2.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_2.TabIndex = 3
        Me.Text_gtot_2.Text = "0"
        Me.Text_gtot_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(145, 129)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 16)
        Me.Label15.TabIndex = 153
        Me.Label15.Text = "gtot 10"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(16, 129)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 16)
        Me.Label6.TabIndex = 139
        Me.Label6.Text = "gtot 3"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_9
        '
        Me.Text_gtot_9.Location = New System.Drawing.Point(202, 102)
        Me.Text_gtot_9.Name = "Text_gtot_9"
        Me.Text_gtot_9.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_9.TabIndex = 10
        Me.Text_gtot_9.Text = "0"
        Me.Text_gtot_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_gtot_3
        '
        Me.Text_gtot_3.Location = New System.Drawing.Point(73, 128)
        Me.Text_gtot_3.Name = "Text_gtot_3"
        Me.Text_gtot_3.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_3.TabIndex = 4
        Me.Text_gtot_3.Text = "0"
        Me.Text_gtot_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(145, 103)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 16)
        Me.Label14.TabIndex = 151
        Me.Label14.Text = "gtot 9"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(16, 155)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 16)
        Me.Label8.TabIndex = 141
        Me.Label8.Text = "gtot 4"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_8
        '
        Me.Text_gtot_8.Location = New System.Drawing.Point(202, 76)
        Me.Text_gtot_8.Name = "Text_gtot_8"
        Me.Text_gtot_8.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_8.TabIndex = 9
        Me.Text_gtot_8.Text = "0"
        Me.Text_gtot_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_gtot_4
        '
        Me.Text_gtot_4.Location = New System.Drawing.Point(73, 154)
        Me.Text_gtot_4.Name = "Text_gtot_4"
        Me.Text_gtot_4.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_4.TabIndex = 5
        Me.Text_gtot_4.Text = "0"
        Me.Text_gtot_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(145, 77)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 16)
        Me.Label13.TabIndex = 149
        Me.Label13.Text = "gtot 8"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(16, 181)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 16)
        Me.Label3.TabIndex = 143
        Me.Label3.Text = "gtot 5"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_7
        '
        Me.Text_gtot_7.Location = New System.Drawing.Point(202, 51)
        Me.Text_gtot_7.Name = "Text_gtot_7"
        Me.Text_gtot_7.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_7.TabIndex = 8
        Me.Text_gtot_7.Text = "0"
        Me.Text_gtot_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_gtot_5
        '
        Me.Text_gtot_5.Location = New System.Drawing.Point(73, 180)
        Me.Text_gtot_5.Name = "Text_gtot_5"
        Me.Text_gtot_5.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_5.TabIndex = 6
        Me.Text_gtot_5.Text = "0"
        Me.Text_gtot_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(145, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 16)
        Me.Label10.TabIndex = 147
        Me.Label10.Text = "gtot 7"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(16, 207)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 16)
        Me.Label4.TabIndex = 145
        Me.Label4.Text = "gtot 6"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_6
        '
        Me.Text_gtot_6.Location = New System.Drawing.Point(73, 206)
        Me.Text_gtot_6.Name = "Text_gtot_6"
        Me.Text_gtot_6.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_6.TabIndex = 7
        Me.Text_gtot_6.Text = "0"
        Me.Text_gtot_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Auswahl_Sonnenschutz_Typ
        '
        Me.Auswahl_Sonnenschutz_Typ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Sonnenschutz_Typ.DropDownHeight = 250
        Me.Auswahl_Sonnenschutz_Typ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Sonnenschutz_Typ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Sonnenschutz_Typ.IntegralHeight = False
        Me.Auswahl_Sonnenschutz_Typ.Location = New System.Drawing.Point(254, 186)
        Me.Auswahl_Sonnenschutz_Typ.Name = "Auswahl_Sonnenschutz_Typ"
        Me.Auswahl_Sonnenschutz_Typ.Size = New System.Drawing.Size(420, 21)
        Me.Auswahl_Sonnenschutz_Typ.TabIndex = 1
        '
        'Label_Sonnenschutz_Typ
        '
        Me.Label_Sonnenschutz_Typ.BackColor = System.Drawing.Color.Transparent
        Me.Label_Sonnenschutz_Typ.Location = New System.Drawing.Point(38, 187)
        Me.Label_Sonnenschutz_Typ.Name = "Label_Sonnenschutz_Typ"
        Me.Label_Sonnenschutz_Typ.Size = New System.Drawing.Size(216, 16)
        Me.Label_Sonnenschutz_Typ.TabIndex = 157
        Me.Label_Sonnenschutz_Typ.Text = "Sonnenschutzvorrichtung (Typ)"
        Me.Label_Sonnenschutz_Typ.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Tageslichtbereich_Breite
        '
        Me.Text_Tageslichtbereich_Breite.DecimalPlaces = 2
        Me.Text_Tageslichtbereich_Breite.Location = New System.Drawing.Point(254, 414)
        Me.Text_Tageslichtbereich_Breite.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Tageslichtbereich_Breite.Name = "Text_Tageslichtbereich_Breite"
        Me.Text_Tageslichtbereich_Breite.Size = New System.Drawing.Size(100, 20)
        Me.Text_Tageslichtbereich_Breite.TabIndex = 9
        Me.Text_Tageslichtbereich_Breite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Tageslichtbereich_Tiefe
        '
        Me.Text_Tageslichtbereich_Tiefe.DecimalPlaces = 2
        Me.Text_Tageslichtbereich_Tiefe.Location = New System.Drawing.Point(254, 388)
        Me.Text_Tageslichtbereich_Tiefe.Name = "Text_Tageslichtbereich_Tiefe"
        Me.Text_Tageslichtbereich_Tiefe.Size = New System.Drawing.Size(100, 20)
        Me.Text_Tageslichtbereich_Tiefe.TabIndex = 8
        Me.Text_Tageslichtbereich_Tiefe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Rahmenanteil
        '
        Me.Text_Rahmenanteil.DecimalPlaces = 2
        Me.Text_Rahmenanteil.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Rahmenanteil.Location = New System.Drawing.Point(254, 321)
        Me.Text_Rahmenanteil.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Rahmenanteil.Name = "Text_Rahmenanteil"
        Me.Text_Rahmenanteil.Size = New System.Drawing.Size(100, 20)
        Me.Text_Rahmenanteil.TabIndex = 6
        Me.Text_Rahmenanteil.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Tageslichtbereich
        '
        Me.Label_Tageslichtbereich.BackColor = System.Drawing.Color.Transparent
        Me.Label_Tageslichtbereich.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Tageslichtbereich.Location = New System.Drawing.Point(39, 370)
        Me.Label_Tageslichtbereich.Name = "Label_Tageslichtbereich"
        Me.Label_Tageslichtbereich.Size = New System.Drawing.Size(210, 16)
        Me.Label_Tageslichtbereich.TabIndex = 155
        Me.Label_Tageslichtbereich.Text = "Tageslichtbereich"
        Me.Label_Tageslichtbereich.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_Tageslichtbereich_Breite
        '
        Me.Einheit_Tageslichtbereich_Breite.AutoSize = True
        Me.Einheit_Tageslichtbereich_Breite.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Tageslichtbereich_Breite.Location = New System.Drawing.Point(192, 417)
        Me.Einheit_Tageslichtbereich_Breite.Name = "Einheit_Tageslichtbereich_Breite"
        Me.Einheit_Tageslichtbereich_Breite.Size = New System.Drawing.Size(21, 13)
        Me.Einheit_Tageslichtbereich_Breite.TabIndex = 154
        Me.Einheit_Tageslichtbereich_Breite.Text = "[m]"
        Me.Einheit_Tageslichtbereich_Breite.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Tageslichtbereich_Breite
        '
        Me.Label_Tageslichtbereich_Breite.BackColor = System.Drawing.Color.Transparent
        Me.Label_Tageslichtbereich_Breite.Location = New System.Drawing.Point(39, 415)
        Me.Label_Tageslichtbereich_Breite.Name = "Label_Tageslichtbereich_Breite"
        Me.Label_Tageslichtbereich_Breite.Size = New System.Drawing.Size(210, 16)
        Me.Label_Tageslichtbereich_Breite.TabIndex = 153
        Me.Label_Tageslichtbereich_Breite.Text = "Breite des Bereiches"
        Me.Label_Tageslichtbereich_Breite.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_Tageslichtbereich_Tiefe
        '
        Me.Einheit_Tageslichtbereich_Tiefe.AutoSize = True
        Me.Einheit_Tageslichtbereich_Tiefe.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Tageslichtbereich_Tiefe.Location = New System.Drawing.Point(192, 391)
        Me.Einheit_Tageslichtbereich_Tiefe.Name = "Einheit_Tageslichtbereich_Tiefe"
        Me.Einheit_Tageslichtbereich_Tiefe.Size = New System.Drawing.Size(21, 13)
        Me.Einheit_Tageslichtbereich_Tiefe.TabIndex = 151
        Me.Einheit_Tageslichtbereich_Tiefe.Text = "[m]"
        Me.Einheit_Tageslichtbereich_Tiefe.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Tageslichtbereich_Tiefe
        '
        Me.Label_Tageslichtbereich_Tiefe.BackColor = System.Drawing.Color.Transparent
        Me.Label_Tageslichtbereich_Tiefe.Location = New System.Drawing.Point(39, 389)
        Me.Label_Tageslichtbereich_Tiefe.Name = "Label_Tageslichtbereich_Tiefe"
        Me.Label_Tageslichtbereich_Tiefe.Size = New System.Drawing.Size(210, 16)
        Me.Label_Tageslichtbereich_Tiefe.TabIndex = 150
        Me.Label_Tageslichtbereich_Tiefe.Text = "Tiefe des Bereiches"
        Me.Label_Tageslichtbereich_Tiefe.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Verschattung_Standard
        '
        Me.Label_Verschattung_Standard.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verschattung_Standard.Location = New System.Drawing.Point(38, 214)
        Me.Label_Verschattung_Standard.Name = "Label_Verschattung_Standard"
        Me.Label_Verschattung_Standard.Size = New System.Drawing.Size(209, 16)
        Me.Label_Verschattung_Standard.TabIndex = 131
        Me.Label_Verschattung_Standard.Text = "Verschattung (Standard)"
        Me.Label_Verschattung_Standard.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Verschattung_Standard
        '
        Me.Check_Verschattung_Standard.AutoSize = True
        Me.Check_Verschattung_Standard.BackColor = System.Drawing.Color.Transparent
        Me.Check_Verschattung_Standard.Location = New System.Drawing.Point(254, 217)
        Me.Check_Verschattung_Standard.Name = "Check_Verschattung_Standard"
        Me.Check_Verschattung_Standard.Size = New System.Drawing.Size(15, 14)
        Me.Check_Verschattung_Standard.TabIndex = 2
        Me.Check_Verschattung_Standard.UseVisualStyleBackColor = False
        '
        'Auswahl_Sonnenschutz_Art
        '
        Me.Auswahl_Sonnenschutz_Art.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Sonnenschutz_Art.DropDownHeight = 250
        Me.Auswahl_Sonnenschutz_Art.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Sonnenschutz_Art.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Sonnenschutz_Art.IntegralHeight = False
        Me.Auswahl_Sonnenschutz_Art.Location = New System.Drawing.Point(254, 160)
        Me.Auswahl_Sonnenschutz_Art.Name = "Auswahl_Sonnenschutz_Art"
        Me.Auswahl_Sonnenschutz_Art.Size = New System.Drawing.Size(420, 21)
        Me.Auswahl_Sonnenschutz_Art.TabIndex = 0
        '
        'Label_Seitenwinkel
        '
        Me.Label_Seitenwinkel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label_Seitenwinkel.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Seitenwinkel.Location = New System.Drawing.Point(431, 124)
        Me.Label_Seitenwinkel.Name = "Label_Seitenwinkel"
        Me.Label_Seitenwinkel.Size = New System.Drawing.Size(159, 14)
        Me.Label_Seitenwinkel.TabIndex = 106
        Me.Label_Seitenwinkel.Text = "Seitenwinkel"
        Me.Label_Seitenwinkel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Horizontwinkel
        '
        Me.Label_Horizontwinkel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label_Horizontwinkel.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Horizontwinkel.Location = New System.Drawing.Point(118, 124)
        Me.Label_Horizontwinkel.Name = "Label_Horizontwinkel"
        Me.Label_Horizontwinkel.Size = New System.Drawing.Size(148, 14)
        Me.Label_Horizontwinkel.TabIndex = 105
        Me.Label_Horizontwinkel.Text = "Horizontwinkel"
        Me.Label_Horizontwinkel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Seitenwinkel_2
        '
        Me.Label_Seitenwinkel_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Seitenwinkel_2.Location = New System.Drawing.Point(38, 295)
        Me.Label_Seitenwinkel_2.Name = "Label_Seitenwinkel_2"
        Me.Label_Seitenwinkel_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Seitenwinkel_2.TabIndex = 112
        Me.Label_Seitenwinkel_2.Text = "Seitenwinkel"
        Me.Label_Seitenwinkel_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Ueberhangwinkel
        '
        Me.Label_Ueberhangwinkel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label_Ueberhangwinkel.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Ueberhangwinkel.Location = New System.Drawing.Point(272, 124)
        Me.Label_Ueberhangwinkel.Name = "Label_Ueberhangwinkel"
        Me.Label_Ueberhangwinkel.Size = New System.Drawing.Size(160, 14)
        Me.Label_Ueberhangwinkel.TabIndex = 104
        Me.Label_Ueberhangwinkel.Text = "Überhangwinkel"
        Me.Label_Ueberhangwinkel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Sonnenschutz_Art
        '
        Me.Label_Sonnenschutz_Art.BackColor = System.Drawing.Color.Transparent
        Me.Label_Sonnenschutz_Art.Location = New System.Drawing.Point(38, 161)
        Me.Label_Sonnenschutz_Art.Name = "Label_Sonnenschutz_Art"
        Me.Label_Sonnenschutz_Art.Size = New System.Drawing.Size(216, 16)
        Me.Label_Sonnenschutz_Art.TabIndex = 102
        Me.Label_Sonnenschutz_Art.Text = "Sonnenschutzvorrichtung (Art) "
        Me.Label_Sonnenschutz_Art.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Seitenwinkel
        '
        Me.Auswahl_Seitenwinkel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Seitenwinkel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Seitenwinkel.Location = New System.Drawing.Point(254, 294)
        Me.Auswahl_Seitenwinkel.Name = "Auswahl_Seitenwinkel"
        Me.Auswahl_Seitenwinkel.Size = New System.Drawing.Size(100, 21)
        Me.Auswahl_Seitenwinkel.TabIndex = 5
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = My.Resources.Resources.Faktoren_Fenster
        Me.PictureBox1.Location = New System.Drawing.Point(17, 31)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(657, 113)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 103
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(192, 324)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 13)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "[-]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Horizontwinkel
        '
        Me.Auswahl_Horizontwinkel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Horizontwinkel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Horizontwinkel.Location = New System.Drawing.Point(254, 240)
        Me.Auswahl_Horizontwinkel.Name = "Auswahl_Horizontwinkel"
        Me.Auswahl_Horizontwinkel.Size = New System.Drawing.Size(100, 21)
        Me.Auswahl_Horizontwinkel.TabIndex = 3
        '
        'Label_Ueberhangwinkel_2
        '
        Me.Label_Ueberhangwinkel_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Ueberhangwinkel_2.Location = New System.Drawing.Point(38, 268)
        Me.Label_Ueberhangwinkel_2.Name = "Label_Ueberhangwinkel_2"
        Me.Label_Ueberhangwinkel_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Ueberhangwinkel_2.TabIndex = 110
        Me.Label_Ueberhangwinkel_2.Text = "Überhangwinkel"
        Me.Label_Ueberhangwinkel_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Rahmenanteil
        '
        Me.Label_Rahmenanteil.BackColor = System.Drawing.Color.Transparent
        Me.Label_Rahmenanteil.Location = New System.Drawing.Point(38, 322)
        Me.Label_Rahmenanteil.Name = "Label_Rahmenanteil"
        Me.Label_Rahmenanteil.Size = New System.Drawing.Size(209, 16)
        Me.Label_Rahmenanteil.TabIndex = 125
        Me.Label_Rahmenanteil.Text = "Rahmenanteil"
        Me.Label_Rahmenanteil.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Horizontwinkel_2
        '
        Me.Label_Horizontwinkel_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Horizontwinkel_2.Location = New System.Drawing.Point(38, 241)
        Me.Label_Horizontwinkel_2.Name = "Label_Horizontwinkel_2"
        Me.Label_Horizontwinkel_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Horizontwinkel_2.TabIndex = 108
        Me.Label_Horizontwinkel_2.Text = "Horizontwinkel"
        Me.Label_Horizontwinkel_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Ueberhangwinkel
        '
        Me.Auswahl_Ueberhangwinkel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Ueberhangwinkel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Ueberhangwinkel.Location = New System.Drawing.Point(254, 267)
        Me.Auswahl_Ueberhangwinkel.Name = "Auswahl_Ueberhangwinkel"
        Me.Auswahl_Ueberhangwinkel.Size = New System.Drawing.Size(100, 21)
        Me.Auswahl_Ueberhangwinkel.TabIndex = 4
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(684, 453)
        '
        'Label_Flaeche
        '
        Me.Label_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaeche.Location = New System.Drawing.Point(130, 680)
        Me.Label_Flaeche.Name = "Label_Flaeche"
        Me.Label_Flaeche.Size = New System.Drawing.Size(150, 16)
        Me.Label_Flaeche.TabIndex = 80
        Me.Label_Flaeche.Text = "Fläche [m²]"
        Me.Label_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(615, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 2
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(499, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 1
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'CheckAktiv
        '
        Me.CheckAktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckAktiv.AutoSize = True
        Me.CheckAktiv.Location = New System.Drawing.Point(97, 16)
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.Size = New System.Drawing.Size(50, 17)
        Me.CheckAktiv.TabIndex = 1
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
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(383, 20)
        Me.Text_Bezeichnung.TabIndex = 0
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.AutoSize = True
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(17, 20)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.TabIndex = 78
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(713, 594)
        Me.UltraTabControl1.TabIndex = 1
        Me.UltraTabControl1.TabPageMargins.Bottom = 10
        Me.UltraTabControl1.TabPageMargins.Left = 10
        Me.UltraTabControl1.TabPageMargins.Right = 10
        Me.UltraTabControl1.TabPageMargins.Top = 10
        UltraTab6.TabPage = Me.UltraTabPageControl1
        UltraTab6.Text = "Allgemeines"
        UltraTab8.TabPage = Me.UltraTabPageControl3
        UltraTab8.Text = "Abminderungsfaktoren"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab6, UltraTab8})
        Me.UltraTabControl1.TabStop = False
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(691, 551)
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(693, 276)
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(693, 276)
        '
        'Label_UWert
        '
        Me.Label_UWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_UWert.Location = New System.Drawing.Point(286, 680)
        Me.Label_UWert.Name = "Label_UWert"
        Me.Label_UWert.Size = New System.Drawing.Size(150, 16)
        Me.Label_UWert.TabIndex = 82
        Me.Label_UWert.Text = "U-Wert"
        Me.Label_UWert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button_Berechnen
        '
        Me.Button_Berechnen.Location = New System.Drawing.Point(14, 673)
        Me.Button_Berechnen.Name = "Button_Berechnen"
        Me.Button_Berechnen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Berechnen.TabIndex = 0
        Me.Button_Berechnen.Text = "Berechnen"
        Me.Button_Berechnen.UseVisualStyleBackColor = True
        '
        'Check_Berechnung_Fensterflaechenanteil
        '
        Me.Check_Berechnung_Fensterflaechenanteil.AutoSize = True
        Me.Check_Berechnung_Fensterflaechenanteil.Location = New System.Drawing.Point(22, 650)
        Me.Check_Berechnung_Fensterflaechenanteil.Name = "Check_Berechnung_Fensterflaechenanteil"
        Me.Check_Berechnung_Fensterflaechenanteil.Size = New System.Drawing.Size(393, 17)
        Me.Check_Berechnung_Fensterflaechenanteil.TabIndex = 2
        Me.Check_Berechnung_Fensterflaechenanteil.Text = "Dieses Bauteil bei der Berechnung des Fensterflächenanteils berücksichtigen."
        Me.Check_Berechnung_Fensterflaechenanteil.UseVisualStyleBackColor = True
        '
        'UltraPanel1
        '
        Me.UltraPanel1.AutoScroll = True
        Me.UltraPanel1.AutoScrollMargin = New System.Drawing.Size(0, 10)
        '
        'UltraPanel1.ClientArea
        '
        Me.UltraPanel1.ClientArea.Controls.Add(Me.CheckAktiv)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Label_Bezeichnung)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Button_Berechnen)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Text_Bezeichnung)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Check_Berechnung_Fensterflaechenanteil)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Label_UWert)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Label_Flaeche)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Button_Abbrechen)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.UltraTabControl1)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Button_OK)
        Me.UltraPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraPanel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraPanel1.Name = "UltraPanel1"
        Me.UltraPanel1.Size = New System.Drawing.Size(737, 784)
        Me.UltraPanel1.TabIndex = 83
        '
        'Auswahl_Referenzbauteil
        '
        Me.Auswahl_Referenzbauteil.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Referenzbauteil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Referenzbauteil.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Referenzbauteil.Location = New System.Drawing.Point(314, 55)
        Me.Auswahl_Referenzbauteil.Name = "Auswahl_Referenzbauteil"
        Me.Auswahl_Referenzbauteil.Size = New System.Drawing.Size(338, 21)
        Me.Auswahl_Referenzbauteil.TabIndex = 130
        '
        'Form_Bauteil_Fenster_Detail_NWB_WB_18599
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(737, 784)
        Me.Controls.Add(Me.UltraPanel1)
        Me.Name = "Form_Bauteil_Fenster_Detail_NWB_WB_18599"
        Me.Text = "Form_Fenster_Detail"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Frame_Zone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Zone.ResumeLayout(False)
        Me.Frame_Zone.PerformLayout()
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Allgemeines.ResumeLayout(False)
        Me.Frame_Allgemeines.PerformLayout()
        CType(Me.Frame_DIN10077, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_DIN10077.ResumeLayout(False)
        Me.Frame_DIN10077.PerformLayout()
        CType(Me.Text_UWert_Abstandshalter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_UWert_Rahmen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_GWert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_UWert_Verglasung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Rahmendicke, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anzahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Bruestung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Hoehe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Breite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame_Herstellerwerte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Herstellerwerte.ResumeLayout(False)
        Me.Frame_Herstellerwerte.PerformLayout()
        CType(Me.Text_Herstellerwerte_TD65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Herstellerwerte_GWert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Herstellerwerte_UWert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Frame_Abminderungsfaktor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Abminderungsfaktor.ResumeLayout(False)
        Me.Frame_Abminderungsfaktor.PerformLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.Text_Tageslichtbereich_Breite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Tageslichtbereich_Tiefe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Rahmenanteil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.UltraPanel1.ClientArea.ResumeLayout(False)
        Me.UltraPanel1.ClientArea.PerformLayout()
        Me.UltraPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
