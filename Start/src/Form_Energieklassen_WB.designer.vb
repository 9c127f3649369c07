<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Energieklassen_WB
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Erforderlich für den Windows Form-Designer
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Steuerelement_WB_Label = New Steuerelement_Grafik_EPass.Steuerelement_WB_Label()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Steuerelement_WB_Label
        '
        Me.Steuerelement_WB_Label.BackColor = System.Drawing.Color.Silver
        Me.Steuerelement_WB_Label.Bildname = Nothing
        Me.Steuerelement_WB_Label.DatenPfad = "C:\Users\Evsario\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\g" & _
    "4eun2ny01"
        Me.Steuerelement_WB_Label.Dock = System.Windows.Forms.DockStyle.Top
        Me.Steuerelement_WB_Label.EnEV = CType(0, Short)
        Me.Steuerelement_WB_Label.Location = New System.Drawing.Point(0, 0)
        Me.Steuerelement_WB_Label.Name = "Steuerelement_WB_Label"
        Me.Steuerelement_WB_Label.Size = New System.Drawing.Size(838, 232)
        Me.Steuerelement_WB_Label.Skala = CType(0, Short)
        Me.Steuerelement_WB_Label.TabIndex = 0
        Me.Steuerelement_WB_Label.Wert_EE = 0!
        Me.Steuerelement_WB_Label.Wert_PE = 0!
        Me.Steuerelement_WB_Label.Wert_vorh = 0!
        Me.Steuerelement_WB_Label.Wert_zul_Altbau = 0!
        Me.Steuerelement_WB_Label.Wert_zul_Neubau = 0!
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(691, 241)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(135, 43)
        Me.Button_OK.TabIndex = 1
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Form_Energieklassen_WB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(838, 296)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Steuerelement_WB_Label)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MinimumSize = New System.Drawing.Size(300, 150)
        Me.Name = "Form_Energieklassen_WB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Einstufung Energieklassen"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Steuerelement_WB_Label As Steuerelement_Grafik_EPass.Steuerelement_WB_Label
    Friend WithEvents Button_OK As System.Windows.Forms.Button
End Class
