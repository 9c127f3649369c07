<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Allgemeines_Richtwerte_Warmwasser_Detail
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
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Allgemein = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Nutzung_Wert = New System.Windows.Forms.NumericUpDown()
        Me.Text_Anzahl_Zapfungen = New System.Windows.Forms.NumericUpDown()
        Me.CheckDIN = New System.Windows.Forms.CheckBox()
        Me.Text_Flaeche_Wert = New System.Windows.Forms.NumericUpDown()
        Me.CheckAktiv = New System.Windows.Forms.CheckBox()
        Me.Einheit_Flaechenbezogen = New System.Windows.Forms.Label()
        Me.Einheit_Nutzungsbezogen = New System.Windows.Forms.Label()
        Me.Label_Flaechenbezogen = New System.Windows.Forms.Label()
        Me.Label_Anzahl_Zapfungen = New System.Windows.Forms.Label()
        Me.Text_Nutzung = New System.Windows.Forms.TextBox()
        Me.Label_Nutzungsbezogen = New System.Windows.Forms.Label()
        Me.Auswahl_Nutzung_Art = New System.Windows.Forms.ComboBox()
        Me.Label_Nutzung = New System.Windows.Forms.Label()
        Me.Auswahl_Flaeche_Art = New System.Windows.Forms.ComboBox()
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.Text_Anwendung = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Frame_Allgemein, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Allgemein.SuspendLayout()
        CType(Me.Text_Nutzung_Wert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anzahl_Zapfungen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Flaeche_Wert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Allgemein)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(655, 164)
        '
        'Frame_Allgemein
        '
        Me.Frame_Allgemein.Controls.Add(Me.Text_Anwendung)
        Me.Frame_Allgemein.Controls.Add(Me.Label2)
        Me.Frame_Allgemein.Controls.Add(Me.Text_Nutzung_Wert)
        Me.Frame_Allgemein.Controls.Add(Me.Text_Anzahl_Zapfungen)
        Me.Frame_Allgemein.Controls.Add(Me.CheckDIN)
        Me.Frame_Allgemein.Controls.Add(Me.Text_Flaeche_Wert)
        Me.Frame_Allgemein.Controls.Add(Me.CheckAktiv)
        Me.Frame_Allgemein.Controls.Add(Me.Einheit_Flaechenbezogen)
        Me.Frame_Allgemein.Controls.Add(Me.Einheit_Nutzungsbezogen)
        Me.Frame_Allgemein.Controls.Add(Me.Label_Flaechenbezogen)
        Me.Frame_Allgemein.Controls.Add(Me.Label_Anzahl_Zapfungen)
        Me.Frame_Allgemein.Controls.Add(Me.Text_Nutzung)
        Me.Frame_Allgemein.Controls.Add(Me.Label_Nutzungsbezogen)
        Me.Frame_Allgemein.Controls.Add(Me.Auswahl_Nutzung_Art)
        Me.Frame_Allgemein.Controls.Add(Me.Label_Nutzung)
        Me.Frame_Allgemein.Controls.Add(Me.Auswahl_Flaeche_Art)
        Me.Frame_Allgemein.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Allgemein.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Allgemein.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Allgemein.Name = "Frame_Allgemein"
        Me.Frame_Allgemein.Size = New System.Drawing.Size(655, 164)
        Me.Frame_Allgemein.TabIndex = 0
        Me.Frame_Allgemein.Text = "Allgemein"
        Me.Frame_Allgemein.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Text_Nutzung_Wert
        '
        Me.Text_Nutzung_Wert.DecimalPlaces = 3
        Me.Text_Nutzung_Wert.Location = New System.Drawing.Point(233, 80)
        Me.Text_Nutzung_Wert.Name = "Text_Nutzung_Wert"
        Me.Text_Nutzung_Wert.Size = New System.Drawing.Size(79, 20)
        Me.Text_Nutzung_Wert.TabIndex = 2
        Me.Text_Nutzung_Wert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Anzahl_Zapfungen
        '
        Me.Text_Anzahl_Zapfungen.Location = New System.Drawing.Point(233, 132)
        Me.Text_Anzahl_Zapfungen.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Anzahl_Zapfungen.Name = "Text_Anzahl_Zapfungen"
        Me.Text_Anzahl_Zapfungen.Size = New System.Drawing.Size(79, 20)
        Me.Text_Anzahl_Zapfungen.TabIndex = 6
        Me.Text_Anzahl_Zapfungen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckDIN
        '
        Me.CheckDIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckDIN.AutoSize = True
        Me.CheckDIN.BackColor = System.Drawing.Color.Transparent
        Me.CheckDIN.Location = New System.Drawing.Point(587, 56)
        Me.CheckDIN.Name = "CheckDIN"
        Me.CheckDIN.Size = New System.Drawing.Size(45, 17)
        Me.CheckDIN.TabIndex = 8
        Me.CheckDIN.Text = "DIN"
        Me.CheckDIN.UseVisualStyleBackColor = False
        '
        'Text_Flaeche_Wert
        '
        Me.Text_Flaeche_Wert.DecimalPlaces = 3
        Me.Text_Flaeche_Wert.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Flaeche_Wert.Location = New System.Drawing.Point(233, 106)
        Me.Text_Flaeche_Wert.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.Text_Flaeche_Wert.Name = "Text_Flaeche_Wert"
        Me.Text_Flaeche_Wert.Size = New System.Drawing.Size(79, 20)
        Me.Text_Flaeche_Wert.TabIndex = 4
        Me.Text_Flaeche_Wert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckAktiv
        '
        Me.CheckAktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckAktiv.AutoSize = True
        Me.CheckAktiv.BackColor = System.Drawing.Color.Transparent
        Me.CheckAktiv.Location = New System.Drawing.Point(587, 29)
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.Size = New System.Drawing.Size(50, 17)
        Me.CheckAktiv.TabIndex = 7
        Me.CheckAktiv.Text = "Aktiv"
        Me.CheckAktiv.UseVisualStyleBackColor = False
        '
        'Einheit_Flaechenbezogen
        '
        Me.Einheit_Flaechenbezogen.AutoSize = True
        Me.Einheit_Flaechenbezogen.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Flaechenbezogen.Location = New System.Drawing.Point(154, 110)
        Me.Einheit_Flaechenbezogen.Name = "Einheit_Flaechenbezogen"
        Me.Einheit_Flaechenbezogen.Size = New System.Drawing.Size(61, 13)
        Me.Einheit_Flaechenbezogen.TabIndex = 113
        Me.Einheit_Flaechenbezogen.Text = "[Wh/(m² d)]"
        Me.Einheit_Flaechenbezogen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_Nutzungsbezogen
        '
        Me.Einheit_Nutzungsbezogen.AutoSize = True
        Me.Einheit_Nutzungsbezogen.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Nutzungsbezogen.Location = New System.Drawing.Point(154, 84)
        Me.Einheit_Nutzungsbezogen.Name = "Einheit_Nutzungsbezogen"
        Me.Einheit_Nutzungsbezogen.Size = New System.Drawing.Size(73, 13)
        Me.Einheit_Nutzungsbezogen.TabIndex = 112
        Me.Einheit_Nutzungsbezogen.Text = "[kWh/Einheit]"
        Me.Einheit_Nutzungsbezogen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Flaechenbezogen
        '
        Me.Label_Flaechenbezogen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaechenbezogen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Flaechenbezogen.Location = New System.Drawing.Point(22, 108)
        Me.Label_Flaechenbezogen.Name = "Label_Flaechenbezogen"
        Me.Label_Flaechenbezogen.Size = New System.Drawing.Size(126, 16)
        Me.Label_Flaechenbezogen.TabIndex = 109
        Me.Label_Flaechenbezogen.Text = "Flächenbezogen"
        Me.Label_Flaechenbezogen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Anzahl_Zapfungen
        '
        Me.Label_Anzahl_Zapfungen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Zapfungen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anzahl_Zapfungen.Location = New System.Drawing.Point(22, 134)
        Me.Label_Anzahl_Zapfungen.Name = "Label_Anzahl_Zapfungen"
        Me.Label_Anzahl_Zapfungen.Size = New System.Drawing.Size(203, 16)
        Me.Label_Anzahl_Zapfungen.TabIndex = 110
        Me.Label_Anzahl_Zapfungen.Text = "Anzahl der Spitzenzapfungen"
        Me.Label_Anzahl_Zapfungen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Nutzung
        '
        Me.Text_Nutzung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Nutzung.Location = New System.Drawing.Point(195, 28)
        Me.Text_Nutzung.Name = "Text_Nutzung"
        Me.Text_Nutzung.Size = New System.Drawing.Size(372, 20)
        Me.Text_Nutzung.TabIndex = 0
        '
        'Label_Nutzungsbezogen
        '
        Me.Label_Nutzungsbezogen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzungsbezogen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Nutzungsbezogen.Location = New System.Drawing.Point(22, 81)
        Me.Label_Nutzungsbezogen.Name = "Label_Nutzungsbezogen"
        Me.Label_Nutzungsbezogen.Size = New System.Drawing.Size(126, 16)
        Me.Label_Nutzungsbezogen.TabIndex = 108
        Me.Label_Nutzungsbezogen.Text = "Nutzungsbezogen"
        Me.Label_Nutzungsbezogen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Nutzung_Art
        '
        Me.Auswahl_Nutzung_Art.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Nutzung_Art.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Nutzung_Art.FormattingEnabled = True
        Me.Auswahl_Nutzung_Art.Location = New System.Drawing.Point(318, 80)
        Me.Auswahl_Nutzung_Art.Name = "Auswahl_Nutzung_Art"
        Me.Auswahl_Nutzung_Art.Size = New System.Drawing.Size(249, 21)
        Me.Auswahl_Nutzung_Art.TabIndex = 3
        '
        'Label_Nutzung
        '
        Me.Label_Nutzung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Nutzung.Location = New System.Drawing.Point(22, 28)
        Me.Label_Nutzung.Name = "Label_Nutzung"
        Me.Label_Nutzung.Size = New System.Drawing.Size(126, 16)
        Me.Label_Nutzung.TabIndex = 107
        Me.Label_Nutzung.Text = "Nutzung"
        Me.Label_Nutzung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Flaeche_Art
        '
        Me.Auswahl_Flaeche_Art.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Flaeche_Art.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Flaeche_Art.FormattingEnabled = True
        Me.Auswahl_Flaeche_Art.Location = New System.Drawing.Point(318, 106)
        Me.Auswahl_Flaeche_Art.Name = "Auswahl_Flaeche_Art"
        Me.Auswahl_Flaeche_Art.Size = New System.Drawing.Size(249, 21)
        Me.Auswahl_Flaeche_Art.TabIndex = 5
        '
        'UltraTabControl
        '
        Me.UltraTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.UltraTabControl.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl.Size = New System.Drawing.Size(677, 207)
        Me.UltraTabControl.TabIndex = 0
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        UltraTab3.TabPage = Me.UltraTabPageControl1
        UltraTab3.Text = "Allgemein"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab3})
        Me.UltraTabControl.TabStop = False
        Me.UltraTabControl.ViewStyle = CType(4, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(655, 164)
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(579, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 2
        Me.Button_OK.Text = "Speichern"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(463, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 1
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Text_Anwendung
        '
        Me.Text_Anwendung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Anwendung.Location = New System.Drawing.Point(195, 53)
        Me.Text_Anwendung.Name = "Text_Anwendung"
        Me.Text_Anwendung.Size = New System.Drawing.Size(372, 20)
        Me.Text_Anwendung.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(22, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(167, 16)
        Me.Label2.TabIndex = 115
        Me.Label2.Text = "Berücksichtigte Anwendungen"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Form_Allgemeines_Richtwerte_Warmwasser_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(701, 307)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Name = "Form_Allgemeines_Richtwerte_Warmwasser_Detail"
        Me.Text = "Form_Allgemeines_Richtwerte_Warmwasser_Detail"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Frame_Allgemein, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Allgemein.ResumeLayout(False)
        Me.Frame_Allgemein.PerformLayout()
        CType(Me.Text_Nutzung_Wert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anzahl_Zapfungen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Flaeche_Wert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Allgemein As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Label_Flaechenbezogen As System.Windows.Forms.Label
    Friend WithEvents Label_Anzahl_Zapfungen As System.Windows.Forms.Label
    Friend WithEvents Text_Nutzung As System.Windows.Forms.TextBox
    Friend WithEvents Label_Nutzungsbezogen As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Nutzung_Art As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Nutzung As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Flaeche_Art As System.Windows.Forms.ComboBox
    Friend WithEvents Einheit_Nutzungsbezogen As System.Windows.Forms.Label
    Friend WithEvents Einheit_Flaechenbezogen As System.Windows.Forms.Label
    Friend WithEvents CheckDIN As System.Windows.Forms.CheckBox
    Friend WithEvents CheckAktiv As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Anzahl_Zapfungen As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Flaeche_Wert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Nutzung_Wert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Anwendung As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
