<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Allgemeines_Richtwerte_Warmwasser_Uebersicht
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Allgemeines_Richtwerte_Warmwasser_Uebersicht))
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.FlexGrid = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.MenuBearbeiten = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuRichtwerteWW = New System.Windows.Forms.ToolStripButton()
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.CMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMenuBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.FlexGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.CMenu.SuspendLayout()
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
        Me.FlexGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlexGrid.FixedCols = 0
        Me.FlexGrid.FixedRows = 0
        Me.FlexGrid.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.FlexGrid.GridColorFixed = System.Drawing.Color.Black
        Me.FlexGrid.GridLinesFixed = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridSkipHorz
        Me.FlexGrid.Location = New System.Drawing.Point(0, 25)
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
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuBearbeiten, Me.ToolStripSeparator1, Me.MenuRichtwerteWW})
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
        'MenuRichtwerteWW
        '
        Me.MenuRichtwerteWW.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MenuRichtwerteWW.Image = CType(resources.GetObject("MenuRichtwerteWW.Image"), System.Drawing.Image)
        Me.MenuRichtwerteWW.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuRichtwerteWW.Name = "MenuRichtwerteWW"
        Me.MenuRichtwerteWW.Size = New System.Drawing.Size(112, 22)
        Me.MenuRichtwerteWW.Text = "Richtwerte speichern"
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
        UltraTab5.TabPage = Me.UltraTabPageControl1
        UltraTab5.Text = "Übersicht"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab5})
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(580, 433)
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'Timer2
        '
        Me.Timer2.Interval = 200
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
        'Form_Allgemeines_Richtwerte_Warmwasser_Uebersicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(592, 466)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Name = "Form_Allgemeines_Richtwerte_Warmwasser_Uebersicht"
        Me.Text = "Form_Allgemeines_Richtwerte_Warmwasser_Uebersicht"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.FlexGrid, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents FlexGrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuBearbeiten As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuRichtwerteWW As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents CMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CMenuBearbeiten As System.Windows.Forms.ToolStripMenuItem
End Class
