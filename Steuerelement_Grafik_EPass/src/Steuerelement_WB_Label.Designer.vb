<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Steuerelement_WB_Label
    Inherits System.Windows.Forms.UserControl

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
        PictureBox = New System.Windows.Forms.PictureBox()
        CType(PictureBox, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' PictureBox
        ' 
        PictureBox.BackColor = Color.White
        PictureBox.BackgroundImageLayout = ImageLayout.Stretch
        PictureBox.BorderStyle = BorderStyle.Fixed3D
        PictureBox.Dock = DockStyle.Fill
        PictureBox.Location = New Point(0, 0)
        PictureBox.Name = "PictureBox"
        PictureBox.Size = New Size(2000, 600)
        PictureBox.SizeMode = PictureBoxSizeMode.Zoom
        PictureBox.TabIndex = 3
        PictureBox.TabStop = False
        ' 
        ' Steuerelement_NWB_Label
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.Silver
        Controls.Add(PictureBox)
        Name = "Steuerelement_NWB_Label"
        Size = New Size(2000, 600)
        CType(PictureBox, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents PictureBox As System.Windows.Forms.PictureBox
End Class
