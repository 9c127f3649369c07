Partial Class Form_Bauteil_Bauteilaufbauten_Detail
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Bauteil_Bauteilaufbauten_Detail))
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.TreeView_DIN = New System.Windows.Forms.TreeView
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.TreeView_Hersteller = New System.Windows.Forms.TreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Schichtentabelle_Schichtbereich_1 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.Grundtabelle_Schichtbereich_1 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button_Schichtbereich_1 = New System.Windows.Forms.Button
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Kopie_Schicht_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Kopie_Schicht_2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Kopie_Schicht_3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Kopie_Schicht_4 = New System.Windows.Forms.ToolStripMenuItem
        Me.Button_1_1 = New System.Windows.Forms.Button
        Me.Button_1_6 = New System.Windows.Forms.Button
        Me.Button_1_5 = New System.Windows.Forms.Button
        Me.Button_1_4 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button_1_2 = New System.Windows.Forms.Button
        Me.Label_Anteil_1 = New System.Windows.Forms.Label
        Me.Button_1_3 = New System.Windows.Forms.Button
        Me.TextBox_Prozent_1 = New System.Windows.Forms.TextBox
        Me.Button_1_7 = New System.Windows.Forms.Button
        Me.Button_1_8 = New System.Windows.Forms.Button
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Schichtentabelle_Schichtbereich_2 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.Grundtabelle_Schichtbereich_2 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Button_Schichtbereich_2 = New System.Windows.Forms.Button
        Me.TextBox_Prozent_2 = New System.Windows.Forms.NumericUpDown
        Me.Button_2_1 = New System.Windows.Forms.Button
        Me.Button_2_6 = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.Button_2_5 = New System.Windows.Forms.Button
        Me.Label_Anteil_2 = New System.Windows.Forms.Label
        Me.Button_2_4 = New System.Windows.Forms.Button
        Me.Button_2_2 = New System.Windows.Forms.Button
        Me.Button_2_8 = New System.Windows.Forms.Button
        Me.Button_2_3 = New System.Windows.Forms.Button
        Me.Button_2_7 = New System.Windows.Forms.Button
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Schichtentabelle_Schichtbereich_3 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.Grundtabelle_Schichtbereich_3 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Button_Schichtbereich_3 = New System.Windows.Forms.Button
        Me.TextBox_Prozent_3 = New System.Windows.Forms.NumericUpDown
        Me.Button_3_5 = New System.Windows.Forms.Button
        Me.Button_3_6 = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.Button_3_4 = New System.Windows.Forms.Button
        Me.Label_Anteil_3 = New System.Windows.Forms.Label
        Me.Button_3_1 = New System.Windows.Forms.Button
        Me.Button_3_2 = New System.Windows.Forms.Button
        Me.Button_3_8 = New System.Windows.Forms.Button
        Me.Button_3_3 = New System.Windows.Forms.Button
        Me.Button_3_7 = New System.Windows.Forms.Button
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Schichtentabelle_Schichtbereich_4 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.Grundtabelle_Schichtbereich_4 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Button_Schichtbereich_4 = New System.Windows.Forms.Button
        Me.TextBox_Prozent_4 = New System.Windows.Forms.NumericUpDown
        Me.Button_4_5 = New System.Windows.Forms.Button
        Me.Button_4_6 = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.Button_4_4 = New System.Windows.Forms.Button
        Me.Label_Anteil_4 = New System.Windows.Forms.Label
        Me.Button_4_1 = New System.Windows.Forms.Button
        Me.Button_4_2 = New System.Windows.Forms.Button
        Me.Button_4_8 = New System.Windows.Forms.Button
        Me.Button_4_3 = New System.Windows.Forms.Button
        Me.Button_4_7 = New System.Windows.Forms.Button
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Text_RSE = New System.Windows.Forms.NumericUpDown
        Me.Text_RSI = New System.Windows.Forms.NumericUpDown
        Me.Text_UWert_Zuschlag = New System.Windows.Forms.NumericUpDown
        Me.Text_UWert = New System.Windows.Forms.NumericUpDown
        Me.Label_UWert_Zuschlag = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Check_ohne_Glaserdiagram = New System.Windows.Forms.CheckBox
        Me.Label_ohne_Glaserdiagram = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Auswahl_Typ = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label_UWert = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label_Typ = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GridZuweisung = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Button_Klimadaten_bearbeiten = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Auswahl_Norm_4108_3 = New System.Windows.Forms.ComboBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label_Meldung = New System.Windows.Forms.Label
        Me.Label_Meldung_UWert = New System.Windows.Forms.Label
        Me.Button_OK = New System.Windows.Forms.Button
        Me.Button_Abbrechen = New System.Windows.Forms.Button
        Me.CheckAktiv = New System.Windows.Forms.CheckBox
        Me.Label_Bezeichnung = New System.Windows.Forms.Label
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Frame_Materialdatenbank = New Infragistics.Win.Misc.UltraGroupBox
        Me.Panel_Schichtauswahl_Luftschicht = New System.Windows.Forms.Panel
        Me.Button_Luftschicht_einfuegen_Abbrechen = New System.Windows.Forms.Button
        Me.Auswahl_Luftschicht_Luftstrom = New System.Windows.Forms.ComboBox
        Me.Auswahl_Luftschicht_Typ = New System.Windows.Forms.ComboBox
        Me.Label_Luftschichtauswahl_Waermestrom = New System.Windows.Forms.Label
        Me.Label_Luftschichtauswahl_Typ = New System.Windows.Forms.Label
        Me.TextBox_Luftschichtauswahl_Dicke = New System.Windows.Forms.TextBox
        Me.Label_Luftschichtauswahl_Dicke = New System.Windows.Forms.Label
        Me.TextBox_Luftschichtauswahl_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Label_Luftschichtauswahl_Bezeichnung = New System.Windows.Forms.Label
        Me.Button_Luftschicht_einfuegen = New System.Windows.Forms.Button
        Me.Panel_Schichtauswahl_Material = New System.Windows.Forms.Panel
        Me.Button_Schicht_einfuegen_Abbrechen = New System.Windows.Forms.Button
        Me.TextBox_Schichtauswahl_Schraffur = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TextBox_Schichtauswahl_MueMax = New System.Windows.Forms.TextBox
        Me.TextBox_Schichtauswahl_MueMin = New System.Windows.Forms.TextBox
        Me.Label_Schichtauswahl_Diffussionswiderstand = New System.Windows.Forms.Label
        Me.Label_Schichtauswahl_C = New System.Windows.Forms.Label
        Me.TextBox_Schichtauswahl_C = New System.Windows.Forms.TextBox
        Me.TextBox_Schichtauswahl_Dicke = New System.Windows.Forms.TextBox
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Menu_Dicke_00 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_01 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_02 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_03 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_04 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_05 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_06 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_18 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_07 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_19 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_08 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_20 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_09 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_21 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_10 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_22 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_11 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_23 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_12 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_13 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_14 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_15 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_16 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_Dicke_17 = New System.Windows.Forms.ToolStripMenuItem
        Me.Label_Schichtauswahl_Dicke = New System.Windows.Forms.Label
        Me.TextBox_Schichtauswahl_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Label_Schichtauswahl_Bezeichnung = New System.Windows.Forms.Label
        Me.Label_Schichtauswahl_Dichte = New System.Windows.Forms.Label
        Me.TextBox_Schichtauswahl_Dichte = New System.Windows.Forms.TextBox
        Me.Label_Schichtauswahl_Lambda = New System.Windows.Forms.Label
        Me.TextBox_Schichtauswahl_Lambda = New System.Windows.Forms.TextBox
        Me.Button_Schicht_einfuegen = New System.Windows.Forms.Button
        Me.TabMaterialdatenbank = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.TabSchichtbereiche = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Box_Schicht_editieren = New Infragistics.Win.Misc.UltraGroupBox
        Me.TextBox_Schicht_MueMax = New System.Windows.Forms.NumericUpDown
        Me.TextBox_Schicht_MueMin = New System.Windows.Forms.NumericUpDown
        Me.TextBox_Schicht_Dicke = New System.Windows.Forms.NumericUpDown
        Me.TextBox_Schicht_C = New System.Windows.Forms.NumericUpDown
        Me.TextBox_Schicht_Lambda = New System.Windows.Forms.NumericUpDown
        Me.TextBox_Schicht_Dichte = New System.Windows.Forms.NumericUpDown
        Me.Button_Schicht_Abbrechen = New System.Windows.Forms.Button
        Me.TextBox_Schicht_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Label_Schicht_Dicke = New System.Windows.Forms.Label
        Me.Label_Schicht_Schraffur = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label_Schicht_Bezeichnung = New System.Windows.Forms.Label
        Me.Combo_Schicht_Schraffur = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label_Schicht_Dichte = New System.Windows.Forms.Label
        Me.Label_Schicht_C = New System.Windows.Forms.Label
        Me.Button_Schicht_OK = New System.Windows.Forms.Button
        Me.Label_Schicht_Diffussionswiderstand = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label_Schicht_Lambda = New System.Windows.Forms.Label
        Me.Label_Hinweis = New System.Windows.Forms.Label
        Me.Text_Tau_Temp_Innen = New System.Windows.Forms.NumericUpDown
        Me.Label_Klima_Temp = New System.Windows.Forms.Label
        Me.Text_Tau_Temp_Aussen = New System.Windows.Forms.NumericUpDown
        Me.Text_Dunst_Temp_Innen = New System.Windows.Forms.NumericUpDown
        Me.Text_Dunst_Temp_Aussen = New System.Windows.Forms.NumericUpDown
        Me.Label_Innenseite_1 = New System.Windows.Forms.Label
        Me.Label_Verdunstungsperiode = New System.Windows.Forms.Label
        Me.Label_Tauperiode = New System.Windows.Forms.Label
        Me.Label_Aussenseite_2 = New System.Windows.Forms.Label
        Me.Label_Aussenseite_1 = New System.Windows.Forms.Label
        Me.Label_Innenseite_2 = New System.Windows.Forms.Label
        Me.Box_Klima_editieren = New Infragistics.Win.Misc.UltraGroupBox
        Me.Button_Klima_DIN = New System.Windows.Forms.Button
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach = New System.Windows.Forms.NumericUpDown
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand = New System.Windows.Forms.NumericUpDown
        Me.Text_Tau_Stunden = New System.Windows.Forms.NumericUpDown
        Me.Text_Dunst_Stunden = New System.Windows.Forms.NumericUpDown
        Me.Text_Dunst_Wasserdampfteildruck_Innen = New System.Windows.Forms.NumericUpDown
        Me.Text_Dunst_Wasserdampfteildruck_Aussen = New System.Windows.Forms.NumericUpDown
        Me.Text_Tau_Feucht_Aussen = New System.Windows.Forms.NumericUpDown
        Me.Text_Tau_Feucht_Innen = New System.Windows.Forms.NumericUpDown
        Me.Text_Dunst_Feucht_Innen = New System.Windows.Forms.NumericUpDown
        Me.Text_Dunst_Feucht_Aussen = New System.Windows.Forms.NumericUpDown
        Me.Label_Klima_Saettigungsdampfdruck_Dach = New System.Windows.Forms.Label
        Me.Label_Klima_Saettigungsdampfdruck_Wand = New System.Windows.Forms.Label
        Me.Label_Klima_Wasserdampfteildruck = New System.Windows.Forms.Label
        Me.Label_Klima_Feucht = New System.Windows.Forms.Label
        Me.Label_Klima_Stunden = New System.Windows.Forms.Label
        Me.Button_Klima_Abbrechen = New System.Windows.Forms.Button
        Me.Button_Klima_OK = New System.Windows.Forms.Button
        Me.GlaserControl1 = New Glaserdiagramm.GlaserControl
        Me.UltraTabPageControl1.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Schichtentabelle_Schichtbereich_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grundtabelle_Schichtbereich_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Schichtentabelle_Schichtbereich_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grundtabelle_Schichtbereich_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.TextBox_Prozent_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.Schichtentabelle_Schichtbereich_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grundtabelle_Schichtbereich_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.TextBox_Prozent_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.Schichtentabelle_Schichtbereich_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grundtabelle_Schichtbereich_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.TextBox_Prozent_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.Text_RSE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_RSI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_UWert_Zuschlag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_UWert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.GridZuweisung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl9.SuspendLayout()
        CType(Me.Frame_Materialdatenbank, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Materialdatenbank.SuspendLayout()
        Me.Panel_Schichtauswahl_Luftschicht.SuspendLayout()
        Me.Panel_Schichtauswahl_Material.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.TabMaterialdatenbank, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMaterialdatenbank.SuspendLayout()
        CType(Me.TabSchichtbereiche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSchichtbereiche.SuspendLayout()
        CType(Me.Box_Schicht_editieren, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Box_Schicht_editieren.SuspendLayout()
        CType(Me.TextBox_Schicht_MueMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox_Schicht_MueMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox_Schicht_Dicke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox_Schicht_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox_Schicht_Lambda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox_Schicht_Dichte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Tau_Temp_Innen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Tau_Temp_Aussen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Dunst_Temp_Innen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Dunst_Temp_Aussen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Box_Klima_editieren, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Box_Klima_editieren.SuspendLayout()
        CType(Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Tau_Stunden, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Dunst_Stunden, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Dunst_Wasserdampfteildruck_Innen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Dunst_Wasserdampfteildruck_Aussen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Tau_Feucht_Aussen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Tau_Feucht_Innen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Dunst_Feucht_Innen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Dunst_Feucht_Aussen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.TreeView_DIN)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(906, 121)
        '
        'TreeView_DIN
        '
        Me.TreeView_DIN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView_DIN.Location = New System.Drawing.Point(0, 0)
        Me.TreeView_DIN.Name = "TreeView_DIN"
        Me.TreeView_DIN.Size = New System.Drawing.Size(906, 121)
        Me.TreeView_DIN.TabIndex = 2
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.TreeView_Hersteller)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(906, 121)
        '
        'TreeView_Hersteller
        '
        Me.TreeView_Hersteller.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView_Hersteller.ImageIndex = 4
        Me.TreeView_Hersteller.ImageList = Me.ImageList1
        Me.TreeView_Hersteller.ItemHeight = 30
        Me.TreeView_Hersteller.Location = New System.Drawing.Point(0, 0)
        Me.TreeView_Hersteller.Name = "TreeView_Hersteller"
        Me.TreeView_Hersteller.SelectedImageIndex = 5
        Me.TreeView_Hersteller.Size = New System.Drawing.Size(906, 121)
        Me.TreeView_Hersteller.TabIndex = 1
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "DIN.png")
        Me.ImageList1.Images.SetKeyName(1, "Mauerwerk.jpg")
        Me.ImageList1.Images.SetKeyName(2, "putz.jpg")
        Me.ImageList1.Images.SetKeyName(3, "beton.jpg")
        Me.ImageList1.Images.SetKeyName(4, "Daemmung.jpg")
        Me.ImageList1.Images.SetKeyName(5, "xella.jpg")
        Me.ImageList1.Images.SetKeyName(6, "Ytong.png")
        Me.ImageList1.Images.SetKeyName(7, "Hebel.png")
        Me.ImageList1.Images.SetKeyName(8, "Silka.png")
        Me.ImageList1.Images.SetKeyName(9, "Fermacell.png")
        Me.ImageList1.Images.SetKeyName(10, "Multipor.png")
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Schichtentabelle_Schichtbereich_1)
        Me.UltraTabPageControl2.Controls.Add(Me.Grundtabelle_Schichtbereich_1)
        Me.UltraTabPageControl2.Controls.Add(Me.Panel1)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(938, 172)
        '
        'Schichtentabelle_Schichtbereich_1
        '
        Me.Schichtentabelle_Schichtbereich_1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Schichtentabelle_Schichtbereich_1.BackColorFixed = System.Drawing.Color.AliceBlue
        Me.Schichtentabelle_Schichtbereich_1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.Schichtentabelle_Schichtbereich_1.Cols = 8
        Me.Schichtentabelle_Schichtbereich_1.ColumnInfo = resources.GetString("Schichtentabelle_Schichtbereich_1.ColumnInfo")
        Me.Schichtentabelle_Schichtbereich_1.FixedRows = 0
        Me.Schichtentabelle_Schichtbereich_1.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.Schichtentabelle_Schichtbereich_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Schichtentabelle_Schichtbereich_1.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.Schichtentabelle_Schichtbereich_1.Location = New System.Drawing.Point(9, 43)
        Me.Schichtentabelle_Schichtbereich_1.Name = "Schichtentabelle_Schichtbereich_1"
        Me.Schichtentabelle_Schichtbereich_1.NodeClosedPicture = Nothing
        Me.Schichtentabelle_Schichtbereich_1.NodeOpenPicture = Nothing
        Me.Schichtentabelle_Schichtbereich_1.OutlineCol = -1
        Me.Schichtentabelle_Schichtbereich_1.Rows = 15
        Me.Schichtentabelle_Schichtbereich_1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Schichtentabelle_Schichtbereich_1.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.Schichtentabelle_Schichtbereich_1.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.Schichtentabelle_Schichtbereich_1.Size = New System.Drawing.Size(760, 104)
        Me.Schichtentabelle_Schichtbereich_1.StyleInfo = resources.GetString("Schichtentabelle_Schichtbereich_1.StyleInfo")
        Me.Schichtentabelle_Schichtbereich_1.TabIndex = 26
        Me.Schichtentabelle_Schichtbereich_1.TreeColor = System.Drawing.Color.DarkGray
        '
        'Grundtabelle_Schichtbereich_1
        '
        Me.Grundtabelle_Schichtbereich_1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grundtabelle_Schichtbereich_1.BackColorFixed = System.Drawing.Color.AliceBlue
        Me.Grundtabelle_Schichtbereich_1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.Grundtabelle_Schichtbereich_1.Cols = 8
        Me.Grundtabelle_Schichtbereich_1.ColumnInfo = resources.GetString("Grundtabelle_Schichtbereich_1.ColumnInfo")
        Me.Grundtabelle_Schichtbereich_1.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.Grundtabelle_Schichtbereich_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Grundtabelle_Schichtbereich_1.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.Grundtabelle_Schichtbereich_1.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.Grundtabelle_Schichtbereich_1.Location = New System.Drawing.Point(9, 8)
        Me.Grundtabelle_Schichtbereich_1.Name = "Grundtabelle_Schichtbereich_1"
        Me.Grundtabelle_Schichtbereich_1.NodeClosedPicture = Nothing
        Me.Grundtabelle_Schichtbereich_1.NodeOpenPicture = Nothing
        Me.Grundtabelle_Schichtbereich_1.OutlineCol = -1
        Me.Grundtabelle_Schichtbereich_1.Rows = 9
        Me.Grundtabelle_Schichtbereich_1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Grundtabelle_Schichtbereich_1.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.Grundtabelle_Schichtbereich_1.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.Grundtabelle_Schichtbereich_1.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.Grundtabelle_Schichtbereich_1.Size = New System.Drawing.Size(760, 157)
        Me.Grundtabelle_Schichtbereich_1.StyleInfo = resources.GetString("Grundtabelle_Schichtbereich_1.StyleInfo")
        Me.Grundtabelle_Schichtbereich_1.TabIndex = 14
        Me.Grundtabelle_Schichtbereich_1.TreeColor = System.Drawing.Color.DarkGray
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Panel1.Controls.Add(Me.Button_Schichtbereich_1)
        Me.Panel1.Controls.Add(Me.Button_1_1)
        Me.Panel1.Controls.Add(Me.Button_1_6)
        Me.Panel1.Controls.Add(Me.Button_1_5)
        Me.Panel1.Controls.Add(Me.Button_1_4)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Button_1_2)
        Me.Panel1.Controls.Add(Me.Label_Anteil_1)
        Me.Panel1.Controls.Add(Me.Button_1_3)
        Me.Panel1.Controls.Add(Me.TextBox_Prozent_1)
        Me.Panel1.Controls.Add(Me.Button_1_7)
        Me.Panel1.Controls.Add(Me.Button_1_8)
        Me.Panel1.Location = New System.Drawing.Point(774, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(161, 169)
        Me.Panel1.TabIndex = 126
        '
        'Button_Schichtbereich_1
        '
        Me.Button_Schichtbereich_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Schichtbereich_1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button_Schichtbereich_1.Image = My.Resources.Resources.copy_icon
        Me.Button_Schichtbereich_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Schichtbereich_1.Location = New System.Drawing.Point(5, 79)
        Me.Button_Schichtbereich_1.Name = "Button_Schichtbereich_1"
        Me.Button_Schichtbereich_1.Size = New System.Drawing.Size(23, 22)
        Me.Button_Schichtbereich_1.TabIndex = 26
        Me.Button_Schichtbereich_1.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Kopie_Schicht_1, Me.Kopie_Schicht_2, Me.Kopie_Schicht_3, Me.Kopie_Schicht_4})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(216, 92)
        '
        'Kopie_Schicht_1
        '
        Me.Kopie_Schicht_1.Name = "Kopie_Schicht_1"
        Me.Kopie_Schicht_1.Size = New System.Drawing.Size(215, 22)
        Me.Kopie_Schicht_1.Text = "Kopie aus Schichtbereich 1"
        '
        'Kopie_Schicht_2
        '
        Me.Kopie_Schicht_2.Name = "Kopie_Schicht_2"
        Me.Kopie_Schicht_2.Size = New System.Drawing.Size(215, 22)
        Me.Kopie_Schicht_2.Text = "Kopie aus Schichtbereich 2"
        '
        'Kopie_Schicht_3
        '
        Me.Kopie_Schicht_3.Name = "Kopie_Schicht_3"
        Me.Kopie_Schicht_3.Size = New System.Drawing.Size(215, 22)
        Me.Kopie_Schicht_3.Text = "Kopie aus Schichtbereich 3"
        '
        'Kopie_Schicht_4
        '
        Me.Kopie_Schicht_4.Name = "Kopie_Schicht_4"
        Me.Kopie_Schicht_4.Size = New System.Drawing.Size(215, 22)
        Me.Kopie_Schicht_4.Text = "Kopie aus Schichtbereich 4"
        '
        'Button_1_1
        '
        Me.Button_1_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_1_1.ForeColor = System.Drawing.Color.Red
        Me.Button_1_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_1_1.Location = New System.Drawing.Point(34, 28)
        Me.Button_1_1.Name = "Button_1_1"
        Me.Button_1_1.Size = New System.Drawing.Size(124, 22)
        Me.Button_1_1.TabIndex = 0
        Me.Button_1_1.Text = "Schicht einfügen"
        Me.Button_1_1.UseVisualStyleBackColor = True
        '
        'Button_1_6
        '
        Me.Button_1_6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_1_6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_1_6.Location = New System.Drawing.Point(34, 143)
        Me.Button_1_6.Name = "Button_1_6"
        Me.Button_1_6.Size = New System.Drawing.Size(124, 22)
        Me.Button_1_6.TabIndex = 5
        Me.Button_1_6.Text = "Bereich löschen"
        Me.Button_1_6.UseVisualStyleBackColor = True
        '
        'Button_1_5
        '
        Me.Button_1_5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_1_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_1_5.Location = New System.Drawing.Point(34, 120)
        Me.Button_1_5.Name = "Button_1_5"
        Me.Button_1_5.Size = New System.Drawing.Size(124, 22)
        Me.Button_1_5.TabIndex = 4
        Me.Button_1_5.Text = "Bereich speichern"
        Me.Button_1_5.UseVisualStyleBackColor = True
        '
        'Button_1_4
        '
        Me.Button_1_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_1_4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_1_4.Location = New System.Drawing.Point(34, 97)
        Me.Button_1_4.Name = "Button_1_4"
        Me.Button_1_4.Size = New System.Drawing.Size(124, 22)
        Me.Button_1_4.TabIndex = 3
        Me.Button_1_4.Text = "Bereich laden"
        Me.Button_1_4.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(136, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 13)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "[%]"
        '
        'Button_1_2
        '
        Me.Button_1_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_1_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_1_2.Location = New System.Drawing.Point(34, 51)
        Me.Button_1_2.Name = "Button_1_2"
        Me.Button_1_2.Size = New System.Drawing.Size(124, 22)
        Me.Button_1_2.TabIndex = 1
        Me.Button_1_2.Text = "Schicht editieren"
        Me.Button_1_2.UseVisualStyleBackColor = True
        '
        'Label_Anteil_1
        '
        Me.Label_Anteil_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Anteil_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anteil_1.Location = New System.Drawing.Point(5, 8)
        Me.Label_Anteil_1.Name = "Label_Anteil_1"
        Me.Label_Anteil_1.Size = New System.Drawing.Size(69, 14)
        Me.Label_Anteil_1.TabIndex = 24
        Me.Label_Anteil_1.Text = "Anteil"
        Me.Label_Anteil_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Button_1_3
        '
        Me.Button_1_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_1_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_1_3.Location = New System.Drawing.Point(34, 74)
        Me.Button_1_3.Name = "Button_1_3"
        Me.Button_1_3.Size = New System.Drawing.Size(124, 22)
        Me.Button_1_3.TabIndex = 2
        Me.Button_1_3.Text = "Schicht löschen"
        Me.Button_1_3.UseVisualStyleBackColor = True
        '
        'TextBox_Prozent_1
        '
        Me.TextBox_Prozent_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Prozent_1.Enabled = False
        Me.TextBox_Prozent_1.Location = New System.Drawing.Point(78, 5)
        Me.TextBox_Prozent_1.Name = "TextBox_Prozent_1"
        Me.TextBox_Prozent_1.Size = New System.Drawing.Size(55, 20)
        Me.TextBox_Prozent_1.TabIndex = 23
        Me.TextBox_Prozent_1.Text = "0"
        Me.TextBox_Prozent_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_1_7
        '
        Me.Button_1_7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_1_7.Image = My.Resources.Resources.btn_off_up
        Me.Button_1_7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_1_7.Location = New System.Drawing.Point(5, 28)
        Me.Button_1_7.Name = "Button_1_7"
        Me.Button_1_7.Size = New System.Drawing.Size(23, 22)
        Me.Button_1_7.TabIndex = 21
        Me.Button_1_7.UseVisualStyleBackColor = True
        '
        'Button_1_8
        '
        Me.Button_1_8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_1_8.Image = My.Resources.Resources.btn_off_down
        Me.Button_1_8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_1_8.Location = New System.Drawing.Point(5, 51)
        Me.Button_1_8.Name = "Button_1_8"
        Me.Button_1_8.Size = New System.Drawing.Size(23, 22)
        Me.Button_1_8.TabIndex = 22
        Me.Button_1_8.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Schichtentabelle_Schichtbereich_2)
        Me.UltraTabPageControl4.Controls.Add(Me.Grundtabelle_Schichtbereich_2)
        Me.UltraTabPageControl4.Controls.Add(Me.Panel2)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(938, 172)
        '
        'Schichtentabelle_Schichtbereich_2
        '
        Me.Schichtentabelle_Schichtbereich_2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Schichtentabelle_Schichtbereich_2.BackColorFixed = System.Drawing.Color.AliceBlue
        Me.Schichtentabelle_Schichtbereich_2.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.Schichtentabelle_Schichtbereich_2.Cols = 8
        Me.Schichtentabelle_Schichtbereich_2.ColumnInfo = resources.GetString("Schichtentabelle_Schichtbereich_2.ColumnInfo")
        Me.Schichtentabelle_Schichtbereich_2.FixedRows = 0
        Me.Schichtentabelle_Schichtbereich_2.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.Schichtentabelle_Schichtbereich_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Schichtentabelle_Schichtbereich_2.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.Schichtentabelle_Schichtbereich_2.Location = New System.Drawing.Point(9, 43)
        Me.Schichtentabelle_Schichtbereich_2.Name = "Schichtentabelle_Schichtbereich_2"
        Me.Schichtentabelle_Schichtbereich_2.NodeClosedPicture = Nothing
        Me.Schichtentabelle_Schichtbereich_2.NodeOpenPicture = Nothing
        Me.Schichtentabelle_Schichtbereich_2.OutlineCol = -1
        Me.Schichtentabelle_Schichtbereich_2.Rows = 15
        Me.Schichtentabelle_Schichtbereich_2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Schichtentabelle_Schichtbereich_2.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.Schichtentabelle_Schichtbereich_2.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.Schichtentabelle_Schichtbereich_2.Size = New System.Drawing.Size(760, 104)
        Me.Schichtentabelle_Schichtbereich_2.StyleInfo = resources.GetString("Schichtentabelle_Schichtbereich_2.StyleInfo")
        Me.Schichtentabelle_Schichtbereich_2.TabIndex = 39
        Me.Schichtentabelle_Schichtbereich_2.TreeColor = System.Drawing.Color.DarkGray
        '
        'Grundtabelle_Schichtbereich_2
        '
        Me.Grundtabelle_Schichtbereich_2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grundtabelle_Schichtbereich_2.BackColorFixed = System.Drawing.Color.AliceBlue
        Me.Grundtabelle_Schichtbereich_2.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.Grundtabelle_Schichtbereich_2.Cols = 8
        Me.Grundtabelle_Schichtbereich_2.ColumnInfo = resources.GetString("Grundtabelle_Schichtbereich_2.ColumnInfo")
        Me.Grundtabelle_Schichtbereich_2.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.Grundtabelle_Schichtbereich_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Grundtabelle_Schichtbereich_2.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.Grundtabelle_Schichtbereich_2.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.Grundtabelle_Schichtbereich_2.Location = New System.Drawing.Point(9, 8)
        Me.Grundtabelle_Schichtbereich_2.Name = "Grundtabelle_Schichtbereich_2"
        Me.Grundtabelle_Schichtbereich_2.NodeClosedPicture = Nothing
        Me.Grundtabelle_Schichtbereich_2.NodeOpenPicture = Nothing
        Me.Grundtabelle_Schichtbereich_2.OutlineCol = -1
        Me.Grundtabelle_Schichtbereich_2.Rows = 9
        Me.Grundtabelle_Schichtbereich_2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Grundtabelle_Schichtbereich_2.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.Grundtabelle_Schichtbereich_2.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.Grundtabelle_Schichtbereich_2.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.Grundtabelle_Schichtbereich_2.Size = New System.Drawing.Size(760, 157)
        Me.Grundtabelle_Schichtbereich_2.StyleInfo = resources.GetString("Grundtabelle_Schichtbereich_2.StyleInfo")
        Me.Grundtabelle_Schichtbereich_2.TabIndex = 33
        Me.Grundtabelle_Schichtbereich_2.TreeColor = System.Drawing.Color.DarkGray
        '
        'Panel2
        '
        Me.Panel2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Panel2.Controls.Add(Me.Button_Schichtbereich_2)
        Me.Panel2.Controls.Add(Me.TextBox_Prozent_2)
        Me.Panel2.Controls.Add(Me.Button_2_1)
        Me.Panel2.Controls.Add(Me.Button_2_6)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Button_2_5)
        Me.Panel2.Controls.Add(Me.Label_Anteil_2)
        Me.Panel2.Controls.Add(Me.Button_2_4)
        Me.Panel2.Controls.Add(Me.Button_2_2)
        Me.Panel2.Controls.Add(Me.Button_2_8)
        Me.Panel2.Controls.Add(Me.Button_2_3)
        Me.Panel2.Controls.Add(Me.Button_2_7)
        Me.Panel2.Location = New System.Drawing.Point(774, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(161, 169)
        Me.Panel2.TabIndex = 40
        '
        'Button_Schichtbereich_2
        '
        Me.Button_Schichtbereich_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Schichtbereich_2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button_Schichtbereich_2.Image = My.Resources.Resources.copy_icon
        Me.Button_Schichtbereich_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Schichtbereich_2.Location = New System.Drawing.Point(5, 79)
        Me.Button_Schichtbereich_2.Name = "Button_Schichtbereich_2"
        Me.Button_Schichtbereich_2.Size = New System.Drawing.Size(23, 22)
        Me.Button_Schichtbereich_2.TabIndex = 39
        Me.Button_Schichtbereich_2.UseVisualStyleBackColor = True
        '
        'TextBox_Prozent_2
        '
        Me.TextBox_Prozent_2.DecimalPlaces = 1
        Me.TextBox_Prozent_2.Location = New System.Drawing.Point(80, 4)
        Me.TextBox_Prozent_2.Name = "TextBox_Prozent_2"
        Me.TextBox_Prozent_2.Size = New System.Drawing.Size(55, 20)
        Me.TextBox_Prozent_2.TabIndex = 0
        Me.TextBox_Prozent_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_2_1
        '
        Me.Button_2_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_2_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_2_1.Location = New System.Drawing.Point(34, 28)
        Me.Button_2_1.Name = "Button_2_1"
        Me.Button_2_1.Size = New System.Drawing.Size(124, 22)
        Me.Button_2_1.TabIndex = 1
        Me.Button_2_1.Text = "Schicht einfügen"
        Me.Button_2_1.UseVisualStyleBackColor = True
        '
        'Button_2_6
        '
        Me.Button_2_6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_2_6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_2_6.Location = New System.Drawing.Point(34, 143)
        Me.Button_2_6.Name = "Button_2_6"
        Me.Button_2_6.Size = New System.Drawing.Size(124, 22)
        Me.Button_2_6.TabIndex = 6
        Me.Button_2_6.Text = "Bereich löschen"
        Me.Button_2_6.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(136, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 13)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = "[%]"
        '
        'Button_2_5
        '
        Me.Button_2_5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_2_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_2_5.Location = New System.Drawing.Point(34, 120)
        Me.Button_2_5.Name = "Button_2_5"
        Me.Button_2_5.Size = New System.Drawing.Size(124, 22)
        Me.Button_2_5.TabIndex = 5
        Me.Button_2_5.Text = "Bereich speichern"
        Me.Button_2_5.UseVisualStyleBackColor = True
        '
        'Label_Anteil_2
        '
        Me.Label_Anteil_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Anteil_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anteil_2.Location = New System.Drawing.Point(5, 8)
        Me.Label_Anteil_2.Name = "Label_Anteil_2"
        Me.Label_Anteil_2.Size = New System.Drawing.Size(69, 14)
        Me.Label_Anteil_2.TabIndex = 37
        Me.Label_Anteil_2.Text = "Anteil"
        Me.Label_Anteil_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Button_2_4
        '
        Me.Button_2_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_2_4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_2_4.Location = New System.Drawing.Point(34, 97)
        Me.Button_2_4.Name = "Button_2_4"
        Me.Button_2_4.Size = New System.Drawing.Size(124, 22)
        Me.Button_2_4.TabIndex = 4
        Me.Button_2_4.Text = "Bereich laden"
        Me.Button_2_4.UseVisualStyleBackColor = True
        '
        'Button_2_2
        '
        Me.Button_2_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_2_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_2_2.Location = New System.Drawing.Point(34, 51)
        Me.Button_2_2.Name = "Button_2_2"
        Me.Button_2_2.Size = New System.Drawing.Size(124, 22)
        Me.Button_2_2.TabIndex = 2
        Me.Button_2_2.Text = "Schicht editieren"
        Me.Button_2_2.UseVisualStyleBackColor = True
        '
        'Button_2_8
        '
        Me.Button_2_8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_2_8.Image = My.Resources.Resources.btn_off_down
        Me.Button_2_8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_2_8.Location = New System.Drawing.Point(5, 51)
        Me.Button_2_8.Name = "Button_2_8"
        Me.Button_2_8.Size = New System.Drawing.Size(23, 22)
        Me.Button_2_8.TabIndex = 35
        Me.Button_2_8.UseVisualStyleBackColor = True
        '
        'Button_2_3
        '
        Me.Button_2_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_2_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_2_3.Location = New System.Drawing.Point(34, 74)
        Me.Button_2_3.Name = "Button_2_3"
        Me.Button_2_3.Size = New System.Drawing.Size(124, 22)
        Me.Button_2_3.TabIndex = 3
        Me.Button_2_3.Text = "Schicht löschen"
        Me.Button_2_3.UseVisualStyleBackColor = True
        '
        'Button_2_7
        '
        Me.Button_2_7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_2_7.Image = My.Resources.Resources.btn_off_up
        Me.Button_2_7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_2_7.Location = New System.Drawing.Point(5, 28)
        Me.Button_2_7.Name = "Button_2_7"
        Me.Button_2_7.Size = New System.Drawing.Size(23, 22)
        Me.Button_2_7.TabIndex = 34
        Me.Button_2_7.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Schichtentabelle_Schichtbereich_3)
        Me.UltraTabPageControl5.Controls.Add(Me.Grundtabelle_Schichtbereich_3)
        Me.UltraTabPageControl5.Controls.Add(Me.Panel3)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(938, 172)
        '
        'Schichtentabelle_Schichtbereich_3
        '
        Me.Schichtentabelle_Schichtbereich_3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Schichtentabelle_Schichtbereich_3.BackColorFixed = System.Drawing.Color.AliceBlue
        Me.Schichtentabelle_Schichtbereich_3.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.Schichtentabelle_Schichtbereich_3.Cols = 8
        Me.Schichtentabelle_Schichtbereich_3.ColumnInfo = resources.GetString("Schichtentabelle_Schichtbereich_3.ColumnInfo")
        Me.Schichtentabelle_Schichtbereich_3.FixedRows = 0
        Me.Schichtentabelle_Schichtbereich_3.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.Schichtentabelle_Schichtbereich_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Schichtentabelle_Schichtbereich_3.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.Schichtentabelle_Schichtbereich_3.Location = New System.Drawing.Point(9, 43)
        Me.Schichtentabelle_Schichtbereich_3.Name = "Schichtentabelle_Schichtbereich_3"
        Me.Schichtentabelle_Schichtbereich_3.NodeClosedPicture = Nothing
        Me.Schichtentabelle_Schichtbereich_3.NodeOpenPicture = Nothing
        Me.Schichtentabelle_Schichtbereich_3.OutlineCol = -1
        Me.Schichtentabelle_Schichtbereich_3.Rows = 15
        Me.Schichtentabelle_Schichtbereich_3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Schichtentabelle_Schichtbereich_3.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.Schichtentabelle_Schichtbereich_3.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.Schichtentabelle_Schichtbereich_3.Size = New System.Drawing.Size(760, 104)
        Me.Schichtentabelle_Schichtbereich_3.StyleInfo = resources.GetString("Schichtentabelle_Schichtbereich_3.StyleInfo")
        Me.Schichtentabelle_Schichtbereich_3.TabIndex = 39
        Me.Schichtentabelle_Schichtbereich_3.TreeColor = System.Drawing.Color.DarkGray
        '
        'Grundtabelle_Schichtbereich_3
        '
        Me.Grundtabelle_Schichtbereich_3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grundtabelle_Schichtbereich_3.BackColorFixed = System.Drawing.Color.AliceBlue
        Me.Grundtabelle_Schichtbereich_3.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.Grundtabelle_Schichtbereich_3.Cols = 8
        Me.Grundtabelle_Schichtbereich_3.ColumnInfo = resources.GetString("Grundtabelle_Schichtbereich_3.ColumnInfo")
        Me.Grundtabelle_Schichtbereich_3.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.Grundtabelle_Schichtbereich_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Grundtabelle_Schichtbereich_3.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.Grundtabelle_Schichtbereich_3.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.Grundtabelle_Schichtbereich_3.Location = New System.Drawing.Point(9, 8)
        Me.Grundtabelle_Schichtbereich_3.Name = "Grundtabelle_Schichtbereich_3"
        Me.Grundtabelle_Schichtbereich_3.NodeClosedPicture = Nothing
        Me.Grundtabelle_Schichtbereich_3.NodeOpenPicture = Nothing
        Me.Grundtabelle_Schichtbereich_3.OutlineCol = -1
        Me.Grundtabelle_Schichtbereich_3.Rows = 9
        Me.Grundtabelle_Schichtbereich_3.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Grundtabelle_Schichtbereich_3.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.Grundtabelle_Schichtbereich_3.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.Grundtabelle_Schichtbereich_3.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.Grundtabelle_Schichtbereich_3.Size = New System.Drawing.Size(760, 157)
        Me.Grundtabelle_Schichtbereich_3.StyleInfo = resources.GetString("Grundtabelle_Schichtbereich_3.StyleInfo")
        Me.Grundtabelle_Schichtbereich_3.TabIndex = 33
        Me.Grundtabelle_Schichtbereich_3.TreeColor = System.Drawing.Color.DarkGray
        '
        'Panel3
        '
        Me.Panel3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Panel3.Controls.Add(Me.Button_Schichtbereich_3)
        Me.Panel3.Controls.Add(Me.TextBox_Prozent_3)
        Me.Panel3.Controls.Add(Me.Button_3_5)
        Me.Panel3.Controls.Add(Me.Button_3_6)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.Button_3_4)
        Me.Panel3.Controls.Add(Me.Label_Anteil_3)
        Me.Panel3.Controls.Add(Me.Button_3_1)
        Me.Panel3.Controls.Add(Me.Button_3_2)
        Me.Panel3.Controls.Add(Me.Button_3_8)
        Me.Panel3.Controls.Add(Me.Button_3_3)
        Me.Panel3.Controls.Add(Me.Button_3_7)
        Me.Panel3.Location = New System.Drawing.Point(774, 1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(161, 169)
        Me.Panel3.TabIndex = 40
        '
        'Button_Schichtbereich_3
        '
        Me.Button_Schichtbereich_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Schichtbereich_3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button_Schichtbereich_3.Image = My.Resources.Resources.copy_icon
        Me.Button_Schichtbereich_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Schichtbereich_3.Location = New System.Drawing.Point(5, 79)
        Me.Button_Schichtbereich_3.Name = "Button_Schichtbereich_3"
        Me.Button_Schichtbereich_3.Size = New System.Drawing.Size(23, 22)
        Me.Button_Schichtbereich_3.TabIndex = 39
        Me.Button_Schichtbereich_3.UseVisualStyleBackColor = True
        '
        'TextBox_Prozent_3
        '
        Me.TextBox_Prozent_3.DecimalPlaces = 1
        Me.TextBox_Prozent_3.Location = New System.Drawing.Point(80, 4)
        Me.TextBox_Prozent_3.Name = "TextBox_Prozent_3"
        Me.TextBox_Prozent_3.Size = New System.Drawing.Size(55, 20)
        Me.TextBox_Prozent_3.TabIndex = 0
        Me.TextBox_Prozent_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_3_5
        '
        Me.Button_3_5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_3_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_3_5.Location = New System.Drawing.Point(34, 120)
        Me.Button_3_5.Name = "Button_3_5"
        Me.Button_3_5.Size = New System.Drawing.Size(124, 22)
        Me.Button_3_5.TabIndex = 5
        Me.Button_3_5.Text = "Bereich speichern"
        Me.Button_3_5.UseVisualStyleBackColor = True
        '
        'Button_3_6
        '
        Me.Button_3_6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_3_6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_3_6.Location = New System.Drawing.Point(34, 143)
        Me.Button_3_6.Name = "Button_3_6"
        Me.Button_3_6.Size = New System.Drawing.Size(124, 22)
        Me.Button_3_6.TabIndex = 6
        Me.Button_3_6.Text = "Bereich löschen"
        Me.Button_3_6.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(136, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 13)
        Me.Label15.TabIndex = 38
        Me.Label15.Text = "[%]"
        '
        'Button_3_4
        '
        Me.Button_3_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_3_4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_3_4.Location = New System.Drawing.Point(34, 97)
        Me.Button_3_4.Name = "Button_3_4"
        Me.Button_3_4.Size = New System.Drawing.Size(124, 22)
        Me.Button_3_4.TabIndex = 4
        Me.Button_3_4.Text = "Bereich laden"
        Me.Button_3_4.UseVisualStyleBackColor = True
        '
        'Label_Anteil_3
        '
        Me.Label_Anteil_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Anteil_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anteil_3.Location = New System.Drawing.Point(5, 8)
        Me.Label_Anteil_3.Name = "Label_Anteil_3"
        Me.Label_Anteil_3.Size = New System.Drawing.Size(69, 14)
        Me.Label_Anteil_3.TabIndex = 37
        Me.Label_Anteil_3.Text = "Anteil"
        Me.Label_Anteil_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Button_3_1
        '
        Me.Button_3_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_3_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_3_1.Location = New System.Drawing.Point(34, 28)
        Me.Button_3_1.Name = "Button_3_1"
        Me.Button_3_1.Size = New System.Drawing.Size(124, 22)
        Me.Button_3_1.TabIndex = 1
        Me.Button_3_1.Text = "Schicht einfügen"
        Me.Button_3_1.UseVisualStyleBackColor = True
        '
        'Button_3_2
        '
        Me.Button_3_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_3_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_3_2.Location = New System.Drawing.Point(34, 51)
        Me.Button_3_2.Name = "Button_3_2"
        Me.Button_3_2.Size = New System.Drawing.Size(124, 22)
        Me.Button_3_2.TabIndex = 2
        Me.Button_3_2.Text = "Schicht editieren"
        Me.Button_3_2.UseVisualStyleBackColor = True
        '
        'Button_3_8
        '
        Me.Button_3_8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_3_8.Image = My.Resources.Resources.btn_off_down
        Me.Button_3_8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_3_8.Location = New System.Drawing.Point(5, 51)
        Me.Button_3_8.Name = "Button_3_8"
        Me.Button_3_8.Size = New System.Drawing.Size(23, 22)
        Me.Button_3_8.TabIndex = 35
        Me.Button_3_8.UseVisualStyleBackColor = True
        '
        'Button_3_3
        '
        Me.Button_3_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_3_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_3_3.Location = New System.Drawing.Point(34, 74)
        Me.Button_3_3.Name = "Button_3_3"
        Me.Button_3_3.Size = New System.Drawing.Size(124, 22)
        Me.Button_3_3.TabIndex = 3
        Me.Button_3_3.Text = "Schicht löschen"
        Me.Button_3_3.UseVisualStyleBackColor = True
        '
        'Button_3_7
        '
        Me.Button_3_7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_3_7.Image = My.Resources.Resources.btn_off_up
        Me.Button_3_7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_3_7.Location = New System.Drawing.Point(5, 28)
        Me.Button_3_7.Name = "Button_3_7"
        Me.Button_3_7.Size = New System.Drawing.Size(23, 22)
        Me.Button_3_7.TabIndex = 34
        Me.Button_3_7.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.Schichtentabelle_Schichtbereich_4)
        Me.UltraTabPageControl6.Controls.Add(Me.Grundtabelle_Schichtbereich_4)
        Me.UltraTabPageControl6.Controls.Add(Me.Panel4)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(938, 172)
        '
        'Schichtentabelle_Schichtbereich_4
        '
        Me.Schichtentabelle_Schichtbereich_4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Schichtentabelle_Schichtbereich_4.BackColorFixed = System.Drawing.Color.AliceBlue
        Me.Schichtentabelle_Schichtbereich_4.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.Schichtentabelle_Schichtbereich_4.Cols = 8
        Me.Schichtentabelle_Schichtbereich_4.ColumnInfo = resources.GetString("Schichtentabelle_Schichtbereich_4.ColumnInfo")
        Me.Schichtentabelle_Schichtbereich_4.FixedRows = 0
        Me.Schichtentabelle_Schichtbereich_4.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.Schichtentabelle_Schichtbereich_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Schichtentabelle_Schichtbereich_4.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.Schichtentabelle_Schichtbereich_4.Location = New System.Drawing.Point(9, 43)
        Me.Schichtentabelle_Schichtbereich_4.Name = "Schichtentabelle_Schichtbereich_4"
        Me.Schichtentabelle_Schichtbereich_4.NodeClosedPicture = Nothing
        Me.Schichtentabelle_Schichtbereich_4.NodeOpenPicture = Nothing
        Me.Schichtentabelle_Schichtbereich_4.OutlineCol = -1
        Me.Schichtentabelle_Schichtbereich_4.Rows = 15
        Me.Schichtentabelle_Schichtbereich_4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Schichtentabelle_Schichtbereich_4.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.Schichtentabelle_Schichtbereich_4.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.Schichtentabelle_Schichtbereich_4.Size = New System.Drawing.Size(760, 104)
        Me.Schichtentabelle_Schichtbereich_4.StyleInfo = resources.GetString("Schichtentabelle_Schichtbereich_4.StyleInfo")
        Me.Schichtentabelle_Schichtbereich_4.TabIndex = 39
        Me.Schichtentabelle_Schichtbereich_4.TreeColor = System.Drawing.Color.DarkGray
        '
        'Grundtabelle_Schichtbereich_4
        '
        Me.Grundtabelle_Schichtbereich_4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grundtabelle_Schichtbereich_4.BackColorFixed = System.Drawing.Color.AliceBlue
        Me.Grundtabelle_Schichtbereich_4.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.Grundtabelle_Schichtbereich_4.Cols = 8
        Me.Grundtabelle_Schichtbereich_4.ColumnInfo = resources.GetString("Grundtabelle_Schichtbereich_4.ColumnInfo")
        Me.Grundtabelle_Schichtbereich_4.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.Grundtabelle_Schichtbereich_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Grundtabelle_Schichtbereich_4.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.Grundtabelle_Schichtbereich_4.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.Grundtabelle_Schichtbereich_4.Location = New System.Drawing.Point(9, 8)
        Me.Grundtabelle_Schichtbereich_4.Name = "Grundtabelle_Schichtbereich_4"
        Me.Grundtabelle_Schichtbereich_4.NodeClosedPicture = Nothing
        Me.Grundtabelle_Schichtbereich_4.NodeOpenPicture = Nothing
        Me.Grundtabelle_Schichtbereich_4.OutlineCol = -1
        Me.Grundtabelle_Schichtbereich_4.Rows = 9
        Me.Grundtabelle_Schichtbereich_4.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Grundtabelle_Schichtbereich_4.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.Grundtabelle_Schichtbereich_4.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.Grundtabelle_Schichtbereich_4.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.Grundtabelle_Schichtbereich_4.Size = New System.Drawing.Size(760, 157)
        Me.Grundtabelle_Schichtbereich_4.StyleInfo = resources.GetString("Grundtabelle_Schichtbereich_4.StyleInfo")
        Me.Grundtabelle_Schichtbereich_4.TabIndex = 33
        Me.Grundtabelle_Schichtbereich_4.TreeColor = System.Drawing.Color.DarkGray
        '
        'Panel4
        '
        Me.Panel4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Panel4.Controls.Add(Me.Button_Schichtbereich_4)
        Me.Panel4.Controls.Add(Me.TextBox_Prozent_4)
        Me.Panel4.Controls.Add(Me.Button_4_5)
        Me.Panel4.Controls.Add(Me.Button_4_6)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.Button_4_4)
        Me.Panel4.Controls.Add(Me.Label_Anteil_4)
        Me.Panel4.Controls.Add(Me.Button_4_1)
        Me.Panel4.Controls.Add(Me.Button_4_2)
        Me.Panel4.Controls.Add(Me.Button_4_8)
        Me.Panel4.Controls.Add(Me.Button_4_3)
        Me.Panel4.Controls.Add(Me.Button_4_7)
        Me.Panel4.Location = New System.Drawing.Point(774, 1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(161, 169)
        Me.Panel4.TabIndex = 40
        '
        'Button_Schichtbereich_4
        '
        Me.Button_Schichtbereich_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Schichtbereich_4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button_Schichtbereich_4.Image = My.Resources.Resources.copy_icon
        Me.Button_Schichtbereich_4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Schichtbereich_4.Location = New System.Drawing.Point(5, 79)
        Me.Button_Schichtbereich_4.Name = "Button_Schichtbereich_4"
        Me.Button_Schichtbereich_4.Size = New System.Drawing.Size(23, 22)
        Me.Button_Schichtbereich_4.TabIndex = 39
        Me.Button_Schichtbereich_4.UseVisualStyleBackColor = True
        '
        'TextBox_Prozent_4
        '
        Me.TextBox_Prozent_4.DecimalPlaces = 1
        Me.TextBox_Prozent_4.Location = New System.Drawing.Point(80, 4)
        Me.TextBox_Prozent_4.Name = "TextBox_Prozent_4"
        Me.TextBox_Prozent_4.Size = New System.Drawing.Size(55, 20)
        Me.TextBox_Prozent_4.TabIndex = 0
        Me.TextBox_Prozent_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_4_5
        '
        Me.Button_4_5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_4_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_4_5.Location = New System.Drawing.Point(34, 120)
        Me.Button_4_5.Name = "Button_4_5"
        Me.Button_4_5.Size = New System.Drawing.Size(124, 22)
        Me.Button_4_5.TabIndex = 5
        Me.Button_4_5.Text = "Bereich speichern"
        Me.Button_4_5.UseVisualStyleBackColor = True
        '
        'Button_4_6
        '
        Me.Button_4_6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_4_6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_4_6.Location = New System.Drawing.Point(34, 143)
        Me.Button_4_6.Name = "Button_4_6"
        Me.Button_4_6.Size = New System.Drawing.Size(124, 22)
        Me.Button_4_6.TabIndex = 6
        Me.Button_4_6.Text = "Bereich löschen"
        Me.Button_4_6.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(136, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(21, 13)
        Me.Label19.TabIndex = 38
        Me.Label19.Text = "[%]"
        '
        'Button_4_4
        '
        Me.Button_4_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_4_4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_4_4.Location = New System.Drawing.Point(34, 97)
        Me.Button_4_4.Name = "Button_4_4"
        Me.Button_4_4.Size = New System.Drawing.Size(124, 22)
        Me.Button_4_4.TabIndex = 4
        Me.Button_4_4.Text = "Bereich laden"
        Me.Button_4_4.UseVisualStyleBackColor = True
        '
        'Label_Anteil_4
        '
        Me.Label_Anteil_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Anteil_4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anteil_4.Location = New System.Drawing.Point(5, 8)
        Me.Label_Anteil_4.Name = "Label_Anteil_4"
        Me.Label_Anteil_4.Size = New System.Drawing.Size(69, 14)
        Me.Label_Anteil_4.TabIndex = 37
        Me.Label_Anteil_4.Text = "Anteil"
        Me.Label_Anteil_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Button_4_1
        '
        Me.Button_4_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_4_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_4_1.Location = New System.Drawing.Point(34, 28)
        Me.Button_4_1.Name = "Button_4_1"
        Me.Button_4_1.Size = New System.Drawing.Size(124, 22)
        Me.Button_4_1.TabIndex = 1
        Me.Button_4_1.Text = "Schicht einfügen"
        Me.Button_4_1.UseVisualStyleBackColor = True
        '
        'Button_4_2
        '
        Me.Button_4_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_4_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_4_2.Location = New System.Drawing.Point(34, 51)
        Me.Button_4_2.Name = "Button_4_2"
        Me.Button_4_2.Size = New System.Drawing.Size(124, 22)
        Me.Button_4_2.TabIndex = 2
        Me.Button_4_2.Text = "Schicht editieren"
        Me.Button_4_2.UseVisualStyleBackColor = True
        '
        'Button_4_8
        '
        Me.Button_4_8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_4_8.Image = My.Resources.Resources.btn_off_down
        Me.Button_4_8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_4_8.Location = New System.Drawing.Point(5, 51)
        Me.Button_4_8.Name = "Button_4_8"
        Me.Button_4_8.Size = New System.Drawing.Size(23, 22)
        Me.Button_4_8.TabIndex = 35
        Me.Button_4_8.UseVisualStyleBackColor = True
        '
        'Button_4_3
        '
        Me.Button_4_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_4_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_4_3.Location = New System.Drawing.Point(34, 74)
        Me.Button_4_3.Name = "Button_4_3"
        Me.Button_4_3.Size = New System.Drawing.Size(124, 22)
        Me.Button_4_3.TabIndex = 3
        Me.Button_4_3.Text = "Schicht löschen"
        Me.Button_4_3.UseVisualStyleBackColor = True
        '
        'Button_4_7
        '
        Me.Button_4_7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_4_7.Image = My.Resources.Resources.btn_off_up
        Me.Button_4_7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_4_7.Location = New System.Drawing.Point(5, 28)
        Me.Button_4_7.Name = "Button_4_7"
        Me.Button_4_7.Size = New System.Drawing.Size(23, 22)
        Me.Button_4_7.TabIndex = 34
        Me.Button_4_7.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.Text_RSE)
        Me.UltraTabPageControl7.Controls.Add(Me.Text_RSI)
        Me.UltraTabPageControl7.Controls.Add(Me.Text_UWert_Zuschlag)
        Me.UltraTabPageControl7.Controls.Add(Me.Text_UWert)
        Me.UltraTabPageControl7.Controls.Add(Me.Label_UWert_Zuschlag)
        Me.UltraTabPageControl7.Controls.Add(Me.Label17)
        Me.UltraTabPageControl7.Controls.Add(Me.Check_ohne_Glaserdiagram)
        Me.UltraTabPageControl7.Controls.Add(Me.Label_ohne_Glaserdiagram)
        Me.UltraTabPageControl7.Controls.Add(Me.Label6)
        Me.UltraTabPageControl7.Controls.Add(Me.Auswahl_Typ)
        Me.UltraTabPageControl7.Controls.Add(Me.Label7)
        Me.UltraTabPageControl7.Controls.Add(Me.Label4)
        Me.UltraTabPageControl7.Controls.Add(Me.Label_UWert)
        Me.UltraTabPageControl7.Controls.Add(Me.Label5)
        Me.UltraTabPageControl7.Controls.Add(Me.Label8)
        Me.UltraTabPageControl7.Controls.Add(Me.Label_Typ)
        Me.UltraTabPageControl7.Controls.Add(Me.Label2)
        Me.UltraTabPageControl7.Controls.Add(Me.Label3)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(1, 22)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(938, 172)
        '
        'Text_RSE
        '
        Me.Text_RSE.DecimalPlaces = 2
        Me.Text_RSE.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_RSE.Location = New System.Drawing.Point(226, 122)
        Me.Text_RSE.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_RSE.Name = "Text_RSE"
        Me.Text_RSE.Size = New System.Drawing.Size(91, 20)
        Me.Text_RSE.TabIndex = 4
        Me.Text_RSE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_RSI
        '
        Me.Text_RSI.DecimalPlaces = 2
        Me.Text_RSI.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_RSI.Location = New System.Drawing.Point(226, 96)
        Me.Text_RSI.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_RSI.Name = "Text_RSI"
        Me.Text_RSI.Size = New System.Drawing.Size(91, 20)
        Me.Text_RSI.TabIndex = 3
        Me.Text_RSI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_UWert_Zuschlag
        '
        Me.Text_UWert_Zuschlag.DecimalPlaces = 3
        Me.Text_UWert_Zuschlag.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_UWert_Zuschlag.Location = New System.Drawing.Point(226, 70)
        Me.Text_UWert_Zuschlag.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_UWert_Zuschlag.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.Text_UWert_Zuschlag.Name = "Text_UWert_Zuschlag"
        Me.Text_UWert_Zuschlag.Size = New System.Drawing.Size(91, 20)
        Me.Text_UWert_Zuschlag.TabIndex = 2
        Me.Text_UWert_Zuschlag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_UWert
        '
        Me.Text_UWert.DecimalPlaces = 3
        Me.Text_UWert.Enabled = False
        Me.Text_UWert.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_UWert.Location = New System.Drawing.Point(226, 44)
        Me.Text_UWert.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.Text_UWert.Name = "Text_UWert"
        Me.Text_UWert.Size = New System.Drawing.Size(91, 20)
        Me.Text_UWert.TabIndex = 1
        Me.Text_UWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_UWert_Zuschlag
        '
        Me.Label_UWert_Zuschlag.BackColor = System.Drawing.Color.Transparent
        Me.Label_UWert_Zuschlag.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_UWert_Zuschlag.Location = New System.Drawing.Point(10, 71)
        Me.Label_UWert_Zuschlag.Name = "Label_UWert_Zuschlag"
        Me.Label_UWert_Zuschlag.Size = New System.Drawing.Size(151, 16)
        Me.Label_UWert_Zuschlag.TabIndex = 121
        Me.Label_UWert_Zuschlag.Text = "U-Wert Zuschlag"
        Me.Label_UWert_Zuschlag.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(167, 73)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(53, 13)
        Me.Label17.TabIndex = 120
        Me.Label17.Text = "[W/(m²K)]"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_ohne_Glaserdiagram
        '
        Me.Check_ohne_Glaserdiagram.AutoSize = True
        Me.Check_ohne_Glaserdiagram.BackColor = System.Drawing.Color.Transparent
        Me.Check_ohne_Glaserdiagram.Location = New System.Drawing.Point(226, 150)
        Me.Check_ohne_Glaserdiagram.Name = "Check_ohne_Glaserdiagram"
        Me.Check_ohne_Glaserdiagram.Size = New System.Drawing.Size(15, 14)
        Me.Check_ohne_Glaserdiagram.TabIndex = 5
        Me.Check_ohne_Glaserdiagram.UseVisualStyleBackColor = False
        '
        'Label_ohne_Glaserdiagram
        '
        Me.Label_ohne_Glaserdiagram.BackColor = System.Drawing.Color.Transparent
        Me.Label_ohne_Glaserdiagram.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_ohne_Glaserdiagram.Location = New System.Drawing.Point(10, 148)
        Me.Label_ohne_Glaserdiagram.Name = "Label_ohne_Glaserdiagram"
        Me.Label_ohne_Glaserdiagram.Size = New System.Drawing.Size(151, 16)
        Me.Label_ohne_Glaserdiagram.TabIndex = 117
        Me.Label_ohne_Glaserdiagram.Text = "Ausdruck ohne Grafik"
        Me.Label_ohne_Glaserdiagram.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(20, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(18, 16)
        Me.Label6.TabIndex = 116
        Me.Label6.Text = "se"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Typ
        '
        Me.Auswahl_Typ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Typ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Typ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Typ.Location = New System.Drawing.Point(226, 17)
        Me.Auswahl_Typ.Name = "Auswahl_Typ"
        Me.Auswahl_Typ.Size = New System.Drawing.Size(332, 21)
        Me.Auswahl_Typ.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(20, 102)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(18, 16)
        Me.Label7.TabIndex = 115
        Me.Label7.Text = "si"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(167, 125)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 113
        Me.Label4.Text = "[m²K/W]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_UWert
        '
        Me.Label_UWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_UWert.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_UWert.Location = New System.Drawing.Point(10, 45)
        Me.Label_UWert.Name = "Label_UWert"
        Me.Label_UWert.Size = New System.Drawing.Size(151, 16)
        Me.Label_UWert.TabIndex = 106
        Me.Label_UWert.Text = "U-Wert"
        Me.Label_UWert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(10, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 16)
        Me.Label5.TabIndex = 114
        Me.Label5.Text = "R"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(167, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 105
        Me.Label8.Text = "[W/(m²K)]"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Typ
        '
        Me.Label_Typ.BackColor = System.Drawing.Color.Transparent
        Me.Label_Typ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Typ.Location = New System.Drawing.Point(10, 18)
        Me.Label_Typ.Name = "Label_Typ"
        Me.Label_Typ.Size = New System.Drawing.Size(151, 16)
        Me.Label_Typ.TabIndex = 108
        Me.Label_Typ.Text = "Bauteiltyp"
        Me.Label_Typ.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(167, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 110
        Me.Label2.Text = "[m²K/W]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(10, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 16)
        Me.Label3.TabIndex = 111
        Me.Label3.Text = "R"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.GridZuweisung)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(938, 172)
        '
        'GridZuweisung
        '
        Me.GridZuweisung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridZuweisung.BackColorFixed = System.Drawing.Color.AliceBlue
        Me.GridZuweisung.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.GridZuweisung.Cols = 4
        Me.GridZuweisung.ColumnInfo = resources.GetString("GridZuweisung.ColumnInfo")
        Me.GridZuweisung.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.GridZuweisung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GridZuweisung.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.GridZuweisung.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.GridZuweisung.Location = New System.Drawing.Point(3, 3)
        Me.GridZuweisung.Name = "GridZuweisung"
        Me.GridZuweisung.NodeClosedPicture = Nothing
        Me.GridZuweisung.NodeOpenPicture = Nothing
        Me.GridZuweisung.OutlineCol = -1
        Me.GridZuweisung.Rows = 1
        Me.GridZuweisung.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.GridZuweisung.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.GridZuweisung.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.GridZuweisung.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.GridZuweisung.Size = New System.Drawing.Size(930, 166)
        Me.GridZuweisung.StyleInfo = resources.GetString("GridZuweisung.StyleInfo")
        Me.GridZuweisung.TabIndex = 2
        Me.GridZuweisung.TreeColor = System.Drawing.Color.DarkGray
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.Button_Klimadaten_bearbeiten)
        Me.UltraTabPageControl9.Controls.Add(Me.Label13)
        Me.UltraTabPageControl9.Controls.Add(Me.Auswahl_Norm_4108_3)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(938, 172)
        '
        'Button_Klimadaten_bearbeiten
        '
        Me.Button_Klimadaten_bearbeiten.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Klimadaten_bearbeiten.Location = New System.Drawing.Point(226, 44)
        Me.Button_Klimadaten_bearbeiten.Name = "Button_Klimadaten_bearbeiten"
        Me.Button_Klimadaten_bearbeiten.Size = New System.Drawing.Size(235, 22)
        Me.Button_Klimadaten_bearbeiten.TabIndex = 154
        Me.Button_Klimadaten_bearbeiten.Text = "Klimadaten bearbeiten"
        Me.Button_Klimadaten_bearbeiten.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(10, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(151, 16)
        Me.Label13.TabIndex = 123
        Me.Label13.Text = "DIN-Norm"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Norm_4108_3
        '
        Me.Auswahl_Norm_4108_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Norm_4108_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Norm_4108_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Norm_4108_3.Location = New System.Drawing.Point(226, 17)
        Me.Auswahl_Norm_4108_3.Name = "Auswahl_Norm_4108_3"
        Me.Auswahl_Norm_4108_3.Size = New System.Drawing.Size(235, 21)
        Me.Auswahl_Norm_4108_3.TabIndex = 122
        '
        'Timer1
        '
        '
        'Label_Meldung
        '
        Me.Label_Meldung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Meldung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Meldung.ForeColor = System.Drawing.Color.Red
        Me.Label_Meldung.Location = New System.Drawing.Point(17, 42)
        Me.Label_Meldung.Name = "Label_Meldung"
        Me.Label_Meldung.Size = New System.Drawing.Size(703, 14)
        Me.Label_Meldung.TabIndex = 140
        Me.Label_Meldung.Text = "-"
        '
        'Label_Meldung_UWert
        '
        Me.Label_Meldung_UWert.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Meldung_UWert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Meldung_UWert.ForeColor = System.Drawing.Color.Black
        Me.Label_Meldung_UWert.Location = New System.Drawing.Point(726, 42)
        Me.Label_Meldung_UWert.Name = "Label_Meldung_UWert"
        Me.Label_Meldung_UWert.Size = New System.Drawing.Size(226, 14)
        Me.Label_Meldung_UWert.TabIndex = 141
        Me.Label_Meldung_UWert.Text = "-"
        Me.Label_Meldung_UWert.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(842, 10)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 2
        Me.Button_OK.Text = "Speichern"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(726, 10)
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
        Me.CheckAktiv.Location = New System.Drawing.Point(660, 15)
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.Size = New System.Drawing.Size(50, 17)
        Me.CheckAktiv.TabIndex = 130
        Me.CheckAktiv.Text = "Aktiv"
        Me.CheckAktiv.UseVisualStyleBackColor = True
        Me.CheckAktiv.Visible = False
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.AutoSize = True
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(17, 20)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.TabIndex = 134
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        '
        'Text_Bezeichnung
        '
        Me.Text_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Bezeichnung.Location = New System.Drawing.Point(110, 17)
        Me.Text_Bezeichnung.Name = "Text_Bezeichnung"
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(610, 20)
        Me.Text_Bezeichnung.TabIndex = 0
        '
        'Frame_Materialdatenbank
        '
        Me.Frame_Materialdatenbank.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Materialdatenbank.Controls.Add(Me.Panel_Schichtauswahl_Luftschicht)
        Me.Frame_Materialdatenbank.Controls.Add(Me.Panel_Schichtauswahl_Material)
        Me.Frame_Materialdatenbank.Controls.Add(Me.TabMaterialdatenbank)
        Me.Frame_Materialdatenbank.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Materialdatenbank.Location = New System.Drawing.Point(12, 61)
        Me.Frame_Materialdatenbank.Name = "Frame_Materialdatenbank"
        Me.Frame_Materialdatenbank.Size = New System.Drawing.Size(940, 272)
        Me.Frame_Materialdatenbank.TabIndex = 4
        Me.Frame_Materialdatenbank.Text = "Materialdatenbank"
        Me.Frame_Materialdatenbank.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        Me.Frame_Materialdatenbank.Visible = False
        '
        'Panel_Schichtauswahl_Luftschicht
        '
        Me.Panel_Schichtauswahl_Luftschicht.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Schichtauswahl_Luftschicht.Controls.Add(Me.Button_Luftschicht_einfuegen_Abbrechen)
        Me.Panel_Schichtauswahl_Luftschicht.Controls.Add(Me.Auswahl_Luftschicht_Luftstrom)
        Me.Panel_Schichtauswahl_Luftschicht.Controls.Add(Me.Auswahl_Luftschicht_Typ)
        Me.Panel_Schichtauswahl_Luftschicht.Controls.Add(Me.Label_Luftschichtauswahl_Waermestrom)
        Me.Panel_Schichtauswahl_Luftschicht.Controls.Add(Me.Label_Luftschichtauswahl_Typ)
        Me.Panel_Schichtauswahl_Luftschicht.Controls.Add(Me.TextBox_Luftschichtauswahl_Dicke)
        Me.Panel_Schichtauswahl_Luftschicht.Controls.Add(Me.Label_Luftschichtauswahl_Dicke)
        Me.Panel_Schichtauswahl_Luftschicht.Controls.Add(Me.TextBox_Luftschichtauswahl_Bezeichnung)
        Me.Panel_Schichtauswahl_Luftschicht.Controls.Add(Me.Label_Luftschichtauswahl_Bezeichnung)
        Me.Panel_Schichtauswahl_Luftschicht.Controls.Add(Me.Button_Luftschicht_einfuegen)
        Me.Panel_Schichtauswahl_Luftschicht.Location = New System.Drawing.Point(6, 194)
        Me.Panel_Schichtauswahl_Luftschicht.Name = "Panel_Schichtauswahl_Luftschicht"
        Me.Panel_Schichtauswahl_Luftschicht.Size = New System.Drawing.Size(928, 68)
        Me.Panel_Schichtauswahl_Luftschicht.TabIndex = 2
        Me.Panel_Schichtauswahl_Luftschicht.Visible = False
        '
        'Button_Luftschicht_einfuegen_Abbrechen
        '
        Me.Button_Luftschicht_einfuegen_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Luftschicht_einfuegen_Abbrechen.Location = New System.Drawing.Point(613, 42)
        Me.Button_Luftschicht_einfuegen_Abbrechen.Name = "Button_Luftschicht_einfuegen_Abbrechen"
        Me.Button_Luftschicht_einfuegen_Abbrechen.Size = New System.Drawing.Size(151, 22)
        Me.Button_Luftschicht_einfuegen_Abbrechen.TabIndex = 4
        Me.Button_Luftschicht_einfuegen_Abbrechen.Text = "Abbrechen"
        Me.Button_Luftschicht_einfuegen_Abbrechen.UseVisualStyleBackColor = True
        '
        'Auswahl_Luftschicht_Luftstrom
        '
        Me.Auswahl_Luftschicht_Luftstrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Luftschicht_Luftstrom.FormattingEnabled = True
        Me.Auswahl_Luftschicht_Luftstrom.Location = New System.Drawing.Point(770, 21)
        Me.Auswahl_Luftschicht_Luftstrom.Name = "Auswahl_Luftschicht_Luftstrom"
        Me.Auswahl_Luftschicht_Luftstrom.Size = New System.Drawing.Size(147, 21)
        Me.Auswahl_Luftschicht_Luftstrom.TabIndex = 3
        '
        'Auswahl_Luftschicht_Typ
        '
        Me.Auswahl_Luftschicht_Typ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Luftschicht_Typ.FormattingEnabled = True
        Me.Auswahl_Luftschicht_Typ.Location = New System.Drawing.Point(542, 21)
        Me.Auswahl_Luftschicht_Typ.Name = "Auswahl_Luftschicht_Typ"
        Me.Auswahl_Luftschicht_Typ.Size = New System.Drawing.Size(147, 21)
        Me.Auswahl_Luftschicht_Typ.TabIndex = 1
        '
        'Label_Luftschichtauswahl_Waermestrom
        '
        Me.Label_Luftschichtauswahl_Waermestrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Luftschichtauswahl_Waermestrom.Location = New System.Drawing.Point(767, 5)
        Me.Label_Luftschichtauswahl_Waermestrom.Name = "Label_Luftschichtauswahl_Waermestrom"
        Me.Label_Luftschichtauswahl_Waermestrom.Size = New System.Drawing.Size(148, 13)
        Me.Label_Luftschichtauswahl_Waermestrom.TabIndex = 30
        Me.Label_Luftschichtauswahl_Waermestrom.Text = "Wärmestrom"
        Me.Label_Luftschichtauswahl_Waermestrom.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Luftschichtauswahl_Typ
        '
        Me.Label_Luftschichtauswahl_Typ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Luftschichtauswahl_Typ.Location = New System.Drawing.Point(542, 5)
        Me.Label_Luftschichtauswahl_Typ.Name = "Label_Luftschichtauswahl_Typ"
        Me.Label_Luftschichtauswahl_Typ.Size = New System.Drawing.Size(148, 13)
        Me.Label_Luftschichtauswahl_Typ.TabIndex = 29
        Me.Label_Luftschichtauswahl_Typ.Text = "Typ"
        Me.Label_Luftschichtauswahl_Typ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox_Luftschichtauswahl_Dicke
        '
        Me.TextBox_Luftschichtauswahl_Dicke.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Luftschichtauswahl_Dicke.Location = New System.Drawing.Point(694, 21)
        Me.TextBox_Luftschichtauswahl_Dicke.Name = "TextBox_Luftschichtauswahl_Dicke"
        Me.TextBox_Luftschichtauswahl_Dicke.Size = New System.Drawing.Size(72, 20)
        Me.TextBox_Luftschichtauswahl_Dicke.TabIndex = 2
        Me.TextBox_Luftschichtauswahl_Dicke.Text = "0,00"
        Me.TextBox_Luftschichtauswahl_Dicke.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Luftschichtauswahl_Dicke
        '
        Me.Label_Luftschichtauswahl_Dicke.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Luftschichtauswahl_Dicke.Location = New System.Drawing.Point(694, 5)
        Me.Label_Luftschichtauswahl_Dicke.Name = "Label_Luftschichtauswahl_Dicke"
        Me.Label_Luftschichtauswahl_Dicke.Size = New System.Drawing.Size(72, 13)
        Me.Label_Luftschichtauswahl_Dicke.TabIndex = 28
        Me.Label_Luftschichtauswahl_Dicke.Text = "Dicke"
        Me.Label_Luftschichtauswahl_Dicke.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox_Luftschichtauswahl_Bezeichnung
        '
        Me.TextBox_Luftschichtauswahl_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Luftschichtauswahl_Bezeichnung.Location = New System.Drawing.Point(5, 21)
        Me.TextBox_Luftschichtauswahl_Bezeichnung.Name = "TextBox_Luftschichtauswahl_Bezeichnung"
        Me.TextBox_Luftschichtauswahl_Bezeichnung.Size = New System.Drawing.Size(531, 20)
        Me.TextBox_Luftschichtauswahl_Bezeichnung.TabIndex = 0
        '
        'Label_Luftschichtauswahl_Bezeichnung
        '
        Me.Label_Luftschichtauswahl_Bezeichnung.Location = New System.Drawing.Point(5, 5)
        Me.Label_Luftschichtauswahl_Bezeichnung.Name = "Label_Luftschichtauswahl_Bezeichnung"
        Me.Label_Luftschichtauswahl_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Luftschichtauswahl_Bezeichnung.TabIndex = 25
        Me.Label_Luftschichtauswahl_Bezeichnung.Text = "Bezeichnung"
        '
        'Button_Luftschicht_einfuegen
        '
        Me.Button_Luftschicht_einfuegen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Luftschicht_einfuegen.Location = New System.Drawing.Point(770, 42)
        Me.Button_Luftschicht_einfuegen.Name = "Button_Luftschicht_einfuegen"
        Me.Button_Luftschicht_einfuegen.Size = New System.Drawing.Size(151, 22)
        Me.Button_Luftschicht_einfuegen.TabIndex = 5
        Me.Button_Luftschicht_einfuegen.Text = "Schicht einfügen"
        Me.Button_Luftschicht_einfuegen.UseVisualStyleBackColor = True
        '
        'Panel_Schichtauswahl_Material
        '
        Me.Panel_Schichtauswahl_Material.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Schichtauswahl_Material.Controls.Add(Me.Button_Schicht_einfuegen_Abbrechen)
        Me.Panel_Schichtauswahl_Material.Controls.Add(Me.TextBox_Schichtauswahl_Schraffur)
        Me.Panel_Schichtauswahl_Material.Controls.Add(Me.Label21)
        Me.Panel_Schichtauswahl_Material.Controls.Add(Me.TextBox_Schichtauswahl_MueMax)
        Me.Panel_Schichtauswahl_Material.Controls.Add(Me.TextBox_Schichtauswahl_MueMin)
        Me.Panel_Schichtauswahl_Material.Controls.Add(Me.Label_Schichtauswahl_Diffussionswiderstand)
        Me.Panel_Schichtauswahl_Material.Controls.Add(Me.Label_Schichtauswahl_C)
        Me.Panel_Schichtauswahl_Material.Controls.Add(Me.TextBox_Schichtauswahl_C)
        Me.Panel_Schichtauswahl_Material.Controls.Add(Me.TextBox_Schichtauswahl_Dicke)
        Me.Panel_Schichtauswahl_Material.Controls.Add(Me.Label_Schichtauswahl_Dicke)
        Me.Panel_Schichtauswahl_Material.Controls.Add(Me.TextBox_Schichtauswahl_Bezeichnung)
        Me.Panel_Schichtauswahl_Material.Controls.Add(Me.Label_Schichtauswahl_Bezeichnung)
        Me.Panel_Schichtauswahl_Material.Controls.Add(Me.Label_Schichtauswahl_Dichte)
        Me.Panel_Schichtauswahl_Material.Controls.Add(Me.TextBox_Schichtauswahl_Dichte)
        Me.Panel_Schichtauswahl_Material.Controls.Add(Me.Label_Schichtauswahl_Lambda)
        Me.Panel_Schichtauswahl_Material.Controls.Add(Me.TextBox_Schichtauswahl_Lambda)
        Me.Panel_Schichtauswahl_Material.Controls.Add(Me.Button_Schicht_einfuegen)
        Me.Panel_Schichtauswahl_Material.Location = New System.Drawing.Point(6, 194)
        Me.Panel_Schichtauswahl_Material.Name = "Panel_Schichtauswahl_Material"
        Me.Panel_Schichtauswahl_Material.Size = New System.Drawing.Size(928, 68)
        Me.Panel_Schichtauswahl_Material.TabIndex = 1
        '
        'Button_Schicht_einfuegen_Abbrechen
        '
        Me.Button_Schicht_einfuegen_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Schicht_einfuegen_Abbrechen.Location = New System.Drawing.Point(656, 43)
        Me.Button_Schicht_einfuegen_Abbrechen.Name = "Button_Schicht_einfuegen_Abbrechen"
        Me.Button_Schicht_einfuegen_Abbrechen.Size = New System.Drawing.Size(130, 22)
        Me.Button_Schicht_einfuegen_Abbrechen.TabIndex = 7
        Me.Button_Schicht_einfuegen_Abbrechen.Text = "Abbrechen"
        Me.Button_Schicht_einfuegen_Abbrechen.UseVisualStyleBackColor = True
        '
        'TextBox_Schichtauswahl_Schraffur
        '
        Me.TextBox_Schichtauswahl_Schraffur.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Schichtauswahl_Schraffur.Location = New System.Drawing.Point(564, 43)
        Me.TextBox_Schichtauswahl_Schraffur.Name = "TextBox_Schichtauswahl_Schraffur"
        Me.TextBox_Schichtauswahl_Schraffur.Size = New System.Drawing.Size(72, 20)
        Me.TextBox_Schichtauswahl_Schraffur.TabIndex = 27
        Me.TextBox_Schichtauswahl_Schraffur.Text = "0,00"
        Me.TextBox_Schichtauswahl_Schraffur.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox_Schichtauswahl_Schraffur.Visible = False
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(851, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(12, 13)
        Me.Label21.TabIndex = 26
        Me.Label21.Text = "/"
        '
        'TextBox_Schichtauswahl_MueMax
        '
        Me.TextBox_Schichtauswahl_MueMax.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Schichtauswahl_MueMax.Location = New System.Drawing.Point(867, 21)
        Me.TextBox_Schichtauswahl_MueMax.Name = "TextBox_Schichtauswahl_MueMax"
        Me.TextBox_Schichtauswahl_MueMax.Size = New System.Drawing.Size(55, 20)
        Me.TextBox_Schichtauswahl_MueMax.TabIndex = 6
        Me.TextBox_Schichtauswahl_MueMax.Text = "0,00"
        Me.TextBox_Schichtauswahl_MueMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_Schichtauswahl_MueMin
        '
        Me.TextBox_Schichtauswahl_MueMin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Schichtauswahl_MueMin.Location = New System.Drawing.Point(792, 21)
        Me.TextBox_Schichtauswahl_MueMin.Name = "TextBox_Schichtauswahl_MueMin"
        Me.TextBox_Schichtauswahl_MueMin.Size = New System.Drawing.Size(55, 20)
        Me.TextBox_Schichtauswahl_MueMin.TabIndex = 5
        Me.TextBox_Schichtauswahl_MueMin.Text = "0,00"
        Me.TextBox_Schichtauswahl_MueMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Schichtauswahl_Diffussionswiderstand
        '
        Me.Label_Schichtauswahl_Diffussionswiderstand.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Schichtauswahl_Diffussionswiderstand.Location = New System.Drawing.Point(792, 5)
        Me.Label_Schichtauswahl_Diffussionswiderstand.Name = "Label_Schichtauswahl_Diffussionswiderstand"
        Me.Label_Schichtauswahl_Diffussionswiderstand.Size = New System.Drawing.Size(130, 13)
        Me.Label_Schichtauswahl_Diffussionswiderstand.TabIndex = 25
        Me.Label_Schichtauswahl_Diffussionswiderstand.Text = "Diffussionswiderstand"
        Me.Label_Schichtauswahl_Diffussionswiderstand.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Schichtauswahl_C
        '
        Me.Label_Schichtauswahl_C.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Schichtauswahl_C.Location = New System.Drawing.Point(640, 5)
        Me.Label_Schichtauswahl_C.Name = "Label_Schichtauswahl_C"
        Me.Label_Schichtauswahl_C.Size = New System.Drawing.Size(72, 13)
        Me.Label_Schichtauswahl_C.TabIndex = 0
        Me.Label_Schichtauswahl_C.Text = "C"
        Me.Label_Schichtauswahl_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox_Schichtauswahl_C
        '
        Me.TextBox_Schichtauswahl_C.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Schichtauswahl_C.Location = New System.Drawing.Point(640, 21)
        Me.TextBox_Schichtauswahl_C.Name = "TextBox_Schichtauswahl_C"
        Me.TextBox_Schichtauswahl_C.Size = New System.Drawing.Size(72, 20)
        Me.TextBox_Schichtauswahl_C.TabIndex = 3
        Me.TextBox_Schichtauswahl_C.Text = "0,00"
        Me.TextBox_Schichtauswahl_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_Schichtauswahl_Dicke
        '
        Me.TextBox_Schichtauswahl_Dicke.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Schichtauswahl_Dicke.ContextMenuStrip = Me.ContextMenuStrip2
        Me.TextBox_Schichtauswahl_Dicke.Location = New System.Drawing.Point(716, 21)
        Me.TextBox_Schichtauswahl_Dicke.Name = "TextBox_Schichtauswahl_Dicke"
        Me.TextBox_Schichtauswahl_Dicke.Size = New System.Drawing.Size(72, 20)
        Me.TextBox_Schichtauswahl_Dicke.TabIndex = 4
        Me.TextBox_Schichtauswahl_Dicke.Text = "0,00"
        Me.TextBox_Schichtauswahl_Dicke.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Dicke_00, Me.Menu_Dicke_01, Me.Menu_Dicke_02, Me.Menu_Dicke_03, Me.Menu_Dicke_04, Me.Menu_Dicke_05, Me.Menu_Dicke_06, Me.Menu_Dicke_18, Me.Menu_Dicke_07, Me.Menu_Dicke_19, Me.Menu_Dicke_08, Me.Menu_Dicke_20, Me.Menu_Dicke_09, Me.Menu_Dicke_21, Me.Menu_Dicke_10, Me.Menu_Dicke_22, Me.Menu_Dicke_11, Me.Menu_Dicke_23, Me.Menu_Dicke_12, Me.Menu_Dicke_13, Me.Menu_Dicke_14, Me.Menu_Dicke_15, Me.Menu_Dicke_16, Me.Menu_Dicke_17})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(122, 532)
        '
        'Menu_Dicke_00
        '
        Me.Menu_Dicke_00.BackColor = System.Drawing.Color.DodgerBlue
        Me.Menu_Dicke_00.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Menu_Dicke_00.ForeColor = System.Drawing.Color.White
        Me.Menu_Dicke_00.Name = "Menu_Dicke_00"
        Me.Menu_Dicke_00.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_00.Text = "Manuell"
        '
        'Menu_Dicke_01
        '
        Me.Menu_Dicke_01.Name = "Menu_Dicke_01"
        Me.Menu_Dicke_01.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_01.Tag = "0,01"
        Me.Menu_Dicke_01.Text = "0,01 m"
        '
        'Menu_Dicke_02
        '
        Me.Menu_Dicke_02.Name = "Menu_Dicke_02"
        Me.Menu_Dicke_02.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_02.Tag = "0,0125"
        Me.Menu_Dicke_02.Text = "0,0125 m"
        '
        'Menu_Dicke_03
        '
        Me.Menu_Dicke_03.Name = "Menu_Dicke_03"
        Me.Menu_Dicke_03.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_03.Tag = "0,015"
        Me.Menu_Dicke_03.Text = "0,015 m"
        '
        'Menu_Dicke_04
        '
        Me.Menu_Dicke_04.Name = "Menu_Dicke_04"
        Me.Menu_Dicke_04.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_04.Tag = "0,02"
        Me.Menu_Dicke_04.Text = "0,02 m"
        '
        'Menu_Dicke_05
        '
        Me.Menu_Dicke_05.Name = "Menu_Dicke_05"
        Me.Menu_Dicke_05.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_05.Tag = "0,025"
        Me.Menu_Dicke_05.Text = "0,025 m"
        '
        'Menu_Dicke_06
        '
        Me.Menu_Dicke_06.Name = "Menu_Dicke_06"
        Me.Menu_Dicke_06.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_06.Tag = "0,05"
        Me.Menu_Dicke_06.Text = "0,05 m"
        '
        'Menu_Dicke_18
        '
        Me.Menu_Dicke_18.Name = "Menu_Dicke_18"
        Me.Menu_Dicke_18.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_18.Tag = "0,06"
        Me.Menu_Dicke_18.Text = "0,06 m"
        '
        'Menu_Dicke_07
        '
        Me.Menu_Dicke_07.Name = "Menu_Dicke_07"
        Me.Menu_Dicke_07.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_07.Tag = "0,075"
        Me.Menu_Dicke_07.Text = "0,075 m"
        '
        'Menu_Dicke_19
        '
        Me.Menu_Dicke_19.Name = "Menu_Dicke_19"
        Me.Menu_Dicke_19.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_19.Tag = "0,08"
        Me.Menu_Dicke_19.Text = "0,08 m"
        '
        'Menu_Dicke_08
        '
        Me.Menu_Dicke_08.Name = "Menu_Dicke_08"
        Me.Menu_Dicke_08.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_08.Tag = "0,1"
        Me.Menu_Dicke_08.Text = "0,10 m"
        '
        'Menu_Dicke_20
        '
        Me.Menu_Dicke_20.Name = "Menu_Dicke_20"
        Me.Menu_Dicke_20.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_20.Tag = "0,12"
        Me.Menu_Dicke_20.Text = "0,12 m"
        '
        'Menu_Dicke_09
        '
        Me.Menu_Dicke_09.Name = "Menu_Dicke_09"
        Me.Menu_Dicke_09.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_09.Tag = "0,125"
        Me.Menu_Dicke_09.Text = "0,125 m"
        '
        'Menu_Dicke_21
        '
        Me.Menu_Dicke_21.Name = "Menu_Dicke_21"
        Me.Menu_Dicke_21.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_21.Tag = "0,14"
        Me.Menu_Dicke_21.Text = "0,14 m"
        '
        'Menu_Dicke_10
        '
        Me.Menu_Dicke_10.Name = "Menu_Dicke_10"
        Me.Menu_Dicke_10.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_10.Tag = "0,15"
        Me.Menu_Dicke_10.Text = "0,15 m"
        '
        'Menu_Dicke_22
        '
        Me.Menu_Dicke_22.Name = "Menu_Dicke_22"
        Me.Menu_Dicke_22.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_22.Tag = "0,16"
        Me.Menu_Dicke_22.Text = "0,16 m"
        '
        'Menu_Dicke_11
        '
        Me.Menu_Dicke_11.Name = "Menu_Dicke_11"
        Me.Menu_Dicke_11.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_11.Tag = "0,175"
        Me.Menu_Dicke_11.Text = "0,175 m"
        '
        'Menu_Dicke_23
        '
        Me.Menu_Dicke_23.Name = "Menu_Dicke_23"
        Me.Menu_Dicke_23.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_23.Tag = "0,18"
        Me.Menu_Dicke_23.Text = "0,18 m"
        '
        'Menu_Dicke_12
        '
        Me.Menu_Dicke_12.Name = "Menu_Dicke_12"
        Me.Menu_Dicke_12.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_12.Tag = "0,20"
        Me.Menu_Dicke_12.Text = "0,20 m"
        '
        'Menu_Dicke_13
        '
        Me.Menu_Dicke_13.Name = "Menu_Dicke_13"
        Me.Menu_Dicke_13.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_13.Tag = "0,24"
        Me.Menu_Dicke_13.Text = "0,24 m"
        '
        'Menu_Dicke_14
        '
        Me.Menu_Dicke_14.Name = "Menu_Dicke_14"
        Me.Menu_Dicke_14.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_14.Tag = "0,25"
        Me.Menu_Dicke_14.Text = "0,25 m"
        '
        'Menu_Dicke_15
        '
        Me.Menu_Dicke_15.Name = "Menu_Dicke_15"
        Me.Menu_Dicke_15.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_15.Tag = "0,30"
        Me.Menu_Dicke_15.Text = "0,30 m"
        '
        'Menu_Dicke_16
        '
        Me.Menu_Dicke_16.Name = "Menu_Dicke_16"
        Me.Menu_Dicke_16.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_16.Tag = "0,35"
        Me.Menu_Dicke_16.Text = "0,35 m"
        '
        'Menu_Dicke_17
        '
        Me.Menu_Dicke_17.Name = "Menu_Dicke_17"
        Me.Menu_Dicke_17.Size = New System.Drawing.Size(121, 22)
        Me.Menu_Dicke_17.Tag = "0,365"
        Me.Menu_Dicke_17.Text = "0,365 m"
        '
        'Label_Schichtauswahl_Dicke
        '
        Me.Label_Schichtauswahl_Dicke.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Schichtauswahl_Dicke.Location = New System.Drawing.Point(716, 5)
        Me.Label_Schichtauswahl_Dicke.Name = "Label_Schichtauswahl_Dicke"
        Me.Label_Schichtauswahl_Dicke.Size = New System.Drawing.Size(72, 13)
        Me.Label_Schichtauswahl_Dicke.TabIndex = 24
        Me.Label_Schichtauswahl_Dicke.Text = "Dicke"
        Me.Label_Schichtauswahl_Dicke.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox_Schichtauswahl_Bezeichnung
        '
        Me.TextBox_Schichtauswahl_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Schichtauswahl_Bezeichnung.Location = New System.Drawing.Point(4, 21)
        Me.TextBox_Schichtauswahl_Bezeichnung.Name = "TextBox_Schichtauswahl_Bezeichnung"
        Me.TextBox_Schichtauswahl_Bezeichnung.Size = New System.Drawing.Size(478, 20)
        Me.TextBox_Schichtauswahl_Bezeichnung.TabIndex = 0
        '
        'Label_Schichtauswahl_Bezeichnung
        '
        Me.Label_Schichtauswahl_Bezeichnung.Location = New System.Drawing.Point(4, 5)
        Me.Label_Schichtauswahl_Bezeichnung.Name = "Label_Schichtauswahl_Bezeichnung"
        Me.Label_Schichtauswahl_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Schichtauswahl_Bezeichnung.TabIndex = 6
        Me.Label_Schichtauswahl_Bezeichnung.Text = "Bezeichnung"
        '
        'Label_Schichtauswahl_Dichte
        '
        Me.Label_Schichtauswahl_Dichte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Schichtauswahl_Dichte.Location = New System.Drawing.Point(488, 5)
        Me.Label_Schichtauswahl_Dichte.Name = "Label_Schichtauswahl_Dichte"
        Me.Label_Schichtauswahl_Dichte.Size = New System.Drawing.Size(72, 13)
        Me.Label_Schichtauswahl_Dichte.TabIndex = 10
        Me.Label_Schichtauswahl_Dichte.Text = "Dichte"
        Me.Label_Schichtauswahl_Dichte.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox_Schichtauswahl_Dichte
        '
        Me.TextBox_Schichtauswahl_Dichte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Schichtauswahl_Dichte.Location = New System.Drawing.Point(488, 21)
        Me.TextBox_Schichtauswahl_Dichte.Name = "TextBox_Schichtauswahl_Dichte"
        Me.TextBox_Schichtauswahl_Dichte.Size = New System.Drawing.Size(72, 20)
        Me.TextBox_Schichtauswahl_Dichte.TabIndex = 1
        Me.TextBox_Schichtauswahl_Dichte.Text = "0,00"
        Me.TextBox_Schichtauswahl_Dichte.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Schichtauswahl_Lambda
        '
        Me.Label_Schichtauswahl_Lambda.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Schichtauswahl_Lambda.Location = New System.Drawing.Point(564, 5)
        Me.Label_Schichtauswahl_Lambda.Name = "Label_Schichtauswahl_Lambda"
        Me.Label_Schichtauswahl_Lambda.Size = New System.Drawing.Size(72, 13)
        Me.Label_Schichtauswahl_Lambda.TabIndex = 11
        Me.Label_Schichtauswahl_Lambda.Text = "Lambda"
        Me.Label_Schichtauswahl_Lambda.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox_Schichtauswahl_Lambda
        '
        Me.TextBox_Schichtauswahl_Lambda.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Schichtauswahl_Lambda.Location = New System.Drawing.Point(564, 21)
        Me.TextBox_Schichtauswahl_Lambda.Name = "TextBox_Schichtauswahl_Lambda"
        Me.TextBox_Schichtauswahl_Lambda.Size = New System.Drawing.Size(72, 20)
        Me.TextBox_Schichtauswahl_Lambda.TabIndex = 2
        Me.TextBox_Schichtauswahl_Lambda.Text = "0,00"
        Me.TextBox_Schichtauswahl_Lambda.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_Schicht_einfuegen
        '
        Me.Button_Schicht_einfuegen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Schicht_einfuegen.Location = New System.Drawing.Point(792, 43)
        Me.Button_Schicht_einfuegen.Name = "Button_Schicht_einfuegen"
        Me.Button_Schicht_einfuegen.Size = New System.Drawing.Size(130, 22)
        Me.Button_Schicht_einfuegen.TabIndex = 8
        Me.Button_Schicht_einfuegen.Text = "Schicht einfügen"
        Me.Button_Schicht_einfuegen.UseVisualStyleBackColor = True
        '
        'TabMaterialdatenbank
        '
        Me.TabMaterialdatenbank.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabMaterialdatenbank.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabMaterialdatenbank.Controls.Add(Me.UltraTabPageControl1)
        Me.TabMaterialdatenbank.Controls.Add(Me.UltraTabPageControl3)
        Me.TabMaterialdatenbank.Location = New System.Drawing.Point(6, 24)
        Me.TabMaterialdatenbank.Name = "TabMaterialdatenbank"
        Me.TabMaterialdatenbank.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabMaterialdatenbank.Size = New System.Drawing.Size(928, 164)
        Me.TabMaterialdatenbank.TabIndex = 2
        Me.TabMaterialdatenbank.TabPageMargins.Bottom = 10
        Me.TabMaterialdatenbank.TabPageMargins.Left = 10
        Me.TabMaterialdatenbank.TabPageMargins.Right = 10
        Me.TabMaterialdatenbank.TabPageMargins.Top = 10
        UltraTab1.Key = "DIN"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "DIN"
        UltraTab2.Key = "Hersteller"
        UltraTab2.TabPage = Me.UltraTabPageControl3
        UltraTab2.Text = "Herstellerwerte"
        Me.TabMaterialdatenbank.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.TabMaterialdatenbank.TabStop = False
        Me.TabMaterialdatenbank.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(906, 121)
        '
        'TabSchichtbereiche
        '
        Me.TabSchichtbereiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabSchichtbereiche.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.TabSchichtbereiche.Controls.Add(Me.UltraTabPageControl2)
        Me.TabSchichtbereiche.Controls.Add(Me.UltraTabPageControl4)
        Me.TabSchichtbereiche.Controls.Add(Me.UltraTabPageControl5)
        Me.TabSchichtbereiche.Controls.Add(Me.UltraTabPageControl6)
        Me.TabSchichtbereiche.Controls.Add(Me.UltraTabPageControl7)
        Me.TabSchichtbereiche.Controls.Add(Me.UltraTabPageControl8)
        Me.TabSchichtbereiche.Controls.Add(Me.UltraTabPageControl9)
        Me.TabSchichtbereiche.Location = New System.Drawing.Point(12, 339)
        Me.TabSchichtbereiche.Name = "TabSchichtbereiche"
        Me.TabSchichtbereiche.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.TabSchichtbereiche.Size = New System.Drawing.Size(940, 195)
        Me.TabSchichtbereiche.TabIndex = 3
        Me.TabSchichtbereiche.TabPageMargins.Bottom = 0
        Me.TabSchichtbereiche.TabPageMargins.Left = 0
        Me.TabSchichtbereiche.TabPageMargins.Right = 0
        Me.TabSchichtbereiche.TabPageMargins.Top = 0
        UltraTab3.TabPage = Me.UltraTabPageControl2
        UltraTab3.Text = "Schichtbereich 1"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Schichtbereich 2"
        UltraTab5.TabPage = Me.UltraTabPageControl5
        UltraTab5.Text = "Schichtbereich 3"
        UltraTab6.TabPage = Me.UltraTabPageControl6
        UltraTab6.Text = "Schichtbereich 4"
        UltraTab7.TabPage = Me.UltraTabPageControl7
        UltraTab7.Text = "Grundeinstellung"
        UltraTab8.TabPage = Me.UltraTabPageControl8
        UltraTab8.Text = "Zuweisung"
        UltraTab9.TabPage = Me.UltraTabPageControl9
        UltraTab9.Text = "DIN 4108-3"
        Me.TabSchichtbereiche.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab7, UltraTab8, UltraTab9})
        Me.TabSchichtbereiche.TabStop = False
        Me.TabSchichtbereiche.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(938, 172)
        '
        'Box_Schicht_editieren
        '
        Me.Box_Schicht_editieren.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Box_Schicht_editieren.Controls.Add(Me.TextBox_Schicht_MueMax)
        Me.Box_Schicht_editieren.Controls.Add(Me.TextBox_Schicht_MueMin)
        Me.Box_Schicht_editieren.Controls.Add(Me.TextBox_Schicht_Dicke)
        Me.Box_Schicht_editieren.Controls.Add(Me.TextBox_Schicht_C)
        Me.Box_Schicht_editieren.Controls.Add(Me.TextBox_Schicht_Lambda)
        Me.Box_Schicht_editieren.Controls.Add(Me.TextBox_Schicht_Dichte)
        Me.Box_Schicht_editieren.Controls.Add(Me.Button_Schicht_Abbrechen)
        Me.Box_Schicht_editieren.Controls.Add(Me.TextBox_Schicht_Bezeichnung)
        Me.Box_Schicht_editieren.Controls.Add(Me.Label_Schicht_Dicke)
        Me.Box_Schicht_editieren.Controls.Add(Me.Label_Schicht_Schraffur)
        Me.Box_Schicht_editieren.Controls.Add(Me.Label12)
        Me.Box_Schicht_editieren.Controls.Add(Me.Label_Schicht_Bezeichnung)
        Me.Box_Schicht_editieren.Controls.Add(Me.Combo_Schicht_Schraffur)
        Me.Box_Schicht_editieren.Controls.Add(Me.Label14)
        Me.Box_Schicht_editieren.Controls.Add(Me.Label_Schicht_Dichte)
        Me.Box_Schicht_editieren.Controls.Add(Me.Label_Schicht_C)
        Me.Box_Schicht_editieren.Controls.Add(Me.Button_Schicht_OK)
        Me.Box_Schicht_editieren.Controls.Add(Me.Label_Schicht_Diffussionswiderstand)
        Me.Box_Schicht_editieren.Controls.Add(Me.Label9)
        Me.Box_Schicht_editieren.Controls.Add(Me.Label18)
        Me.Box_Schicht_editieren.Controls.Add(Me.Label10)
        Me.Box_Schicht_editieren.Controls.Add(Me.Label16)
        Me.Box_Schicht_editieren.Controls.Add(Me.Label_Schicht_Lambda)
        Me.Box_Schicht_editieren.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Box_Schicht_editieren.Location = New System.Drawing.Point(320, 90)
        Me.Box_Schicht_editieren.Name = "Box_Schicht_editieren"
        Me.Box_Schicht_editieren.Size = New System.Drawing.Size(336, 250)
        Me.Box_Schicht_editieren.TabIndex = 144
        Me.Box_Schicht_editieren.Text = "Schicht bearbeiten"
        Me.Box_Schicht_editieren.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        Me.Box_Schicht_editieren.Visible = False
        '
        'TextBox_Schicht_MueMax
        '
        Me.TextBox_Schicht_MueMax.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.TextBox_Schicht_MueMax.Location = New System.Drawing.Point(225, 164)
        Me.TextBox_Schicht_MueMax.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.TextBox_Schicht_MueMax.Name = "TextBox_Schicht_MueMax"
        Me.TextBox_Schicht_MueMax.Size = New System.Drawing.Size(70, 20)
        Me.TextBox_Schicht_MueMax.TabIndex = 6
        Me.TextBox_Schicht_MueMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_Schicht_MueMin
        '
        Me.TextBox_Schicht_MueMin.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.TextBox_Schicht_MueMin.Location = New System.Drawing.Point(137, 164)
        Me.TextBox_Schicht_MueMin.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.TextBox_Schicht_MueMin.Name = "TextBox_Schicht_MueMin"
        Me.TextBox_Schicht_MueMin.Size = New System.Drawing.Size(70, 20)
        Me.TextBox_Schicht_MueMin.TabIndex = 5
        Me.TextBox_Schicht_MueMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_Schicht_Dicke
        '
        Me.TextBox_Schicht_Dicke.DecimalPlaces = 5
        Me.TextBox_Schicht_Dicke.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.TextBox_Schicht_Dicke.Location = New System.Drawing.Point(137, 137)
        Me.TextBox_Schicht_Dicke.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.TextBox_Schicht_Dicke.Name = "TextBox_Schicht_Dicke"
        Me.TextBox_Schicht_Dicke.Size = New System.Drawing.Size(70, 20)
        Me.TextBox_Schicht_Dicke.TabIndex = 4
        Me.TextBox_Schicht_Dicke.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_Schicht_C
        '
        Me.TextBox_Schicht_C.DecimalPlaces = 1
        Me.TextBox_Schicht_C.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.TextBox_Schicht_C.Location = New System.Drawing.Point(137, 111)
        Me.TextBox_Schicht_C.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.TextBox_Schicht_C.Name = "TextBox_Schicht_C"
        Me.TextBox_Schicht_C.Size = New System.Drawing.Size(70, 20)
        Me.TextBox_Schicht_C.TabIndex = 3
        Me.TextBox_Schicht_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_Schicht_Lambda
        '
        Me.TextBox_Schicht_Lambda.DecimalPlaces = 4
        Me.TextBox_Schicht_Lambda.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.TextBox_Schicht_Lambda.Location = New System.Drawing.Point(137, 85)
        Me.TextBox_Schicht_Lambda.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.TextBox_Schicht_Lambda.Name = "TextBox_Schicht_Lambda"
        Me.TextBox_Schicht_Lambda.Size = New System.Drawing.Size(70, 20)
        Me.TextBox_Schicht_Lambda.TabIndex = 2
        Me.TextBox_Schicht_Lambda.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_Schicht_Dichte
        '
        Me.TextBox_Schicht_Dichte.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.TextBox_Schicht_Dichte.Location = New System.Drawing.Point(137, 59)
        Me.TextBox_Schicht_Dichte.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.TextBox_Schicht_Dichte.Name = "TextBox_Schicht_Dichte"
        Me.TextBox_Schicht_Dichte.Size = New System.Drawing.Size(70, 20)
        Me.TextBox_Schicht_Dichte.TabIndex = 1
        Me.TextBox_Schicht_Dichte.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_Schicht_Abbrechen
        '
        Me.Button_Schicht_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Schicht_Abbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Schicht_Abbrechen.Location = New System.Drawing.Point(165, 220)
        Me.Button_Schicht_Abbrechen.Name = "Button_Schicht_Abbrechen"
        Me.Button_Schicht_Abbrechen.Size = New System.Drawing.Size(75, 22)
        Me.Button_Schicht_Abbrechen.TabIndex = 8
        Me.Button_Schicht_Abbrechen.Text = "Abbrechen"
        Me.Button_Schicht_Abbrechen.UseVisualStyleBackColor = True
        '
        'TextBox_Schicht_Bezeichnung
        '
        Me.TextBox_Schicht_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Schicht_Bezeichnung.Location = New System.Drawing.Point(136, 34)
        Me.TextBox_Schicht_Bezeichnung.Name = "TextBox_Schicht_Bezeichnung"
        Me.TextBox_Schicht_Bezeichnung.Size = New System.Drawing.Size(185, 20)
        Me.TextBox_Schicht_Bezeichnung.TabIndex = 0
        '
        'Label_Schicht_Dicke
        '
        Me.Label_Schicht_Dicke.AutoSize = True
        Me.Label_Schicht_Dicke.BackColor = System.Drawing.Color.Transparent
        Me.Label_Schicht_Dicke.Location = New System.Drawing.Point(18, 141)
        Me.Label_Schicht_Dicke.Name = "Label_Schicht_Dicke"
        Me.Label_Schicht_Dicke.Size = New System.Drawing.Size(35, 13)
        Me.Label_Schicht_Dicke.TabIndex = 11
        Me.Label_Schicht_Dicke.Text = "Dicke"
        '
        'Label_Schicht_Schraffur
        '
        Me.Label_Schicht_Schraffur.AutoSize = True
        Me.Label_Schicht_Schraffur.BackColor = System.Drawing.Color.Transparent
        Me.Label_Schicht_Schraffur.Location = New System.Drawing.Point(18, 193)
        Me.Label_Schicht_Schraffur.Name = "Label_Schicht_Schraffur"
        Me.Label_Schicht_Schraffur.Size = New System.Drawing.Size(50, 13)
        Me.Label_Schicht_Schraffur.TabIndex = 109
        Me.Label_Schicht_Schraffur.Text = "Schraffur"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(210, 115)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 13)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "[kJ/kgK]"
        '
        'Label_Schicht_Bezeichnung
        '
        Me.Label_Schicht_Bezeichnung.AutoSize = True
        Me.Label_Schicht_Bezeichnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Schicht_Bezeichnung.Location = New System.Drawing.Point(18, 37)
        Me.Label_Schicht_Bezeichnung.Name = "Label_Schicht_Bezeichnung"
        Me.Label_Schicht_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Schicht_Bezeichnung.TabIndex = 0
        Me.Label_Schicht_Bezeichnung.Text = "Bezeichnung"
        '
        'Combo_Schicht_Schraffur
        '
        Me.Combo_Schicht_Schraffur.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Schicht_Schraffur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Schicht_Schraffur.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Combo_Schicht_Schraffur.Location = New System.Drawing.Point(136, 190)
        Me.Combo_Schicht_Schraffur.Name = "Combo_Schicht_Schraffur"
        Me.Combo_Schicht_Schraffur.Size = New System.Drawing.Size(185, 21)
        Me.Combo_Schicht_Schraffur.TabIndex = 7
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(210, 141)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(21, 13)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "[m]"
        '
        'Label_Schicht_Dichte
        '
        Me.Label_Schicht_Dichte.AutoSize = True
        Me.Label_Schicht_Dichte.BackColor = System.Drawing.Color.Transparent
        Me.Label_Schicht_Dichte.Location = New System.Drawing.Point(18, 63)
        Me.Label_Schicht_Dichte.Name = "Label_Schicht_Dichte"
        Me.Label_Schicht_Dichte.Size = New System.Drawing.Size(38, 13)
        Me.Label_Schicht_Dichte.TabIndex = 2
        Me.Label_Schicht_Dichte.Text = "Dichte"
        '
        'Label_Schicht_C
        '
        Me.Label_Schicht_C.AutoSize = True
        Me.Label_Schicht_C.BackColor = System.Drawing.Color.Transparent
        Me.Label_Schicht_C.Location = New System.Drawing.Point(18, 115)
        Me.Label_Schicht_C.Name = "Label_Schicht_C"
        Me.Label_Schicht_C.Size = New System.Drawing.Size(14, 13)
        Me.Label_Schicht_C.TabIndex = 8
        Me.Label_Schicht_C.Text = "C"
        '
        'Button_Schicht_OK
        '
        Me.Button_Schicht_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Schicht_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Schicht_OK.Location = New System.Drawing.Point(246, 220)
        Me.Button_Schicht_OK.Name = "Button_Schicht_OK"
        Me.Button_Schicht_OK.Size = New System.Drawing.Size(75, 22)
        Me.Button_Schicht_OK.TabIndex = 9
        Me.Button_Schicht_OK.Text = "OK"
        Me.Button_Schicht_OK.UseVisualStyleBackColor = True
        '
        'Label_Schicht_Diffussionswiderstand
        '
        Me.Label_Schicht_Diffussionswiderstand.AutoSize = True
        Me.Label_Schicht_Diffussionswiderstand.BackColor = System.Drawing.Color.Transparent
        Me.Label_Schicht_Diffussionswiderstand.Location = New System.Drawing.Point(18, 167)
        Me.Label_Schicht_Diffussionswiderstand.Name = "Label_Schicht_Diffussionswiderstand"
        Me.Label_Schicht_Diffussionswiderstand.Size = New System.Drawing.Size(109, 13)
        Me.Label_Schicht_Diffussionswiderstand.TabIndex = 14
        Me.Label_Schicht_Diffussionswiderstand.Text = "Diffussionswiderstand"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(210, 89)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "[W/(mK)]"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(212, 167)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(12, 13)
        Me.Label18.TabIndex = 18
        Me.Label18.Text = "/"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(210, 63)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "[kg/m³]"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(302, 167)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(19, 13)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "[µ]"
        '
        'Label_Schicht_Lambda
        '
        Me.Label_Schicht_Lambda.AutoSize = True
        Me.Label_Schicht_Lambda.BackColor = System.Drawing.Color.Transparent
        Me.Label_Schicht_Lambda.Location = New System.Drawing.Point(18, 89)
        Me.Label_Schicht_Lambda.Name = "Label_Schicht_Lambda"
        Me.Label_Schicht_Lambda.Size = New System.Drawing.Size(45, 13)
        Me.Label_Schicht_Lambda.TabIndex = 5
        Me.Label_Schicht_Lambda.Text = "Lambda"
        '
        'Label_Hinweis
        '
        Me.Label_Hinweis.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label_Hinweis.BackColor = System.Drawing.Color.AliceBlue
        Me.Label_Hinweis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Hinweis.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Hinweis.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label_Hinweis.Location = New System.Drawing.Point(228, 121)
        Me.Label_Hinweis.Name = "Label_Hinweis"
        Me.Label_Hinweis.Size = New System.Drawing.Size(500, 160)
        Me.Label_Hinweis.TabIndex = 148
        Me.Label_Hinweis.Text = "Hinweis"
        Me.Label_Hinweis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Text_Tau_Temp_Innen
        '
        Me.Text_Tau_Temp_Innen.DecimalPlaces = 1
        Me.Text_Tau_Temp_Innen.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Tau_Temp_Innen.Location = New System.Drawing.Point(219, 60)
        Me.Text_Tau_Temp_Innen.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.Text_Tau_Temp_Innen.Name = "Text_Tau_Temp_Innen"
        Me.Text_Tau_Temp_Innen.Size = New System.Drawing.Size(91, 20)
        Me.Text_Tau_Temp_Innen.TabIndex = 0
        Me.Text_Tau_Temp_Innen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Klima_Temp
        '
        Me.Label_Klima_Temp.BackColor = System.Drawing.Color.Transparent
        Me.Label_Klima_Temp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Klima_Temp.Location = New System.Drawing.Point(10, 61)
        Me.Label_Klima_Temp.Name = "Label_Klima_Temp"
        Me.Label_Klima_Temp.Size = New System.Drawing.Size(151, 16)
        Me.Label_Klima_Temp.TabIndex = 125
        Me.Label_Klima_Temp.Text = "Lufttemperatur [°C]"
        Me.Label_Klima_Temp.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Tau_Temp_Aussen
        '
        Me.Text_Tau_Temp_Aussen.DecimalPlaces = 1
        Me.Text_Tau_Temp_Aussen.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Tau_Temp_Aussen.Location = New System.Drawing.Point(316, 60)
        Me.Text_Tau_Temp_Aussen.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.Text_Tau_Temp_Aussen.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.Text_Tau_Temp_Aussen.Name = "Text_Tau_Temp_Aussen"
        Me.Text_Tau_Temp_Aussen.Size = New System.Drawing.Size(91, 20)
        Me.Text_Tau_Temp_Aussen.TabIndex = 4
        Me.Text_Tau_Temp_Aussen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Dunst_Temp_Innen
        '
        Me.Text_Dunst_Temp_Innen.DecimalPlaces = 1
        Me.Text_Dunst_Temp_Innen.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Dunst_Temp_Innen.Location = New System.Drawing.Point(413, 60)
        Me.Text_Dunst_Temp_Innen.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.Text_Dunst_Temp_Innen.Name = "Text_Dunst_Temp_Innen"
        Me.Text_Dunst_Temp_Innen.Size = New System.Drawing.Size(91, 20)
        Me.Text_Dunst_Temp_Innen.TabIndex = 7
        Me.Text_Dunst_Temp_Innen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Dunst_Temp_Aussen
        '
        Me.Text_Dunst_Temp_Aussen.DecimalPlaces = 1
        Me.Text_Dunst_Temp_Aussen.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Dunst_Temp_Aussen.Location = New System.Drawing.Point(510, 60)
        Me.Text_Dunst_Temp_Aussen.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.Text_Dunst_Temp_Aussen.Name = "Text_Dunst_Temp_Aussen"
        Me.Text_Dunst_Temp_Aussen.Size = New System.Drawing.Size(91, 20)
        Me.Text_Dunst_Temp_Aussen.TabIndex = 11
        Me.Text_Dunst_Temp_Aussen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Innenseite_1
        '
        Me.Label_Innenseite_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Innenseite_1.Location = New System.Drawing.Point(219, 44)
        Me.Label_Innenseite_1.Name = "Label_Innenseite_1"
        Me.Label_Innenseite_1.Size = New System.Drawing.Size(91, 13)
        Me.Label_Innenseite_1.TabIndex = 130
        Me.Label_Innenseite_1.Text = "Innenseite"
        Me.Label_Innenseite_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Verdunstungsperiode
        '
        Me.Label_Verdunstungsperiode.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verdunstungsperiode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Verdunstungsperiode.Location = New System.Drawing.Point(413, 30)
        Me.Label_Verdunstungsperiode.Name = "Label_Verdunstungsperiode"
        Me.Label_Verdunstungsperiode.Size = New System.Drawing.Size(188, 13)
        Me.Label_Verdunstungsperiode.TabIndex = 134
        Me.Label_Verdunstungsperiode.Text = "Verdunstungsperiode"
        Me.Label_Verdunstungsperiode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Tauperiode
        '
        Me.Label_Tauperiode.BackColor = System.Drawing.Color.Transparent
        Me.Label_Tauperiode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Tauperiode.Location = New System.Drawing.Point(219, 30)
        Me.Label_Tauperiode.Name = "Label_Tauperiode"
        Me.Label_Tauperiode.Size = New System.Drawing.Size(188, 13)
        Me.Label_Tauperiode.TabIndex = 133
        Me.Label_Tauperiode.Text = "Tauperiode"
        Me.Label_Tauperiode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Aussenseite_2
        '
        Me.Label_Aussenseite_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Aussenseite_2.Location = New System.Drawing.Point(510, 44)
        Me.Label_Aussenseite_2.Name = "Label_Aussenseite_2"
        Me.Label_Aussenseite_2.Size = New System.Drawing.Size(91, 13)
        Me.Label_Aussenseite_2.TabIndex = 132
        Me.Label_Aussenseite_2.Text = "Außenseite"
        Me.Label_Aussenseite_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Aussenseite_1
        '
        Me.Label_Aussenseite_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Aussenseite_1.Location = New System.Drawing.Point(316, 44)
        Me.Label_Aussenseite_1.Name = "Label_Aussenseite_1"
        Me.Label_Aussenseite_1.Size = New System.Drawing.Size(91, 13)
        Me.Label_Aussenseite_1.TabIndex = 131
        Me.Label_Aussenseite_1.Text = "Außenseite"
        Me.Label_Aussenseite_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Innenseite_2
        '
        Me.Label_Innenseite_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Innenseite_2.Location = New System.Drawing.Point(413, 44)
        Me.Label_Innenseite_2.Name = "Label_Innenseite_2"
        Me.Label_Innenseite_2.Size = New System.Drawing.Size(91, 13)
        Me.Label_Innenseite_2.TabIndex = 129
        Me.Label_Innenseite_2.Text = "Innenseite"
        Me.Label_Innenseite_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Box_Klima_editieren
        '
        Me.Box_Klima_editieren.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Box_Klima_editieren.Controls.Add(Me.Button_Klima_DIN)
        Me.Box_Klima_editieren.Controls.Add(Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach)
        Me.Box_Klima_editieren.Controls.Add(Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand)
        Me.Box_Klima_editieren.Controls.Add(Me.Text_Tau_Stunden)
        Me.Box_Klima_editieren.Controls.Add(Me.Text_Dunst_Stunden)
        Me.Box_Klima_editieren.Controls.Add(Me.Text_Dunst_Wasserdampfteildruck_Innen)
        Me.Box_Klima_editieren.Controls.Add(Me.Text_Dunst_Wasserdampfteildruck_Aussen)
        Me.Box_Klima_editieren.Controls.Add(Me.Text_Tau_Feucht_Aussen)
        Me.Box_Klima_editieren.Controls.Add(Me.Text_Tau_Feucht_Innen)
        Me.Box_Klima_editieren.Controls.Add(Me.Text_Dunst_Feucht_Innen)
        Me.Box_Klima_editieren.Controls.Add(Me.Text_Dunst_Feucht_Aussen)
        Me.Box_Klima_editieren.Controls.Add(Me.Label_Klima_Saettigungsdampfdruck_Dach)
        Me.Box_Klima_editieren.Controls.Add(Me.Label_Klima_Saettigungsdampfdruck_Wand)
        Me.Box_Klima_editieren.Controls.Add(Me.Label_Klima_Wasserdampfteildruck)
        Me.Box_Klima_editieren.Controls.Add(Me.Label_Klima_Feucht)
        Me.Box_Klima_editieren.Controls.Add(Me.Label_Klima_Stunden)
        Me.Box_Klima_editieren.Controls.Add(Me.Label_Innenseite_1)
        Me.Box_Klima_editieren.Controls.Add(Me.Button_Klima_Abbrechen)
        Me.Box_Klima_editieren.Controls.Add(Me.Label_Verdunstungsperiode)
        Me.Box_Klima_editieren.Controls.Add(Me.Button_Klima_OK)
        Me.Box_Klima_editieren.Controls.Add(Me.Label_Tauperiode)
        Me.Box_Klima_editieren.Controls.Add(Me.Text_Tau_Temp_Aussen)
        Me.Box_Klima_editieren.Controls.Add(Me.Label_Aussenseite_2)
        Me.Box_Klima_editieren.Controls.Add(Me.Label_Klima_Temp)
        Me.Box_Klima_editieren.Controls.Add(Me.Label_Aussenseite_1)
        Me.Box_Klima_editieren.Controls.Add(Me.Text_Tau_Temp_Innen)
        Me.Box_Klima_editieren.Controls.Add(Me.Label_Innenseite_2)
        Me.Box_Klima_editieren.Controls.Add(Me.Text_Dunst_Temp_Innen)
        Me.Box_Klima_editieren.Controls.Add(Me.Text_Dunst_Temp_Aussen)
        Me.Box_Klima_editieren.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Box_Klima_editieren.Location = New System.Drawing.Point(173, 83)
        Me.Box_Klima_editieren.Name = "Box_Klima_editieren"
        Me.Box_Klima_editieren.Size = New System.Drawing.Size(611, 247)
        Me.Box_Klima_editieren.TabIndex = 149
        Me.Box_Klima_editieren.Text = "Klimadaten bearbeiten"
        Me.Box_Klima_editieren.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        Me.Box_Klima_editieren.Visible = False
        '
        'Button_Klima_DIN
        '
        Me.Button_Klima_DIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Klima_DIN.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Klima_DIN.Location = New System.Drawing.Point(359, 217)
        Me.Button_Klima_DIN.Name = "Button_Klima_DIN"
        Me.Button_Klima_DIN.Size = New System.Drawing.Size(75, 22)
        Me.Button_Klima_DIN.TabIndex = 141
        Me.Button_Klima_DIN.Text = "DIN Werte"
        Me.Button_Klima_DIN.UseVisualStyleBackColor = True
        '
        'Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach
        '
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Location = New System.Drawing.Point(467, 190)
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Maximum = New Decimal(New Integer() {4500, 0, 0, 0})
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Name = "Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach"
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Size = New System.Drawing.Size(91, 20)
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.TabIndex = 16
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand
        '
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Location = New System.Drawing.Point(467, 164)
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Maximum = New Decimal(New Integer() {4500, 0, 0, 0})
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Name = "Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand"
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Size = New System.Drawing.Size(91, 20)
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.TabIndex = 15
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Tau_Stunden
        '
        Me.Text_Tau_Stunden.Location = New System.Drawing.Point(273, 138)
        Me.Text_Tau_Stunden.Maximum = New Decimal(New Integer() {8760, 0, 0, 0})
        Me.Text_Tau_Stunden.Name = "Text_Tau_Stunden"
        Me.Text_Tau_Stunden.Size = New System.Drawing.Size(91, 20)
        Me.Text_Tau_Stunden.TabIndex = 3
        Me.Text_Tau_Stunden.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Dunst_Stunden
        '
        Me.Text_Dunst_Stunden.Location = New System.Drawing.Point(467, 138)
        Me.Text_Dunst_Stunden.Maximum = New Decimal(New Integer() {8760, 0, 0, 0})
        Me.Text_Dunst_Stunden.Name = "Text_Dunst_Stunden"
        Me.Text_Dunst_Stunden.Size = New System.Drawing.Size(91, 20)
        Me.Text_Dunst_Stunden.TabIndex = 10
        Me.Text_Dunst_Stunden.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Dunst_Wasserdampfteildruck_Innen
        '
        Me.Text_Dunst_Wasserdampfteildruck_Innen.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Dunst_Wasserdampfteildruck_Innen.Location = New System.Drawing.Point(413, 112)
        Me.Text_Dunst_Wasserdampfteildruck_Innen.Maximum = New Decimal(New Integer() {4500, 0, 0, 0})
        Me.Text_Dunst_Wasserdampfteildruck_Innen.Name = "Text_Dunst_Wasserdampfteildruck_Innen"
        Me.Text_Dunst_Wasserdampfteildruck_Innen.Size = New System.Drawing.Size(91, 20)
        Me.Text_Dunst_Wasserdampfteildruck_Innen.TabIndex = 9
        Me.Text_Dunst_Wasserdampfteildruck_Innen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Dunst_Wasserdampfteildruck_Aussen
        '
        Me.Text_Dunst_Wasserdampfteildruck_Aussen.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Dunst_Wasserdampfteildruck_Aussen.Location = New System.Drawing.Point(510, 112)
        Me.Text_Dunst_Wasserdampfteildruck_Aussen.Maximum = New Decimal(New Integer() {4500, 0, 0, 0})
        Me.Text_Dunst_Wasserdampfteildruck_Aussen.Name = "Text_Dunst_Wasserdampfteildruck_Aussen"
        Me.Text_Dunst_Wasserdampfteildruck_Aussen.Size = New System.Drawing.Size(91, 20)
        Me.Text_Dunst_Wasserdampfteildruck_Aussen.TabIndex = 13
        Me.Text_Dunst_Wasserdampfteildruck_Aussen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Tau_Feucht_Aussen
        '
        Me.Text_Tau_Feucht_Aussen.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Tau_Feucht_Aussen.Location = New System.Drawing.Point(316, 86)
        Me.Text_Tau_Feucht_Aussen.Name = "Text_Tau_Feucht_Aussen"
        Me.Text_Tau_Feucht_Aussen.Size = New System.Drawing.Size(91, 20)
        Me.Text_Tau_Feucht_Aussen.TabIndex = 5
        Me.Text_Tau_Feucht_Aussen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Tau_Feucht_Innen
        '
        Me.Text_Tau_Feucht_Innen.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Tau_Feucht_Innen.Location = New System.Drawing.Point(219, 86)
        Me.Text_Tau_Feucht_Innen.Name = "Text_Tau_Feucht_Innen"
        Me.Text_Tau_Feucht_Innen.Size = New System.Drawing.Size(91, 20)
        Me.Text_Tau_Feucht_Innen.TabIndex = 1
        Me.Text_Tau_Feucht_Innen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Dunst_Feucht_Innen
        '
        Me.Text_Dunst_Feucht_Innen.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Dunst_Feucht_Innen.Location = New System.Drawing.Point(413, 86)
        Me.Text_Dunst_Feucht_Innen.Name = "Text_Dunst_Feucht_Innen"
        Me.Text_Dunst_Feucht_Innen.Size = New System.Drawing.Size(91, 20)
        Me.Text_Dunst_Feucht_Innen.TabIndex = 8
        Me.Text_Dunst_Feucht_Innen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Dunst_Feucht_Aussen
        '
        Me.Text_Dunst_Feucht_Aussen.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Dunst_Feucht_Aussen.Location = New System.Drawing.Point(510, 86)
        Me.Text_Dunst_Feucht_Aussen.Name = "Text_Dunst_Feucht_Aussen"
        Me.Text_Dunst_Feucht_Aussen.Size = New System.Drawing.Size(91, 20)
        Me.Text_Dunst_Feucht_Aussen.TabIndex = 12
        Me.Text_Dunst_Feucht_Aussen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Klima_Saettigungsdampfdruck_Dach
        '
        Me.Label_Klima_Saettigungsdampfdruck_Dach.AutoSize = True
        Me.Label_Klima_Saettigungsdampfdruck_Dach.BackColor = System.Drawing.Color.Transparent
        Me.Label_Klima_Saettigungsdampfdruck_Dach.Location = New System.Drawing.Point(10, 190)
        Me.Label_Klima_Saettigungsdampfdruck_Dach.Name = "Label_Klima_Saettigungsdampfdruck_Dach"
        Me.Label_Klima_Saettigungsdampfdruck_Dach.Size = New System.Drawing.Size(227, 13)
        Me.Label_Klima_Saettigungsdampfdruck_Dach.TabIndex = 140
        Me.Label_Klima_Saettigungsdampfdruck_Dach.Text = "Sättigungsdampfdruck Taubereich (Dach) [Pa]"
        '
        'Label_Klima_Saettigungsdampfdruck_Wand
        '
        Me.Label_Klima_Saettigungsdampfdruck_Wand.AutoSize = True
        Me.Label_Klima_Saettigungsdampfdruck_Wand.BackColor = System.Drawing.Color.Transparent
        Me.Label_Klima_Saettigungsdampfdruck_Wand.Location = New System.Drawing.Point(10, 165)
        Me.Label_Klima_Saettigungsdampfdruck_Wand.Name = "Label_Klima_Saettigungsdampfdruck_Wand"
        Me.Label_Klima_Saettigungsdampfdruck_Wand.Size = New System.Drawing.Size(230, 13)
        Me.Label_Klima_Saettigungsdampfdruck_Wand.TabIndex = 139
        Me.Label_Klima_Saettigungsdampfdruck_Wand.Text = "Sättigungsdampfdruck Taubereich (Wand) [Pa]"
        '
        'Label_Klima_Wasserdampfteildruck
        '
        Me.Label_Klima_Wasserdampfteildruck.AutoSize = True
        Me.Label_Klima_Wasserdampfteildruck.BackColor = System.Drawing.Color.Transparent
        Me.Label_Klima_Wasserdampfteildruck.Location = New System.Drawing.Point(10, 114)
        Me.Label_Klima_Wasserdampfteildruck.Name = "Label_Klima_Wasserdampfteildruck"
        Me.Label_Klima_Wasserdampfteildruck.Size = New System.Drawing.Size(134, 13)
        Me.Label_Klima_Wasserdampfteildruck.TabIndex = 138
        Me.Label_Klima_Wasserdampfteildruck.Text = "Wasserdampfteildruck [Pa]"
        '
        'Label_Klima_Feucht
        '
        Me.Label_Klima_Feucht.AutoSize = True
        Me.Label_Klima_Feucht.BackColor = System.Drawing.Color.Transparent
        Me.Label_Klima_Feucht.Location = New System.Drawing.Point(10, 91)
        Me.Label_Klima_Feucht.Name = "Label_Klima_Feucht"
        Me.Label_Klima_Feucht.Size = New System.Drawing.Size(100, 13)
        Me.Label_Klima_Feucht.TabIndex = 135
        Me.Label_Klima_Feucht.Text = "relative Feuchte [%]"
        '
        'Label_Klima_Stunden
        '
        Me.Label_Klima_Stunden.AutoSize = True
        Me.Label_Klima_Stunden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Klima_Stunden.Location = New System.Drawing.Point(10, 140)
        Me.Label_Klima_Stunden.Name = "Label_Klima_Stunden"
        Me.Label_Klima_Stunden.Size = New System.Drawing.Size(126, 13)
        Me.Label_Klima_Stunden.TabIndex = 136
        Me.Label_Klima_Stunden.Text = "Dauer der Tauperiode [h]"
        '
        'Button_Klima_Abbrechen
        '
        Me.Button_Klima_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Klima_Abbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Klima_Abbrechen.Location = New System.Drawing.Point(440, 217)
        Me.Button_Klima_Abbrechen.Name = "Button_Klima_Abbrechen"
        Me.Button_Klima_Abbrechen.Size = New System.Drawing.Size(75, 22)
        Me.Button_Klima_Abbrechen.TabIndex = 8
        Me.Button_Klima_Abbrechen.Text = "Abbrechen"
        Me.Button_Klima_Abbrechen.UseVisualStyleBackColor = True
        '
        'Button_Klima_OK
        '
        Me.Button_Klima_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Klima_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Klima_OK.Location = New System.Drawing.Point(521, 217)
        Me.Button_Klima_OK.Name = "Button_Klima_OK"
        Me.Button_Klima_OK.Size = New System.Drawing.Size(75, 22)
        Me.Button_Klima_OK.TabIndex = 9
        Me.Button_Klima_OK.Text = "OK"
        Me.Button_Klima_OK.UseVisualStyleBackColor = True
        '
        'GlaserControl1
        '
        Me.GlaserControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GlaserControl1.BackColor = System.Drawing.Color.White
        Me.GlaserControl1.Bauvorhaben = ""
        Me.GlaserControl1.Beschriftung = 1
        Me.GlaserControl1.Beschriftung_Werte = 1
        Me.GlaserControl1.Buerozeile = ""
        Me.GlaserControl1.DatenPfad = "C:\Dokumente und Einstellungen\BENUTZER\Lokale Einstellungen\Anwendungsdaten\M" & _
            "icrosoft\VisualStudio\8.0\ProjectAssemblies\r5oqpzpd01"
        Me.GlaserControl1.DIN_Norm_4108_3 = 0
        Me.GlaserControl1.Dunst_Dauer = 2160
        Me.GlaserControl1.Dunst_Feucht_Aussen = 70
        Me.GlaserControl1.Dunst_Feucht_Innen = 70
        Me.GlaserControl1.Dunst_Saettigungsdampfdruck_Taubereich_Dach = 0
        Me.GlaserControl1.Dunst_Saettigungsdampfdruck_Taubereich_Wand = 0
        Me.GlaserControl1.Dunst_Temp_Aussen = 12
        Me.GlaserControl1.Dunst_Temp_Dach = 20
        Me.GlaserControl1.Dunst_Temp_Dach_Ja = 0
        Me.GlaserControl1.Dunst_Temp_Innen = 12
        Me.GlaserControl1.Dunst_Wasserdampfteildruck_Aussen = 0
        Me.GlaserControl1.Dunst_Wasserdampfteildruck_Innen = 0
        Me.GlaserControl1.Grafik_Qualitaet = 1
        Me.GlaserControl1.Legende = 1
        Me.GlaserControl1.Location = New System.Drawing.Point(12, 61)
        Me.GlaserControl1.Name = "GlaserControl1"
        Me.GlaserControl1.Prozent = 0
        Me.GlaserControl1.RSE = 0.13!
        Me.GlaserControl1.RSI = 0.04!
        Me.GlaserControl1.Schichtbereich = Nothing
        Me.GlaserControl1.Size = New System.Drawing.Size(940, 272)
        Me.GlaserControl1.Skalentyp = 3
        Me.GlaserControl1.Sprache = 1
        Me.GlaserControl1.TabIndex = 135
        Me.GlaserControl1.Tau_Dauer = 1440
        Me.GlaserControl1.Tau_Feucht_Aussen = 80
        Me.GlaserControl1.Tau_Feucht_Innen = 50
        Me.GlaserControl1.Tau_Temp_Aussen = -10
        Me.GlaserControl1.Tau_Temp_Innen = 20
        Me.GlaserControl1.Tau_Wasserdampfteildruck_Aussen = 0
        Me.GlaserControl1.Tau_Wasserdampfteildruck_Innen = 0
        Me.GlaserControl1.Typ = Nothing
        '
        'Form_Bauteil_Bauteilaufbauten_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(964, 546)
        Me.Controls.Add(Me.Box_Schicht_editieren)
        Me.Controls.Add(Me.Box_Klima_editieren)
        Me.Controls.Add(Me.Label_Hinweis)
        Me.Controls.Add(Me.TabSchichtbereiche)
        Me.Controls.Add(Me.Label_Meldung)
        Me.Controls.Add(Me.Label_Meldung_UWert)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.CheckAktiv)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Frame_Materialdatenbank)
        Me.Controls.Add(Me.GlaserControl1)
        Me.Name = "Form_Bauteil_Bauteilaufbauten_Detail"
        Me.Text = "Form_Bauteil_Bauteilaufbauten_Detail_NEU"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Schichtentabelle_Schichtbereich_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grundtabelle_Schichtbereich_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Schichtentabelle_Schichtbereich_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grundtabelle_Schichtbereich_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.TextBox_Prozent_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.Schichtentabelle_Schichtbereich_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grundtabelle_Schichtbereich_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.TextBox_Prozent_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.Schichtentabelle_Schichtbereich_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grundtabelle_Schichtbereich_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.TextBox_Prozent_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.UltraTabPageControl7.PerformLayout()
        CType(Me.Text_RSE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_RSI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_UWert_Zuschlag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_UWert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl8.ResumeLayout(False)
        CType(Me.GridZuweisung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl9.ResumeLayout(False)
        CType(Me.Frame_Materialdatenbank, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Materialdatenbank.ResumeLayout(False)
        Me.Panel_Schichtauswahl_Luftschicht.ResumeLayout(False)
        Me.Panel_Schichtauswahl_Luftschicht.PerformLayout()
        Me.Panel_Schichtauswahl_Material.ResumeLayout(False)
        Me.Panel_Schichtauswahl_Material.PerformLayout()
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.TabMaterialdatenbank, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMaterialdatenbank.ResumeLayout(False)
        CType(Me.TabSchichtbereiche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSchichtbereiche.ResumeLayout(False)
        CType(Me.Box_Schicht_editieren, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Box_Schicht_editieren.ResumeLayout(False)
        Me.Box_Schicht_editieren.PerformLayout()
        CType(Me.TextBox_Schicht_MueMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox_Schicht_MueMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox_Schicht_Dicke, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox_Schicht_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox_Schicht_Lambda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox_Schicht_Dichte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Tau_Temp_Innen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Tau_Temp_Aussen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Dunst_Temp_Innen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Dunst_Temp_Aussen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Box_Klima_editieren, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Box_Klima_editieren.ResumeLayout(False)
        Me.Box_Klima_editieren.PerformLayout()
        CType(Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Tau_Stunden, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Dunst_Stunden, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Dunst_Wasserdampfteildruck_Innen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Dunst_Wasserdampfteildruck_Aussen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Tau_Feucht_Aussen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Tau_Feucht_Innen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Dunst_Feucht_Innen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Dunst_Feucht_Aussen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
