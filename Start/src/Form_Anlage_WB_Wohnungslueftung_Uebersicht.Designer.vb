<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Anlage_WB_Wohnungslueftung_Uebersicht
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Anlage_WB_Wohnungslueftung_Uebersicht))
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.ListView = New System.Windows.Forms.ListView()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.ListView_Ref = New System.Windows.Forms.ListView()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.SplitContainer = New System.Windows.Forms.SplitContainer()
        Me.FlexGrid = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.MenuBearbeiten = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuLoeschen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuHochschieben = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuRunterschieben = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenueSpeichern = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenueLaden = New System.Windows.Forms.ToolStripButton()
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMenuBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuHochschieben = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuRunterschieben = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenueReferenzanlagen = New System.Windows.Forms.ToolStripSplitButton()
        Me.Menue_Ref_EFH_2026 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menue_Ref_MFH_2026 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menue_Ref_EFH_2024 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menue_Ref_MFH_2024 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        CType(Me.FlexGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.CMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.ListView)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(650, 160)
        '
        'ListView
        '
        Me.ListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView.FullRowSelect = True
        Me.ListView.HideSelection = False
        Me.ListView.Location = New System.Drawing.Point(0, 0)
        Me.ListView.MultiSelect = False
        Me.ListView.Name = "ListView"
        Me.ListView.Size = New System.Drawing.Size(650, 160)
        Me.ListView.TabIndex = 8
        Me.ListView.UseCompatibleStateImageBehavior = False
        Me.ListView.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.ListView_Ref)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(558, 160)
        '
        'ListView_Ref
        '
        Me.ListView_Ref.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_Ref.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_Ref.FullRowSelect = True
        Me.ListView_Ref.HideSelection = False
        Me.ListView_Ref.Location = New System.Drawing.Point(0, 0)
        Me.ListView_Ref.MultiSelect = False
        Me.ListView_Ref.Name = "ListView_Ref"
        Me.ListView_Ref.Size = New System.Drawing.Size(558, 160)
        Me.ListView_Ref.TabIndex = 7
        Me.ListView_Ref.UseCompatibleStateImageBehavior = False
        Me.ListView_Ref.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.SplitContainer)
        Me.UltraTabPageControl1.Controls.Add(Me.ToolStrip1)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(6, 27)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(672, 433)
        '
        'SplitContainer
        '
        Me.SplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer.Location = New System.Drawing.Point(0, 25)
        Me.SplitContainer.Name = "SplitContainer"
        Me.SplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer.Panel1
        '
        Me.SplitContainer.Panel1.Controls.Add(Me.FlexGrid)
        '
        'SplitContainer.Panel2
        '
        Me.SplitContainer.Panel2.Controls.Add(Me.UltraTabControl2)
        Me.SplitContainer.Size = New System.Drawing.Size(672, 408)
        Me.SplitContainer.SplitterDistance = 201
        Me.SplitContainer.TabIndex = 9
        '
        'FlexGrid
        '
        Me.FlexGrid.BackColorBkg = System.Drawing.Color.Transparent
        Me.FlexGrid.BackColorFixed = System.Drawing.Color.AliceBlue
        Me.FlexGrid.Cols = 4
        Me.FlexGrid.ColumnInfo = resources.GetString("FlexGrid.ColumnInfo")
        Me.FlexGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexGrid.FixedCols = 0
        Me.FlexGrid.FixedRows = 0
        Me.FlexGrid.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.FlexGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FlexGrid.GridColorFixed = System.Drawing.Color.Black
        Me.FlexGrid.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridSkipHorz
        Me.FlexGrid.Location = New System.Drawing.Point(0, 0)
        Me.FlexGrid.Name = "FlexGrid"
        Me.FlexGrid.NodeClosedPicture = Nothing
        Me.FlexGrid.NodeOpenPicture = Nothing
        Me.FlexGrid.OutlineCol = -1
        Me.FlexGrid.Rows = 51
        Me.FlexGrid.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.FlexGrid.SheetBorder = System.Drawing.SystemColors.WindowText
        Me.FlexGrid.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.FlexGrid.Size = New System.Drawing.Size(672, 201)
        Me.FlexGrid.StyleInfo = resources.GetString("FlexGrid.StyleInfo")
        Me.FlexGrid.TabIndex = 0
        Me.FlexGrid.TreeColor = System.Drawing.Color.DarkGray
        Me.FlexGrid.Visible = False
        '
        'UltraTabControl2
        '
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl2.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl2.Name = "UltraTabControl2"
        Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl2.Size = New System.Drawing.Size(672, 203)
        Me.UltraTabControl2.TabIndex = 9
        Me.UltraTabControl2.TabPageMargins.Bottom = 10
        Me.UltraTabControl2.TabPageMargins.Left = 10
        Me.UltraTabControl2.TabPageMargins.Right = 10
        Me.UltraTabControl2.TabPageMargins.Top = 10
        UltraTab7.TabPage = Me.UltraTabPageControl2
        UltraTab7.Text = "Übersicht Projekt"
        UltraTab1.TabPage = Me.UltraTabPageControl4
        UltraTab1.Text = "Übersicht Referenzgebäude"
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab7, UltraTab1})
        Me.UltraTabControl2.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(650, 160)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuBearbeiten, Me.ToolStripSeparator1, Me.MenuLoeschen, Me.ToolStripSeparator2, Me.MenuHochschieben, Me.ToolStripSeparator3, Me.MenuRunterschieben, Me.ToolStripSeparator4, Me.MenueSpeichern, Me.ToolStripSeparator5, Me.MenueLaden, Me.ToolStripSeparator6, Me.MenueReferenzanlagen})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(672, 25)
        Me.ToolStrip1.TabIndex = 6
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'MenuBearbeiten
        '
        Me.MenuBearbeiten.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuBearbeiten.Image = CType(resources.GetObject("MenuBearbeiten.Image"), System.Drawing.Image)
        Me.MenuBearbeiten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuBearbeiten.Name = "MenuBearbeiten"
        Me.MenuBearbeiten.Size = New System.Drawing.Size(67, 22)
        Me.MenuBearbeiten.Text = "Bearbeiten"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'MenuLoeschen
        '
        Me.MenuLoeschen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuLoeschen.Image = CType(resources.GetObject("MenuLoeschen.Image"), System.Drawing.Image)
        Me.MenuLoeschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuLoeschen.Name = "MenuLoeschen"
        Me.MenuLoeschen.Size = New System.Drawing.Size(55, 22)
        Me.MenuLoeschen.Text = "Löschen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'MenuHochschieben
        '
        Me.MenuHochschieben.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuHochschieben.Image = CType(resources.GetObject("MenuHochschieben.Image"), System.Drawing.Image)
        Me.MenuHochschieben.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuHochschieben.Name = "MenuHochschieben"
        Me.MenuHochschieben.Size = New System.Drawing.Size(87, 22)
        Me.MenuHochschieben.Text = "Hochschieben"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'MenuRunterschieben
        '
        Me.MenuRunterschieben.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuRunterschieben.Image = CType(resources.GetObject("MenuRunterschieben.Image"), System.Drawing.Image)
        Me.MenuRunterschieben.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuRunterschieben.Name = "MenuRunterschieben"
        Me.MenuRunterschieben.Size = New System.Drawing.Size(93, 22)
        Me.MenuRunterschieben.Text = "Runterschieben"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'MenueSpeichern
        '
        Me.MenueSpeichern.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenueSpeichern.Image = CType(resources.GetObject("MenueSpeichern.Image"), System.Drawing.Image)
        Me.MenueSpeichern.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenueSpeichern.Name = "MenueSpeichern"
        Me.MenueSpeichern.Size = New System.Drawing.Size(63, 22)
        Me.MenueSpeichern.Text = "Speichern"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'MenueLaden
        '
        Me.MenueLaden.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenueLaden.Image = CType(resources.GetObject("MenueLaden.Image"), System.Drawing.Image)
        Me.MenueLaden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenueLaden.Name = "MenueLaden"
        Me.MenueLaden.Size = New System.Drawing.Size(43, 22)
        Me.MenueLaden.Text = "Laden"
        '
        'UltraTabControl
        '
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl.Size = New System.Drawing.Size(684, 466)
        Me.UltraTabControl.TabIndex = 11
        Me.UltraTabControl.TabPageMargins.Bottom = 5
        Me.UltraTabControl.TabPageMargins.Left = 5
        Me.UltraTabControl.TabPageMargins.Right = 5
        Me.UltraTabControl.TabPageMargins.Top = 5
        UltraTab8.TabPage = Me.UltraTabPageControl1
        UltraTab8.Text = "Übersicht"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab8})
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(672, 433)
        '
        'Timer3
        '
        Me.Timer3.Interval = 200
        '
        'Timer2
        '
        Me.Timer2.Interval = 200
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'CMenu
        '
        Me.CMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMenuBearbeiten, Me.CMenuLoeschen, Me.CMenuHochschieben, Me.CMenuRunterschieben})
        Me.CMenu.Name = "CMenu"
        Me.CMenu.Size = New System.Drawing.Size(157, 92)
        Me.CMenu.Text = "Bearbeiten"
        '
        'CMenuBearbeiten
        '
        Me.CMenuBearbeiten.Name = "CMenuBearbeiten"
        Me.CMenuBearbeiten.Size = New System.Drawing.Size(156, 22)
        Me.CMenuBearbeiten.Text = "Bearbeiten"
        '
        'CMenuLoeschen
        '
        Me.CMenuLoeschen.Name = "CMenuLoeschen"
        Me.CMenuLoeschen.Size = New System.Drawing.Size(156, 22)
        Me.CMenuLoeschen.Text = "Loeschen"
        '
        'CMenuHochschieben
        '
        Me.CMenuHochschieben.Name = "CMenuHochschieben"
        Me.CMenuHochschieben.Size = New System.Drawing.Size(156, 22)
        Me.CMenuHochschieben.Text = "Hochschieben"
        '
        'CMenuRunterschieben
        '
        Me.CMenuRunterschieben.Name = "CMenuRunterschieben"
        Me.CMenuRunterschieben.Size = New System.Drawing.Size(156, 22)
        Me.CMenuRunterschieben.Text = "Runterschieben"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'MenueReferenzanlagen
        '
        Me.MenueReferenzanlagen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenueReferenzanlagen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menue_Ref_EFH_2026, Me.Menue_Ref_MFH_2026, Me.Menue_Ref_EFH_2024, Me.Menue_Ref_MFH_2024})
        Me.MenueReferenzanlagen.Image = CType(resources.GetObject("MenueReferenzanlagen.Image"), System.Drawing.Image)
        Me.MenueReferenzanlagen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenueReferenzanlagen.Name = "MenueReferenzanlagen"
        Me.MenueReferenzanlagen.Size = New System.Drawing.Size(110, 22)
        Me.MenueReferenzanlagen.Text = "Referenzanlagen"
        '
        'Menue_Ref_EFH_2026
        '
        Me.Menue_Ref_EFH_2026.Name = "Menue_Ref_EFH_2026"
        Me.Menue_Ref_EFH_2026.Size = New System.Drawing.Size(180, 22)
        Me.Menue_Ref_EFH_2026.Text = "EFH 2026"
        '
        'Menue_Ref_MFH_2026
        '
        Me.Menue_Ref_MFH_2026.Name = "Menue_Ref_MFH_2026"
        Me.Menue_Ref_MFH_2026.Size = New System.Drawing.Size(180, 22)
        Me.Menue_Ref_MFH_2026.Text = "MFH 2026"
        '
        'Menue_Ref_EFH_2024
        '
        Me.Menue_Ref_EFH_2024.Name = "Menue_Ref_EFH_2024"
        Me.Menue_Ref_EFH_2024.Size = New System.Drawing.Size(180, 22)
        Me.Menue_Ref_EFH_2024.Text = "EFH 2024"
        '
        'Menue_Ref_MFH_2024
        '
        Me.Menue_Ref_MFH_2024.Name = "Menue_Ref_MFH_2024"
        Me.Menue_Ref_MFH_2024.Size = New System.Drawing.Size(180, 22)
        Me.Menue_Ref_MFH_2024.Text = "MFH 2024"
        '
        'Form_Anlage_WB_Wohnungslueftung_Uebersicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(684, 466)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Name = "Form_Anlage_WB_Wohnungslueftung_Uebersicht"
        Me.Text = "Form_Anlage_Wohnungslueftung_Uebersicht"
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer.ResumeLayout(False)
        CType(Me.FlexGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl2.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        Me.CMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents FlexGrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents UltraTabControl2 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ListView As System.Windows.Forms.ListView
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ListView_Ref As System.Windows.Forms.ListView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuBearbeiten As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuLoeschen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuHochschieben As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuRunterschieben As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents CMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CMenuBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuLoeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuHochschieben As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuRunterschieben As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenueSpeichern As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenueLaden As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenueReferenzanlagen As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents Menue_Ref_EFH_2026 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menue_Ref_MFH_2026 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menue_Ref_EFH_2024 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menue_Ref_MFH_2024 As System.Windows.Forms.ToolStripMenuItem
End Class
