<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Projekt_4108_WB_Drucken_EPass_2007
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
        Me.Group_Energieausweis = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label_Ausstelldatum = New System.Windows.Forms.Label
        Me.DateAktuell = New System.Windows.Forms.DateTimePicker
        Me.Label_Anlass = New System.Windows.Forms.Label
        Me.Combo_Anlass = New System.Windows.Forms.ComboBox
        Me.Label_Datenerhebung = New System.Windows.Forms.Label
        Me.Combo_Datenerhebung = New System.Windows.Forms.ComboBox
        Me.Label_alternative_Energien = New System.Windows.Forms.Label
        Me.Check_Kuehlung = New System.Windows.Forms.CheckBox
        Me.Check_Lueftung = New System.Windows.Forms.CheckBox
        Me.Check_Warmwasser = New System.Windows.Forms.CheckBox
        Me.Check_Heizung = New System.Windows.Forms.CheckBox
        Me.Check_alternative_Energien = New System.Windows.Forms.CheckBox
        Me.Label_Lueftungskonzept = New System.Windows.Forms.Label
        Me.Combo_Lueftungskonzept = New System.Windows.Forms.ComboBox
        Me.Label_Gueltig_bis = New System.Windows.Forms.Label
        Me.DateGueltig = New System.Windows.Forms.DateTimePicker
        Me.Button_Energieausweis_erzeugen = New System.Windows.Forms.Button
        Me.Button_OK = New System.Windows.Forms.Button
        Me.Button_Abbrechen = New System.Windows.Forms.Button
        CType(Me.Group_Energieausweis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Energieausweis.SuspendLayout()
        Me.SuspendLayout()
        '
        'Group_Energieausweis
        '
        Me.Group_Energieausweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Ausstelldatum)
        Me.Group_Energieausweis.Controls.Add(Me.DateAktuell)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Anlass)
        Me.Group_Energieausweis.Controls.Add(Me.Combo_Anlass)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Datenerhebung)
        Me.Group_Energieausweis.Controls.Add(Me.Combo_Datenerhebung)
        Me.Group_Energieausweis.Controls.Add(Me.Label_alternative_Energien)
        Me.Group_Energieausweis.Controls.Add(Me.Check_Kuehlung)
        Me.Group_Energieausweis.Controls.Add(Me.Check_Lueftung)
        Me.Group_Energieausweis.Controls.Add(Me.Check_Warmwasser)
        Me.Group_Energieausweis.Controls.Add(Me.Check_Heizung)
        Me.Group_Energieausweis.Controls.Add(Me.Check_alternative_Energien)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Lueftungskonzept)
        Me.Group_Energieausweis.Controls.Add(Me.Combo_Lueftungskonzept)
        Me.Group_Energieausweis.Controls.Add(Me.Label_Gueltig_bis)
        Me.Group_Energieausweis.Controls.Add(Me.DateGueltig)
        Me.Group_Energieausweis.Controls.Add(Me.Button_Energieausweis_erzeugen)
        Me.Group_Energieausweis.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Energieausweis.Location = New System.Drawing.Point(12, 49)
        Me.Group_Energieausweis.Name = "Group_Energieausweis"
        Me.Group_Energieausweis.Size = New System.Drawing.Size(568, 299)
        Me.Group_Energieausweis.TabIndex = 0
        Me.Group_Energieausweis.Text = "Energieausweis"
        Me.Group_Energieausweis.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label_Ausstelldatum
        '
        Me.Label_Ausstelldatum.AutoSize = True
        Me.Label_Ausstelldatum.BackColor = System.Drawing.Color.Transparent
        Me.Label_Ausstelldatum.Location = New System.Drawing.Point(23, 92)
        Me.Label_Ausstelldatum.Name = "Label_Ausstelldatum"
        Me.Label_Ausstelldatum.Size = New System.Drawing.Size(72, 13)
        Me.Label_Ausstelldatum.TabIndex = 192
        Me.Label_Ausstelldatum.Text = "Ausstelldatum"
        '
        'DateAktuell
        '
        Me.DateAktuell.Location = New System.Drawing.Point(224, 88)
        Me.DateAktuell.Name = "DateAktuell"
        Me.DateAktuell.Size = New System.Drawing.Size(216, 20)
        Me.DateAktuell.TabIndex = 2
        '
        'Label_Anlass
        '
        Me.Label_Anlass.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlass.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anlass.Location = New System.Drawing.Point(23, 35)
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
        Me.Combo_Anlass.Location = New System.Drawing.Point(224, 34)
        Me.Combo_Anlass.Name = "Combo_Anlass"
        Me.Combo_Anlass.Size = New System.Drawing.Size(327, 21)
        Me.Combo_Anlass.TabIndex = 0
        '
        'Label_Datenerhebung
        '
        Me.Label_Datenerhebung.AutoSize = True
        Me.Label_Datenerhebung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Datenerhebung.Location = New System.Drawing.Point(23, 64)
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
        Me.Combo_Datenerhebung.Location = New System.Drawing.Point(224, 61)
        Me.Combo_Datenerhebung.Name = "Combo_Datenerhebung"
        Me.Combo_Datenerhebung.Size = New System.Drawing.Size(327, 21)
        Me.Combo_Datenerhebung.TabIndex = 1
        '
        'Label_alternative_Energien
        '
        Me.Label_alternative_Energien.AutoSize = True
        Me.Label_alternative_Energien.BackColor = System.Drawing.Color.Transparent
        Me.Label_alternative_Energien.Location = New System.Drawing.Point(23, 197)
        Me.Label_alternative_Energien.Name = "Label_alternative_Energien"
        Me.Label_alternative_Energien.Size = New System.Drawing.Size(283, 13)
        Me.Label_alternative_Energien.TabIndex = 186
        Me.Label_alternative_Energien.Text = "Alternative Energieversorgungssysteme werden genutzt für"
        '
        'Check_Kuehlung
        '
        Me.Check_Kuehlung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Kuehlung.Location = New System.Drawing.Point(326, 215)
        Me.Check_Kuehlung.Name = "Check_Kuehlung"
        Me.Check_Kuehlung.Size = New System.Drawing.Size(94, 23)
        Me.Check_Kuehlung.TabIndex = 9
        Me.Check_Kuehlung.Text = "Kühlung"
        Me.Check_Kuehlung.UseVisualStyleBackColor = False
        '
        'Check_Lueftung
        '
        Me.Check_Lueftung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Lueftung.Location = New System.Drawing.Point(126, 215)
        Me.Check_Lueftung.Name = "Check_Lueftung"
        Me.Check_Lueftung.Size = New System.Drawing.Size(94, 23)
        Me.Check_Lueftung.TabIndex = 7
        Me.Check_Lueftung.Text = "Lüftung"
        Me.Check_Lueftung.UseVisualStyleBackColor = False
        '
        'Check_Warmwasser
        '
        Me.Check_Warmwasser.BackColor = System.Drawing.Color.Transparent
        Me.Check_Warmwasser.Location = New System.Drawing.Point(226, 215)
        Me.Check_Warmwasser.Name = "Check_Warmwasser"
        Me.Check_Warmwasser.Size = New System.Drawing.Size(94, 23)
        Me.Check_Warmwasser.TabIndex = 8
        Me.Check_Warmwasser.Text = "Warmwasser"
        Me.Check_Warmwasser.UseVisualStyleBackColor = False
        '
        'Check_Heizung
        '
        Me.Check_Heizung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Heizung.Location = New System.Drawing.Point(26, 215)
        Me.Check_Heizung.Name = "Check_Heizung"
        Me.Check_Heizung.Size = New System.Drawing.Size(94, 23)
        Me.Check_Heizung.TabIndex = 6
        Me.Check_Heizung.Text = "Heizung"
        Me.Check_Heizung.UseVisualStyleBackColor = False
        '
        'Check_alternative_Energien
        '
        Me.Check_alternative_Energien.AutoSize = True
        Me.Check_alternative_Energien.BackColor = System.Drawing.Color.Transparent
        Me.Check_alternative_Energien.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_alternative_Energien.Location = New System.Drawing.Point(26, 172)
        Me.Check_alternative_Energien.Name = "Check_alternative_Energien"
        Me.Check_alternative_Energien.Size = New System.Drawing.Size(465, 17)
        Me.Check_alternative_Energien.TabIndex = 5
        Me.Check_alternative_Energien.Text = "Einsetzbarkeit alternativer Energieversorgungssysteme nach §5 EnEV vor Baubeginn " & _
            "geprüft."
        Me.Check_alternative_Energien.UseVisualStyleBackColor = False
        '
        'Label_Lueftungskonzept
        '
        Me.Label_Lueftungskonzept.AutoSize = True
        Me.Label_Lueftungskonzept.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftungskonzept.Location = New System.Drawing.Point(23, 143)
        Me.Label_Lueftungskonzept.Name = "Label_Lueftungskonzept"
        Me.Label_Lueftungskonzept.Size = New System.Drawing.Size(86, 13)
        Me.Label_Lueftungskonzept.TabIndex = 185
        Me.Label_Lueftungskonzept.Text = "Lüftungskonzept"
        '
        'Combo_Lueftungskonzept
        '
        Me.Combo_Lueftungskonzept.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Lueftungskonzept.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Lueftungskonzept.FormattingEnabled = True
        Me.Combo_Lueftungskonzept.Location = New System.Drawing.Point(224, 140)
        Me.Combo_Lueftungskonzept.Name = "Combo_Lueftungskonzept"
        Me.Combo_Lueftungskonzept.Size = New System.Drawing.Size(327, 21)
        Me.Combo_Lueftungskonzept.TabIndex = 4
        '
        'Label_Gueltig_bis
        '
        Me.Label_Gueltig_bis.AutoSize = True
        Me.Label_Gueltig_bis.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gueltig_bis.Location = New System.Drawing.Point(23, 118)
        Me.Label_Gueltig_bis.Name = "Label_Gueltig_bis"
        Me.Label_Gueltig_bis.Size = New System.Drawing.Size(50, 13)
        Me.Label_Gueltig_bis.TabIndex = 184
        Me.Label_Gueltig_bis.Text = "Gültig bis"
        '
        'DateGueltig
        '
        Me.DateGueltig.Location = New System.Drawing.Point(224, 114)
        Me.DateGueltig.Name = "DateGueltig"
        Me.DateGueltig.Size = New System.Drawing.Size(216, 20)
        Me.DateGueltig.TabIndex = 3
        '
        'Button_Energieausweis_erzeugen
        '
        Me.Button_Energieausweis_erzeugen.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Button_Energieausweis_erzeugen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Energieausweis_erzeugen.Location = New System.Drawing.Point(104, 249)
        Me.Button_Energieausweis_erzeugen.Name = "Button_Energieausweis_erzeugen"
        Me.Button_Energieausweis_erzeugen.Size = New System.Drawing.Size(354, 40)
        Me.Button_Energieausweis_erzeugen.TabIndex = 10
        Me.Button_Energieausweis_erzeugen.Text = "Energieausweis erzeugen"
        Me.Button_Energieausweis_erzeugen.UseVisualStyleBackColor = True
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(470, 12)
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
        Me.Button_Abbrechen.Location = New System.Drawing.Point(354, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 1
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Form_Projekt_4108_WB_Drucken_EPass_2007
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(592, 466)
        Me.Controls.Add(Me.Group_Energieausweis)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Name = "Form_Projekt_4108_WB_Drucken_EPass_2007"
        Me.Text = "Form_Projekt_4108_WB_Drucken_Bedarfsenergieausweis"
        CType(Me.Group_Energieausweis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Energieausweis.ResumeLayout(False)
        Me.Group_Energieausweis.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Group_Energieausweis As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label_Ausstelldatum As System.Windows.Forms.Label
    Friend WithEvents DateAktuell As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label_Anlass As System.Windows.Forms.Label
    Friend WithEvents Combo_Anlass As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Datenerhebung As System.Windows.Forms.Label
    Friend WithEvents Combo_Datenerhebung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_alternative_Energien As System.Windows.Forms.Label
    Friend WithEvents Check_Kuehlung As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Lueftung As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Warmwasser As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Heizung As System.Windows.Forms.CheckBox
    Friend WithEvents Check_alternative_Energien As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Lueftungskonzept As System.Windows.Forms.Label
    Friend WithEvents Combo_Lueftungskonzept As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Gueltig_bis As System.Windows.Forms.Label
    Friend WithEvents DateGueltig As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button_Energieausweis_erzeugen As System.Windows.Forms.Button
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
End Class
