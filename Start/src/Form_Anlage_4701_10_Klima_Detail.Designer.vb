<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Anlage_4701_10_Klima_Detail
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
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Klimaanlage = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_gekuehlte_Flaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_gekuehlte_Flaeche = New System.Windows.Forms.Label()
        Me.Auswahl_Klimaanlage_5 = New System.Windows.Forms.RadioButton()
        Me.Auswahl_Klimaanlage_4 = New System.Windows.Forms.RadioButton()
        Me.Auswahl_Klimaanlage_3 = New System.Windows.Forms.RadioButton()
        Me.Auswahl_Klimaanlage_2 = New System.Windows.Forms.RadioButton()
        Me.Auswahl_Klimaanlage_1 = New System.Windows.Forms.RadioButton()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label_Bezeichnung = New System.Windows.Forms.Label()
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl1.SuspendLayout
        CType(Me.Frame_Klimaanlage,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Frame_Klimaanlage.SuspendLayout
        CType(Me.Text_gekuehlte_Flaeche,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.UltraTabControl,System.ComponentModel.ISupportInitialize).BeginInit
        Me.UltraTabControl.SuspendLayout
        Me.SuspendLayout
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Klimaanlage)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(641, 280)
        '
        'Frame_Klimaanlage
        '
        Me.Frame_Klimaanlage.Controls.Add(Me.Text_gekuehlte_Flaeche)
        Me.Frame_Klimaanlage.Controls.Add(Me.Label1)
        Me.Frame_Klimaanlage.Controls.Add(Me.Label_gekuehlte_Flaeche)
        Me.Frame_Klimaanlage.Controls.Add(Me.Auswahl_Klimaanlage_5)
        Me.Frame_Klimaanlage.Controls.Add(Me.Auswahl_Klimaanlage_4)
        Me.Frame_Klimaanlage.Controls.Add(Me.Auswahl_Klimaanlage_3)
        Me.Frame_Klimaanlage.Controls.Add(Me.Auswahl_Klimaanlage_2)
        Me.Frame_Klimaanlage.Controls.Add(Me.Auswahl_Klimaanlage_1)
        Me.Frame_Klimaanlage.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame_Klimaanlage.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Klimaanlage.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Klimaanlage.Name = "Frame_Klimaanlage"
        Me.Frame_Klimaanlage.Size = New System.Drawing.Size(641, 280)
        Me.Frame_Klimaanlage.TabIndex = 0
        Me.Frame_Klimaanlage.Text = "Klimaanlage"
        Me.Frame_Klimaanlage.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Text_gekuehlte_Flaeche
        '
        Me.Text_gekuehlte_Flaeche.DecimalPlaces = 2
        Me.Text_gekuehlte_Flaeche.Enabled = false
        Me.Text_gekuehlte_Flaeche.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_gekuehlte_Flaeche.Location = New System.Drawing.Point(239, 28)
        Me.Text_gekuehlte_Flaeche.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_gekuehlte_Flaeche.Name = "Text_gekuehlte_Flaeche"
        Me.Text_gekuehlte_Flaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_gekuehlte_Flaeche.TabIndex = 0
        Me.Text_gekuehlte_Flaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(209, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 123
        Me.Label1.Text = "[m²]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_gekuehlte_Flaeche
        '
        Me.Label_gekuehlte_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_gekuehlte_Flaeche.Location = New System.Drawing.Point(23, 30)
        Me.Label_gekuehlte_Flaeche.Name = "Label_gekuehlte_Flaeche"
        Me.Label_gekuehlte_Flaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_gekuehlte_Flaeche.TabIndex = 124
        Me.Label_gekuehlte_Flaeche.Text = "Gekühlte Nutzfläche"
        Me.Label_gekuehlte_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Klimaanlage_5
        '
        Me.Auswahl_Klimaanlage_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Klimaanlage_5.BackColor = System.Drawing.Color.Transparent
        Me.Auswahl_Klimaanlage_5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Auswahl_Klimaanlage_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Auswahl_Klimaanlage_5.Location = New System.Drawing.Point(26, 235)
        Me.Auswahl_Klimaanlage_5.Name = "Auswahl_Klimaanlage_5"
        Me.Auswahl_Klimaanlage_5.Size = New System.Drawing.Size(592, 36)
        Me.Auswahl_Klimaanlage_5.TabIndex = 5
        Me.Auswahl_Klimaanlage_5.Text = "d) Einsatz von Geräten, die nicht unter Buchstaben a bis c aufgeführt sind."
        Me.Auswahl_Klimaanlage_5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Auswahl_Klimaanlage_5.UseVisualStyleBackColor = false
        '
        'Auswahl_Klimaanlage_4
        '
        Me.Auswahl_Klimaanlage_4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Klimaanlage_4.BackColor = System.Drawing.Color.Transparent
        Me.Auswahl_Klimaanlage_4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Auswahl_Klimaanlage_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Auswahl_Klimaanlage_4.Location = New System.Drawing.Point(26, 193)
        Me.Auswahl_Klimaanlage_4.Name = "Auswahl_Klimaanlage_4"
        Me.Auswahl_Klimaanlage_4.Size = New System.Drawing.Size(592, 36)
        Me.Auswahl_Klimaanlage_4.TabIndex = 4
        Me.Auswahl_Klimaanlage_4.Text = "c) Deckung des Energiebedarfs für Kühlung aus erneuerbaren Wärmesenken (wie Erdso"& _ 
    "nden, Erdkollektoren, Zisternen)"
        Me.Auswahl_Klimaanlage_4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Auswahl_Klimaanlage_4.UseVisualStyleBackColor = false
        '
        'Auswahl_Klimaanlage_3
        '
        Me.Auswahl_Klimaanlage_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Klimaanlage_3.BackColor = System.Drawing.Color.Transparent
        Me.Auswahl_Klimaanlage_3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Auswahl_Klimaanlage_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Auswahl_Klimaanlage_3.Location = New System.Drawing.Point(26, 151)
        Me.Auswahl_Klimaanlage_3.Name = "Auswahl_Klimaanlage_3"
        Me.Auswahl_Klimaanlage_3.Size = New System.Drawing.Size(592, 36)
        Me.Auswahl_Klimaanlage_3.TabIndex = 3
        Me.Auswahl_Klimaanlage_3.Text = "b) Einsatz von Kühlflächen im Raum in Verbindung mit Kaltwasserkreisen und elektr"& _ 
    "ischer Kälteerzeugung z.B. über reversible Wärmepumpe."
        Me.Auswahl_Klimaanlage_3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Auswahl_Klimaanlage_3.UseVisualStyleBackColor = false
        '
        'Auswahl_Klimaanlage_2
        '
        Me.Auswahl_Klimaanlage_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Klimaanlage_2.BackColor = System.Drawing.Color.Transparent
        Me.Auswahl_Klimaanlage_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Auswahl_Klimaanlage_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Auswahl_Klimaanlage_2.Location = New System.Drawing.Point(26, 109)
        Me.Auswahl_Klimaanlage_2.Name = "Auswahl_Klimaanlage_2"
        Me.Auswahl_Klimaanlage_2.Size = New System.Drawing.Size(592, 36)
        Me.Auswahl_Klimaanlage_2.TabIndex = 2
        Me.Auswahl_Klimaanlage_2.Text = "a) Fest installiertes Raumklimagerät (Split-, Multisplit- oder Kompaktgerät) der "& _ 
    "Energieeffizienzklasse A,B oder C, sowie bei Kühlung mittels Wohnungslüftungsanl"& _ 
    "agen mit reversibler Wärmepumpe."
        Me.Auswahl_Klimaanlage_2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Auswahl_Klimaanlage_2.UseVisualStyleBackColor = false
        '
        'Auswahl_Klimaanlage_1
        '
        Me.Auswahl_Klimaanlage_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Klimaanlage_1.BackColor = System.Drawing.Color.Transparent
        Me.Auswahl_Klimaanlage_1.Checked = true
        Me.Auswahl_Klimaanlage_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Auswahl_Klimaanlage_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Auswahl_Klimaanlage_1.Location = New System.Drawing.Point(26, 67)
        Me.Auswahl_Klimaanlage_1.Name = "Auswahl_Klimaanlage_1"
        Me.Auswahl_Klimaanlage_1.Size = New System.Drawing.Size(592, 36)
        Me.Auswahl_Klimaanlage_1.TabIndex = 1
        Me.Auswahl_Klimaanlage_1.TabStop = true
        Me.Auswahl_Klimaanlage_1.Text = "keine Klimaanlage"
        Me.Auswahl_Klimaanlage_1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Auswahl_Klimaanlage_1.UseVisualStyleBackColor = false
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(567, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 3
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = true
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(451, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 2
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = true
        '
        'Text_Bezeichnung
        '
        Me.Text_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Text_Bezeichnung.Enabled = false
        Me.Text_Bezeichnung.Location = New System.Drawing.Point(110, 17)
        Me.Text_Bezeichnung.Name = "Text_Bezeichnung"
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(335, 20)
        Me.Text_Bezeichnung.TabIndex = 0
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.AutoSize = true
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(17, 20)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.TabIndex = 127
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        '
        'UltraTabControl
        '
        Me.UltraTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl.Size = New System.Drawing.Size(665, 323)
        Me.UltraTabControl.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.StateButtons
        Appearance24.BackColor = System.Drawing.Color.Transparent
        Me.UltraTabControl.TabHeaderAreaAppearance = Appearance24
        Me.UltraTabControl.TabIndex = 1
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        UltraTab1.Key = "Klimaanlage"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Klimaanlage"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        Me.UltraTabControl.TabStop = false
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(641, 280)
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(564, 265)
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(564, 268)
        '
        'Form_Anlage_4701_10_Klima_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(689, 449)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Name = "Form_Anlage_4701_10_Klima_Detail"
        Me.Text = "Klima"
        Me.UltraTabPageControl1.ResumeLayout(false)
        CType(Me.Frame_Klimaanlage,System.ComponentModel.ISupportInitialize).EndInit
        Me.Frame_Klimaanlage.ResumeLayout(false)
        Me.Frame_Klimaanlage.PerformLayout
        CType(Me.Text_gekuehlte_Flaeche,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.UltraTabControl,System.ComponentModel.ISupportInitialize).EndInit
        Me.UltraTabControl.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Text_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Klimaanlage As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Klimaanlage_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Auswahl_Klimaanlage_5 As System.Windows.Forms.RadioButton
    Friend WithEvents Auswahl_Klimaanlage_4 As System.Windows.Forms.RadioButton
    Friend WithEvents Auswahl_Klimaanlage_3 As System.Windows.Forms.RadioButton
    Friend WithEvents Auswahl_Klimaanlage_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Text_gekuehlte_Flaeche As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label_gekuehlte_Flaeche As System.Windows.Forms.Label
End Class
