<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_DIN_EN_15316_4_6
    Inherits System.Windows.Forms.Form

    'Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.Group_Modul = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Anzahl_Module = New System.Windows.Forms.Label()
        Me.Label_Gebaeudeintegration = New System.Windows.Forms.Label()
        Me.Auswahl_Gebaeudeintegration = New System.Windows.Forms.ComboBox()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.Group_Installation = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Himmelsrichtung = New System.Windows.Forms.Label()
        Me.Auswahl_Himmelsrichtung = New System.Windows.Forms.ComboBox()
        Me.Label_Neigung = New System.Windows.Forms.Label()
        Me.Text_Anzahl_Module = New System.Windows.Forms.NumericUpDown()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Text_Flaeche_Modul = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label_Flaeche_Modul = New System.Windows.Forms.Label()
        Me.Text_Peakleistung_Modul = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label_Peakleistung_Modul = New System.Windows.Forms.Label()
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label_Bezeichnung = New System.Windows.Forms.Label()
        Me.Text_Neigung = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_Photovoltaikanlage_verwenden = New System.Windows.Forms.Label()
        Me.Check_Aktiv = New System.Windows.Forms.CheckBox()
        CType(Me.Group_Modul, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Modul.SuspendLayout()
        CType(Me.Group_Installation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Installation.SuspendLayout()
        CType(Me.Text_Anzahl_Module, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Flaeche_Modul, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Peakleistung_Modul, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Neigung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Group_Modul
        '
        Me.Group_Modul.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Modul.Controls.Add(Me.Label_Bezeichnung)
        Me.Group_Modul.Controls.Add(Me.Text_Bezeichnung)
        Me.Group_Modul.Controls.Add(Me.Text_Peakleistung_Modul)
        Me.Group_Modul.Controls.Add(Me.Label5)
        Me.Group_Modul.Controls.Add(Me.Label_Peakleistung_Modul)
        Me.Group_Modul.Controls.Add(Me.Text_Flaeche_Modul)
        Me.Group_Modul.Controls.Add(Me.Label3)
        Me.Group_Modul.Controls.Add(Me.Label_Flaeche_Modul)
        Me.Group_Modul.Controls.Add(Me.Text_Anzahl_Module)
        Me.Group_Modul.Controls.Add(Me.Label43)
        Me.Group_Modul.Controls.Add(Me.Label_Anzahl_Module)
        Me.Group_Modul.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Modul.Location = New System.Drawing.Point(12, 49)
        Me.Group_Modul.Name = "Group_Modul"
        Me.Group_Modul.Size = New System.Drawing.Size(624, 143)
        Me.Group_Modul.TabIndex = 3
        Me.Group_Modul.Text = "Produktdaten Modul"
        Me.Group_Modul.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Label_Anzahl_Module
        '
        Me.Label_Anzahl_Module.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Module.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anzahl_Module.Location = New System.Drawing.Point(23, 61)
        Me.Label_Anzahl_Module.Name = "Label_Anzahl_Module"
        Me.Label_Anzahl_Module.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anzahl_Module.TabIndex = 190
        Me.Label_Anzahl_Module.Text = "Anzahl der Module"
        Me.Label_Anzahl_Module.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Gebaeudeintegration
        '
        Me.Label_Gebaeudeintegration.AutoSize = True
        Me.Label_Gebaeudeintegration.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gebaeudeintegration.Location = New System.Drawing.Point(23, 91)
        Me.Label_Gebaeudeintegration.Name = "Label_Gebaeudeintegration"
        Me.Label_Gebaeudeintegration.Size = New System.Drawing.Size(134, 13)
        Me.Label_Gebaeudeintegration.TabIndex = 188
        Me.Label_Gebaeudeintegration.Text = "Art der Gebäudeintegration"
        '
        'Auswahl_Gebaeudeintegration
        '
        Me.Auswahl_Gebaeudeintegration.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Gebaeudeintegration.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Gebaeudeintegration.FormattingEnabled = True
        Me.Auswahl_Gebaeudeintegration.Location = New System.Drawing.Point(224, 88)
        Me.Auswahl_Gebaeudeintegration.Name = "Auswahl_Gebaeudeintegration"
        Me.Auswahl_Gebaeudeintegration.Size = New System.Drawing.Size(379, 21)
        Me.Auswahl_Gebaeudeintegration.TabIndex = 2
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(526, 12)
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
        Me.Button_Abbrechen.Location = New System.Drawing.Point(410, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 1
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Group_Installation
        '
        Me.Group_Installation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Installation.Controls.Add(Me.Text_Neigung)
        Me.Group_Installation.Controls.Add(Me.Label1)
        Me.Group_Installation.Controls.Add(Me.Label_Himmelsrichtung)
        Me.Group_Installation.Controls.Add(Me.Auswahl_Himmelsrichtung)
        Me.Group_Installation.Controls.Add(Me.Label_Neigung)
        Me.Group_Installation.Controls.Add(Me.Auswahl_Gebaeudeintegration)
        Me.Group_Installation.Controls.Add(Me.Label_Gebaeudeintegration)
        Me.Group_Installation.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Installation.Location = New System.Drawing.Point(12, 198)
        Me.Group_Installation.Name = "Group_Installation"
        Me.Group_Installation.Size = New System.Drawing.Size(624, 120)
        Me.Group_Installation.TabIndex = 4
        Me.Group_Installation.Text = "Installation der Module"
        Me.Group_Installation.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Label_Himmelsrichtung
        '
        Me.Label_Himmelsrichtung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Himmelsrichtung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Himmelsrichtung.Location = New System.Drawing.Point(23, 35)
        Me.Label_Himmelsrichtung.Name = "Label_Himmelsrichtung"
        Me.Label_Himmelsrichtung.Size = New System.Drawing.Size(126, 16)
        Me.Label_Himmelsrichtung.TabIndex = 190
        Me.Label_Himmelsrichtung.Text = "Himmelsrichtung"
        Me.Label_Himmelsrichtung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Himmelsrichtung
        '
        Me.Auswahl_Himmelsrichtung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Himmelsrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Himmelsrichtung.FormattingEnabled = True
        Me.Auswahl_Himmelsrichtung.Location = New System.Drawing.Point(224, 34)
        Me.Auswahl_Himmelsrichtung.Name = "Auswahl_Himmelsrichtung"
        Me.Auswahl_Himmelsrichtung.Size = New System.Drawing.Size(379, 21)
        Me.Auswahl_Himmelsrichtung.TabIndex = 0
        '
        'Label_Neigung
        '
        Me.Label_Neigung.AutoSize = True
        Me.Label_Neigung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Neigung.Location = New System.Drawing.Point(23, 64)
        Me.Label_Neigung.Name = "Label_Neigung"
        Me.Label_Neigung.Size = New System.Drawing.Size(47, 13)
        Me.Label_Neigung.TabIndex = 188
        Me.Label_Neigung.Text = "Neigung"
        '
        'Text_Anzahl_Module
        '
        Me.Text_Anzahl_Module.Location = New System.Drawing.Point(224, 61)
        Me.Text_Anzahl_Module.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Anzahl_Module.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Anzahl_Module.Name = "Text_Anzahl_Module"
        Me.Text_Anzahl_Module.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Module.TabIndex = 1
        Me.Text_Anzahl_Module.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Anzahl_Module.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Location = New System.Drawing.Point(165, 63)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(35, 13)
        Me.Label43.TabIndex = 192
        Me.Label43.Text = "[Stck]"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Flaeche_Modul
        '
        Me.Text_Flaeche_Modul.DecimalPlaces = 2
        Me.Text_Flaeche_Modul.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.Text_Flaeche_Modul.Location = New System.Drawing.Point(224, 87)
        Me.Text_Flaeche_Modul.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.Text_Flaeche_Modul.Name = "Text_Flaeche_Modul"
        Me.Text_Flaeche_Modul.Size = New System.Drawing.Size(88, 20)
        Me.Text_Flaeche_Modul.TabIndex = 2
        Me.Text_Flaeche_Modul.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(165, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 13)
        Me.Label3.TabIndex = 195
        Me.Label3.Text = "[m²]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Flaeche_Modul
        '
        Me.Label_Flaeche_Modul.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaeche_Modul.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Flaeche_Modul.Location = New System.Drawing.Point(23, 87)
        Me.Label_Flaeche_Modul.Name = "Label_Flaeche_Modul"
        Me.Label_Flaeche_Modul.Size = New System.Drawing.Size(126, 16)
        Me.Label_Flaeche_Modul.TabIndex = 193
        Me.Label_Flaeche_Modul.Text = "Fläche pro Modul"
        Me.Label_Flaeche_Modul.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Peakleistung_Modul
        '
        Me.Text_Peakleistung_Modul.DecimalPlaces = 2
        Me.Text_Peakleistung_Modul.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_Peakleistung_Modul.Location = New System.Drawing.Point(224, 113)
        Me.Text_Peakleistung_Modul.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Peakleistung_Modul.Name = "Text_Peakleistung_Modul"
        Me.Text_Peakleistung_Modul.Size = New System.Drawing.Size(88, 20)
        Me.Text_Peakleistung_Modul.TabIndex = 3
        Me.Text_Peakleistung_Modul.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(165, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 198
        Me.Label5.Text = "[Wp]"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Peakleistung_Modul
        '
        Me.Label_Peakleistung_Modul.BackColor = System.Drawing.Color.Transparent
        Me.Label_Peakleistung_Modul.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Peakleistung_Modul.Location = New System.Drawing.Point(23, 113)
        Me.Label_Peakleistung_Modul.Name = "Label_Peakleistung_Modul"
        Me.Label_Peakleistung_Modul.Size = New System.Drawing.Size(126, 16)
        Me.Label_Peakleistung_Modul.TabIndex = 196
        Me.Label_Peakleistung_Modul.Text = "Peakleistung pro Modul"
        Me.Label_Peakleistung_Modul.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Bezeichnung
        '
        Me.Text_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Bezeichnung.Location = New System.Drawing.Point(224, 35)
        Me.Text_Bezeichnung.Name = "Text_Bezeichnung"
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(379, 20)
        Me.Text_Bezeichnung.TabIndex = 0
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.AutoSize = True
        Me.Label_Bezeichnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(23, 38)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.TabIndex = 200
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        '
        'Text_Neigung
        '
        Me.Text_Neigung.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Neigung.Location = New System.Drawing.Point(224, 62)
        Me.Text_Neigung.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.Text_Neigung.Name = "Text_Neigung"
        Me.Text_Neigung.Size = New System.Drawing.Size(88, 20)
        Me.Text_Neigung.TabIndex = 1
        Me.Text_Neigung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(165, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 13)
        Me.Label1.TabIndex = 200
        Me.Label1.Text = "[°]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Photovoltaikanlage_verwenden
        '
        Me.Label_Photovoltaikanlage_verwenden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Photovoltaikanlage_verwenden.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Photovoltaikanlage_verwenden.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Photovoltaikanlage_verwenden.Location = New System.Drawing.Point(58, 18)
        Me.Label_Photovoltaikanlage_verwenden.Name = "Label_Photovoltaikanlage_verwenden"
        Me.Label_Photovoltaikanlage_verwenden.Size = New System.Drawing.Size(323, 16)
        Me.Label_Photovoltaikanlage_verwenden.TabIndex = 149
        Me.Label_Photovoltaikanlage_verwenden.Text = "Photovoltaikanlage verwenden"
        Me.Label_Photovoltaikanlage_verwenden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Aktiv
        '
        Me.Check_Aktiv.AutoSize = True
        Me.Check_Aktiv.BackColor = System.Drawing.Color.Transparent
        Me.Check_Aktiv.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Check_Aktiv.Location = New System.Drawing.Point(30, 21)
        Me.Check_Aktiv.Name = "Check_Aktiv"
        Me.Check_Aktiv.Size = New System.Drawing.Size(15, 14)
        Me.Check_Aktiv.TabIndex = 0
        Me.Check_Aktiv.UseVisualStyleBackColor = False
        '
        'Form_DIN_EN_15316_4_6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(648, 329)
        Me.Controls.Add(Me.Label_Photovoltaikanlage_verwenden)
        Me.Controls.Add(Me.Check_Aktiv)
        Me.Controls.Add(Me.Group_Installation)
        Me.Controls.Add(Me.Group_Modul)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Name = "Form_DIN_EN_15316_4_6"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Berechnung Photovoltaikanlage (DIN EN 15316-4-6)"
        CType(Me.Group_Modul, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Modul.ResumeLayout(False)
        Me.Group_Modul.PerformLayout()
        CType(Me.Group_Installation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Installation.ResumeLayout(False)
        Me.Group_Installation.PerformLayout()
        CType(Me.Text_Anzahl_Module, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Flaeche_Modul, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Peakleistung_Modul, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Neigung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Group_Modul As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label_Anzahl_Module As System.Windows.Forms.Label
    Friend WithEvents Label_Gebaeudeintegration As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Gebaeudeintegration As System.Windows.Forms.ComboBox
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Group_Installation As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label_Himmelsrichtung As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Himmelsrichtung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Neigung As System.Windows.Forms.Label
    Friend WithEvents Text_Peakleistung_Modul As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label_Peakleistung_Modul As System.Windows.Forms.Label
    Friend WithEvents Text_Flaeche_Modul As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label_Flaeche_Modul As System.Windows.Forms.Label
    Friend WithEvents Text_Anzahl_Module As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents Text_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Text_Neigung As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label_Photovoltaikanlage_verwenden As System.Windows.Forms.Label
    Friend WithEvents Check_Aktiv As System.Windows.Forms.CheckBox
End Class
