Partial Class Form_Zusatzmodul_Sommerlicher_Waermeschutz_Detail
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Zusatzmodul_Sommerlicher_Waermeschutz_Detail))
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Fenster_1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.Auswahl_Fenster_0_Sonnenschutz = New System.Windows.Forms.ComboBox
        Me.Label_Fenster_0_Sonnenschutz = New System.Windows.Forms.Label
        Me.FormelControl_Flaeche_0 = New Steuerelement_Formelberechnung.FormelControl
        Me.Text_Fenster_0_g_Wert = New System.Windows.Forms.NumericUpDown
        Me.Text_Fenster_0_Neigung = New System.Windows.Forms.NumericUpDown
        Me.Label_Fenster_0_Himmelsrichtung = New System.Windows.Forms.Label
        Me.Auswahl_Fenster_0_Himmelsrichtung = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label_Fenster_0_Neigung = New System.Windows.Forms.Label
        Me.Label_Fenster_0_g_Wert = New System.Windows.Forms.Label
        Me.Label_Fenster_0_Flaeche = New System.Windows.Forms.Label
        Me.Check_Fenster_0_Aktiv = New System.Windows.Forms.CheckBox
        Me.Text_Fenster_0_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Label_Fenster_0_Bezeichnung = New System.Windows.Forms.Label
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Fenster_2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.Auswahl_Fenster_1_Sonnenschutz = New System.Windows.Forms.ComboBox
        Me.Label_Fenster_1_Sonnenschutz = New System.Windows.Forms.Label
        Me.Check_Fenster_1_Aktiv = New System.Windows.Forms.CheckBox
        Me.FormelControl_Flaeche_1 = New Steuerelement_Formelberechnung.FormelControl
        Me.Label_Fenster_1_Bezeichnung = New System.Windows.Forms.Label
        Me.Text_Fenster_1_g_Wert = New System.Windows.Forms.NumericUpDown
        Me.Text_Fenster_1_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Text_Fenster_1_Neigung = New System.Windows.Forms.NumericUpDown
        Me.Label_Fenster_1_Himmelsrichtung = New System.Windows.Forms.Label
        Me.Auswahl_Fenster_1_Himmelsrichtung = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label_Fenster_1_Flaeche = New System.Windows.Forms.Label
        Me.Label_Fenster_1_g_Wert = New System.Windows.Forms.Label
        Me.Label_Fenster_1_Neigung = New System.Windows.Forms.Label
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Fenster_3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.Auswahl_Fenster_2_Sonnenschutz = New System.Windows.Forms.ComboBox
        Me.Label_Fenster_2_Sonnenschutz = New System.Windows.Forms.Label
        Me.Check_Fenster_2_Aktiv = New System.Windows.Forms.CheckBox
        Me.FormelControl_Flaeche_2 = New Steuerelement_Formelberechnung.FormelControl
        Me.Label_Fenster_2_Bezeichnung = New System.Windows.Forms.Label
        Me.Text_Fenster_2_g_Wert = New System.Windows.Forms.NumericUpDown
        Me.Text_Fenster_2_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Text_Fenster_2_Neigung = New System.Windows.Forms.NumericUpDown
        Me.Label_Fenster_2_Himmelsrichtung = New System.Windows.Forms.Label
        Me.Auswahl_Fenster_2_Himmelsrichtung = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label_Fenster_2_Flaeche = New System.Windows.Forms.Label
        Me.Label_Fenster_2_g_Wert = New System.Windows.Forms.Label
        Me.Label_Fenster_2_Neigung = New System.Windows.Forms.Label
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Fenster_4 = New Infragistics.Win.Misc.UltraGroupBox
        Me.Auswahl_Fenster_3_Sonnenschutz = New System.Windows.Forms.ComboBox
        Me.Label_Fenster_3_Sonnenschutz = New System.Windows.Forms.Label
        Me.Check_Fenster_3_Aktiv = New System.Windows.Forms.CheckBox
        Me.FormelControl_Flaeche_3 = New Steuerelement_Formelberechnung.FormelControl
        Me.Label_Fenster_3_Bezeichnung = New System.Windows.Forms.Label
        Me.Text_Fenster_3_g_Wert = New System.Windows.Forms.NumericUpDown
        Me.Text_Fenster_3_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Text_Fenster_3_Neigung = New System.Windows.Forms.NumericUpDown
        Me.Label_Fenster_3_Himmelsrichtung = New System.Windows.Forms.Label
        Me.Auswahl_Fenster_3_Himmelsrichtung = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label_Fenster_3_Flaeche = New System.Windows.Forms.Label
        Me.Label_Fenster_3_g_Wert = New System.Windows.Forms.Label
        Me.Label_Fenster_3_Neigung = New System.Windows.Forms.Label
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Fenster_5 = New Infragistics.Win.Misc.UltraGroupBox
        Me.Auswahl_Fenster_4_Sonnenschutz = New System.Windows.Forms.ComboBox
        Me.Label_Fenster_4_Sonnenschutz = New System.Windows.Forms.Label
        Me.Check_Fenster_4_Aktiv = New System.Windows.Forms.CheckBox
        Me.FormelControl_Flaeche_4 = New Steuerelement_Formelberechnung.FormelControl
        Me.Label_Fenster_4_Bezeichnung = New System.Windows.Forms.Label
        Me.Text_Fenster_4_g_Wert = New System.Windows.Forms.NumericUpDown
        Me.Text_Fenster_4_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Text_Fenster_4_Neigung = New System.Windows.Forms.NumericUpDown
        Me.Label_Fenster_4_Himmelsrichtung = New System.Windows.Forms.Label
        Me.Auswahl_Fenster_4_Himmelsrichtung = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label_Fenster_4_Flaeche = New System.Windows.Forms.Label
        Me.Label_Fenster_4_g_Wert = New System.Windows.Forms.Label
        Me.Label_Fenster_4_Neigung = New System.Windows.Forms.Label
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Flaechen = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.FormelControl_Deckenflaeche = New Steuerelement_Formelberechnung.FormelControl
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label_Deckenflaeche = New System.Windows.Forms.Label
        Me.FormelControl_Aussenwandflaeche = New Steuerelement_Formelberechnung.FormelControl
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label_Ausssenwandflaeche = New System.Windows.Forms.Label
        Me.FormelControl_Grundflaeche = New Steuerelement_Formelberechnung.FormelControl
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label_Grundflaeche = New System.Windows.Forms.Label
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabControlFenster = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Frame_Fenster_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox
        Me.Check_Sonnenschutzverglasung = New System.Windows.Forms.CheckBox
        Me.Check_Nachtlueftung = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Bauteile = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label_Bauart = New System.Windows.Forms.Label
        Me.Auswahl_Bauart = New System.Windows.Forms.ComboBox
        Me.Label_Bauart_Berechnung = New System.Windows.Forms.Label
        Me.Auswahl_Bauart_Berechnung = New System.Windows.Forms.ComboBox
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Auswertung = New Infragistics.Win.Misc.UltraGroupBox
        Me.Button_OK = New System.Windows.Forms.Button
        Me.Button_Abbrechen = New System.Windows.Forms.Button
        Me.CheckAktiv = New System.Windows.Forms.CheckBox
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Label_Bezeichnung = New System.Windows.Forms.Label
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Frame_Fenster_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Fenster_1.SuspendLayout()
        CType(Me.Text_Fenster_0_g_Wert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Fenster_0_Neigung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.Frame_Fenster_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Fenster_2.SuspendLayout()
        CType(Me.Text_Fenster_1_g_Wert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Fenster_1_Neigung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.Frame_Fenster_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Fenster_3.SuspendLayout()
        CType(Me.Text_Fenster_2_g_Wert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Fenster_2_Neigung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.Frame_Fenster_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Fenster_4.SuspendLayout()
        CType(Me.Text_Fenster_3_g_Wert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Fenster_3_Neigung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl9.SuspendLayout()
        CType(Me.Frame_Fenster_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Fenster_5.SuspendLayout()
        CType(Me.Text_Fenster_4_g_Wert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Fenster_4_Neigung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Frame_Flaechen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Flaechen.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.UltraTabControlFenster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControlFenster.SuspendLayout()
        CType(Me.Frame_Fenster_Allgemeines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Fenster_Allgemeines.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Frame_Bauteile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Bauteile.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Frame_Auswertung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Frame_Fenster_1)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(799, 219)
        '
        'Frame_Fenster_1
        '
        Me.Frame_Fenster_1.Controls.Add(Me.Auswahl_Fenster_0_Sonnenschutz)
        Me.Frame_Fenster_1.Controls.Add(Me.Label_Fenster_0_Sonnenschutz)
        Me.Frame_Fenster_1.Controls.Add(Me.FormelControl_Flaeche_0)
        Me.Frame_Fenster_1.Controls.Add(Me.Text_Fenster_0_g_Wert)
        Me.Frame_Fenster_1.Controls.Add(Me.Text_Fenster_0_Neigung)
        Me.Frame_Fenster_1.Controls.Add(Me.Label_Fenster_0_Himmelsrichtung)
        Me.Frame_Fenster_1.Controls.Add(Me.Auswahl_Fenster_0_Himmelsrichtung)
        Me.Frame_Fenster_1.Controls.Add(Me.Label7)
        Me.Frame_Fenster_1.Controls.Add(Me.Label8)
        Me.Frame_Fenster_1.Controls.Add(Me.Label9)
        Me.Frame_Fenster_1.Controls.Add(Me.Label_Fenster_0_Neigung)
        Me.Frame_Fenster_1.Controls.Add(Me.Label_Fenster_0_g_Wert)
        Me.Frame_Fenster_1.Controls.Add(Me.Label_Fenster_0_Flaeche)
        Me.Frame_Fenster_1.Controls.Add(Me.Check_Fenster_0_Aktiv)
        Me.Frame_Fenster_1.Controls.Add(Me.Text_Fenster_0_Bezeichnung)
        Me.Frame_Fenster_1.Controls.Add(Me.Label_Fenster_0_Bezeichnung)
        Me.Frame_Fenster_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Fenster_1.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Fenster_1.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Fenster_1.Name = "Frame_Fenster_1"
        Me.Frame_Fenster_1.Size = New System.Drawing.Size(799, 219)
        Me.Frame_Fenster_1.TabIndex = 0
        Me.Frame_Fenster_1.Text = "Fenster 1"
        Me.Frame_Fenster_1.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Auswahl_Fenster_0_Sonnenschutz
        '
        Me.Auswahl_Fenster_0_Sonnenschutz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Fenster_0_Sonnenschutz.DropDownHeight = 250
        Me.Auswahl_Fenster_0_Sonnenschutz.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Fenster_0_Sonnenschutz.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Fenster_0_Sonnenschutz.IntegralHeight = False
        Me.Auswahl_Fenster_0_Sonnenschutz.Location = New System.Drawing.Point(236, 185)
        Me.Auswahl_Fenster_0_Sonnenschutz.Name = "Auswahl_Fenster_0_Sonnenschutz"
        Me.Auswahl_Fenster_0_Sonnenschutz.Size = New System.Drawing.Size(539, 21)
        Me.Auswahl_Fenster_0_Sonnenschutz.TabIndex = 6
        '
        'Label_Fenster_0_Sonnenschutz
        '
        Me.Label_Fenster_0_Sonnenschutz.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_0_Sonnenschutz.Location = New System.Drawing.Point(20, 186)
        Me.Label_Fenster_0_Sonnenschutz.Name = "Label_Fenster_0_Sonnenschutz"
        Me.Label_Fenster_0_Sonnenschutz.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_0_Sonnenschutz.TabIndex = 159
        Me.Label_Fenster_0_Sonnenschutz.Text = "Sonnenschutzvorrichtung (Typ)"
        Me.Label_Fenster_0_Sonnenschutz.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'FormelControl_Flaeche_0
        '
        Me.FormelControl_Flaeche_0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Flaeche_0.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Flaeche_0.Formel = ""
        Me.FormelControl_Flaeche_0.Location = New System.Drawing.Point(236, 80)
        Me.FormelControl_Flaeche_0.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Flaeche_0.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Flaeche_0.Nachkommastellen = 2.0!
        Me.FormelControl_Flaeche_0.Name = "FormelControl_Flaeche_0"
        Me.FormelControl_Flaeche_0.Size = New System.Drawing.Size(539, 20)
        Me.FormelControl_Flaeche_0.TabIndex = 2
        Me.FormelControl_Flaeche_0.Wert = 0.0!
        '
        'Text_Fenster_0_g_Wert
        '
        Me.Text_Fenster_0_g_Wert.DecimalPlaces = 2
        Me.Text_Fenster_0_g_Wert.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Fenster_0_g_Wert.Location = New System.Drawing.Point(236, 106)
        Me.Text_Fenster_0_g_Wert.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Fenster_0_g_Wert.Name = "Text_Fenster_0_g_Wert"
        Me.Text_Fenster_0_g_Wert.Size = New System.Drawing.Size(78, 20)
        Me.Text_Fenster_0_g_Wert.TabIndex = 3
        Me.Text_Fenster_0_g_Wert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Fenster_0_Neigung
        '
        Me.Text_Fenster_0_Neigung.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Fenster_0_Neigung.Location = New System.Drawing.Point(236, 132)
        Me.Text_Fenster_0_Neigung.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.Text_Fenster_0_Neigung.Name = "Text_Fenster_0_Neigung"
        Me.Text_Fenster_0_Neigung.Size = New System.Drawing.Size(78, 20)
        Me.Text_Fenster_0_Neigung.TabIndex = 4
        Me.Text_Fenster_0_Neigung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Fenster_0_Himmelsrichtung
        '
        Me.Label_Fenster_0_Himmelsrichtung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_0_Himmelsrichtung.Location = New System.Drawing.Point(20, 158)
        Me.Label_Fenster_0_Himmelsrichtung.Name = "Label_Fenster_0_Himmelsrichtung"
        Me.Label_Fenster_0_Himmelsrichtung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_0_Himmelsrichtung.TabIndex = 136
        Me.Label_Fenster_0_Himmelsrichtung.Text = "Himmelsrichtung"
        Me.Label_Fenster_0_Himmelsrichtung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Fenster_0_Himmelsrichtung
        '
        Me.Auswahl_Fenster_0_Himmelsrichtung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Fenster_0_Himmelsrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Fenster_0_Himmelsrichtung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Fenster_0_Himmelsrichtung.Location = New System.Drawing.Point(236, 158)
        Me.Auswahl_Fenster_0_Himmelsrichtung.Name = "Auswahl_Fenster_0_Himmelsrichtung"
        Me.Auswahl_Fenster_0_Himmelsrichtung.Size = New System.Drawing.Size(539, 21)
        Me.Auswahl_Fenster_0_Himmelsrichtung.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(174, 83)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 13)
        Me.Label7.TabIndex = 132
        Me.Label7.Text = "[m²]"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(174, 135)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 13)
        Me.Label8.TabIndex = 135
        Me.Label8.Text = "[°]"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(174, 109)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 13)
        Me.Label9.TabIndex = 133
        Me.Label9.Text = "[-]"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Fenster_0_Neigung
        '
        Me.Label_Fenster_0_Neigung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_0_Neigung.Location = New System.Drawing.Point(20, 133)
        Me.Label_Fenster_0_Neigung.Name = "Label_Fenster_0_Neigung"
        Me.Label_Fenster_0_Neigung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_0_Neigung.TabIndex = 134
        Me.Label_Fenster_0_Neigung.Text = "Neigung"
        Me.Label_Fenster_0_Neigung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Fenster_0_g_Wert
        '
        Me.Label_Fenster_0_g_Wert.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_0_g_Wert.Location = New System.Drawing.Point(20, 107)
        Me.Label_Fenster_0_g_Wert.Name = "Label_Fenster_0_g_Wert"
        Me.Label_Fenster_0_g_Wert.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_0_g_Wert.TabIndex = 131
        Me.Label_Fenster_0_g_Wert.Text = "g-Wert"
        Me.Label_Fenster_0_g_Wert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Fenster_0_Flaeche
        '
        Me.Label_Fenster_0_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_0_Flaeche.Location = New System.Drawing.Point(20, 81)
        Me.Label_Fenster_0_Flaeche.Name = "Label_Fenster_0_Flaeche"
        Me.Label_Fenster_0_Flaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_0_Flaeche.TabIndex = 130
        Me.Label_Fenster_0_Flaeche.Text = "Fläche"
        Me.Label_Fenster_0_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Fenster_0_Aktiv
        '
        Me.Check_Fenster_0_Aktiv.AutoSize = True
        Me.Check_Fenster_0_Aktiv.BackColor = System.Drawing.Color.Transparent
        Me.Check_Fenster_0_Aktiv.Location = New System.Drawing.Point(237, 29)
        Me.Check_Fenster_0_Aktiv.Name = "Check_Fenster_0_Aktiv"
        Me.Check_Fenster_0_Aktiv.Size = New System.Drawing.Size(115, 17)
        Me.Check_Fenster_0_Aktiv.TabIndex = 0
        Me.Check_Fenster_0_Aktiv.Text = "Fenster vorhanden"
        Me.Check_Fenster_0_Aktiv.UseVisualStyleBackColor = False
        '
        'Text_Fenster_0_Bezeichnung
        '
        Me.Text_Fenster_0_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Fenster_0_Bezeichnung.Location = New System.Drawing.Point(236, 54)
        Me.Text_Fenster_0_Bezeichnung.Name = "Text_Fenster_0_Bezeichnung"
        Me.Text_Fenster_0_Bezeichnung.Size = New System.Drawing.Size(539, 20)
        Me.Text_Fenster_0_Bezeichnung.TabIndex = 1
        '
        'Label_Fenster_0_Bezeichnung
        '
        Me.Label_Fenster_0_Bezeichnung.AutoSize = True
        Me.Label_Fenster_0_Bezeichnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_0_Bezeichnung.Location = New System.Drawing.Point(19, 57)
        Me.Label_Fenster_0_Bezeichnung.Name = "Label_Fenster_0_Bezeichnung"
        Me.Label_Fenster_0_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Fenster_0_Bezeichnung.TabIndex = 124
        Me.Label_Fenster_0_Bezeichnung.Text = "Bezeichnung"
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Frame_Fenster_2)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(799, 219)
        '
        'Frame_Fenster_2
        '
        Me.Frame_Fenster_2.Controls.Add(Me.Auswahl_Fenster_1_Sonnenschutz)
        Me.Frame_Fenster_2.Controls.Add(Me.Label_Fenster_1_Sonnenschutz)
        Me.Frame_Fenster_2.Controls.Add(Me.Check_Fenster_1_Aktiv)
        Me.Frame_Fenster_2.Controls.Add(Me.FormelControl_Flaeche_1)
        Me.Frame_Fenster_2.Controls.Add(Me.Label_Fenster_1_Bezeichnung)
        Me.Frame_Fenster_2.Controls.Add(Me.Text_Fenster_1_g_Wert)
        Me.Frame_Fenster_2.Controls.Add(Me.Text_Fenster_1_Bezeichnung)
        Me.Frame_Fenster_2.Controls.Add(Me.Text_Fenster_1_Neigung)
        Me.Frame_Fenster_2.Controls.Add(Me.Label_Fenster_1_Himmelsrichtung)
        Me.Frame_Fenster_2.Controls.Add(Me.Auswahl_Fenster_1_Himmelsrichtung)
        Me.Frame_Fenster_2.Controls.Add(Me.Label5)
        Me.Frame_Fenster_2.Controls.Add(Me.Label10)
        Me.Frame_Fenster_2.Controls.Add(Me.Label11)
        Me.Frame_Fenster_2.Controls.Add(Me.Label_Fenster_1_Flaeche)
        Me.Frame_Fenster_2.Controls.Add(Me.Label_Fenster_1_g_Wert)
        Me.Frame_Fenster_2.Controls.Add(Me.Label_Fenster_1_Neigung)
        Me.Frame_Fenster_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Fenster_2.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Fenster_2.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Fenster_2.Name = "Frame_Fenster_2"
        Me.Frame_Fenster_2.Size = New System.Drawing.Size(799, 219)
        Me.Frame_Fenster_2.TabIndex = 0
        Me.Frame_Fenster_2.Text = "Fenster 2"
        Me.Frame_Fenster_2.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Auswahl_Fenster_1_Sonnenschutz
        '
        Me.Auswahl_Fenster_1_Sonnenschutz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Fenster_1_Sonnenschutz.DropDownHeight = 250
        Me.Auswahl_Fenster_1_Sonnenschutz.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Fenster_1_Sonnenschutz.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Fenster_1_Sonnenschutz.IntegralHeight = False
        Me.Auswahl_Fenster_1_Sonnenschutz.Location = New System.Drawing.Point(236, 185)
        Me.Auswahl_Fenster_1_Sonnenschutz.Name = "Auswahl_Fenster_1_Sonnenschutz"
        Me.Auswahl_Fenster_1_Sonnenschutz.Size = New System.Drawing.Size(539, 21)
        Me.Auswahl_Fenster_1_Sonnenschutz.TabIndex = 6
        '
        'Label_Fenster_1_Sonnenschutz
        '
        Me.Label_Fenster_1_Sonnenschutz.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_1_Sonnenschutz.Location = New System.Drawing.Point(20, 186)
        Me.Label_Fenster_1_Sonnenschutz.Name = "Label_Fenster_1_Sonnenschutz"
        Me.Label_Fenster_1_Sonnenschutz.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_1_Sonnenschutz.TabIndex = 175
        Me.Label_Fenster_1_Sonnenschutz.Text = "Sonnenschutzvorrichtung (Typ)"
        Me.Label_Fenster_1_Sonnenschutz.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Fenster_1_Aktiv
        '
        Me.Check_Fenster_1_Aktiv.AutoSize = True
        Me.Check_Fenster_1_Aktiv.BackColor = System.Drawing.Color.Transparent
        Me.Check_Fenster_1_Aktiv.Location = New System.Drawing.Point(237, 29)
        Me.Check_Fenster_1_Aktiv.Name = "Check_Fenster_1_Aktiv"
        Me.Check_Fenster_1_Aktiv.Size = New System.Drawing.Size(115, 17)
        Me.Check_Fenster_1_Aktiv.TabIndex = 0
        Me.Check_Fenster_1_Aktiv.Text = "Fenster vorhanden"
        Me.Check_Fenster_1_Aktiv.UseVisualStyleBackColor = False
        '
        'FormelControl_Flaeche_1
        '
        Me.FormelControl_Flaeche_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Flaeche_1.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Flaeche_1.Formel = ""
        Me.FormelControl_Flaeche_1.Location = New System.Drawing.Point(236, 80)
        Me.FormelControl_Flaeche_1.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Flaeche_1.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Flaeche_1.Nachkommastellen = 2.0!
        Me.FormelControl_Flaeche_1.Name = "FormelControl_Flaeche_1"
        Me.FormelControl_Flaeche_1.Size = New System.Drawing.Size(539, 20)
        Me.FormelControl_Flaeche_1.TabIndex = 2
        Me.FormelControl_Flaeche_1.Wert = 0.0!
        '
        'Label_Fenster_1_Bezeichnung
        '
        Me.Label_Fenster_1_Bezeichnung.AutoSize = True
        Me.Label_Fenster_1_Bezeichnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_1_Bezeichnung.Location = New System.Drawing.Point(19, 57)
        Me.Label_Fenster_1_Bezeichnung.Name = "Label_Fenster_1_Bezeichnung"
        Me.Label_Fenster_1_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Fenster_1_Bezeichnung.TabIndex = 167
        Me.Label_Fenster_1_Bezeichnung.Text = "Bezeichnung"
        '
        'Text_Fenster_1_g_Wert
        '
        Me.Text_Fenster_1_g_Wert.DecimalPlaces = 2
        Me.Text_Fenster_1_g_Wert.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Fenster_1_g_Wert.Location = New System.Drawing.Point(236, 106)
        Me.Text_Fenster_1_g_Wert.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Fenster_1_g_Wert.Name = "Text_Fenster_1_g_Wert"
        Me.Text_Fenster_1_g_Wert.Size = New System.Drawing.Size(78, 20)
        Me.Text_Fenster_1_g_Wert.TabIndex = 3
        Me.Text_Fenster_1_g_Wert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Fenster_1_Bezeichnung
        '
        Me.Text_Fenster_1_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Fenster_1_Bezeichnung.Location = New System.Drawing.Point(236, 54)
        Me.Text_Fenster_1_Bezeichnung.Name = "Text_Fenster_1_Bezeichnung"
        Me.Text_Fenster_1_Bezeichnung.Size = New System.Drawing.Size(539, 20)
        Me.Text_Fenster_1_Bezeichnung.TabIndex = 1
        '
        'Text_Fenster_1_Neigung
        '
        Me.Text_Fenster_1_Neigung.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Fenster_1_Neigung.Location = New System.Drawing.Point(236, 132)
        Me.Text_Fenster_1_Neigung.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.Text_Fenster_1_Neigung.Name = "Text_Fenster_1_Neigung"
        Me.Text_Fenster_1_Neigung.Size = New System.Drawing.Size(78, 20)
        Me.Text_Fenster_1_Neigung.TabIndex = 4
        Me.Text_Fenster_1_Neigung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Fenster_1_Himmelsrichtung
        '
        Me.Label_Fenster_1_Himmelsrichtung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_1_Himmelsrichtung.Location = New System.Drawing.Point(20, 158)
        Me.Label_Fenster_1_Himmelsrichtung.Name = "Label_Fenster_1_Himmelsrichtung"
        Me.Label_Fenster_1_Himmelsrichtung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_1_Himmelsrichtung.TabIndex = 174
        Me.Label_Fenster_1_Himmelsrichtung.Text = "Himmelsrichtung"
        Me.Label_Fenster_1_Himmelsrichtung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Fenster_1_Himmelsrichtung
        '
        Me.Auswahl_Fenster_1_Himmelsrichtung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Fenster_1_Himmelsrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Fenster_1_Himmelsrichtung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Fenster_1_Himmelsrichtung.Location = New System.Drawing.Point(236, 158)
        Me.Auswahl_Fenster_1_Himmelsrichtung.Name = "Auswahl_Fenster_1_Himmelsrichtung"
        Me.Auswahl_Fenster_1_Himmelsrichtung.Size = New System.Drawing.Size(539, 21)
        Me.Auswahl_Fenster_1_Himmelsrichtung.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(174, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 170
        Me.Label5.Text = "[m²]"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(174, 109)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 13)
        Me.Label10.TabIndex = 171
        Me.Label10.Text = "[-]"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(174, 135)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 13)
        Me.Label11.TabIndex = 173
        Me.Label11.Text = "[°]"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Fenster_1_Flaeche
        '
        Me.Label_Fenster_1_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_1_Flaeche.Location = New System.Drawing.Point(20, 81)
        Me.Label_Fenster_1_Flaeche.Name = "Label_Fenster_1_Flaeche"
        Me.Label_Fenster_1_Flaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_1_Flaeche.TabIndex = 168
        Me.Label_Fenster_1_Flaeche.Text = "Fläche"
        Me.Label_Fenster_1_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Fenster_1_g_Wert
        '
        Me.Label_Fenster_1_g_Wert.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_1_g_Wert.Location = New System.Drawing.Point(20, 107)
        Me.Label_Fenster_1_g_Wert.Name = "Label_Fenster_1_g_Wert"
        Me.Label_Fenster_1_g_Wert.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_1_g_Wert.TabIndex = 169
        Me.Label_Fenster_1_g_Wert.Text = "g-Wert"
        Me.Label_Fenster_1_g_Wert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Fenster_1_Neigung
        '
        Me.Label_Fenster_1_Neigung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_1_Neigung.Location = New System.Drawing.Point(20, 133)
        Me.Label_Fenster_1_Neigung.Name = "Label_Fenster_1_Neigung"
        Me.Label_Fenster_1_Neigung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_1_Neigung.TabIndex = 172
        Me.Label_Fenster_1_Neigung.Text = "Neigung"
        Me.Label_Fenster_1_Neigung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.Frame_Fenster_3)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(799, 219)
        '
        'Frame_Fenster_3
        '
        Me.Frame_Fenster_3.Controls.Add(Me.Auswahl_Fenster_2_Sonnenschutz)
        Me.Frame_Fenster_3.Controls.Add(Me.Label_Fenster_2_Sonnenschutz)
        Me.Frame_Fenster_3.Controls.Add(Me.Check_Fenster_2_Aktiv)
        Me.Frame_Fenster_3.Controls.Add(Me.FormelControl_Flaeche_2)
        Me.Frame_Fenster_3.Controls.Add(Me.Label_Fenster_2_Bezeichnung)
        Me.Frame_Fenster_3.Controls.Add(Me.Text_Fenster_2_g_Wert)
        Me.Frame_Fenster_3.Controls.Add(Me.Text_Fenster_2_Bezeichnung)
        Me.Frame_Fenster_3.Controls.Add(Me.Text_Fenster_2_Neigung)
        Me.Frame_Fenster_3.Controls.Add(Me.Label_Fenster_2_Himmelsrichtung)
        Me.Frame_Fenster_3.Controls.Add(Me.Auswahl_Fenster_2_Himmelsrichtung)
        Me.Frame_Fenster_3.Controls.Add(Me.Label12)
        Me.Frame_Fenster_3.Controls.Add(Me.Label13)
        Me.Frame_Fenster_3.Controls.Add(Me.Label14)
        Me.Frame_Fenster_3.Controls.Add(Me.Label_Fenster_2_Flaeche)
        Me.Frame_Fenster_3.Controls.Add(Me.Label_Fenster_2_g_Wert)
        Me.Frame_Fenster_3.Controls.Add(Me.Label_Fenster_2_Neigung)
        Me.Frame_Fenster_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Fenster_3.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Fenster_3.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Fenster_3.Name = "Frame_Fenster_3"
        Me.Frame_Fenster_3.Size = New System.Drawing.Size(799, 219)
        Me.Frame_Fenster_3.TabIndex = 0
        Me.Frame_Fenster_3.Text = "Fenster 3"
        Me.Frame_Fenster_3.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Auswahl_Fenster_2_Sonnenschutz
        '
        Me.Auswahl_Fenster_2_Sonnenschutz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Fenster_2_Sonnenschutz.DropDownHeight = 250
        Me.Auswahl_Fenster_2_Sonnenschutz.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Fenster_2_Sonnenschutz.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Fenster_2_Sonnenschutz.IntegralHeight = False
        Me.Auswahl_Fenster_2_Sonnenschutz.Location = New System.Drawing.Point(236, 185)
        Me.Auswahl_Fenster_2_Sonnenschutz.Name = "Auswahl_Fenster_2_Sonnenschutz"
        Me.Auswahl_Fenster_2_Sonnenschutz.Size = New System.Drawing.Size(539, 21)
        Me.Auswahl_Fenster_2_Sonnenschutz.TabIndex = 6
        '
        'Label_Fenster_2_Sonnenschutz
        '
        Me.Label_Fenster_2_Sonnenschutz.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_2_Sonnenschutz.Location = New System.Drawing.Point(20, 186)
        Me.Label_Fenster_2_Sonnenschutz.Name = "Label_Fenster_2_Sonnenschutz"
        Me.Label_Fenster_2_Sonnenschutz.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_2_Sonnenschutz.TabIndex = 175
        Me.Label_Fenster_2_Sonnenschutz.Text = "Sonnenschutzvorrichtung (Typ)"
        Me.Label_Fenster_2_Sonnenschutz.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Fenster_2_Aktiv
        '
        Me.Check_Fenster_2_Aktiv.AutoSize = True
        Me.Check_Fenster_2_Aktiv.BackColor = System.Drawing.Color.Transparent
        Me.Check_Fenster_2_Aktiv.Location = New System.Drawing.Point(237, 29)
        Me.Check_Fenster_2_Aktiv.Name = "Check_Fenster_2_Aktiv"
        Me.Check_Fenster_2_Aktiv.Size = New System.Drawing.Size(115, 17)
        Me.Check_Fenster_2_Aktiv.TabIndex = 0
        Me.Check_Fenster_2_Aktiv.Text = "Fenster vorhanden"
        Me.Check_Fenster_2_Aktiv.UseVisualStyleBackColor = False
        '
        'FormelControl_Flaeche_2
        '
        Me.FormelControl_Flaeche_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Flaeche_2.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Flaeche_2.Formel = ""
        Me.FormelControl_Flaeche_2.Location = New System.Drawing.Point(236, 80)
        Me.FormelControl_Flaeche_2.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Flaeche_2.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Flaeche_2.Nachkommastellen = 2.0!
        Me.FormelControl_Flaeche_2.Name = "FormelControl_Flaeche_2"
        Me.FormelControl_Flaeche_2.Size = New System.Drawing.Size(539, 20)
        Me.FormelControl_Flaeche_2.TabIndex = 2
        Me.FormelControl_Flaeche_2.Wert = 0.0!
        '
        'Label_Fenster_2_Bezeichnung
        '
        Me.Label_Fenster_2_Bezeichnung.AutoSize = True
        Me.Label_Fenster_2_Bezeichnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_2_Bezeichnung.Location = New System.Drawing.Point(19, 57)
        Me.Label_Fenster_2_Bezeichnung.Name = "Label_Fenster_2_Bezeichnung"
        Me.Label_Fenster_2_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Fenster_2_Bezeichnung.TabIndex = 167
        Me.Label_Fenster_2_Bezeichnung.Text = "Bezeichnung"
        '
        'Text_Fenster_2_g_Wert
        '
        Me.Text_Fenster_2_g_Wert.DecimalPlaces = 2
        Me.Text_Fenster_2_g_Wert.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Fenster_2_g_Wert.Location = New System.Drawing.Point(236, 106)
        Me.Text_Fenster_2_g_Wert.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Fenster_2_g_Wert.Name = "Text_Fenster_2_g_Wert"
        Me.Text_Fenster_2_g_Wert.Size = New System.Drawing.Size(78, 20)
        Me.Text_Fenster_2_g_Wert.TabIndex = 3
        Me.Text_Fenster_2_g_Wert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Fenster_2_Bezeichnung
        '
        Me.Text_Fenster_2_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Fenster_2_Bezeichnung.Location = New System.Drawing.Point(236, 54)
        Me.Text_Fenster_2_Bezeichnung.Name = "Text_Fenster_2_Bezeichnung"
        Me.Text_Fenster_2_Bezeichnung.Size = New System.Drawing.Size(539, 20)
        Me.Text_Fenster_2_Bezeichnung.TabIndex = 1
        '
        'Text_Fenster_2_Neigung
        '
        Me.Text_Fenster_2_Neigung.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Fenster_2_Neigung.Location = New System.Drawing.Point(236, 132)
        Me.Text_Fenster_2_Neigung.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.Text_Fenster_2_Neigung.Name = "Text_Fenster_2_Neigung"
        Me.Text_Fenster_2_Neigung.Size = New System.Drawing.Size(78, 20)
        Me.Text_Fenster_2_Neigung.TabIndex = 4
        Me.Text_Fenster_2_Neigung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Fenster_2_Himmelsrichtung
        '
        Me.Label_Fenster_2_Himmelsrichtung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_2_Himmelsrichtung.Location = New System.Drawing.Point(20, 158)
        Me.Label_Fenster_2_Himmelsrichtung.Name = "Label_Fenster_2_Himmelsrichtung"
        Me.Label_Fenster_2_Himmelsrichtung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_2_Himmelsrichtung.TabIndex = 174
        Me.Label_Fenster_2_Himmelsrichtung.Text = "Himmelsrichtung"
        Me.Label_Fenster_2_Himmelsrichtung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Fenster_2_Himmelsrichtung
        '
        Me.Auswahl_Fenster_2_Himmelsrichtung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Fenster_2_Himmelsrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Fenster_2_Himmelsrichtung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Fenster_2_Himmelsrichtung.Location = New System.Drawing.Point(236, 158)
        Me.Auswahl_Fenster_2_Himmelsrichtung.Name = "Auswahl_Fenster_2_Himmelsrichtung"
        Me.Auswahl_Fenster_2_Himmelsrichtung.Size = New System.Drawing.Size(539, 21)
        Me.Auswahl_Fenster_2_Himmelsrichtung.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(174, 83)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 13)
        Me.Label12.TabIndex = 170
        Me.Label12.Text = "[m²]"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(174, 109)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 13)
        Me.Label13.TabIndex = 171
        Me.Label13.Text = "[-]"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(174, 135)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 13)
        Me.Label14.TabIndex = 173
        Me.Label14.Text = "[°]"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Fenster_2_Flaeche
        '
        Me.Label_Fenster_2_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_2_Flaeche.Location = New System.Drawing.Point(20, 81)
        Me.Label_Fenster_2_Flaeche.Name = "Label_Fenster_2_Flaeche"
        Me.Label_Fenster_2_Flaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_2_Flaeche.TabIndex = 168
        Me.Label_Fenster_2_Flaeche.Text = "Fläche"
        Me.Label_Fenster_2_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Fenster_2_g_Wert
        '
        Me.Label_Fenster_2_g_Wert.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_2_g_Wert.Location = New System.Drawing.Point(20, 107)
        Me.Label_Fenster_2_g_Wert.Name = "Label_Fenster_2_g_Wert"
        Me.Label_Fenster_2_g_Wert.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_2_g_Wert.TabIndex = 169
        Me.Label_Fenster_2_g_Wert.Text = "g-Wert"
        Me.Label_Fenster_2_g_Wert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Fenster_2_Neigung
        '
        Me.Label_Fenster_2_Neigung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_2_Neigung.Location = New System.Drawing.Point(20, 133)
        Me.Label_Fenster_2_Neigung.Name = "Label_Fenster_2_Neigung"
        Me.Label_Fenster_2_Neigung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_2_Neigung.TabIndex = 172
        Me.Label_Fenster_2_Neigung.Text = "Neigung"
        Me.Label_Fenster_2_Neigung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.Frame_Fenster_4)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(799, 219)
        '
        'Frame_Fenster_4
        '
        Me.Frame_Fenster_4.Controls.Add(Me.Auswahl_Fenster_3_Sonnenschutz)
        Me.Frame_Fenster_4.Controls.Add(Me.Label_Fenster_3_Sonnenschutz)
        Me.Frame_Fenster_4.Controls.Add(Me.Check_Fenster_3_Aktiv)
        Me.Frame_Fenster_4.Controls.Add(Me.FormelControl_Flaeche_3)
        Me.Frame_Fenster_4.Controls.Add(Me.Label_Fenster_3_Bezeichnung)
        Me.Frame_Fenster_4.Controls.Add(Me.Text_Fenster_3_g_Wert)
        Me.Frame_Fenster_4.Controls.Add(Me.Text_Fenster_3_Bezeichnung)
        Me.Frame_Fenster_4.Controls.Add(Me.Text_Fenster_3_Neigung)
        Me.Frame_Fenster_4.Controls.Add(Me.Label_Fenster_3_Himmelsrichtung)
        Me.Frame_Fenster_4.Controls.Add(Me.Auswahl_Fenster_3_Himmelsrichtung)
        Me.Frame_Fenster_4.Controls.Add(Me.Label15)
        Me.Frame_Fenster_4.Controls.Add(Me.Label16)
        Me.Frame_Fenster_4.Controls.Add(Me.Label17)
        Me.Frame_Fenster_4.Controls.Add(Me.Label_Fenster_3_Flaeche)
        Me.Frame_Fenster_4.Controls.Add(Me.Label_Fenster_3_g_Wert)
        Me.Frame_Fenster_4.Controls.Add(Me.Label_Fenster_3_Neigung)
        Me.Frame_Fenster_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Fenster_4.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Fenster_4.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Fenster_4.Name = "Frame_Fenster_4"
        Me.Frame_Fenster_4.Size = New System.Drawing.Size(799, 219)
        Me.Frame_Fenster_4.TabIndex = 0
        Me.Frame_Fenster_4.Text = "Fenster 4"
        Me.Frame_Fenster_4.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Auswahl_Fenster_3_Sonnenschutz
        '
        Me.Auswahl_Fenster_3_Sonnenschutz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Fenster_3_Sonnenschutz.DropDownHeight = 250
        Me.Auswahl_Fenster_3_Sonnenschutz.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Fenster_3_Sonnenschutz.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Fenster_3_Sonnenschutz.IntegralHeight = False
        Me.Auswahl_Fenster_3_Sonnenschutz.Location = New System.Drawing.Point(236, 185)
        Me.Auswahl_Fenster_3_Sonnenschutz.Name = "Auswahl_Fenster_3_Sonnenschutz"
        Me.Auswahl_Fenster_3_Sonnenschutz.Size = New System.Drawing.Size(539, 21)
        Me.Auswahl_Fenster_3_Sonnenschutz.TabIndex = 6
        '
        'Label_Fenster_3_Sonnenschutz
        '
        Me.Label_Fenster_3_Sonnenschutz.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_3_Sonnenschutz.Location = New System.Drawing.Point(20, 186)
        Me.Label_Fenster_3_Sonnenschutz.Name = "Label_Fenster_3_Sonnenschutz"
        Me.Label_Fenster_3_Sonnenschutz.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_3_Sonnenschutz.TabIndex = 175
        Me.Label_Fenster_3_Sonnenschutz.Text = "Sonnenschutzvorrichtung (Typ)"
        Me.Label_Fenster_3_Sonnenschutz.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Fenster_3_Aktiv
        '
        Me.Check_Fenster_3_Aktiv.AutoSize = True
        Me.Check_Fenster_3_Aktiv.BackColor = System.Drawing.Color.Transparent
        Me.Check_Fenster_3_Aktiv.Location = New System.Drawing.Point(237, 29)
        Me.Check_Fenster_3_Aktiv.Name = "Check_Fenster_3_Aktiv"
        Me.Check_Fenster_3_Aktiv.Size = New System.Drawing.Size(115, 17)
        Me.Check_Fenster_3_Aktiv.TabIndex = 0
        Me.Check_Fenster_3_Aktiv.Text = "Fenster vorhanden"
        Me.Check_Fenster_3_Aktiv.UseVisualStyleBackColor = False
        '
        'FormelControl_Flaeche_3
        '
        Me.FormelControl_Flaeche_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Flaeche_3.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Flaeche_3.Formel = ""
        Me.FormelControl_Flaeche_3.Location = New System.Drawing.Point(236, 80)
        Me.FormelControl_Flaeche_3.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Flaeche_3.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Flaeche_3.Nachkommastellen = 2.0!
        Me.FormelControl_Flaeche_3.Name = "FormelControl_Flaeche_3"
        Me.FormelControl_Flaeche_3.Size = New System.Drawing.Size(539, 20)
        Me.FormelControl_Flaeche_3.TabIndex = 2
        Me.FormelControl_Flaeche_3.Wert = 0.0!
        '
        'Label_Fenster_3_Bezeichnung
        '
        Me.Label_Fenster_3_Bezeichnung.AutoSize = True
        Me.Label_Fenster_3_Bezeichnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_3_Bezeichnung.Location = New System.Drawing.Point(19, 57)
        Me.Label_Fenster_3_Bezeichnung.Name = "Label_Fenster_3_Bezeichnung"
        Me.Label_Fenster_3_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Fenster_3_Bezeichnung.TabIndex = 167
        Me.Label_Fenster_3_Bezeichnung.Text = "Bezeichnung"
        '
        'Text_Fenster_3_g_Wert
        '
        Me.Text_Fenster_3_g_Wert.DecimalPlaces = 2
        Me.Text_Fenster_3_g_Wert.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Fenster_3_g_Wert.Location = New System.Drawing.Point(236, 106)
        Me.Text_Fenster_3_g_Wert.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Fenster_3_g_Wert.Name = "Text_Fenster_3_g_Wert"
        Me.Text_Fenster_3_g_Wert.Size = New System.Drawing.Size(78, 20)
        Me.Text_Fenster_3_g_Wert.TabIndex = 3
        Me.Text_Fenster_3_g_Wert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Fenster_3_Bezeichnung
        '
        Me.Text_Fenster_3_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Fenster_3_Bezeichnung.Location = New System.Drawing.Point(236, 54)
        Me.Text_Fenster_3_Bezeichnung.Name = "Text_Fenster_3_Bezeichnung"
        Me.Text_Fenster_3_Bezeichnung.Size = New System.Drawing.Size(539, 20)
        Me.Text_Fenster_3_Bezeichnung.TabIndex = 1
        '
        'Text_Fenster_3_Neigung
        '
        Me.Text_Fenster_3_Neigung.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Fenster_3_Neigung.Location = New System.Drawing.Point(236, 132)
        Me.Text_Fenster_3_Neigung.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.Text_Fenster_3_Neigung.Name = "Text_Fenster_3_Neigung"
        Me.Text_Fenster_3_Neigung.Size = New System.Drawing.Size(78, 20)
        Me.Text_Fenster_3_Neigung.TabIndex = 4
        Me.Text_Fenster_3_Neigung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Fenster_3_Himmelsrichtung
        '
        Me.Label_Fenster_3_Himmelsrichtung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_3_Himmelsrichtung.Location = New System.Drawing.Point(20, 158)
        Me.Label_Fenster_3_Himmelsrichtung.Name = "Label_Fenster_3_Himmelsrichtung"
        Me.Label_Fenster_3_Himmelsrichtung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_3_Himmelsrichtung.TabIndex = 174
        Me.Label_Fenster_3_Himmelsrichtung.Text = "Himmelsrichtung"
        Me.Label_Fenster_3_Himmelsrichtung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Fenster_3_Himmelsrichtung
        '
        Me.Auswahl_Fenster_3_Himmelsrichtung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Fenster_3_Himmelsrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Fenster_3_Himmelsrichtung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Fenster_3_Himmelsrichtung.Location = New System.Drawing.Point(236, 158)
        Me.Auswahl_Fenster_3_Himmelsrichtung.Name = "Auswahl_Fenster_3_Himmelsrichtung"
        Me.Auswahl_Fenster_3_Himmelsrichtung.Size = New System.Drawing.Size(539, 21)
        Me.Auswahl_Fenster_3_Himmelsrichtung.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(174, 83)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 13)
        Me.Label15.TabIndex = 170
        Me.Label15.Text = "[m²]"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(174, 109)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 13)
        Me.Label16.TabIndex = 171
        Me.Label16.Text = "[-]"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(174, 135)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(17, 13)
        Me.Label17.TabIndex = 173
        Me.Label17.Text = "[°]"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Fenster_3_Flaeche
        '
        Me.Label_Fenster_3_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_3_Flaeche.Location = New System.Drawing.Point(20, 81)
        Me.Label_Fenster_3_Flaeche.Name = "Label_Fenster_3_Flaeche"
        Me.Label_Fenster_3_Flaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_3_Flaeche.TabIndex = 168
        Me.Label_Fenster_3_Flaeche.Text = "Fläche"
        Me.Label_Fenster_3_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Fenster_3_g_Wert
        '
        Me.Label_Fenster_3_g_Wert.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_3_g_Wert.Location = New System.Drawing.Point(20, 107)
        Me.Label_Fenster_3_g_Wert.Name = "Label_Fenster_3_g_Wert"
        Me.Label_Fenster_3_g_Wert.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_3_g_Wert.TabIndex = 169
        Me.Label_Fenster_3_g_Wert.Text = "g-Wert"
        Me.Label_Fenster_3_g_Wert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Fenster_3_Neigung
        '
        Me.Label_Fenster_3_Neigung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_3_Neigung.Location = New System.Drawing.Point(20, 133)
        Me.Label_Fenster_3_Neigung.Name = "Label_Fenster_3_Neigung"
        Me.Label_Fenster_3_Neigung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_3_Neigung.TabIndex = 172
        Me.Label_Fenster_3_Neigung.Text = "Neigung"
        Me.Label_Fenster_3_Neigung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.Frame_Fenster_5)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(799, 219)
        '
        'Frame_Fenster_5
        '
        Me.Frame_Fenster_5.Controls.Add(Me.Auswahl_Fenster_4_Sonnenschutz)
        Me.Frame_Fenster_5.Controls.Add(Me.Label_Fenster_4_Sonnenschutz)
        Me.Frame_Fenster_5.Controls.Add(Me.Check_Fenster_4_Aktiv)
        Me.Frame_Fenster_5.Controls.Add(Me.FormelControl_Flaeche_4)
        Me.Frame_Fenster_5.Controls.Add(Me.Label_Fenster_4_Bezeichnung)
        Me.Frame_Fenster_5.Controls.Add(Me.Text_Fenster_4_g_Wert)
        Me.Frame_Fenster_5.Controls.Add(Me.Text_Fenster_4_Bezeichnung)
        Me.Frame_Fenster_5.Controls.Add(Me.Text_Fenster_4_Neigung)
        Me.Frame_Fenster_5.Controls.Add(Me.Label_Fenster_4_Himmelsrichtung)
        Me.Frame_Fenster_5.Controls.Add(Me.Auswahl_Fenster_4_Himmelsrichtung)
        Me.Frame_Fenster_5.Controls.Add(Me.Label18)
        Me.Frame_Fenster_5.Controls.Add(Me.Label19)
        Me.Frame_Fenster_5.Controls.Add(Me.Label20)
        Me.Frame_Fenster_5.Controls.Add(Me.Label_Fenster_4_Flaeche)
        Me.Frame_Fenster_5.Controls.Add(Me.Label_Fenster_4_g_Wert)
        Me.Frame_Fenster_5.Controls.Add(Me.Label_Fenster_4_Neigung)
        Me.Frame_Fenster_5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Fenster_5.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Fenster_5.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Fenster_5.Name = "Frame_Fenster_5"
        Me.Frame_Fenster_5.Size = New System.Drawing.Size(799, 219)
        Me.Frame_Fenster_5.TabIndex = 0
        Me.Frame_Fenster_5.Text = "Fenster 5"
        Me.Frame_Fenster_5.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Auswahl_Fenster_4_Sonnenschutz
        '
        Me.Auswahl_Fenster_4_Sonnenschutz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Fenster_4_Sonnenschutz.DropDownHeight = 250
        Me.Auswahl_Fenster_4_Sonnenschutz.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Fenster_4_Sonnenschutz.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Fenster_4_Sonnenschutz.IntegralHeight = False
        Me.Auswahl_Fenster_4_Sonnenschutz.Location = New System.Drawing.Point(236, 185)
        Me.Auswahl_Fenster_4_Sonnenschutz.Name = "Auswahl_Fenster_4_Sonnenschutz"
        Me.Auswahl_Fenster_4_Sonnenschutz.Size = New System.Drawing.Size(539, 21)
        Me.Auswahl_Fenster_4_Sonnenschutz.TabIndex = 7
        '
        'Label_Fenster_4_Sonnenschutz
        '
        Me.Label_Fenster_4_Sonnenschutz.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_4_Sonnenschutz.Location = New System.Drawing.Point(20, 186)
        Me.Label_Fenster_4_Sonnenschutz.Name = "Label_Fenster_4_Sonnenschutz"
        Me.Label_Fenster_4_Sonnenschutz.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_4_Sonnenschutz.TabIndex = 175
        Me.Label_Fenster_4_Sonnenschutz.Text = "Sonnenschutzvorrichtung (Typ)"
        Me.Label_Fenster_4_Sonnenschutz.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Fenster_4_Aktiv
        '
        Me.Check_Fenster_4_Aktiv.AutoSize = True
        Me.Check_Fenster_4_Aktiv.BackColor = System.Drawing.Color.Transparent
        Me.Check_Fenster_4_Aktiv.Location = New System.Drawing.Point(237, 29)
        Me.Check_Fenster_4_Aktiv.Name = "Check_Fenster_4_Aktiv"
        Me.Check_Fenster_4_Aktiv.Size = New System.Drawing.Size(115, 17)
        Me.Check_Fenster_4_Aktiv.TabIndex = 0
        Me.Check_Fenster_4_Aktiv.Text = "Fenster vorhanden"
        Me.Check_Fenster_4_Aktiv.UseVisualStyleBackColor = False
        '
        'FormelControl_Flaeche_4
        '
        Me.FormelControl_Flaeche_4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Flaeche_4.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Flaeche_4.Formel = ""
        Me.FormelControl_Flaeche_4.Location = New System.Drawing.Point(236, 80)
        Me.FormelControl_Flaeche_4.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Flaeche_4.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Flaeche_4.Nachkommastellen = 2.0!
        Me.FormelControl_Flaeche_4.Name = "FormelControl_Flaeche_4"
        Me.FormelControl_Flaeche_4.Size = New System.Drawing.Size(539, 20)
        Me.FormelControl_Flaeche_4.TabIndex = 3
        Me.FormelControl_Flaeche_4.Wert = 0.0!
        '
        'Label_Fenster_4_Bezeichnung
        '
        Me.Label_Fenster_4_Bezeichnung.AutoSize = True
        Me.Label_Fenster_4_Bezeichnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_4_Bezeichnung.Location = New System.Drawing.Point(19, 57)
        Me.Label_Fenster_4_Bezeichnung.Name = "Label_Fenster_4_Bezeichnung"
        Me.Label_Fenster_4_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Fenster_4_Bezeichnung.TabIndex = 167
        Me.Label_Fenster_4_Bezeichnung.Text = "Bezeichnung"
        '
        'Text_Fenster_4_g_Wert
        '
        Me.Text_Fenster_4_g_Wert.DecimalPlaces = 2
        Me.Text_Fenster_4_g_Wert.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Fenster_4_g_Wert.Location = New System.Drawing.Point(236, 106)
        Me.Text_Fenster_4_g_Wert.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Fenster_4_g_Wert.Name = "Text_Fenster_4_g_Wert"
        Me.Text_Fenster_4_g_Wert.Size = New System.Drawing.Size(78, 20)
        Me.Text_Fenster_4_g_Wert.TabIndex = 4
        Me.Text_Fenster_4_g_Wert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Fenster_4_Bezeichnung
        '
        Me.Text_Fenster_4_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Fenster_4_Bezeichnung.Location = New System.Drawing.Point(236, 54)
        Me.Text_Fenster_4_Bezeichnung.Name = "Text_Fenster_4_Bezeichnung"
        Me.Text_Fenster_4_Bezeichnung.Size = New System.Drawing.Size(539, 20)
        Me.Text_Fenster_4_Bezeichnung.TabIndex = 1
        '
        'Text_Fenster_4_Neigung
        '
        Me.Text_Fenster_4_Neigung.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Fenster_4_Neigung.Location = New System.Drawing.Point(236, 132)
        Me.Text_Fenster_4_Neigung.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.Text_Fenster_4_Neigung.Name = "Text_Fenster_4_Neigung"
        Me.Text_Fenster_4_Neigung.Size = New System.Drawing.Size(78, 20)
        Me.Text_Fenster_4_Neigung.TabIndex = 5
        Me.Text_Fenster_4_Neigung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Fenster_4_Himmelsrichtung
        '
        Me.Label_Fenster_4_Himmelsrichtung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_4_Himmelsrichtung.Location = New System.Drawing.Point(20, 158)
        Me.Label_Fenster_4_Himmelsrichtung.Name = "Label_Fenster_4_Himmelsrichtung"
        Me.Label_Fenster_4_Himmelsrichtung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_4_Himmelsrichtung.TabIndex = 174
        Me.Label_Fenster_4_Himmelsrichtung.Text = "Himmelsrichtung"
        Me.Label_Fenster_4_Himmelsrichtung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Fenster_4_Himmelsrichtung
        '
        Me.Auswahl_Fenster_4_Himmelsrichtung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Fenster_4_Himmelsrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Fenster_4_Himmelsrichtung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Fenster_4_Himmelsrichtung.Location = New System.Drawing.Point(236, 158)
        Me.Auswahl_Fenster_4_Himmelsrichtung.Name = "Auswahl_Fenster_4_Himmelsrichtung"
        Me.Auswahl_Fenster_4_Himmelsrichtung.Size = New System.Drawing.Size(539, 21)
        Me.Auswahl_Fenster_4_Himmelsrichtung.TabIndex = 6
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(174, 83)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 13)
        Me.Label18.TabIndex = 170
        Me.Label18.Text = "[m²]"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(174, 109)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(16, 13)
        Me.Label19.TabIndex = 171
        Me.Label19.Text = "[-]"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(174, 135)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(17, 13)
        Me.Label20.TabIndex = 173
        Me.Label20.Text = "[°]"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Fenster_4_Flaeche
        '
        Me.Label_Fenster_4_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_4_Flaeche.Location = New System.Drawing.Point(20, 81)
        Me.Label_Fenster_4_Flaeche.Name = "Label_Fenster_4_Flaeche"
        Me.Label_Fenster_4_Flaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_4_Flaeche.TabIndex = 168
        Me.Label_Fenster_4_Flaeche.Text = "Fläche"
        Me.Label_Fenster_4_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Fenster_4_g_Wert
        '
        Me.Label_Fenster_4_g_Wert.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_4_g_Wert.Location = New System.Drawing.Point(20, 107)
        Me.Label_Fenster_4_g_Wert.Name = "Label_Fenster_4_g_Wert"
        Me.Label_Fenster_4_g_Wert.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_4_g_Wert.TabIndex = 169
        Me.Label_Fenster_4_g_Wert.Text = "g-Wert"
        Me.Label_Fenster_4_g_Wert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Fenster_4_Neigung
        '
        Me.Label_Fenster_4_Neigung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fenster_4_Neigung.Location = New System.Drawing.Point(20, 133)
        Me.Label_Fenster_4_Neigung.Name = "Label_Fenster_4_Neigung"
        Me.Label_Fenster_4_Neigung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fenster_4_Neigung.TabIndex = 172
        Me.Label_Fenster_4_Neigung.Text = "Neigung"
        Me.Label_Fenster_4_Neigung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Flaechen)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(823, 359)
        '
        'Frame_Flaechen
        '
        Me.Frame_Flaechen.Controls.Add(Me.Label3)
        Me.Frame_Flaechen.Controls.Add(Me.PictureBox2)
        Me.Frame_Flaechen.Controls.Add(Me.PictureBox1)
        Me.Frame_Flaechen.Controls.Add(Me.Label6)
        Me.Frame_Flaechen.Controls.Add(Me.FormelControl_Deckenflaeche)
        Me.Frame_Flaechen.Controls.Add(Me.Label4)
        Me.Frame_Flaechen.Controls.Add(Me.Label_Deckenflaeche)
        Me.Frame_Flaechen.Controls.Add(Me.FormelControl_Aussenwandflaeche)
        Me.Frame_Flaechen.Controls.Add(Me.Label1)
        Me.Frame_Flaechen.Controls.Add(Me.Label_Ausssenwandflaeche)
        Me.Frame_Flaechen.Controls.Add(Me.FormelControl_Grundflaeche)
        Me.Frame_Flaechen.Controls.Add(Me.Label2)
        Me.Frame_Flaechen.Controls.Add(Me.Label_Grundflaeche)
        Me.Frame_Flaechen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Flaechen.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Flaechen.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Flaechen.Name = "Frame_Flaechen"
        Me.Frame_Flaechen.Size = New System.Drawing.Size(823, 359)
        Me.Frame_Flaechen.TabIndex = 0
        Me.Frame_Flaechen.Text = "Flächen"
        Me.Frame_Flaechen.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(250, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(313, 223)
        Me.Label3.TabIndex = 139
        Me.Label3.Text = resources.GetString("Label3.Text")
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox2.Image = My.Resources.Resources.SWS_Flaeche_AG_Bild2
        Me.PictureBox2.Location = New System.Drawing.Point(569, 117)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(236, 232)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 138
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = My.Resources.Resources.SWS_Flaeche_AG_Bild1
        Me.PictureBox1.Location = New System.Drawing.Point(8, 117)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(236, 232)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 137
        Me.PictureBox1.TabStop = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(318, 102)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(179, 16)
        Me.Label6.TabIndex = 136
        Me.Label6.Text = "Flächenberechnung (Formel)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'FormelControl_Deckenflaeche
        '
        Me.FormelControl_Deckenflaeche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Deckenflaeche.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Deckenflaeche.Formel = ""
        Me.FormelControl_Deckenflaeche.Location = New System.Drawing.Point(231, 81)
        Me.FormelControl_Deckenflaeche.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Deckenflaeche.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Deckenflaeche.Nachkommastellen = 2.0!
        Me.FormelControl_Deckenflaeche.Name = "FormelControl_Deckenflaeche"
        Me.FormelControl_Deckenflaeche.Size = New System.Drawing.Size(574, 20)
        Me.FormelControl_Deckenflaeche.TabIndex = 2
        Me.FormelControl_Deckenflaeche.Wert = 0.0!
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(200, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 135
        Me.Label4.Text = "[m²]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Deckenflaeche
        '
        Me.Label_Deckenflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Deckenflaeche.Location = New System.Drawing.Point(15, 82)
        Me.Label_Deckenflaeche.Name = "Label_Deckenflaeche"
        Me.Label_Deckenflaeche.Size = New System.Drawing.Size(179, 31)
        Me.Label_Deckenflaeche.TabIndex = 134
        Me.Label_Deckenflaeche.Text = "Summe der wärmeübertragenden Boden- und Deckenflächen"
        Me.Label_Deckenflaeche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FormelControl_Aussenwandflaeche
        '
        Me.FormelControl_Aussenwandflaeche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Aussenwandflaeche.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Aussenwandflaeche.Formel = ""
        Me.FormelControl_Aussenwandflaeche.Location = New System.Drawing.Point(231, 55)
        Me.FormelControl_Aussenwandflaeche.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Aussenwandflaeche.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Aussenwandflaeche.Nachkommastellen = 2.0!
        Me.FormelControl_Aussenwandflaeche.Name = "FormelControl_Aussenwandflaeche"
        Me.FormelControl_Aussenwandflaeche.Size = New System.Drawing.Size(574, 20)
        Me.FormelControl_Aussenwandflaeche.TabIndex = 1
        Me.FormelControl_Aussenwandflaeche.Wert = 0.0!
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(200, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 132
        Me.Label1.Text = "[m²]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Ausssenwandflaeche
        '
        Me.Label_Ausssenwandflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Ausssenwandflaeche.Location = New System.Drawing.Point(15, 56)
        Me.Label_Ausssenwandflaeche.Name = "Label_Ausssenwandflaeche"
        Me.Label_Ausssenwandflaeche.Size = New System.Drawing.Size(179, 16)
        Me.Label_Ausssenwandflaeche.TabIndex = 131
        Me.Label_Ausssenwandflaeche.Text = "Summe Außenwandflächen"
        Me.Label_Ausssenwandflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'FormelControl_Grundflaeche
        '
        Me.FormelControl_Grundflaeche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Grundflaeche.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Grundflaeche.Formel = ""
        Me.FormelControl_Grundflaeche.Location = New System.Drawing.Point(231, 29)
        Me.FormelControl_Grundflaeche.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Grundflaeche.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Grundflaeche.Nachkommastellen = 2.0!
        Me.FormelControl_Grundflaeche.Name = "FormelControl_Grundflaeche"
        Me.FormelControl_Grundflaeche.Size = New System.Drawing.Size(574, 20)
        Me.FormelControl_Grundflaeche.TabIndex = 0
        Me.FormelControl_Grundflaeche.Wert = 0.0!
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(200, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 129
        Me.Label2.Text = "[m²]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Grundflaeche
        '
        Me.Label_Grundflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Grundflaeche.Location = New System.Drawing.Point(15, 30)
        Me.Label_Grundflaeche.Name = "Label_Grundflaeche"
        Me.Label_Grundflaeche.Size = New System.Drawing.Size(179, 16)
        Me.Label_Grundflaeche.TabIndex = 128
        Me.Label_Grundflaeche.Text = "Nettogrundfläche des Raumes"
        Me.Label_Grundflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.UltraTabControlFenster)
        Me.UltraTabPageControl6.Controls.Add(Me.Frame_Fenster_Allgemeines)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(823, 359)
        '
        'UltraTabControlFenster
        '
        Me.UltraTabControlFenster.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.UltraTabControlFenster.Controls.Add(Me.UltraTabSharedControlsPage5)
        Me.UltraTabControlFenster.Controls.Add(Me.UltraTabSharedControlsPage6)
        Me.UltraTabControlFenster.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControlFenster.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControlFenster.Controls.Add(Me.UltraTabPageControl7)
        Me.UltraTabControlFenster.Controls.Add(Me.UltraTabPageControl8)
        Me.UltraTabControlFenster.Controls.Add(Me.UltraTabPageControl9)
        Me.UltraTabControlFenster.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UltraTabControlFenster.Location = New System.Drawing.Point(0, 97)
        Me.UltraTabControlFenster.Name = "UltraTabControlFenster"
        Me.UltraTabControlFenster.SharedControlsPage = Me.UltraTabSharedControlsPage4
        Me.UltraTabControlFenster.Size = New System.Drawing.Size(823, 262)
        Me.UltraTabControlFenster.Style = CType(4, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Appearance17.BackColor = System.Drawing.Color.Transparent
        Me.UltraTabControlFenster.TabHeaderAreaAppearance = Appearance17
        Me.UltraTabControlFenster.TabIndex = 1
        Me.UltraTabControlFenster.TabPageMargins.Bottom = 10
        Me.UltraTabControlFenster.TabPageMargins.Left = 10
        Me.UltraTabControlFenster.TabPageMargins.Right = 10
        Me.UltraTabControlFenster.TabPageMargins.Top = 10
        UltraTab1.Key = "Fenster1"
        UltraTab1.TabPage = Me.UltraTabPageControl4
        UltraTab1.Text = "Fenster 1"
        UltraTab2.Key = "Fenster2"
        UltraTab2.TabPage = Me.UltraTabPageControl5
        UltraTab2.Text = "Fenster 2"
        UltraTab3.Key = "Fenster3"
        UltraTab3.TabPage = Me.UltraTabPageControl7
        UltraTab3.Text = "Fenster 3"
        UltraTab4.Key = "Fenster4"
        UltraTab4.TabPage = Me.UltraTabPageControl8
        UltraTab4.Text = "Fenster 4"
        UltraTab5.Key = "Fenster5"
        UltraTab5.TabPage = Me.UltraTabPageControl9
        UltraTab5.Text = "Fenster 5"
        Me.UltraTabControlFenster.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5})
        Me.UltraTabControlFenster.TabStop = False
        Me.UltraTabControlFenster.ViewStyle = CType(4, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(799, 219)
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
        'Frame_Fenster_Allgemeines
        '
        Me.Frame_Fenster_Allgemeines.Controls.Add(Me.Check_Sonnenschutzverglasung)
        Me.Frame_Fenster_Allgemeines.Controls.Add(Me.Check_Nachtlueftung)
        Me.Frame_Fenster_Allgemeines.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame_Fenster_Allgemeines.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Fenster_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Fenster_Allgemeines.Name = "Frame_Fenster_Allgemeines"
        Me.Frame_Fenster_Allgemeines.Size = New System.Drawing.Size(823, 91)
        Me.Frame_Fenster_Allgemeines.TabIndex = 0
        Me.Frame_Fenster_Allgemeines.Text = "Allgemeines"
        Me.Frame_Fenster_Allgemeines.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Check_Sonnenschutzverglasung
        '
        Me.Check_Sonnenschutzverglasung.AutoSize = True
        Me.Check_Sonnenschutzverglasung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Sonnenschutzverglasung.Location = New System.Drawing.Point(35, 58)
        Me.Check_Sonnenschutzverglasung.Name = "Check_Sonnenschutzverglasung"
        Me.Check_Sonnenschutzverglasung.Size = New System.Drawing.Size(200, 17)
        Me.Check_Sonnenschutzverglasung.TabIndex = 1
        Me.Check_Sonnenschutzverglasung.Text = "Sonnenschutzverglasung ( g <= 0.4 )"
        Me.Check_Sonnenschutzverglasung.UseVisualStyleBackColor = False
        '
        'Check_Nachtlueftung
        '
        Me.Check_Nachtlueftung.AutoSize = True
        Me.Check_Nachtlueftung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Nachtlueftung.Location = New System.Drawing.Point(35, 35)
        Me.Check_Nachtlueftung.Name = "Check_Nachtlueftung"
        Me.Check_Nachtlueftung.Size = New System.Drawing.Size(285, 17)
        Me.Check_Nachtlueftung.TabIndex = 0
        Me.Check_Nachtlueftung.Text = "erhöhte Nachtlüftung während der zweiten Nachthälfte"
        Me.Check_Nachtlueftung.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Frame_Bauteile)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(823, 359)
        '
        'Frame_Bauteile
        '
        Me.Frame_Bauteile.Controls.Add(Me.Label_Bauart)
        Me.Frame_Bauteile.Controls.Add(Me.Auswahl_Bauart)
        Me.Frame_Bauteile.Controls.Add(Me.Label_Bauart_Berechnung)
        Me.Frame_Bauteile.Controls.Add(Me.Auswahl_Bauart_Berechnung)
        Me.Frame_Bauteile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Bauteile.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Bauteile.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Bauteile.Name = "Frame_Bauteile"
        Me.Frame_Bauteile.Size = New System.Drawing.Size(823, 359)
        Me.Frame_Bauteile.TabIndex = 0
        Me.Frame_Bauteile.Text = "Bauteile"
        Me.Frame_Bauteile.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Label_Bauart
        '
        Me.Label_Bauart.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauart.Location = New System.Drawing.Point(15, 57)
        Me.Label_Bauart.Name = "Label_Bauart"
        Me.Label_Bauart.Size = New System.Drawing.Size(216, 16)
        Me.Label_Bauart.TabIndex = 140
        Me.Label_Bauart.Text = "Nachweis der Bauart"
        Me.Label_Bauart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Bauart
        '
        Me.Auswahl_Bauart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Bauart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Bauart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Bauart.Location = New System.Drawing.Point(231, 57)
        Me.Auswahl_Bauart.Name = "Auswahl_Bauart"
        Me.Auswahl_Bauart.Size = New System.Drawing.Size(574, 21)
        Me.Auswahl_Bauart.TabIndex = 1
        '
        'Label_Bauart_Berechnung
        '
        Me.Label_Bauart_Berechnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauart_Berechnung.Location = New System.Drawing.Point(15, 30)
        Me.Label_Bauart_Berechnung.Name = "Label_Bauart_Berechnung"
        Me.Label_Bauart_Berechnung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Bauart_Berechnung.TabIndex = 138
        Me.Label_Bauart_Berechnung.Text = "Art der Nachweisführung"
        Me.Label_Bauart_Berechnung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Bauart_Berechnung
        '
        Me.Auswahl_Bauart_Berechnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Bauart_Berechnung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Bauart_Berechnung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Bauart_Berechnung.Location = New System.Drawing.Point(231, 30)
        Me.Auswahl_Bauart_Berechnung.Name = "Auswahl_Bauart_Berechnung"
        Me.Auswahl_Bauart_Berechnung.Size = New System.Drawing.Size(574, 21)
        Me.Auswahl_Bauart_Berechnung.TabIndex = 0
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Frame_Auswertung)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(823, 359)
        '
        'Frame_Auswertung
        '
        Me.Frame_Auswertung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Auswertung.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Auswertung.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Auswertung.Name = "Frame_Auswertung"
        Me.Frame_Auswertung.Size = New System.Drawing.Size(823, 359)
        Me.Frame_Auswertung.TabIndex = 4
        Me.Frame_Auswertung.Text = "Auswertung"
        Me.Frame_Auswertung.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(749, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 120
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(633, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 119
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'CheckAktiv
        '
        Me.CheckAktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckAktiv.AutoSize = True
        Me.CheckAktiv.Location = New System.Drawing.Point(464, 19)
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.Size = New System.Drawing.Size(50, 17)
        Me.CheckAktiv.TabIndex = 121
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
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(517, 20)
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
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl.Size = New System.Drawing.Size(847, 402)
        Me.UltraTabControl.Style = CType(4, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Appearance18.BackColor = System.Drawing.Color.Transparent
        Me.UltraTabControl.TabHeaderAreaAppearance = Appearance18
        Me.UltraTabControl.TabIndex = 1
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        UltraTab6.Key = "Flaechen"
        UltraTab6.TabPage = Me.UltraTabPageControl1
        UltraTab6.Text = "Flächen"
        UltraTab7.Key = "Fenster"
        UltraTab7.TabPage = Me.UltraTabPageControl6
        UltraTab7.Text = "Fenster"
        UltraTab8.Key = "Bauteile"
        UltraTab8.TabPage = Me.UltraTabPageControl2
        UltraTab8.Text = "Bauteile"
        UltraTab9.Key = "Auswertung"
        UltraTab9.TabPage = Me.UltraTabPageControl3
        UltraTab9.Text = "Auswertung"
        UltraTab9.Visible = False
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab6, UltraTab7, UltraTab8, UltraTab9})
        Me.UltraTabControl.TabStop = False
        Me.UltraTabControl.ViewStyle = CType(4, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(823, 359)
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
        'Form_Zusatzmodul_Sommerlicher_Waermeschutz_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(871, 462)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.CheckAktiv)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Name = "Form_Zusatzmodul_Sommerlicher_Waermeschutz_Detail"
        Me.Text = "Form_Sommerlicher_Waermeschutz_Detail"
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Frame_Fenster_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Fenster_1.ResumeLayout(False)
        Me.Frame_Fenster_1.PerformLayout()
        CType(Me.Text_Fenster_0_g_Wert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Fenster_0_Neigung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.Frame_Fenster_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Fenster_2.ResumeLayout(False)
        Me.Frame_Fenster_2.PerformLayout()
        CType(Me.Text_Fenster_1_g_Wert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Fenster_1_Neigung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        CType(Me.Frame_Fenster_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Fenster_3.ResumeLayout(False)
        Me.Frame_Fenster_3.PerformLayout()
        CType(Me.Text_Fenster_2_g_Wert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Fenster_2_Neigung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl8.ResumeLayout(False)
        CType(Me.Frame_Fenster_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Fenster_4.ResumeLayout(False)
        Me.Frame_Fenster_4.PerformLayout()
        CType(Me.Text_Fenster_3_g_Wert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Fenster_3_Neigung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl9.ResumeLayout(False)
        CType(Me.Frame_Fenster_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Fenster_5.ResumeLayout(False)
        Me.Frame_Fenster_5.PerformLayout()
        CType(Me.Text_Fenster_4_g_Wert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Fenster_4_Neigung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Frame_Flaechen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Flaechen.ResumeLayout(False)
        Me.Frame_Flaechen.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.UltraTabControlFenster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControlFenster.ResumeLayout(False)
        CType(Me.Frame_Fenster_Allgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Fenster_Allgemeines.ResumeLayout(False)
        Me.Frame_Fenster_Allgemeines.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Frame_Bauteile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Bauteile.ResumeLayout(False)
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Frame_Auswertung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
