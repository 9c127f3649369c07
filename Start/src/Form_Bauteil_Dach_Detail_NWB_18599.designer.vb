<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Bauteil_Dach_Detail_NWB_18599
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
        Me.Label_Bauteiloberflaeche = New System.Windows.Forms.Label()
        Me.Auswahl_Opak_Material = New System.Windows.Forms.ComboBox()
        Me.Text_UWert = New System.Windows.Forms.NumericUpDown()
        Me.Text_Neigung = New System.Windows.Forms.NumericUpDown()
        Me.Auswahl_Opak = New System.Windows.Forms.ComboBox()
        Me.Label_Himmelsrichtung = New System.Windows.Forms.Label()
        Me.Auswahl_Himmelsrichtung = New System.Windows.Forms.ComboBox()
        Me.Label_Opak = New System.Windows.Forms.Label()
        Me.Auswahl_Referenzbauteil = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_Neigung = New System.Windows.Forms.Label()
        Me.Auswahl_Nutzungsart = New System.Windows.Forms.ComboBox()
        Me.Label_Nutzungsart = New System.Windows.Forms.Label()
        Me.Label_UWert = New System.Windows.Forms.Label()
        Me.Label_Flaeche = New System.Windows.Forms.Label()
        Me.Frame_Zone = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Auswahl_Zone2 = New System.Windows.Forms.Label()
        Me.Auswahl_Zone2 = New System.Windows.Forms.ComboBox()
        Me.Button_Zone_Bauteillage1 = New System.Windows.Forms.RadioButton()
        Me.Label_Auswahl_Zone1 = New System.Windows.Forms.Label()
        Me.Button_Zone_Bauteillage2 = New System.Windows.Forms.RadioButton()
        Me.Auswahl_Zone1 = New System.Windows.Forms.ComboBox()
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
        CType(Me.Text_Neigung, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(646, 335)
        '
        'Frame_Allgemeines
        '
        Me.Frame_Allgemeines.Controls.Add(Me.FormelControl_Flaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Bauteiloberflaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Opak_Material)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_UWert)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Neigung)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Opak)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Himmelsrichtung)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Himmelsrichtung)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Opak)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Referenzbauteil)
        Me.Frame_Allgemeines.Controls.Add(Me.Label2)
        Me.Frame_Allgemeines.Controls.Add(Me.Label3)
        Me.Frame_Allgemeines.Controls.Add(Me.Label1)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Neigung)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Nutzungsart)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Nutzungsart)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_UWert)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Flaeche)
        Me.Frame_Allgemeines.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame_Allgemeines.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Allgemeines.Name = "Frame_Allgemeines"
        Me.Frame_Allgemeines.Size = New System.Drawing.Size(646, 219)
        Me.Frame_Allgemeines.TabIndex = 0
        Me.Frame_Allgemeines.Text = "Allgemeines"
        Me.Frame_Allgemeines.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'FormelControl_Flaeche
        '
        Me.FormelControl_Flaeche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormelControl_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Flaeche.Formel = ""
        Me.FormelControl_Flaeche.Location = New System.Drawing.Point(231, 29)
        Me.FormelControl_Flaeche.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FormelControl_Flaeche.MaximumSize = New System.Drawing.Size(800, 20)
        Me.FormelControl_Flaeche.MinimumSize = New System.Drawing.Size(300, 20)
        Me.FormelControl_Flaeche.Nachkommastellen = 2.0!
        Me.FormelControl_Flaeche.Name = "FormelControl_Flaeche"
        Me.FormelControl_Flaeche.Size = New System.Drawing.Size(399, 20)
        Me.FormelControl_Flaeche.TabIndex = 0
        Me.FormelControl_Flaeche.Wert = 0.0!
        '
        'Label_Bauteiloberflaeche
        '
        Me.Label_Bauteiloberflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauteiloberflaeche.Location = New System.Drawing.Point(15, 188)
        Me.Label_Bauteiloberflaeche.Name = "Label_Bauteiloberflaeche"
        Me.Label_Bauteiloberflaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Bauteiloberflaeche.TabIndex = 107
        Me.Label_Bauteiloberflaeche.Text = "Bauteiloberfläche"
        Me.Label_Bauteiloberflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Opak_Material
        '
        Me.Auswahl_Opak_Material.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Opak_Material.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Opak_Material.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Opak_Material.Location = New System.Drawing.Point(231, 188)
        Me.Auswahl_Opak_Material.Name = "Auswahl_Opak_Material"
        Me.Auswahl_Opak_Material.Size = New System.Drawing.Size(399, 21)
        Me.Auswahl_Opak_Material.TabIndex = 7
        '
        'Text_UWert
        '
        Me.Text_UWert.DecimalPlaces = 2
        Me.Text_UWert.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_UWert.Location = New System.Drawing.Point(231, 55)
        Me.Text_UWert.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_UWert.Name = "Text_UWert"
        Me.Text_UWert.Size = New System.Drawing.Size(78, 20)
        Me.Text_UWert.TabIndex = 1
        Me.Text_UWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Neigung
        '
        Me.Text_Neigung.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Neigung.Location = New System.Drawing.Point(231, 81)
        Me.Text_Neigung.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.Text_Neigung.Name = "Text_Neigung"
        Me.Text_Neigung.Size = New System.Drawing.Size(78, 20)
        Me.Text_Neigung.TabIndex = 3
        Me.Text_Neigung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Auswahl_Opak
        '
        Me.Auswahl_Opak.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Opak.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Opak.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Opak.Location = New System.Drawing.Point(231, 161)
        Me.Auswahl_Opak.Name = "Auswahl_Opak"
        Me.Auswahl_Opak.Size = New System.Drawing.Size(399, 21)
        Me.Auswahl_Opak.TabIndex = 6
        '
        'Label_Himmelsrichtung
        '
        Me.Label_Himmelsrichtung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Himmelsrichtung.Location = New System.Drawing.Point(15, 134)
        Me.Label_Himmelsrichtung.Name = "Label_Himmelsrichtung"
        Me.Label_Himmelsrichtung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Himmelsrichtung.TabIndex = 105
        Me.Label_Himmelsrichtung.Text = "Himmelsrichtung"
        Me.Label_Himmelsrichtung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Himmelsrichtung
        '
        Me.Auswahl_Himmelsrichtung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Himmelsrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Himmelsrichtung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Himmelsrichtung.Location = New System.Drawing.Point(231, 134)
        Me.Auswahl_Himmelsrichtung.Name = "Auswahl_Himmelsrichtung"
        Me.Auswahl_Himmelsrichtung.Size = New System.Drawing.Size(399, 21)
        Me.Auswahl_Himmelsrichtung.TabIndex = 5
        '
        'Label_Opak
        '
        Me.Label_Opak.BackColor = System.Drawing.Color.Transparent
        Me.Label_Opak.Location = New System.Drawing.Point(15, 161)
        Me.Label_Opak.Name = "Label_Opak"
        Me.Label_Opak.Size = New System.Drawing.Size(216, 16)
        Me.Label_Opak.TabIndex = 104
        Me.Label_Opak.Text = "Opake Gewinne"
        Me.Label_Opak.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Referenzbauteil
        '
        Me.Auswahl_Referenzbauteil.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Referenzbauteil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Referenzbauteil.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Referenzbauteil.Location = New System.Drawing.Point(315, 55)
        Me.Auswahl_Referenzbauteil.Name = "Auswahl_Referenzbauteil"
        Me.Auswahl_Referenzbauteil.Size = New System.Drawing.Size(315, 21)
        Me.Auswahl_Referenzbauteil.TabIndex = 2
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
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(172, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 13)
        Me.Label3.TabIndex = 103
        Me.Label3.Text = "[°]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        'Label_Neigung
        '
        Me.Label_Neigung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Neigung.Location = New System.Drawing.Point(15, 82)
        Me.Label_Neigung.Name = "Label_Neigung"
        Me.Label_Neigung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Neigung.TabIndex = 102
        Me.Label_Neigung.Text = "Neigung"
        Me.Label_Neigung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Nutzungsart
        '
        Me.Auswahl_Nutzungsart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Nutzungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Nutzungsart.Enabled = False
        Me.Auswahl_Nutzungsart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Nutzungsart.Location = New System.Drawing.Point(231, 107)
        Me.Auswahl_Nutzungsart.Name = "Auswahl_Nutzungsart"
        Me.Auswahl_Nutzungsart.Size = New System.Drawing.Size(399, 21)
        Me.Auswahl_Nutzungsart.TabIndex = 4
        '
        'Label_Nutzungsart
        '
        Me.Label_Nutzungsart.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzungsart.Location = New System.Drawing.Point(15, 107)
        Me.Label_Nutzungsart.Name = "Label_Nutzungsart"
        Me.Label_Nutzungsart.Size = New System.Drawing.Size(216, 17)
        Me.Label_Nutzungsart.TabIndex = 101
        Me.Label_Nutzungsart.Text = "Nutzungsart"
        Me.Label_Nutzungsart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        'Frame_Zone
        '
        Me.Frame_Zone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Zone.Controls.Add(Me.Label_Auswahl_Zone2)
        Me.Frame_Zone.Controls.Add(Me.Auswahl_Zone2)
        Me.Frame_Zone.Controls.Add(Me.Button_Zone_Bauteillage1)
        Me.Frame_Zone.Controls.Add(Me.Label_Auswahl_Zone1)
        Me.Frame_Zone.Controls.Add(Me.Button_Zone_Bauteillage2)
        Me.Frame_Zone.Controls.Add(Me.Auswahl_Zone1)
        Me.Frame_Zone.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Zone.Location = New System.Drawing.Point(0, 225)
        Me.Frame_Zone.Name = "Frame_Zone"
        Me.Frame_Zone.Size = New System.Drawing.Size(646, 110)
        Me.Frame_Zone.TabIndex = 1
        Me.Frame_Zone.Text = "Zonenzuordnung"
        Me.Frame_Zone.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label_Auswahl_Zone2
        '
        Me.Label_Auswahl_Zone2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Auswahl_Zone2.Enabled = False
        Me.Label_Auswahl_Zone2.Location = New System.Drawing.Point(27, 71)
        Me.Label_Auswahl_Zone2.Name = "Label_Auswahl_Zone2"
        Me.Label_Auswahl_Zone2.Size = New System.Drawing.Size(84, 21)
        Me.Label_Auswahl_Zone2.TabIndex = 68
        Me.Label_Auswahl_Zone2.Text = "Zone 2"
        Me.Label_Auswahl_Zone2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Zone2
        '
        Me.Auswahl_Zone2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Zone2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Zone2.Enabled = False
        Me.Auswahl_Zone2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Zone2.Location = New System.Drawing.Point(117, 75)
        Me.Auswahl_Zone2.Name = "Auswahl_Zone2"
        Me.Auswahl_Zone2.Size = New System.Drawing.Size(502, 21)
        Me.Auswahl_Zone2.TabIndex = 3
        '
        'Button_Zone_Bauteillage1
        '
        Me.Button_Zone_Bauteillage1.AutoSize = True
        Me.Button_Zone_Bauteillage1.BackColor = System.Drawing.Color.Transparent
        Me.Button_Zone_Bauteillage1.Location = New System.Drawing.Point(30, 25)
        Me.Button_Zone_Bauteillage1.Name = "Button_Zone_Bauteillage1"
        Me.Button_Zone_Bauteillage1.Size = New System.Drawing.Size(174, 17)
        Me.Button_Zone_Bauteillage1.TabIndex = 0
        Me.Button_Zone_Bauteillage1.Text = "Außenbauteil (gegen Außenluft)"
        Me.Button_Zone_Bauteillage1.UseVisualStyleBackColor = False
        '
        'Label_Auswahl_Zone1
        '
        Me.Label_Auswahl_Zone1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Auswahl_Zone1.Location = New System.Drawing.Point(27, 44)
        Me.Label_Auswahl_Zone1.Name = "Label_Auswahl_Zone1"
        Me.Label_Auswahl_Zone1.Size = New System.Drawing.Size(84, 21)
        Me.Label_Auswahl_Zone1.TabIndex = 66
        Me.Label_Auswahl_Zone1.Text = "Zone 1"
        Me.Label_Auswahl_Zone1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button_Zone_Bauteillage2
        '
        Me.Button_Zone_Bauteillage2.AutoSize = True
        Me.Button_Zone_Bauteillage2.BackColor = System.Drawing.Color.Transparent
        Me.Button_Zone_Bauteillage2.Checked = True
        Me.Button_Zone_Bauteillage2.Location = New System.Drawing.Point(255, 25)
        Me.Button_Zone_Bauteillage2.Name = "Button_Zone_Bauteillage2"
        Me.Button_Zone_Bauteillage2.Size = New System.Drawing.Size(179, 17)
        Me.Button_Zone_Bauteillage2.TabIndex = 1
        Me.Button_Zone_Bauteillage2.TabStop = True
        Me.Button_Zone_Bauteillage2.Text = "Innenbauteil (zwischen 2 Zonen)"
        Me.Button_Zone_Bauteillage2.UseVisualStyleBackColor = False
        '
        'Auswahl_Zone1
        '
        Me.Auswahl_Zone1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Zone1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Zone1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Zone1.Location = New System.Drawing.Point(117, 48)
        Me.Auswahl_Zone1.Name = "Auswahl_Zone1"
        Me.Auswahl_Zone1.Size = New System.Drawing.Size(502, 21)
        Me.Auswahl_Zone1.TabIndex = 2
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
        Me.CheckAktiv.Location = New System.Drawing.Point(254, 20)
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
        Me.UltraTabControl.Size = New System.Drawing.Size(668, 378)
        Me.UltraTabControl.TabIndex = 1
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Allgemeines"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        Me.UltraTabControl.TabStop = False
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio2005
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(646, 335)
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
        Me.Check_Berechnung_Fensterflaechenanteil.Location = New System.Drawing.Point(20, 433)
        Me.Check_Berechnung_Fensterflaechenanteil.Name = "Check_Berechnung_Fensterflaechenanteil"
        Me.Check_Berechnung_Fensterflaechenanteil.Size = New System.Drawing.Size(393, 17)
        Me.Check_Berechnung_Fensterflaechenanteil.TabIndex = 2
        Me.Check_Berechnung_Fensterflaechenanteil.Text = "Dieses Bauteil bei der Berechnung des Fensterflächenanteils berücksichtigen."
        Me.Check_Berechnung_Fensterflaechenanteil.UseVisualStyleBackColor = True
        '
        'Form_Bauteil_Dach_Detail_NWB_18599
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(692, 519)
        Me.Controls.Add(Me.Check_Berechnung_Fensterflaechenanteil)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.CheckAktiv)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Name = "Form_Bauteil_Dach_Detail_NWB_18599"
        Me.Text = "Form_Bauteil_Dach_Detail"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Allgemeines.ResumeLayout(False)
        Me.Frame_Allgemeines.PerformLayout()
        CType(Me.Text_UWert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Neigung, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Auswahl_Opak As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Himmelsrichtung As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Himmelsrichtung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Opak As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label_Neigung As System.Windows.Forms.Label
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
    Friend WithEvents Frame_Zone As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Frame_Allgemeines As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Text_Neigung As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_UWert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Bauteiloberflaeche As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Opak_Material As System.Windows.Forms.ComboBox
    Friend WithEvents FormelControl_Flaeche As Steuerelement_Formelberechnung.FormelControl
    Friend WithEvents Check_Berechnung_Fensterflaechenanteil As System.Windows.Forms.CheckBox
End Class
