Partial Class Form_Allgemeines_Nutzungsprofil_Wohnbau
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
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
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
        Me.Combo_Taegliche_Betriebszeit_WLA_bis = New System.Windows.Forms.ComboBox()
        Me.Combo_Taegliche_Betriebszeit_WLA_von = New System.Windows.Forms.ComboBox()
        Me.Label_Uhr_3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label_Nutzungstage = New System.Windows.Forms.Label()
        Me.Label_Uhr_2 = New System.Windows.Forms.Label()
        Me.Label_Nutzungsstunden_Tag = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label_Nutzungsstunden_Nacht = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label_Betriebszeit_WLA = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label_Betriebstage_WLA_HZ = New System.Windows.Forms.Label()
        Me.Label_Uhr_1 = New System.Windows.Forms.Label()
        Me.Label_Betriebszeit_Heizung = New System.Windows.Forms.Label()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Raumluftkonditionen = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt = New System.Windows.Forms.NumericUpDown()
        Me.Text_Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt = New System.Windows.Forms.NumericUpDown()
        Me.Label_Raumweise_bedarfsgefuehrt = New System.Windows.Forms.Label()
        Me.Text_Anteil_mitbeheizte_Flaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anteil_mitbeheizte_Flaeche = New System.Windows.Forms.Label()
        Me.Text_Mindestaussenluftwechsel_Bedarfsgefuehrt = New System.Windows.Forms.NumericUpDown()
        Me.Text_Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt = New System.Windows.Forms.NumericUpDown()
        Me.Text_Anlagenluftwechsel_Bedarfsgefuehrt = New System.Windows.Forms.NumericUpDown()
        Me.Text_Anlagenluftwechsel_nicht_Bedarfsgefuehrt = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anlagenluftwechsel = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label_bedarfsgefuehrt = New System.Windows.Forms.Label()
        Me.Label_Mindestaussenluftwechsel = New System.Windows.Forms.Label()
        Me.Label_nicht_bedarfsgefuehrt = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Text_Temperaturabsenkung_reduzierter_Betrieb = New System.Windows.Forms.NumericUpDown()
        Me.Text_Minimaltemperatur_Auslegung_Heizung = New System.Windows.Forms.NumericUpDown()
        Me.Text_Raum_Solltemperatur_Heizung = New System.Windows.Forms.NumericUpDown()
        Me.Label_Raum_Solltemperatur_Heizung = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label_Temperaturabsenkung_reduzierter_Betrieb = New System.Windows.Forms.Label()
        Me.Label_Minimaltemperatur_Auslegung_Heizung = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Innere_Waermequellen = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Intern_WB_Waermequelle = New System.Windows.Forms.NumericUpDown()
        Me.Label_Interne_Waermequellen = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Gebaeudeautomation = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Text_Summand_Automationsgrad_A = New System.Windows.Forms.NumericUpDown()
        Me.Text_f_adapt_A = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Text_Summand_Automationsgrad_B = New System.Windows.Forms.NumericUpDown()
        Me.Text_f_adapt_B = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Text_Summand_Automationsgrad_C = New System.Windows.Forms.NumericUpDown()
        Me.Text_Summand_Automationsgrad_D = New System.Windows.Forms.NumericUpDown()
        Me.Text_f_adapt_C = New System.Windows.Forms.NumericUpDown()
        Me.Text_f_adapt_D = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.Text_Nummer = New System.Windows.Forms.TextBox()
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
        CType(Me.Text_Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anteil_mitbeheizte_Flaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Mindestaussenluftwechsel_Bedarfsgefuehrt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anlagenluftwechsel_Bedarfsgefuehrt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anlagenluftwechsel_nicht_Bedarfsgefuehrt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Temperaturabsenkung_reduzierter_Betrieb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Minimaltemperatur_Auslegung_Heizung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Raum_Solltemperatur_Heizung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Group_Innere_Waermequellen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Innere_Waermequellen.SuspendLayout()
        CType(Me.Text_Intern_WB_Waermequelle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.Group_Gebaeudeautomation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Gebaeudeautomation.SuspendLayout()
        CType(Me.Text_Summand_Automationsgrad_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_f_adapt_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Summand_Automationsgrad_B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_f_adapt_B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Summand_Automationsgrad_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Summand_Automationsgrad_D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_f_adapt_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_f_adapt_D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Allgemein)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(782, 245)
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
        Me.Group_Allgemein.Size = New System.Drawing.Size(782, 245)
        Me.Group_Allgemein.TabIndex = 0
        Me.Group_Allgemein.Text = "Allgemein"
        Me.Group_Allgemein.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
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
        Me.Label_DIN_Hinweis.Size = New System.Drawing.Size(729, 100)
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
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(515, 20)
        Me.Text_Bezeichnung.TabIndex = 0
        '
        'CheckDIN
        '
        Me.CheckDIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckDIN.AutoSize = True
        Me.CheckDIN.BackColor = System.Drawing.Color.Transparent
        Me.CheckDIN.Enabled = False
        Me.CheckDIN.Location = New System.Drawing.Point(683, 66)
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
        Me.CheckAktiv.Enabled = False
        Me.CheckAktiv.Location = New System.Drawing.Point(683, 34)
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.Size = New System.Drawing.Size(50, 17)
        Me.CheckAktiv.TabIndex = 1
        Me.CheckAktiv.Text = "Aktiv"
        Me.CheckAktiv.UseVisualStyleBackColor = False
        '
        'Text_Beschreibung
        '
        Me.Text_Beschreibung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Beschreibung.Location = New System.Drawing.Point(140, 64)
        Me.Text_Beschreibung.Name = "Text_Beschreibung"
        Me.Text_Beschreibung.Size = New System.Drawing.Size(515, 20)
        Me.Text_Beschreibung.TabIndex = 2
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
        Me.Label_Beschreibung.Location = New System.Drawing.Point(25, 67)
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
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(782, 245)
        '
        'Group_Nutzungszeiten
        '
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
        Me.Group_Nutzungszeiten.Controls.Add(Me.Combo_Taegliche_Betriebszeit_WLA_bis)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Combo_Taegliche_Betriebszeit_WLA_von)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label_Uhr_3)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label11)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label_Nutzungstage)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label_Uhr_2)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label_Nutzungsstunden_Tag)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label13)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label_Nutzungsstunden_Nacht)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label14)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label_Betriebszeit_WLA)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label15)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label_Betriebstage_WLA_HZ)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label_Uhr_1)
        Me.Group_Nutzungszeiten.Controls.Add(Me.Label_Betriebszeit_Heizung)
        Me.Group_Nutzungszeiten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Nutzungszeiten.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Nutzungszeiten.Location = New System.Drawing.Point(0, 0)
        Me.Group_Nutzungszeiten.Name = "Group_Nutzungszeiten"
        Me.Group_Nutzungszeiten.Size = New System.Drawing.Size(782, 245)
        Me.Group_Nutzungszeiten.TabIndex = 0
        Me.Group_Nutzungszeiten.Text = "Nutzungszeiten"
        Me.Group_Nutzungszeiten.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        '
        Me.Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.Location = New System.Drawing.Point(350, 208)
        Me.Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.Name = "Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung"
        Me.Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.Size = New System.Drawing.Size(92, 20)
        Me.Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.TabIndex = 9
        Me.Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_jaehrliche_Betriebstage_RLT_Kuehlung_Heizung.Visible = False
        '
        'Text_jaehrliche_Nutzungsstunden_Nacht
        '
        Me.Text_jaehrliche_Nutzungsstunden_Nacht.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_jaehrliche_Nutzungsstunden_Nacht.Location = New System.Drawing.Point(350, 128)
        Me.Text_jaehrliche_Nutzungsstunden_Nacht.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.Text_jaehrliche_Nutzungsstunden_Nacht.Name = "Text_jaehrliche_Nutzungsstunden_Nacht"
        Me.Text_jaehrliche_Nutzungsstunden_Nacht.Size = New System.Drawing.Size(92, 20)
        Me.Text_jaehrliche_Nutzungsstunden_Nacht.TabIndex = 4
        Me.Text_jaehrliche_Nutzungsstunden_Nacht.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_jaehrliche_Nutzungsstunden_Tag
        '
        Me.Text_jaehrliche_Nutzungsstunden_Tag.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_jaehrliche_Nutzungsstunden_Tag.Location = New System.Drawing.Point(350, 102)
        Me.Text_jaehrliche_Nutzungsstunden_Tag.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.Text_jaehrliche_Nutzungsstunden_Tag.Name = "Text_jaehrliche_Nutzungsstunden_Tag"
        Me.Text_jaehrliche_Nutzungsstunden_Tag.Size = New System.Drawing.Size(92, 20)
        Me.Text_jaehrliche_Nutzungsstunden_Tag.TabIndex = 3
        Me.Text_jaehrliche_Nutzungsstunden_Tag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_jaehrliche_Nutzungstage
        '
        Me.Text_jaehrliche_Nutzungstage.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_jaehrliche_Nutzungstage.Location = New System.Drawing.Point(350, 76)
        Me.Text_jaehrliche_Nutzungstage.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.Text_jaehrliche_Nutzungstage.Name = "Text_jaehrliche_Nutzungstage"
        Me.Text_jaehrliche_Nutzungstage.Size = New System.Drawing.Size(92, 20)
        Me.Text_jaehrliche_Nutzungstage.TabIndex = 2
        Me.Text_jaehrliche_Nutzungstage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_bis
        '
        Me.Label_bis.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_bis.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_bis.Location = New System.Drawing.Point(448, 28)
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
        Me.Label_Nutzungszeit.Location = New System.Drawing.Point(25, 52)
        Me.Label_Nutzungszeit.Name = "Label_Nutzungszeit"
        Me.Label_Nutzungszeit.Size = New System.Drawing.Size(108, 13)
        Me.Label_Nutzungszeit.TabIndex = 3
        Me.Label_Nutzungszeit.Text = "tägliche Nutzungszeit"
        '
        'Label_von
        '
        Me.Label_von.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_von.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_von.Location = New System.Drawing.Point(350, 28)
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
        Me.Combo_Taegliche_Betriebszeit_Heizung_bis.Location = New System.Drawing.Point(448, 181)
        Me.Combo_Taegliche_Betriebszeit_Heizung_bis.Name = "Combo_Taegliche_Betriebszeit_Heizung_bis"
        Me.Combo_Taegliche_Betriebszeit_Heizung_bis.Size = New System.Drawing.Size(92, 21)
        Me.Combo_Taegliche_Betriebszeit_Heizung_bis.TabIndex = 8
        '
        'Combo_Taegliche_Nutzungszeit_von
        '
        Me.Combo_Taegliche_Nutzungszeit_von.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Taegliche_Nutzungszeit_von.FormattingEnabled = True
        Me.Combo_Taegliche_Nutzungszeit_von.Location = New System.Drawing.Point(350, 49)
        Me.Combo_Taegliche_Nutzungszeit_von.Name = "Combo_Taegliche_Nutzungszeit_von"
        Me.Combo_Taegliche_Nutzungszeit_von.Size = New System.Drawing.Size(92, 21)
        Me.Combo_Taegliche_Nutzungszeit_von.TabIndex = 0
        '
        'Combo_Taegliche_Betriebszeit_Heizung_von
        '
        Me.Combo_Taegliche_Betriebszeit_Heizung_von.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Taegliche_Betriebszeit_Heizung_von.FormattingEnabled = True
        Me.Combo_Taegliche_Betriebszeit_Heizung_von.Location = New System.Drawing.Point(350, 181)
        Me.Combo_Taegliche_Betriebszeit_Heizung_von.Name = "Combo_Taegliche_Betriebszeit_Heizung_von"
        Me.Combo_Taegliche_Betriebszeit_Heizung_von.Size = New System.Drawing.Size(92, 21)
        Me.Combo_Taegliche_Betriebszeit_Heizung_von.TabIndex = 7
        '
        'Combo_Taegliche_Nutzungszeit_bis
        '
        Me.Combo_Taegliche_Nutzungszeit_bis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Taegliche_Nutzungszeit_bis.FormattingEnabled = True
        Me.Combo_Taegliche_Nutzungszeit_bis.Location = New System.Drawing.Point(448, 49)
        Me.Combo_Taegliche_Nutzungszeit_bis.Name = "Combo_Taegliche_Nutzungszeit_bis"
        Me.Combo_Taegliche_Nutzungszeit_bis.Size = New System.Drawing.Size(92, 21)
        Me.Combo_Taegliche_Nutzungszeit_bis.TabIndex = 1
        '
        'Combo_Taegliche_Betriebszeit_WLA_bis
        '
        Me.Combo_Taegliche_Betriebszeit_WLA_bis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Taegliche_Betriebszeit_WLA_bis.FormattingEnabled = True
        Me.Combo_Taegliche_Betriebszeit_WLA_bis.Location = New System.Drawing.Point(448, 154)
        Me.Combo_Taegliche_Betriebszeit_WLA_bis.Name = "Combo_Taegliche_Betriebszeit_WLA_bis"
        Me.Combo_Taegliche_Betriebszeit_WLA_bis.Size = New System.Drawing.Size(92, 21)
        Me.Combo_Taegliche_Betriebszeit_WLA_bis.TabIndex = 6
        '
        'Combo_Taegliche_Betriebszeit_WLA_von
        '
        Me.Combo_Taegliche_Betriebszeit_WLA_von.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Taegliche_Betriebszeit_WLA_von.FormattingEnabled = True
        Me.Combo_Taegliche_Betriebszeit_WLA_von.Location = New System.Drawing.Point(350, 154)
        Me.Combo_Taegliche_Betriebszeit_WLA_von.Name = "Combo_Taegliche_Betriebszeit_WLA_von"
        Me.Combo_Taegliche_Betriebszeit_WLA_von.Size = New System.Drawing.Size(92, 21)
        Me.Combo_Taegliche_Betriebszeit_WLA_von.TabIndex = 5
        '
        'Label_Uhr_3
        '
        Me.Label_Uhr_3.AutoSize = True
        Me.Label_Uhr_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Uhr_3.Location = New System.Drawing.Point(300, 183)
        Me.Label_Uhr_3.Name = "Label_Uhr_3"
        Me.Label_Uhr_3.Size = New System.Drawing.Size(24, 13)
        Me.Label_Uhr_3.TabIndex = 28
        Me.Label_Uhr_3.Text = "Uhr"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(300, 210)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 13)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "d/a"
        Me.Label11.Visible = False
        '
        'Label_Nutzungstage
        '
        Me.Label_Nutzungstage.AutoSize = True
        Me.Label_Nutzungstage.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzungstage.Location = New System.Drawing.Point(25, 79)
        Me.Label_Nutzungstage.Name = "Label_Nutzungstage"
        Me.Label_Nutzungstage.Size = New System.Drawing.Size(185, 13)
        Me.Label_Nutzungstage.TabIndex = 16
        Me.Label_Nutzungstage.Text = "jährliche Nutzungstage (Nutzungszeit)"
        '
        'Label_Uhr_2
        '
        Me.Label_Uhr_2.AutoSize = True
        Me.Label_Uhr_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Uhr_2.Location = New System.Drawing.Point(300, 157)
        Me.Label_Uhr_2.Name = "Label_Uhr_2"
        Me.Label_Uhr_2.Size = New System.Drawing.Size(24, 13)
        Me.Label_Uhr_2.TabIndex = 26
        Me.Label_Uhr_2.Text = "Uhr"
        '
        'Label_Nutzungsstunden_Tag
        '
        Me.Label_Nutzungsstunden_Tag.AutoSize = True
        Me.Label_Nutzungsstunden_Tag.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzungsstunden_Tag.Location = New System.Drawing.Point(25, 105)
        Me.Label_Nutzungsstunden_Tag.Name = "Label_Nutzungsstunden_Tag"
        Me.Label_Nutzungsstunden_Tag.Size = New System.Drawing.Size(187, 13)
        Me.Label_Nutzungsstunden_Tag.TabIndex = 17
        Me.Label_Nutzungsstunden_Tag.Text = "jährliche Nutzungsstunden zur Tagzeit"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(300, 131)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 13)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "h/a"
        '
        'Label_Nutzungsstunden_Nacht
        '
        Me.Label_Nutzungsstunden_Nacht.AutoSize = True
        Me.Label_Nutzungsstunden_Nacht.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzungsstunden_Nacht.Location = New System.Drawing.Point(25, 131)
        Me.Label_Nutzungsstunden_Nacht.Name = "Label_Nutzungsstunden_Nacht"
        Me.Label_Nutzungsstunden_Nacht.Size = New System.Drawing.Size(197, 13)
        Me.Label_Nutzungsstunden_Nacht.TabIndex = 18
        Me.Label_Nutzungsstunden_Nacht.Text = "jährliche Nutzungsstunden zur Nachtzeit"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(300, 105)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(24, 13)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "h/a"
        '
        'Label_Betriebszeit_WLA
        '
        Me.Label_Betriebszeit_WLA.AutoSize = True
        Me.Label_Betriebszeit_WLA.BackColor = System.Drawing.Color.Transparent
        Me.Label_Betriebszeit_WLA.Location = New System.Drawing.Point(25, 157)
        Me.Label_Betriebszeit_WLA.Name = "Label_Betriebszeit_WLA"
        Me.Label_Betriebszeit_WLA.Size = New System.Drawing.Size(128, 13)
        Me.Label_Betriebszeit_WLA.TabIndex = 19
        Me.Label_Betriebszeit_WLA.Text = "tägliche Betriebszeit WLA"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(300, 79)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 13)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = "d/a"
        '
        'Label_Betriebstage_WLA_HZ
        '
        Me.Label_Betriebstage_WLA_HZ.AutoSize = True
        Me.Label_Betriebstage_WLA_HZ.BackColor = System.Drawing.Color.Transparent
        Me.Label_Betriebstage_WLA_HZ.Location = New System.Drawing.Point(25, 210)
        Me.Label_Betriebstage_WLA_HZ.Name = "Label_Betriebstage_WLA_HZ"
        Me.Label_Betriebstage_WLA_HZ.Size = New System.Drawing.Size(198, 13)
        Me.Label_Betriebstage_WLA_HZ.TabIndex = 20
        Me.Label_Betriebstage_WLA_HZ.Text = "jährliche Betriebstage WLA und Heizung"
        Me.Label_Betriebstage_WLA_HZ.Visible = False
        '
        'Label_Uhr_1
        '
        Me.Label_Uhr_1.AutoSize = True
        Me.Label_Uhr_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Uhr_1.Location = New System.Drawing.Point(300, 52)
        Me.Label_Uhr_1.Name = "Label_Uhr_1"
        Me.Label_Uhr_1.Size = New System.Drawing.Size(24, 13)
        Me.Label_Uhr_1.TabIndex = 22
        Me.Label_Uhr_1.Text = "Uhr"
        '
        'Label_Betriebszeit_Heizung
        '
        Me.Label_Betriebszeit_Heizung.AutoSize = True
        Me.Label_Betriebszeit_Heizung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Betriebszeit_Heizung.Location = New System.Drawing.Point(25, 183)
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
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(782, 245)
        '
        'Group_Raumluftkonditionen
        '
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Text_Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Text_Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label_Raumweise_bedarfsgefuehrt)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Text_Anteil_mitbeheizte_Flaeche)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label_Anteil_mitbeheizte_Flaeche)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Text_Mindestaussenluftwechsel_Bedarfsgefuehrt)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Text_Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Text_Anlagenluftwechsel_Bedarfsgefuehrt)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Text_Anlagenluftwechsel_nicht_Bedarfsgefuehrt)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label_Anlagenluftwechsel)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label8)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label_bedarfsgefuehrt)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label_Mindestaussenluftwechsel)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label_nicht_bedarfsgefuehrt)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label6)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Text_Temperaturabsenkung_reduzierter_Betrieb)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Text_Minimaltemperatur_Auslegung_Heizung)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Text_Raum_Solltemperatur_Heizung)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label_Raum_Solltemperatur_Heizung)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label25)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label_Temperaturabsenkung_reduzierter_Betrieb)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label_Minimaltemperatur_Auslegung_Heizung)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label19)
        Me.Group_Raumluftkonditionen.Controls.Add(Me.Label17)
        Me.Group_Raumluftkonditionen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Raumluftkonditionen.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Raumluftkonditionen.Location = New System.Drawing.Point(0, 0)
        Me.Group_Raumluftkonditionen.Name = "Group_Raumluftkonditionen"
        Me.Group_Raumluftkonditionen.Size = New System.Drawing.Size(782, 245)
        Me.Group_Raumluftkonditionen.TabIndex = 0
        Me.Group_Raumluftkonditionen.Text = "Raumluftkonditionen"
        Me.Group_Raumluftkonditionen.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Text_Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt
        '
        Me.Text_Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt.DecimalPlaces = 2
        Me.Text_Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt.Location = New System.Drawing.Point(546, 144)
        Me.Text_Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt.Name = "Text_Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt"
        Me.Text_Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt.Size = New System.Drawing.Size(92, 20)
        Me.Text_Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt.TabIndex = 5
        Me.Text_Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt
        '
        Me.Text_Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt.DecimalPlaces = 2
        Me.Text_Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt.Location = New System.Drawing.Point(546, 170)
        Me.Text_Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt.Name = "Text_Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt"
        Me.Text_Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt.Size = New System.Drawing.Size(92, 20)
        Me.Text_Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt.TabIndex = 8
        Me.Text_Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Raumweise_bedarfsgefuehrt
        '
        Me.Label_Raumweise_bedarfsgefuehrt.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_Raumweise_bedarfsgefuehrt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Raumweise_bedarfsgefuehrt.Location = New System.Drawing.Point(546, 108)
        Me.Label_Raumweise_bedarfsgefuehrt.Name = "Label_Raumweise_bedarfsgefuehrt"
        Me.Label_Raumweise_bedarfsgefuehrt.Size = New System.Drawing.Size(92, 32)
        Me.Label_Raumweise_bedarfsgefuehrt.TabIndex = 55
        Me.Label_Raumweise_bedarfsgefuehrt.Text = "Raumweise bedarfsgeführt"
        Me.Label_Raumweise_bedarfsgefuehrt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Text_Anteil_mitbeheizte_Flaeche
        '
        Me.Text_Anteil_mitbeheizte_Flaeche.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Anteil_mitbeheizte_Flaeche.DecimalPlaces = 2
        Me.Text_Anteil_mitbeheizte_Flaeche.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Anteil_mitbeheizte_Flaeche.Location = New System.Drawing.Point(350, 196)
        Me.Text_Anteil_mitbeheizte_Flaeche.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.Text_Anteil_mitbeheizte_Flaeche.Name = "Text_Anteil_mitbeheizte_Flaeche"
        Me.Text_Anteil_mitbeheizte_Flaeche.Size = New System.Drawing.Size(92, 20)
        Me.Text_Anteil_mitbeheizte_Flaeche.TabIndex = 9
        Me.Text_Anteil_mitbeheizte_Flaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Anteil_mitbeheizte_Flaeche
        '
        Me.Label_Anteil_mitbeheizte_Flaeche.AutoSize = True
        Me.Label_Anteil_mitbeheizte_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anteil_mitbeheizte_Flaeche.Location = New System.Drawing.Point(25, 198)
        Me.Label_Anteil_mitbeheizte_Flaeche.Name = "Label_Anteil_mitbeheizte_Flaeche"
        Me.Label_Anteil_mitbeheizte_Flaeche.Size = New System.Drawing.Size(148, 13)
        Me.Label_Anteil_mitbeheizte_Flaeche.TabIndex = 52
        Me.Label_Anteil_mitbeheizte_Flaeche.Text = "Anteil der mitbeheizten Fläche"
        '
        'Text_Mindestaussenluftwechsel_Bedarfsgefuehrt
        '
        Me.Text_Mindestaussenluftwechsel_Bedarfsgefuehrt.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Mindestaussenluftwechsel_Bedarfsgefuehrt.DecimalPlaces = 2
        Me.Text_Mindestaussenluftwechsel_Bedarfsgefuehrt.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Mindestaussenluftwechsel_Bedarfsgefuehrt.Location = New System.Drawing.Point(448, 144)
        Me.Text_Mindestaussenluftwechsel_Bedarfsgefuehrt.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Mindestaussenluftwechsel_Bedarfsgefuehrt.Name = "Text_Mindestaussenluftwechsel_Bedarfsgefuehrt"
        Me.Text_Mindestaussenluftwechsel_Bedarfsgefuehrt.Size = New System.Drawing.Size(92, 20)
        Me.Text_Mindestaussenluftwechsel_Bedarfsgefuehrt.TabIndex = 4
        Me.Text_Mindestaussenluftwechsel_Bedarfsgefuehrt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt
        '
        Me.Text_Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt.DecimalPlaces = 2
        Me.Text_Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt.Location = New System.Drawing.Point(350, 144)
        Me.Text_Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt.Name = "Text_Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt"
        Me.Text_Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt.Size = New System.Drawing.Size(92, 20)
        Me.Text_Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt.TabIndex = 3
        Me.Text_Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Anlagenluftwechsel_Bedarfsgefuehrt
        '
        Me.Text_Anlagenluftwechsel_Bedarfsgefuehrt.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Anlagenluftwechsel_Bedarfsgefuehrt.DecimalPlaces = 2
        Me.Text_Anlagenluftwechsel_Bedarfsgefuehrt.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Anlagenluftwechsel_Bedarfsgefuehrt.Location = New System.Drawing.Point(448, 170)
        Me.Text_Anlagenluftwechsel_Bedarfsgefuehrt.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Anlagenluftwechsel_Bedarfsgefuehrt.Name = "Text_Anlagenluftwechsel_Bedarfsgefuehrt"
        Me.Text_Anlagenluftwechsel_Bedarfsgefuehrt.Size = New System.Drawing.Size(92, 20)
        Me.Text_Anlagenluftwechsel_Bedarfsgefuehrt.TabIndex = 7
        Me.Text_Anlagenluftwechsel_Bedarfsgefuehrt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Anlagenluftwechsel_nicht_Bedarfsgefuehrt
        '
        Me.Text_Anlagenluftwechsel_nicht_Bedarfsgefuehrt.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Anlagenluftwechsel_nicht_Bedarfsgefuehrt.DecimalPlaces = 2
        Me.Text_Anlagenluftwechsel_nicht_Bedarfsgefuehrt.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Anlagenluftwechsel_nicht_Bedarfsgefuehrt.Location = New System.Drawing.Point(350, 170)
        Me.Text_Anlagenluftwechsel_nicht_Bedarfsgefuehrt.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Anlagenluftwechsel_nicht_Bedarfsgefuehrt.Name = "Text_Anlagenluftwechsel_nicht_Bedarfsgefuehrt"
        Me.Text_Anlagenluftwechsel_nicht_Bedarfsgefuehrt.Size = New System.Drawing.Size(92, 20)
        Me.Text_Anlagenluftwechsel_nicht_Bedarfsgefuehrt.TabIndex = 6
        Me.Text_Anlagenluftwechsel_nicht_Bedarfsgefuehrt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Anlagenluftwechsel
        '
        Me.Label_Anlagenluftwechsel.AutoSize = True
        Me.Label_Anlagenluftwechsel.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlagenluftwechsel.Location = New System.Drawing.Point(25, 173)
        Me.Label_Anlagenluftwechsel.Name = "Label_Anlagenluftwechsel"
        Me.Label_Anlagenluftwechsel.Size = New System.Drawing.Size(138, 13)
        Me.Label_Anlagenluftwechsel.TabIndex = 49
        Me.Label_Anlagenluftwechsel.Text = "mittlerer Anlagenluftwechsel"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(300, 173)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(22, 13)
        Me.Label8.TabIndex = 50
        Me.Label8.Text = "h-1"
        '
        'Label_bedarfsgefuehrt
        '
        Me.Label_bedarfsgefuehrt.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_bedarfsgefuehrt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_bedarfsgefuehrt.Location = New System.Drawing.Point(448, 108)
        Me.Label_bedarfsgefuehrt.Name = "Label_bedarfsgefuehrt"
        Me.Label_bedarfsgefuehrt.Size = New System.Drawing.Size(92, 32)
        Me.Label_bedarfsgefuehrt.TabIndex = 46
        Me.Label_bedarfsgefuehrt.Text = "bedarfsgeführt"
        Me.Label_bedarfsgefuehrt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Mindestaussenluftwechsel
        '
        Me.Label_Mindestaussenluftwechsel.AutoSize = True
        Me.Label_Mindestaussenluftwechsel.BackColor = System.Drawing.Color.Transparent
        Me.Label_Mindestaussenluftwechsel.Location = New System.Drawing.Point(25, 146)
        Me.Label_Mindestaussenluftwechsel.Name = "Label_Mindestaussenluftwechsel"
        Me.Label_Mindestaussenluftwechsel.Size = New System.Drawing.Size(217, 13)
        Me.Label_Mindestaussenluftwechsel.TabIndex = 43
        Me.Label_Mindestaussenluftwechsel.Text = "nutzungsbedingter Mindestaußenluftwechsel"
        '
        'Label_nicht_bedarfsgefuehrt
        '
        Me.Label_nicht_bedarfsgefuehrt.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_nicht_bedarfsgefuehrt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_nicht_bedarfsgefuehrt.Location = New System.Drawing.Point(350, 108)
        Me.Label_nicht_bedarfsgefuehrt.Name = "Label_nicht_bedarfsgefuehrt"
        Me.Label_nicht_bedarfsgefuehrt.Size = New System.Drawing.Size(92, 32)
        Me.Label_nicht_bedarfsgefuehrt.TabIndex = 45
        Me.Label_nicht_bedarfsgefuehrt.Text = "nicht bedarfsgeführt"
        Me.Label_nicht_bedarfsgefuehrt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(300, 146)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 13)
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "h-1"
        '
        'Text_Temperaturabsenkung_reduzierter_Betrieb
        '
        Me.Text_Temperaturabsenkung_reduzierter_Betrieb.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Temperaturabsenkung_reduzierter_Betrieb.DecimalPlaces = 2
        Me.Text_Temperaturabsenkung_reduzierter_Betrieb.Location = New System.Drawing.Point(350, 85)
        Me.Text_Temperaturabsenkung_reduzierter_Betrieb.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.Text_Temperaturabsenkung_reduzierter_Betrieb.Name = "Text_Temperaturabsenkung_reduzierter_Betrieb"
        Me.Text_Temperaturabsenkung_reduzierter_Betrieb.Size = New System.Drawing.Size(92, 20)
        Me.Text_Temperaturabsenkung_reduzierter_Betrieb.TabIndex = 2
        Me.Text_Temperaturabsenkung_reduzierter_Betrieb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Minimaltemperatur_Auslegung_Heizung
        '
        Me.Text_Minimaltemperatur_Auslegung_Heizung.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Minimaltemperatur_Auslegung_Heizung.DecimalPlaces = 2
        Me.Text_Minimaltemperatur_Auslegung_Heizung.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Minimaltemperatur_Auslegung_Heizung.Location = New System.Drawing.Point(350, 59)
        Me.Text_Minimaltemperatur_Auslegung_Heizung.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.Text_Minimaltemperatur_Auslegung_Heizung.Name = "Text_Minimaltemperatur_Auslegung_Heizung"
        Me.Text_Minimaltemperatur_Auslegung_Heizung.Size = New System.Drawing.Size(92, 20)
        Me.Text_Minimaltemperatur_Auslegung_Heizung.TabIndex = 1
        Me.Text_Minimaltemperatur_Auslegung_Heizung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Raum_Solltemperatur_Heizung
        '
        Me.Text_Raum_Solltemperatur_Heizung.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Raum_Solltemperatur_Heizung.DecimalPlaces = 2
        Me.Text_Raum_Solltemperatur_Heizung.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Raum_Solltemperatur_Heizung.Location = New System.Drawing.Point(350, 33)
        Me.Text_Raum_Solltemperatur_Heizung.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.Text_Raum_Solltemperatur_Heizung.Name = "Text_Raum_Solltemperatur_Heizung"
        Me.Text_Raum_Solltemperatur_Heizung.Size = New System.Drawing.Size(92, 20)
        Me.Text_Raum_Solltemperatur_Heizung.TabIndex = 0
        Me.Text_Raum_Solltemperatur_Heizung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Raum_Solltemperatur_Heizung
        '
        Me.Label_Raum_Solltemperatur_Heizung.AutoSize = True
        Me.Label_Raum_Solltemperatur_Heizung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Raum_Solltemperatur_Heizung.Location = New System.Drawing.Point(25, 35)
        Me.Label_Raum_Solltemperatur_Heizung.Name = "Label_Raum_Solltemperatur_Heizung"
        Me.Label_Raum_Solltemperatur_Heizung.Size = New System.Drawing.Size(159, 13)
        Me.Label_Raum_Solltemperatur_Heizung.TabIndex = 29
        Me.Label_Raum_Solltemperatur_Heizung.Text = "Raum-Solltemperaturen Heizung"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(300, 91)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(14, 13)
        Me.Label25.TabIndex = 40
        Me.Label25.Text = "K"
        '
        'Label_Temperaturabsenkung_reduzierter_Betrieb
        '
        Me.Label_Temperaturabsenkung_reduzierter_Betrieb.AutoSize = True
        Me.Label_Temperaturabsenkung_reduzierter_Betrieb.BackColor = System.Drawing.Color.Transparent
        Me.Label_Temperaturabsenkung_reduzierter_Betrieb.Location = New System.Drawing.Point(25, 87)
        Me.Label_Temperaturabsenkung_reduzierter_Betrieb.Name = "Label_Temperaturabsenkung_reduzierter_Betrieb"
        Me.Label_Temperaturabsenkung_reduzierter_Betrieb.Size = New System.Drawing.Size(202, 13)
        Me.Label_Temperaturabsenkung_reduzierter_Betrieb.TabIndex = 39
        Me.Label_Temperaturabsenkung_reduzierter_Betrieb.Text = "Temperaturabsenkung reduzierter Betrieb"
        '
        'Label_Minimaltemperatur_Auslegung_Heizung
        '
        Me.Label_Minimaltemperatur_Auslegung_Heizung.AutoSize = True
        Me.Label_Minimaltemperatur_Auslegung_Heizung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Minimaltemperatur_Auslegung_Heizung.Location = New System.Drawing.Point(25, 61)
        Me.Label_Minimaltemperatur_Auslegung_Heizung.Name = "Label_Minimaltemperatur_Auslegung_Heizung"
        Me.Label_Minimaltemperatur_Auslegung_Heizung.Size = New System.Drawing.Size(187, 13)
        Me.Label_Minimaltemperatur_Auslegung_Heizung.TabIndex = 31
        Me.Label_Minimaltemperatur_Auslegung_Heizung.Text = "Minimaltemperatur Auslegung Heizung"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(300, 39)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(18, 13)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "°C"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(300, 65)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(18, 13)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "°C"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Group_Innere_Waermequellen)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(782, 245)
        '
        'Group_Innere_Waermequellen
        '
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Text_Intern_WB_Waermequelle)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Label_Interne_Waermequellen)
        Me.Group_Innere_Waermequellen.Controls.Add(Me.Label2)
        Me.Group_Innere_Waermequellen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Innere_Waermequellen.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Innere_Waermequellen.Location = New System.Drawing.Point(0, 0)
        Me.Group_Innere_Waermequellen.Name = "Group_Innere_Waermequellen"
        Me.Group_Innere_Waermequellen.Size = New System.Drawing.Size(782, 245)
        Me.Group_Innere_Waermequellen.TabIndex = 0
        Me.Group_Innere_Waermequellen.Text = "Interne Wärmequellen"
        Me.Group_Innere_Waermequellen.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Text_Intern_WB_Waermequelle
        '
        Me.Text_Intern_WB_Waermequelle.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Intern_WB_Waermequelle.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Intern_WB_Waermequelle.Location = New System.Drawing.Point(350, 33)
        Me.Text_Intern_WB_Waermequelle.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Intern_WB_Waermequelle.Name = "Text_Intern_WB_Waermequelle"
        Me.Text_Intern_WB_Waermequelle.Size = New System.Drawing.Size(92, 20)
        Me.Text_Intern_WB_Waermequelle.TabIndex = 33
        Me.Text_Intern_WB_Waermequelle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Interne_Waermequellen
        '
        Me.Label_Interne_Waermequellen.AutoSize = True
        Me.Label_Interne_Waermequellen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Interne_Waermequellen.Location = New System.Drawing.Point(25, 35)
        Me.Label_Interne_Waermequellen.Name = "Label_Interne_Waermequellen"
        Me.Label_Interne_Waermequellen.Size = New System.Drawing.Size(111, 13)
        Me.Label_Interne_Waermequellen.TabIndex = 34
        Me.Label_Interne_Waermequellen.Text = "Interne Wärmequellen"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(291, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Wh/(m²d)"
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.Group_Gebaeudeautomation)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(782, 245)
        '
        'Group_Gebaeudeautomation
        '
        Me.Group_Gebaeudeautomation.Controls.Add(Me.Label9)
        Me.Group_Gebaeudeautomation.Controls.Add(Me.Label16)
        Me.Group_Gebaeudeautomation.Controls.Add(Me.Text_Summand_Automationsgrad_A)
        Me.Group_Gebaeudeautomation.Controls.Add(Me.Text_f_adapt_A)
        Me.Group_Gebaeudeautomation.Controls.Add(Me.Label12)
        Me.Group_Gebaeudeautomation.Controls.Add(Me.Text_Summand_Automationsgrad_B)
        Me.Group_Gebaeudeautomation.Controls.Add(Me.Text_f_adapt_B)
        Me.Group_Gebaeudeautomation.Controls.Add(Me.Label10)
        Me.Group_Gebaeudeautomation.Controls.Add(Me.Text_Summand_Automationsgrad_C)
        Me.Group_Gebaeudeautomation.Controls.Add(Me.Text_Summand_Automationsgrad_D)
        Me.Group_Gebaeudeautomation.Controls.Add(Me.Text_f_adapt_C)
        Me.Group_Gebaeudeautomation.Controls.Add(Me.Text_f_adapt_D)
        Me.Group_Gebaeudeautomation.Controls.Add(Me.Label1)
        Me.Group_Gebaeudeautomation.Controls.Add(Me.Label3)
        Me.Group_Gebaeudeautomation.Controls.Add(Me.Label4)
        Me.Group_Gebaeudeautomation.Controls.Add(Me.Label5)
        Me.Group_Gebaeudeautomation.Controls.Add(Me.Label7)
        Me.Group_Gebaeudeautomation.Controls.Add(Me.Label18)
        Me.Group_Gebaeudeautomation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Gebaeudeautomation.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Gebaeudeautomation.Location = New System.Drawing.Point(0, 0)
        Me.Group_Gebaeudeautomation.Name = "Group_Gebaeudeautomation"
        Me.Group_Gebaeudeautomation.Size = New System.Drawing.Size(782, 245)
        Me.Group_Gebaeudeautomation.TabIndex = 1
        Me.Group_Gebaeudeautomation.Text = "Gebäudeautomation"
        Me.Group_Gebaeudeautomation.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(296, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(21, 13)
        Me.Label9.TabIndex = 56
        Me.Label9.Text = "ΔΘ"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(306, 86)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(34, 13)
        Me.Label16.TabIndex = 68
        Me.Label16.Text = "adapt"
        '
        'Text_Summand_Automationsgrad_A
        '
        Me.Text_Summand_Automationsgrad_A.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Summand_Automationsgrad_A.DecimalPlaces = 2
        Me.Text_Summand_Automationsgrad_A.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Summand_Automationsgrad_A.Location = New System.Drawing.Point(644, 50)
        Me.Text_Summand_Automationsgrad_A.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Summand_Automationsgrad_A.Name = "Text_Summand_Automationsgrad_A"
        Me.Text_Summand_Automationsgrad_A.Size = New System.Drawing.Size(92, 20)
        Me.Text_Summand_Automationsgrad_A.TabIndex = 64
        Me.Text_Summand_Automationsgrad_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_f_adapt_A
        '
        Me.Text_f_adapt_A.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_f_adapt_A.DecimalPlaces = 2
        Me.Text_f_adapt_A.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_f_adapt_A.Location = New System.Drawing.Point(644, 76)
        Me.Text_f_adapt_A.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_f_adapt_A.Name = "Text_f_adapt_A"
        Me.Text_f_adapt_A.Size = New System.Drawing.Size(92, 20)
        Me.Text_f_adapt_A.TabIndex = 65
        Me.Text_f_adapt_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.AliceBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(644, 29)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(92, 17)
        Me.Label12.TabIndex = 66
        Me.Label12.Text = "A"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Text_Summand_Automationsgrad_B
        '
        Me.Text_Summand_Automationsgrad_B.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Summand_Automationsgrad_B.DecimalPlaces = 2
        Me.Text_Summand_Automationsgrad_B.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Summand_Automationsgrad_B.Location = New System.Drawing.Point(546, 50)
        Me.Text_Summand_Automationsgrad_B.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Summand_Automationsgrad_B.Name = "Text_Summand_Automationsgrad_B"
        Me.Text_Summand_Automationsgrad_B.Size = New System.Drawing.Size(92, 20)
        Me.Text_Summand_Automationsgrad_B.TabIndex = 61
        Me.Text_Summand_Automationsgrad_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_f_adapt_B
        '
        Me.Text_f_adapt_B.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_f_adapt_B.DecimalPlaces = 2
        Me.Text_f_adapt_B.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_f_adapt_B.Location = New System.Drawing.Point(546, 76)
        Me.Text_f_adapt_B.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_f_adapt_B.Name = "Text_f_adapt_B"
        Me.Text_f_adapt_B.Size = New System.Drawing.Size(92, 20)
        Me.Text_f_adapt_B.TabIndex = 62
        Me.Text_f_adapt_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.AliceBlue
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(546, 29)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 17)
        Me.Label10.TabIndex = 63
        Me.Label10.Text = "B"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Text_Summand_Automationsgrad_C
        '
        Me.Text_Summand_Automationsgrad_C.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Summand_Automationsgrad_C.DecimalPlaces = 2
        Me.Text_Summand_Automationsgrad_C.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Summand_Automationsgrad_C.Location = New System.Drawing.Point(448, 50)
        Me.Text_Summand_Automationsgrad_C.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Summand_Automationsgrad_C.Name = "Text_Summand_Automationsgrad_C"
        Me.Text_Summand_Automationsgrad_C.Size = New System.Drawing.Size(92, 20)
        Me.Text_Summand_Automationsgrad_C.TabIndex = 52
        Me.Text_Summand_Automationsgrad_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Summand_Automationsgrad_D
        '
        Me.Text_Summand_Automationsgrad_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_Summand_Automationsgrad_D.DecimalPlaces = 2
        Me.Text_Summand_Automationsgrad_D.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Summand_Automationsgrad_D.Location = New System.Drawing.Point(350, 50)
        Me.Text_Summand_Automationsgrad_D.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Summand_Automationsgrad_D.Name = "Text_Summand_Automationsgrad_D"
        Me.Text_Summand_Automationsgrad_D.Size = New System.Drawing.Size(92, 20)
        Me.Text_Summand_Automationsgrad_D.TabIndex = 51
        Me.Text_Summand_Automationsgrad_D.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_f_adapt_C
        '
        Me.Text_f_adapt_C.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_f_adapt_C.DecimalPlaces = 2
        Me.Text_f_adapt_C.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_f_adapt_C.Location = New System.Drawing.Point(448, 76)
        Me.Text_f_adapt_C.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_f_adapt_C.Name = "Text_f_adapt_C"
        Me.Text_f_adapt_C.Size = New System.Drawing.Size(92, 20)
        Me.Text_f_adapt_C.TabIndex = 54
        Me.Text_f_adapt_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_f_adapt_D
        '
        Me.Text_f_adapt_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text_f_adapt_D.DecimalPlaces = 2
        Me.Text_f_adapt_D.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_f_adapt_D.Location = New System.Drawing.Point(350, 76)
        Me.Text_f_adapt_D.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_f_adapt_D.Name = "Text_f_adapt_D"
        Me.Text_f_adapt_D.Size = New System.Drawing.Size(92, 20)
        Me.Text_f_adapt_D.TabIndex = 53
        Me.Text_f_adapt_D.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(25, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(219, 13)
        Me.Label1.TabIndex = 59
        Me.Label1.Text = "Gebäudeautomation Faktor adaptiver Betrieb"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(300, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 13)
        Me.Label3.TabIndex = 60
        Me.Label3.Text = "f"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.AliceBlue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(448, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 17)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "C"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(25, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(153, 13)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "Gebäudeautomation Summand"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.AliceBlue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(350, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 17)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "D"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(312, 61)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(30, 13)
        Me.Label18.TabIndex = 67
        Me.Label18.Text = "EMS"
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
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl8)
        Me.UltraTabControl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.UltraTabControl.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl.Size = New System.Drawing.Size(804, 288)
        Me.UltraTabControl.TabIndex = 1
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
        UltraTab4.Text = "Interne Wärmequellen"
        UltraTab5.TabPage = Me.UltraTabPageControl8
        UltraTab5.Text = "Gebäudeautomation"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5})
        Me.UltraTabControl.TabStop = False
        Me.UltraTabControl.ViewStyle = CType(4, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(782, 245)
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(756, 245)
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(756, 245)
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(756, 245)
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(706, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 4
        Me.Button_OK.Text = "Speichern"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(590, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 3
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Text_Nummer
        '
        Me.Text_Nummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Nummer.Location = New System.Drawing.Point(12, 12)
        Me.Text_Nummer.Name = "Text_Nummer"
        Me.Text_Nummer.Size = New System.Drawing.Size(55, 24)
        Me.Text_Nummer.TabIndex = 5
        Me.Text_Nummer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Form_Allgemeines_Nutzungsprofil_Wohnbau
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(828, 466)
        Me.Controls.Add(Me.Text_Nummer)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Name = "Form_Allgemeines_Nutzungsprofil_Wohnbau"
        Me.Text = "Form_Allgemeines_Nutzungsprofil_Wohnbau"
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
        CType(Me.Text_Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anteil_mitbeheizte_Flaeche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Mindestaussenluftwechsel_Bedarfsgefuehrt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anlagenluftwechsel_Bedarfsgefuehrt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anlagenluftwechsel_nicht_Bedarfsgefuehrt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Temperaturabsenkung_reduzierter_Betrieb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Minimaltemperatur_Auslegung_Heizung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Raum_Solltemperatur_Heizung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Group_Innere_Waermequellen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Innere_Waermequellen.ResumeLayout(False)
        Me.Group_Innere_Waermequellen.PerformLayout()
        CType(Me.Text_Intern_WB_Waermequelle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl8.ResumeLayout(False)
        CType(Me.Group_Gebaeudeautomation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Gebaeudeautomation.ResumeLayout(False)
        Me.Group_Gebaeudeautomation.PerformLayout()
        CType(Me.Text_Summand_Automationsgrad_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_f_adapt_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Summand_Automationsgrad_B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_f_adapt_B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Summand_Automationsgrad_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Summand_Automationsgrad_D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_f_adapt_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_f_adapt_D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
