<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Anlage_WB_Klima_Uebersicht
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Anlage_WB_Klima_Uebersicht))
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.ListView = New System.Windows.Forms.ListView()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.ListView_Ref = New System.Windows.Forms.ListView()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.SplitContainer = New System.Windows.Forms.SplitContainer()
        Me.FlexGrid = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.CMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMenuBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuHochschieben = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuRunterschieben = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.MenuSpeichern = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuLaden = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.UltraTabPageControl2.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        CType(Me.FlexGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMenu.SuspendLayout()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.ListView)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(622, 154)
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
        Me.ListView.Size = New System.Drawing.Size(622, 154)
        Me.ListView.TabIndex = 8
        Me.ListView.UseCompatibleStateImageBehavior = False
        Me.ListView.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.ListView_Ref)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(622, 154)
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
        Me.ListView_Ref.Size = New System.Drawing.Size(622, 154)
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
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(644, 428)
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
        Me.SplitContainer.Size = New System.Drawing.Size(644, 403)
        Me.SplitContainer.SplitterDistance = 202
        Me.SplitContainer.TabIndex = 7
        '
        'FlexGrid
        '
        Me.FlexGrid.BackColorBkg = System.Drawing.Color.Transparent
        Me.FlexGrid.BackColorFixed = System.Drawing.Color.AliceBlue
        Me.FlexGrid.Cols = 4
        Me.FlexGrid.ColumnInfo = resources.GetString("FlexGrid.ColumnInfo")
        Me.FlexGrid.ContextMenuStrip = Me.CMenu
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
        Me.FlexGrid.Size = New System.Drawing.Size(644, 202)
        Me.FlexGrid.StyleInfo = resources.GetString("FlexGrid.StyleInfo")
        Me.FlexGrid.TabIndex = 0
        Me.FlexGrid.TreeColor = System.Drawing.Color.DarkGray
        Me.FlexGrid.Visible = False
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
        'UltraTabControl2
        '
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl2.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl2.Name = "UltraTabControl2"
        Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl2.Size = New System.Drawing.Size(644, 197)
        Me.UltraTabControl2.TabIndex = 10
        Me.UltraTabControl2.TabPageMargins.Bottom = 10
        Me.UltraTabControl2.TabPageMargins.Left = 10
        Me.UltraTabControl2.TabPageMargins.Right = 10
        Me.UltraTabControl2.TabPageMargins.Top = 10
        UltraTab1.TabPage = Me.UltraTabPageControl2
        UltraTab1.Text = "Übersicht Projekt"
        UltraTab2.TabPage = Me.UltraTabPageControl4
        UltraTab2.Text = "Übersicht Referenzgebäude"
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.UltraTabControl2.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(622, 154)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuBearbeiten, Me.ToolStripSeparator1, Me.MenuLoeschen, Me.ToolStripSeparator2, Me.MenuHochschieben, Me.ToolStripSeparator3, Me.MenuRunterschieben, Me.ToolStripSeparator4, Me.MenuSpeichern, Me.ToolStripSeparator5, Me.MenuLaden, Me.ToolStripSeparator6})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(644, 25)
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
        'MenuSpeichern
        '
        Me.MenuSpeichern.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuSpeichern.Image = CType(resources.GetObject("MenuSpeichern.Image"), System.Drawing.Image)
        Me.MenuSpeichern.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuSpeichern.Name = "MenuSpeichern"
        Me.MenuSpeichern.Size = New System.Drawing.Size(63, 22)
        Me.MenuSpeichern.Text = "Speichern"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'MenuLaden
        '
        Me.MenuLaden.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuLaden.Image = CType(resources.GetObject("MenuLaden.Image"), System.Drawing.Image)
        Me.MenuLaden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuLaden.Name = "MenuLaden"
        Me.MenuLaden.Size = New System.Drawing.Size(43, 22)
        Me.MenuLaden.Text = "Laden"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'Timer3
        '
        Me.Timer3.Interval = 200
        '
        'UltraTabControl
        '
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl.Size = New System.Drawing.Size(656, 461)
        Me.UltraTabControl.TabIndex = 7
        Me.UltraTabControl.TabPageMargins.Bottom = 5
        Me.UltraTabControl.TabPageMargins.Left = 5
        Me.UltraTabControl.TabPageMargins.Right = 5
        Me.UltraTabControl.TabPageMargins.Top = 5
        UltraTab3.TabPage = Me.UltraTabPageControl1
        UltraTab3.Text = "Übersicht"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab3})
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(644, 428)
        '
        'Timer2
        '
        Me.Timer2.Interval = 200
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'Form_Anlage_WB_Klima_Uebersicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(656, 461)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Name = "Form_Anlage_WB_Klima_Uebersicht"
        Me.Text = "Form_Anlage_WB_Klima_Uebersicht"
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer.ResumeLayout(False)
        CType(Me.FlexGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMenu.ResumeLayout(False)
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl2.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents FlexGrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents CMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CMenuBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuLoeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuHochschieben As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuRunterschieben As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents MenuSpeichern As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuLaden As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
End Class
