<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Grafik_KfW_WB_4108
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Grafik_Temp = New System.Windows.Forms.PictureBox()
        CType(Me.Grafik_Temp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grafik_Temp
        '
        Me.Grafik_Temp.BackColor = System.Drawing.Color.White
        Me.Grafik_Temp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Grafik_Temp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grafik_Temp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grafik_Temp.Location = New System.Drawing.Point(0, 0)
        Me.Grafik_Temp.Name = "Grafik_Temp"
        Me.Grafik_Temp.Size = New System.Drawing.Size(675, 447)
        Me.Grafik_Temp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Grafik_Temp.TabIndex = 4
        Me.Grafik_Temp.TabStop = False
        '
        'Grafik_KfW_WB_4108
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Grafik_Temp)
        Me.Name = "Grafik_KfW_WB_4108"
        Me.Size = New System.Drawing.Size(675, 447)
        CType(Me.Grafik_Temp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Grafik_Temp As System.Windows.Forms.PictureBox
End Class
