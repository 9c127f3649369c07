<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Anlage_Beleuchtung_Detail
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Bereich_1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Anteil_1 = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label_Anteil_1 = New System.Windows.Forms.Label()
        Me.Auswahl_Art_Lampen_1 = New System.Windows.Forms.ComboBox()
        Me.Label_Art_Beleuchtung_1 = New System.Windows.Forms.Label()
        Me.Auswahl_Art_Beleuchtung_1 = New System.Windows.Forms.ComboBox()
        Me.Label_Art_Lampen_1 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Bereich_2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Anteil_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label_Anteil_2 = New System.Windows.Forms.Label()
        Me.Auswahl_Art_Lampen_2 = New System.Windows.Forms.ComboBox()
        Me.Label_Art_Beleuchtung_2 = New System.Windows.Forms.Label()
        Me.Auswahl_Art_Beleuchtung_2 = New System.Windows.Forms.ComboBox()
        Me.Label_Art_Lampen_2 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Bereich_3 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Anteil_3 = New System.Windows.Forms.NumericUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label_Anteil_3 = New System.Windows.Forms.Label()
        Me.Auswahl_Art_Lampen_3 = New System.Windows.Forms.ComboBox()
        Me.Label_Art_Beleuchtung_3 = New System.Windows.Forms.Label()
        Me.Auswahl_Art_Beleuchtung_3 = New System.Windows.Forms.ComboBox()
        Me.Label_Art_Lampen_3 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Frame_Kunstlicht = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Monatsverteilung = New System.Windows.Forms.ComboBox()
        Me.Label_Monatsverteilung = New System.Windows.Forms.Label()
        Me.Auswahl_Kontrollsystem = New System.Windows.Forms.ComboBox()
        Me.Label_Kontrollsystem = New System.Windows.Forms.Label()
        Me.Label_Praesenzmelder = New System.Windows.Forms.Label()
        Me.Check_Praesenzmelder = New System.Windows.Forms.CheckBox()
        Me.Text_Bewertungsleistung = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_Bewertungsleistung = New System.Windows.Forms.Label()
        Me.Auswahl_Art_Berechnung = New System.Windows.Forms.ComboBox()
        Me.Label_Art_Berechnung = New System.Windows.Forms.Label()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Referenzanlage = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Referenzanlage_Beschreibung = New System.Windows.Forms.Label()
        Me.Label_Referenzanlage_Beschreibung = New System.Windows.Forms.Label()
        Me.Auswahl_Referenzanlage = New System.Windows.Forms.ComboBox()
        Me.Label_Referenzanlage = New System.Windows.Forms.Label()
        Me.CheckAktiv = New System.Windows.Forms.CheckBox()
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label_Bezeichnung = New System.Windows.Forms.Label()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.Text_Flaeche = New System.Windows.Forms.TextBox()
        Me.Label_Flaeche = New System.Windows.Forms.Label()
        Me.Einheit_Flaeche = New System.Windows.Forms.Label()
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Group_Bereich_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Bereich_1.SuspendLayout()
        CType(Me.Text_Anteil_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Group_Bereich_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Bereich_2.SuspendLayout()
        CType(Me.Text_Anteil_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Group_Bereich_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Bereich_3.SuspendLayout()
        CType(Me.Text_Anteil_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.Frame_Kunstlicht, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Kunstlicht.SuspendLayout()
        CType(Me.Text_Bewertungsleistung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.Frame_Referenzanlage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Referenzanlage.SuspendLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Group_Bereich_1)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(520, 113)
        '
        'Group_Bereich_1
        '
        Me.Group_Bereich_1.Controls.Add(Me.Text_Anteil_1)
        Me.Group_Bereich_1.Controls.Add(Me.Label2)
        Me.Group_Bereich_1.Controls.Add(Me.Label_Anteil_1)
        Me.Group_Bereich_1.Controls.Add(Me.Auswahl_Art_Lampen_1)
        Me.Group_Bereich_1.Controls.Add(Me.Label_Art_Beleuchtung_1)
        Me.Group_Bereich_1.Controls.Add(Me.Auswahl_Art_Beleuchtung_1)
        Me.Group_Bereich_1.Controls.Add(Me.Label_Art_Lampen_1)
        Me.Group_Bereich_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Bereich_1.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Bereich_1.Location = New System.Drawing.Point(0, 0)
        Me.Group_Bereich_1.Name = "Group_Bereich_1"
        Me.Group_Bereich_1.Size = New System.Drawing.Size(520, 113)
        Me.Group_Bereich_1.TabIndex = 0
        Me.Group_Bereich_1.Text = "Bereich 1 (100%)"
        Me.Group_Bereich_1.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Text_Anteil_1
        '
        Me.Text_Anteil_1.DecimalPlaces = 1
        Me.Text_Anteil_1.Enabled = False
        Me.Text_Anteil_1.Location = New System.Drawing.Point(227, 25)
        Me.Text_Anteil_1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Anteil_1.Name = "Text_Anteil_1"
        Me.Text_Anteil_1.ReadOnly = True
        Me.Text_Anteil_1.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anteil_1.TabIndex = 0
        Me.Text_Anteil_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(168, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 123
        Me.Label2.Text = "[%]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Anteil_1
        '
        Me.Label_Anteil_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anteil_1.Location = New System.Drawing.Point(11, 25)
        Me.Label_Anteil_1.Name = "Label_Anteil_1"
        Me.Label_Anteil_1.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anteil_1.TabIndex = 124
        Me.Label_Anteil_1.Text = "Anteil"
        Me.Label_Anteil_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Art_Lampen_1
        '
        Me.Auswahl_Art_Lampen_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Art_Lampen_1.DropDownHeight = 250
        Me.Auswahl_Art_Lampen_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Art_Lampen_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Art_Lampen_1.IntegralHeight = False
        Me.Auswahl_Art_Lampen_1.Location = New System.Drawing.Point(227, 78)
        Me.Auswahl_Art_Lampen_1.Name = "Auswahl_Art_Lampen_1"
        Me.Auswahl_Art_Lampen_1.Size = New System.Drawing.Size(284, 21)
        Me.Auswahl_Art_Lampen_1.TabIndex = 2
        '
        'Label_Art_Beleuchtung_1
        '
        Me.Label_Art_Beleuchtung_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Art_Beleuchtung_1.Location = New System.Drawing.Point(11, 52)
        Me.Label_Art_Beleuchtung_1.Name = "Label_Art_Beleuchtung_1"
        Me.Label_Art_Beleuchtung_1.Size = New System.Drawing.Size(216, 16)
        Me.Label_Art_Beleuchtung_1.TabIndex = 117
        Me.Label_Art_Beleuchtung_1.Text = "Beleuchtungsart"
        Me.Label_Art_Beleuchtung_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Art_Beleuchtung_1
        '
        Me.Auswahl_Art_Beleuchtung_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Art_Beleuchtung_1.DropDownHeight = 250
        Me.Auswahl_Art_Beleuchtung_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Art_Beleuchtung_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Art_Beleuchtung_1.IntegralHeight = False
        Me.Auswahl_Art_Beleuchtung_1.Location = New System.Drawing.Point(227, 51)
        Me.Auswahl_Art_Beleuchtung_1.Name = "Auswahl_Art_Beleuchtung_1"
        Me.Auswahl_Art_Beleuchtung_1.Size = New System.Drawing.Size(284, 21)
        Me.Auswahl_Art_Beleuchtung_1.TabIndex = 1
        '
        'Label_Art_Lampen_1
        '
        Me.Label_Art_Lampen_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Art_Lampen_1.Location = New System.Drawing.Point(11, 79)
        Me.Label_Art_Lampen_1.Name = "Label_Art_Lampen_1"
        Me.Label_Art_Lampen_1.Size = New System.Drawing.Size(216, 16)
        Me.Label_Art_Lampen_1.TabIndex = 118
        Me.Label_Art_Lampen_1.Text = "Lampenart"
        Me.Label_Art_Lampen_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Group_Bereich_2)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(520, 113)
        '
        'Group_Bereich_2
        '
        Me.Group_Bereich_2.Controls.Add(Me.Text_Anteil_2)
        Me.Group_Bereich_2.Controls.Add(Me.Label22)
        Me.Group_Bereich_2.Controls.Add(Me.Label_Anteil_2)
        Me.Group_Bereich_2.Controls.Add(Me.Auswahl_Art_Lampen_2)
        Me.Group_Bereich_2.Controls.Add(Me.Label_Art_Beleuchtung_2)
        Me.Group_Bereich_2.Controls.Add(Me.Auswahl_Art_Beleuchtung_2)
        Me.Group_Bereich_2.Controls.Add(Me.Label_Art_Lampen_2)
        Me.Group_Bereich_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Bereich_2.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Bereich_2.Location = New System.Drawing.Point(0, 0)
        Me.Group_Bereich_2.Name = "Group_Bereich_2"
        Me.Group_Bereich_2.Size = New System.Drawing.Size(520, 113)
        Me.Group_Bereich_2.TabIndex = 0
        Me.Group_Bereich_2.Text = "Bereich 2 (0%)"
        Me.Group_Bereich_2.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Text_Anteil_2
        '
        Me.Text_Anteil_2.DecimalPlaces = 1
        Me.Text_Anteil_2.Location = New System.Drawing.Point(227, 25)
        Me.Text_Anteil_2.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.Text_Anteil_2.Name = "Text_Anteil_2"
        Me.Text_Anteil_2.ReadOnly = True
        Me.Text_Anteil_2.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anteil_2.TabIndex = 0
        Me.Text_Anteil_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(168, 27)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(21, 13)
        Me.Label22.TabIndex = 123
        Me.Label22.Text = "[%]"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Anteil_2
        '
        Me.Label_Anteil_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anteil_2.Location = New System.Drawing.Point(11, 25)
        Me.Label_Anteil_2.Name = "Label_Anteil_2"
        Me.Label_Anteil_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anteil_2.TabIndex = 124
        Me.Label_Anteil_2.Text = "Anteil"
        Me.Label_Anteil_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Art_Lampen_2
        '
        Me.Auswahl_Art_Lampen_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Art_Lampen_2.DropDownHeight = 250
        Me.Auswahl_Art_Lampen_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Art_Lampen_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Art_Lampen_2.IntegralHeight = False
        Me.Auswahl_Art_Lampen_2.Location = New System.Drawing.Point(227, 78)
        Me.Auswahl_Art_Lampen_2.Name = "Auswahl_Art_Lampen_2"
        Me.Auswahl_Art_Lampen_2.Size = New System.Drawing.Size(284, 21)
        Me.Auswahl_Art_Lampen_2.TabIndex = 2
        '
        'Label_Art_Beleuchtung_2
        '
        Me.Label_Art_Beleuchtung_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Art_Beleuchtung_2.Location = New System.Drawing.Point(11, 52)
        Me.Label_Art_Beleuchtung_2.Name = "Label_Art_Beleuchtung_2"
        Me.Label_Art_Beleuchtung_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Art_Beleuchtung_2.TabIndex = 117
        Me.Label_Art_Beleuchtung_2.Text = "Beleuchtungsart"
        Me.Label_Art_Beleuchtung_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Art_Beleuchtung_2
        '
        Me.Auswahl_Art_Beleuchtung_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Art_Beleuchtung_2.DropDownHeight = 250
        Me.Auswahl_Art_Beleuchtung_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Art_Beleuchtung_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Art_Beleuchtung_2.IntegralHeight = False
        Me.Auswahl_Art_Beleuchtung_2.Location = New System.Drawing.Point(227, 51)
        Me.Auswahl_Art_Beleuchtung_2.Name = "Auswahl_Art_Beleuchtung_2"
        Me.Auswahl_Art_Beleuchtung_2.Size = New System.Drawing.Size(284, 21)
        Me.Auswahl_Art_Beleuchtung_2.TabIndex = 1
        '
        'Label_Art_Lampen_2
        '
        Me.Label_Art_Lampen_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Art_Lampen_2.Location = New System.Drawing.Point(11, 79)
        Me.Label_Art_Lampen_2.Name = "Label_Art_Lampen_2"
        Me.Label_Art_Lampen_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Art_Lampen_2.TabIndex = 118
        Me.Label_Art_Lampen_2.Text = "Lampenart"
        Me.Label_Art_Lampen_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Group_Bereich_3)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(520, 113)
        '
        'Group_Bereich_3
        '
        Me.Group_Bereich_3.Controls.Add(Me.Text_Anteil_3)
        Me.Group_Bereich_3.Controls.Add(Me.Label23)
        Me.Group_Bereich_3.Controls.Add(Me.Label_Anteil_3)
        Me.Group_Bereich_3.Controls.Add(Me.Auswahl_Art_Lampen_3)
        Me.Group_Bereich_3.Controls.Add(Me.Label_Art_Beleuchtung_3)
        Me.Group_Bereich_3.Controls.Add(Me.Auswahl_Art_Beleuchtung_3)
        Me.Group_Bereich_3.Controls.Add(Me.Label_Art_Lampen_3)
        Me.Group_Bereich_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Bereich_3.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Group_Bereich_3.Location = New System.Drawing.Point(0, 0)
        Me.Group_Bereich_3.Name = "Group_Bereich_3"
        Me.Group_Bereich_3.Size = New System.Drawing.Size(520, 113)
        Me.Group_Bereich_3.TabIndex = 0
        Me.Group_Bereich_3.Text = "Bereich 3 (0%)"
        Me.Group_Bereich_3.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Text_Anteil_3
        '
        Me.Text_Anteil_3.DecimalPlaces = 1
        Me.Text_Anteil_3.Location = New System.Drawing.Point(227, 25)
        Me.Text_Anteil_3.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.Text_Anteil_3.Name = "Text_Anteil_3"
        Me.Text_Anteil_3.ReadOnly = True
        Me.Text_Anteil_3.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anteil_3.TabIndex = 0
        Me.Text_Anteil_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(168, 27)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(21, 13)
        Me.Label23.TabIndex = 123
        Me.Label23.Text = "[%]"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Anteil_3
        '
        Me.Label_Anteil_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anteil_3.Location = New System.Drawing.Point(11, 25)
        Me.Label_Anteil_3.Name = "Label_Anteil_3"
        Me.Label_Anteil_3.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anteil_3.TabIndex = 124
        Me.Label_Anteil_3.Text = "Anteil"
        Me.Label_Anteil_3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Art_Lampen_3
        '
        Me.Auswahl_Art_Lampen_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Art_Lampen_3.DropDownHeight = 250
        Me.Auswahl_Art_Lampen_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Art_Lampen_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Art_Lampen_3.IntegralHeight = False
        Me.Auswahl_Art_Lampen_3.Location = New System.Drawing.Point(227, 78)
        Me.Auswahl_Art_Lampen_3.Name = "Auswahl_Art_Lampen_3"
        Me.Auswahl_Art_Lampen_3.Size = New System.Drawing.Size(284, 21)
        Me.Auswahl_Art_Lampen_3.TabIndex = 2
        '
        'Label_Art_Beleuchtung_3
        '
        Me.Label_Art_Beleuchtung_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Art_Beleuchtung_3.Location = New System.Drawing.Point(11, 52)
        Me.Label_Art_Beleuchtung_3.Name = "Label_Art_Beleuchtung_3"
        Me.Label_Art_Beleuchtung_3.Size = New System.Drawing.Size(216, 16)
        Me.Label_Art_Beleuchtung_3.TabIndex = 117
        Me.Label_Art_Beleuchtung_3.Text = "Beleuchtungsart"
        Me.Label_Art_Beleuchtung_3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Art_Beleuchtung_3
        '
        Me.Auswahl_Art_Beleuchtung_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Art_Beleuchtung_3.DropDownHeight = 250
        Me.Auswahl_Art_Beleuchtung_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Art_Beleuchtung_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Art_Beleuchtung_3.IntegralHeight = False
        Me.Auswahl_Art_Beleuchtung_3.Location = New System.Drawing.Point(227, 51)
        Me.Auswahl_Art_Beleuchtung_3.Name = "Auswahl_Art_Beleuchtung_3"
        Me.Auswahl_Art_Beleuchtung_3.Size = New System.Drawing.Size(284, 21)
        Me.Auswahl_Art_Beleuchtung_3.TabIndex = 1
        '
        'Label_Art_Lampen_3
        '
        Me.Label_Art_Lampen_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Art_Lampen_3.Location = New System.Drawing.Point(11, 79)
        Me.Label_Art_Lampen_3.Name = "Label_Art_Lampen_3"
        Me.Label_Art_Lampen_3.Size = New System.Drawing.Size(216, 16)
        Me.Label_Art_Lampen_3.TabIndex = 118
        Me.Label_Art_Lampen_3.Text = "Lampenart"
        Me.Label_Art_Lampen_3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.UltraTabControl1)
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Kunstlicht)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(544, 321)
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, 164)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage4
        Me.UltraTabControl1.Size = New System.Drawing.Size(544, 156)
        Me.UltraTabControl1.Style = CType(4, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.UltraTabControl1.TabHeaderAreaAppearance = Appearance1
        Me.UltraTabControl1.TabIndex = 1
        Me.UltraTabControl1.TabPageMargins.Bottom = 10
        Me.UltraTabControl1.TabPageMargins.Left = 10
        Me.UltraTabControl1.TabPageMargins.Right = 10
        Me.UltraTabControl1.TabPageMargins.Top = 10
        UltraTab1.TabPage = Me.UltraTabPageControl2
        UltraTab1.Text = "Bereich 1"
        UltraTab2.TabPage = Me.UltraTabPageControl3
        UltraTab2.Text = "Bereich 2"
        UltraTab3.TabPage = Me.UltraTabPageControl4
        UltraTab3.Text = "Bereich 3"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        Me.UltraTabControl1.TabStop = False
        Me.UltraTabControl1.ViewStyle = CType(4, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(520, 113)
        '
        'Frame_Kunstlicht
        '
        Me.Frame_Kunstlicht.Controls.Add(Me.Auswahl_Monatsverteilung)
        Me.Frame_Kunstlicht.Controls.Add(Me.Label_Monatsverteilung)
        Me.Frame_Kunstlicht.Controls.Add(Me.Auswahl_Kontrollsystem)
        Me.Frame_Kunstlicht.Controls.Add(Me.Label_Kontrollsystem)
        Me.Frame_Kunstlicht.Controls.Add(Me.Label_Praesenzmelder)
        Me.Frame_Kunstlicht.Controls.Add(Me.Check_Praesenzmelder)
        Me.Frame_Kunstlicht.Controls.Add(Me.Text_Bewertungsleistung)
        Me.Frame_Kunstlicht.Controls.Add(Me.Label1)
        Me.Frame_Kunstlicht.Controls.Add(Me.Label_Bewertungsleistung)
        Me.Frame_Kunstlicht.Controls.Add(Me.Auswahl_Art_Berechnung)
        Me.Frame_Kunstlicht.Controls.Add(Me.Label_Art_Berechnung)
        Me.Frame_Kunstlicht.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame_Kunstlicht.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Kunstlicht.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Kunstlicht.Name = "Frame_Kunstlicht"
        Me.Frame_Kunstlicht.Size = New System.Drawing.Size(544, 158)
        Me.Frame_Kunstlicht.TabIndex = 0
        Me.Frame_Kunstlicht.Text = "Kunstlicht"
        Me.Frame_Kunstlicht.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Auswahl_Monatsverteilung
        '
        Me.Auswahl_Monatsverteilung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Monatsverteilung.DropDownHeight = 250
        Me.Auswahl_Monatsverteilung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Monatsverteilung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Monatsverteilung.IntegralHeight = False
        Me.Auswahl_Monatsverteilung.Location = New System.Drawing.Point(239, 128)
        Me.Auswahl_Monatsverteilung.Name = "Auswahl_Monatsverteilung"
        Me.Auswahl_Monatsverteilung.Size = New System.Drawing.Size(287, 21)
        Me.Auswahl_Monatsverteilung.TabIndex = 129
        '
        'Label_Monatsverteilung
        '
        Me.Label_Monatsverteilung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Monatsverteilung.Location = New System.Drawing.Point(23, 129)
        Me.Label_Monatsverteilung.Name = "Label_Monatsverteilung"
        Me.Label_Monatsverteilung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Monatsverteilung.TabIndex = 130
        Me.Label_Monatsverteilung.Text = "Monatlicher Verteilschlüssel"
        Me.Label_Monatsverteilung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Kontrollsystem
        '
        Me.Auswahl_Kontrollsystem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Kontrollsystem.DropDownHeight = 250
        Me.Auswahl_Kontrollsystem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Kontrollsystem.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Kontrollsystem.IntegralHeight = False
        Me.Auswahl_Kontrollsystem.Location = New System.Drawing.Point(239, 101)
        Me.Auswahl_Kontrollsystem.Name = "Auswahl_Kontrollsystem"
        Me.Auswahl_Kontrollsystem.Size = New System.Drawing.Size(287, 21)
        Me.Auswahl_Kontrollsystem.TabIndex = 3
        '
        'Label_Kontrollsystem
        '
        Me.Label_Kontrollsystem.BackColor = System.Drawing.Color.Transparent
        Me.Label_Kontrollsystem.Location = New System.Drawing.Point(23, 102)
        Me.Label_Kontrollsystem.Name = "Label_Kontrollsystem"
        Me.Label_Kontrollsystem.Size = New System.Drawing.Size(216, 16)
        Me.Label_Kontrollsystem.TabIndex = 128
        Me.Label_Kontrollsystem.Text = "Kontrollsystem"
        Me.Label_Kontrollsystem.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Praesenzmelder
        '
        Me.Label_Praesenzmelder.BackColor = System.Drawing.Color.Transparent
        Me.Label_Praesenzmelder.Location = New System.Drawing.Point(23, 77)
        Me.Label_Praesenzmelder.Name = "Label_Praesenzmelder"
        Me.Label_Praesenzmelder.Size = New System.Drawing.Size(216, 16)
        Me.Label_Praesenzmelder.TabIndex = 126
        Me.Label_Praesenzmelder.Text = "Präsenzmelder vorhanden"
        Me.Label_Praesenzmelder.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Praesenzmelder
        '
        Me.Check_Praesenzmelder.AutoSize = True
        Me.Check_Praesenzmelder.BackColor = System.Drawing.Color.Transparent
        Me.Check_Praesenzmelder.Location = New System.Drawing.Point(239, 79)
        Me.Check_Praesenzmelder.Name = "Check_Praesenzmelder"
        Me.Check_Praesenzmelder.Size = New System.Drawing.Size(15, 14)
        Me.Check_Praesenzmelder.TabIndex = 2
        Me.Check_Praesenzmelder.UseVisualStyleBackColor = False
        '
        'Text_Bewertungsleistung
        '
        Me.Text_Bewertungsleistung.DecimalPlaces = 2
        Me.Text_Bewertungsleistung.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_Bewertungsleistung.Location = New System.Drawing.Point(239, 51)
        Me.Text_Bewertungsleistung.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Bewertungsleistung.Name = "Text_Bewertungsleistung"
        Me.Text_Bewertungsleistung.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bewertungsleistung.TabIndex = 1
        Me.Text_Bewertungsleistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(180, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 120
        Me.Label1.Text = "[W/m²]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Bewertungsleistung
        '
        Me.Label_Bewertungsleistung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bewertungsleistung.Location = New System.Drawing.Point(23, 51)
        Me.Label_Bewertungsleistung.Name = "Label_Bewertungsleistung"
        Me.Label_Bewertungsleistung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Bewertungsleistung.TabIndex = 121
        Me.Label_Bewertungsleistung.Text = "Bewertungsleistung"
        Me.Label_Bewertungsleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Art_Berechnung
        '
        Me.Auswahl_Art_Berechnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Art_Berechnung.DropDownHeight = 250
        Me.Auswahl_Art_Berechnung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Art_Berechnung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Art_Berechnung.IntegralHeight = False
        Me.Auswahl_Art_Berechnung.Location = New System.Drawing.Point(239, 24)
        Me.Auswahl_Art_Berechnung.Name = "Auswahl_Art_Berechnung"
        Me.Auswahl_Art_Berechnung.Size = New System.Drawing.Size(287, 21)
        Me.Auswahl_Art_Berechnung.TabIndex = 0
        '
        'Label_Art_Berechnung
        '
        Me.Label_Art_Berechnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Art_Berechnung.Location = New System.Drawing.Point(23, 25)
        Me.Label_Art_Berechnung.Name = "Label_Art_Berechnung"
        Me.Label_Art_Berechnung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Art_Berechnung.TabIndex = 116
        Me.Label_Art_Berechnung.Text = "Berechnungsart"
        Me.Label_Art_Berechnung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.Frame_Referenzanlage)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(544, 321)
        '
        'Frame_Referenzanlage
        '
        Me.Frame_Referenzanlage.Controls.Add(Me.Text_Referenzanlage_Beschreibung)
        Me.Frame_Referenzanlage.Controls.Add(Me.Label_Referenzanlage_Beschreibung)
        Me.Frame_Referenzanlage.Controls.Add(Me.Auswahl_Referenzanlage)
        Me.Frame_Referenzanlage.Controls.Add(Me.Label_Referenzanlage)
        Me.Frame_Referenzanlage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Referenzanlage.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Referenzanlage.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Referenzanlage.Name = "Frame_Referenzanlage"
        Me.Frame_Referenzanlage.Size = New System.Drawing.Size(544, 321)
        Me.Frame_Referenzanlage.TabIndex = 3
        Me.Frame_Referenzanlage.Text = "Referenzanlage"
        Me.Frame_Referenzanlage.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Text_Referenzanlage_Beschreibung
        '
        Me.Text_Referenzanlage_Beschreibung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Referenzanlage_Beschreibung.BackColor = System.Drawing.Color.Transparent
        Me.Text_Referenzanlage_Beschreibung.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Referenzanlage_Beschreibung.Location = New System.Drawing.Point(236, 70)
        Me.Text_Referenzanlage_Beschreibung.Name = "Text_Referenzanlage_Beschreibung"
        Me.Text_Referenzanlage_Beschreibung.Size = New System.Drawing.Size(290, 185)
        Me.Text_Referenzanlage_Beschreibung.TabIndex = 160
        Me.Text_Referenzanlage_Beschreibung.Text = "Referenzanlage"
        '
        'Label_Referenzanlage_Beschreibung
        '
        Me.Label_Referenzanlage_Beschreibung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Referenzanlage_Beschreibung.Location = New System.Drawing.Point(23, 70)
        Me.Label_Referenzanlage_Beschreibung.Name = "Label_Referenzanlage_Beschreibung"
        Me.Label_Referenzanlage_Beschreibung.Size = New System.Drawing.Size(122, 16)
        Me.Label_Referenzanlage_Beschreibung.TabIndex = 159
        Me.Label_Referenzanlage_Beschreibung.Text = "Anlagenbeschreibung:"
        '
        'Auswahl_Referenzanlage
        '
        Me.Auswahl_Referenzanlage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Referenzanlage.DropDownHeight = 250
        Me.Auswahl_Referenzanlage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Referenzanlage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Referenzanlage.IntegralHeight = False
        Me.Auswahl_Referenzanlage.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Referenzanlage.Name = "Auswahl_Referenzanlage"
        Me.Auswahl_Referenzanlage.Size = New System.Drawing.Size(287, 21)
        Me.Auswahl_Referenzanlage.TabIndex = 155
        '
        'Label_Referenzanlage
        '
        Me.Label_Referenzanlage.BackColor = System.Drawing.Color.Transparent
        Me.Label_Referenzanlage.Location = New System.Drawing.Point(23, 35)
        Me.Label_Referenzanlage.Name = "Label_Referenzanlage"
        Me.Label_Referenzanlage.Size = New System.Drawing.Size(216, 16)
        Me.Label_Referenzanlage.TabIndex = 156
        Me.Label_Referenzanlage.Text = "Referenzanlage"
        Me.Label_Referenzanlage.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'CheckAktiv
        '
        Me.CheckAktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckAktiv.AutoSize = True
        Me.CheckAktiv.Location = New System.Drawing.Point(213, 15)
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
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(238, 20)
        Me.Text_Bezeichnung.TabIndex = 0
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
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(470, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 3
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(354, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 2
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Text_Flaeche
        '
        Me.Text_Flaeche.Enabled = False
        Me.Text_Flaeche.Location = New System.Drawing.Point(80, 415)
        Me.Text_Flaeche.Name = "Text_Flaeche"
        Me.Text_Flaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Flaeche.TabIndex = 114
        Me.Text_Flaeche.Text = "0"
        Me.Text_Flaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Flaeche
        '
        Me.Label_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaeche.Location = New System.Drawing.Point(17, 416)
        Me.Label_Flaeche.Name = "Label_Flaeche"
        Me.Label_Flaeche.Size = New System.Drawing.Size(151, 16)
        Me.Label_Flaeche.TabIndex = 116
        Me.Label_Flaeche.Text = "Fläche"
        Me.Label_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_Flaeche
        '
        Me.Einheit_Flaeche.AutoSize = True
        Me.Einheit_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Flaeche.Location = New System.Drawing.Point(174, 420)
        Me.Einheit_Flaeche.Name = "Einheit_Flaeche"
        Me.Einheit_Flaeche.Size = New System.Drawing.Size(24, 13)
        Me.Einheit_Flaeche.TabIndex = 115
        Me.Einheit_Flaeche.Text = "[m²]"
        Me.Einheit_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabControl
        '
        Me.UltraTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl.Size = New System.Drawing.Size(568, 364)
        Me.UltraTabControl.Style = CType(4, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.UltraTabControl.TabHeaderAreaAppearance = Appearance5
        Me.UltraTabControl.TabIndex = 1
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        UltraTab4.TabPage = Me.UltraTabPageControl1
        UltraTab4.Text = "Kunstlicht"
        UltraTab5.Key = "Referenzanlage"
        UltraTab5.TabPage = Me.UltraTabPageControl6
        UltraTab5.Text = "Referenzanlage"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab4, UltraTab5})
        Me.UltraTabControl.TabStop = False
        Me.UltraTabControl.ViewStyle = CType(4, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(544, 321)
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
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(539, 138)
        '
        'Form_Anlage_Beleuchtung_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(592, 566)
        Me.Controls.Add(Me.Text_Flaeche)
        Me.Controls.Add(Me.Label_Flaeche)
        Me.Controls.Add(Me.Einheit_Flaeche)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.CheckAktiv)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Name = "Form_Anlage_Beleuchtung_Detail"
        Me.Text = "Form_Anlage_Beleuchtung_Detail"
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Group_Bereich_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Bereich_1.ResumeLayout(False)
        Me.Group_Bereich_1.PerformLayout()
        CType(Me.Text_Anteil_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Group_Bereich_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Bereich_2.ResumeLayout(False)
        Me.Group_Bereich_2.PerformLayout()
        CType(Me.Text_Anteil_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Group_Bereich_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Bereich_3.ResumeLayout(False)
        Me.Group_Bereich_3.PerformLayout()
        CType(Me.Text_Anteil_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.Frame_Kunstlicht, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Kunstlicht.ResumeLayout(False)
        Me.Frame_Kunstlicht.PerformLayout()
        CType(Me.Text_Bewertungsleistung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.Frame_Referenzanlage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Referenzanlage.ResumeLayout(False)
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckAktiv As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Text_Flaeche As System.Windows.Forms.TextBox
    Friend WithEvents Label_Flaeche As System.Windows.Forms.Label
    Friend WithEvents Einheit_Flaeche As System.Windows.Forms.Label
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Kunstlicht As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Art_Lampen_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Art_Lampen_1 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Art_Beleuchtung_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Art_Beleuchtung_1 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Art_Berechnung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Art_Berechnung As System.Windows.Forms.Label
    Friend WithEvents Text_Bewertungsleistung As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label_Bewertungsleistung As System.Windows.Forms.Label
    Friend WithEvents Group_Bereich_1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Text_Anteil_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label_Anteil_1 As System.Windows.Forms.Label
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Bereich_2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Text_Anteil_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label_Anteil_2 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Art_Lampen_2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Art_Beleuchtung_2 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Art_Beleuchtung_2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Art_Lampen_2 As System.Windows.Forms.Label
    Friend WithEvents Group_Bereich_3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Text_Anteil_3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label_Anteil_3 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Art_Lampen_3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Art_Beleuchtung_3 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Art_Beleuchtung_3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Art_Lampen_3 As System.Windows.Forms.Label
    Friend WithEvents Label_Praesenzmelder As System.Windows.Forms.Label
    Friend WithEvents Check_Praesenzmelder As System.Windows.Forms.CheckBox
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Referenzanlage As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Referenzanlage As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Referenzanlage As System.Windows.Forms.Label
    Friend WithEvents Text_Referenzanlage_Beschreibung As System.Windows.Forms.Label
    Friend WithEvents Label_Referenzanlage_Beschreibung As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Kontrollsystem As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Kontrollsystem As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Monatsverteilung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Monatsverteilung As System.Windows.Forms.Label
End Class
