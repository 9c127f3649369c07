Partial Class Form_Anlage_Klima_WB_Detail
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Nennkaelteleistung = New System.Windows.Forms.NumericUpDown()
        Me.Label_Nennkaelteleistung = New System.Windows.Forms.Label()
        Me.Einheit_Nennkaelteleistung = New System.Windows.Forms.Label()
        Me.Check_gesamte_Flaeche_kuehlen = New System.Windows.Forms.CheckBox()
        Me.Label_gesamte_Flaeche_kuehlen = New System.Windows.Forms.Label()
        Me.Text_Gekuehlte_Flaeche = New System.Windows.Forms.NumericUpDown()
        Me.Auswahl_Gebaeudetyp_Waermeschutz = New System.Windows.Forms.ComboBox()
        Me.Label_Gebaeudetyp_Waermeschutz = New System.Windows.Forms.Label()
        Me.Label_Gekuehlte_Flaeche = New System.Windows.Forms.Label()
        Me.Auswahl_Baujahr = New System.Windows.Forms.ComboBox()
        Me.Einheit_Gekuehlte_Flaeche = New System.Windows.Forms.Label()
        Me.Label_Baujahr = New System.Windows.Forms.Label()
        Me.Auswahl_Erzeuger_Zone = New System.Windows.Forms.ComboBox()
        Me.Label_Erzeuger_Zone = New System.Windows.Forms.Label()
        Me.Auswahl_Kuehlsystem_Art = New System.Windows.Forms.ComboBox()
        Me.Label_Kuehlsystem_Art = New System.Windows.Forms.Label()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Uebergabe_Verteilung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Verteilung_Ventilator_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Label_Verteilung_Ventilator_vorhanden = New System.Windows.Forms.Label()
        Me.Text_Verteilung_Ventilatorleistung = New System.Windows.Forms.NumericUpDown()
        Me.Label_Verteilung_Ventilatorleistung = New System.Windows.Forms.Label()
        Me.Einheit_Verteilung_Ventilatorleistung = New System.Windows.Forms.Label()
        Me.Check_Verteilung_Pumpe_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Label_Verteilung_Pumpe_vorhanden = New System.Windows.Forms.Label()
        Me.Text_Verteilung_Pumpenleistung = New System.Windows.Forms.NumericUpDown()
        Me.Label_Verteilung_Pumpenleistung = New System.Windows.Forms.Label()
        Me.Einheit_Verteilung_Pumpenleistung = New System.Windows.Forms.Label()
        Me.Auswahl_Lage_Verteilung = New System.Windows.Forms.ComboBox()
        Me.Label_Lage_Verteilung = New System.Windows.Forms.Label()
        Me.Auswahl_Verteilung_Art = New System.Windows.Forms.ComboBox()
        Me.Label_Verteilung_Art = New System.Windows.Forms.Label()
        Me.Auswahl_Uebergabe_Art = New System.Windows.Forms.ComboBox()
        Me.Label_Uebergabe_Art = New System.Windows.Forms.Label()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Erzeuger_Aktive_Kuehlung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Erzeuger_Aktiv_Pumpe_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Label_Erzeuger_Aktiv_Pumpe_vorhanden = New System.Windows.Forms.Label()
        Me.Text_Erzeuger_Aktiv_Pumpenleistung = New System.Windows.Forms.NumericUpDown()
        Me.Label_Erzeuger_Aktiv_Pumpenleistung = New System.Windows.Forms.Label()
        Me.Einheit_Erzeuger_Aktiv_Pumpenleistung = New System.Windows.Forms.Label()
        Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Standby = New System.Windows.Forms.NumericUpDown()
        Me.Label_Erzeugung_Aktiv_Regelung_Leistung_Standby = New System.Windows.Forms.Label()
        Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Standby = New System.Windows.Forms.Label()
        Me.Check_Erzeugung_Aktiv_Regelung_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Label_Erzeugung_Aktiv_Regelung_vorhanden = New System.Windows.Forms.Label()
        Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit = New System.Windows.Forms.NumericUpDown()
        Me.Label_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit = New System.Windows.Forms.Label()
        Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit = New System.Windows.Forms.Label()
        Me.Auswahl_Regelung_Aktive_Kuehlung = New System.Windows.Forms.ComboBox()
        Me.Label_Regelung_Aktive_Kuehlung = New System.Windows.Forms.Label()
        Me.Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung = New System.Windows.Forms.ComboBox()
        Me.Label_Kaeltemaschine_Art_Aktive_Kuehlung = New System.Windows.Forms.Label()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Erzeuger_Passive_Kuehlung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Erzeuger_Passiv_Ventilator_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Label_Erzeuger_Passiv_Ventilator_vorhanden = New System.Windows.Forms.Label()
        Me.Text_Erzeuger_Passiv_Ventilatorleistung = New System.Windows.Forms.NumericUpDown()
        Me.Label_Erzeuger_Passiv_Ventilatorleistung = New System.Windows.Forms.Label()
        Me.Einheit_Erzeuger_Passiv_Ventilatorleistung = New System.Windows.Forms.Label()
        Me.Check_Erzeuger_Passiv_Pumpe_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Label_Erzeuger_Passiv_Pumpe_vorhanden = New System.Windows.Forms.Label()
        Me.Text_Erzeuger_Passiv_Pumpenleistung = New System.Windows.Forms.NumericUpDown()
        Me.Label_Erzeuger_Passiv_Pumpenleistung = New System.Windows.Forms.Label()
        Me.Einheit_Erzeuger_Passiv_Pumpenleistung = New System.Windows.Forms.Label()
        Me.Text_Erzeugung_Passiv_Regelung_Leistung_Standby = New System.Windows.Forms.NumericUpDown()
        Me.Label_Erzeugung_Passiv_Regelung_Leistung_Standby = New System.Windows.Forms.Label()
        Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Standby = New System.Windows.Forms.Label()
        Me.Check_Erzeugung_Passiv_Regelung_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Label_Erzeugung_Passiv_Regelung_vorhanden = New System.Windows.Forms.Label()
        Me.Text_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit = New System.Windows.Forms.NumericUpDown()
        Me.Label_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit = New System.Windows.Forms.Label()
        Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit = New System.Windows.Forms.Label()
        Me.Auswahl_Erzeuger_Passiv_Anlagenluftwechsel = New System.Windows.Forms.ComboBox()
        Me.Label_Erzeuger_Passiv_Anlagenluftwechsel = New System.Windows.Forms.Label()
        Me.Auswahl_Kaeltemaschine_Art_Passive_Kuehlung = New System.Windows.Forms.ComboBox()
        Me.Label_Kaeltemaschine_Art_Passive_Kuehlung = New System.Windows.Forms.Label()
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.CheckAktiv = New System.Windows.Forms.CheckBox()
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label_Bezeichnung = New System.Windows.Forms.Label()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Allgemeines.SuspendLayout()
        CType(Me.Text_Nennkaelteleistung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Gekuehlte_Flaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Frame_Uebergabe_Verteilung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Uebergabe_Verteilung.SuspendLayout()
        CType(Me.Text_Verteilung_Ventilatorleistung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Verteilung_Pumpenleistung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Frame_Erzeuger_Aktive_Kuehlung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Erzeuger_Aktive_Kuehlung.SuspendLayout()
        CType(Me.Text_Erzeuger_Aktiv_Pumpenleistung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Standby, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Frame_Erzeuger_Passive_Kuehlung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Erzeuger_Passive_Kuehlung.SuspendLayout()
        CType(Me.Text_Erzeuger_Passiv_Ventilatorleistung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Erzeuger_Passiv_Pumpenleistung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Erzeugung_Passiv_Regelung_Leistung_Standby, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Allgemeines)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(686, 334)
        '
        'Frame_Allgemeines
        '
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Nennkaelteleistung)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Nennkaelteleistung)
        Me.Frame_Allgemeines.Controls.Add(Me.Einheit_Nennkaelteleistung)
        Me.Frame_Allgemeines.Controls.Add(Me.Check_gesamte_Flaeche_kuehlen)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_gesamte_Flaeche_kuehlen)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Gekuehlte_Flaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Gebaeudetyp_Waermeschutz)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Gebaeudetyp_Waermeschutz)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Gekuehlte_Flaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Baujahr)
        Me.Frame_Allgemeines.Controls.Add(Me.Einheit_Gekuehlte_Flaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Baujahr)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Erzeuger_Zone)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Erzeuger_Zone)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Kuehlsystem_Art)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Kuehlsystem_Art)
        Me.Frame_Allgemeines.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame_Allgemeines.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Allgemeines.Name = "Frame_Allgemeines"
        Me.Frame_Allgemeines.Size = New System.Drawing.Size(686, 334)
        Me.Frame_Allgemeines.TabIndex = 0
        Me.Frame_Allgemeines.Text = "Allgemeines"
        Me.Frame_Allgemeines.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Text_Nennkaelteleistung
        '
        Me.Text_Nennkaelteleistung.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Nennkaelteleistung.DecimalPlaces = 1
        Me.Text_Nennkaelteleistung.Location = New System.Drawing.Point(239, 198)
        Me.Text_Nennkaelteleistung.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Nennkaelteleistung.Name = "Text_Nennkaelteleistung"
        Me.Text_Nennkaelteleistung.Size = New System.Drawing.Size(80, 20)
        Me.Text_Nennkaelteleistung.TabIndex = 6
        Me.Text_Nennkaelteleistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Nennkaelteleistung.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label_Nennkaelteleistung
        '
        Me.Label_Nennkaelteleistung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nennkaelteleistung.Location = New System.Drawing.Point(22, 199)
        Me.Label_Nennkaelteleistung.Name = "Label_Nennkaelteleistung"
        Me.Label_Nennkaelteleistung.Size = New System.Drawing.Size(151, 16)
        Me.Label_Nennkaelteleistung.TabIndex = 204
        Me.Label_Nennkaelteleistung.Text = "Nennkälteleistung"
        Me.Label_Nennkaelteleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_Nennkaelteleistung
        '
        Me.Einheit_Nennkaelteleistung.AutoSize = True
        Me.Einheit_Nennkaelteleistung.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Nennkaelteleistung.Location = New System.Drawing.Point(179, 203)
        Me.Einheit_Nennkaelteleistung.Name = "Einheit_Nennkaelteleistung"
        Me.Einheit_Nennkaelteleistung.Size = New System.Drawing.Size(30, 13)
        Me.Einheit_Nennkaelteleistung.TabIndex = 203
        Me.Einheit_Nennkaelteleistung.Text = "[kW]"
        Me.Einheit_Nennkaelteleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_gesamte_Flaeche_kuehlen
        '
        Me.Check_gesamte_Flaeche_kuehlen.AutoSize = True
        Me.Check_gesamte_Flaeche_kuehlen.BackColor = System.Drawing.Color.Transparent
        Me.Check_gesamte_Flaeche_kuehlen.Location = New System.Drawing.Point(239, 149)
        Me.Check_gesamte_Flaeche_kuehlen.Name = "Check_gesamte_Flaeche_kuehlen"
        Me.Check_gesamte_Flaeche_kuehlen.Size = New System.Drawing.Size(15, 14)
        Me.Check_gesamte_Flaeche_kuehlen.TabIndex = 4
        Me.Check_gesamte_Flaeche_kuehlen.UseVisualStyleBackColor = False
        '
        'Label_gesamte_Flaeche_kuehlen
        '
        Me.Label_gesamte_Flaeche_kuehlen.BackColor = System.Drawing.Color.Transparent
        Me.Label_gesamte_Flaeche_kuehlen.Location = New System.Drawing.Point(22, 148)
        Me.Label_gesamte_Flaeche_kuehlen.Name = "Label_gesamte_Flaeche_kuehlen"
        Me.Label_gesamte_Flaeche_kuehlen.Size = New System.Drawing.Size(216, 16)
        Me.Label_gesamte_Flaeche_kuehlen.TabIndex = 201
        Me.Label_gesamte_Flaeche_kuehlen.Text = "Gesamte Fläche wird gekühlt"
        Me.Label_gesamte_Flaeche_kuehlen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Gekuehlte_Flaeche
        '
        Me.Text_Gekuehlte_Flaeche.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Gekuehlte_Flaeche.DecimalPlaces = 2
        Me.Text_Gekuehlte_Flaeche.Location = New System.Drawing.Point(239, 172)
        Me.Text_Gekuehlte_Flaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Gekuehlte_Flaeche.Name = "Text_Gekuehlte_Flaeche"
        Me.Text_Gekuehlte_Flaeche.Size = New System.Drawing.Size(80, 20)
        Me.Text_Gekuehlte_Flaeche.TabIndex = 5
        Me.Text_Gekuehlte_Flaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Gekuehlte_Flaeche.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Auswahl_Gebaeudetyp_Waermeschutz
        '
        Me.Auswahl_Gebaeudetyp_Waermeschutz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Gebaeudetyp_Waermeschutz.DropDownHeight = 250
        Me.Auswahl_Gebaeudetyp_Waermeschutz.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Gebaeudetyp_Waermeschutz.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Gebaeudetyp_Waermeschutz.IntegralHeight = False
        Me.Auswahl_Gebaeudetyp_Waermeschutz.Location = New System.Drawing.Point(239, 61)
        Me.Auswahl_Gebaeudetyp_Waermeschutz.Name = "Auswahl_Gebaeudetyp_Waermeschutz"
        Me.Auswahl_Gebaeudetyp_Waermeschutz.Size = New System.Drawing.Size(407, 21)
        Me.Auswahl_Gebaeudetyp_Waermeschutz.TabIndex = 1
        '
        'Label_Gebaeudetyp_Waermeschutz
        '
        Me.Label_Gebaeudetyp_Waermeschutz.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gebaeudetyp_Waermeschutz.Location = New System.Drawing.Point(23, 62)
        Me.Label_Gebaeudetyp_Waermeschutz.Name = "Label_Gebaeudetyp_Waermeschutz"
        Me.Label_Gebaeudetyp_Waermeschutz.Size = New System.Drawing.Size(216, 16)
        Me.Label_Gebaeudetyp_Waermeschutz.TabIndex = 198
        Me.Label_Gebaeudetyp_Waermeschutz.Text = "Gebäudetyp und Wärmeschutz"
        Me.Label_Gebaeudetyp_Waermeschutz.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Gekuehlte_Flaeche
        '
        Me.Label_Gekuehlte_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gekuehlte_Flaeche.Location = New System.Drawing.Point(22, 173)
        Me.Label_Gekuehlte_Flaeche.Name = "Label_Gekuehlte_Flaeche"
        Me.Label_Gekuehlte_Flaeche.Size = New System.Drawing.Size(151, 16)
        Me.Label_Gekuehlte_Flaeche.TabIndex = 123
        Me.Label_Gekuehlte_Flaeche.Text = "Gekühlte Fläche"
        Me.Label_Gekuehlte_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Baujahr
        '
        Me.Auswahl_Baujahr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Baujahr.DropDownHeight = 250
        Me.Auswahl_Baujahr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Baujahr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Baujahr.IntegralHeight = False
        Me.Auswahl_Baujahr.Location = New System.Drawing.Point(239, 115)
        Me.Auswahl_Baujahr.Name = "Auswahl_Baujahr"
        Me.Auswahl_Baujahr.Size = New System.Drawing.Size(407, 21)
        Me.Auswahl_Baujahr.TabIndex = 3
        '
        'Einheit_Gekuehlte_Flaeche
        '
        Me.Einheit_Gekuehlte_Flaeche.AutoSize = True
        Me.Einheit_Gekuehlte_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Gekuehlte_Flaeche.Location = New System.Drawing.Point(179, 177)
        Me.Einheit_Gekuehlte_Flaeche.Name = "Einheit_Gekuehlte_Flaeche"
        Me.Einheit_Gekuehlte_Flaeche.Size = New System.Drawing.Size(24, 13)
        Me.Einheit_Gekuehlte_Flaeche.TabIndex = 122
        Me.Einheit_Gekuehlte_Flaeche.Text = "[m²]"
        Me.Einheit_Gekuehlte_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Baujahr
        '
        Me.Label_Baujahr.BackColor = System.Drawing.Color.Transparent
        Me.Label_Baujahr.Location = New System.Drawing.Point(23, 116)
        Me.Label_Baujahr.Name = "Label_Baujahr"
        Me.Label_Baujahr.Size = New System.Drawing.Size(216, 16)
        Me.Label_Baujahr.TabIndex = 196
        Me.Label_Baujahr.Text = "Baujahr"
        Me.Label_Baujahr.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        Me.Auswahl_Erzeuger_Zone.Size = New System.Drawing.Size(407, 21)
        Me.Auswahl_Erzeuger_Zone.TabIndex = 2
        '
        'Label_Erzeuger_Zone
        '
        Me.Label_Erzeuger_Zone.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeuger_Zone.Location = New System.Drawing.Point(23, 89)
        Me.Label_Erzeuger_Zone.Name = "Label_Erzeuger_Zone"
        Me.Label_Erzeuger_Zone.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erzeuger_Zone.TabIndex = 194
        Me.Label_Erzeuger_Zone.Text = "Aufstellungsort Erzeuger (Zone)"
        Me.Label_Erzeuger_Zone.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Kuehlsystem_Art
        '
        Me.Auswahl_Kuehlsystem_Art.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Kuehlsystem_Art.DropDownHeight = 250
        Me.Auswahl_Kuehlsystem_Art.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Kuehlsystem_Art.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Kuehlsystem_Art.IntegralHeight = False
        Me.Auswahl_Kuehlsystem_Art.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Kuehlsystem_Art.Name = "Auswahl_Kuehlsystem_Art"
        Me.Auswahl_Kuehlsystem_Art.Size = New System.Drawing.Size(407, 21)
        Me.Auswahl_Kuehlsystem_Art.TabIndex = 0
        '
        'Label_Kuehlsystem_Art
        '
        Me.Label_Kuehlsystem_Art.BackColor = System.Drawing.Color.Transparent
        Me.Label_Kuehlsystem_Art.Location = New System.Drawing.Point(23, 35)
        Me.Label_Kuehlsystem_Art.Name = "Label_Kuehlsystem_Art"
        Me.Label_Kuehlsystem_Art.Size = New System.Drawing.Size(216, 16)
        Me.Label_Kuehlsystem_Art.TabIndex = 121
        Me.Label_Kuehlsystem_Art.Text = "Art des Kühlsystems"
        Me.Label_Kuehlsystem_Art.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Frame_Uebergabe_Verteilung)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(686, 334)
        '
        'Frame_Uebergabe_Verteilung
        '
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Check_Verteilung_Ventilator_vorhanden)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Label_Verteilung_Ventilator_vorhanden)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Text_Verteilung_Ventilatorleistung)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Label_Verteilung_Ventilatorleistung)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Einheit_Verteilung_Ventilatorleistung)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Check_Verteilung_Pumpe_vorhanden)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Label_Verteilung_Pumpe_vorhanden)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Text_Verteilung_Pumpenleistung)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Label_Verteilung_Pumpenleistung)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Einheit_Verteilung_Pumpenleistung)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Auswahl_Lage_Verteilung)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Label_Lage_Verteilung)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Auswahl_Verteilung_Art)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Label_Verteilung_Art)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Auswahl_Uebergabe_Art)
        Me.Frame_Uebergabe_Verteilung.Controls.Add(Me.Label_Uebergabe_Art)
        Me.Frame_Uebergabe_Verteilung.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame_Uebergabe_Verteilung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Uebergabe_Verteilung.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Uebergabe_Verteilung.Name = "Frame_Uebergabe_Verteilung"
        Me.Frame_Uebergabe_Verteilung.Size = New System.Drawing.Size(686, 334)
        Me.Frame_Uebergabe_Verteilung.TabIndex = 0
        Me.Frame_Uebergabe_Verteilung.Text = "Übergabe/Verteilung"
        Me.Frame_Uebergabe_Verteilung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Verteilung_Ventilator_vorhanden
        '
        Me.Check_Verteilung_Ventilator_vorhanden.AutoSize = True
        Me.Check_Verteilung_Ventilator_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Verteilung_Ventilator_vorhanden.Location = New System.Drawing.Point(239, 179)
        Me.Check_Verteilung_Ventilator_vorhanden.Name = "Check_Verteilung_Ventilator_vorhanden"
        Me.Check_Verteilung_Ventilator_vorhanden.Size = New System.Drawing.Size(15, 14)
        Me.Check_Verteilung_Ventilator_vorhanden.TabIndex = 5
        Me.Check_Verteilung_Ventilator_vorhanden.UseVisualStyleBackColor = False
        '
        'Label_Verteilung_Ventilator_vorhanden
        '
        Me.Label_Verteilung_Ventilator_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verteilung_Ventilator_vorhanden.Location = New System.Drawing.Point(22, 178)
        Me.Label_Verteilung_Ventilator_vorhanden.Name = "Label_Verteilung_Ventilator_vorhanden"
        Me.Label_Verteilung_Ventilator_vorhanden.Size = New System.Drawing.Size(201, 16)
        Me.Label_Verteilung_Ventilator_vorhanden.TabIndex = 211
        Me.Label_Verteilung_Ventilator_vorhanden.Text = "Separater Ventilator vorhanden"
        Me.Label_Verteilung_Ventilator_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Verteilung_Ventilatorleistung
        '
        Me.Text_Verteilung_Ventilatorleistung.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Verteilung_Ventilatorleistung.Enabled = False
        Me.Text_Verteilung_Ventilatorleistung.Location = New System.Drawing.Point(239, 202)
        Me.Text_Verteilung_Ventilatorleistung.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Verteilung_Ventilatorleistung.Name = "Text_Verteilung_Ventilatorleistung"
        Me.Text_Verteilung_Ventilatorleistung.Size = New System.Drawing.Size(80, 20)
        Me.Text_Verteilung_Ventilatorleistung.TabIndex = 6
        Me.Text_Verteilung_Ventilatorleistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Verteilung_Ventilatorleistung.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label_Verteilung_Ventilatorleistung
        '
        Me.Label_Verteilung_Ventilatorleistung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verteilung_Ventilatorleistung.Enabled = False
        Me.Label_Verteilung_Ventilatorleistung.Location = New System.Drawing.Point(22, 203)
        Me.Label_Verteilung_Ventilatorleistung.Name = "Label_Verteilung_Ventilatorleistung"
        Me.Label_Verteilung_Ventilatorleistung.Size = New System.Drawing.Size(151, 16)
        Me.Label_Verteilung_Ventilatorleistung.TabIndex = 210
        Me.Label_Verteilung_Ventilatorleistung.Text = "Ventilatorleistung"
        Me.Label_Verteilung_Ventilatorleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_Verteilung_Ventilatorleistung
        '
        Me.Einheit_Verteilung_Ventilatorleistung.AutoSize = True
        Me.Einheit_Verteilung_Ventilatorleistung.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Verteilung_Ventilatorleistung.Enabled = False
        Me.Einheit_Verteilung_Ventilatorleistung.Location = New System.Drawing.Point(179, 207)
        Me.Einheit_Verteilung_Ventilatorleistung.Name = "Einheit_Verteilung_Ventilatorleistung"
        Me.Einheit_Verteilung_Ventilatorleistung.Size = New System.Drawing.Size(24, 13)
        Me.Einheit_Verteilung_Ventilatorleistung.TabIndex = 209
        Me.Einheit_Verteilung_Ventilatorleistung.Text = "[W]"
        Me.Einheit_Verteilung_Ventilatorleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Verteilung_Pumpe_vorhanden
        '
        Me.Check_Verteilung_Pumpe_vorhanden.AutoSize = True
        Me.Check_Verteilung_Pumpe_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Verteilung_Pumpe_vorhanden.Location = New System.Drawing.Point(240, 123)
        Me.Check_Verteilung_Pumpe_vorhanden.Name = "Check_Verteilung_Pumpe_vorhanden"
        Me.Check_Verteilung_Pumpe_vorhanden.Size = New System.Drawing.Size(15, 14)
        Me.Check_Verteilung_Pumpe_vorhanden.TabIndex = 3
        Me.Check_Verteilung_Pumpe_vorhanden.UseVisualStyleBackColor = False
        '
        'Label_Verteilung_Pumpe_vorhanden
        '
        Me.Label_Verteilung_Pumpe_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verteilung_Pumpe_vorhanden.Location = New System.Drawing.Point(23, 122)
        Me.Label_Verteilung_Pumpe_vorhanden.Name = "Label_Verteilung_Pumpe_vorhanden"
        Me.Label_Verteilung_Pumpe_vorhanden.Size = New System.Drawing.Size(201, 16)
        Me.Label_Verteilung_Pumpe_vorhanden.TabIndex = 206
        Me.Label_Verteilung_Pumpe_vorhanden.Text = "Separate Pumpe vorhanden"
        Me.Label_Verteilung_Pumpe_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Verteilung_Pumpenleistung
        '
        Me.Text_Verteilung_Pumpenleistung.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Verteilung_Pumpenleistung.Enabled = False
        Me.Text_Verteilung_Pumpenleistung.Location = New System.Drawing.Point(240, 146)
        Me.Text_Verteilung_Pumpenleistung.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Verteilung_Pumpenleistung.Name = "Text_Verteilung_Pumpenleistung"
        Me.Text_Verteilung_Pumpenleistung.Size = New System.Drawing.Size(80, 20)
        Me.Text_Verteilung_Pumpenleistung.TabIndex = 4
        Me.Text_Verteilung_Pumpenleistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Verteilung_Pumpenleistung.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label_Verteilung_Pumpenleistung
        '
        Me.Label_Verteilung_Pumpenleistung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verteilung_Pumpenleistung.Enabled = False
        Me.Label_Verteilung_Pumpenleistung.Location = New System.Drawing.Point(23, 147)
        Me.Label_Verteilung_Pumpenleistung.Name = "Label_Verteilung_Pumpenleistung"
        Me.Label_Verteilung_Pumpenleistung.Size = New System.Drawing.Size(151, 16)
        Me.Label_Verteilung_Pumpenleistung.TabIndex = 205
        Me.Label_Verteilung_Pumpenleistung.Text = "Pumpenleistung"
        Me.Label_Verteilung_Pumpenleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_Verteilung_Pumpenleistung
        '
        Me.Einheit_Verteilung_Pumpenleistung.AutoSize = True
        Me.Einheit_Verteilung_Pumpenleistung.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Verteilung_Pumpenleistung.Enabled = False
        Me.Einheit_Verteilung_Pumpenleistung.Location = New System.Drawing.Point(180, 151)
        Me.Einheit_Verteilung_Pumpenleistung.Name = "Einheit_Verteilung_Pumpenleistung"
        Me.Einheit_Verteilung_Pumpenleistung.Size = New System.Drawing.Size(24, 13)
        Me.Einheit_Verteilung_Pumpenleistung.TabIndex = 204
        Me.Einheit_Verteilung_Pumpenleistung.Text = "[W]"
        Me.Einheit_Verteilung_Pumpenleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Lage_Verteilung
        '
        Me.Auswahl_Lage_Verteilung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Lage_Verteilung.DropDownHeight = 250
        Me.Auswahl_Lage_Verteilung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Lage_Verteilung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Lage_Verteilung.IntegralHeight = False
        Me.Auswahl_Lage_Verteilung.Location = New System.Drawing.Point(239, 88)
        Me.Auswahl_Lage_Verteilung.Name = "Auswahl_Lage_Verteilung"
        Me.Auswahl_Lage_Verteilung.Size = New System.Drawing.Size(407, 21)
        Me.Auswahl_Lage_Verteilung.TabIndex = 2
        '
        'Label_Lage_Verteilung
        '
        Me.Label_Lage_Verteilung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lage_Verteilung.Location = New System.Drawing.Point(23, 89)
        Me.Label_Lage_Verteilung.Name = "Label_Lage_Verteilung"
        Me.Label_Lage_Verteilung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lage_Verteilung.TabIndex = 196
        Me.Label_Lage_Verteilung.Text = "Lage der Verteilung (Zone)"
        Me.Label_Lage_Verteilung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Verteilung_Art
        '
        Me.Auswahl_Verteilung_Art.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Verteilung_Art.DropDownHeight = 250
        Me.Auswahl_Verteilung_Art.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Verteilung_Art.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Verteilung_Art.IntegralHeight = False
        Me.Auswahl_Verteilung_Art.Location = New System.Drawing.Point(239, 61)
        Me.Auswahl_Verteilung_Art.Name = "Auswahl_Verteilung_Art"
        Me.Auswahl_Verteilung_Art.Size = New System.Drawing.Size(407, 21)
        Me.Auswahl_Verteilung_Art.TabIndex = 1
        '
        'Label_Verteilung_Art
        '
        Me.Label_Verteilung_Art.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verteilung_Art.Location = New System.Drawing.Point(23, 62)
        Me.Label_Verteilung_Art.Name = "Label_Verteilung_Art"
        Me.Label_Verteilung_Art.Size = New System.Drawing.Size(216, 16)
        Me.Label_Verteilung_Art.TabIndex = 123
        Me.Label_Verteilung_Art.Text = "Art der Verteilung"
        Me.Label_Verteilung_Art.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Uebergabe_Art
        '
        Me.Auswahl_Uebergabe_Art.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Uebergabe_Art.DropDownHeight = 250
        Me.Auswahl_Uebergabe_Art.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Uebergabe_Art.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Uebergabe_Art.IntegralHeight = False
        Me.Auswahl_Uebergabe_Art.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Uebergabe_Art.Name = "Auswahl_Uebergabe_Art"
        Me.Auswahl_Uebergabe_Art.Size = New System.Drawing.Size(407, 21)
        Me.Auswahl_Uebergabe_Art.TabIndex = 0
        '
        'Label_Uebergabe_Art
        '
        Me.Label_Uebergabe_Art.BackColor = System.Drawing.Color.Transparent
        Me.Label_Uebergabe_Art.Location = New System.Drawing.Point(23, 35)
        Me.Label_Uebergabe_Art.Name = "Label_Uebergabe_Art"
        Me.Label_Uebergabe_Art.Size = New System.Drawing.Size(216, 16)
        Me.Label_Uebergabe_Art.TabIndex = 121
        Me.Label_Uebergabe_Art.Text = "Art der Übergabe"
        Me.Label_Uebergabe_Art.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Frame_Erzeuger_Aktive_Kuehlung)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(686, 334)
        '
        'Frame_Erzeuger_Aktive_Kuehlung
        '
        Me.Frame_Erzeuger_Aktive_Kuehlung.Controls.Add(Me.Check_Erzeuger_Aktiv_Pumpe_vorhanden)
        Me.Frame_Erzeuger_Aktive_Kuehlung.Controls.Add(Me.Label_Erzeuger_Aktiv_Pumpe_vorhanden)
        Me.Frame_Erzeuger_Aktive_Kuehlung.Controls.Add(Me.Text_Erzeuger_Aktiv_Pumpenleistung)
        Me.Frame_Erzeuger_Aktive_Kuehlung.Controls.Add(Me.Label_Erzeuger_Aktiv_Pumpenleistung)
        Me.Frame_Erzeuger_Aktive_Kuehlung.Controls.Add(Me.Einheit_Erzeuger_Aktiv_Pumpenleistung)
        Me.Frame_Erzeuger_Aktive_Kuehlung.Controls.Add(Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Standby)
        Me.Frame_Erzeuger_Aktive_Kuehlung.Controls.Add(Me.Label_Erzeugung_Aktiv_Regelung_Leistung_Standby)
        Me.Frame_Erzeuger_Aktive_Kuehlung.Controls.Add(Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Standby)
        Me.Frame_Erzeuger_Aktive_Kuehlung.Controls.Add(Me.Check_Erzeugung_Aktiv_Regelung_vorhanden)
        Me.Frame_Erzeuger_Aktive_Kuehlung.Controls.Add(Me.Label_Erzeugung_Aktiv_Regelung_vorhanden)
        Me.Frame_Erzeuger_Aktive_Kuehlung.Controls.Add(Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit)
        Me.Frame_Erzeuger_Aktive_Kuehlung.Controls.Add(Me.Label_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit)
        Me.Frame_Erzeuger_Aktive_Kuehlung.Controls.Add(Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit)
        Me.Frame_Erzeuger_Aktive_Kuehlung.Controls.Add(Me.Auswahl_Regelung_Aktive_Kuehlung)
        Me.Frame_Erzeuger_Aktive_Kuehlung.Controls.Add(Me.Label_Regelung_Aktive_Kuehlung)
        Me.Frame_Erzeuger_Aktive_Kuehlung.Controls.Add(Me.Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung)
        Me.Frame_Erzeuger_Aktive_Kuehlung.Controls.Add(Me.Label_Kaeltemaschine_Art_Aktive_Kuehlung)
        Me.Frame_Erzeuger_Aktive_Kuehlung.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame_Erzeuger_Aktive_Kuehlung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Erzeuger_Aktive_Kuehlung.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Erzeuger_Aktive_Kuehlung.Name = "Frame_Erzeuger_Aktive_Kuehlung"
        Me.Frame_Erzeuger_Aktive_Kuehlung.Size = New System.Drawing.Size(686, 334)
        Me.Frame_Erzeuger_Aktive_Kuehlung.TabIndex = 0
        Me.Frame_Erzeuger_Aktive_Kuehlung.Text = "Erzeuger (Aktive Kühlung)"
        Me.Frame_Erzeuger_Aktive_Kuehlung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Erzeuger_Aktiv_Pumpe_vorhanden
        '
        Me.Check_Erzeuger_Aktiv_Pumpe_vorhanden.AutoSize = True
        Me.Check_Erzeuger_Aktiv_Pumpe_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Erzeuger_Aktiv_Pumpe_vorhanden.Location = New System.Drawing.Point(240, 175)
        Me.Check_Erzeuger_Aktiv_Pumpe_vorhanden.Name = "Check_Erzeuger_Aktiv_Pumpe_vorhanden"
        Me.Check_Erzeuger_Aktiv_Pumpe_vorhanden.Size = New System.Drawing.Size(15, 14)
        Me.Check_Erzeuger_Aktiv_Pumpe_vorhanden.TabIndex = 5
        Me.Check_Erzeuger_Aktiv_Pumpe_vorhanden.UseVisualStyleBackColor = False
        '
        'Label_Erzeuger_Aktiv_Pumpe_vorhanden
        '
        Me.Label_Erzeuger_Aktiv_Pumpe_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeuger_Aktiv_Pumpe_vorhanden.Location = New System.Drawing.Point(23, 174)
        Me.Label_Erzeuger_Aktiv_Pumpe_vorhanden.Name = "Label_Erzeuger_Aktiv_Pumpe_vorhanden"
        Me.Label_Erzeuger_Aktiv_Pumpe_vorhanden.Size = New System.Drawing.Size(201, 16)
        Me.Label_Erzeuger_Aktiv_Pumpe_vorhanden.TabIndex = 219
        Me.Label_Erzeuger_Aktiv_Pumpe_vorhanden.Text = "Separate Pumpe vorhanden"
        Me.Label_Erzeuger_Aktiv_Pumpe_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Erzeuger_Aktiv_Pumpenleistung
        '
        Me.Text_Erzeuger_Aktiv_Pumpenleistung.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Erzeuger_Aktiv_Pumpenleistung.Enabled = False
        Me.Text_Erzeuger_Aktiv_Pumpenleistung.Location = New System.Drawing.Point(240, 198)
        Me.Text_Erzeuger_Aktiv_Pumpenleistung.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Erzeuger_Aktiv_Pumpenleistung.Name = "Text_Erzeuger_Aktiv_Pumpenleistung"
        Me.Text_Erzeuger_Aktiv_Pumpenleistung.Size = New System.Drawing.Size(80, 20)
        Me.Text_Erzeuger_Aktiv_Pumpenleistung.TabIndex = 6
        Me.Text_Erzeuger_Aktiv_Pumpenleistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Erzeuger_Aktiv_Pumpenleistung.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Erzeuger_Aktiv_Pumpenleistung
        '
        Me.Label_Erzeuger_Aktiv_Pumpenleistung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeuger_Aktiv_Pumpenleistung.Enabled = False
        Me.Label_Erzeuger_Aktiv_Pumpenleistung.Location = New System.Drawing.Point(23, 199)
        Me.Label_Erzeuger_Aktiv_Pumpenleistung.Name = "Label_Erzeuger_Aktiv_Pumpenleistung"
        Me.Label_Erzeuger_Aktiv_Pumpenleistung.Size = New System.Drawing.Size(151, 16)
        Me.Label_Erzeuger_Aktiv_Pumpenleistung.TabIndex = 218
        Me.Label_Erzeuger_Aktiv_Pumpenleistung.Text = "Pumpenleistung"
        Me.Label_Erzeuger_Aktiv_Pumpenleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_Erzeuger_Aktiv_Pumpenleistung
        '
        Me.Einheit_Erzeuger_Aktiv_Pumpenleistung.AutoSize = True
        Me.Einheit_Erzeuger_Aktiv_Pumpenleistung.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Erzeuger_Aktiv_Pumpenleistung.Enabled = False
        Me.Einheit_Erzeuger_Aktiv_Pumpenleistung.Location = New System.Drawing.Point(180, 203)
        Me.Einheit_Erzeuger_Aktiv_Pumpenleistung.Name = "Einheit_Erzeuger_Aktiv_Pumpenleistung"
        Me.Einheit_Erzeuger_Aktiv_Pumpenleistung.Size = New System.Drawing.Size(24, 13)
        Me.Einheit_Erzeuger_Aktiv_Pumpenleistung.TabIndex = 217
        Me.Einheit_Erzeuger_Aktiv_Pumpenleistung.Text = "[W]"
        Me.Einheit_Erzeuger_Aktiv_Pumpenleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Erzeugung_Aktiv_Regelung_Leistung_Standby
        '
        Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Standby.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Standby.Enabled = False
        Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Standby.Location = New System.Drawing.Point(239, 143)
        Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Standby.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Standby.Name = "Text_Erzeugung_Aktiv_Regelung_Leistung_Standby"
        Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Standby.Size = New System.Drawing.Size(80, 20)
        Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Standby.TabIndex = 4
        Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Standby.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Standby.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label_Erzeugung_Aktiv_Regelung_Leistung_Standby
        '
        Me.Label_Erzeugung_Aktiv_Regelung_Leistung_Standby.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeugung_Aktiv_Regelung_Leistung_Standby.Enabled = False
        Me.Label_Erzeugung_Aktiv_Regelung_Leistung_Standby.Location = New System.Drawing.Point(22, 144)
        Me.Label_Erzeugung_Aktiv_Regelung_Leistung_Standby.Name = "Label_Erzeugung_Aktiv_Regelung_Leistung_Standby"
        Me.Label_Erzeugung_Aktiv_Regelung_Leistung_Standby.Size = New System.Drawing.Size(151, 16)
        Me.Label_Erzeugung_Aktiv_Regelung_Leistung_Standby.TabIndex = 214
        Me.Label_Erzeugung_Aktiv_Regelung_Leistung_Standby.Text = "Leistung Standby"
        Me.Label_Erzeugung_Aktiv_Regelung_Leistung_Standby.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_Erzeugung_Aktiv_Regelung_Leistung_Standby
        '
        Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Standby.AutoSize = True
        Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Standby.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Standby.Enabled = False
        Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Standby.Location = New System.Drawing.Point(179, 148)
        Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Standby.Name = "Einheit_Erzeugung_Aktiv_Regelung_Leistung_Standby"
        Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Standby.Size = New System.Drawing.Size(24, 13)
        Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Standby.TabIndex = 213
        Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Standby.Text = "[W]"
        Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Standby.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Erzeugung_Aktiv_Regelung_vorhanden
        '
        Me.Check_Erzeugung_Aktiv_Regelung_vorhanden.AutoSize = True
        Me.Check_Erzeugung_Aktiv_Regelung_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Erzeugung_Aktiv_Regelung_vorhanden.Location = New System.Drawing.Point(239, 94)
        Me.Check_Erzeugung_Aktiv_Regelung_vorhanden.Name = "Check_Erzeugung_Aktiv_Regelung_vorhanden"
        Me.Check_Erzeugung_Aktiv_Regelung_vorhanden.Size = New System.Drawing.Size(15, 14)
        Me.Check_Erzeugung_Aktiv_Regelung_vorhanden.TabIndex = 2
        Me.Check_Erzeugung_Aktiv_Regelung_vorhanden.UseVisualStyleBackColor = False
        '
        'Label_Erzeugung_Aktiv_Regelung_vorhanden
        '
        Me.Label_Erzeugung_Aktiv_Regelung_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeugung_Aktiv_Regelung_vorhanden.Location = New System.Drawing.Point(22, 93)
        Me.Label_Erzeugung_Aktiv_Regelung_vorhanden.Name = "Label_Erzeugung_Aktiv_Regelung_vorhanden"
        Me.Label_Erzeugung_Aktiv_Regelung_vorhanden.Size = New System.Drawing.Size(201, 16)
        Me.Label_Erzeugung_Aktiv_Regelung_vorhanden.TabIndex = 211
        Me.Label_Erzeugung_Aktiv_Regelung_vorhanden.Text = "Externe Regelung vorhanden"
        Me.Label_Erzeugung_Aktiv_Regelung_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit
        '
        Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Enabled = False
        Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Location = New System.Drawing.Point(239, 117)
        Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Name = "Text_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit"
        Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Size = New System.Drawing.Size(80, 20)
        Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.TabIndex = 3
        Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit
        '
        Me.Label_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Enabled = False
        Me.Label_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Location = New System.Drawing.Point(22, 118)
        Me.Label_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Name = "Label_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit"
        Me.Label_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Size = New System.Drawing.Size(151, 16)
        Me.Label_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.TabIndex = 210
        Me.Label_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Text = "Leistung Betriebszeit"
        Me.Label_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit
        '
        Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.AutoSize = True
        Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Enabled = False
        Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Location = New System.Drawing.Point(179, 122)
        Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Name = "Einheit_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit"
        Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Size = New System.Drawing.Size(24, 13)
        Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.TabIndex = 209
        Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.Text = "[W]"
        Me.Einheit_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Regelung_Aktive_Kuehlung
        '
        Me.Auswahl_Regelung_Aktive_Kuehlung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Regelung_Aktive_Kuehlung.DropDownHeight = 250
        Me.Auswahl_Regelung_Aktive_Kuehlung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Regelung_Aktive_Kuehlung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Regelung_Aktive_Kuehlung.IntegralHeight = False
        Me.Auswahl_Regelung_Aktive_Kuehlung.Location = New System.Drawing.Point(239, 61)
        Me.Auswahl_Regelung_Aktive_Kuehlung.Name = "Auswahl_Regelung_Aktive_Kuehlung"
        Me.Auswahl_Regelung_Aktive_Kuehlung.Size = New System.Drawing.Size(407, 21)
        Me.Auswahl_Regelung_Aktive_Kuehlung.TabIndex = 1
        '
        'Label_Regelung_Aktive_Kuehlung
        '
        Me.Label_Regelung_Aktive_Kuehlung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Regelung_Aktive_Kuehlung.Location = New System.Drawing.Point(23, 62)
        Me.Label_Regelung_Aktive_Kuehlung.Name = "Label_Regelung_Aktive_Kuehlung"
        Me.Label_Regelung_Aktive_Kuehlung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Regelung_Aktive_Kuehlung.TabIndex = 123
        Me.Label_Regelung_Aktive_Kuehlung.Text = "Regelung"
        Me.Label_Regelung_Aktive_Kuehlung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung
        '
        Me.Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.DropDownHeight = 250
        Me.Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.IntegralHeight = False
        Me.Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.Name = "Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung"
        Me.Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.Size = New System.Drawing.Size(407, 21)
        Me.Auswahl_Kaeltemaschine_Art_Aktive_Kuehlung.TabIndex = 0
        '
        'Label_Kaeltemaschine_Art_Aktive_Kuehlung
        '
        Me.Label_Kaeltemaschine_Art_Aktive_Kuehlung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Kaeltemaschine_Art_Aktive_Kuehlung.Location = New System.Drawing.Point(23, 35)
        Me.Label_Kaeltemaschine_Art_Aktive_Kuehlung.Name = "Label_Kaeltemaschine_Art_Aktive_Kuehlung"
        Me.Label_Kaeltemaschine_Art_Aktive_Kuehlung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Kaeltemaschine_Art_Aktive_Kuehlung.TabIndex = 121
        Me.Label_Kaeltemaschine_Art_Aktive_Kuehlung.Text = "Art der Kältemaschine"
        Me.Label_Kaeltemaschine_Art_Aktive_Kuehlung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Frame_Erzeuger_Passive_Kuehlung)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(686, 334)
        '
        'Frame_Erzeuger_Passive_Kuehlung
        '
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Check_Erzeuger_Passiv_Ventilator_vorhanden)
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Label_Erzeuger_Passiv_Ventilator_vorhanden)
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Text_Erzeuger_Passiv_Ventilatorleistung)
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Label_Erzeuger_Passiv_Ventilatorleistung)
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Einheit_Erzeuger_Passiv_Ventilatorleistung)
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Check_Erzeuger_Passiv_Pumpe_vorhanden)
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Label_Erzeuger_Passiv_Pumpe_vorhanden)
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Text_Erzeuger_Passiv_Pumpenleistung)
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Label_Erzeuger_Passiv_Pumpenleistung)
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Einheit_Erzeuger_Passiv_Pumpenleistung)
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Text_Erzeugung_Passiv_Regelung_Leistung_Standby)
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Label_Erzeugung_Passiv_Regelung_Leistung_Standby)
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Standby)
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Check_Erzeugung_Passiv_Regelung_vorhanden)
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Label_Erzeugung_Passiv_Regelung_vorhanden)
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Text_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit)
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Label_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit)
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit)
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Auswahl_Erzeuger_Passiv_Anlagenluftwechsel)
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Label_Erzeuger_Passiv_Anlagenluftwechsel)
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Auswahl_Kaeltemaschine_Art_Passive_Kuehlung)
        Me.Frame_Erzeuger_Passive_Kuehlung.Controls.Add(Me.Label_Kaeltemaschine_Art_Passive_Kuehlung)
        Me.Frame_Erzeuger_Passive_Kuehlung.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame_Erzeuger_Passive_Kuehlung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Erzeuger_Passive_Kuehlung.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Erzeuger_Passive_Kuehlung.Name = "Frame_Erzeuger_Passive_Kuehlung"
        Me.Frame_Erzeuger_Passive_Kuehlung.Size = New System.Drawing.Size(686, 334)
        Me.Frame_Erzeuger_Passive_Kuehlung.TabIndex = 0
        Me.Frame_Erzeuger_Passive_Kuehlung.Text = "Erzeuger (Passive Kühlung)"
        Me.Frame_Erzeuger_Passive_Kuehlung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Erzeuger_Passiv_Ventilator_vorhanden
        '
        Me.Check_Erzeuger_Passiv_Ventilator_vorhanden.AutoSize = True
        Me.Check_Erzeuger_Passiv_Ventilator_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Erzeuger_Passiv_Ventilator_vorhanden.Enabled = False
        Me.Check_Erzeuger_Passiv_Ventilator_vorhanden.Location = New System.Drawing.Point(240, 201)
        Me.Check_Erzeuger_Passiv_Ventilator_vorhanden.Name = "Check_Erzeuger_Passiv_Ventilator_vorhanden"
        Me.Check_Erzeuger_Passiv_Ventilator_vorhanden.Size = New System.Drawing.Size(15, 14)
        Me.Check_Erzeuger_Passiv_Ventilator_vorhanden.TabIndex = 6
        Me.Check_Erzeuger_Passiv_Ventilator_vorhanden.UseVisualStyleBackColor = False
        '
        'Label_Erzeuger_Passiv_Ventilator_vorhanden
        '
        Me.Label_Erzeuger_Passiv_Ventilator_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeuger_Passiv_Ventilator_vorhanden.Enabled = False
        Me.Label_Erzeuger_Passiv_Ventilator_vorhanden.Location = New System.Drawing.Point(23, 200)
        Me.Label_Erzeuger_Passiv_Ventilator_vorhanden.Name = "Label_Erzeuger_Passiv_Ventilator_vorhanden"
        Me.Label_Erzeuger_Passiv_Ventilator_vorhanden.Size = New System.Drawing.Size(201, 16)
        Me.Label_Erzeuger_Passiv_Ventilator_vorhanden.TabIndex = 237
        Me.Label_Erzeuger_Passiv_Ventilator_vorhanden.Text = "Separater Ventilator vorhanden"
        Me.Label_Erzeuger_Passiv_Ventilator_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Erzeuger_Passiv_Ventilatorleistung
        '
        Me.Text_Erzeuger_Passiv_Ventilatorleistung.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Erzeuger_Passiv_Ventilatorleistung.DecimalPlaces = 3
        Me.Text_Erzeuger_Passiv_Ventilatorleistung.Enabled = False
        Me.Text_Erzeuger_Passiv_Ventilatorleistung.Location = New System.Drawing.Point(240, 224)
        Me.Text_Erzeuger_Passiv_Ventilatorleistung.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Erzeuger_Passiv_Ventilatorleistung.Name = "Text_Erzeuger_Passiv_Ventilatorleistung"
        Me.Text_Erzeuger_Passiv_Ventilatorleistung.Size = New System.Drawing.Size(80, 20)
        Me.Text_Erzeuger_Passiv_Ventilatorleistung.TabIndex = 7
        Me.Text_Erzeuger_Passiv_Ventilatorleistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Erzeuger_Passiv_Ventilatorleistung.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Erzeuger_Passiv_Ventilatorleistung
        '
        Me.Label_Erzeuger_Passiv_Ventilatorleistung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeuger_Passiv_Ventilatorleistung.Enabled = False
        Me.Label_Erzeuger_Passiv_Ventilatorleistung.Location = New System.Drawing.Point(23, 225)
        Me.Label_Erzeuger_Passiv_Ventilatorleistung.Name = "Label_Erzeuger_Passiv_Ventilatorleistung"
        Me.Label_Erzeuger_Passiv_Ventilatorleistung.Size = New System.Drawing.Size(151, 16)
        Me.Label_Erzeuger_Passiv_Ventilatorleistung.TabIndex = 236
        Me.Label_Erzeuger_Passiv_Ventilatorleistung.Text = "Ventilatorleistung"
        Me.Label_Erzeuger_Passiv_Ventilatorleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_Erzeuger_Passiv_Ventilatorleistung
        '
        Me.Einheit_Erzeuger_Passiv_Ventilatorleistung.AutoSize = True
        Me.Einheit_Erzeuger_Passiv_Ventilatorleistung.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Erzeuger_Passiv_Ventilatorleistung.Enabled = False
        Me.Einheit_Erzeuger_Passiv_Ventilatorleistung.Location = New System.Drawing.Point(180, 229)
        Me.Einheit_Erzeuger_Passiv_Ventilatorleistung.Name = "Einheit_Erzeuger_Passiv_Ventilatorleistung"
        Me.Einheit_Erzeuger_Passiv_Ventilatorleistung.Size = New System.Drawing.Size(57, 13)
        Me.Einheit_Erzeuger_Passiv_Ventilatorleistung.TabIndex = 235
        Me.Einheit_Erzeuger_Passiv_Ventilatorleistung.Text = "[W/(m³/h)]"
        Me.Einheit_Erzeuger_Passiv_Ventilatorleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Erzeuger_Passiv_Pumpe_vorhanden
        '
        Me.Check_Erzeuger_Passiv_Pumpe_vorhanden.AutoSize = True
        Me.Check_Erzeuger_Passiv_Pumpe_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Erzeuger_Passiv_Pumpe_vorhanden.Location = New System.Drawing.Point(240, 147)
        Me.Check_Erzeuger_Passiv_Pumpe_vorhanden.Name = "Check_Erzeuger_Passiv_Pumpe_vorhanden"
        Me.Check_Erzeuger_Passiv_Pumpe_vorhanden.Size = New System.Drawing.Size(15, 14)
        Me.Check_Erzeuger_Passiv_Pumpe_vorhanden.TabIndex = 4
        Me.Check_Erzeuger_Passiv_Pumpe_vorhanden.UseVisualStyleBackColor = False
        '
        'Label_Erzeuger_Passiv_Pumpe_vorhanden
        '
        Me.Label_Erzeuger_Passiv_Pumpe_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeuger_Passiv_Pumpe_vorhanden.Location = New System.Drawing.Point(23, 146)
        Me.Label_Erzeuger_Passiv_Pumpe_vorhanden.Name = "Label_Erzeuger_Passiv_Pumpe_vorhanden"
        Me.Label_Erzeuger_Passiv_Pumpe_vorhanden.Size = New System.Drawing.Size(201, 16)
        Me.Label_Erzeuger_Passiv_Pumpe_vorhanden.TabIndex = 232
        Me.Label_Erzeuger_Passiv_Pumpe_vorhanden.Text = "Separate Pumpe vorhanden"
        Me.Label_Erzeuger_Passiv_Pumpe_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Erzeuger_Passiv_Pumpenleistung
        '
        Me.Text_Erzeuger_Passiv_Pumpenleistung.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Erzeuger_Passiv_Pumpenleistung.Enabled = False
        Me.Text_Erzeuger_Passiv_Pumpenleistung.Location = New System.Drawing.Point(240, 170)
        Me.Text_Erzeuger_Passiv_Pumpenleistung.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Erzeuger_Passiv_Pumpenleistung.Name = "Text_Erzeuger_Passiv_Pumpenleistung"
        Me.Text_Erzeuger_Passiv_Pumpenleistung.Size = New System.Drawing.Size(80, 20)
        Me.Text_Erzeuger_Passiv_Pumpenleistung.TabIndex = 5
        Me.Text_Erzeuger_Passiv_Pumpenleistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Erzeuger_Passiv_Pumpenleistung.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label_Erzeuger_Passiv_Pumpenleistung
        '
        Me.Label_Erzeuger_Passiv_Pumpenleistung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeuger_Passiv_Pumpenleistung.Enabled = False
        Me.Label_Erzeuger_Passiv_Pumpenleistung.Location = New System.Drawing.Point(23, 171)
        Me.Label_Erzeuger_Passiv_Pumpenleistung.Name = "Label_Erzeuger_Passiv_Pumpenleistung"
        Me.Label_Erzeuger_Passiv_Pumpenleistung.Size = New System.Drawing.Size(151, 16)
        Me.Label_Erzeuger_Passiv_Pumpenleistung.TabIndex = 231
        Me.Label_Erzeuger_Passiv_Pumpenleistung.Text = "Pumpenleistung"
        Me.Label_Erzeuger_Passiv_Pumpenleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_Erzeuger_Passiv_Pumpenleistung
        '
        Me.Einheit_Erzeuger_Passiv_Pumpenleistung.AutoSize = True
        Me.Einheit_Erzeuger_Passiv_Pumpenleistung.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Erzeuger_Passiv_Pumpenleistung.Enabled = False
        Me.Einheit_Erzeuger_Passiv_Pumpenleistung.Location = New System.Drawing.Point(180, 175)
        Me.Einheit_Erzeuger_Passiv_Pumpenleistung.Name = "Einheit_Erzeuger_Passiv_Pumpenleistung"
        Me.Einheit_Erzeuger_Passiv_Pumpenleistung.Size = New System.Drawing.Size(24, 13)
        Me.Einheit_Erzeuger_Passiv_Pumpenleistung.TabIndex = 230
        Me.Einheit_Erzeuger_Passiv_Pumpenleistung.Text = "[W]"
        Me.Einheit_Erzeuger_Passiv_Pumpenleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Erzeugung_Passiv_Regelung_Leistung_Standby
        '
        Me.Text_Erzeugung_Passiv_Regelung_Leistung_Standby.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Erzeugung_Passiv_Regelung_Leistung_Standby.Enabled = False
        Me.Text_Erzeugung_Passiv_Regelung_Leistung_Standby.Location = New System.Drawing.Point(239, 115)
        Me.Text_Erzeugung_Passiv_Regelung_Leistung_Standby.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Erzeugung_Passiv_Regelung_Leistung_Standby.Name = "Text_Erzeugung_Passiv_Regelung_Leistung_Standby"
        Me.Text_Erzeugung_Passiv_Regelung_Leistung_Standby.Size = New System.Drawing.Size(80, 20)
        Me.Text_Erzeugung_Passiv_Regelung_Leistung_Standby.TabIndex = 3
        Me.Text_Erzeugung_Passiv_Regelung_Leistung_Standby.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Erzeugung_Passiv_Regelung_Leistung_Standby.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label_Erzeugung_Passiv_Regelung_Leistung_Standby
        '
        Me.Label_Erzeugung_Passiv_Regelung_Leistung_Standby.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeugung_Passiv_Regelung_Leistung_Standby.Enabled = False
        Me.Label_Erzeugung_Passiv_Regelung_Leistung_Standby.Location = New System.Drawing.Point(22, 116)
        Me.Label_Erzeugung_Passiv_Regelung_Leistung_Standby.Name = "Label_Erzeugung_Passiv_Regelung_Leistung_Standby"
        Me.Label_Erzeugung_Passiv_Regelung_Leistung_Standby.Size = New System.Drawing.Size(151, 16)
        Me.Label_Erzeugung_Passiv_Regelung_Leistung_Standby.TabIndex = 227
        Me.Label_Erzeugung_Passiv_Regelung_Leistung_Standby.Text = "Leistung Standby"
        Me.Label_Erzeugung_Passiv_Regelung_Leistung_Standby.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_Erzeugung_Passiv_Regelung_Leistung_Standby
        '
        Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Standby.AutoSize = True
        Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Standby.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Standby.Enabled = False
        Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Standby.Location = New System.Drawing.Point(179, 120)
        Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Standby.Name = "Einheit_Erzeugung_Passiv_Regelung_Leistung_Standby"
        Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Standby.Size = New System.Drawing.Size(24, 13)
        Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Standby.TabIndex = 226
        Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Standby.Text = "[W]"
        Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Standby.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Erzeugung_Passiv_Regelung_vorhanden
        '
        Me.Check_Erzeugung_Passiv_Regelung_vorhanden.AutoSize = True
        Me.Check_Erzeugung_Passiv_Regelung_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Erzeugung_Passiv_Regelung_vorhanden.Location = New System.Drawing.Point(239, 66)
        Me.Check_Erzeugung_Passiv_Regelung_vorhanden.Name = "Check_Erzeugung_Passiv_Regelung_vorhanden"
        Me.Check_Erzeugung_Passiv_Regelung_vorhanden.Size = New System.Drawing.Size(15, 14)
        Me.Check_Erzeugung_Passiv_Regelung_vorhanden.TabIndex = 1
        Me.Check_Erzeugung_Passiv_Regelung_vorhanden.UseVisualStyleBackColor = False
        '
        'Label_Erzeugung_Passiv_Regelung_vorhanden
        '
        Me.Label_Erzeugung_Passiv_Regelung_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeugung_Passiv_Regelung_vorhanden.Location = New System.Drawing.Point(22, 65)
        Me.Label_Erzeugung_Passiv_Regelung_vorhanden.Name = "Label_Erzeugung_Passiv_Regelung_vorhanden"
        Me.Label_Erzeugung_Passiv_Regelung_vorhanden.Size = New System.Drawing.Size(201, 16)
        Me.Label_Erzeugung_Passiv_Regelung_vorhanden.TabIndex = 224
        Me.Label_Erzeugung_Passiv_Regelung_vorhanden.Text = "Externe Regelung vorhanden"
        Me.Label_Erzeugung_Passiv_Regelung_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit
        '
        Me.Text_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Enabled = False
        Me.Text_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Location = New System.Drawing.Point(239, 89)
        Me.Text_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Name = "Text_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit"
        Me.Text_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Size = New System.Drawing.Size(80, 20)
        Me.Text_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.TabIndex = 2
        Me.Text_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit
        '
        Me.Label_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Enabled = False
        Me.Label_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Location = New System.Drawing.Point(22, 90)
        Me.Label_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Name = "Label_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit"
        Me.Label_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Size = New System.Drawing.Size(151, 16)
        Me.Label_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.TabIndex = 223
        Me.Label_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Text = "Leistung Betriebszeit"
        Me.Label_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit
        '
        Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.AutoSize = True
        Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Enabled = False
        Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Location = New System.Drawing.Point(179, 94)
        Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Name = "Einheit_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit"
        Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Size = New System.Drawing.Size(24, 13)
        Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.TabIndex = 222
        Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.Text = "[W]"
        Me.Einheit_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Erzeuger_Passiv_Anlagenluftwechsel
        '
        Me.Auswahl_Erzeuger_Passiv_Anlagenluftwechsel.DropDownHeight = 250
        Me.Auswahl_Erzeuger_Passiv_Anlagenluftwechsel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erzeuger_Passiv_Anlagenluftwechsel.Enabled = False
        Me.Auswahl_Erzeuger_Passiv_Anlagenluftwechsel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erzeuger_Passiv_Anlagenluftwechsel.IntegralHeight = False
        Me.Auswahl_Erzeuger_Passiv_Anlagenluftwechsel.Location = New System.Drawing.Point(240, 250)
        Me.Auswahl_Erzeuger_Passiv_Anlagenluftwechsel.Name = "Auswahl_Erzeuger_Passiv_Anlagenluftwechsel"
        Me.Auswahl_Erzeuger_Passiv_Anlagenluftwechsel.Size = New System.Drawing.Size(79, 21)
        Me.Auswahl_Erzeuger_Passiv_Anlagenluftwechsel.TabIndex = 8
        '
        'Label_Erzeuger_Passiv_Anlagenluftwechsel
        '
        Me.Label_Erzeuger_Passiv_Anlagenluftwechsel.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeuger_Passiv_Anlagenluftwechsel.Enabled = False
        Me.Label_Erzeuger_Passiv_Anlagenluftwechsel.Location = New System.Drawing.Point(24, 251)
        Me.Label_Erzeuger_Passiv_Anlagenluftwechsel.Name = "Label_Erzeuger_Passiv_Anlagenluftwechsel"
        Me.Label_Erzeuger_Passiv_Anlagenluftwechsel.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erzeuger_Passiv_Anlagenluftwechsel.TabIndex = 123
        Me.Label_Erzeuger_Passiv_Anlagenluftwechsel.Text = "Anlagenluftwechsel"
        Me.Label_Erzeuger_Passiv_Anlagenluftwechsel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Kaeltemaschine_Art_Passive_Kuehlung
        '
        Me.Auswahl_Kaeltemaschine_Art_Passive_Kuehlung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Kaeltemaschine_Art_Passive_Kuehlung.DropDownHeight = 250
        Me.Auswahl_Kaeltemaschine_Art_Passive_Kuehlung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Kaeltemaschine_Art_Passive_Kuehlung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Kaeltemaschine_Art_Passive_Kuehlung.IntegralHeight = False
        Me.Auswahl_Kaeltemaschine_Art_Passive_Kuehlung.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Kaeltemaschine_Art_Passive_Kuehlung.Name = "Auswahl_Kaeltemaschine_Art_Passive_Kuehlung"
        Me.Auswahl_Kaeltemaschine_Art_Passive_Kuehlung.Size = New System.Drawing.Size(407, 21)
        Me.Auswahl_Kaeltemaschine_Art_Passive_Kuehlung.TabIndex = 0
        '
        'Label_Kaeltemaschine_Art_Passive_Kuehlung
        '
        Me.Label_Kaeltemaschine_Art_Passive_Kuehlung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Kaeltemaschine_Art_Passive_Kuehlung.Location = New System.Drawing.Point(23, 35)
        Me.Label_Kaeltemaschine_Art_Passive_Kuehlung.Name = "Label_Kaeltemaschine_Art_Passive_Kuehlung"
        Me.Label_Kaeltemaschine_Art_Passive_Kuehlung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Kaeltemaschine_Art_Passive_Kuehlung.TabIndex = 121
        Me.Label_Kaeltemaschine_Art_Passive_Kuehlung.Text = "Art der Kältemaschine"
        Me.Label_Kaeltemaschine_Art_Passive_Kuehlung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabControl
        '
        Me.UltraTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl.Size = New System.Drawing.Size(710, 377)
        Me.UltraTabControl.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Wizard
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.UltraTabControl.TabHeaderAreaAppearance = Appearance1
        Me.UltraTabControl.TabIndex = 117
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        UltraTab1.Key = "Allgemeines"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Allgemeines"
        UltraTab3.Key = "Uebergabe_Verteilung"
        UltraTab3.TabPage = Me.UltraTabPageControl2
        UltraTab3.Text = "Übergabe/Verteilung"
        UltraTab2.Key = "Erzeuger_Aktive_Kuehlung"
        UltraTab2.TabPage = Me.UltraTabPageControl3
        UltraTab2.Text = "Erzeuger (Aktive Kühlung)"
        UltraTab4.Key = "Erzeuger_Passive_Kuehlung"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Erzeuger (Passive Kühlung)"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab3, UltraTab2, UltraTab4})
        Me.UltraTabControl.TabStop = False
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(686, 334)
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
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(612, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 119
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(496, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 118
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'CheckAktiv
        '
        Me.CheckAktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckAktiv.AutoSize = True
        Me.CheckAktiv.Location = New System.Drawing.Point(294, 19)
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.Size = New System.Drawing.Size(50, 17)
        Me.CheckAktiv.TabIndex = 116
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
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(380, 20)
        Me.Text_Bezeichnung.TabIndex = 115
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.AutoSize = True
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(17, 20)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.TabIndex = 120
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        '
        'Form_Anlage_Klima_WB_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(734, 561)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.CheckAktiv)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Name = "Form_Anlage_Klima_WB_Detail"
        Me.Text = "Form_Anlage_Klima_WB_Detail"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Allgemeines.ResumeLayout(False)
        Me.Frame_Allgemeines.PerformLayout()
        CType(Me.Text_Nennkaelteleistung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Gekuehlte_Flaeche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Frame_Uebergabe_Verteilung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Uebergabe_Verteilung.ResumeLayout(False)
        Me.Frame_Uebergabe_Verteilung.PerformLayout()
        CType(Me.Text_Verteilung_Ventilatorleistung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Verteilung_Pumpenleistung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Frame_Erzeuger_Aktive_Kuehlung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Erzeuger_Aktive_Kuehlung.ResumeLayout(False)
        Me.Frame_Erzeuger_Aktive_Kuehlung.PerformLayout()
        CType(Me.Text_Erzeuger_Aktiv_Pumpenleistung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Standby, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Frame_Erzeuger_Passive_Kuehlung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Erzeuger_Passive_Kuehlung.ResumeLayout(False)
        Me.Frame_Erzeuger_Passive_Kuehlung.PerformLayout()
        CType(Me.Text_Erzeuger_Passiv_Ventilatorleistung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Erzeuger_Passiv_Pumpenleistung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Erzeugung_Passiv_Regelung_Leistung_Standby, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
