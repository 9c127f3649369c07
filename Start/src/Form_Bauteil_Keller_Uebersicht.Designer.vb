<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Bauteil_Keller_Uebersicht
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Bauteil_Keller_Uebersicht))
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.BoxBauteilueberblick = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label_Gesamt_Aussenflaeche = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label_Gesamt_Flaeche = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label_Gesamt_Innenflaeche = New System.Windows.Forms.Label()
        Me.Label_Gesamt_Innenflaeche_Wert = New System.Windows.Forms.Label()
        Me.Label_Gesamt_Flaeche_Wert = New System.Windows.Forms.Label()
        Me.Label_Gesamt_Aussenflaeche_Wert = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.MenuBearbeiten = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuLoeschen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuHochschieben = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuRunterschieben = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuKopieren = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuEinfuegen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.FlexGrid = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.CMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMenuBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuHochschieben = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuRunterschieben = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CMenuKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuEinfuegen = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.BoxBauteilueberblick, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BoxBauteilueberblick.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.FlexGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMenu.SuspendLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.BoxBauteilueberblick)
        Me.UltraTabPageControl1.Controls.Add(Me.ToolStrip1)
        Me.UltraTabPageControl1.Controls.Add(Me.FlexGrid)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(6, 28)
        Me.UltraTabPageControl1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(777, 540)
        '
        'BoxBauteilueberblick
        '
        Me.BoxBauteilueberblick.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BoxBauteilueberblick.Controls.Add(Me.Label6)
        Me.BoxBauteilueberblick.Controls.Add(Me.Label_Gesamt_Aussenflaeche)
        Me.BoxBauteilueberblick.Controls.Add(Me.Label7)
        Me.BoxBauteilueberblick.Controls.Add(Me.Label_Gesamt_Flaeche)
        Me.BoxBauteilueberblick.Controls.Add(Me.Label8)
        Me.BoxBauteilueberblick.Controls.Add(Me.Label_Gesamt_Innenflaeche)
        Me.BoxBauteilueberblick.Controls.Add(Me.Label_Gesamt_Innenflaeche_Wert)
        Me.BoxBauteilueberblick.Controls.Add(Me.Label_Gesamt_Flaeche_Wert)
        Me.BoxBauteilueberblick.Controls.Add(Me.Label_Gesamt_Aussenflaeche_Wert)
        Me.BoxBauteilueberblick.Location = New System.Drawing.Point(0, 446)
        Me.BoxBauteilueberblick.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.BoxBauteilueberblick.Name = "BoxBauteilueberblick"
        Me.BoxBauteilueberblick.Size = New System.Drawing.Size(360, 95)
        Me.BoxBauteilueberblick.TabIndex = 7
        Me.BoxBauteilueberblick.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(304, 62)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 17)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "m²"
        '
        'Label_Gesamt_Aussenflaeche
        '
        Me.Label_Gesamt_Aussenflaeche.AutoSize = True
        Me.Label_Gesamt_Aussenflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gesamt_Aussenflaeche.Location = New System.Drawing.Point(19, 39)
        Me.Label_Gesamt_Aussenflaeche.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Gesamt_Aussenflaeche.Name = "Label_Gesamt_Aussenflaeche"
        Me.Label_Gesamt_Aussenflaeche.Size = New System.Drawing.Size(146, 17)
        Me.Label_Gesamt_Aussenflaeche.TabIndex = 1
        Me.Label_Gesamt_Aussenflaeche.Text = "Fläche Außenbauteile"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(304, 39)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 17)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "m²"
        '
        'Label_Gesamt_Flaeche
        '
        Me.Label_Gesamt_Flaeche.AutoSize = True
        Me.Label_Gesamt_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gesamt_Flaeche.Location = New System.Drawing.Point(19, 17)
        Me.Label_Gesamt_Flaeche.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Gesamt_Flaeche.Name = "Label_Gesamt_Flaeche"
        Me.Label_Gesamt_Flaeche.Size = New System.Drawing.Size(95, 17)
        Me.Label_Gesamt_Flaeche.TabIndex = 0
        Me.Label_Gesamt_Flaeche.Text = "Gesamtfläche"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(304, 17)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 17)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "m²"
        '
        'Label_Gesamt_Innenflaeche
        '
        Me.Label_Gesamt_Innenflaeche.AutoSize = True
        Me.Label_Gesamt_Innenflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gesamt_Innenflaeche.Location = New System.Drawing.Point(19, 62)
        Me.Label_Gesamt_Innenflaeche.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Gesamt_Innenflaeche.Name = "Label_Gesamt_Innenflaeche"
        Me.Label_Gesamt_Innenflaeche.Size = New System.Drawing.Size(139, 17)
        Me.Label_Gesamt_Innenflaeche.TabIndex = 2
        Me.Label_Gesamt_Innenflaeche.Text = "Fläche Innenbauteile"
        '
        'Label_Gesamt_Innenflaeche_Wert
        '
        Me.Label_Gesamt_Innenflaeche_Wert.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gesamt_Innenflaeche_Wert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Gesamt_Innenflaeche_Wert.Location = New System.Drawing.Point(208, 63)
        Me.Label_Gesamt_Innenflaeche_Wert.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Gesamt_Innenflaeche_Wert.Name = "Label_Gesamt_Innenflaeche_Wert"
        Me.Label_Gesamt_Innenflaeche_Wert.Size = New System.Drawing.Size(96, 16)
        Me.Label_Gesamt_Innenflaeche_Wert.TabIndex = 5
        Me.Label_Gesamt_Innenflaeche_Wert.Text = "0,00"
        Me.Label_Gesamt_Innenflaeche_Wert.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Gesamt_Flaeche_Wert
        '
        Me.Label_Gesamt_Flaeche_Wert.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gesamt_Flaeche_Wert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Gesamt_Flaeche_Wert.Location = New System.Drawing.Point(208, 18)
        Me.Label_Gesamt_Flaeche_Wert.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Gesamt_Flaeche_Wert.Name = "Label_Gesamt_Flaeche_Wert"
        Me.Label_Gesamt_Flaeche_Wert.Size = New System.Drawing.Size(96, 16)
        Me.Label_Gesamt_Flaeche_Wert.TabIndex = 3
        Me.Label_Gesamt_Flaeche_Wert.Text = "0,00"
        Me.Label_Gesamt_Flaeche_Wert.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Gesamt_Aussenflaeche_Wert
        '
        Me.Label_Gesamt_Aussenflaeche_Wert.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gesamt_Aussenflaeche_Wert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Gesamt_Aussenflaeche_Wert.Location = New System.Drawing.Point(208, 41)
        Me.Label_Gesamt_Aussenflaeche_Wert.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label_Gesamt_Aussenflaeche_Wert.Name = "Label_Gesamt_Aussenflaeche_Wert"
        Me.Label_Gesamt_Aussenflaeche_Wert.Size = New System.Drawing.Size(96, 16)
        Me.Label_Gesamt_Aussenflaeche_Wert.TabIndex = 4
        Me.Label_Gesamt_Aussenflaeche_Wert.Text = "0,00"
        Me.Label_Gesamt_Aussenflaeche_Wert.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuBearbeiten, Me.ToolStripSeparator1, Me.MenuLoeschen, Me.ToolStripSeparator2, Me.MenuHochschieben, Me.ToolStripSeparator3, Me.MenuRunterschieben, Me.ToolStripSeparator4, Me.MenuKopieren, Me.ToolStripSeparator5, Me.MenuEinfuegen, Me.ToolStripSeparator6})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(777, 27)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'MenuBearbeiten
        '
        Me.MenuBearbeiten.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuBearbeiten.Image = CType(resources.GetObject("MenuBearbeiten.Image"), System.Drawing.Image)
        Me.MenuBearbeiten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuBearbeiten.Name = "MenuBearbeiten"
        Me.MenuBearbeiten.Size = New System.Drawing.Size(85, 24)
        Me.MenuBearbeiten.Text = "Bearbeiten"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'MenuLoeschen
        '
        Me.MenuLoeschen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuLoeschen.Image = CType(resources.GetObject("MenuLoeschen.Image"), System.Drawing.Image)
        Me.MenuLoeschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuLoeschen.Name = "MenuLoeschen"
        Me.MenuLoeschen.Size = New System.Drawing.Size(66, 24)
        Me.MenuLoeschen.Text = "Löschen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'MenuHochschieben
        '
        Me.MenuHochschieben.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuHochschieben.Image = CType(resources.GetObject("MenuHochschieben.Image"), System.Drawing.Image)
        Me.MenuHochschieben.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuHochschieben.Name = "MenuHochschieben"
        Me.MenuHochschieben.Size = New System.Drawing.Size(106, 24)
        Me.MenuHochschieben.Text = "Hochschieben"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'MenuRunterschieben
        '
        Me.MenuRunterschieben.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuRunterschieben.Image = CType(resources.GetObject("MenuRunterschieben.Image"), System.Drawing.Image)
        Me.MenuRunterschieben.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuRunterschieben.Name = "MenuRunterschieben"
        Me.MenuRunterschieben.Size = New System.Drawing.Size(114, 24)
        Me.MenuRunterschieben.Text = "Runterschieben"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 27)
        '
        'MenuKopieren
        '
        Me.MenuKopieren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuKopieren.Image = CType(resources.GetObject("MenuKopieren.Image"), System.Drawing.Image)
        Me.MenuKopieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuKopieren.Name = "MenuKopieren"
        Me.MenuKopieren.Size = New System.Drawing.Size(73, 24)
        Me.MenuKopieren.Text = "Kopieren"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 27)
        '
        'MenuEinfuegen
        '
        Me.MenuEinfuegen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuEinfuegen.Enabled = False
        Me.MenuEinfuegen.Image = CType(resources.GetObject("MenuEinfuegen.Image"), System.Drawing.Image)
        Me.MenuEinfuegen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuEinfuegen.Name = "MenuEinfuegen"
        Me.MenuEinfuegen.Size = New System.Drawing.Size(79, 24)
        Me.MenuEinfuegen.Text = "Einfuegen"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 27)
        '
        'FlexGrid
        '
        Me.FlexGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlexGrid.BackColorBkg = System.Drawing.Color.Transparent
        Me.FlexGrid.BackColorFixed = System.Drawing.Color.AliceBlue
        Me.FlexGrid.Cols = 4
        Me.FlexGrid.ColumnInfo = resources.GetString("FlexGrid.ColumnInfo")
        Me.FlexGrid.ContextMenuStrip = Me.CMenu
        Me.FlexGrid.FixedCols = 0
        Me.FlexGrid.FixedRows = 0
        Me.FlexGrid.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.FlexGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FlexGrid.GridColorFixed = System.Drawing.Color.Black
        Me.FlexGrid.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridSkipHorz
        Me.FlexGrid.Location = New System.Drawing.Point(0, 30)
        Me.FlexGrid.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FlexGrid.Name = "FlexGrid"
        Me.FlexGrid.NodeClosedPicture = Nothing
        Me.FlexGrid.NodeOpenPicture = Nothing
        Me.FlexGrid.OutlineCol = -1
        Me.FlexGrid.Rows = 51
        Me.FlexGrid.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.FlexGrid.SheetBorder = System.Drawing.SystemColors.WindowText
        Me.FlexGrid.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.FlexGrid.Size = New System.Drawing.Size(776, 408)
        Me.FlexGrid.StyleInfo = resources.GetString("FlexGrid.StyleInfo")
        Me.FlexGrid.TabIndex = 0
        Me.FlexGrid.TreeColor = System.Drawing.Color.DarkGray
        Me.FlexGrid.Visible = False
        '
        'CMenu
        '
        Me.CMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.CMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMenuBearbeiten, Me.CMenuLoeschen, Me.CMenuHochschieben, Me.CMenuRunterschieben, Me.ToolStripMenuItem1, Me.CMenuKopieren, Me.CMenuEinfuegen})
        Me.CMenu.Name = "CMenu"
        Me.CMenu.Size = New System.Drawing.Size(180, 154)
        Me.CMenu.Text = "Bearbeiten"
        '
        'CMenuBearbeiten
        '
        Me.CMenuBearbeiten.Name = "CMenuBearbeiten"
        Me.CMenuBearbeiten.Size = New System.Drawing.Size(179, 24)
        Me.CMenuBearbeiten.Text = "Bearbeiten"
        '
        'CMenuLoeschen
        '
        Me.CMenuLoeschen.Name = "CMenuLoeschen"
        Me.CMenuLoeschen.Size = New System.Drawing.Size(179, 24)
        Me.CMenuLoeschen.Text = "Loeschen"
        '
        'CMenuHochschieben
        '
        Me.CMenuHochschieben.Name = "CMenuHochschieben"
        Me.CMenuHochschieben.Size = New System.Drawing.Size(179, 24)
        Me.CMenuHochschieben.Text = "Hochschieben"
        '
        'CMenuRunterschieben
        '
        Me.CMenuRunterschieben.Name = "CMenuRunterschieben"
        Me.CMenuRunterschieben.Size = New System.Drawing.Size(179, 24)
        Me.CMenuRunterschieben.Text = "Runterschieben"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(176, 6)
        '
        'CMenuKopieren
        '
        Me.CMenuKopieren.Name = "CMenuKopieren"
        Me.CMenuKopieren.Size = New System.Drawing.Size(179, 24)
        Me.CMenuKopieren.Text = "Kopieren"
        '
        'CMenuEinfuegen
        '
        Me.CMenuEinfuegen.Enabled = False
        Me.CMenuEinfuegen.Name = "CMenuEinfuegen"
        Me.CMenuEinfuegen.Size = New System.Drawing.Size(179, 24)
        Me.CMenuEinfuegen.Text = "Einfügen"
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'Timer2
        '
        Me.Timer2.Interval = 200
        '
        'UltraTabControl
        '
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl.Size = New System.Drawing.Size(789, 574)
        Me.UltraTabControl.TabIndex = 5
        Me.UltraTabControl.TabPageMargins.Bottom = 5
        Me.UltraTabControl.TabPageMargins.Left = 5
        Me.UltraTabControl.TabPageMargins.Right = 5
        Me.UltraTabControl.TabPageMargins.Top = 5
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Übersicht"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(777, 540)
        '
        'Form_Bauteil_Keller_Uebersicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(789, 574)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "Form_Bauteil_Keller_Uebersicht"
        Me.Text = "Form_Bauteil_Keller_Uebersicht"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.BoxBauteilueberblick, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxBauteilueberblick.ResumeLayout(False)
        Me.BoxBauteilueberblick.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.FlexGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMenu.ResumeLayout(False)
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents MenuBearbeiten As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents MenuLoeschen As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents MenuHochschieben As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents MenuRunterschieben As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents FlexGrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Timer2 As Timer
    Friend WithEvents CMenu As ContextMenuStrip
    Friend WithEvents CMenuBearbeiten As ToolStripMenuItem
    Friend WithEvents CMenuLoeschen As ToolStripMenuItem
    Friend WithEvents CMenuHochschieben As ToolStripMenuItem
    Friend WithEvents CMenuRunterschieben As ToolStripMenuItem
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents BoxBauteilueberblick As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label_Gesamt_Aussenflaeche As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label_Gesamt_Flaeche As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label_Gesamt_Innenflaeche As Label
    Friend WithEvents Label_Gesamt_Innenflaeche_Wert As Label
    Friend WithEvents Label_Gesamt_Flaeche_Wert As Label
    Friend WithEvents Label_Gesamt_Aussenflaeche_Wert As Label
    Friend WithEvents MenuKopieren As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents MenuEinfuegen As ToolStripButton
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents CMenuKopieren As ToolStripMenuItem
    Friend WithEvents CMenuEinfuegen As ToolStripMenuItem
End Class
