<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Lock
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
        Me.Button_OK = New System.Windows.Forms.Button
        Me.Group_Freischalten = New Infragistics.Win.Misc.UltraGroupBox
        Me.Text_Lizenznummer = New System.Windows.Forms.NumericUpDown
        Me.Date_Laufzeit = New System.Windows.Forms.DateTimePicker
        Me.Label_Lizenzcode = New System.Windows.Forms.Label
        Me.Text_Lizenzcode = New System.Windows.Forms.TextBox
        Me.Label_Laufzeit = New System.Windows.Forms.Label
        Me.Label_Lizenznummer = New System.Windows.Forms.Label
        Me.Label_Benutzername = New System.Windows.Forms.Label
        Me.Text_Benutzername = New System.Windows.Forms.TextBox
        CType(Me.Group_Freischalten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Freischalten.SuspendLayout()
        CType(Me.Text_Lizenznummer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(386, 278)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 0
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Group_Freischalten
        '
        Me.Group_Freischalten.Controls.Add(Me.Text_Lizenznummer)
        Me.Group_Freischalten.Controls.Add(Me.Date_Laufzeit)
        Me.Group_Freischalten.Controls.Add(Me.Label_Lizenzcode)
        Me.Group_Freischalten.Controls.Add(Me.Text_Lizenzcode)
        Me.Group_Freischalten.Controls.Add(Me.Label_Laufzeit)
        Me.Group_Freischalten.Controls.Add(Me.Label_Lizenznummer)
        Me.Group_Freischalten.Controls.Add(Me.Label_Benutzername)
        Me.Group_Freischalten.Controls.Add(Me.Text_Benutzername)
        Me.Group_Freischalten.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Freischalten.Location = New System.Drawing.Point(12, 12)
        Me.Group_Freischalten.Name = "Group_Freischalten"
        Me.Group_Freischalten.Size = New System.Drawing.Size(484, 260)
        Me.Group_Freischalten.TabIndex = 1
        Me.Group_Freischalten.Text = "Freischaltung"
        Me.Group_Freischalten.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_Lizenznummer
        '
        Me.Text_Lizenznummer.Location = New System.Drawing.Point(145, 65)
        Me.Text_Lizenznummer.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Lizenznummer.Name = "Text_Lizenznummer"
        Me.Text_Lizenznummer.Size = New System.Drawing.Size(90, 20)
        Me.Text_Lizenznummer.TabIndex = 1
        Me.Text_Lizenznummer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Date_Laufzeit
        '
        Me.Date_Laufzeit.Location = New System.Drawing.Point(145, 90)
        Me.Date_Laufzeit.Name = "Date_Laufzeit"
        Me.Date_Laufzeit.Size = New System.Drawing.Size(314, 20)
        Me.Date_Laufzeit.TabIndex = 2
        '
        'Label_Lizenzcode
        '
        Me.Label_Lizenzcode.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lizenzcode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Lizenzcode.Location = New System.Drawing.Point(13, 117)
        Me.Label_Lizenzcode.Name = "Label_Lizenzcode"
        Me.Label_Lizenzcode.Size = New System.Drawing.Size(126, 16)
        Me.Label_Lizenzcode.TabIndex = 182
        Me.Label_Lizenzcode.Text = "Lizenzcode"
        Me.Label_Lizenzcode.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Lizenzcode
        '
        Me.Text_Lizenzcode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Lizenzcode.Location = New System.Drawing.Point(145, 116)
        Me.Text_Lizenzcode.Multiline = True
        Me.Text_Lizenzcode.Name = "Text_Lizenzcode"
        Me.Text_Lizenzcode.Size = New System.Drawing.Size(314, 126)
        Me.Text_Lizenzcode.TabIndex = 3
        '
        'Label_Laufzeit
        '
        Me.Label_Laufzeit.BackColor = System.Drawing.Color.Transparent
        Me.Label_Laufzeit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Laufzeit.Location = New System.Drawing.Point(13, 91)
        Me.Label_Laufzeit.Name = "Label_Laufzeit"
        Me.Label_Laufzeit.Size = New System.Drawing.Size(126, 16)
        Me.Label_Laufzeit.TabIndex = 180
        Me.Label_Laufzeit.Text = "Laufzeit"
        Me.Label_Laufzeit.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lizenznummer
        '
        Me.Label_Lizenznummer.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lizenznummer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Lizenznummer.Location = New System.Drawing.Point(13, 65)
        Me.Label_Lizenznummer.Name = "Label_Lizenznummer"
        Me.Label_Lizenznummer.Size = New System.Drawing.Size(126, 16)
        Me.Label_Lizenznummer.TabIndex = 178
        Me.Label_Lizenznummer.Text = "Lizenznummer"
        Me.Label_Lizenznummer.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Benutzername
        '
        Me.Label_Benutzername.BackColor = System.Drawing.Color.Transparent
        Me.Label_Benutzername.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Benutzername.Location = New System.Drawing.Point(13, 39)
        Me.Label_Benutzername.Name = "Label_Benutzername"
        Me.Label_Benutzername.Size = New System.Drawing.Size(126, 16)
        Me.Label_Benutzername.TabIndex = 176
        Me.Label_Benutzername.Text = "Benutzername"
        Me.Label_Benutzername.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Benutzername
        '
        Me.Text_Benutzername.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Benutzername.Location = New System.Drawing.Point(145, 38)
        Me.Text_Benutzername.Name = "Text_Benutzername"
        Me.Text_Benutzername.Size = New System.Drawing.Size(314, 20)
        Me.Text_Benutzername.TabIndex = 0
        '
        'Form_Lock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(508, 321)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Group_Freischalten)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form_Lock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Freischaltung"
        CType(Me.Group_Freischalten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Freischalten.ResumeLayout(False)
        Me.Group_Freischalten.PerformLayout()
        CType(Me.Text_Lizenznummer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Group_Freischalten As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label_Benutzername As System.Windows.Forms.Label
    Friend WithEvents Text_Benutzername As System.Windows.Forms.TextBox
    Friend WithEvents Date_Laufzeit As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label_Lizenzcode As System.Windows.Forms.Label
    Friend WithEvents Text_Lizenzcode As System.Windows.Forms.TextBox
    Friend WithEvents Label_Laufzeit As System.Windows.Forms.Label
    Friend WithEvents Label_Lizenznummer As System.Windows.Forms.Label
    Friend WithEvents Text_Lizenznummer As System.Windows.Forms.NumericUpDown
End Class
