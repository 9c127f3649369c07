<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form_Beiblatt_3
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ListLabel_SE = New combit.Reporting.ListLabel(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_Druckvorgang = New System.Windows.Forms.Panel()
        Me.Text_Druckvorgang = New System.Windows.Forms.TextBox()
        Me.Circular_Druckvorgang = New DevComponents.DotNetBar.Controls.CircularProgress()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.Obermenu_Vorlage_Beiblatt_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Vorlage_Beiblatt_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menue_Aktualiseren = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviewControl = New combit.Reporting.ListLabelPreviewControl(Me.components)
        Me.Panel_Druckvorgang.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListLabel_SE
        '
        Me.ListLabel_SE.AutoPrinterSettingsStream = Nothing
        Me.ListLabel_SE.AutoProjectStream = Nothing
        Me.ListLabel_SE.DataBindingMode = CType(3, combit.Reporting.DataBindingMode)
        Me.ListLabel_SE.DrilldownAvailable = True
        Me.ListLabel_SE.EMFResolution = 100
        Me.ListLabel_SE.FileRepository = Nothing
        Me.ListLabel_SE.GenericMaximumRecordCount = -1
        Me.ListLabel_SE.LockNextChar = CType(8288, Short)
        Me.ListLabel_SE.MaxRTFVersion = 65280
        Me.ListLabel_SE.PhantomSpace = CType(8203, Short)
        Me.ListLabel_SE.PreviewControl = Nothing
        Me.ListLabel_SE.Printerless = False
        Me.ListLabel_SE.Unit = CType(5, combit.Reporting.LlUnits)
        Me.ListLabel_SE.UseHardwareCopiesForLabels = False
        Me.ListLabel_SE.UseTableSchemaForDesignMode = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Timer2
        '
        Me.Timer2.Interval = 1500
        '
        'Timer3
        '
        Me.Timer3.Interval = 200
        '
        'Panel_Druckvorgang
        '
        Me.Panel_Druckvorgang.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel_Druckvorgang.BackColor = System.Drawing.Color.White
        Me.Panel_Druckvorgang.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Druckvorgang.Controls.Add(Me.Text_Druckvorgang)
        Me.Panel_Druckvorgang.Controls.Add(Me.Circular_Druckvorgang)
        Me.Panel_Druckvorgang.Location = New System.Drawing.Point(322, 266)
        Me.Panel_Druckvorgang.Name = "Panel_Druckvorgang"
        Me.Panel_Druckvorgang.Size = New System.Drawing.Size(233, 75)
        Me.Panel_Druckvorgang.TabIndex = 113
        Me.Panel_Druckvorgang.Visible = False
        '
        'Text_Druckvorgang
        '
        Me.Text_Druckvorgang.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_Druckvorgang.Location = New System.Drawing.Point(77, 13)
        Me.Text_Druckvorgang.Multiline = True
        Me.Text_Druckvorgang.Name = "Text_Druckvorgang"
        Me.Text_Druckvorgang.Size = New System.Drawing.Size(147, 54)
        Me.Text_Druckvorgang.TabIndex = 100
        '
        'Circular_Druckvorgang
        '
        Me.Circular_Druckvorgang.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Circular_Druckvorgang.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Circular_Druckvorgang.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Circular_Druckvorgang.Location = New System.Drawing.Point(3, 1)
        Me.Circular_Druckvorgang.Name = "Circular_Druckvorgang"
        Me.Circular_Druckvorgang.ProgressBarType = DevComponents.DotNetBar.eCircularProgressType.Dot
        Me.Circular_Druckvorgang.ProgressColor = System.Drawing.Color.Gray
        Me.Circular_Druckvorgang.Size = New System.Drawing.Size(63, 69)
        Me.Circular_Druckvorgang.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.Circular_Druckvorgang.TabIndex = 98
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obermenu_Vorlage_Beiblatt_3, Me.Menue_Aktualiseren})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(877, 24)
        Me.MenuStrip1.TabIndex = 116
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'Obermenu_Vorlage_Beiblatt_3
        '
        Me.Obermenu_Vorlage_Beiblatt_3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Vorlage_Beiblatt_3})
        Me.Obermenu_Vorlage_Beiblatt_3.Name = "Obermenu_Vorlage_Beiblatt_3"
        Me.Obermenu_Vorlage_Beiblatt_3.Size = New System.Drawing.Size(110, 20)
        Me.Obermenu_Vorlage_Beiblatt_3.Text = "Vorlage Beiblatt 3"
        '
        'Menu_Vorlage_Beiblatt_3
        '
        Me.Menu_Vorlage_Beiblatt_3.Name = "Menu_Vorlage_Beiblatt_3"
        Me.Menu_Vorlage_Beiblatt_3.Size = New System.Drawing.Size(180, 22)
        Me.Menu_Vorlage_Beiblatt_3.Text = "Beiblatt 3"
        '
        'Menue_Aktualiseren
        '
        Me.Menue_Aktualiseren.Name = "Menue_Aktualiseren"
        Me.Menue_Aktualiseren.Size = New System.Drawing.Size(87, 20)
        Me.Menue_Aktualiseren.Text = "Aktualisieren"
        '
        'PreviewControl
        '
        Me.PreviewControl.AllowRbuttonUsage = True
        Me.PreviewControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PreviewControl.BackColor = System.Drawing.SystemColors.Control
        Me.PreviewControl.CurrentPage = 0
        Me.PreviewControl.ForceReadOnly = False
        Me.PreviewControl.Location = New System.Drawing.Point(12, 27)
        Me.PreviewControl.Name = "PreviewControl"
        Me.PreviewControl.ShowUnprintableArea = True
        Me.PreviewControl.Size = New System.Drawing.Size(853, 568)
        Me.PreviewControl.SlideshowMode = False
        Me.PreviewControl.TabIndex = 117
        Me.PreviewControl.Text = "ListLabelPreviewControl1"
        Me.PreviewControl.ToolbarButtons.Exit = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.GotoFirst = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.GotoLast = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.GotoNext = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.GotoPrev = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.MouseModeMove = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.MouseModeZoom = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.NextFile = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.PageRange = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.PreviousFile = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.PrintAllPages = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.PrintCurrentPage = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.PrintToFax = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.SaveAs = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.SearchNext = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.SearchOptions = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.SearchStart = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.SearchText = CType(0, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.SendTo = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.SlideshowMode = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.ZoomCombo = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.ZoomReset = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.ZoomRevert = CType(1, combit.Reporting.LlButtonState)
        Me.PreviewControl.ToolbarButtons.ZoomTimes2 = CType(1, combit.Reporting.LlButtonState)
        '
        'Form_Beiblatt_3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(877, 607)
        Me.Controls.Add(Me.Panel_Druckvorgang)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.PreviewControl)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form_Beiblatt_3"
        Me.Text = "Form_EPass_WB"
        Me.Panel_Druckvorgang.ResumeLayout(False)
        Me.Panel_Druckvorgang.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListLabel_SE As combit.Reporting.ListLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Panel_Druckvorgang As Panel
    Friend WithEvents Text_Druckvorgang As TextBox
    Friend WithEvents Circular_Druckvorgang As DevComponents.DotNetBar.Controls.CircularProgress
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Obermenu_Vorlage_Beiblatt_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menue_Aktualiseren As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Beiblatt_3 As ToolStripMenuItem
    Friend WithEvents PreviewControl As combit.Reporting.ListLabelPreviewControl
End Class
