Partial Class Form_Bauteil_Dachfenster_Detail_18599_ALT
    Inherits System.Windows.Forms.Form

    'Windows Form-Designer erforderlich.
    'Das Bearbeiten mit dem Windows Form-Designer ist möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Zone = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Auswahl_Zone2 = New System.Windows.Forms.Label()
        Me.Button_Zone_Bauteillage1 = New System.Windows.Forms.RadioButton()
        Me.Auswahl_Zone2 = New System.Windows.Forms.ComboBox()
        Me.Button_Zone_Bauteillage2 = New System.Windows.Forms.RadioButton()
        Me.Label_Auswahl_Zone1 = New System.Windows.Forms.Label()
        Me.Auswahl_Zone1 = New System.Windows.Forms.ComboBox()
        Me.Frame_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Neigung = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label_Neigung = New System.Windows.Forms.Label()
        Me.Text_UWert_Abstandshalter = New System.Windows.Forms.NumericUpDown()
        Me.Text_UWert_Rahmen = New System.Windows.Forms.NumericUpDown()
        Me.Text_GWert = New System.Windows.Forms.NumericUpDown()
        Me.Text_UWert_Verglasung = New System.Windows.Forms.NumericUpDown()
        Me.Text_Rahmendicke = New System.Windows.Forms.NumericUpDown()
        Me.Text_Anzahl = New System.Windows.Forms.NumericUpDown()
        Me.Text_Bruestung = New System.Windows.Forms.NumericUpDown()
        Me.Text_Hoehe = New System.Windows.Forms.NumericUpDown()
        Me.Text_Breite = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anzahl = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label_Rahmenbreite = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label_UWert_Abstandshalter = New System.Windows.Forms.Label()
        Me.Auswahl_Abstandshalter = New System.Windows.Forms.ComboBox()
        Me.Label_Abstandshalter = New System.Windows.Forms.Label()
        Me.Auswahl_Rahmen = New System.Windows.Forms.ComboBox()
        Me.Label_Rahmen = New System.Windows.Forms.Label()
        Me.Auswahl_Verglasung = New System.Windows.Forms.ComboBox()
        Me.Label_Verglasung = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label_UWert_Rahmen = New System.Windows.Forms.Label()
        Me.Label_Bruestungshoehe = New System.Windows.Forms.Label()
        Me.Label_Hoehe = New System.Windows.Forms.Label()
        Me.Label_Breite = New System.Windows.Forms.Label()
        Me.Label_Zuordnung = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_UWert_Verglasung = New System.Windows.Forms.Label()
        Me.Label_GWert = New System.Windows.Forms.Label()
        Me.Auswahl_Himmelsrichtung = New System.Windows.Forms.ComboBox()
        Me.Auswahl_Nutzungsart = New System.Windows.Forms.ComboBox()
        Me.Label_Nutzungsart = New System.Windows.Forms.Label()
        Me.Label_Geometrie = New System.Windows.Forms.Label()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Abminderungsfaktor = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Sonnenschutz_Typ = New System.Windows.Forms.ComboBox()
        Me.Label_Sonnenschutz_Typ = New System.Windows.Forms.Label()
        Me.Text_Tageslichtbereich_Breite = New System.Windows.Forms.NumericUpDown()
        Me.Text_Tageslichtbereich_Tiefe = New System.Windows.Forms.NumericUpDown()
        Me.Text_Verschmutzungsfaktor = New System.Windows.Forms.NumericUpDown()
        Me.Text_Rahmenanteil = New System.Windows.Forms.NumericUpDown()
        Me.Label_Tageslichtbereich = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label_Tageslichtbereich_Breite = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label_Tageslichtbereich_Tiefe = New System.Windows.Forms.Label()
        Me.Check_Verschattung_Standard = New System.Windows.Forms.CheckBox()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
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
        Me.Auswahl_Sonnenschutz_Art = New System.Windows.Forms.ComboBox()
        Me.Label_Seitenwinkel = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label_Horizontwinkel = New System.Windows.Forms.Label()
        Me.Label_Seitenwinkel_2 = New System.Windows.Forms.Label()
        Me.Label_Verschmutzungsfaktor = New System.Windows.Forms.Label()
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
        Me.Label_Verschattung_Standard = New System.Windows.Forms.Label()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Button_Berechnen = New System.Windows.Forms.Button()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.CheckAktiv = New System.Windows.Forms.CheckBox()
        Me.Label_Flaeche = New System.Windows.Forms.Label()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Label_UWert = New System.Windows.Forms.Label()
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label_Bezeichnung = New System.Windows.Forms.Label()
        Me.Check_Berechnung_Fensterflaechenanteil = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl1.SuspendLayout
        CType(Me.Frame_Zone,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Frame_Zone.SuspendLayout
        CType(Me.Frame_Allgemeines,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Frame_Allgemeines.SuspendLayout
        CType(Me.Text_Neigung,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Text_UWert_Abstandshalter,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Text_UWert_Rahmen,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Text_GWert,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Text_UWert_Verglasung,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Text_Rahmendicke,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Text_Anzahl,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Text_Bruestung,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Text_Hoehe,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Text_Breite,System.ComponentModel.ISupportInitialize).BeginInit
        Me.UltraTabPageControl3.SuspendLayout
        CType(Me.Frame_Abminderungsfaktor,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Frame_Abminderungsfaktor.SuspendLayout
        CType(Me.Text_Tageslichtbereich_Breite,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Text_Tageslichtbereich_Tiefe,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Text_Verschmutzungsfaktor,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Text_Rahmenanteil,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.UltraGroupBox1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.UltraGroupBox1.SuspendLayout
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.UltraTabControl1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.UltraTabControl1.SuspendLayout
        Me.SuspendLayout
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Zone)
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Allgemeines)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(798, 477)
        '
        'Frame_Zone
        '
        Me.Frame_Zone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Frame_Zone.Controls.Add(Me.Label_Auswahl_Zone2)
        Me.Frame_Zone.Controls.Add(Me.Button_Zone_Bauteillage1)
        Me.Frame_Zone.Controls.Add(Me.Auswahl_Zone2)
        Me.Frame_Zone.Controls.Add(Me.Button_Zone_Bauteillage2)
        Me.Frame_Zone.Controls.Add(Me.Label_Auswahl_Zone1)
        Me.Frame_Zone.Controls.Add(Me.Auswahl_Zone1)
        Me.Frame_Zone.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Zone.Location = New System.Drawing.Point(0, 368)
        Me.Frame_Zone.Name = "Frame_Zone"
        Me.Frame_Zone.Size = New System.Drawing.Size(798, 110)
        Me.Frame_Zone.TabIndex = 1
        Me.Frame_Zone.Text = "Zonenzuordnung"
        Me.Frame_Zone.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label_Auswahl_Zone2
        '
        Me.Label_Auswahl_Zone2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Auswahl_Zone2.Enabled = false
        Me.Label_Auswahl_Zone2.Location = New System.Drawing.Point(14, 65)
        Me.Label_Auswahl_Zone2.Name = "Label_Auswahl_Zone2"
        Me.Label_Auswahl_Zone2.Size = New System.Drawing.Size(84, 21)
        Me.Label_Auswahl_Zone2.TabIndex = 68
        Me.Label_Auswahl_Zone2.Text = "Zone 2"
        Me.Label_Auswahl_Zone2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button_Zone_Bauteillage1
        '
        Me.Button_Zone_Bauteillage1.AutoSize = true
        Me.Button_Zone_Bauteillage1.BackColor = System.Drawing.Color.Transparent
        Me.Button_Zone_Bauteillage1.Location = New System.Drawing.Point(17, 24)
        Me.Button_Zone_Bauteillage1.Name = "Button_Zone_Bauteillage1"
        Me.Button_Zone_Bauteillage1.Size = New System.Drawing.Size(174, 17)
        Me.Button_Zone_Bauteillage1.TabIndex = 0
        Me.Button_Zone_Bauteillage1.Text = "Außenbauteil (gegen Außenluft)"
        Me.Button_Zone_Bauteillage1.UseVisualStyleBackColor = false
        '
        'Auswahl_Zone2
        '
        Me.Auswahl_Zone2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Zone2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Zone2.Enabled = false
        Me.Auswahl_Zone2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Zone2.Location = New System.Drawing.Point(104, 74)
        Me.Auswahl_Zone2.Name = "Auswahl_Zone2"
        Me.Auswahl_Zone2.Size = New System.Drawing.Size(679, 21)
        Me.Auswahl_Zone2.TabIndex = 3
        '
        'Button_Zone_Bauteillage2
        '
        Me.Button_Zone_Bauteillage2.AutoSize = true
        Me.Button_Zone_Bauteillage2.BackColor = System.Drawing.Color.Transparent
        Me.Button_Zone_Bauteillage2.Checked = true
        Me.Button_Zone_Bauteillage2.Location = New System.Drawing.Point(255, 24)
        Me.Button_Zone_Bauteillage2.Name = "Button_Zone_Bauteillage2"
        Me.Button_Zone_Bauteillage2.Size = New System.Drawing.Size(179, 17)
        Me.Button_Zone_Bauteillage2.TabIndex = 1
        Me.Button_Zone_Bauteillage2.TabStop = true
        Me.Button_Zone_Bauteillage2.Text = "Innenbauteil (zwischen 2 Zonen)"
        Me.Button_Zone_Bauteillage2.UseVisualStyleBackColor = false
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
        Me.Auswahl_Zone1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Zone1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Zone1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Zone1.Location = New System.Drawing.Point(104, 47)
        Me.Auswahl_Zone1.Name = "Auswahl_Zone1"
        Me.Auswahl_Zone1.Size = New System.Drawing.Size(679, 21)
        Me.Auswahl_Zone1.TabIndex = 2
        '
        'Frame_Allgemeines
        '
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Neigung)
        Me.Frame_Allgemeines.Controls.Add(Me.Label21)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Neigung)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_UWert_Abstandshalter)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_UWert_Rahmen)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_GWert)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_UWert_Verglasung)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Rahmendicke)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Anzahl)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Bruestung)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Hoehe)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Breite)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Anzahl)
        Me.Frame_Allgemeines.Controls.Add(Me.Label22)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Rahmenbreite)
        Me.Frame_Allgemeines.Controls.Add(Me.Label20)
        Me.Frame_Allgemeines.Controls.Add(Me.Label18)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_UWert_Abstandshalter)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Abstandshalter)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Abstandshalter)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Rahmen)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Rahmen)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Verglasung)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Verglasung)
        Me.Frame_Allgemeines.Controls.Add(Me.Label11)
        Me.Frame_Allgemeines.Controls.Add(Me.Label9)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_UWert_Rahmen)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Bruestungshoehe)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Hoehe)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Breite)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Zuordnung)
        Me.Frame_Allgemeines.Controls.Add(Me.Label1)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_UWert_Verglasung)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_GWert)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Himmelsrichtung)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Nutzungsart)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Nutzungsart)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Geometrie)
        Me.Frame_Allgemeines.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame_Allgemeines.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Allgemeines.Name = "Frame_Allgemeines"
        Me.Frame_Allgemeines.Size = New System.Drawing.Size(798, 362)
        Me.Frame_Allgemeines.TabIndex = 0
        Me.Frame_Allgemeines.Text = "Allgemeines"
        Me.Frame_Allgemeines.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_Neigung
        '
        Me.Text_Neigung.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Neigung.Location = New System.Drawing.Point(229, 304)
        Me.Text_Neigung.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.Text_Neigung.Name = "Text_Neigung"
        Me.Text_Neigung.Size = New System.Drawing.Size(100, 20)
        Me.Text_Neigung.TabIndex = 13
        Me.Text_Neigung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = true
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(170, 307)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(17, 13)
        Me.Label21.TabIndex = 147
        Me.Label21.Text = "[°]"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Neigung
        '
        Me.Label_Neigung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Neigung.Location = New System.Drawing.Point(13, 305)
        Me.Label_Neigung.Name = "Label_Neigung"
        Me.Label_Neigung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Neigung.TabIndex = 146
        Me.Label_Neigung.Text = "Neigung"
        Me.Label_Neigung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_UWert_Abstandshalter
        '
        Me.Text_UWert_Abstandshalter.DecimalPlaces = 2
        Me.Text_UWert_Abstandshalter.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_UWert_Abstandshalter.Location = New System.Drawing.Point(229, 251)
        Me.Text_UWert_Abstandshalter.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_UWert_Abstandshalter.Name = "Text_UWert_Abstandshalter"
        Me.Text_UWert_Abstandshalter.Size = New System.Drawing.Size(100, 20)
        Me.Text_UWert_Abstandshalter.TabIndex = 11
        Me.Text_UWert_Abstandshalter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_UWert_Rahmen
        '
        Me.Text_UWert_Rahmen.DecimalPlaces = 2
        Me.Text_UWert_Rahmen.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_UWert_Rahmen.Location = New System.Drawing.Point(229, 198)
        Me.Text_UWert_Rahmen.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_UWert_Rahmen.Name = "Text_UWert_Rahmen"
        Me.Text_UWert_Rahmen.Size = New System.Drawing.Size(100, 20)
        Me.Text_UWert_Rahmen.TabIndex = 9
        Me.Text_UWert_Rahmen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_GWert
        '
        Me.Text_GWert.DecimalPlaces = 2
        Me.Text_GWert.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_GWert.Location = New System.Drawing.Point(229, 146)
        Me.Text_GWert.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_GWert.Name = "Text_GWert"
        Me.Text_GWert.Size = New System.Drawing.Size(100, 20)
        Me.Text_GWert.TabIndex = 7
        Me.Text_GWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'Text_Anzahl
        '
        Me.Text_Anzahl.Location = New System.Drawing.Point(547, 44)
        Me.Text_Anzahl.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Anzahl.Name = "Text_Anzahl"
        Me.Text_Anzahl.Size = New System.Drawing.Size(100, 20)
        Me.Text_Anzahl.TabIndex = 3
        Me.Text_Anzahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'Label22
        '
        Me.Label22.AutoSize = true
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(167, 72)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(21, 13)
        Me.Label22.TabIndex = 142
        Me.Label22.Text = "[m]"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Symbol", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2,Byte))
        Me.Label20.Location = New System.Drawing.Point(14, 248)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 20)
        Me.Label20.TabIndex = 139
        Me.Label20.Text = "y"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label18
        '
        Me.Label18.AutoSize = true
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(167, 254)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(50, 13)
        Me.Label18.TabIndex = 138
        Me.Label18.Text = "[W/(mK)]"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        'Auswahl_Abstandshalter
        '
        Me.Auswahl_Abstandshalter.DropDownHeight = 200
        Me.Auswahl_Abstandshalter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Abstandshalter.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Abstandshalter.IntegralHeight = false
        Me.Auswahl_Abstandshalter.Location = New System.Drawing.Point(229, 224)
        Me.Auswahl_Abstandshalter.Name = "Auswahl_Abstandshalter"
        Me.Auswahl_Abstandshalter.Size = New System.Drawing.Size(419, 21)
        Me.Auswahl_Abstandshalter.TabIndex = 10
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
        'Auswahl_Rahmen
        '
        Me.Auswahl_Rahmen.DropDownHeight = 200
        Me.Auswahl_Rahmen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Rahmen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Rahmen.IntegralHeight = false
        Me.Auswahl_Rahmen.Location = New System.Drawing.Point(229, 171)
        Me.Auswahl_Rahmen.Name = "Auswahl_Rahmen"
        Me.Auswahl_Rahmen.Size = New System.Drawing.Size(419, 21)
        Me.Auswahl_Rahmen.TabIndex = 8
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
        'Auswahl_Verglasung
        '
        Me.Auswahl_Verglasung.DropDownHeight = 200
        Me.Auswahl_Verglasung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Verglasung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Verglasung.IntegralHeight = false
        Me.Auswahl_Verglasung.Location = New System.Drawing.Point(229, 94)
        Me.Auswahl_Verglasung.Name = "Auswahl_Verglasung"
        Me.Auswahl_Verglasung.Size = New System.Drawing.Size(419, 21)
        Me.Auswahl_Verglasung.TabIndex = 5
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
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(167, 148)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 13)
        Me.Label11.TabIndex = 119
        Me.Label11.Text = "[-]"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(167, 201)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 13)
        Me.Label9.TabIndex = 118
        Me.Label9.Text = "[W/(m²K)]"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        'Label_Zuordnung
        '
        Me.Label_Zuordnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Zuordnung.Location = New System.Drawing.Point(14, 331)
        Me.Label_Zuordnung.Name = "Label_Zuordnung"
        Me.Label_Zuordnung.Size = New System.Drawing.Size(209, 16)
        Me.Label_Zuordnung.TabIndex = 101
        Me.Label_Zuordnung.Text = "Zuordnung/Himmelsrichtung"
        Me.Label_Zuordnung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(167, 122)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 104
        Me.Label1.Text = "[W/(m²K)]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        'Auswahl_Himmelsrichtung
        '
        Me.Auswahl_Himmelsrichtung.DropDownHeight = 200
        Me.Auswahl_Himmelsrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Himmelsrichtung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Himmelsrichtung.IntegralHeight = false
        Me.Auswahl_Himmelsrichtung.Location = New System.Drawing.Point(229, 330)
        Me.Auswahl_Himmelsrichtung.Name = "Auswahl_Himmelsrichtung"
        Me.Auswahl_Himmelsrichtung.Size = New System.Drawing.Size(419, 21)
        Me.Auswahl_Himmelsrichtung.TabIndex = 14
        '
        'Auswahl_Nutzungsart
        '
        Me.Auswahl_Nutzungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Nutzungsart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Nutzungsart.Location = New System.Drawing.Point(229, 277)
        Me.Auswahl_Nutzungsart.Name = "Auswahl_Nutzungsart"
        Me.Auswahl_Nutzungsart.Size = New System.Drawing.Size(419, 21)
        Me.Auswahl_Nutzungsart.TabIndex = 12
        '
        'Label_Nutzungsart
        '
        Me.Label_Nutzungsart.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzungsart.Location = New System.Drawing.Point(13, 278)
        Me.Label_Nutzungsart.Name = "Label_Nutzungsart"
        Me.Label_Nutzungsart.Size = New System.Drawing.Size(209, 16)
        Me.Label_Nutzungsart.TabIndex = 100
        Me.Label_Nutzungsart.Text = "Nutzungsart"
        Me.Label_Nutzungsart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Frame_Abminderungsfaktor)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(798, 477)
        '
        'Frame_Abminderungsfaktor
        '
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Auswahl_Sonnenschutz_Typ)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Sonnenschutz_Typ)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Text_Tageslichtbereich_Breite)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Text_Tageslichtbereich_Tiefe)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Text_Verschmutzungsfaktor)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Text_Rahmenanteil)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Tageslichtbereich)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label23)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Tageslichtbereich_Breite)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label12)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Tageslichtbereich_Tiefe)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Check_Verschattung_Standard)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.UltraGroupBox1)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Auswahl_Sonnenschutz_Art)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Seitenwinkel)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label7)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Horizontwinkel)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Seitenwinkel_2)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Verschmutzungsfaktor)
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
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Verschattung_Standard)
        Me.Frame_Abminderungsfaktor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Abminderungsfaktor.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Abminderungsfaktor.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Abminderungsfaktor.Name = "Frame_Abminderungsfaktor"
        Me.Frame_Abminderungsfaktor.Size = New System.Drawing.Size(798, 477)
        Me.Frame_Abminderungsfaktor.TabIndex = 0
        Me.Frame_Abminderungsfaktor.Text = "Abminderungsfaktoren"
        Me.Frame_Abminderungsfaktor.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_Sonnenschutz_Typ
        '
        Me.Auswahl_Sonnenschutz_Typ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Sonnenschutz_Typ.DropDownHeight = 250
        Me.Auswahl_Sonnenschutz_Typ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Sonnenschutz_Typ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Sonnenschutz_Typ.IntegralHeight = false
        Me.Auswahl_Sonnenschutz_Typ.Location = New System.Drawing.Point(254, 187)
        Me.Auswahl_Sonnenschutz_Typ.Name = "Auswahl_Sonnenschutz_Typ"
        Me.Auswahl_Sonnenschutz_Typ.Size = New System.Drawing.Size(527, 21)
        Me.Auswahl_Sonnenschutz_Typ.TabIndex = 1
        '
        'Label_Sonnenschutz_Typ
        '
        Me.Label_Sonnenschutz_Typ.BackColor = System.Drawing.Color.Transparent
        Me.Label_Sonnenschutz_Typ.Location = New System.Drawing.Point(38, 188)
        Me.Label_Sonnenschutz_Typ.Name = "Label_Sonnenschutz_Typ"
        Me.Label_Sonnenschutz_Typ.Size = New System.Drawing.Size(216, 16)
        Me.Label_Sonnenschutz_Typ.TabIndex = 164
        Me.Label_Sonnenschutz_Typ.Text = "Sonnenschutzvorrichtung (Typ)"
        Me.Label_Sonnenschutz_Typ.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Tageslichtbereich_Breite
        '
        Me.Text_Tageslichtbereich_Breite.DecimalPlaces = 2
        Me.Text_Tageslichtbereich_Breite.Location = New System.Drawing.Point(254, 414)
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
        'Text_Verschmutzungsfaktor
        '
        Me.Text_Verschmutzungsfaktor.DecimalPlaces = 2
        Me.Text_Verschmutzungsfaktor.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Verschmutzungsfaktor.Location = New System.Drawing.Point(254, 347)
        Me.Text_Verschmutzungsfaktor.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Verschmutzungsfaktor.Name = "Text_Verschmutzungsfaktor"
        Me.Text_Verschmutzungsfaktor.Size = New System.Drawing.Size(100, 20)
        Me.Text_Verschmutzungsfaktor.TabIndex = 7
        Me.Text_Verschmutzungsfaktor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.Label_Tageslichtbereich.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label_Tageslichtbereich.Location = New System.Drawing.Point(39, 370)
        Me.Label_Tageslichtbereich.Name = "Label_Tageslichtbereich"
        Me.Label_Tageslichtbereich.Size = New System.Drawing.Size(210, 16)
        Me.Label_Tageslichtbereich.TabIndex = 162
        Me.Label_Tageslichtbereich.Text = "Tageslichtbereich"
        Me.Label_Tageslichtbereich.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label23
        '
        Me.Label23.AutoSize = true
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(192, 417)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(21, 13)
        Me.Label23.TabIndex = 161
        Me.Label23.Text = "[m]"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Tageslichtbereich_Breite
        '
        Me.Label_Tageslichtbereich_Breite.BackColor = System.Drawing.Color.Transparent
        Me.Label_Tageslichtbereich_Breite.Location = New System.Drawing.Point(39, 415)
        Me.Label_Tageslichtbereich_Breite.Name = "Label_Tageslichtbereich_Breite"
        Me.Label_Tageslichtbereich_Breite.Size = New System.Drawing.Size(210, 16)
        Me.Label_Tageslichtbereich_Breite.TabIndex = 160
        Me.Label_Tageslichtbereich_Breite.Text = "Breite des Bereiches"
        Me.Label_Tageslichtbereich_Breite.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = true
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(192, 391)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(21, 13)
        Me.Label12.TabIndex = 159
        Me.Label12.Text = "[m]"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Tageslichtbereich_Tiefe
        '
        Me.Label_Tageslichtbereich_Tiefe.BackColor = System.Drawing.Color.Transparent
        Me.Label_Tageslichtbereich_Tiefe.Location = New System.Drawing.Point(39, 389)
        Me.Label_Tageslichtbereich_Tiefe.Name = "Label_Tageslichtbereich_Tiefe"
        Me.Label_Tageslichtbereich_Tiefe.Size = New System.Drawing.Size(210, 16)
        Me.Label_Tageslichtbereich_Tiefe.TabIndex = 158
        Me.Label_Tageslichtbereich_Tiefe.Text = "Tiefe des Bereiches"
        Me.Label_Tageslichtbereich_Tiefe.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Verschattung_Standard
        '
        Me.Check_Verschattung_Standard.AutoSize = true
        Me.Check_Verschattung_Standard.BackColor = System.Drawing.Color.Transparent
        Me.Check_Verschattung_Standard.Location = New System.Drawing.Point(254, 217)
        Me.Check_Verschattung_Standard.Name = "Check_Verschattung_Standard"
        Me.Check_Verschattung_Standard.Size = New System.Drawing.Size(15, 14)
        Me.Check_Verschattung_Standard.TabIndex = 2
        Me.Check_Verschattung_Standard.UseVisualStyleBackColor = false
        '
        'UltraGroupBox1
        '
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
        Me.UltraGroupBox1.Location = New System.Drawing.Point(380, 229)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(278, 218)
        Me.UltraGroupBox1.TabIndex = 6
        Me.UltraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        Me.UltraGroupBox1.Visible = false
        '
        'Text_TD65
        '
        Me.Text_TD65.Location = New System.Drawing.Point(73, 35)
        Me.Text_TD65.Name = "Text_TD65"
        Me.Text_TD65.Size = New System.Drawing.Size(60, 20)
        Me.Text_TD65.TabIndex = 1
        Me.Text_TD65.Text = "0"
        Me.Text_TD65.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_gtot_13
        '
        Me.Text_gtot_13.Location = New System.Drawing.Point(202, 191)
        Me.Text_gtot_13.Name = "Text_gtot_13"
        Me.Text_gtot_13.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_13.TabIndex = 14
        Me.Text_gtot_13.Text = "0"
        Me.Text_gtot_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Te
        '
        Me.Label_Te.BackColor = System.Drawing.Color.Transparent
        Me.Label_Te.Location = New System.Drawing.Point(16, 10)
        Me.Label_Te.Name = "Label_Te"
        Me.Label_Te.Size = New System.Drawing.Size(50, 16)
        Me.Label_Te.TabIndex = 131
        Me.Label_Te.Text = "Te"
        Me.Label_Te.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(145, 192)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(50, 16)
        Me.Label19.TabIndex = 159
        Me.Label19.Text = "gtot 13"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Te
        '
        Me.Text_Te.Location = New System.Drawing.Point(73, 9)
        Me.Text_Te.Name = "Text_Te"
        Me.Text_Te.Size = New System.Drawing.Size(60, 20)
        Me.Text_Te.TabIndex = 0
        Me.Text_Te.Text = "0"
        Me.Text_Te.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_gtot_12
        '
        Me.Text_gtot_12.Location = New System.Drawing.Point(202, 165)
        Me.Text_gtot_12.Name = "Text_gtot_12"
        Me.Text_gtot_12.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_12.TabIndex = 13
        Me.Text_gtot_12.Text = "0"
        Me.Text_gtot_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_TD65
        '
        Me.Label_TD65.BackColor = System.Drawing.Color.Transparent
        Me.Label_TD65.Location = New System.Drawing.Point(16, 36)
        Me.Label_TD65.Name = "Label_TD65"
        Me.Label_TD65.Size = New System.Drawing.Size(50, 16)
        Me.Label_TD65.TabIndex = 133
        Me.Label_TD65.Text = "TD65"
        Me.Label_TD65.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(145, 166)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(50, 16)
        Me.Label17.TabIndex = 157
        Me.Label17.Text = "gtot 12"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_gtot_1
        '
        Me.Label_gtot_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_gtot_1.Location = New System.Drawing.Point(16, 62)
        Me.Label_gtot_1.Name = "Label_gtot_1"
        Me.Label_gtot_1.Size = New System.Drawing.Size(50, 16)
        Me.Label_gtot_1.TabIndex = 135
        Me.Label_gtot_1.Text = "gtot 1"
        Me.Label_gtot_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_11
        '
        Me.Text_gtot_11.Location = New System.Drawing.Point(202, 139)
        Me.Text_gtot_11.Name = "Text_gtot_11"
        Me.Text_gtot_11.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_11.TabIndex = 12
        Me.Text_gtot_11.Text = "0"
        Me.Text_gtot_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_gtot_1
        '
        Me.Text_gtot_1.Location = New System.Drawing.Point(73, 61)
        Me.Text_gtot_1.Name = "Text_gtot_1"
        Me.Text_gtot_1.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_1.TabIndex = 2
        Me.Text_gtot_1.Text = "0"
        Me.Text_gtot_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(145, 140)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50, 16)
        Me.Label16.TabIndex = 155
        Me.Label16.Text = "gtot 11"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(16, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 16)
        Me.Label5.TabIndex = 137
        Me.Label5.Text = "gtot 2"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_10
        '
        Me.Text_gtot_10.Location = New System.Drawing.Point(202, 113)
        Me.Text_gtot_10.Name = "Text_gtot_10"
        Me.Text_gtot_10.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_10.TabIndex = 11
        Me.Text_gtot_10.Text = "0"
        Me.Text_gtot_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_gtot_2
        '
        Me.Text_gtot_2.Location = New System.Drawing.Point(73, 87)
        Me.Text_gtot_2.Name = "Text_gtot_2"
        Me.Text_gtot_2.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_2.TabIndex = 3
        Me.Text_gtot_2.Text = "0"
        Me.Text_gtot_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(145, 114)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 16)
        Me.Label15.TabIndex = 153
        Me.Label15.Text = "gtot 10"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(16, 114)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 16)
        Me.Label6.TabIndex = 139
        Me.Label6.Text = "gtot 3"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_9
        '
        Me.Text_gtot_9.Location = New System.Drawing.Point(202, 87)
        Me.Text_gtot_9.Name = "Text_gtot_9"
        Me.Text_gtot_9.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_9.TabIndex = 10
        Me.Text_gtot_9.Text = "0"
        Me.Text_gtot_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_gtot_3
        '
        Me.Text_gtot_3.Location = New System.Drawing.Point(73, 113)
        Me.Text_gtot_3.Name = "Text_gtot_3"
        Me.Text_gtot_3.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_3.TabIndex = 4
        Me.Text_gtot_3.Text = "0"
        Me.Text_gtot_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(145, 88)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 16)
        Me.Label14.TabIndex = 151
        Me.Label14.Text = "gtot 9"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(16, 140)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 16)
        Me.Label8.TabIndex = 141
        Me.Label8.Text = "gtot 4"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_8
        '
        Me.Text_gtot_8.Location = New System.Drawing.Point(202, 61)
        Me.Text_gtot_8.Name = "Text_gtot_8"
        Me.Text_gtot_8.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_8.TabIndex = 9
        Me.Text_gtot_8.Text = "0"
        Me.Text_gtot_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_gtot_4
        '
        Me.Text_gtot_4.Location = New System.Drawing.Point(73, 139)
        Me.Text_gtot_4.Name = "Text_gtot_4"
        Me.Text_gtot_4.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_4.TabIndex = 5
        Me.Text_gtot_4.Text = "0"
        Me.Text_gtot_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(145, 62)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 16)
        Me.Label13.TabIndex = 149
        Me.Label13.Text = "gtot 8"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(16, 166)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 16)
        Me.Label3.TabIndex = 143
        Me.Label3.Text = "gtot 5"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_7
        '
        Me.Text_gtot_7.Location = New System.Drawing.Point(202, 36)
        Me.Text_gtot_7.Name = "Text_gtot_7"
        Me.Text_gtot_7.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_7.TabIndex = 8
        Me.Text_gtot_7.Text = "0"
        Me.Text_gtot_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_gtot_5
        '
        Me.Text_gtot_5.Location = New System.Drawing.Point(73, 165)
        Me.Text_gtot_5.Name = "Text_gtot_5"
        Me.Text_gtot_5.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_5.TabIndex = 6
        Me.Text_gtot_5.Text = "0"
        Me.Text_gtot_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(145, 37)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 16)
        Me.Label10.TabIndex = 147
        Me.Label10.Text = "gtot 7"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(16, 192)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 16)
        Me.Label4.TabIndex = 145
        Me.Label4.Text = "gtot 6"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_gtot_6
        '
        Me.Text_gtot_6.Location = New System.Drawing.Point(73, 191)
        Me.Text_gtot_6.Name = "Text_gtot_6"
        Me.Text_gtot_6.Size = New System.Drawing.Size(60, 20)
        Me.Text_gtot_6.TabIndex = 7
        Me.Text_gtot_6.Text = "0"
        Me.Text_gtot_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Auswahl_Sonnenschutz_Art
        '
        Me.Auswahl_Sonnenschutz_Art.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Sonnenschutz_Art.DropDownHeight = 250
        Me.Auswahl_Sonnenschutz_Art.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Sonnenschutz_Art.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Sonnenschutz_Art.IntegralHeight = false
        Me.Auswahl_Sonnenschutz_Art.Location = New System.Drawing.Point(254, 160)
        Me.Auswahl_Sonnenschutz_Art.Name = "Auswahl_Sonnenschutz_Art"
        Me.Auswahl_Sonnenschutz_Art.Size = New System.Drawing.Size(527, 21)
        Me.Auswahl_Sonnenschutz_Art.TabIndex = 0
        '
        'Label_Seitenwinkel
        '
        Me.Label_Seitenwinkel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label_Seitenwinkel.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label_Seitenwinkel.Location = New System.Drawing.Point(496, 124)
        Me.Label_Seitenwinkel.Name = "Label_Seitenwinkel"
        Me.Label_Seitenwinkel.Size = New System.Drawing.Size(138, 14)
        Me.Label_Seitenwinkel.TabIndex = 106
        Me.Label_Seitenwinkel.Text = "Seitenwinkel"
        Me.Label_Seitenwinkel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(192, 350)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 13)
        Me.Label7.TabIndex = 129
        Me.Label7.Text = "[-]"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Horizontwinkel
        '
        Me.Label_Horizontwinkel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label_Horizontwinkel.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label_Horizontwinkel.Location = New System.Drawing.Point(183, 124)
        Me.Label_Horizontwinkel.Name = "Label_Horizontwinkel"
        Me.Label_Horizontwinkel.Size = New System.Drawing.Size(127, 14)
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
        'Label_Verschmutzungsfaktor
        '
        Me.Label_Verschmutzungsfaktor.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verschmutzungsfaktor.Location = New System.Drawing.Point(38, 348)
        Me.Label_Verschmutzungsfaktor.Name = "Label_Verschmutzungsfaktor"
        Me.Label_Verschmutzungsfaktor.Size = New System.Drawing.Size(209, 16)
        Me.Label_Verschmutzungsfaktor.TabIndex = 128
        Me.Label_Verschmutzungsfaktor.Text = "Verschmutzungsfaktor"
        Me.Label_Verschmutzungsfaktor.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Ueberhangwinkel
        '
        Me.Label_Ueberhangwinkel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label_Ueberhangwinkel.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label_Ueberhangwinkel.Location = New System.Drawing.Point(337, 124)
        Me.Label_Ueberhangwinkel.Name = "Label_Ueberhangwinkel"
        Me.Label_Ueberhangwinkel.Size = New System.Drawing.Size(139, 14)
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
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = Global.Start.My.Resources.Resources.Faktoren_Fenster
        Me.PictureBox1.Location = New System.Drawing.Point(17, 31)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(764, 113)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 103
        Me.PictureBox1.TabStop = false
        '
        'Label2
        '
        Me.Label2.AutoSize = true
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
        'Label_Verschattung_Standard
        '
        Me.Label_Verschattung_Standard.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verschattung_Standard.Location = New System.Drawing.Point(38, 214)
        Me.Label_Verschattung_Standard.Name = "Label_Verschattung_Standard"
        Me.Label_Verschattung_Standard.Size = New System.Drawing.Size(209, 16)
        Me.Label_Verschattung_Standard.TabIndex = 133
        Me.Label_Verschattung_Standard.Text = "Verschattung (Standard)"
        Me.Label_Verschattung_Standard.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(684, 453)
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(693, 276)
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(798, 477)
        '
        'Button_Berechnen
        '
        Me.Button_Berechnen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Button_Berechnen.Location = New System.Drawing.Point(490, 564)
        Me.Button_Berechnen.Name = "Button_Berechnen"
        Me.Button_Berechnen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Berechnen.TabIndex = 3
        Me.Button_Berechnen.Text = "Berechnen"
        Me.Button_Berechnen.UseVisualStyleBackColor = true
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(722, 564)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 5
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = true
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(606, 564)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 4
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = true
        '
        'CheckAktiv
        '
        Me.CheckAktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.CheckAktiv.AutoSize = true
        Me.CheckAktiv.Location = New System.Drawing.Point(770, 13)
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.Size = New System.Drawing.Size(50, 17)
        Me.CheckAktiv.TabIndex = 85
        Me.CheckAktiv.Text = "Aktiv"
        Me.CheckAktiv.UseVisualStyleBackColor = true
        Me.CheckAktiv.Visible = false
        '
        'Label_Flaeche
        '
        Me.Label_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaeche.Location = New System.Drawing.Point(20, 592)
        Me.Label_Flaeche.Name = "Label_Flaeche"
        Me.Label_Flaeche.Size = New System.Drawing.Size(150, 16)
        Me.Label_Flaeche.TabIndex = 90
        Me.Label_Flaeche.Text = "Fläche [m²]"
        Me.Label_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Location = New System.Drawing.Point(12, 38)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(820, 520)
        Me.UltraTabControl1.TabIndex = 1
        Me.UltraTabControl1.TabPageMargins.Bottom = 10
        Me.UltraTabControl1.TabPageMargins.Left = 10
        Me.UltraTabControl1.TabPageMargins.Right = 10
        Me.UltraTabControl1.TabPageMargins.Top = 10
        UltraTab4.TabPage = Me.UltraTabPageControl1
        UltraTab4.Text = "Allgemeines"
        UltraTab5.TabPage = Me.UltraTabPageControl3
        UltraTab5.Text = "Abminderungsfaktoren"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab4, UltraTab5})
        Me.UltraTabControl1.TabStop = false
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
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
        Me.Label_UWert.Location = New System.Drawing.Point(176, 592)
        Me.Label_UWert.Name = "Label_UWert"
        Me.Label_UWert.Size = New System.Drawing.Size(150, 16)
        Me.Label_UWert.TabIndex = 91
        Me.Label_UWert.Text = "U-Wert"
        Me.Label_UWert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Bezeichnung
        '
        Me.Text_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Text_Bezeichnung.Location = New System.Drawing.Point(110, 12)
        Me.Text_Bezeichnung.Name = "Text_Bezeichnung"
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(654, 20)
        Me.Text_Bezeichnung.TabIndex = 0
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.AutoSize = true
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(17, 15)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.TabIndex = 89
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        '
        'Check_Berechnung_Fensterflaechenanteil
        '
        Me.Check_Berechnung_Fensterflaechenanteil.AutoSize = true
        Me.Check_Berechnung_Fensterflaechenanteil.Location = New System.Drawing.Point(20, 572)
        Me.Check_Berechnung_Fensterflaechenanteil.Name = "Check_Berechnung_Fensterflaechenanteil"
        Me.Check_Berechnung_Fensterflaechenanteil.Size = New System.Drawing.Size(393, 17)
        Me.Check_Berechnung_Fensterflaechenanteil.TabIndex = 2
        Me.Check_Berechnung_Fensterflaechenanteil.Text = "Dieses Bauteil bei der Berechnung des Fensterflächenanteils berücksichtigen."
        Me.Check_Berechnung_Fensterflaechenanteil.UseVisualStyleBackColor = true
        '
        'Form_Bauteil_Dachfenster_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(844, 629)
        Me.Controls.Add(Me.Button_Berechnen)
        Me.Controls.Add(Me.Check_Berechnung_Fensterflaechenanteil)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.CheckAktiv)
        Me.Controls.Add(Me.Label_Flaeche)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Controls.Add(Me.Label_UWert)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Name = "Form_Bauteil_Dachfenster_Detail"
        Me.Text = "Form_Bauteil_Dachfenster_Detail"
        Me.UltraTabPageControl1.ResumeLayout(false)
        CType(Me.Frame_Zone,System.ComponentModel.ISupportInitialize).EndInit
        Me.Frame_Zone.ResumeLayout(false)
        Me.Frame_Zone.PerformLayout
        CType(Me.Frame_Allgemeines,System.ComponentModel.ISupportInitialize).EndInit
        Me.Frame_Allgemeines.ResumeLayout(false)
        Me.Frame_Allgemeines.PerformLayout
        CType(Me.Text_Neigung,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Text_UWert_Abstandshalter,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Text_UWert_Rahmen,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Text_GWert,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Text_UWert_Verglasung,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Text_Rahmendicke,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Text_Anzahl,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Text_Bruestung,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Text_Hoehe,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Text_Breite,System.ComponentModel.ISupportInitialize).EndInit
        Me.UltraTabPageControl3.ResumeLayout(false)
        CType(Me.Frame_Abminderungsfaktor,System.ComponentModel.ISupportInitialize).EndInit
        Me.Frame_Abminderungsfaktor.ResumeLayout(false)
        Me.Frame_Abminderungsfaktor.PerformLayout
        CType(Me.Text_Tageslichtbereich_Breite,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Text_Tageslichtbereich_Tiefe,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Text_Verschmutzungsfaktor,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Text_Rahmenanteil,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.UltraGroupBox1,System.ComponentModel.ISupportInitialize).EndInit
        Me.UltraGroupBox1.ResumeLayout(false)
        Me.UltraGroupBox1.PerformLayout
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.UltraTabControl1,System.ComponentModel.ISupportInitialize).EndInit
        Me.UltraTabControl1.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

    End Sub

End Class
