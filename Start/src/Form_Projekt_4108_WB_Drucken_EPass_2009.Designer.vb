<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Projekt_4108_WB_Drucken_EPass_2009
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
        Me.Button_Energieausweis_erzeugen = New System.Windows.Forms.Button
        Me.Group_Energieausweis = New Infragistics.Win.Misc.UltraGroupBox
        Me.Check_Weitere_Informationen = New System.Windows.Forms.CheckBox
        Me.Text_Lueftung = New System.Windows.Forms.TextBox
        Me.Label_Lueftung = New System.Windows.Forms.Label
        Me.Text_Erneuerbare_Energien = New System.Windows.Forms.TextBox
        Me.Label_Erneuerbare_Energien = New System.Windows.Forms.Label
        Me.Label_Ausstelldatum = New System.Windows.Forms.Label
        Me.DateAktuell = New System.Windows.Forms.DateTimePicker
        Me.Label_Anlass = New System.Windows.Forms.Label
        Me.Combo_Anlass = New System.Windows.Forms.ComboBox
        Me.Label_Datenerhebung = New System.Windows.Forms.Label
        Me.Combo_Datenerhebung = New System.Windows.Forms.ComboBox
        Me.Check_Sommerlicher_WS = New System.Windows.Forms.CheckBox
        Me.Label_Gueltig_bis = New System.Windows.Forms.Label
        Me.DateGueltig = New System.Windows.Forms.DateTimePicker
        Me.Button_OK = New System.Windows.Forms.Button
        Me.Button_Abbrechen = New System.Windows.Forms.Button
        Me.Label_Registriernummer = New System.Windows.Forms.Label
        Me.Text_Registriernummer = New System.Windows.Forms.TextBox
        CType(Me.Group_Energieausweis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Energieausweis.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button_Energieausweis_erzeugen
        '
        Me.Button_Energieausweis_erzeugen.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Button_Energieausweis_erzeugen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Energieausweis_erzeugen.Location = New System.Drawing.Point(142, 279)
        Me.Button_Energieausweis_erzeugen.Name = "Button_Energieausweis_erzeugen"
        Me.Button_Energieausweis_erzeugen.Size = New System.Drawing.Size(354, 40)
        Me.Button_Energieausweis_erzeugen.TabIndex = 8
        Me.Button_Energieausweis_erzeugen.Text = "Energieausweis erzeugen"
        Me.Button_Energieausweis_erzeugen.UseVisualStyleBackColor = True
        '
        'Group_Energieausweis
        '
        Me.Group_Energieausweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Registriernummer)
        Me.Group_Energieausweis.Controls.Add(Me.Text_Registriernummer)
        Me.Group_Energieausweis.Controls.Add(Me.Check_Weitere_Informationen)
        Me.Group_Energieausweis.Controls.Add(Me.Text_Lueftung)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Lueftung)
        Me.Group_Energieausweis.Controls.Add(Me.Text_Erneuerbare_Energien)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Erneuerbare_Energien)
        Me.Group_Energieausweis.Controls.Add(Me.Button_Energieausweis_erzeugen)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Ausstelldatum)
        Me.Group_Energieausweis.Controls.Add(Me.DateAktuell)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Anlass)
        Me.Group_Energieausweis.Controls.Add(Me.Combo_Anlass)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Datenerhebung)
        Me.Group_Energieausweis.Controls.Add(Me.Combo_Datenerhebung)
        Me.Group_Energieausweis.Controls.Add(Me.Check_Sommerlicher_WS)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Gueltig_bis)
        Me.Group_Energieausweis.Controls.Add(Me.DateGueltig)
        Me.Group_Energieausweis.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Energieausweis.Location = New System.Drawing.Point(12, 49)
        Me.Group_Energieausweis.Name = "Group_Energieausweis"
        Me.Group_Energieausweis.Size = New System.Drawing.Size(644, 329)
        Me.Group_Energieausweis.TabIndex = 0
        Me.Group_Energieausweis.Text = "Energieausweis"
        Me.Group_Energieausweis.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Check_Weitere_Informationen
        '
        Me.Check_Weitere_Informationen.AutoSize = True
        Me.Check_Weitere_Informationen.BackColor = System.Drawing.Color.Transparent
        Me.Check_Weitere_Informationen.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Weitere_Informationen.Location = New System.Drawing.Point(26, 249)
        Me.Check_Weitere_Informationen.Name = "Check_Weitere_Informationen"
        Me.Check_Weitere_Informationen.Size = New System.Drawing.Size(319, 17)
        Me.Check_Weitere_Informationen.TabIndex = 7
        Me.Check_Weitere_Informationen.Text = "Dem Energieausweis sind zusätzliche Informationen beigefügt."
        Me.Check_Weitere_Informationen.UseVisualStyleBackColor = False
        '
        'Text_Lueftung
        '
        Me.Text_Lueftung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Lueftung.Location = New System.Drawing.Point(224, 193)
        Me.Text_Lueftung.Name = "Text_Lueftung"
        Me.Text_Lueftung.Size = New System.Drawing.Size(403, 20)
        Me.Text_Lueftung.TabIndex = 5
        '
        'Label_Lueftung
        '
        Me.Label_Lueftung.AutoSize = True
        Me.Label_Lueftung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftung.Location = New System.Drawing.Point(23, 196)
        Me.Label_Lueftung.Name = "Label_Lueftung"
        Me.Label_Lueftung.Size = New System.Drawing.Size(43, 13)
        Me.Label_Lueftung.TabIndex = 195
        Me.Label_Lueftung.Text = "Lüftung"
        '
        'Text_Erneuerbare_Energien
        '
        Me.Text_Erneuerbare_Energien.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Erneuerbare_Energien.Location = New System.Drawing.Point(224, 167)
        Me.Text_Erneuerbare_Energien.Name = "Text_Erneuerbare_Energien"
        Me.Text_Erneuerbare_Energien.Size = New System.Drawing.Size(403, 20)
        Me.Text_Erneuerbare_Energien.TabIndex = 4
        '
        'Label_Erneuerbare_Energien
        '
        Me.Label_Erneuerbare_Energien.AutoSize = True
        Me.Label_Erneuerbare_Energien.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erneuerbare_Energien.Location = New System.Drawing.Point(23, 170)
        Me.Label_Erneuerbare_Energien.Name = "Label_Erneuerbare_Energien"
        Me.Label_Erneuerbare_Energien.Size = New System.Drawing.Size(110, 13)
        Me.Label_Erneuerbare_Energien.TabIndex = 193
        Me.Label_Erneuerbare_Energien.Text = "Erneuerbare Energien"
        '
        'Label_Ausstelldatum
        '
        Me.Label_Ausstelldatum.AutoSize = True
        Me.Label_Ausstelldatum.BackColor = System.Drawing.Color.Transparent
        Me.Label_Ausstelldatum.Location = New System.Drawing.Point(23, 119)
        Me.Label_Ausstelldatum.Name = "Label_Ausstelldatum"
        Me.Label_Ausstelldatum.Size = New System.Drawing.Size(72, 13)
        Me.Label_Ausstelldatum.TabIndex = 192
        Me.Label_Ausstelldatum.Text = "Ausstelldatum"
        '
        'DateAktuell
        '
        Me.DateAktuell.Location = New System.Drawing.Point(224, 115)
        Me.DateAktuell.Name = "DateAktuell"
        Me.DateAktuell.Size = New System.Drawing.Size(216, 20)
        Me.DateAktuell.TabIndex = 2
        '
        'Label_Anlass
        '
        Me.Label_Anlass.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlass.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anlass.Location = New System.Drawing.Point(23, 62)
        Me.Label_Anlass.Name = "Label_Anlass"
        Me.Label_Anlass.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anlass.TabIndex = 190
        Me.Label_Anlass.Text = "Anlass der Ausstellung"
        Me.Label_Anlass.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Anlass
        '
        Me.Combo_Anlass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Anlass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Anlass.FormattingEnabled = True
        Me.Combo_Anlass.Location = New System.Drawing.Point(224, 61)
        Me.Combo_Anlass.Name = "Combo_Anlass"
        Me.Combo_Anlass.Size = New System.Drawing.Size(403, 21)
        Me.Combo_Anlass.TabIndex = 0
        '
        'Label_Datenerhebung
        '
        Me.Label_Datenerhebung.AutoSize = True
        Me.Label_Datenerhebung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Datenerhebung.Location = New System.Drawing.Point(23, 91)
        Me.Label_Datenerhebung.Name = "Label_Datenerhebung"
        Me.Label_Datenerhebung.Size = New System.Drawing.Size(111, 13)
        Me.Label_Datenerhebung.TabIndex = 188
        Me.Label_Datenerhebung.Text = "Datenerhebung durch"
        '
        'Combo_Datenerhebung
        '
        Me.Combo_Datenerhebung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Datenerhebung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Datenerhebung.FormattingEnabled = True
        Me.Combo_Datenerhebung.Location = New System.Drawing.Point(224, 88)
        Me.Combo_Datenerhebung.Name = "Combo_Datenerhebung"
        Me.Combo_Datenerhebung.Size = New System.Drawing.Size(403, 21)
        Me.Combo_Datenerhebung.TabIndex = 1
        '
        'Check_Sommerlicher_WS
        '
        Me.Check_Sommerlicher_WS.AutoSize = True
        Me.Check_Sommerlicher_WS.BackColor = System.Drawing.Color.Transparent
        Me.Check_Sommerlicher_WS.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Sommerlicher_WS.Location = New System.Drawing.Point(26, 222)
        Me.Check_Sommerlicher_WS.Name = "Check_Sommerlicher_WS"
        Me.Check_Sommerlicher_WS.Size = New System.Drawing.Size(279, 17)
        Me.Check_Sommerlicher_WS.TabIndex = 6
        Me.Check_Sommerlicher_WS.Text = "Sommerlicher Wärmeschutz eingehalten (bei Neubau)"
        Me.Check_Sommerlicher_WS.UseVisualStyleBackColor = False
        '
        'Label_Gueltig_bis
        '
        Me.Label_Gueltig_bis.AutoSize = True
        Me.Label_Gueltig_bis.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gueltig_bis.Location = New System.Drawing.Point(23, 145)
        Me.Label_Gueltig_bis.Name = "Label_Gueltig_bis"
        Me.Label_Gueltig_bis.Size = New System.Drawing.Size(50, 13)
        Me.Label_Gueltig_bis.TabIndex = 184
        Me.Label_Gueltig_bis.Text = "Gültig bis"
        '
        'DateGueltig
        '
        Me.DateGueltig.Location = New System.Drawing.Point(224, 141)
        Me.DateGueltig.Name = "DateGueltig"
        Me.DateGueltig.Size = New System.Drawing.Size(216, 20)
        Me.DateGueltig.TabIndex = 3
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(546, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 2
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Abbrechen.Location = New System.Drawing.Point(430, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 1
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Label_Registriernummer
        '
        Me.Label_Registriernummer.BackColor = System.Drawing.Color.Transparent
        Me.Label_Registriernummer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Registriernummer.Location = New System.Drawing.Point(23, 35)
        Me.Label_Registriernummer.Name = "Label_Registriernummer"
        Me.Label_Registriernummer.Size = New System.Drawing.Size(126, 16)
        Me.Label_Registriernummer.TabIndex = 197
        Me.Label_Registriernummer.Text = "Registriernummer"
        Me.Label_Registriernummer.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Registriernummer
        '
        Me.Text_Registriernummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Registriernummer.Location = New System.Drawing.Point(224, 29)
        Me.Text_Registriernummer.Name = "Text_Registriernummer"
        Me.Text_Registriernummer.Size = New System.Drawing.Size(191, 26)
        Me.Text_Registriernummer.TabIndex = 196
        Me.Text_Registriernummer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Form_Projekt_4108_WB_Drucken_EPass_2009
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(668, 466)
        Me.Controls.Add(Me.Group_Energieausweis)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Name = "Form_Projekt_4108_WB_Drucken_EPass_2009"
        Me.Text = "Form_Projekt_4108_WB_Drucken_EPass_Einstellung"
        CType(Me.Group_Energieausweis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Energieausweis.ResumeLayout(False)
        Me.Group_Energieausweis.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button_Energieausweis_erzeugen As System.Windows.Forms.Button
    Friend WithEvents Group_Energieausweis As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label_Ausstelldatum As System.Windows.Forms.Label
    Friend WithEvents DateAktuell As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label_Anlass As System.Windows.Forms.Label
    Friend WithEvents Combo_Anlass As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Datenerhebung As System.Windows.Forms.Label
    Friend WithEvents Combo_Datenerhebung As System.Windows.Forms.ComboBox
    Friend WithEvents Check_Sommerlicher_WS As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Gueltig_bis As System.Windows.Forms.Label
    Friend WithEvents DateGueltig As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Text_Erneuerbare_Energien As System.Windows.Forms.TextBox
    Friend WithEvents Label_Erneuerbare_Energien As System.Windows.Forms.Label
    Friend WithEvents Text_Lueftung As System.Windows.Forms.TextBox
    Friend WithEvents Label_Lueftung As System.Windows.Forms.Label
    Friend WithEvents Check_Weitere_Informationen As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Registriernummer As System.Windows.Forms.Label
    Friend WithEvents Text_Registriernummer As System.Windows.Forms.TextBox
End Class
