<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Bauteil_Abseite_Detail_NWB_18599
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox()
        Me.FormelControl_Flaeche = New Steuerelement_Formelberechnung.FormelControl()
        Me.Text_UWert = New System.Windows.Forms.NumericUpDown()
        Me.Auswahl_Referenzbauteil = New System.Windows.Forms.ComboBox()
        Me.Label_Nutzungsart = New System.Windows.Forms.Label()
        Me.Auswahl_Nutzungsart = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label_Flaeche = New System.Windows.Forms.Label()
        Me.Label_UWert = New System.Windows.Forms.Label()
        Me.Frame_Zone = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Button_Zone_Bauteillage3 = New System.Windows.Forms.RadioButton()
        Me.Button_Zone_Bauteillage1 = New System.Windows.Forms.RadioButton()
        Me.Button_Zone_Bauteillage2 = New System.Windows.Forms.RadioButton()
        Me.Label_Auswahl_Zone2 = New System.Windows.Forms.Label()
        Me.Auswahl_Zone1 = New System.Windows.Forms.ComboBox()
        Me.Label_Auswahl_Zone1 = New System.Windows.Forms.Label()
        Me.Auswahl_Zone2 = New System.Windows.Forms.ComboBox()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.CheckAktiv = New System.Windows.Forms.CheckBox()
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label_Bezeichnung = New System.Windows.Forms.Label()
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Check_Berechnung_Fensterflaechenanteil = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Allgemeines.SuspendLayout()
        CType(Me.Text_UWert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame_Zone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Zone.SuspendLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Allgemeines)
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Zone)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(644, 231)
        '
        'Frame_Allgemeines
        '
        Me.Frame_Allgemeines.Controls.Add(Me.FormelControl_Flaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_UWert)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Referenzbauteil)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Nutzungsart)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Nutzungsart)
        Me.Frame_Allgemeines.Controls.Add(Me.Label1)
        Me.Frame_Allgemeines.Controls.Add(Me.Label2)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Flaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_UWert)
        Me.Frame_Allgemeines.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame_Allgemeines.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeft
        Me.Frame_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Allgemeines.Name = "Frame_Allgemeines"
        Me.Frame_Allgemeines.Size = New System.Drawing.Size(644, 115)
        Me.Frame_Allgemeines.TabIndex = 0
        Me.Frame_Allgemeines.Text = "Allgemeines"
        Me.Frame_Allgemeines.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'FormelControl_Flaeche
        '
        Me.FormelControl_Flaeche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Flaeche.Formel = ""
        Me.FormelControl_Flaeche.Location = New System.Drawing.Point(230, 29)
        Me.FormelControl_Flaeche.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Flaeche.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Flaeche.Nachkommastellen = 2!
        Me.FormelControl_Flaeche.Name = "FormelControl_Flaeche"
        Me.FormelControl_Flaeche.Size = New System.Drawing.Size(397, 20)
        Me.FormelControl_Flaeche.TabIndex = 0
        Me.FormelControl_Flaeche.Wert = 0!
        '
        'Text_UWert
        '
        Me.Text_UWert.DecimalPlaces = 2
        Me.Text_UWert.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_UWert.Location = New System.Drawing.Point(230, 55)
        Me.Text_UWert.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_UWert.Name = "Text_UWert"
        Me.Text_UWert.Size = New System.Drawing.Size(78, 20)
        Me.Text_UWert.TabIndex = 1
        Me.Text_UWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Auswahl_Referenzbauteil
        '
        Me.Auswahl_Referenzbauteil.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Referenzbauteil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Referenzbauteil.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Referenzbauteil.Location = New System.Drawing.Point(314, 55)
        Me.Auswahl_Referenzbauteil.Name = "Auswahl_Referenzbauteil"
        Me.Auswahl_Referenzbauteil.Size = New System.Drawing.Size(314, 21)
        Me.Auswahl_Referenzbauteil.TabIndex = 2
        '
        'Label_Nutzungsart
        '
        Me.Label_Nutzungsart.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzungsart.Location = New System.Drawing.Point(14, 81)
        Me.Label_Nutzungsart.Name = "Label_Nutzungsart"
        Me.Label_Nutzungsart.Size = New System.Drawing.Size(216, 17)
        Me.Label_Nutzungsart.TabIndex = 101
        Me.Label_Nutzungsart.Text = "Nutzungsart"
        Me.Label_Nutzungsart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Nutzungsart
        '
        Me.Auswahl_Nutzungsart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Nutzungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Nutzungsart.Enabled = False
        Me.Auswahl_Nutzungsart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Nutzungsart.Location = New System.Drawing.Point(230, 81)
        Me.Auswahl_Nutzungsart.Name = "Auswahl_Nutzungsart"
        Me.Auswahl_Nutzungsart.Size = New System.Drawing.Size(397, 21)
        Me.Auswahl_Nutzungsart.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(169, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 93
        Me.Label1.Text = "[W/(m²K)]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(169, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 92
        Me.Label2.Text = "[m²]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Flaeche
        '
        Me.Label_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaeche.Location = New System.Drawing.Point(15, 30)
        Me.Label_Flaeche.Name = "Label_Flaeche"
        Me.Label_Flaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Flaeche.TabIndex = 80
        Me.Label_Flaeche.Text = "Fläche"
        Me.Label_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_UWert
        '
        Me.Label_UWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_UWert.Location = New System.Drawing.Point(15, 56)
        Me.Label_UWert.Name = "Label_UWert"
        Me.Label_UWert.Size = New System.Drawing.Size(216, 16)
        Me.Label_UWert.TabIndex = 82
        Me.Label_UWert.Text = "U-Wert"
        Me.Label_UWert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Frame_Zone
        '
        Me.Frame_Zone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Zone.Controls.Add(Me.Button_Zone_Bauteillage3)
        Me.Frame_Zone.Controls.Add(Me.Button_Zone_Bauteillage1)
        Me.Frame_Zone.Controls.Add(Me.Button_Zone_Bauteillage2)
        Me.Frame_Zone.Controls.Add(Me.Label_Auswahl_Zone2)
        Me.Frame_Zone.Controls.Add(Me.Auswahl_Zone1)
        Me.Frame_Zone.Controls.Add(Me.Label_Auswahl_Zone1)
        Me.Frame_Zone.Controls.Add(Me.Auswahl_Zone2)
        Me.Frame_Zone.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeft
        Me.Frame_Zone.Location = New System.Drawing.Point(0, 121)
        Me.Frame_Zone.Name = "Frame_Zone"
        Me.Frame_Zone.Size = New System.Drawing.Size(644, 110)
        Me.Frame_Zone.TabIndex = 1
        Me.Frame_Zone.Text = "Zonenzuordnung"
        Me.Frame_Zone.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Button_Zone_Bauteillage3
        '
        Me.Button_Zone_Bauteillage3.AutoSize = True
        Me.Button_Zone_Bauteillage3.BackColor = System.Drawing.Color.Transparent
        Me.Button_Zone_Bauteillage3.Location = New System.Drawing.Point(480, 30)
        Me.Button_Zone_Bauteillage3.Name = "Button_Zone_Bauteillage3"
        Me.Button_Zone_Bauteillage3.Size = New System.Drawing.Size(163, 17)
        Me.Button_Zone_Bauteillage3.TabIndex = 2
        Me.Button_Zone_Bauteillage3.Text = "Bauteil zur unbeheizten Zone"
        Me.Button_Zone_Bauteillage3.UseVisualStyleBackColor = False
        '
        'Button_Zone_Bauteillage1
        '
        Me.Button_Zone_Bauteillage1.AutoSize = True
        Me.Button_Zone_Bauteillage1.BackColor = System.Drawing.Color.Transparent
        Me.Button_Zone_Bauteillage1.Location = New System.Drawing.Point(25, 30)
        Me.Button_Zone_Bauteillage1.Name = "Button_Zone_Bauteillage1"
        Me.Button_Zone_Bauteillage1.Size = New System.Drawing.Size(174, 17)
        Me.Button_Zone_Bauteillage1.TabIndex = 0
        Me.Button_Zone_Bauteillage1.Text = "Außenbauteil (gegen Außenluft)"
        Me.Button_Zone_Bauteillage1.UseVisualStyleBackColor = False
        '
        'Button_Zone_Bauteillage2
        '
        Me.Button_Zone_Bauteillage2.AutoSize = True
        Me.Button_Zone_Bauteillage2.BackColor = System.Drawing.Color.Transparent
        Me.Button_Zone_Bauteillage2.Checked = True
        Me.Button_Zone_Bauteillage2.Location = New System.Drawing.Point(255, 30)
        Me.Button_Zone_Bauteillage2.Name = "Button_Zone_Bauteillage2"
        Me.Button_Zone_Bauteillage2.Size = New System.Drawing.Size(179, 17)
        Me.Button_Zone_Bauteillage2.TabIndex = 1
        Me.Button_Zone_Bauteillage2.TabStop = True
        Me.Button_Zone_Bauteillage2.Text = "Innenbauteil (zwischen 2 Zonen)"
        Me.Button_Zone_Bauteillage2.UseVisualStyleBackColor = False
        '
        'Label_Auswahl_Zone2
        '
        Me.Label_Auswahl_Zone2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Auswahl_Zone2.Enabled = False
        Me.Label_Auswahl_Zone2.Location = New System.Drawing.Point(22, 76)
        Me.Label_Auswahl_Zone2.Name = "Label_Auswahl_Zone2"
        Me.Label_Auswahl_Zone2.Size = New System.Drawing.Size(84, 21)
        Me.Label_Auswahl_Zone2.TabIndex = 68
        Me.Label_Auswahl_Zone2.Text = "Zone 2"
        Me.Label_Auswahl_Zone2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Zone1
        '
        Me.Auswahl_Zone1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Zone1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Zone1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Zone1.Location = New System.Drawing.Point(112, 53)
        Me.Auswahl_Zone1.Name = "Auswahl_Zone1"
        Me.Auswahl_Zone1.Size = New System.Drawing.Size(500, 21)
        Me.Auswahl_Zone1.TabIndex = 3
        '
        'Label_Auswahl_Zone1
        '
        Me.Label_Auswahl_Zone1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Auswahl_Zone1.Location = New System.Drawing.Point(22, 49)
        Me.Label_Auswahl_Zone1.Name = "Label_Auswahl_Zone1"
        Me.Label_Auswahl_Zone1.Size = New System.Drawing.Size(84, 21)
        Me.Label_Auswahl_Zone1.TabIndex = 66
        Me.Label_Auswahl_Zone1.Text = "Zone 1"
        Me.Label_Auswahl_Zone1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Zone2
        '
        Me.Auswahl_Zone2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Zone2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Zone2.Enabled = False
        Me.Auswahl_Zone2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Zone2.Location = New System.Drawing.Point(112, 80)
        Me.Auswahl_Zone2.Name = "Auswahl_Zone2"
        Me.Auswahl_Zone2.Size = New System.Drawing.Size(499, 21)
        Me.Auswahl_Zone2.TabIndex = 4
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(570, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 4
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(454, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 3
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'CheckAktiv
        '
        Me.CheckAktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckAktiv.AutoSize = True
        Me.CheckAktiv.Location = New System.Drawing.Point(239, 20)
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.Size = New System.Drawing.Size(50, 17)
        Me.CheckAktiv.TabIndex = 91
        Me.CheckAktiv.Text = "Aktiv"
        Me.CheckAktiv.UseVisualStyleBackColor = True
        Me.CheckAktiv.Visible = False
        '
        'Text_Bezeichnung
        '
        Me.Text_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Bezeichnung.Location = New System.Drawing.Point(110, 17)
        Me.Text_Bezeichnung.Name = "Text_Bezeichnung"
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(338, 20)
        Me.Text_Bezeichnung.TabIndex = 0
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.AutoSize = True
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(17, 20)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.TabIndex = 94
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        '
        'UltraTabControl
        '
        Me.UltraTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl.Size = New System.Drawing.Size(668, 274)
        Me.UltraTabControl.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2007Ribbon
        Me.UltraTabControl.TabIndex = 1
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Allgemeines"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        Me.UltraTabControl.TabStop = False
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(644, 231)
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
        'Check_Berechnung_Fensterflaechenanteil
        '
        Me.Check_Berechnung_Fensterflaechenanteil.AutoSize = True
        Me.Check_Berechnung_Fensterflaechenanteil.Location = New System.Drawing.Point(20, 329)
        Me.Check_Berechnung_Fensterflaechenanteil.Name = "Check_Berechnung_Fensterflaechenanteil"
        Me.Check_Berechnung_Fensterflaechenanteil.Size = New System.Drawing.Size(393, 17)
        Me.Check_Berechnung_Fensterflaechenanteil.TabIndex = 2
        Me.Check_Berechnung_Fensterflaechenanteil.Text = "Dieses Bauteil bei der Berechnung des Fensterflächenanteils berücksichtigen."
        Me.Check_Berechnung_Fensterflaechenanteil.UseVisualStyleBackColor = True
        '
        'Form_Bauteil_Abseite_Detail_NWB_18599
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(692, 592)
        Me.Controls.Add(Me.Check_Berechnung_Fensterflaechenanteil)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.CheckAktiv)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Name = "Form_Bauteil_Abseite_Detail_NWB_18599"
        Me.Text = "Form_Bauteil_Abseite_Detail"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Allgemeines.ResumeLayout(False)
        Me.Frame_Allgemeines.PerformLayout()
        CType(Me.Text_UWert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame_Zone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Zone.ResumeLayout(False)
        Me.Frame_Zone.PerformLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents CheckAktiv As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents Label_Nutzungsart As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Nutzungsart As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Referenzbauteil As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Flaeche As System.Windows.Forms.Label
    Friend WithEvents Label_Auswahl_Zone2 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Zone2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Auswahl_Zone1 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Zone1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button_Zone_Bauteillage2 As System.Windows.Forms.RadioButton
    Friend WithEvents Button_Zone_Bauteillage1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label_UWert As System.Windows.Forms.Label
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Allgemeines As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Frame_Zone As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Text_UWert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button_Zone_Bauteillage3 As System.Windows.Forms.RadioButton
    Friend WithEvents FormelControl_Flaeche As Steuerelement_Formelberechnung.FormelControl
    Friend WithEvents Check_Berechnung_Fensterflaechenanteil As System.Windows.Forms.CheckBox
End Class
