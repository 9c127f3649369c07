<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Manuelle_Werte
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Check_Heizwaermebedarf = New System.Windows.Forms.CheckBox()
        Me.Text_Heizwaermebedarf = New System.Windows.Forms.TextBox()
        Me.Check_Trinkwasserwaermebedarf = New System.Windows.Forms.CheckBox()
        Me.Text_Trinkwasserwaermebedarf = New System.Windows.Forms.TextBox()
        Me.Check_Innentemperatur = New System.Windows.Forms.CheckBox()
        Me.Text_Innentemperatur = New System.Windows.Forms.TextBox()
        Me.Check_Heizperiode_Neubau = New System.Windows.Forms.CheckBox()
        Me.Text_Heizperiode_Neubau = New System.Windows.Forms.TextBox()
        Me.Check_Heizperiode_Bestand = New System.Windows.Forms.CheckBox()
        Me.Text_Heizperiode_Bestand = New System.Windows.Forms.TextBox()
        Me.Check_Trinkwasserperiode = New System.Windows.Forms.CheckBox()
        Me.Text_Trinkwasserperiode = New System.Windows.Forms.TextBox()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Check_Heizwaermebedarf, Text_Heizwaermebedarf
        '
        Me.Check_Heizwaermebedarf.Location = New System.Drawing.Point(12, 12)
        Me.Check_Heizwaermebedarf.Name = "Check_Heizwaermebedarf"
        Me.Check_Heizwaermebedarf.Size = New System.Drawing.Size(230, 20)
        Me.Check_Heizwaermebedarf.Text = "Heizwärmebedarf [kWh/a]"
        Me.Text_Heizwaermebedarf.Location = New System.Drawing.Point(250, 12)
        Me.Text_Heizwaermebedarf.Name = "Text_Heizwaermebedarf"
        Me.Text_Heizwaermebedarf.Size = New System.Drawing.Size(100, 20)
        Me.Text_Heizwaermebedarf.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.Check_Heizwaermebedarf)
        Me.Controls.Add(Me.Text_Heizwaermebedarf)
        '
        'Check_Trinkwasserwaermebedarf, Text_Trinkwasserwaermebedarf
        '
        Me.Check_Trinkwasserwaermebedarf.Location = New System.Drawing.Point(12, 40)
        Me.Check_Trinkwasserwaermebedarf.Name = "Check_Trinkwasserwaermebedarf"
        Me.Check_Trinkwasserwaermebedarf.Size = New System.Drawing.Size(230, 20)
        Me.Check_Trinkwasserwaermebedarf.Text = "Trinkwasserwärmebedarf [kWh/a]"
        Me.Text_Trinkwasserwaermebedarf.Location = New System.Drawing.Point(250, 40)
        Me.Text_Trinkwasserwaermebedarf.Name = "Text_Trinkwasserwaermebedarf"
        Me.Text_Trinkwasserwaermebedarf.Size = New System.Drawing.Size(100, 20)
        Me.Text_Trinkwasserwaermebedarf.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.Check_Trinkwasserwaermebedarf)
        Me.Controls.Add(Me.Text_Trinkwasserwaermebedarf)
        '
        'Check_Innentemperatur, Text_Innentemperatur
        '
        Me.Check_Innentemperatur.Location = New System.Drawing.Point(12, 68)
        Me.Check_Innentemperatur.Name = "Check_Innentemperatur"
        Me.Check_Innentemperatur.Size = New System.Drawing.Size(230, 20)
        Me.Check_Innentemperatur.Text = "Innentemperatur [°C]"
        Me.Text_Innentemperatur.Location = New System.Drawing.Point(250, 68)
        Me.Text_Innentemperatur.Name = "Text_Innentemperatur"
        Me.Text_Innentemperatur.Size = New System.Drawing.Size(100, 20)
        Me.Text_Innentemperatur.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.Check_Innentemperatur)
        Me.Controls.Add(Me.Text_Innentemperatur)
        '
        'Check_Heizperiode_Neubau, Text_Heizperiode_Neubau
        '
        Me.Check_Heizperiode_Neubau.Location = New System.Drawing.Point(12, 96)
        Me.Check_Heizperiode_Neubau.Name = "Check_Heizperiode_Neubau"
        Me.Check_Heizperiode_Neubau.Size = New System.Drawing.Size(230, 20)
        Me.Check_Heizperiode_Neubau.Text = "Heizperiode Neubau [d]"
        Me.Text_Heizperiode_Neubau.Location = New System.Drawing.Point(250, 96)
        Me.Text_Heizperiode_Neubau.Name = "Text_Heizperiode_Neubau"
        Me.Text_Heizperiode_Neubau.Size = New System.Drawing.Size(100, 20)
        Me.Text_Heizperiode_Neubau.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.Check_Heizperiode_Neubau)
        Me.Controls.Add(Me.Text_Heizperiode_Neubau)
        '
        'Check_Heizperiode_Bestand, Text_Heizperiode_Bestand
        '
        Me.Check_Heizperiode_Bestand.Location = New System.Drawing.Point(12, 124)
        Me.Check_Heizperiode_Bestand.Name = "Check_Heizperiode_Bestand"
        Me.Check_Heizperiode_Bestand.Size = New System.Drawing.Size(230, 20)
        Me.Check_Heizperiode_Bestand.Text = "Heizperiode Bestand [d]"
        Me.Text_Heizperiode_Bestand.Location = New System.Drawing.Point(250, 124)
        Me.Text_Heizperiode_Bestand.Name = "Text_Heizperiode_Bestand"
        Me.Text_Heizperiode_Bestand.Size = New System.Drawing.Size(100, 20)
        Me.Text_Heizperiode_Bestand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.Check_Heizperiode_Bestand)
        Me.Controls.Add(Me.Text_Heizperiode_Bestand)
        '
        'Check_Trinkwasserperiode, Text_Trinkwasserperiode
        '
        Me.Check_Trinkwasserperiode.Location = New System.Drawing.Point(12, 152)
        Me.Check_Trinkwasserperiode.Name = "Check_Trinkwasserperiode"
        Me.Check_Trinkwasserperiode.Size = New System.Drawing.Size(230, 20)
        Me.Check_Trinkwasserperiode.Text = "Trinkwasserperiode [d]"
        Me.Text_Trinkwasserperiode.Location = New System.Drawing.Point(250, 152)
        Me.Text_Trinkwasserperiode.Name = "Text_Trinkwasserperiode"
        Me.Text_Trinkwasserperiode.Size = New System.Drawing.Size(100, 20)
        Me.Text_Trinkwasserperiode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.Check_Trinkwasserperiode)
        Me.Controls.Add(Me.Text_Trinkwasserperiode)
        '
        'Button_OK, Button_Abbrechen
        '
        Me.Button_OK.Location = New System.Drawing.Point(194, 188)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(75, 23)
        Me.Button_OK.Text = "OK"
        Me.Button_Abbrechen.Location = New System.Drawing.Point(275, 188)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(75, 23)
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        '
        'Form_Manuelle_Werte
        '
        Me.ClientSize = New System.Drawing.Size(362, 223)
        Me.Name = "Form_Manuelle_Werte"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Check_Heizwaermebedarf As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Heizwaermebedarf As System.Windows.Forms.TextBox
    Friend WithEvents Check_Trinkwasserwaermebedarf As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Trinkwasserwaermebedarf As System.Windows.Forms.TextBox
    Friend WithEvents Check_Innentemperatur As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Innentemperatur As System.Windows.Forms.TextBox
    Friend WithEvents Check_Heizperiode_Neubau As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Heizperiode_Neubau As System.Windows.Forms.TextBox
    Friend WithEvents Check_Heizperiode_Bestand As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Heizperiode_Bestand As System.Windows.Forms.TextBox
    Friend WithEvents Check_Trinkwasserperiode As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Trinkwasserperiode As System.Windows.Forms.TextBox
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
End Class
