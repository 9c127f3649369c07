<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Steuerelement_WB2020_Seite_4
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        PictureBox = New PictureBox()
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
        PictureBox.Size = New Size(800, 600)
        PictureBox.SizeMode = PictureBoxSizeMode.Zoom
        PictureBox.TabIndex = 4
        PictureBox.TabStop = False
        ' 
        ' Steuerelement_WB2020_Seite_4
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        Controls.Add(PictureBox)
        Name = "Steuerelement_WB2020_Seite_4"
        Size = New Size(800, 600)
        CType(PictureBox, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents PictureBox As PictureBox
End Class
