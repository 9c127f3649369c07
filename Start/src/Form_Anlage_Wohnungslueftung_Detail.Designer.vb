<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Anlage_Wohnungslueftung_Detail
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
        Me.Group_Anlage_1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Anteil_Gesamtvolumen = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label_Anteil_Gesamtvolumen = New System.Windows.Forms.Label()
        Me.n_exch_mth = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_n_exch_mth = New System.Windows.Forms.Label()
        Me.Auswahl_WLA_1_Baujahr = New System.Windows.Forms.ComboBox()
        Me.Label_WLA_1_Baujahr = New System.Windows.Forms.Label()
        Me.Auswahl_WLA_1_Betriebsart = New System.Windows.Forms.ComboBox()
        Me.Label_WLA_1_Betriebsart = New System.Windows.Forms.Label()
        Me.Auswahl_WLA_1_Ventilatortyp = New System.Windows.Forms.ComboBox()
        Me.Label_WLA_1_Ventilatortyp = New System.Windows.Forms.Label()
        Me.Frame_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_WLA_Anlagentyp = New System.Windows.Forms.ComboBox()
        Me.Label_Anlagentyp = New System.Windows.Forms.Label()
        Me.Text_Flaeche = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label_Flaeche = New System.Windows.Forms.Label()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.CheckAktiv = New System.Windows.Forms.CheckBox()
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label_Bezeichnung = New System.Windows.Forms.Label()
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Group_Anlage_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Anlage_1.SuspendLayout()
        CType(Me.Anteil_Gesamtvolumen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.n_exch_mth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Allgemeines.SuspendLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Anlage_1)
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Allgemeines)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(619, 374)
        '
        'Group_Anlage_1
        '
        Me.Group_Anlage_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Anlage_1.Controls.Add(Me.Anteil_Gesamtvolumen)
        Me.Group_Anlage_1.Controls.Add(Me.Label2)
        Me.Group_Anlage_1.Controls.Add(Me.Label_Anteil_Gesamtvolumen)
        Me.Group_Anlage_1.Controls.Add(Me.n_exch_mth)
        Me.Group_Anlage_1.Controls.Add(Me.Label1)
        Me.Group_Anlage_1.Controls.Add(Me.Label_n_exch_mth)
        Me.Group_Anlage_1.Controls.Add(Me.Auswahl_WLA_1_Baujahr)
        Me.Group_Anlage_1.Controls.Add(Me.Label_WLA_1_Baujahr)
        Me.Group_Anlage_1.Controls.Add(Me.Auswahl_WLA_1_Betriebsart)
        Me.Group_Anlage_1.Controls.Add(Me.Label_WLA_1_Betriebsart)
        Me.Group_Anlage_1.Controls.Add(Me.Auswahl_WLA_1_Ventilatortyp)
        Me.Group_Anlage_1.Controls.Add(Me.Label_WLA_1_Ventilatortyp)
        Me.Group_Anlage_1.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Anlage_1.Location = New System.Drawing.Point(0, 95)
        Me.Group_Anlage_1.Name = "Group_Anlage_1"
        Me.Group_Anlage_1.Size = New System.Drawing.Size(619, 279)
        Me.Group_Anlage_1.TabIndex = 1
        Me.Group_Anlage_1.Text = "Anlage_1"
        Me.Group_Anlage_1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        Me.Group_Anlage_1.Visible = False
        '
        'Anteil_Gesamtvolumen
        '
        Me.Anteil_Gesamtvolumen.DecimalPlaces = 2
        Me.Anteil_Gesamtvolumen.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Anteil_Gesamtvolumen.Location = New System.Drawing.Point(239, 143)
        Me.Anteil_Gesamtvolumen.Name = "Anteil_Gesamtvolumen"
        Me.Anteil_Gesamtvolumen.Size = New System.Drawing.Size(88, 20)
        Me.Anteil_Gesamtvolumen.TabIndex = 4
        Me.Anteil_Gesamtvolumen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(214, 145)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 169
        Me.Label2.Text = "[%]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Anteil_Gesamtvolumen
        '
        Me.Label_Anteil_Gesamtvolumen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anteil_Gesamtvolumen.Location = New System.Drawing.Point(23, 143)
        Me.Label_Anteil_Gesamtvolumen.Name = "Label_Anteil_Gesamtvolumen"
        Me.Label_Anteil_Gesamtvolumen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anteil_Gesamtvolumen.TabIndex = 170
        Me.Label_Anteil_Gesamtvolumen.Text = "Anteil am Gesamtvolumen"
        Me.Label_Anteil_Gesamtvolumen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'n_exch_mth
        '
        Me.n_exch_mth.DecimalPlaces = 2
        Me.n_exch_mth.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.n_exch_mth.Location = New System.Drawing.Point(239, 117)
        Me.n_exch_mth.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.n_exch_mth.Name = "n_exch_mth"
        Me.n_exch_mth.Size = New System.Drawing.Size(88, 20)
        Me.n_exch_mth.TabIndex = 3
        Me.n_exch_mth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(214, 119)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 13)
        Me.Label1.TabIndex = 166
        Me.Label1.Text = "[-]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_n_exch_mth
        '
        Me.Label_n_exch_mth.BackColor = System.Drawing.Color.Transparent
        Me.Label_n_exch_mth.Location = New System.Drawing.Point(23, 117)
        Me.Label_n_exch_mth.Name = "Label_n_exch_mth"
        Me.Label_n_exch_mth.Size = New System.Drawing.Size(216, 16)
        Me.Label_n_exch_mth.TabIndex = 167
        Me.Label_n_exch_mth.Text = "Grad der Wärmerückgewinnung"
        Me.Label_n_exch_mth.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_WLA_1_Baujahr
        '
        Me.Auswahl_WLA_1_Baujahr.DropDownHeight = 250
        Me.Auswahl_WLA_1_Baujahr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_WLA_1_Baujahr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Auswahl_WLA_1_Baujahr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_WLA_1_Baujahr.IntegralHeight = False
        Me.Auswahl_WLA_1_Baujahr.Location = New System.Drawing.Point(239, 88)
        Me.Auswahl_WLA_1_Baujahr.Name = "Auswahl_WLA_1_Baujahr"
        Me.Auswahl_WLA_1_Baujahr.Size = New System.Drawing.Size(103, 21)
        Me.Auswahl_WLA_1_Baujahr.TabIndex = 2
        '
        'Label_WLA_1_Baujahr
        '
        Me.Label_WLA_1_Baujahr.BackColor = System.Drawing.Color.Transparent
        Me.Label_WLA_1_Baujahr.Location = New System.Drawing.Point(23, 89)
        Me.Label_WLA_1_Baujahr.Name = "Label_WLA_1_Baujahr"
        Me.Label_WLA_1_Baujahr.Size = New System.Drawing.Size(216, 16)
        Me.Label_WLA_1_Baujahr.TabIndex = 164
        Me.Label_WLA_1_Baujahr.Text = "Baujahr"
        Me.Label_WLA_1_Baujahr.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_WLA_1_Betriebsart
        '
        Me.Auswahl_WLA_1_Betriebsart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_WLA_1_Betriebsart.DropDownHeight = 250
        Me.Auswahl_WLA_1_Betriebsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_WLA_1_Betriebsart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Auswahl_WLA_1_Betriebsart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_WLA_1_Betriebsart.IntegralHeight = False
        Me.Auswahl_WLA_1_Betriebsart.Location = New System.Drawing.Point(239, 61)
        Me.Auswahl_WLA_1_Betriebsart.Name = "Auswahl_WLA_1_Betriebsart"
        Me.Auswahl_WLA_1_Betriebsart.Size = New System.Drawing.Size(362, 21)
        Me.Auswahl_WLA_1_Betriebsart.TabIndex = 1
        '
        'Label_WLA_1_Betriebsart
        '
        Me.Label_WLA_1_Betriebsart.BackColor = System.Drawing.Color.Transparent
        Me.Label_WLA_1_Betriebsart.Location = New System.Drawing.Point(23, 62)
        Me.Label_WLA_1_Betriebsart.Name = "Label_WLA_1_Betriebsart"
        Me.Label_WLA_1_Betriebsart.Size = New System.Drawing.Size(216, 16)
        Me.Label_WLA_1_Betriebsart.TabIndex = 162
        Me.Label_WLA_1_Betriebsart.Text = "Betriebsart"
        Me.Label_WLA_1_Betriebsart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_WLA_1_Ventilatortyp
        '
        Me.Auswahl_WLA_1_Ventilatortyp.DropDownHeight = 250
        Me.Auswahl_WLA_1_Ventilatortyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_WLA_1_Ventilatortyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Auswahl_WLA_1_Ventilatortyp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_WLA_1_Ventilatortyp.IntegralHeight = False
        Me.Auswahl_WLA_1_Ventilatortyp.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_WLA_1_Ventilatortyp.Name = "Auswahl_WLA_1_Ventilatortyp"
        Me.Auswahl_WLA_1_Ventilatortyp.Size = New System.Drawing.Size(103, 21)
        Me.Auswahl_WLA_1_Ventilatortyp.TabIndex = 0
        '
        'Label_WLA_1_Ventilatortyp
        '
        Me.Label_WLA_1_Ventilatortyp.BackColor = System.Drawing.Color.Transparent
        Me.Label_WLA_1_Ventilatortyp.Location = New System.Drawing.Point(23, 35)
        Me.Label_WLA_1_Ventilatortyp.Name = "Label_WLA_1_Ventilatortyp"
        Me.Label_WLA_1_Ventilatortyp.Size = New System.Drawing.Size(216, 16)
        Me.Label_WLA_1_Ventilatortyp.TabIndex = 160
        Me.Label_WLA_1_Ventilatortyp.Text = "Ventilatortyp"
        Me.Label_WLA_1_Ventilatortyp.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Frame_Allgemeines
        '
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_WLA_Anlagentyp)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Anlagentyp)
        Me.Frame_Allgemeines.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame_Allgemeines.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Allgemeines.Name = "Frame_Allgemeines"
        Me.Frame_Allgemeines.Size = New System.Drawing.Size(619, 89)
        Me.Frame_Allgemeines.TabIndex = 0
        Me.Frame_Allgemeines.Text = "Allgemeines"
        Me.Frame_Allgemeines.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_WLA_Anlagentyp
        '
        Me.Auswahl_WLA_Anlagentyp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_WLA_Anlagentyp.DropDownHeight = 250
        Me.Auswahl_WLA_Anlagentyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_WLA_Anlagentyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Auswahl_WLA_Anlagentyp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_WLA_Anlagentyp.IntegralHeight = False
        Me.Auswahl_WLA_Anlagentyp.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_WLA_Anlagentyp.Name = "Auswahl_WLA_Anlagentyp"
        Me.Auswahl_WLA_Anlagentyp.Size = New System.Drawing.Size(362, 24)
        Me.Auswahl_WLA_Anlagentyp.TabIndex = 0
        '
        'Label_Anlagentyp
        '
        Me.Label_Anlagentyp.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlagentyp.Location = New System.Drawing.Point(23, 35)
        Me.Label_Anlagentyp.Name = "Label_Anlagentyp"
        Me.Label_Anlagentyp.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anlagentyp.TabIndex = 158
        Me.Label_Anlagentyp.Text = "Anlagentyp"
        Me.Label_Anlagentyp.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Flaeche
        '
        Me.Text_Flaeche.Enabled = False
        Me.Text_Flaeche.Location = New System.Drawing.Point(78, 471)
        Me.Text_Flaeche.Name = "Text_Flaeche"
        Me.Text_Flaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Flaeche.TabIndex = 88
        Me.Text_Flaeche.Text = "0"
        Me.Text_Flaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Flaeche.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(178, 476)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 89
        Me.Label4.Text = "[m²]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label4.Visible = False
        '
        'Label_Flaeche
        '
        Me.Label_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaeche.Location = New System.Drawing.Point(21, 472)
        Me.Label_Flaeche.Name = "Label_Flaeche"
        Me.Label_Flaeche.Size = New System.Drawing.Size(151, 16)
        Me.Label_Flaeche.TabIndex = 90
        Me.Label_Flaeche.Text = "Fläche"
        Me.Label_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Flaeche.Visible = False
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(545, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 107
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(429, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 108
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'CheckAktiv
        '
        Me.CheckAktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckAktiv.AutoSize = True
        Me.CheckAktiv.Location = New System.Drawing.Point(350, 14)
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.Size = New System.Drawing.Size(50, 17)
        Me.CheckAktiv.TabIndex = 105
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
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(313, 20)
        Me.Text_Bezeichnung.TabIndex = 104
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.AutoSize = True
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(17, 20)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.TabIndex = 106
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
        Me.UltraTabControl.Size = New System.Drawing.Size(643, 417)
        Me.UltraTabControl.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2010Ribbon
        Me.UltraTabControl.TabIndex = 109
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Schnelleingabewerte"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        Me.UltraTabControl.TabStop = False
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2010
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(619, 374)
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
        'Form_Anlage_Wohnungslueftung_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(667, 532)
        Me.Controls.Add(Me.Text_Flaeche)
        Me.Controls.Add(Me.Label_Flaeche)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.CheckAktiv)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Name = "Form_Anlage_Wohnungslueftung_Detail"
        Me.Text = "Form_Anlage_Wohnungslueftung_Detail"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Group_Anlage_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Anlage_1.ResumeLayout(False)
        Me.Group_Anlage_1.PerformLayout()
        CType(Me.Anteil_Gesamtvolumen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.n_exch_mth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Allgemeines.ResumeLayout(False)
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
    Friend WithEvents Text_Flaeche As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label_Flaeche As System.Windows.Forms.Label
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Allgemeines As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_WLA_Anlagentyp As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Anlagentyp As System.Windows.Forms.Label
    Friend WithEvents Group_Anlage_1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_WLA_1_Ventilatortyp As System.Windows.Forms.ComboBox
    Friend WithEvents Label_WLA_1_Ventilatortyp As System.Windows.Forms.Label
    Friend WithEvents Auswahl_WLA_1_Baujahr As System.Windows.Forms.ComboBox
    Friend WithEvents Label_WLA_1_Baujahr As System.Windows.Forms.Label
    Friend WithEvents Auswahl_WLA_1_Betriebsart As System.Windows.Forms.ComboBox
    Friend WithEvents Label_WLA_1_Betriebsart As System.Windows.Forms.Label
    Friend WithEvents n_exch_mth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label_n_exch_mth As System.Windows.Forms.Label
    Friend WithEvents Anteil_Gesamtvolumen As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label_Anteil_Gesamtvolumen As System.Windows.Forms.Label
End Class
