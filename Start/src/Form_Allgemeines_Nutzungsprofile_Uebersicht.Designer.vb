<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Allgemeines_Nutzungsprofile_Uebersicht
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Allgemeines_Nutzungsprofile_Uebersicht))
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.FlexGrid = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.CMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMenuBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.MenuBearbeiten = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuNutzungsprofile = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuLoeschen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuKopieren = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuEinfuegen = New System.Windows.Forms.ToolStripButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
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
        Me.FlexGrid.BackColorBkg = System.Drawing.Color.Transparent
        Me.FlexGrid.BackColorFixed = System.Drawing.Color.AliceBlue
        Me.FlexGrid.Cols = 3
        Me.FlexGrid.ColumnInfo = resources.GetString("FlexGrid.ColumnInfo")
        Me.FlexGrid.ContextMenuStrip = Me.CMenu
        Me.FlexGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexGrid.FixedCols = 0
        Me.FlexGrid.FixedRows = 0
        Me.FlexGrid.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.FlexGrid.GridColorFixed = System.Drawing.Color.Black
        Me.FlexGrid.GridLinesFixed = CType(7, C1.Win.C1FlexGrid.Classic.GridStyleSettings)
        Me.FlexGrid.Location = New System.Drawing.Point(0, 25)
        Me.FlexGrid.Name = "FlexGrid"
        Me.FlexGrid.NodeClosedPicture = Nothing
        Me.FlexGrid.NodeOpenPicture = Nothing
        Me.FlexGrid.OutlineCol = -1
        Me.FlexGrid.Rows = 51
        Me.FlexGrid.SelectionMode = CType(1, C1.Win.C1FlexGrid.Classic.SelModeSettings)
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
        Me.CMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMenuBearbeiten})
        Me.CMenu.Name = "CMenu"
        Me.CMenu.Size = New System.Drawing.Size(138, 26)
        Me.CMenu.Text = "Bearbeiten"
        '
        'CMenuBearbeiten
        '
        Me.CMenuBearbeiten.Name = "CMenuBearbeiten"
        Me.CMenuBearbeiten.Size = New System.Drawing.Size(137, 22)
        Me.CMenuBearbeiten.Text = "Bearbeiten"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuBearbeiten, Me.ToolStripSeparator1, Me.MenuNutzungsprofile, Me.ToolStripSeparator2, Me.MenuLoeschen, Me.ToolStripSeparator4, Me.MenuKopieren, Me.ToolStripSeparator3, Me.MenuEinfuegen})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(580, 25)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'MenuBearbeiten
        '
        Me.MenuBearbeiten.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuBearbeiten.Image = CType(resources.GetObject("MenuBearbeiten.Image"), System.Drawing.Image)
        Me.MenuBearbeiten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuBearbeiten.Name = "MenuBearbeiten"
        Me.MenuBearbeiten.Size = New System.Drawing.Size(63, 22)
        Me.MenuBearbeiten.Text = "Bearbeiten"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'MenuNutzungsprofile
        '
        Me.MenuNutzungsprofile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuNutzungsprofile.Image = CType(resources.GetObject("MenuNutzungsprofile.Image"), System.Drawing.Image)
        Me.MenuNutzungsprofile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuNutzungsprofile.Name = "MenuNutzungsprofile"
        Me.MenuNutzungsprofile.Size = New System.Drawing.Size(135, 22)
        Me.MenuNutzungsprofile.Text = "Nutzungsprofile speichern"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'MenuLoeschen
        '
        Me.MenuLoeschen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuLoeschen.Image = CType(resources.GetObject("MenuLoeschen.Image"), System.Drawing.Image)
        Me.MenuLoeschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuLoeschen.Name = "MenuLoeschen"
        Me.MenuLoeschen.Size = New System.Drawing.Size(50, 22)
        Me.MenuLoeschen.Text = "Löschen"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'MenuKopieren
        '
        Me.MenuKopieren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuKopieren.Image = CType(resources.GetObject("MenuKopieren.Image"), System.Drawing.Image)
        Me.MenuKopieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuKopieren.Name = "MenuKopieren"
        Me.MenuKopieren.Size = New System.Drawing.Size(53, 22)
        Me.MenuKopieren.Text = "Kopieren"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'MenuEinfuegen
        '
        Me.MenuEinfuegen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuEinfuegen.Enabled = False
        Me.MenuEinfuegen.Image = CType(resources.GetObject("MenuEinfuegen.Image"), System.Drawing.Image)
        Me.MenuEinfuegen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuEinfuegen.Name = "MenuEinfuegen"
        Me.MenuEinfuegen.Size = New System.Drawing.Size(53, 22)
        Me.MenuEinfuegen.Text = "Einfügen"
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
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl.Size = New System.Drawing.Size(592, 466)
        Me.UltraTabControl.TabIndex = 4
        Me.UltraTabControl.TabPageMargins.Bottom = 5
        Me.UltraTabControl.TabPageMargins.Left = 5
        Me.UltraTabControl.TabPageMargins.Right = 5
        Me.UltraTabControl.TabPageMargins.Top = 5
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Übersicht"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        Me.UltraTabControl.ViewStyle = CType(4, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(580, 433)
        '
        'Form_Allgemeines_Nutzungsprofile_Uebersicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(592, 466)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Name = "Form_Allgemeines_Nutzungsprofile_Uebersicht"
        Me.Text = "Randbedingungen"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.FlexGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMenu.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlexGrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuBearbeiten As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CMenuBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuNutzungsprofile As System.Windows.Forms.ToolStripButton
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents MenuKopieren As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuEinfuegen As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuLoeschen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
End Class
