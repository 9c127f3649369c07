<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Chart_Balken_Bauteile_3D
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Chart = New dotnetCHARTING.WinForms.Chart
        Me.SuspendLayout()
        '
        'Chart
        '
        Me.Chart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart.Location = New System.Drawing.Point(0, 0)
        Me.Chart.Name = "Chart"
        Me.Chart.Size = New System.Drawing.Size(900, 250)
        '
        'Chart_Balken_Bauteile_3D
        '
        Me.Controls.Add(Me.Chart)
        Me.Name = "Chart_Balken_Bauteile_3D"
        Me.Size = New System.Drawing.Size(900, 250)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Chart As dotnetCHARTING.WinForms.Chart
End Class
