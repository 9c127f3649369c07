<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form_Bauteil_Dachfenster_Uebersicht
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Bauteil_Dachfenster_Uebersicht))
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.FlexGrid = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.CMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMenuBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuHochschieben = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuRunterschieben = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CMenuKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuEinfuegen = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.MenuUebertragen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CMenuUebertragen = New System.Windows.Forms.ToolStripMenuItem()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.FlexGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMenu.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.FlexGrid)
        Me.UltraTabPageControl1.Controls.Add(Me.ToolStrip1)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(6, 27)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(580, 433)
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
        Me.FlexGrid.GridColorFixed = System.Drawing.Color.Black
        Me.FlexGrid.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridSkipHorz
        Me.FlexGrid.Location = New System.Drawing.Point(0, 24)
        Me.FlexGrid.Name = "FlexGrid"
        Me.FlexGrid.NodeClosedPicture = Nothing
        Me.FlexGrid.NodeOpenPicture = Nothing
        Me.FlexGrid.OutlineCol = -1
        Me.FlexGrid.Rows = 51
        Me.FlexGrid.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.FlexGrid.SheetBorder = System.Drawing.SystemColors.WindowText
        Me.FlexGrid.ShowSort = False
        Me.FlexGrid.Size = New System.Drawing.Size(580, 408)
        Me.FlexGrid.StyleInfo = resources.GetString("FlexGrid.StyleInfo")
        Me.FlexGrid.TabIndex = 0
        Me.FlexGrid.TreeColor = System.Drawing.Color.DarkGray
        Me.FlexGrid.Visible = False
        '
        'CMenu
        '
        Me.CMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMenuBearbeiten, Me.CMenuLoeschen, Me.CMenuHochschieben, Me.CMenuRunterschieben, Me.ToolStripMenuItem1, Me.CMenuKopieren, Me.CMenuEinfuegen, Me.ToolStripMenuItem2, Me.CMenuUebertragen})
        Me.CMenu.Name = "CMenu"
        Me.CMenu.Size = New System.Drawing.Size(161, 170)
        Me.CMenu.Text = "Bearbeiten"
        '
        'CMenuBearbeiten
        '
        Me.CMenuBearbeiten.name = "CMenuBearbeiten"
        Me.CMenuBearbeiten.Size = New System.Drawing.Size(160, 22)
        Me.CMenuBearbeiten.Text = "Bearbeiten"
        '
        'CMenuLoeschen
        '
        Me.CMenuLoeschen.name = "CMenuLoeschen"
        Me.CMenuLoeschen.Size = New System.Drawing.Size(160, 22)
        Me.CMenuLoeschen.Text = "Loeschen"
        '
        'CMenuHochschieben
        '
        Me.CMenuHochschieben.name = "CMenuHochschieben"
        Me.CMenuHochschieben.Size = New System.Drawing.Size(160, 22)
        Me.CMenuHochschieben.Text = "Hochschieben"
        '
        'CMenuRunterschieben
        '
        Me.CMenuRunterschieben.name = "CMenuRunterschieben"
        Me.CMenuRunterschieben.Size = New System.Drawing.Size(160, 22)
        Me.CMenuRunterschieben.Text = "Runterschieben"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(157, 6)
        '
        'CMenuKopieren
        '
        Me.CMenuKopieren.name = "CMenuKopieren"
        Me.CMenuKopieren.Size = New System.Drawing.Size(160, 22)
        Me.CMenuKopieren.Text = "Kopieren"
        '
        'CMenuEinfuegen
        '
        Me.CMenuEinfuegen.Enabled = false
        Me.CMenuEinfuegen.name = "CMenuEinfuegen"
        Me.CMenuEinfuegen.Size = New System.Drawing.Size(160, 22)
        Me.CMenuEinfuegen.Text = "Einfügen"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuBearbeiten, Me.ToolStripSeparator1, Me.MenuLoeschen, Me.ToolStripSeparator2, Me.MenuHochschieben, Me.ToolStripSeparator3, Me.MenuRunterschieben, Me.ToolStripSeparator4, Me.MenuKopieren, Me.ToolStripSeparator5, Me.MenuEinfuegen, Me.ToolStripSeparator6, Me.MenuUebertragen, Me.ToolStripSeparator7})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(580, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'MenuBearbeiten
        '
        Me.MenuBearbeiten.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuBearbeiten.Image = CType(resources.GetObject("MenuBearbeiten.Image"), System.Drawing.Image)
        Me.MenuBearbeiten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuBearbeiten.name = "MenuBearbeiten"
        Me.MenuBearbeiten.Size = New System.Drawing.Size(63, 22)
        Me.MenuBearbeiten.Text = "Bearbeiten"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'MenuLoeschen
        '
        Me.MenuLoeschen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuLoeschen.Image = CType(resources.GetObject("MenuLoeschen.Image"), System.Drawing.Image)
        Me.MenuLoeschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuLoeschen.name = "MenuLoeschen"
        Me.MenuLoeschen.Size = New System.Drawing.Size(50, 22)
        Me.MenuLoeschen.Text = "Löschen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'MenuHochschieben
        '
        Me.MenuHochschieben.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuHochschieben.Image = CType(resources.GetObject("MenuHochschieben.Image"), System.Drawing.Image)
        Me.MenuHochschieben.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuHochschieben.name = "MenuHochschieben"
        Me.MenuHochschieben.Size = New System.Drawing.Size(77, 22)
        Me.MenuHochschieben.Text = "Hochschieben"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'MenuRunterschieben
        '
        Me.MenuRunterschieben.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuRunterschieben.Image = CType(resources.GetObject("MenuRunterschieben.Image"), System.Drawing.Image)
        Me.MenuRunterschieben.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuRunterschieben.name = "MenuRunterschieben"
        Me.MenuRunterschieben.Size = New System.Drawing.Size(86, 22)
        Me.MenuRunterschieben.Text = "Runterschieben"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'MenuKopieren
        '
        Me.MenuKopieren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuKopieren.Image = CType(resources.GetObject("MenuKopieren.Image"), System.Drawing.Image)
        Me.MenuKopieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuKopieren.name = "MenuKopieren"
        Me.MenuKopieren.Size = New System.Drawing.Size(53, 22)
        Me.MenuKopieren.Text = "Kopieren"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'MenuEinfuegen
        '
        Me.MenuEinfuegen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuEinfuegen.Enabled = false
        Me.MenuEinfuegen.Image = CType(resources.GetObject("MenuEinfuegen.Image"), System.Drawing.Image)
        Me.MenuEinfuegen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuEinfuegen.name = "MenuEinfuegen"
        Me.MenuEinfuegen.Size = New System.Drawing.Size(59, 22)
        Me.MenuEinfuegen.Text = "Einfuegen"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'Timer2
        '
        Me.Timer2.Interval = 200
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'UltraTabControl
        '
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl.Size = New System.Drawing.Size(592, 466)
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
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(580, 433)
        '
        'MenuUebertragen
        '
        Me.MenuUebertragen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuUebertragen.Image = CType(resources.GetObject("MenuUebertragen.Image"), System.Drawing.Image)
        Me.MenuUebertragen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuUebertragen.name = "MenuUebertragen"
        Me.MenuUebertragen.Size = New System.Drawing.Size(66, 22)
        Me.MenuUebertragen.Text = "Übertragen"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(157, 6)
        '
        'CMenuUebertragen
        '
        Me.CMenuUebertragen.name = "CMenuUebertragen"
        Me.CMenuUebertragen.Size = New System.Drawing.Size(160, 22)
        Me.CMenuUebertragen.Text = "Übertragen"
        '
        'Form_Bauteil_Dachfenster_Uebersicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(592, 466)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Name = "Form_Bauteil_Dachfenster_Uebersicht"
        Me.Text = "Form_Bauteil_Dachfenster_Uebersicht"
        Me.UltraTabPageControl1.ResumeLayout(false)
        Me.UltraTabPageControl1.PerformLayout
        CType(Me.FlexGrid,System.ComponentModel.ISupportInitialize).EndInit
        Me.CMenu.ResumeLayout(false)
        Me.ToolStrip1.ResumeLayout(false)
        Me.ToolStrip1.PerformLayout
        CType(Me.UltraTabControl,System.ComponentModel.ISupportInitialize).EndInit
        Me.UltraTabControl.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuBearbeiten As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuLoeschen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuHochschieben As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuRunterschieben As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FlexGrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents CMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CMenuBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuLoeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuHochschieben As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuRunterschieben As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents MenuKopieren As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuEinfuegen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMenuKopieren As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMenuEinfuegen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuUebertragen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMenuUebertragen As System.Windows.Forms.ToolStripMenuItem
End Class
