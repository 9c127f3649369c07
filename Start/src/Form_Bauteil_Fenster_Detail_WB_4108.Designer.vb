Partial Class Form_Bauteil_Fenster_Detail_WB_4108
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Berechnungsart = New System.Windows.Forms.ComboBox()
        Me.Label_Berechnungsart = New System.Windows.Forms.Label()
        Me.Text_Neigung = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label_Neigung = New System.Windows.Forms.Label()
        Me.Label_Zuordnung = New System.Windows.Forms.Label()
        Me.Auswahl_Himmelsrichtung = New System.Windows.Forms.ComboBox()
        Me.Auswahl_Nutzungsart = New System.Windows.Forms.ComboBox()
        Me.Label_Nutzungsart = New System.Windows.Forms.Label()
        Me.Frame_Herstellerwerte = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Referenzbauteil = New System.Windows.Forms.ComboBox()
        Me.FormelControl_Flaeche = New Steuerelement_Formelberechnung.FormelControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label_Herstellerwerte_Flaeche = New System.Windows.Forms.Label()
        Me.Label_Herstellerwerte_GWert = New System.Windows.Forms.Label()
        Me.Label_Herstellerwerte_UWert = New System.Windows.Forms.Label()
        Me.Text_Herstellerwerte_GWert = New System.Windows.Forms.NumericUpDown()
        Me.Text_Herstellerwerte_UWert = New System.Windows.Forms.NumericUpDown()
        Me.Frame_DIN10077 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Geometrie = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Text_UWert_Abstandshalter = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text_UWert_Rahmen = New System.Windows.Forms.NumericUpDown()
        Me.Label_Breite = New System.Windows.Forms.Label()
        Me.Text_GWert = New System.Windows.Forms.NumericUpDown()
        Me.Label_Hoehe = New System.Windows.Forms.Label()
        Me.Text_UWert_Verglasung = New System.Windows.Forms.NumericUpDown()
        Me.Text_Rahmendicke = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Text_Anzahl = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Text_Hoehe = New System.Windows.Forms.NumericUpDown()
        Me.Label_Verglasung = New System.Windows.Forms.Label()
        Me.Text_Breite = New System.Windows.Forms.NumericUpDown()
        Me.Auswahl_Verglasung = New System.Windows.Forms.ComboBox()
        Me.Label_Anzahl = New System.Windows.Forms.Label()
        Me.Label_Rahmen = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Auswahl_Rahmen = New System.Windows.Forms.ComboBox()
        Me.Label_Rahmenbreite = New System.Windows.Forms.Label()
        Me.Label_Abstandshalter = New System.Windows.Forms.Label()
        Me.Auswahl_Abstandshalter = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label_UWert_Abstandshalter = New System.Windows.Forms.Label()
        Me.Label_GWert = New System.Windows.Forms.Label()
        Me.Label_UWert_Verglasung = New System.Windows.Forms.Label()
        Me.Label_UWert_Rahmen = New System.Windows.Forms.Label()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Abminderungsfaktor = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Rahmenanteil = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label_Rahmenanteil = New System.Windows.Forms.Label()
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
        Me.Auswahl_Horizontwinkel = New System.Windows.Forms.ComboBox()
        Me.Label_Ueberhangwinkel_2 = New System.Windows.Forms.Label()
        Me.Label_Horizontwinkel_2 = New System.Windows.Forms.Label()
        Me.Auswahl_Ueberhangwinkel = New System.Windows.Forms.ComboBox()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Wintergarten_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Wintergarten = New System.Windows.Forms.ComboBox()
        Me.Label_Wintergarten = New System.Windows.Forms.Label()
        Me.Frame_Wintergarten_2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Text_Wintergarten_Energiedurchlassgrad_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Wintergarten_Energiedurchlassgrad_2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Text_Wintergarten_Strahlungseinfall_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Wintergarten_Strahlungseinfall_2 = New System.Windows.Forms.Label()
        Me.Text_Wintergarten_Rahmenanteil_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Wintergarten_Rahmenanteil_2 = New System.Windows.Forms.Label()
        Me.Text_Wintergarten_Sonnenschutz_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Wintergarten_Sonnenschutz_2 = New System.Windows.Forms.Label()
        Me.Text_Wintergarten_Verschattung_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Wintergarten_Hinweis_2 = New System.Windows.Forms.Label()
        Me.Label_Wintergarten_Verschattung_2 = New System.Windows.Forms.Label()
        Me.Label_Wintergarten_Abminderungsfaktor_2 = New System.Windows.Forms.Label()
        Me.Frame_Wintergarten_1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Text_Wintergarten_Strahlungseinfall_1 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Wintergarten_Strahlungseinfall_1 = New System.Windows.Forms.Label()
        Me.Text_Wintergarten_Rahmenanteil_1 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Wintergarten_Rahmenanteil_1 = New System.Windows.Forms.Label()
        Me.Text_Wintergarten_Sonnenschutz_1 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Wintergarten_Sonnenschutz_1 = New System.Windows.Forms.Label()
        Me.Text_Wintergarten_Verschattung_1 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Wintergarten_Hinweis_1 = New System.Windows.Forms.Label()
        Me.Label_Wintergarten_Verschattung_1 = New System.Windows.Forms.Label()
        Me.Label_Wintergarten_Abminderungsfaktor_1 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Bauteilnachweis = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Bauteilnachweis = New System.Windows.Forms.ListBox()
        Me.Label_Bauteilnachweis = New System.Windows.Forms.Label()
        Me.Button_Berechnen = New System.Windows.Forms.Button()
        Me.Check_Berechnung_Fensterflaechenanteil = New System.Windows.Forms.CheckBox()
        Me.Label_UWert = New System.Windows.Forms.Label()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.CheckAktiv = New System.Windows.Forms.CheckBox()
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label_Bezeichnung = New System.Windows.Forms.Label()
        Me.Label_Flaeche = New System.Windows.Forms.Label()
        Me.UltraPanel1 = New Infragistics.Win.Misc.UltraPanel()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Allgemeines.SuspendLayout()
        CType(Me.Text_Neigung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame_Herstellerwerte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Herstellerwerte.SuspendLayout()
        CType(Me.Text_Herstellerwerte_GWert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Herstellerwerte_UWert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame_DIN10077, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_DIN10077.SuspendLayout()
        CType(Me.Text_UWert_Abstandshalter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_UWert_Rahmen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_GWert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_UWert_Verglasung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Rahmendicke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anzahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Hoehe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Breite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Frame_Abminderungsfaktor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Abminderungsfaktor.SuspendLayout()
        CType(Me.Text_Rahmenanteil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Frame_Wintergarten_Allgemeines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Wintergarten_Allgemeines.SuspendLayout()
        CType(Me.Frame_Wintergarten_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Wintergarten_2.SuspendLayout()
        CType(Me.Text_Wintergarten_Energiedurchlassgrad_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Wintergarten_Strahlungseinfall_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Wintergarten_Rahmenanteil_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Wintergarten_Sonnenschutz_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Wintergarten_Verschattung_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame_Wintergarten_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Wintergarten_1.SuspendLayout()
        CType(Me.Text_Wintergarten_Strahlungseinfall_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Wintergarten_Rahmenanteil_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Wintergarten_Sonnenschutz_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Wintergarten_Verschattung_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Frame_Bauteilnachweis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Bauteilnachweis.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.UltraPanel1.ClientArea.SuspendLayout()
        Me.UltraPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Allgemeines)
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Herstellerwerte)
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_DIN10077)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(658, 428)
        '
        'Frame_Allgemeines
        '
        Me.Frame_Allgemeines.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Berechnungsart)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Berechnungsart)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Neigung)
        Me.Frame_Allgemeines.Controls.Add(Me.Label21)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Neigung)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Zuordnung)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Himmelsrichtung)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Nutzungsart)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Nutzungsart)
        Me.Frame_Allgemeines.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Allgemeines.Name = "Frame_Allgemeines"
        Me.Frame_Allgemeines.Size = New System.Drawing.Size(658, 140)
        Me.Frame_Allgemeines.TabIndex = 0
        Me.Frame_Allgemeines.Text = "Allgemeines"
        Me.Frame_Allgemeines.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_Berechnungsart
        '
        Me.Auswahl_Berechnungsart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Berechnungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Berechnungsart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Berechnungsart.Location = New System.Drawing.Point(231, 29)
        Me.Auswahl_Berechnungsart.Name = "Auswahl_Berechnungsart"
        Me.Auswahl_Berechnungsart.Size = New System.Drawing.Size(408, 21)
        Me.Auswahl_Berechnungsart.TabIndex = 0
        '
        'Label_Berechnungsart
        '
        Me.Label_Berechnungsart.BackColor = System.Drawing.Color.Transparent
        Me.Label_Berechnungsart.Location = New System.Drawing.Point(15, 30)
        Me.Label_Berechnungsart.Name = "Label_Berechnungsart"
        Me.Label_Berechnungsart.Size = New System.Drawing.Size(209, 16)
        Me.Label_Berechnungsart.TabIndex = 155
        Me.Label_Berechnungsart.Text = "Berechnungsart"
        Me.Label_Berechnungsart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Neigung
        '
        Me.Text_Neigung.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Neigung.Location = New System.Drawing.Point(231, 110)
        Me.Text_Neigung.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.Text_Neigung.Name = "Text_Neigung"
        Me.Text_Neigung.Size = New System.Drawing.Size(100, 20)
        Me.Text_Neigung.TabIndex = 3
        Me.Text_Neigung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(172, 113)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(17, 13)
        Me.Label21.TabIndex = 153
        Me.Label21.Text = "[°]"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Neigung
        '
        Me.Label_Neigung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Neigung.Location = New System.Drawing.Point(15, 111)
        Me.Label_Neigung.Name = "Label_Neigung"
        Me.Label_Neigung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Neigung.TabIndex = 152
        Me.Label_Neigung.Text = "Neigung"
        Me.Label_Neigung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        Me.Auswahl_Himmelsrichtung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Himmelsrichtung.DropDownHeight = 200
        Me.Auswahl_Himmelsrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Himmelsrichtung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Himmelsrichtung.IntegralHeight = False
        Me.Auswahl_Himmelsrichtung.Location = New System.Drawing.Point(231, 83)
        Me.Auswahl_Himmelsrichtung.Name = "Auswahl_Himmelsrichtung"
        Me.Auswahl_Himmelsrichtung.Size = New System.Drawing.Size(408, 21)
        Me.Auswahl_Himmelsrichtung.TabIndex = 2
        '
        'Auswahl_Nutzungsart
        '
        Me.Auswahl_Nutzungsart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Nutzungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Nutzungsart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Nutzungsart.Location = New System.Drawing.Point(231, 56)
        Me.Auswahl_Nutzungsart.Name = "Auswahl_Nutzungsart"
        Me.Auswahl_Nutzungsart.Size = New System.Drawing.Size(408, 21)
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
        'Frame_Herstellerwerte
        '
        Me.Frame_Herstellerwerte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Auswahl_Referenzbauteil)
        Me.Frame_Herstellerwerte.Controls.Add(Me.FormelControl_Flaeche)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Label2)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Label3)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Label4)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Label_Herstellerwerte_Flaeche)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Label_Herstellerwerte_GWert)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Label_Herstellerwerte_UWert)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Text_Herstellerwerte_GWert)
        Me.Frame_Herstellerwerte.Controls.Add(Me.Text_Herstellerwerte_UWert)
        Me.Frame_Herstellerwerte.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Herstellerwerte.Location = New System.Drawing.Point(0, 146)
        Me.Frame_Herstellerwerte.Name = "Frame_Herstellerwerte"
        Me.Frame_Herstellerwerte.Size = New System.Drawing.Size(658, 282)
        Me.Frame_Herstellerwerte.TabIndex = 0
        Me.Frame_Herstellerwerte.Text = "Herstellerwerte"
        Me.Frame_Herstellerwerte.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        Me.Frame_Herstellerwerte.Visible = False
        '
        'Auswahl_Referenzbauteil
        '
        Me.Auswahl_Referenzbauteil.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Referenzbauteil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Referenzbauteil.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Referenzbauteil.Location = New System.Drawing.Point(314, 55)
        Me.Auswahl_Referenzbauteil.Name = "Auswahl_Referenzbauteil"
        Me.Auswahl_Referenzbauteil.Size = New System.Drawing.Size(325, 21)
        Me.Auswahl_Referenzbauteil.TabIndex = 2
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
        Me.FormelControl_Flaeche.Size = New System.Drawing.Size(409, 20)
        Me.FormelControl_Flaeche.TabIndex = 0
        Me.FormelControl_Flaeche.Wert = 0.0!
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(168, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 124
        Me.Label2.Text = "[m²]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(168, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 13)
        Me.Label3.TabIndex = 119
        Me.Label3.Text = "[-]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(168, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 104
        Me.Label4.Text = "[W/(m²K)]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        Me.Text_Herstellerwerte_GWert.TabIndex = 3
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
        'Frame_DIN10077
        '
        Me.Frame_DIN10077.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Geometrie)
        Me.Frame_DIN10077.Controls.Add(Me.Label20)
        Me.Frame_DIN10077.Controls.Add(Me.Text_UWert_Abstandshalter)
        Me.Frame_DIN10077.Controls.Add(Me.Label1)
        Me.Frame_DIN10077.Controls.Add(Me.Text_UWert_Rahmen)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Breite)
        Me.Frame_DIN10077.Controls.Add(Me.Text_GWert)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Hoehe)
        Me.Frame_DIN10077.Controls.Add(Me.Text_UWert_Verglasung)
        Me.Frame_DIN10077.Controls.Add(Me.Text_Rahmendicke)
        Me.Frame_DIN10077.Controls.Add(Me.Label9)
        Me.Frame_DIN10077.Controls.Add(Me.Text_Anzahl)
        Me.Frame_DIN10077.Controls.Add(Me.Label11)
        Me.Frame_DIN10077.Controls.Add(Me.Text_Hoehe)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Verglasung)
        Me.Frame_DIN10077.Controls.Add(Me.Text_Breite)
        Me.Frame_DIN10077.Controls.Add(Me.Auswahl_Verglasung)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Anzahl)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Rahmen)
        Me.Frame_DIN10077.Controls.Add(Me.Label22)
        Me.Frame_DIN10077.Controls.Add(Me.Auswahl_Rahmen)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Rahmenbreite)
        Me.Frame_DIN10077.Controls.Add(Me.Label_Abstandshalter)
        Me.Frame_DIN10077.Controls.Add(Me.Auswahl_Abstandshalter)
        Me.Frame_DIN10077.Controls.Add(Me.Label18)
        Me.Frame_DIN10077.Controls.Add(Me.Label_UWert_Abstandshalter)
        Me.Frame_DIN10077.Controls.Add(Me.Label_GWert)
        Me.Frame_DIN10077.Controls.Add(Me.Label_UWert_Verglasung)
        Me.Frame_DIN10077.Controls.Add(Me.Label_UWert_Rahmen)
        Me.Frame_DIN10077.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_DIN10077.Location = New System.Drawing.Point(0, 146)
        Me.Frame_DIN10077.Name = "Frame_DIN10077"
        Me.Frame_DIN10077.Size = New System.Drawing.Size(658, 282)
        Me.Frame_DIN10077.TabIndex = 1
        Me.Frame_DIN10077.Text = "Berechnungsart DIN 10077-1"
        Me.Frame_DIN10077.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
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
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label20.Location = New System.Drawing.Point(15, 247)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 20)
        Me.Label20.TabIndex = 139
        Me.Label20.Text = "y"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Text_UWert_Abstandshalter
        '
        Me.Text_UWert_Abstandshalter.DecimalPlaces = 2
        Me.Text_UWert_Abstandshalter.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_UWert_Abstandshalter.Location = New System.Drawing.Point(229, 251)
        Me.Text_UWert_Abstandshalter.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_UWert_Abstandshalter.Name = "Text_UWert_Abstandshalter"
        Me.Text_UWert_Abstandshalter.Size = New System.Drawing.Size(100, 20)
        Me.Text_UWert_Abstandshalter.TabIndex = 10
        Me.Text_UWert_Abstandshalter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'Text_UWert_Rahmen
        '
        Me.Text_UWert_Rahmen.DecimalPlaces = 2
        Me.Text_UWert_Rahmen.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_UWert_Rahmen.Location = New System.Drawing.Point(229, 198)
        Me.Text_UWert_Rahmen.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_UWert_Rahmen.Name = "Text_UWert_Rahmen"
        Me.Text_UWert_Rahmen.Size = New System.Drawing.Size(100, 20)
        Me.Text_UWert_Rahmen.TabIndex = 8
        Me.Text_UWert_Rahmen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'Text_GWert
        '
        Me.Text_GWert.DecimalPlaces = 2
        Me.Text_GWert.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_GWert.Location = New System.Drawing.Point(229, 146)
        Me.Text_GWert.Maximum = New Decimal(New Integer() {99, 0, 0, 131072})
        Me.Text_GWert.Name = "Text_GWert"
        Me.Text_GWert.Size = New System.Drawing.Size(100, 20)
        Me.Text_GWert.TabIndex = 6
        Me.Text_GWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'Text_UWert_Verglasung
        '
        Me.Text_UWert_Verglasung.DecimalPlaces = 2
        Me.Text_UWert_Verglasung.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_UWert_Verglasung.Location = New System.Drawing.Point(229, 120)
        Me.Text_UWert_Verglasung.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_UWert_Verglasung.Name = "Text_UWert_Verglasung"
        Me.Text_UWert_Verglasung.Size = New System.Drawing.Size(100, 20)
        Me.Text_UWert_Verglasung.TabIndex = 5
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
        Me.Text_Rahmendicke.TabIndex = 3
        Me.Text_Rahmendicke.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'Text_Anzahl
        '
        Me.Text_Anzahl.Location = New System.Drawing.Point(441, 44)
        Me.Text_Anzahl.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Anzahl.Name = "Text_Anzahl"
        Me.Text_Anzahl.Size = New System.Drawing.Size(100, 20)
        Me.Text_Anzahl.TabIndex = 2
        Me.Text_Anzahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'Auswahl_Verglasung
        '
        Me.Auswahl_Verglasung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Verglasung.DropDownHeight = 200
        Me.Auswahl_Verglasung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Verglasung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Verglasung.IntegralHeight = False
        Me.Auswahl_Verglasung.Location = New System.Drawing.Point(229, 94)
        Me.Auswahl_Verglasung.Name = "Auswahl_Verglasung"
        Me.Auswahl_Verglasung.Size = New System.Drawing.Size(408, 21)
        Me.Auswahl_Verglasung.TabIndex = 4
        '
        'Label_Anzahl
        '
        Me.Label_Anzahl.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl.Location = New System.Drawing.Point(441, 24)
        Me.Label_Anzahl.Name = "Label_Anzahl"
        Me.Label_Anzahl.Size = New System.Drawing.Size(100, 16)
        Me.Label_Anzahl.TabIndex = 144
        Me.Label_Anzahl.Text = "Anzahl  [m]"
        Me.Label_Anzahl.TextAlign = System.Drawing.ContentAlignment.BottomCenter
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
        'Auswahl_Rahmen
        '
        Me.Auswahl_Rahmen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Rahmen.DropDownHeight = 200
        Me.Auswahl_Rahmen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Rahmen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Rahmen.IntegralHeight = False
        Me.Auswahl_Rahmen.Location = New System.Drawing.Point(229, 171)
        Me.Auswahl_Rahmen.Name = "Auswahl_Rahmen"
        Me.Auswahl_Rahmen.Size = New System.Drawing.Size(408, 21)
        Me.Auswahl_Rahmen.TabIndex = 7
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
        Me.Auswahl_Abstandshalter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Abstandshalter.DropDownHeight = 200
        Me.Auswahl_Abstandshalter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Abstandshalter.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Abstandshalter.IntegralHeight = False
        Me.Auswahl_Abstandshalter.Location = New System.Drawing.Point(229, 224)
        Me.Auswahl_Abstandshalter.Name = "Auswahl_Abstandshalter"
        Me.Auswahl_Abstandshalter.Size = New System.Drawing.Size(408, 21)
        Me.Auswahl_Abstandshalter.TabIndex = 9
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
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Frame_Abminderungsfaktor)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(658, 428)
        '
        'Frame_Abminderungsfaktor
        '
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Text_Rahmenanteil)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label16)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Rahmenanteil)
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
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Auswahl_Horizontwinkel)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Ueberhangwinkel_2)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Label_Horizontwinkel_2)
        Me.Frame_Abminderungsfaktor.Controls.Add(Me.Auswahl_Ueberhangwinkel)
        Me.Frame_Abminderungsfaktor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Abminderungsfaktor.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Abminderungsfaktor.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Abminderungsfaktor.Name = "Frame_Abminderungsfaktor"
        Me.Frame_Abminderungsfaktor.Size = New System.Drawing.Size(658, 428)
        Me.Frame_Abminderungsfaktor.TabIndex = 0
        Me.Frame_Abminderungsfaktor.Text = "Abminderungsfaktoren"
        Me.Frame_Abminderungsfaktor.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_Rahmenanteil
        '
        Me.Text_Rahmenanteil.DecimalPlaces = 2
        Me.Text_Rahmenanteil.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Rahmenanteil.Location = New System.Drawing.Point(254, 294)
        Me.Text_Rahmenanteil.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Rahmenanteil.Name = "Text_Rahmenanteil"
        Me.Text_Rahmenanteil.Size = New System.Drawing.Size(100, 20)
        Me.Text_Rahmenanteil.TabIndex = 5
        Me.Text_Rahmenanteil.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Rahmenanteil.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(192, 297)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 13)
        Me.Label16.TabIndex = 134
        Me.Label16.Text = "[-]"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label16.Visible = False
        '
        'Label_Rahmenanteil
        '
        Me.Label_Rahmenanteil.BackColor = System.Drawing.Color.Transparent
        Me.Label_Rahmenanteil.Location = New System.Drawing.Point(38, 295)
        Me.Label_Rahmenanteil.Name = "Label_Rahmenanteil"
        Me.Label_Rahmenanteil.Size = New System.Drawing.Size(209, 16)
        Me.Label_Rahmenanteil.TabIndex = 133
        Me.Label_Rahmenanteil.Text = "Rahmenanteil"
        Me.Label_Rahmenanteil.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Rahmenanteil.Visible = False
        '
        'Label_Verschattung_Standard
        '
        Me.Label_Verschattung_Standard.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verschattung_Standard.Location = New System.Drawing.Point(38, 187)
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
        Me.Check_Verschattung_Standard.Location = New System.Drawing.Point(254, 190)
        Me.Check_Verschattung_Standard.Name = "Check_Verschattung_Standard"
        Me.Check_Verschattung_Standard.Size = New System.Drawing.Size(15, 14)
        Me.Check_Verschattung_Standard.TabIndex = 1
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
        Me.Auswahl_Sonnenschutz_Art.Size = New System.Drawing.Size(387, 21)
        Me.Auswahl_Sonnenschutz_Art.TabIndex = 0
        '
        'Label_Seitenwinkel
        '
        Me.Label_Seitenwinkel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label_Seitenwinkel.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_Seitenwinkel.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Seitenwinkel.Location = New System.Drawing.Point(434, 124)
        Me.Label_Seitenwinkel.Name = "Label_Seitenwinkel"
        Me.Label_Seitenwinkel.Size = New System.Drawing.Size(122, 14)
        Me.Label_Seitenwinkel.TabIndex = 106
        Me.Label_Seitenwinkel.Text = "Seitenwinkel"
        Me.Label_Seitenwinkel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Horizontwinkel
        '
        Me.Label_Horizontwinkel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label_Horizontwinkel.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_Horizontwinkel.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Horizontwinkel.Location = New System.Drawing.Point(115, 124)
        Me.Label_Horizontwinkel.Name = "Label_Horizontwinkel"
        Me.Label_Horizontwinkel.Size = New System.Drawing.Size(122, 14)
        Me.Label_Horizontwinkel.TabIndex = 105
        Me.Label_Horizontwinkel.Text = "Horizontwinkel"
        Me.Label_Horizontwinkel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Seitenwinkel_2
        '
        Me.Label_Seitenwinkel_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Seitenwinkel_2.Location = New System.Drawing.Point(38, 268)
        Me.Label_Seitenwinkel_2.Name = "Label_Seitenwinkel_2"
        Me.Label_Seitenwinkel_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Seitenwinkel_2.TabIndex = 112
        Me.Label_Seitenwinkel_2.Text = "Seitenwinkel"
        Me.Label_Seitenwinkel_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Ueberhangwinkel
        '
        Me.Label_Ueberhangwinkel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label_Ueberhangwinkel.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_Ueberhangwinkel.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Ueberhangwinkel.Location = New System.Drawing.Point(275, 124)
        Me.Label_Ueberhangwinkel.Name = "Label_Ueberhangwinkel"
        Me.Label_Ueberhangwinkel.Size = New System.Drawing.Size(122, 14)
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
        Me.Auswahl_Seitenwinkel.Location = New System.Drawing.Point(254, 267)
        Me.Auswahl_Seitenwinkel.Name = "Auswahl_Seitenwinkel"
        Me.Auswahl_Seitenwinkel.Size = New System.Drawing.Size(100, 21)
        Me.Auswahl_Seitenwinkel.TabIndex = 4
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = My.Resources.Resources.Faktoren_Fenster
        Me.PictureBox1.Location = New System.Drawing.Point(17, 31)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(624, 113)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 103
        Me.PictureBox1.TabStop = False
        '
        'Auswahl_Horizontwinkel
        '
        Me.Auswahl_Horizontwinkel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Horizontwinkel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Horizontwinkel.Location = New System.Drawing.Point(254, 213)
        Me.Auswahl_Horizontwinkel.Name = "Auswahl_Horizontwinkel"
        Me.Auswahl_Horizontwinkel.Size = New System.Drawing.Size(100, 21)
        Me.Auswahl_Horizontwinkel.TabIndex = 2
        '
        'Label_Ueberhangwinkel_2
        '
        Me.Label_Ueberhangwinkel_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Ueberhangwinkel_2.Location = New System.Drawing.Point(38, 241)
        Me.Label_Ueberhangwinkel_2.Name = "Label_Ueberhangwinkel_2"
        Me.Label_Ueberhangwinkel_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Ueberhangwinkel_2.TabIndex = 110
        Me.Label_Ueberhangwinkel_2.Text = "Überhangwinkel"
        Me.Label_Ueberhangwinkel_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Horizontwinkel_2
        '
        Me.Label_Horizontwinkel_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Horizontwinkel_2.Location = New System.Drawing.Point(38, 214)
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
        Me.Auswahl_Ueberhangwinkel.Location = New System.Drawing.Point(254, 240)
        Me.Auswahl_Ueberhangwinkel.Name = "Auswahl_Ueberhangwinkel"
        Me.Auswahl_Ueberhangwinkel.Size = New System.Drawing.Size(100, 21)
        Me.Auswahl_Ueberhangwinkel.TabIndex = 3
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Frame_Wintergarten_Allgemeines)
        Me.UltraTabPageControl2.Controls.Add(Me.Frame_Wintergarten_2)
        Me.UltraTabPageControl2.Controls.Add(Me.Frame_Wintergarten_1)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(658, 428)
        '
        'Frame_Wintergarten_Allgemeines
        '
        Me.Frame_Wintergarten_Allgemeines.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Wintergarten_Allgemeines.Controls.Add(Me.Auswahl_Wintergarten)
        Me.Frame_Wintergarten_Allgemeines.Controls.Add(Me.Label_Wintergarten)
        Me.Frame_Wintergarten_Allgemeines.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Wintergarten_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Wintergarten_Allgemeines.Name = "Frame_Wintergarten_Allgemeines"
        Me.Frame_Wintergarten_Allgemeines.Size = New System.Drawing.Size(643, 57)
        Me.Frame_Wintergarten_Allgemeines.TabIndex = 0
        Me.Frame_Wintergarten_Allgemeines.Text = "Allgemeines"
        Me.Frame_Wintergarten_Allgemeines.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_Wintergarten
        '
        Me.Auswahl_Wintergarten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Wintergarten.DropDownHeight = 250
        Me.Auswahl_Wintergarten.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Wintergarten.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Wintergarten.IntegralHeight = False
        Me.Auswahl_Wintergarten.Location = New System.Drawing.Point(231, 27)
        Me.Auswahl_Wintergarten.Name = "Auswahl_Wintergarten"
        Me.Auswahl_Wintergarten.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Wintergarten.TabIndex = 0
        '
        'Label_Wintergarten
        '
        Me.Label_Wintergarten.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten.Location = New System.Drawing.Point(23, 29)
        Me.Label_Wintergarten.Name = "Label_Wintergarten"
        Me.Label_Wintergarten.Size = New System.Drawing.Size(191, 16)
        Me.Label_Wintergarten.TabIndex = 116
        Me.Label_Wintergarten.Text = "Dieses Fenster gehört zu"
        Me.Label_Wintergarten.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Frame_Wintergarten_2
        '
        Me.Frame_Wintergarten_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Wintergarten_2.Controls.Add(Me.Label15)
        Me.Frame_Wintergarten_2.Controls.Add(Me.Text_Wintergarten_Energiedurchlassgrad_2)
        Me.Frame_Wintergarten_2.Controls.Add(Me.Label_Wintergarten_Energiedurchlassgrad_2)
        Me.Frame_Wintergarten_2.Controls.Add(Me.Label10)
        Me.Frame_Wintergarten_2.Controls.Add(Me.Label12)
        Me.Frame_Wintergarten_2.Controls.Add(Me.Label13)
        Me.Frame_Wintergarten_2.Controls.Add(Me.Label14)
        Me.Frame_Wintergarten_2.Controls.Add(Me.Text_Wintergarten_Strahlungseinfall_2)
        Me.Frame_Wintergarten_2.Controls.Add(Me.Label_Wintergarten_Strahlungseinfall_2)
        Me.Frame_Wintergarten_2.Controls.Add(Me.Text_Wintergarten_Rahmenanteil_2)
        Me.Frame_Wintergarten_2.Controls.Add(Me.Label_Wintergarten_Rahmenanteil_2)
        Me.Frame_Wintergarten_2.Controls.Add(Me.Text_Wintergarten_Sonnenschutz_2)
        Me.Frame_Wintergarten_2.Controls.Add(Me.Label_Wintergarten_Sonnenschutz_2)
        Me.Frame_Wintergarten_2.Controls.Add(Me.Text_Wintergarten_Verschattung_2)
        Me.Frame_Wintergarten_2.Controls.Add(Me.Label_Wintergarten_Hinweis_2)
        Me.Frame_Wintergarten_2.Controls.Add(Me.Label_Wintergarten_Verschattung_2)
        Me.Frame_Wintergarten_2.Controls.Add(Me.Label_Wintergarten_Abminderungsfaktor_2)
        Me.Frame_Wintergarten_2.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Wintergarten_2.Location = New System.Drawing.Point(0, 63)
        Me.Frame_Wintergarten_2.Name = "Frame_Wintergarten_2"
        Me.Frame_Wintergarten_2.Size = New System.Drawing.Size(643, 365)
        Me.Frame_Wintergarten_2.TabIndex = 1
        Me.Frame_Wintergarten_2.Text = "Wintergarten"
        Me.Frame_Wintergarten_2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(198, 190)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 13)
        Me.Label15.TabIndex = 170
        Me.Label15.Text = "[-]"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Wintergarten_Energiedurchlassgrad_2
        '
        Me.Text_Wintergarten_Energiedurchlassgrad_2.DecimalPlaces = 2
        Me.Text_Wintergarten_Energiedurchlassgrad_2.Enabled = False
        Me.Text_Wintergarten_Energiedurchlassgrad_2.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Wintergarten_Energiedurchlassgrad_2.Location = New System.Drawing.Point(231, 187)
        Me.Text_Wintergarten_Energiedurchlassgrad_2.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Wintergarten_Energiedurchlassgrad_2.Name = "Text_Wintergarten_Energiedurchlassgrad_2"
        Me.Text_Wintergarten_Energiedurchlassgrad_2.Size = New System.Drawing.Size(100, 20)
        Me.Text_Wintergarten_Energiedurchlassgrad_2.TabIndex = 4
        Me.Text_Wintergarten_Energiedurchlassgrad_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Wintergarten_Energiedurchlassgrad_2
        '
        Me.Label_Wintergarten_Energiedurchlassgrad_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten_Energiedurchlassgrad_2.Location = New System.Drawing.Point(16, 188)
        Me.Label_Wintergarten_Energiedurchlassgrad_2.Name = "Label_Wintergarten_Energiedurchlassgrad_2"
        Me.Label_Wintergarten_Energiedurchlassgrad_2.Size = New System.Drawing.Size(209, 16)
        Me.Label_Wintergarten_Energiedurchlassgrad_2.TabIndex = 168
        Me.Label_Wintergarten_Energiedurchlassgrad_2.Text = "Energiedurchlassgrad"
        Me.Label_Wintergarten_Energiedurchlassgrad_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(198, 164)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 13)
        Me.Label10.TabIndex = 167
        Me.Label10.Text = "[-]"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(198, 138)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(16, 13)
        Me.Label12.TabIndex = 166
        Me.Label12.Text = "[-]"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(198, 112)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 13)
        Me.Label13.TabIndex = 165
        Me.Label13.Text = "[-]"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(198, 86)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 13)
        Me.Label14.TabIndex = 164
        Me.Label14.Text = "[-]"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Wintergarten_Strahlungseinfall_2
        '
        Me.Text_Wintergarten_Strahlungseinfall_2.DecimalPlaces = 2
        Me.Text_Wintergarten_Strahlungseinfall_2.Enabled = False
        Me.Text_Wintergarten_Strahlungseinfall_2.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Wintergarten_Strahlungseinfall_2.Location = New System.Drawing.Point(231, 161)
        Me.Text_Wintergarten_Strahlungseinfall_2.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Wintergarten_Strahlungseinfall_2.Name = "Text_Wintergarten_Strahlungseinfall_2"
        Me.Text_Wintergarten_Strahlungseinfall_2.Size = New System.Drawing.Size(100, 20)
        Me.Text_Wintergarten_Strahlungseinfall_2.TabIndex = 3
        Me.Text_Wintergarten_Strahlungseinfall_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Wintergarten_Strahlungseinfall_2
        '
        Me.Label_Wintergarten_Strahlungseinfall_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten_Strahlungseinfall_2.Location = New System.Drawing.Point(16, 162)
        Me.Label_Wintergarten_Strahlungseinfall_2.Name = "Label_Wintergarten_Strahlungseinfall_2"
        Me.Label_Wintergarten_Strahlungseinfall_2.Size = New System.Drawing.Size(209, 16)
        Me.Label_Wintergarten_Strahlungseinfall_2.TabIndex = 162
        Me.Label_Wintergarten_Strahlungseinfall_2.Text = "Strahlungseinfall"
        Me.Label_Wintergarten_Strahlungseinfall_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Wintergarten_Rahmenanteil_2
        '
        Me.Text_Wintergarten_Rahmenanteil_2.DecimalPlaces = 2
        Me.Text_Wintergarten_Rahmenanteil_2.Enabled = False
        Me.Text_Wintergarten_Rahmenanteil_2.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Wintergarten_Rahmenanteil_2.Location = New System.Drawing.Point(231, 135)
        Me.Text_Wintergarten_Rahmenanteil_2.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Wintergarten_Rahmenanteil_2.Name = "Text_Wintergarten_Rahmenanteil_2"
        Me.Text_Wintergarten_Rahmenanteil_2.Size = New System.Drawing.Size(100, 20)
        Me.Text_Wintergarten_Rahmenanteil_2.TabIndex = 2
        Me.Text_Wintergarten_Rahmenanteil_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Wintergarten_Rahmenanteil_2
        '
        Me.Label_Wintergarten_Rahmenanteil_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten_Rahmenanteil_2.Location = New System.Drawing.Point(16, 136)
        Me.Label_Wintergarten_Rahmenanteil_2.Name = "Label_Wintergarten_Rahmenanteil_2"
        Me.Label_Wintergarten_Rahmenanteil_2.Size = New System.Drawing.Size(209, 16)
        Me.Label_Wintergarten_Rahmenanteil_2.TabIndex = 160
        Me.Label_Wintergarten_Rahmenanteil_2.Text = "Rahmenanteil"
        Me.Label_Wintergarten_Rahmenanteil_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Wintergarten_Sonnenschutz_2
        '
        Me.Text_Wintergarten_Sonnenschutz_2.DecimalPlaces = 2
        Me.Text_Wintergarten_Sonnenschutz_2.Enabled = False
        Me.Text_Wintergarten_Sonnenschutz_2.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Wintergarten_Sonnenschutz_2.Location = New System.Drawing.Point(231, 109)
        Me.Text_Wintergarten_Sonnenschutz_2.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Wintergarten_Sonnenschutz_2.Name = "Text_Wintergarten_Sonnenschutz_2"
        Me.Text_Wintergarten_Sonnenschutz_2.Size = New System.Drawing.Size(100, 20)
        Me.Text_Wintergarten_Sonnenschutz_2.TabIndex = 1
        Me.Text_Wintergarten_Sonnenschutz_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Wintergarten_Sonnenschutz_2
        '
        Me.Label_Wintergarten_Sonnenschutz_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten_Sonnenschutz_2.Location = New System.Drawing.Point(16, 110)
        Me.Label_Wintergarten_Sonnenschutz_2.Name = "Label_Wintergarten_Sonnenschutz_2"
        Me.Label_Wintergarten_Sonnenschutz_2.Size = New System.Drawing.Size(209, 16)
        Me.Label_Wintergarten_Sonnenschutz_2.TabIndex = 158
        Me.Label_Wintergarten_Sonnenschutz_2.Text = "Sonnenschutz"
        Me.Label_Wintergarten_Sonnenschutz_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Wintergarten_Verschattung_2
        '
        Me.Text_Wintergarten_Verschattung_2.DecimalPlaces = 2
        Me.Text_Wintergarten_Verschattung_2.Enabled = False
        Me.Text_Wintergarten_Verschattung_2.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Wintergarten_Verschattung_2.Location = New System.Drawing.Point(231, 83)
        Me.Text_Wintergarten_Verschattung_2.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Wintergarten_Verschattung_2.Name = "Text_Wintergarten_Verschattung_2"
        Me.Text_Wintergarten_Verschattung_2.Size = New System.Drawing.Size(100, 20)
        Me.Text_Wintergarten_Verschattung_2.TabIndex = 0
        Me.Text_Wintergarten_Verschattung_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Wintergarten_Hinweis_2
        '
        Me.Label_Wintergarten_Hinweis_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Wintergarten_Hinweis_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten_Hinweis_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Wintergarten_Hinweis_2.Location = New System.Drawing.Point(15, 30)
        Me.Label_Wintergarten_Hinweis_2.Name = "Label_Wintergarten_Hinweis_2"
        Me.Label_Wintergarten_Hinweis_2.Size = New System.Drawing.Size(611, 16)
        Me.Label_Wintergarten_Hinweis_2.TabIndex = 155
        Me.Label_Wintergarten_Hinweis_2.Text = "Dieses Fenster, ist ein Fenster zwischen dem Wintergarten und der Außenluft."
        Me.Label_Wintergarten_Hinweis_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_Wintergarten_Verschattung_2
        '
        Me.Label_Wintergarten_Verschattung_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten_Verschattung_2.Location = New System.Drawing.Point(16, 84)
        Me.Label_Wintergarten_Verschattung_2.Name = "Label_Wintergarten_Verschattung_2"
        Me.Label_Wintergarten_Verschattung_2.Size = New System.Drawing.Size(209, 16)
        Me.Label_Wintergarten_Verschattung_2.TabIndex = 101
        Me.Label_Wintergarten_Verschattung_2.Text = "Verschattung"
        Me.Label_Wintergarten_Verschattung_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Wintergarten_Abminderungsfaktor_2
        '
        Me.Label_Wintergarten_Abminderungsfaktor_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten_Abminderungsfaktor_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Wintergarten_Abminderungsfaktor_2.Location = New System.Drawing.Point(15, 57)
        Me.Label_Wintergarten_Abminderungsfaktor_2.Name = "Label_Wintergarten_Abminderungsfaktor_2"
        Me.Label_Wintergarten_Abminderungsfaktor_2.Size = New System.Drawing.Size(209, 16)
        Me.Label_Wintergarten_Abminderungsfaktor_2.TabIndex = 100
        Me.Label_Wintergarten_Abminderungsfaktor_2.Text = "Abminderungsfaktoren:"
        Me.Label_Wintergarten_Abminderungsfaktor_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Frame_Wintergarten_1
        '
        Me.Frame_Wintergarten_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Wintergarten_1.Controls.Add(Me.Label8)
        Me.Frame_Wintergarten_1.Controls.Add(Me.Label7)
        Me.Frame_Wintergarten_1.Controls.Add(Me.Label6)
        Me.Frame_Wintergarten_1.Controls.Add(Me.Label5)
        Me.Frame_Wintergarten_1.Controls.Add(Me.Text_Wintergarten_Strahlungseinfall_1)
        Me.Frame_Wintergarten_1.Controls.Add(Me.Label_Wintergarten_Strahlungseinfall_1)
        Me.Frame_Wintergarten_1.Controls.Add(Me.Text_Wintergarten_Rahmenanteil_1)
        Me.Frame_Wintergarten_1.Controls.Add(Me.Label_Wintergarten_Rahmenanteil_1)
        Me.Frame_Wintergarten_1.Controls.Add(Me.Text_Wintergarten_Sonnenschutz_1)
        Me.Frame_Wintergarten_1.Controls.Add(Me.Label_Wintergarten_Sonnenschutz_1)
        Me.Frame_Wintergarten_1.Controls.Add(Me.Text_Wintergarten_Verschattung_1)
        Me.Frame_Wintergarten_1.Controls.Add(Me.Label_Wintergarten_Hinweis_1)
        Me.Frame_Wintergarten_1.Controls.Add(Me.Label_Wintergarten_Verschattung_1)
        Me.Frame_Wintergarten_1.Controls.Add(Me.Label_Wintergarten_Abminderungsfaktor_1)
        Me.Frame_Wintergarten_1.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Wintergarten_1.Location = New System.Drawing.Point(0, 63)
        Me.Frame_Wintergarten_1.Name = "Frame_Wintergarten_1"
        Me.Frame_Wintergarten_1.Size = New System.Drawing.Size(643, 365)
        Me.Frame_Wintergarten_1.TabIndex = 2
        Me.Frame_Wintergarten_1.Text = "Wintergarten"
        Me.Frame_Wintergarten_1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(198, 164)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 13)
        Me.Label8.TabIndex = 167
        Me.Label8.Text = "[-]"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(198, 138)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 13)
        Me.Label7.TabIndex = 166
        Me.Label7.Text = "[-]"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(198, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 13)
        Me.Label6.TabIndex = 165
        Me.Label6.Text = "[-]"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(198, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 13)
        Me.Label5.TabIndex = 164
        Me.Label5.Text = "[-]"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Wintergarten_Strahlungseinfall_1
        '
        Me.Text_Wintergarten_Strahlungseinfall_1.DecimalPlaces = 2
        Me.Text_Wintergarten_Strahlungseinfall_1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Wintergarten_Strahlungseinfall_1.Location = New System.Drawing.Point(231, 161)
        Me.Text_Wintergarten_Strahlungseinfall_1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Wintergarten_Strahlungseinfall_1.Name = "Text_Wintergarten_Strahlungseinfall_1"
        Me.Text_Wintergarten_Strahlungseinfall_1.Size = New System.Drawing.Size(100, 20)
        Me.Text_Wintergarten_Strahlungseinfall_1.TabIndex = 3
        Me.Text_Wintergarten_Strahlungseinfall_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Wintergarten_Strahlungseinfall_1
        '
        Me.Label_Wintergarten_Strahlungseinfall_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten_Strahlungseinfall_1.Location = New System.Drawing.Point(16, 162)
        Me.Label_Wintergarten_Strahlungseinfall_1.Name = "Label_Wintergarten_Strahlungseinfall_1"
        Me.Label_Wintergarten_Strahlungseinfall_1.Size = New System.Drawing.Size(209, 16)
        Me.Label_Wintergarten_Strahlungseinfall_1.TabIndex = 162
        Me.Label_Wintergarten_Strahlungseinfall_1.Text = "Strahlungseinfall"
        Me.Label_Wintergarten_Strahlungseinfall_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Wintergarten_Rahmenanteil_1
        '
        Me.Text_Wintergarten_Rahmenanteil_1.DecimalPlaces = 2
        Me.Text_Wintergarten_Rahmenanteil_1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Wintergarten_Rahmenanteil_1.Location = New System.Drawing.Point(231, 135)
        Me.Text_Wintergarten_Rahmenanteil_1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Wintergarten_Rahmenanteil_1.Name = "Text_Wintergarten_Rahmenanteil_1"
        Me.Text_Wintergarten_Rahmenanteil_1.Size = New System.Drawing.Size(100, 20)
        Me.Text_Wintergarten_Rahmenanteil_1.TabIndex = 2
        Me.Text_Wintergarten_Rahmenanteil_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Wintergarten_Rahmenanteil_1
        '
        Me.Label_Wintergarten_Rahmenanteil_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten_Rahmenanteil_1.Location = New System.Drawing.Point(16, 136)
        Me.Label_Wintergarten_Rahmenanteil_1.Name = "Label_Wintergarten_Rahmenanteil_1"
        Me.Label_Wintergarten_Rahmenanteil_1.Size = New System.Drawing.Size(209, 16)
        Me.Label_Wintergarten_Rahmenanteil_1.TabIndex = 160
        Me.Label_Wintergarten_Rahmenanteil_1.Text = "Rahmenanteil"
        Me.Label_Wintergarten_Rahmenanteil_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Wintergarten_Sonnenschutz_1
        '
        Me.Text_Wintergarten_Sonnenschutz_1.DecimalPlaces = 2
        Me.Text_Wintergarten_Sonnenschutz_1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Wintergarten_Sonnenschutz_1.Location = New System.Drawing.Point(231, 109)
        Me.Text_Wintergarten_Sonnenschutz_1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Wintergarten_Sonnenschutz_1.Name = "Text_Wintergarten_Sonnenschutz_1"
        Me.Text_Wintergarten_Sonnenschutz_1.Size = New System.Drawing.Size(100, 20)
        Me.Text_Wintergarten_Sonnenschutz_1.TabIndex = 1
        Me.Text_Wintergarten_Sonnenschutz_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Wintergarten_Sonnenschutz_1
        '
        Me.Label_Wintergarten_Sonnenschutz_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten_Sonnenschutz_1.Location = New System.Drawing.Point(16, 110)
        Me.Label_Wintergarten_Sonnenschutz_1.Name = "Label_Wintergarten_Sonnenschutz_1"
        Me.Label_Wintergarten_Sonnenschutz_1.Size = New System.Drawing.Size(209, 16)
        Me.Label_Wintergarten_Sonnenschutz_1.TabIndex = 158
        Me.Label_Wintergarten_Sonnenschutz_1.Text = "Sonnenschutz"
        Me.Label_Wintergarten_Sonnenschutz_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Wintergarten_Verschattung_1
        '
        Me.Text_Wintergarten_Verschattung_1.DecimalPlaces = 2
        Me.Text_Wintergarten_Verschattung_1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Wintergarten_Verschattung_1.Location = New System.Drawing.Point(231, 83)
        Me.Text_Wintergarten_Verschattung_1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Wintergarten_Verschattung_1.Name = "Text_Wintergarten_Verschattung_1"
        Me.Text_Wintergarten_Verschattung_1.Size = New System.Drawing.Size(100, 20)
        Me.Text_Wintergarten_Verschattung_1.TabIndex = 0
        Me.Text_Wintergarten_Verschattung_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Wintergarten_Hinweis_1
        '
        Me.Label_Wintergarten_Hinweis_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Wintergarten_Hinweis_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten_Hinweis_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Wintergarten_Hinweis_1.Location = New System.Drawing.Point(15, 30)
        Me.Label_Wintergarten_Hinweis_1.Name = "Label_Wintergarten_Hinweis_1"
        Me.Label_Wintergarten_Hinweis_1.Size = New System.Drawing.Size(611, 16)
        Me.Label_Wintergarten_Hinweis_1.TabIndex = 155
        Me.Label_Wintergarten_Hinweis_1.Text = "Dieses Fenster, ist ein Fenster zwischen dem beheiztem Bereich und dem Wintergart" &
    "en."
        Me.Label_Wintergarten_Hinweis_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_Wintergarten_Verschattung_1
        '
        Me.Label_Wintergarten_Verschattung_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten_Verschattung_1.Location = New System.Drawing.Point(16, 84)
        Me.Label_Wintergarten_Verschattung_1.Name = "Label_Wintergarten_Verschattung_1"
        Me.Label_Wintergarten_Verschattung_1.Size = New System.Drawing.Size(209, 16)
        Me.Label_Wintergarten_Verschattung_1.TabIndex = 101
        Me.Label_Wintergarten_Verschattung_1.Text = "Verschattung"
        Me.Label_Wintergarten_Verschattung_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Wintergarten_Abminderungsfaktor_1
        '
        Me.Label_Wintergarten_Abminderungsfaktor_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wintergarten_Abminderungsfaktor_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Wintergarten_Abminderungsfaktor_1.Location = New System.Drawing.Point(15, 57)
        Me.Label_Wintergarten_Abminderungsfaktor_1.Name = "Label_Wintergarten_Abminderungsfaktor_1"
        Me.Label_Wintergarten_Abminderungsfaktor_1.Size = New System.Drawing.Size(209, 16)
        Me.Label_Wintergarten_Abminderungsfaktor_1.TabIndex = 100
        Me.Label_Wintergarten_Abminderungsfaktor_1.Text = "Abminderungsfaktoren:"
        Me.Label_Wintergarten_Abminderungsfaktor_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Frame_Bauteilnachweis)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(658, 428)
        '
        'Frame_Bauteilnachweis
        '
        Me.Frame_Bauteilnachweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Bauteilnachweis.Controls.Add(Me.Auswahl_Bauteilnachweis)
        Me.Frame_Bauteilnachweis.Controls.Add(Me.Label_Bauteilnachweis)
        Me.Frame_Bauteilnachweis.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Bauteilnachweis.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Bauteilnachweis.Name = "Frame_Bauteilnachweis"
        Me.Frame_Bauteilnachweis.Size = New System.Drawing.Size(658, 428)
        Me.Frame_Bauteilnachweis.TabIndex = 4
        Me.Frame_Bauteilnachweis.Text = "Bauteilnachweis"
        Me.Frame_Bauteilnachweis.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_Bauteilnachweis
        '
        Me.Auswahl_Bauteilnachweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Bauteilnachweis.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Auswahl_Bauteilnachweis.FormattingEnabled = True
        Me.Auswahl_Bauteilnachweis.HorizontalScrollbar = True
        Me.Auswahl_Bauteilnachweis.ItemHeight = 16
        Me.Auswahl_Bauteilnachweis.Location = New System.Drawing.Point(26, 47)
        Me.Auswahl_Bauteilnachweis.Name = "Auswahl_Bauteilnachweis"
        Me.Auswahl_Bauteilnachweis.Size = New System.Drawing.Size(607, 356)
        Me.Auswahl_Bauteilnachweis.TabIndex = 119
        '
        'Label_Bauteilnachweis
        '
        Me.Label_Bauteilnachweis.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauteilnachweis.Location = New System.Drawing.Point(27, 23)
        Me.Label_Bauteilnachweis.Name = "Label_Bauteilnachweis"
        Me.Label_Bauteilnachweis.Size = New System.Drawing.Size(191, 16)
        Me.Label_Bauteilnachweis.TabIndex = 118
        Me.Label_Bauteilnachweis.Text = "Änderung von Außenbauteilen"
        Me.Label_Bauteilnachweis.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button_Berechnen
        '
        Me.Button_Berechnen.Location = New System.Drawing.Point(12, 549)
        Me.Button_Berechnen.Name = "Button_Berechnen"
        Me.Button_Berechnen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Berechnen.TabIndex = 4
        Me.Button_Berechnen.Text = "Berechnen"
        Me.Button_Berechnen.UseVisualStyleBackColor = True
        '
        'Check_Berechnung_Fensterflaechenanteil
        '
        Me.Check_Berechnung_Fensterflaechenanteil.AutoSize = True
        Me.Check_Berechnung_Fensterflaechenanteil.Location = New System.Drawing.Point(20, 526)
        Me.Check_Berechnung_Fensterflaechenanteil.Name = "Check_Berechnung_Fensterflaechenanteil"
        Me.Check_Berechnung_Fensterflaechenanteil.Size = New System.Drawing.Size(393, 17)
        Me.Check_Berechnung_Fensterflaechenanteil.TabIndex = 3
        Me.Check_Berechnung_Fensterflaechenanteil.Text = "Dieses Bauteil bei der Berechnung des Fensterflächenanteils berücksichtigen."
        Me.Check_Berechnung_Fensterflaechenanteil.UseVisualStyleBackColor = True
        '
        'Label_UWert
        '
        Me.Label_UWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_UWert.Location = New System.Drawing.Point(284, 556)
        Me.Label_UWert.Name = "Label_UWert"
        Me.Label_UWert.Size = New System.Drawing.Size(150, 16)
        Me.Label_UWert.TabIndex = 92
        Me.Label_UWert.Text = "U-Wert"
        Me.Label_UWert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(680, 471)
        Me.UltraTabControl1.TabIndex = 1
        Me.UltraTabControl1.TabPageMargins.Bottom = 10
        Me.UltraTabControl1.TabPageMargins.Left = 10
        Me.UltraTabControl1.TabPageMargins.Right = 10
        Me.UltraTabControl1.TabPageMargins.Top = 10
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Allgemeines"
        UltraTab2.TabPage = Me.UltraTabPageControl3
        UltraTab2.Text = "Abminderungsfaktoren"
        UltraTab3.TabPage = Me.UltraTabPageControl2
        UltraTab3.Text = "Wintergarten"
        UltraTab4.Key = "BTN"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Bauteilnachweis"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4})
        Me.UltraTabControl1.TabStop = False
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(658, 428)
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
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(582, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 6
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(466, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 5
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'CheckAktiv
        '
        Me.CheckAktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckAktiv.AutoSize = True
        Me.CheckAktiv.Location = New System.Drawing.Point(204, 19)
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
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(348, 20)
        Me.Text_Bezeichnung.TabIndex = 0
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.AutoSize = True
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(17, 20)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.TabIndex = 90
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        '
        'Label_Flaeche
        '
        Me.Label_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaeche.Location = New System.Drawing.Point(128, 556)
        Me.Label_Flaeche.Name = "Label_Flaeche"
        Me.Label_Flaeche.Size = New System.Drawing.Size(150, 16)
        Me.Label_Flaeche.TabIndex = 91
        Me.Label_Flaeche.Text = "Fläche [m²]"
        Me.Label_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraPanel1
        '
        Me.UltraPanel1.AutoScroll = True
        Me.UltraPanel1.AutoScrollMargin = New System.Drawing.Size(0, 10)
        '
        'UltraPanel1.ClientArea
        '
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Label_Bezeichnung)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Button_Berechnen)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Label_Flaeche)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Check_Berechnung_Fensterflaechenanteil)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Label_UWert)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.CheckAktiv)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.UltraTabControl1)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Button_Abbrechen)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Button_OK)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Text_Bezeichnung)
        Me.UltraPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraPanel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraPanel1.Name = "UltraPanel1"
        Me.UltraPanel1.Size = New System.Drawing.Size(704, 597)
        Me.UltraPanel1.TabIndex = 93
        '
        'Form_Bauteil_Fenster_Detail_4108
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(704, 597)
        Me.Controls.Add(Me.UltraPanel1)
        Me.Name = "Form_Bauteil_Fenster_Detail_4108"
        Me.Text = "Form_Bauteil_Fenster_Detail_4108"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Allgemeines.ResumeLayout(False)
        Me.Frame_Allgemeines.PerformLayout()
        CType(Me.Text_Neigung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame_Herstellerwerte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Herstellerwerte.ResumeLayout(False)
        Me.Frame_Herstellerwerte.PerformLayout()
        CType(Me.Text_Herstellerwerte_GWert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Herstellerwerte_UWert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame_DIN10077, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_DIN10077.ResumeLayout(False)
        Me.Frame_DIN10077.PerformLayout()
        CType(Me.Text_UWert_Abstandshalter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_UWert_Rahmen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_GWert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_UWert_Verglasung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Rahmendicke, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anzahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Hoehe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Breite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Frame_Abminderungsfaktor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Abminderungsfaktor.ResumeLayout(False)
        Me.Frame_Abminderungsfaktor.PerformLayout()
        CType(Me.Text_Rahmenanteil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Frame_Wintergarten_Allgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Wintergarten_Allgemeines.ResumeLayout(False)
        CType(Me.Frame_Wintergarten_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Wintergarten_2.ResumeLayout(False)
        Me.Frame_Wintergarten_2.PerformLayout()
        CType(Me.Text_Wintergarten_Energiedurchlassgrad_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Wintergarten_Strahlungseinfall_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Wintergarten_Rahmenanteil_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Wintergarten_Sonnenschutz_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Wintergarten_Verschattung_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame_Wintergarten_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Wintergarten_1.ResumeLayout(False)
        Me.Frame_Wintergarten_1.PerformLayout()
        CType(Me.Text_Wintergarten_Strahlungseinfall_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Wintergarten_Rahmenanteil_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Wintergarten_Sonnenschutz_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Wintergarten_Verschattung_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Frame_Bauteilnachweis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Bauteilnachweis.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.UltraPanel1.ClientArea.ResumeLayout(False)
        Me.UltraPanel1.ClientArea.PerformLayout()
        Me.UltraPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
