Partial Class GlaserControl
    Inherits System.Windows.Forms.UserControl

    'WICHTIG: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GlaserControl))
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Tab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Grafik_Temp = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Menu_Zwischenablage1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Grafik_Tau = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Menu_Zwischenablage2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Grafik_Dunst = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Menu_Zwischenablage3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Tabelle_Berechnung_rechts = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Tabelle_Berechnung_links = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Grafik_Tabelle = New System.Windows.Forms.PictureBox()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Auswertung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_A_Verdunstungsmenge = New System.Windows.Forms.Label()
        Me.Auswertung_Text = New System.Windows.Forms.TextBox()
        Me.Label_A_Tauwassermenge = New System.Windows.Forms.Label()
        Me.Auswertung_Text_2 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Text_Dunst_m_W_V = New System.Windows.Forms.TextBox()
        Me.Label_A_Verdunstungsbereich = New System.Windows.Forms.Label()
        Me.Label_A_Taubereich = New System.Windows.Forms.Label()
        Me.Text_Tau_m_W_T = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Randbedingungen = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Check_DIN_4108_3_2010 = New System.Windows.Forms.CheckBox()
        Me.Label_Dunst_Saettigungsdampfdruck_Taubereich_Dach = New System.Windows.Forms.Label()
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach = New System.Windows.Forms.TextBox()
        Me.Label_Dunst_Saettigungsdampfdruck_Taubereich_Wand = New System.Windows.Forms.Label()
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand = New System.Windows.Forms.TextBox()
        Me.Text_Dunst_Wasserdampfteildruck_Innen = New System.Windows.Forms.TextBox()
        Me.Text_Dunst_Wasserdampfteildruck_Aussen = New System.Windows.Forms.TextBox()
        Me.Label_Wasserdampfteildruck = New System.Windows.Forms.Label()
        Me.Text_Tau_Wasserdampfteildruck_Innen = New System.Windows.Forms.TextBox()
        Me.Text_Tau_Wasserdampfteildruck_Aussen = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Check_Dunst_Temp_Dach_Ja = New System.Windows.Forms.CheckBox()
        Me.Text_Dunst_Temp_Dach = New System.Windows.Forms.TextBox()
        Me.Label_Feucht = New System.Windows.Forms.Label()
        Me.Label_Dunst_Temp_Dach = New System.Windows.Forms.Label()
        Me.Text_Dunst_Stunden = New System.Windows.Forms.TextBox()
        Me.Label_Innenseite_1 = New System.Windows.Forms.Label()
        Me.Text_Tau_Stunden = New System.Windows.Forms.TextBox()
        Me.Label_Verdunstungsperiode = New System.Windows.Forms.Label()
        Me.Text_Tau_Feucht_Innen = New System.Windows.Forms.TextBox()
        Me.Text_Tau_Temp_Innen = New System.Windows.Forms.TextBox()
        Me.Text_Dunst_Temp_Aussen = New System.Windows.Forms.TextBox()
        Me.Label_Tauperiode = New System.Windows.Forms.Label()
        Me.Text_RSE = New System.Windows.Forms.TextBox()
        Me.Text_Dunst_Feucht_Innen = New System.Windows.Forms.TextBox()
        Me.Label_Aussenseite_2 = New System.Windows.Forms.Label()
        Me.Label_Temp = New System.Windows.Forms.Label()
        Me.Label_Aussenseite_1 = New System.Windows.Forms.Label()
        Me.Text_RSI = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text_Dunst_Feucht_Aussen = New System.Windows.Forms.TextBox()
        Me.Text_Tau_Temp_Aussen = New System.Windows.Forms.TextBox()
        Me.Text_Dunst_Temp_Innen = New System.Windows.Forms.TextBox()
        Me.Text_Tau_Feucht_Aussen = New System.Windows.Forms.TextBox()
        Me.Label_Innenseite_2 = New System.Windows.Forms.Label()
        Me.Label_Tau_Stunden = New System.Windows.Forms.Label()
        Me.TabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Grafik_Temp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Grafik_Tau, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Grafik_Dunst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Tabelle_Berechnung_rechts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tabelle_Berechnung_links, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grafik_Tabelle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.Frame_Auswertung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Auswertung.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.Frame_Randbedingungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Randbedingungen.SuspendLayout()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Label45)
        Me.UltraTabPageControl2.Controls.Add(Me.Grafik_Temp)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(7, 26)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(886, 482)
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(322, 173)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(245, 13)
        Me.Label45.TabIndex = 1
        Me.Label45.Text = "Achtung!!! Abmessung beeinflusst den Ausdruck!!!"
        Me.Label45.Visible = False
        '
        'Grafik_Temp
        '
        Me.Grafik_Temp.BackColor = System.Drawing.Color.White
        Me.Grafik_Temp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grafik_Temp.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Grafik_Temp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grafik_Temp.Location = New System.Drawing.Point(0, 0)
        Me.Grafik_Temp.Name = "Grafik_Temp"
        Me.Grafik_Temp.Size = New System.Drawing.Size(886, 482)
        Me.Grafik_Temp.TabIndex = 0
        Me.Grafik_Temp.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Zwischenablage1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(186, 28)
        '
        'Menu_Zwischenablage1
        '
        Me.Menu_Zwischenablage1.Name = "Menu_Zwischenablage1"
        Me.Menu_Zwischenablage1.Size = New System.Drawing.Size(185, 24)
        Me.Menu_Zwischenablage1.Text = "Zwischenablage"
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Grafik_Tau)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-7500, -8125)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(886, 482)
        '
        'Grafik_Tau
        '
        Me.Grafik_Tau.BackColor = System.Drawing.Color.White
        Me.Grafik_Tau.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grafik_Tau.ContextMenuStrip = Me.ContextMenuStrip2
        Me.Grafik_Tau.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grafik_Tau.Location = New System.Drawing.Point(0, 0)
        Me.Grafik_Tau.Name = "Grafik_Tau"
        Me.Grafik_Tau.Size = New System.Drawing.Size(886, 482)
        Me.Grafik_Tau.TabIndex = 0
        Me.Grafik_Tau.TabStop = False
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Zwischenablage2})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(186, 28)
        '
        'Menu_Zwischenablage2
        '
        Me.Menu_Zwischenablage2.Name = "Menu_Zwischenablage2"
        Me.Menu_Zwischenablage2.Size = New System.Drawing.Size(185, 24)
        Me.Menu_Zwischenablage2.Text = "Zwischenablage"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Grafik_Dunst)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-7500, -8125)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(886, 482)
        '
        'Grafik_Dunst
        '
        Me.Grafik_Dunst.BackColor = System.Drawing.Color.White
        Me.Grafik_Dunst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grafik_Dunst.ContextMenuStrip = Me.ContextMenuStrip3
        Me.Grafik_Dunst.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grafik_Dunst.Location = New System.Drawing.Point(0, 0)
        Me.Grafik_Dunst.Name = "Grafik_Dunst"
        Me.Grafik_Dunst.Size = New System.Drawing.Size(886, 482)
        Me.Grafik_Dunst.TabIndex = 0
        Me.Grafik_Dunst.TabStop = False
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Zwischenablage3})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(186, 28)
        '
        'Menu_Zwischenablage3
        '
        Me.Menu_Zwischenablage3.Name = "Menu_Zwischenablage3"
        Me.Menu_Zwischenablage3.Size = New System.Drawing.Size(185, 24)
        Me.Menu_Zwischenablage3.Text = "Zwischenablage"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Tabelle_Berechnung_rechts)
        Me.UltraTabPageControl4.Controls.Add(Me.Tabelle_Berechnung_links)
        Me.UltraTabPageControl4.Controls.Add(Me.Grafik_Tabelle)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-7500, -8125)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(886, 482)
        '
        'Tabelle_Berechnung_rechts
        '
        Me.Tabelle_Berechnung_rechts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tabelle_Berechnung_rechts.BackColorBkg = System.Drawing.Color.AliceBlue
        Me.Tabelle_Berechnung_rechts.BackColorFixed = System.Drawing.Color.AliceBlue
        Me.Tabelle_Berechnung_rechts.BorderStyle = CType(1, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
        Me.Tabelle_Berechnung_rechts.Cols = 3
        Me.Tabelle_Berechnung_rechts.ColumnInfo = resources.GetString("Tabelle_Berechnung_rechts.ColumnInfo")
        Me.Tabelle_Berechnung_rechts.FixedCols = 0
        Me.Tabelle_Berechnung_rechts.FixedRows = 2
        Me.Tabelle_Berechnung_rechts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Tabelle_Berechnung_rechts.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.Tabelle_Berechnung_rechts.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.Tabelle_Berechnung_rechts.Location = New System.Drawing.Point(629, 2)
        Me.Tabelle_Berechnung_rechts.Name = "Tabelle_Berechnung_rechts"
        Me.Tabelle_Berechnung_rechts.NodeClosedPicture = Nothing
        Me.Tabelle_Berechnung_rechts.NodeOpenPicture = Nothing
        Me.Tabelle_Berechnung_rechts.OutlineCol = -1
        Me.Tabelle_Berechnung_rechts.RowHeightMax = 18
        Me.Tabelle_Berechnung_rechts.RowHeightMin = 16
        Me.Tabelle_Berechnung_rechts.Rows = 20
        Me.Tabelle_Berechnung_rechts.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Tabelle_Berechnung_rechts.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.Tabelle_Berechnung_rechts.Size = New System.Drawing.Size(154, 340)
        Me.Tabelle_Berechnung_rechts.StyleInfo = resources.GetString("Tabelle_Berechnung_rechts.StyleInfo")
        Me.Tabelle_Berechnung_rechts.TabIndex = 1
        Me.Tabelle_Berechnung_rechts.TreeColor = System.Drawing.Color.DarkGray
        Me.Tabelle_Berechnung_rechts.Visible = False
        '
        'Tabelle_Berechnung_links
        '
        Me.Tabelle_Berechnung_links.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tabelle_Berechnung_links.BackColorBkg = System.Drawing.Color.AliceBlue
        Me.Tabelle_Berechnung_links.BackColorFixed = System.Drawing.Color.AliceBlue
        Me.Tabelle_Berechnung_links.BorderStyle = CType(1, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
        Me.Tabelle_Berechnung_links.Cols = 7
        Me.Tabelle_Berechnung_links.ColumnInfo = resources.GetString("Tabelle_Berechnung_links.ColumnInfo")
        Me.Tabelle_Berechnung_links.Ellipsis = C1.Win.C1FlexGrid.Classic.EllipsisSettings.flexEllipsisEnd
        Me.Tabelle_Berechnung_links.FixedRows = 2
        Me.Tabelle_Berechnung_links.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Tabelle_Berechnung_links.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.Tabelle_Berechnung_links.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.Tabelle_Berechnung_links.Location = New System.Drawing.Point(0, 2)
        Me.Tabelle_Berechnung_links.Name = "Tabelle_Berechnung_links"
        Me.Tabelle_Berechnung_links.NodeClosedPicture = Nothing
        Me.Tabelle_Berechnung_links.NodeOpenPicture = Nothing
        Me.Tabelle_Berechnung_links.OutlineCol = -1
        Me.Tabelle_Berechnung_links.RowHeightMax = 27
        Me.Tabelle_Berechnung_links.RowHeightMin = 16
        Me.Tabelle_Berechnung_links.Rows = 19
        Me.Tabelle_Berechnung_links.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Tabelle_Berechnung_links.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.Tabelle_Berechnung_links.Size = New System.Drawing.Size(631, 340)
        Me.Tabelle_Berechnung_links.StyleInfo = resources.GetString("Tabelle_Berechnung_links.StyleInfo")
        Me.Tabelle_Berechnung_links.TabIndex = 0
        Me.Tabelle_Berechnung_links.TreeColor = System.Drawing.Color.DarkGray
        Me.Tabelle_Berechnung_links.Visible = False
        '
        'Grafik_Tabelle
        '
        Me.Grafik_Tabelle.BackColor = System.Drawing.Color.White
        Me.Grafik_Tabelle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grafik_Tabelle.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Grafik_Tabelle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grafik_Tabelle.Location = New System.Drawing.Point(0, 0)
        Me.Grafik_Tabelle.Name = "Grafik_Tabelle"
        Me.Grafik_Tabelle.Size = New System.Drawing.Size(886, 482)
        Me.Grafik_Tabelle.TabIndex = 2
        Me.Grafik_Tabelle.TabStop = False
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Frame_Auswertung)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-7500, -8125)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(886, 482)
        '
        'Frame_Auswertung
        '
        Me.Frame_Auswertung.Controls.Add(Me.Label_A_Verdunstungsmenge)
        Me.Frame_Auswertung.Controls.Add(Me.Auswertung_Text)
        Me.Frame_Auswertung.Controls.Add(Me.Label_A_Tauwassermenge)
        Me.Frame_Auswertung.Controls.Add(Me.Auswertung_Text_2)
        Me.Frame_Auswertung.Controls.Add(Me.Label34)
        Me.Frame_Auswertung.Controls.Add(Me.Label35)
        Me.Frame_Auswertung.Controls.Add(Me.Text_Dunst_m_W_V)
        Me.Frame_Auswertung.Controls.Add(Me.Label_A_Verdunstungsbereich)
        Me.Frame_Auswertung.Controls.Add(Me.Label_A_Taubereich)
        Me.Frame_Auswertung.Controls.Add(Me.Text_Tau_m_W_T)
        Me.Frame_Auswertung.Controls.Add(Me.Label32)
        Me.Frame_Auswertung.Controls.Add(Me.Label33)
        Me.Frame_Auswertung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Auswertung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopInsideBorder
        Me.Frame_Auswertung.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Auswertung.Name = "Frame_Auswertung"
        Me.Frame_Auswertung.Size = New System.Drawing.Size(886, 482)
        Me.Frame_Auswertung.TabIndex = 2
        Me.Frame_Auswertung.Text = "Auswertung"
        Me.Frame_Auswertung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label_A_Verdunstungsmenge
        '
        Me.Label_A_Verdunstungsmenge.AutoSize = True
        Me.Label_A_Verdunstungsmenge.BackColor = System.Drawing.Color.Transparent
        Me.Label_A_Verdunstungsmenge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_A_Verdunstungsmenge.Location = New System.Drawing.Point(22, 165)
        Me.Label_A_Verdunstungsmenge.Name = "Label_A_Verdunstungsmenge"
        Me.Label_A_Verdunstungsmenge.Size = New System.Drawing.Size(104, 13)
        Me.Label_A_Verdunstungsmenge.TabIndex = 27
        Me.Label_A_Verdunstungsmenge.Text = "Verdunstungsmenge"
        '
        'Auswertung_Text
        '
        Me.Auswertung_Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswertung_Text.Location = New System.Drawing.Point(6, 24)
        Me.Auswertung_Text.Multiline = True
        Me.Auswertung_Text.Name = "Auswertung_Text"
        Me.Auswertung_Text.Size = New System.Drawing.Size(871, 42)
        Me.Auswertung_Text.TabIndex = 0
        Me.Auswertung_Text.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_A_Tauwassermenge
        '
        Me.Label_A_Tauwassermenge.AutoSize = True
        Me.Label_A_Tauwassermenge.BackColor = System.Drawing.Color.Transparent
        Me.Label_A_Tauwassermenge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_A_Tauwassermenge.Location = New System.Drawing.Point(22, 93)
        Me.Label_A_Tauwassermenge.Name = "Label_A_Tauwassermenge"
        Me.Label_A_Tauwassermenge.Size = New System.Drawing.Size(91, 13)
        Me.Label_A_Tauwassermenge.TabIndex = 26
        Me.Label_A_Tauwassermenge.Text = "Tauwassermenge"
        '
        'Auswertung_Text_2
        '
        Me.Auswertung_Text_2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswertung_Text_2.Location = New System.Drawing.Point(196, 72)
        Me.Auswertung_Text_2.Multiline = True
        Me.Auswertung_Text_2.Name = "Auswertung_Text_2"
        Me.Auswertung_Text_2.Size = New System.Drawing.Size(681, 403)
        Me.Auswertung_Text_2.TabIndex = 1
        Me.Auswertung_Text_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Location = New System.Drawing.Point(37, 188)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(28, 13)
        Me.Label34.TabIndex = 25
        Me.Label34.Text = "W,V"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(26, 184)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(15, 13)
        Me.Label35.TabIndex = 24
        Me.Label35.Text = "m"
        '
        'Text_Dunst_m_W_V
        '
        Me.Text_Dunst_m_W_V.Enabled = False
        Me.Text_Dunst_m_W_V.Location = New System.Drawing.Point(83, 181)
        Me.Text_Dunst_m_W_V.Name = "Text_Dunst_m_W_V"
        Me.Text_Dunst_m_W_V.Size = New System.Drawing.Size(92, 20)
        Me.Text_Dunst_m_W_V.TabIndex = 23
        Me.Text_Dunst_m_W_V.Text = "0"
        Me.Text_Dunst_m_W_V.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_A_Verdunstungsbereich
        '
        Me.Label_A_Verdunstungsbereich.AutoSize = True
        Me.Label_A_Verdunstungsbereich.BackColor = System.Drawing.Color.Transparent
        Me.Label_A_Verdunstungsbereich.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_A_Verdunstungsbereich.Location = New System.Drawing.Point(22, 143)
        Me.Label_A_Verdunstungsbereich.Name = "Label_A_Verdunstungsbereich"
        Me.Label_A_Verdunstungsbereich.Size = New System.Drawing.Size(126, 13)
        Me.Label_A_Verdunstungsbereich.TabIndex = 22
        Me.Label_A_Verdunstungsbereich.Text = "Verdunstungsbereich"
        '
        'Label_A_Taubereich
        '
        Me.Label_A_Taubereich.AutoSize = True
        Me.Label_A_Taubereich.BackColor = System.Drawing.Color.Transparent
        Me.Label_A_Taubereich.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_A_Taubereich.Location = New System.Drawing.Point(22, 72)
        Me.Label_A_Taubereich.Name = "Label_A_Taubereich"
        Me.Label_A_Taubereich.Size = New System.Drawing.Size(71, 13)
        Me.Label_A_Taubereich.TabIndex = 12
        Me.Label_A_Taubereich.Text = "Taubereich"
        '
        'Text_Tau_m_W_T
        '
        Me.Text_Tau_m_W_T.Enabled = False
        Me.Text_Tau_m_W_T.Location = New System.Drawing.Point(83, 109)
        Me.Text_Tau_m_W_T.Name = "Text_Tau_m_W_T"
        Me.Text_Tau_m_W_T.Size = New System.Drawing.Size(92, 20)
        Me.Text_Tau_m_W_T.TabIndex = 13
        Me.Text_Tau_m_W_T.Text = "0"
        Me.Text_Tau_m_W_T.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(26, 112)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(15, 13)
        Me.Label32.TabIndex = 14
        Me.Label32.Text = "m"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(37, 116)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(28, 13)
        Me.Label33.TabIndex = 15
        Me.Label33.Text = "W,T"
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.Frame_Randbedingungen)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-7500, -8125)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(886, 482)
        '
        'Frame_Randbedingungen
        '
        Me.Frame_Randbedingungen.Controls.Add(Me.Label4)
        Me.Frame_Randbedingungen.Controls.Add(Me.Label2)
        Me.Frame_Randbedingungen.Controls.Add(Me.Check_DIN_4108_3_2010)
        Me.Frame_Randbedingungen.Controls.Add(Me.Label_Dunst_Saettigungsdampfdruck_Taubereich_Dach)
        Me.Frame_Randbedingungen.Controls.Add(Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach)
        Me.Frame_Randbedingungen.Controls.Add(Me.Label_Dunst_Saettigungsdampfdruck_Taubereich_Wand)
        Me.Frame_Randbedingungen.Controls.Add(Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand)
        Me.Frame_Randbedingungen.Controls.Add(Me.Text_Dunst_Wasserdampfteildruck_Innen)
        Me.Frame_Randbedingungen.Controls.Add(Me.Text_Dunst_Wasserdampfteildruck_Aussen)
        Me.Frame_Randbedingungen.Controls.Add(Me.Label_Wasserdampfteildruck)
        Me.Frame_Randbedingungen.Controls.Add(Me.Text_Tau_Wasserdampfteildruck_Innen)
        Me.Frame_Randbedingungen.Controls.Add(Me.Text_Tau_Wasserdampfteildruck_Aussen)
        Me.Frame_Randbedingungen.Controls.Add(Me.Label1)
        Me.Frame_Randbedingungen.Controls.Add(Me.Check_Dunst_Temp_Dach_Ja)
        Me.Frame_Randbedingungen.Controls.Add(Me.Text_Dunst_Temp_Dach)
        Me.Frame_Randbedingungen.Controls.Add(Me.Label_Feucht)
        Me.Frame_Randbedingungen.Controls.Add(Me.Label_Dunst_Temp_Dach)
        Me.Frame_Randbedingungen.Controls.Add(Me.Text_Dunst_Stunden)
        Me.Frame_Randbedingungen.Controls.Add(Me.Label_Innenseite_1)
        Me.Frame_Randbedingungen.Controls.Add(Me.Text_Tau_Stunden)
        Me.Frame_Randbedingungen.Controls.Add(Me.Label_Verdunstungsperiode)
        Me.Frame_Randbedingungen.Controls.Add(Me.Text_Tau_Feucht_Innen)
        Me.Frame_Randbedingungen.Controls.Add(Me.Text_Tau_Temp_Innen)
        Me.Frame_Randbedingungen.Controls.Add(Me.Text_Dunst_Temp_Aussen)
        Me.Frame_Randbedingungen.Controls.Add(Me.Label_Tauperiode)
        Me.Frame_Randbedingungen.Controls.Add(Me.Text_RSE)
        Me.Frame_Randbedingungen.Controls.Add(Me.Text_Dunst_Feucht_Innen)
        Me.Frame_Randbedingungen.Controls.Add(Me.Label_Aussenseite_2)
        Me.Frame_Randbedingungen.Controls.Add(Me.Label_Temp)
        Me.Frame_Randbedingungen.Controls.Add(Me.Label_Aussenseite_1)
        Me.Frame_Randbedingungen.Controls.Add(Me.Text_RSI)
        Me.Frame_Randbedingungen.Controls.Add(Me.Label3)
        Me.Frame_Randbedingungen.Controls.Add(Me.Text_Dunst_Feucht_Aussen)
        Me.Frame_Randbedingungen.Controls.Add(Me.Text_Tau_Temp_Aussen)
        Me.Frame_Randbedingungen.Controls.Add(Me.Text_Dunst_Temp_Innen)
        Me.Frame_Randbedingungen.Controls.Add(Me.Text_Tau_Feucht_Aussen)
        Me.Frame_Randbedingungen.Controls.Add(Me.Label_Innenseite_2)
        Me.Frame_Randbedingungen.Controls.Add(Me.Label_Tau_Stunden)
        Me.Frame_Randbedingungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Randbedingungen.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopInsideBorder
        Me.Frame_Randbedingungen.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Randbedingungen.Name = "Frame_Randbedingungen"
        Me.Frame_Randbedingungen.Size = New System.Drawing.Size(886, 482)
        Me.Frame_Randbedingungen.TabIndex = 94
        Me.Frame_Randbedingungen.Text = "Randbedingungen"
        Me.Frame_Randbedingungen.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(317, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "se"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(49, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "si"
        '
        'Check_DIN_4108_3_2010
        '
        Me.Check_DIN_4108_3_2010.AutoSize = True
        Me.Check_DIN_4108_3_2010.BackColor = System.Drawing.Color.Transparent
        Me.Check_DIN_4108_3_2010.Enabled = False
        Me.Check_DIN_4108_3_2010.Location = New System.Drawing.Point(205, 317)
        Me.Check_DIN_4108_3_2010.Name = "Check_DIN_4108_3_2010"
        Me.Check_DIN_4108_3_2010.Size = New System.Drawing.Size(123, 17)
        Me.Check_DIN_4108_3_2010.TabIndex = 110
        Me.Check_DIN_4108_3_2010.Text = "DIN 4108-3:2014-11"
        Me.Check_DIN_4108_3_2010.UseVisualStyleBackColor = False
        '
        'Label_Dunst_Saettigungsdampfdruck_Taubereich_Dach
        '
        Me.Label_Dunst_Saettigungsdampfdruck_Taubereich_Dach.AutoSize = True
        Me.Label_Dunst_Saettigungsdampfdruck_Taubereich_Dach.BackColor = System.Drawing.Color.Transparent
        Me.Label_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Location = New System.Drawing.Point(39, 261)
        Me.Label_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Name = "Label_Dunst_Saettigungsdampfdruck_Taubereich_Dach"
        Me.Label_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Size = New System.Drawing.Size(227, 13)
        Me.Label_Dunst_Saettigungsdampfdruck_Taubereich_Dach.TabIndex = 108
        Me.Label_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Text = "Sättigungsdampfdruck Taubereich (Dach) [Pa]"
        '
        'Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach
        '
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.BackColor = System.Drawing.Color.AliceBlue
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Enabled = False
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Location = New System.Drawing.Point(455, 257)
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Name = "Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach"
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Size = New System.Drawing.Size(96, 20)
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.TabIndex = 107
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.Text = "0"
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Dunst_Saettigungsdampfdruck_Taubereich_Wand
        '
        Me.Label_Dunst_Saettigungsdampfdruck_Taubereich_Wand.AutoSize = True
        Me.Label_Dunst_Saettigungsdampfdruck_Taubereich_Wand.BackColor = System.Drawing.Color.Transparent
        Me.Label_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Location = New System.Drawing.Point(39, 235)
        Me.Label_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Name = "Label_Dunst_Saettigungsdampfdruck_Taubereich_Wand"
        Me.Label_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Size = New System.Drawing.Size(230, 13)
        Me.Label_Dunst_Saettigungsdampfdruck_Taubereich_Wand.TabIndex = 105
        Me.Label_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Text = "Sättigungsdampfdruck Taubereich (Wand) [Pa]"
        '
        'Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand
        '
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.BackColor = System.Drawing.Color.AliceBlue
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Enabled = False
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Location = New System.Drawing.Point(455, 231)
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Name = "Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand"
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Size = New System.Drawing.Size(96, 20)
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.TabIndex = 104
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.Text = "0"
        Me.Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Dunst_Wasserdampfteildruck_Innen
        '
        Me.Text_Dunst_Wasserdampfteildruck_Innen.BackColor = System.Drawing.Color.AliceBlue
        Me.Text_Dunst_Wasserdampfteildruck_Innen.Enabled = False
        Me.Text_Dunst_Wasserdampfteildruck_Innen.Location = New System.Drawing.Point(406, 153)
        Me.Text_Dunst_Wasserdampfteildruck_Innen.Name = "Text_Dunst_Wasserdampfteildruck_Innen"
        Me.Text_Dunst_Wasserdampfteildruck_Innen.Size = New System.Drawing.Size(96, 20)
        Me.Text_Dunst_Wasserdampfteildruck_Innen.TabIndex = 100
        Me.Text_Dunst_Wasserdampfteildruck_Innen.Text = "0"
        Me.Text_Dunst_Wasserdampfteildruck_Innen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Dunst_Wasserdampfteildruck_Aussen
        '
        Me.Text_Dunst_Wasserdampfteildruck_Aussen.BackColor = System.Drawing.Color.AliceBlue
        Me.Text_Dunst_Wasserdampfteildruck_Aussen.Enabled = False
        Me.Text_Dunst_Wasserdampfteildruck_Aussen.Location = New System.Drawing.Point(508, 153)
        Me.Text_Dunst_Wasserdampfteildruck_Aussen.Name = "Text_Dunst_Wasserdampfteildruck_Aussen"
        Me.Text_Dunst_Wasserdampfteildruck_Aussen.Size = New System.Drawing.Size(96, 20)
        Me.Text_Dunst_Wasserdampfteildruck_Aussen.TabIndex = 99
        Me.Text_Dunst_Wasserdampfteildruck_Aussen.Text = "0"
        Me.Text_Dunst_Wasserdampfteildruck_Aussen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Wasserdampfteildruck
        '
        Me.Label_Wasserdampfteildruck.AutoSize = True
        Me.Label_Wasserdampfteildruck.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wasserdampfteildruck.Location = New System.Drawing.Point(39, 156)
        Me.Label_Wasserdampfteildruck.Name = "Label_Wasserdampfteildruck"
        Me.Label_Wasserdampfteildruck.Size = New System.Drawing.Size(134, 13)
        Me.Label_Wasserdampfteildruck.TabIndex = 96
        Me.Label_Wasserdampfteildruck.Text = "Wasserdampfteildruck [Pa]"
        '
        'Text_Tau_Wasserdampfteildruck_Innen
        '
        Me.Text_Tau_Wasserdampfteildruck_Innen.BackColor = System.Drawing.Color.AliceBlue
        Me.Text_Tau_Wasserdampfteildruck_Innen.Enabled = False
        Me.Text_Tau_Wasserdampfteildruck_Innen.Location = New System.Drawing.Point(202, 153)
        Me.Text_Tau_Wasserdampfteildruck_Innen.Name = "Text_Tau_Wasserdampfteildruck_Innen"
        Me.Text_Tau_Wasserdampfteildruck_Innen.Size = New System.Drawing.Size(96, 20)
        Me.Text_Tau_Wasserdampfteildruck_Innen.TabIndex = 95
        Me.Text_Tau_Wasserdampfteildruck_Innen.Text = "0"
        Me.Text_Tau_Wasserdampfteildruck_Innen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Tau_Wasserdampfteildruck_Aussen
        '
        Me.Text_Tau_Wasserdampfteildruck_Aussen.BackColor = System.Drawing.Color.AliceBlue
        Me.Text_Tau_Wasserdampfteildruck_Aussen.Enabled = False
        Me.Text_Tau_Wasserdampfteildruck_Aussen.Location = New System.Drawing.Point(304, 153)
        Me.Text_Tau_Wasserdampfteildruck_Aussen.Name = "Text_Tau_Wasserdampfteildruck_Aussen"
        Me.Text_Tau_Wasserdampfteildruck_Aussen.Size = New System.Drawing.Size(96, 20)
        Me.Text_Tau_Wasserdampfteildruck_Aussen.TabIndex = 94
        Me.Text_Tau_Wasserdampfteildruck_Aussen.Text = "0"
        Me.Text_Tau_Wasserdampfteildruck_Aussen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(39, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "R"
        '
        'Check_Dunst_Temp_Dach_Ja
        '
        Me.Check_Dunst_Temp_Dach_Ja.AutoSize = True
        Me.Check_Dunst_Temp_Dach_Ja.BackColor = System.Drawing.Color.Transparent
        Me.Check_Dunst_Temp_Dach_Ja.Enabled = False
        Me.Check_Dunst_Temp_Dach_Ja.Location = New System.Drawing.Point(205, 291)
        Me.Check_Dunst_Temp_Dach_Ja.Name = "Check_Dunst_Temp_Dach_Ja"
        Me.Check_Dunst_Temp_Dach_Ja.Size = New System.Drawing.Size(83, 17)
        Me.Check_Dunst_Temp_Dach_Ja.TabIndex = 93
        Me.Check_Dunst_Temp_Dach_Ja.Text = "Dachbauteil"
        Me.Check_Dunst_Temp_Dach_Ja.UseVisualStyleBackColor = False
        '
        'Text_Dunst_Temp_Dach
        '
        Me.Text_Dunst_Temp_Dach.BackColor = System.Drawing.Color.AliceBlue
        Me.Text_Dunst_Temp_Dach.Enabled = False
        Me.Text_Dunst_Temp_Dach.Location = New System.Drawing.Point(455, 205)
        Me.Text_Dunst_Temp_Dach.Name = "Text_Dunst_Temp_Dach"
        Me.Text_Dunst_Temp_Dach.Size = New System.Drawing.Size(96, 20)
        Me.Text_Dunst_Temp_Dach.TabIndex = 90
        Me.Text_Dunst_Temp_Dach.Text = "0"
        Me.Text_Dunst_Temp_Dach.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Feucht
        '
        Me.Label_Feucht.AutoSize = True
        Me.Label_Feucht.BackColor = System.Drawing.Color.Transparent
        Me.Label_Feucht.Location = New System.Drawing.Point(39, 130)
        Me.Label_Feucht.Name = "Label_Feucht"
        Me.Label_Feucht.Size = New System.Drawing.Size(100, 13)
        Me.Label_Feucht.TabIndex = 12
        Me.Label_Feucht.Text = "relative Feuchte [%]"
        '
        'Label_Dunst_Temp_Dach
        '
        Me.Label_Dunst_Temp_Dach.AutoSize = True
        Me.Label_Dunst_Temp_Dach.BackColor = System.Drawing.Color.Transparent
        Me.Label_Dunst_Temp_Dach.Location = New System.Drawing.Point(39, 209)
        Me.Label_Dunst_Temp_Dach.Name = "Label_Dunst_Temp_Dach"
        Me.Label_Dunst_Temp_Dach.Size = New System.Drawing.Size(164, 13)
        Me.Label_Dunst_Temp_Dach.TabIndex = 91
        Me.Label_Dunst_Temp_Dach.Text = "Oberflächentemperatur Dach [°C]"
        '
        'Text_Dunst_Stunden
        '
        Me.Text_Dunst_Stunden.BackColor = System.Drawing.Color.AliceBlue
        Me.Text_Dunst_Stunden.Enabled = False
        Me.Text_Dunst_Stunden.Location = New System.Drawing.Point(455, 179)
        Me.Text_Dunst_Stunden.Name = "Text_Dunst_Stunden"
        Me.Text_Dunst_Stunden.Size = New System.Drawing.Size(96, 20)
        Me.Text_Dunst_Stunden.TabIndex = 0
        Me.Text_Dunst_Stunden.Text = "0"
        Me.Text_Dunst_Stunden.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Innenseite_1
        '
        Me.Label_Innenseite_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Innenseite_1.Location = New System.Drawing.Point(202, 85)
        Me.Label_Innenseite_1.Name = "Label_Innenseite_1"
        Me.Label_Innenseite_1.Size = New System.Drawing.Size(96, 13)
        Me.Label_Innenseite_1.TabIndex = 7
        Me.Label_Innenseite_1.Text = "Innenseite"
        Me.Label_Innenseite_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Text_Tau_Stunden
        '
        Me.Text_Tau_Stunden.BackColor = System.Drawing.Color.AliceBlue
        Me.Text_Tau_Stunden.Enabled = False
        Me.Text_Tau_Stunden.Location = New System.Drawing.Point(251, 179)
        Me.Text_Tau_Stunden.Name = "Text_Tau_Stunden"
        Me.Text_Tau_Stunden.Size = New System.Drawing.Size(96, 20)
        Me.Text_Tau_Stunden.TabIndex = 0
        Me.Text_Tau_Stunden.Text = "0"
        Me.Text_Tau_Stunden.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Verdunstungsperiode
        '
        Me.Label_Verdunstungsperiode.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verdunstungsperiode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Verdunstungsperiode.Location = New System.Drawing.Point(406, 67)
        Me.Label_Verdunstungsperiode.Name = "Label_Verdunstungsperiode"
        Me.Label_Verdunstungsperiode.Size = New System.Drawing.Size(198, 13)
        Me.Label_Verdunstungsperiode.TabIndex = 89
        Me.Label_Verdunstungsperiode.Text = "Verdunstungsperiode"
        Me.Label_Verdunstungsperiode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Text_Tau_Feucht_Innen
        '
        Me.Text_Tau_Feucht_Innen.BackColor = System.Drawing.Color.AliceBlue
        Me.Text_Tau_Feucht_Innen.Enabled = False
        Me.Text_Tau_Feucht_Innen.Location = New System.Drawing.Point(202, 127)
        Me.Text_Tau_Feucht_Innen.Name = "Text_Tau_Feucht_Innen"
        Me.Text_Tau_Feucht_Innen.Size = New System.Drawing.Size(96, 20)
        Me.Text_Tau_Feucht_Innen.TabIndex = 0
        Me.Text_Tau_Feucht_Innen.Text = "0"
        Me.Text_Tau_Feucht_Innen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Tau_Temp_Innen
        '
        Me.Text_Tau_Temp_Innen.BackColor = System.Drawing.Color.AliceBlue
        Me.Text_Tau_Temp_Innen.Enabled = False
        Me.Text_Tau_Temp_Innen.Location = New System.Drawing.Point(202, 101)
        Me.Text_Tau_Temp_Innen.Name = "Text_Tau_Temp_Innen"
        Me.Text_Tau_Temp_Innen.Size = New System.Drawing.Size(96, 20)
        Me.Text_Tau_Temp_Innen.TabIndex = 0
        Me.Text_Tau_Temp_Innen.Text = "0"
        Me.Text_Tau_Temp_Innen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Dunst_Temp_Aussen
        '
        Me.Text_Dunst_Temp_Aussen.BackColor = System.Drawing.Color.AliceBlue
        Me.Text_Dunst_Temp_Aussen.Enabled = False
        Me.Text_Dunst_Temp_Aussen.Location = New System.Drawing.Point(508, 101)
        Me.Text_Dunst_Temp_Aussen.Name = "Text_Dunst_Temp_Aussen"
        Me.Text_Dunst_Temp_Aussen.Size = New System.Drawing.Size(96, 20)
        Me.Text_Dunst_Temp_Aussen.TabIndex = 0
        Me.Text_Dunst_Temp_Aussen.Text = "0"
        Me.Text_Dunst_Temp_Aussen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Tauperiode
        '
        Me.Label_Tauperiode.BackColor = System.Drawing.Color.Transparent
        Me.Label_Tauperiode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Tauperiode.Location = New System.Drawing.Point(202, 67)
        Me.Label_Tauperiode.Name = "Label_Tauperiode"
        Me.Label_Tauperiode.Size = New System.Drawing.Size(198, 13)
        Me.Label_Tauperiode.TabIndex = 88
        Me.Label_Tauperiode.Text = "Tauperiode"
        Me.Label_Tauperiode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Text_RSE
        '
        Me.Text_RSE.BackColor = System.Drawing.Color.AliceBlue
        Me.Text_RSE.Enabled = False
        Me.Text_RSE.Location = New System.Drawing.Point(406, 36)
        Me.Text_RSE.Name = "Text_RSE"
        Me.Text_RSE.Size = New System.Drawing.Size(96, 20)
        Me.Text_RSE.TabIndex = 0
        Me.Text_RSE.Text = "0"
        Me.Text_RSE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Dunst_Feucht_Innen
        '
        Me.Text_Dunst_Feucht_Innen.BackColor = System.Drawing.Color.AliceBlue
        Me.Text_Dunst_Feucht_Innen.Enabled = False
        Me.Text_Dunst_Feucht_Innen.Location = New System.Drawing.Point(406, 127)
        Me.Text_Dunst_Feucht_Innen.Name = "Text_Dunst_Feucht_Innen"
        Me.Text_Dunst_Feucht_Innen.Size = New System.Drawing.Size(96, 20)
        Me.Text_Dunst_Feucht_Innen.TabIndex = 0
        Me.Text_Dunst_Feucht_Innen.Text = "0"
        Me.Text_Dunst_Feucht_Innen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Aussenseite_2
        '
        Me.Label_Aussenseite_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Aussenseite_2.Location = New System.Drawing.Point(508, 85)
        Me.Label_Aussenseite_2.Name = "Label_Aussenseite_2"
        Me.Label_Aussenseite_2.Size = New System.Drawing.Size(96, 13)
        Me.Label_Aussenseite_2.TabIndex = 9
        Me.Label_Aussenseite_2.Text = "Außenseite"
        Me.Label_Aussenseite_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Temp
        '
        Me.Label_Temp.AutoSize = True
        Me.Label_Temp.BackColor = System.Drawing.Color.Transparent
        Me.Label_Temp.Location = New System.Drawing.Point(39, 104)
        Me.Label_Temp.Name = "Label_Temp"
        Me.Label_Temp.Size = New System.Drawing.Size(95, 13)
        Me.Label_Temp.TabIndex = 5
        Me.Label_Temp.Text = "Lufttemperatur (°C)"
        '
        'Label_Aussenseite_1
        '
        Me.Label_Aussenseite_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Aussenseite_1.Location = New System.Drawing.Point(304, 85)
        Me.Label_Aussenseite_1.Name = "Label_Aussenseite_1"
        Me.Label_Aussenseite_1.Size = New System.Drawing.Size(96, 13)
        Me.Label_Aussenseite_1.TabIndex = 9
        Me.Label_Aussenseite_1.Text = "Außenseite"
        Me.Label_Aussenseite_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Text_RSI
        '
        Me.Text_RSI.BackColor = System.Drawing.Color.AliceBlue
        Me.Text_RSI.Enabled = False
        Me.Text_RSI.Location = New System.Drawing.Point(202, 36)
        Me.Text_RSI.Name = "Text_RSI"
        Me.Text_RSI.Size = New System.Drawing.Size(96, 20)
        Me.Text_RSI.TabIndex = 0
        Me.Text_RSI.Text = "0"
        Me.Text_RSI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(307, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "R"
        '
        'Text_Dunst_Feucht_Aussen
        '
        Me.Text_Dunst_Feucht_Aussen.BackColor = System.Drawing.Color.AliceBlue
        Me.Text_Dunst_Feucht_Aussen.Enabled = False
        Me.Text_Dunst_Feucht_Aussen.Location = New System.Drawing.Point(508, 127)
        Me.Text_Dunst_Feucht_Aussen.Name = "Text_Dunst_Feucht_Aussen"
        Me.Text_Dunst_Feucht_Aussen.Size = New System.Drawing.Size(96, 20)
        Me.Text_Dunst_Feucht_Aussen.TabIndex = 0
        Me.Text_Dunst_Feucht_Aussen.Text = "0"
        Me.Text_Dunst_Feucht_Aussen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Tau_Temp_Aussen
        '
        Me.Text_Tau_Temp_Aussen.BackColor = System.Drawing.Color.AliceBlue
        Me.Text_Tau_Temp_Aussen.Enabled = False
        Me.Text_Tau_Temp_Aussen.Location = New System.Drawing.Point(304, 101)
        Me.Text_Tau_Temp_Aussen.Name = "Text_Tau_Temp_Aussen"
        Me.Text_Tau_Temp_Aussen.Size = New System.Drawing.Size(96, 20)
        Me.Text_Tau_Temp_Aussen.TabIndex = 0
        Me.Text_Tau_Temp_Aussen.Text = "0"
        Me.Text_Tau_Temp_Aussen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Dunst_Temp_Innen
        '
        Me.Text_Dunst_Temp_Innen.BackColor = System.Drawing.Color.AliceBlue
        Me.Text_Dunst_Temp_Innen.Enabled = False
        Me.Text_Dunst_Temp_Innen.Location = New System.Drawing.Point(406, 101)
        Me.Text_Dunst_Temp_Innen.Name = "Text_Dunst_Temp_Innen"
        Me.Text_Dunst_Temp_Innen.Size = New System.Drawing.Size(96, 20)
        Me.Text_Dunst_Temp_Innen.TabIndex = 0
        Me.Text_Dunst_Temp_Innen.Text = "0"
        Me.Text_Dunst_Temp_Innen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Tau_Feucht_Aussen
        '
        Me.Text_Tau_Feucht_Aussen.BackColor = System.Drawing.Color.AliceBlue
        Me.Text_Tau_Feucht_Aussen.Enabled = False
        Me.Text_Tau_Feucht_Aussen.Location = New System.Drawing.Point(304, 127)
        Me.Text_Tau_Feucht_Aussen.Name = "Text_Tau_Feucht_Aussen"
        Me.Text_Tau_Feucht_Aussen.Size = New System.Drawing.Size(96, 20)
        Me.Text_Tau_Feucht_Aussen.TabIndex = 0
        Me.Text_Tau_Feucht_Aussen.Text = "0"
        Me.Text_Tau_Feucht_Aussen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Innenseite_2
        '
        Me.Label_Innenseite_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Innenseite_2.Location = New System.Drawing.Point(406, 85)
        Me.Label_Innenseite_2.Name = "Label_Innenseite_2"
        Me.Label_Innenseite_2.Size = New System.Drawing.Size(96, 13)
        Me.Label_Innenseite_2.TabIndex = 7
        Me.Label_Innenseite_2.Text = "Innenseite"
        Me.Label_Innenseite_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Tau_Stunden
        '
        Me.Label_Tau_Stunden.AutoSize = True
        Me.Label_Tau_Stunden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Tau_Stunden.Location = New System.Drawing.Point(39, 182)
        Me.Label_Tau_Stunden.Name = "Label_Tau_Stunden"
        Me.Label_Tau_Stunden.Size = New System.Drawing.Size(126, 13)
        Me.Label_Tau_Stunden.TabIndex = 17
        Me.Label_Tau_Stunden.Text = "Dauer der Tauperiode [h]"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl2)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl3)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl4)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl5)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl6)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.TabControl.Size = New System.Drawing.Size(900, 515)
        Me.TabControl.Style = CType(4, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Appearance7.BackColor = System.Drawing.Color.AliceBlue
        Me.TabControl.TabHeaderAreaAppearance = Appearance7
        Me.TabControl.TabIndex = 12
        Me.TabControl.TabLayoutStyle = CType(3, Infragistics.Win.UltraWinTabs.TabLayoutStyle)
        Me.TabControl.TabPageMargins.Bottom = 5
        Me.TabControl.TabPageMargins.Left = 5
        Me.TabControl.TabPageMargins.Right = 5
        Me.TabControl.TabPageMargins.Top = 5
        Tab1.TabPage = Me.UltraTabPageControl2
        Tab1.Text = "Temperaturverlauf"
        Tab2.TabPage = Me.UltraTabPageControl1
        Tab2.Text = "Tauperiode"
        Tab3.TabPage = Me.UltraTabPageControl3
        Tab3.Text = "Verdunstungsperiode"
        Tab4.TabPage = Me.UltraTabPageControl4
        Tab4.Text = "Berechnungstabelle"
        Tab5.TabPage = Me.UltraTabPageControl5
        Tab5.Text = "Auswertung"
        Tab6.TabPage = Me.UltraTabPageControl6
        Tab6.Text = "Randbedingungen"
        Me.TabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab1, Tab2, Tab3, Tab4, Tab5, Tab6})
        Me.TabControl.ViewStyle = CType(4, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(886, 482)
        '
        'GlaserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.TabControl)
        Me.Name = "GlaserControl"
        Me.Size = New System.Drawing.Size(900, 515)
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.Grafik_Temp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Grafik_Tau, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Grafik_Dunst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Tabelle_Berechnung_rechts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tabelle_Berechnung_links, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grafik_Tabelle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.Frame_Auswertung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Auswertung.ResumeLayout(False)
        Me.Frame_Auswertung.PerformLayout()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.Frame_Randbedingungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Randbedingungen.ResumeLayout(False)
        Me.Frame_Randbedingungen.PerformLayout()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
