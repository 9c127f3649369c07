<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Anlage_PV_Detail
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
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.Label_Photovoltaikanlage_verwenden = New System.Windows.Forms.Label()
        Me.Check_Aktiv = New System.Windows.Forms.CheckBox()
        Me.Group_Installation_1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Anzahl_Geschosse = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Text_Anzahl_Geschosse = New System.Windows.Forms.NumericUpDown()
        Me.Text_Neigung_1 = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_Himmelsrichtung_1 = New System.Windows.Forms.Label()
        Me.Auswahl_Himmelsrichtung_1 = New System.Windows.Forms.ComboBox()
        Me.Label_Neigung_1 = New System.Windows.Forms.Label()
        Me.Auswahl_Gebaeudeintegration_1 = New System.Windows.Forms.ComboBox()
        Me.Label_Gebaeudeintegration_1 = New System.Windows.Forms.Label()
        Me.Group_Berechnung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_PV_Art_Verrechnung = New System.Windows.Forms.Label()
        Me.Auswahl_PV_Art_Verrechnung = New System.Windows.Forms.ComboBox()
        Me.Label_Bezeichnung = New System.Windows.Forms.Label()
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label_Zelltyp = New System.Windows.Forms.Label()
        Me.Auswahl_Zelltyp = New System.Windows.Forms.ComboBox()
        Me.Label_Berechnung_Peakleistung = New System.Windows.Forms.Label()
        Me.Auswahl_Berechnung_Peakleistung = New System.Windows.Forms.ComboBox()
        Me.Text_Peakleistung_Modul = New System.Windows.Forms.NumericUpDown()
        Me.Einheit_Peakleistung_Modul = New System.Windows.Forms.Label()
        Me.Label_Peakleistung_Modul = New System.Windows.Forms.Label()
        Me.Text_Flaeche_Modul = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label_Flaeche_Modul = New System.Windows.Forms.Label()
        Me.Text_Anzahl_Module_1 = New System.Windows.Forms.NumericUpDown()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label_Anzahl_Module_1 = New System.Windows.Forms.Label()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.Group_Modul = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Technologie = New System.Windows.Forms.Label()
        Me.Auswahl_Technologie = New System.Windows.Forms.ComboBox()
        Me.Group_Stromspeicher = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Speicher_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Text_Speicherleistung = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label_Speicherleistung = New System.Windows.Forms.Label()
        Me.Tab_Solarflaechen = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Installation_2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Neigung_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label_Anzahl_Module_2 = New System.Windows.Forms.Label()
        Me.Label_Himmelsrichtung_2 = New System.Windows.Forms.Label()
        Me.Auswahl_Himmelsrichtung_2 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label_Neigung_2 = New System.Windows.Forms.Label()
        Me.Auswahl_Gebaeudeintegration_2 = New System.Windows.Forms.ComboBox()
        Me.Text_Anzahl_Module_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Gebaeudeintegration_2 = New System.Windows.Forms.Label()
        Me.Group_Installation_3 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Neigung_3 = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label_Anzahl_Module_3 = New System.Windows.Forms.Label()
        Me.Label_Himmelsrichtung_3 = New System.Windows.Forms.Label()
        Me.Auswahl_Himmelsrichtung_3 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label_Neigung_3 = New System.Windows.Forms.Label()
        Me.Auswahl_Gebaeudeintegration_3 = New System.Windows.Forms.ComboBox()
        Me.Text_Anzahl_Module_3 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Gebaeudeintegration_3 = New System.Windows.Forms.Label()
        CType(Me.Group_Installation_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Installation_1.SuspendLayout()
        CType(Me.Text_Anzahl_Geschosse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Neigung_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_Berechnung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Berechnung.SuspendLayout()
        CType(Me.Text_Peakleistung_Modul, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Flaeche_Modul, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anzahl_Module_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_Modul, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Modul.SuspendLayout()
        CType(Me.Group_Stromspeicher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Stromspeicher.SuspendLayout()
        CType(Me.Text_Speicherleistung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tab_Solarflaechen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Solarflaechen.SuspendLayout()
        Me.UltraTabPageControl8.SuspendLayout()
        Me.UltraTabPageControl9.SuspendLayout()
        Me.UltraTabPageControl10.SuspendLayout()
        CType(Me.Group_Installation_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Installation_2.SuspendLayout()
        CType(Me.Text_Neigung_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anzahl_Module_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_Installation_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Installation_3.SuspendLayout()
        CType(Me.Text_Neigung_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anzahl_Module_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label_Photovoltaikanlage_verwenden
        '
        Me.Label_Photovoltaikanlage_verwenden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Photovoltaikanlage_verwenden.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Photovoltaikanlage_verwenden.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Photovoltaikanlage_verwenden.Location = New System.Drawing.Point(58, 18)
        Me.Label_Photovoltaikanlage_verwenden.Name = "Label_Photovoltaikanlage_verwenden"
        Me.Label_Photovoltaikanlage_verwenden.Size = New System.Drawing.Size(323, 16)
        Me.Label_Photovoltaikanlage_verwenden.TabIndex = 0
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
        'Group_Installation_1
        '
        Me.Group_Installation_1.Controls.Add(Me.Text_Neigung_1)
        Me.Group_Installation_1.Controls.Add(Me.Label1)
        Me.Group_Installation_1.Controls.Add(Me.Label_Anzahl_Module_1)
        Me.Group_Installation_1.Controls.Add(Me.Label_Himmelsrichtung_1)
        Me.Group_Installation_1.Controls.Add(Me.Auswahl_Himmelsrichtung_1)
        Me.Group_Installation_1.Controls.Add(Me.Label43)
        Me.Group_Installation_1.Controls.Add(Me.Label_Neigung_1)
        Me.Group_Installation_1.Controls.Add(Me.Auswahl_Gebaeudeintegration_1)
        Me.Group_Installation_1.Controls.Add(Me.Text_Anzahl_Module_1)
        Me.Group_Installation_1.Controls.Add(Me.Label_Gebaeudeintegration_1)
        Me.Group_Installation_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Installation_1.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Installation_1.Location = New System.Drawing.Point(0, 0)
        Me.Group_Installation_1.Name = "Group_Installation_1"
        Me.Group_Installation_1.Size = New System.Drawing.Size(748, 145)
        Me.Group_Installation_1.TabIndex = 154
        Me.Group_Installation_1.Text = "Installation der Module"
        Me.Group_Installation_1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Label_Anzahl_Geschosse
        '
        Me.Label_Anzahl_Geschosse.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Geschosse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anzahl_Geschosse.Location = New System.Drawing.Point(23, 88)
        Me.Label_Anzahl_Geschosse.Name = "Label_Anzahl_Geschosse"
        Me.Label_Anzahl_Geschosse.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anzahl_Geschosse.TabIndex = 202
        Me.Label_Anzahl_Geschosse.Text = "Anzahl der Geschosse"
        Me.Label_Anzahl_Geschosse.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(165, 90)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 203
        Me.Label6.Text = "[Stck]"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anzahl_Geschosse
        '
        Me.Text_Anzahl_Geschosse.Location = New System.Drawing.Point(224, 88)
        Me.Text_Anzahl_Geschosse.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Anzahl_Geschosse.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Anzahl_Geschosse.Name = "Text_Anzahl_Geschosse"
        Me.Text_Anzahl_Geschosse.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Geschosse.TabIndex = 4
        Me.Text_Anzahl_Geschosse.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Anzahl_Geschosse.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Text_Neigung_1
        '
        Me.Text_Neigung_1.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Neigung_1.Location = New System.Drawing.Point(224, 88)
        Me.Text_Neigung_1.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.Text_Neigung_1.Name = "Text_Neigung_1"
        Me.Text_Neigung_1.Size = New System.Drawing.Size(88, 20)
        Me.Text_Neigung_1.TabIndex = 2
        Me.Text_Neigung_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(165, 90)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 13)
        Me.Label1.TabIndex = 200
        Me.Label1.Text = "[°]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Himmelsrichtung_1
        '
        Me.Label_Himmelsrichtung_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Himmelsrichtung_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Himmelsrichtung_1.Location = New System.Drawing.Point(23, 61)
        Me.Label_Himmelsrichtung_1.Name = "Label_Himmelsrichtung_1"
        Me.Label_Himmelsrichtung_1.Size = New System.Drawing.Size(126, 16)
        Me.Label_Himmelsrichtung_1.TabIndex = 190
        Me.Label_Himmelsrichtung_1.Text = "Himmelsrichtung"
        Me.Label_Himmelsrichtung_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Himmelsrichtung_1
        '
        Me.Auswahl_Himmelsrichtung_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Himmelsrichtung_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Himmelsrichtung_1.FormattingEnabled = True
        Me.Auswahl_Himmelsrichtung_1.Location = New System.Drawing.Point(224, 60)
        Me.Auswahl_Himmelsrichtung_1.Name = "Auswahl_Himmelsrichtung_1"
        Me.Auswahl_Himmelsrichtung_1.Size = New System.Drawing.Size(503, 21)
        Me.Auswahl_Himmelsrichtung_1.TabIndex = 1
        '
        'Label_Neigung_1
        '
        Me.Label_Neigung_1.AutoSize = True
        Me.Label_Neigung_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Neigung_1.Location = New System.Drawing.Point(23, 90)
        Me.Label_Neigung_1.Name = "Label_Neigung_1"
        Me.Label_Neigung_1.Size = New System.Drawing.Size(47, 13)
        Me.Label_Neigung_1.TabIndex = 188
        Me.Label_Neigung_1.Text = "Neigung"
        '
        'Auswahl_Gebaeudeintegration_1
        '
        Me.Auswahl_Gebaeudeintegration_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Gebaeudeintegration_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Gebaeudeintegration_1.FormattingEnabled = True
        Me.Auswahl_Gebaeudeintegration_1.Location = New System.Drawing.Point(224, 114)
        Me.Auswahl_Gebaeudeintegration_1.Name = "Auswahl_Gebaeudeintegration_1"
        Me.Auswahl_Gebaeudeintegration_1.Size = New System.Drawing.Size(503, 21)
        Me.Auswahl_Gebaeudeintegration_1.TabIndex = 3
        '
        'Label_Gebaeudeintegration_1
        '
        Me.Label_Gebaeudeintegration_1.AutoSize = True
        Me.Label_Gebaeudeintegration_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gebaeudeintegration_1.Location = New System.Drawing.Point(23, 117)
        Me.Label_Gebaeudeintegration_1.Name = "Label_Gebaeudeintegration_1"
        Me.Label_Gebaeudeintegration_1.Size = New System.Drawing.Size(134, 13)
        Me.Label_Gebaeudeintegration_1.TabIndex = 188
        Me.Label_Gebaeudeintegration_1.Text = "Art der Gebäudeintegration"
        '
        'Group_Berechnung
        '
        Me.Group_Berechnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Berechnung.Controls.Add(Me.Label_Anzahl_Geschosse)
        Me.Group_Berechnung.Controls.Add(Me.Label_PV_Art_Verrechnung)
        Me.Group_Berechnung.Controls.Add(Me.Label6)
        Me.Group_Berechnung.Controls.Add(Me.Auswahl_PV_Art_Verrechnung)
        Me.Group_Berechnung.Controls.Add(Me.Text_Anzahl_Geschosse)
        Me.Group_Berechnung.Controls.Add(Me.Label_Bezeichnung)
        Me.Group_Berechnung.Controls.Add(Me.Text_Bezeichnung)
        Me.Group_Berechnung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Berechnung.Location = New System.Drawing.Point(12, 49)
        Me.Group_Berechnung.Name = "Group_Berechnung"
        Me.Group_Berechnung.Size = New System.Drawing.Size(772, 118)
        Me.Group_Berechnung.TabIndex = 153
        Me.Group_Berechnung.Text = "Art der Berechnung"
        Me.Group_Berechnung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Label_PV_Art_Verrechnung
        '
        Me.Label_PV_Art_Verrechnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_PV_Art_Verrechnung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PV_Art_Verrechnung.Location = New System.Drawing.Point(23, 62)
        Me.Label_PV_Art_Verrechnung.Name = "Label_PV_Art_Verrechnung"
        Me.Label_PV_Art_Verrechnung.Size = New System.Drawing.Size(197, 16)
        Me.Label_PV_Art_Verrechnung.TabIndex = 215
        Me.Label_PV_Art_Verrechnung.Text = "Art der Verrechnung"
        Me.Label_PV_Art_Verrechnung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_PV_Art_Verrechnung
        '
        Me.Auswahl_PV_Art_Verrechnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_PV_Art_Verrechnung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_PV_Art_Verrechnung.FormattingEnabled = True
        Me.Auswahl_PV_Art_Verrechnung.Location = New System.Drawing.Point(224, 61)
        Me.Auswahl_PV_Art_Verrechnung.Name = "Auswahl_PV_Art_Verrechnung"
        Me.Auswahl_PV_Art_Verrechnung.Size = New System.Drawing.Size(527, 21)
        Me.Auswahl_PV_Art_Verrechnung.TabIndex = 1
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
        'Text_Bezeichnung
        '
        Me.Text_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Bezeichnung.Location = New System.Drawing.Point(224, 35)
        Me.Text_Bezeichnung.Name = "Text_Bezeichnung"
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(527, 20)
        Me.Text_Bezeichnung.TabIndex = 0
        '
        'Label_Zelltyp
        '
        Me.Label_Zelltyp.BackColor = System.Drawing.Color.Transparent
        Me.Label_Zelltyp.Enabled = False
        Me.Label_Zelltyp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Zelltyp.Location = New System.Drawing.Point(23, 141)
        Me.Label_Zelltyp.Name = "Label_Zelltyp"
        Me.Label_Zelltyp.Size = New System.Drawing.Size(195, 16)
        Me.Label_Zelltyp.TabIndex = 204
        Me.Label_Zelltyp.Text = "Auswahl Zelltyp"
        Me.Label_Zelltyp.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Zelltyp
        '
        Me.Auswahl_Zelltyp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Zelltyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Zelltyp.Enabled = False
        Me.Auswahl_Zelltyp.FormattingEnabled = True
        Me.Auswahl_Zelltyp.Location = New System.Drawing.Point(224, 140)
        Me.Auswahl_Zelltyp.Name = "Auswahl_Zelltyp"
        Me.Auswahl_Zelltyp.Size = New System.Drawing.Size(527, 21)
        Me.Auswahl_Zelltyp.TabIndex = 4
        '
        'Label_Berechnung_Peakleistung
        '
        Me.Label_Berechnung_Peakleistung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Berechnung_Peakleistung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Berechnung_Peakleistung.Location = New System.Drawing.Point(23, 61)
        Me.Label_Berechnung_Peakleistung.Name = "Label_Berechnung_Peakleistung"
        Me.Label_Berechnung_Peakleistung.Size = New System.Drawing.Size(195, 16)
        Me.Label_Berechnung_Peakleistung.TabIndex = 202
        Me.Label_Berechnung_Peakleistung.Text = "Berechnung der Peakleistung"
        Me.Label_Berechnung_Peakleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Berechnung_Peakleistung
        '
        Me.Auswahl_Berechnung_Peakleistung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Berechnung_Peakleistung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Berechnung_Peakleistung.FormattingEnabled = True
        Me.Auswahl_Berechnung_Peakleistung.Location = New System.Drawing.Point(224, 60)
        Me.Auswahl_Berechnung_Peakleistung.Name = "Auswahl_Berechnung_Peakleistung"
        Me.Auswahl_Berechnung_Peakleistung.Size = New System.Drawing.Size(527, 21)
        Me.Auswahl_Berechnung_Peakleistung.TabIndex = 1
        '
        'Text_Peakleistung_Modul
        '
        Me.Text_Peakleistung_Modul.DecimalPlaces = 2
        Me.Text_Peakleistung_Modul.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_Peakleistung_Modul.Location = New System.Drawing.Point(224, 87)
        Me.Text_Peakleistung_Modul.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Peakleistung_Modul.Name = "Text_Peakleistung_Modul"
        Me.Text_Peakleistung_Modul.Size = New System.Drawing.Size(88, 20)
        Me.Text_Peakleistung_Modul.TabIndex = 2
        Me.Text_Peakleistung_Modul.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Einheit_Peakleistung_Modul
        '
        Me.Einheit_Peakleistung_Modul.AutoSize = True
        Me.Einheit_Peakleistung_Modul.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Peakleistung_Modul.Location = New System.Drawing.Point(165, 90)
        Me.Einheit_Peakleistung_Modul.Name = "Einheit_Peakleistung_Modul"
        Me.Einheit_Peakleistung_Modul.Size = New System.Drawing.Size(30, 13)
        Me.Einheit_Peakleistung_Modul.TabIndex = 198
        Me.Einheit_Peakleistung_Modul.Text = "[Wp]"
        Me.Einheit_Peakleistung_Modul.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Peakleistung_Modul
        '
        Me.Label_Peakleistung_Modul.BackColor = System.Drawing.Color.Transparent
        Me.Label_Peakleistung_Modul.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Peakleistung_Modul.Location = New System.Drawing.Point(23, 87)
        Me.Label_Peakleistung_Modul.Name = "Label_Peakleistung_Modul"
        Me.Label_Peakleistung_Modul.Size = New System.Drawing.Size(126, 16)
        Me.Label_Peakleistung_Modul.TabIndex = 196
        Me.Label_Peakleistung_Modul.Text = "Peakleistung pro Modul"
        Me.Label_Peakleistung_Modul.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Flaeche_Modul
        '
        Me.Text_Flaeche_Modul.DecimalPlaces = 2
        Me.Text_Flaeche_Modul.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.Text_Flaeche_Modul.Location = New System.Drawing.Point(224, 34)
        Me.Text_Flaeche_Modul.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.Text_Flaeche_Modul.Name = "Text_Flaeche_Modul"
        Me.Text_Flaeche_Modul.Size = New System.Drawing.Size(88, 20)
        Me.Text_Flaeche_Modul.TabIndex = 0
        Me.Text_Flaeche_Modul.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(165, 36)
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
        Me.Label_Flaeche_Modul.Location = New System.Drawing.Point(23, 34)
        Me.Label_Flaeche_Modul.Name = "Label_Flaeche_Modul"
        Me.Label_Flaeche_Modul.Size = New System.Drawing.Size(126, 16)
        Me.Label_Flaeche_Modul.TabIndex = 193
        Me.Label_Flaeche_Modul.Text = "Fläche pro Modul"
        Me.Label_Flaeche_Modul.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anzahl_Module_1
        '
        Me.Text_Anzahl_Module_1.Location = New System.Drawing.Point(224, 34)
        Me.Text_Anzahl_Module_1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Anzahl_Module_1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Anzahl_Module_1.Name = "Text_Anzahl_Module_1"
        Me.Text_Anzahl_Module_1.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Module_1.TabIndex = 0
        Me.Text_Anzahl_Module_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Anzahl_Module_1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Location = New System.Drawing.Point(165, 36)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(35, 13)
        Me.Label43.TabIndex = 192
        Me.Label43.Text = "[Stck]"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Anzahl_Module_1
        '
        Me.Label_Anzahl_Module_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Module_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anzahl_Module_1.Location = New System.Drawing.Point(23, 34)
        Me.Label_Anzahl_Module_1.Name = "Label_Anzahl_Module_1"
        Me.Label_Anzahl_Module_1.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anzahl_Module_1.TabIndex = 190
        Me.Label_Anzahl_Module_1.Text = "Anzahl der Module"
        Me.Label_Anzahl_Module_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(674, 12)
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
        Me.Button_Abbrechen.Location = New System.Drawing.Point(558, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 1
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Group_Modul
        '
        Me.Group_Modul.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Modul.Controls.Add(Me.Label_Technologie)
        Me.Group_Modul.Controls.Add(Me.Auswahl_Technologie)
        Me.Group_Modul.Controls.Add(Me.Label_Zelltyp)
        Me.Group_Modul.Controls.Add(Me.Auswahl_Zelltyp)
        Me.Group_Modul.Controls.Add(Me.Einheit_Peakleistung_Modul)
        Me.Group_Modul.Controls.Add(Me.Label_Berechnung_Peakleistung)
        Me.Group_Modul.Controls.Add(Me.Auswahl_Berechnung_Peakleistung)
        Me.Group_Modul.Controls.Add(Me.Label_Flaeche_Modul)
        Me.Group_Modul.Controls.Add(Me.Label3)
        Me.Group_Modul.Controls.Add(Me.Text_Peakleistung_Modul)
        Me.Group_Modul.Controls.Add(Me.Text_Flaeche_Modul)
        Me.Group_Modul.Controls.Add(Me.Label_Peakleistung_Modul)
        Me.Group_Modul.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Modul.Location = New System.Drawing.Point(12, 173)
        Me.Group_Modul.Name = "Group_Modul"
        Me.Group_Modul.Size = New System.Drawing.Size(772, 175)
        Me.Group_Modul.TabIndex = 156
        Me.Group_Modul.Text = "Eigenschaft der Module"
        Me.Group_Modul.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Label_Technologie
        '
        Me.Label_Technologie.BackColor = System.Drawing.Color.Transparent
        Me.Label_Technologie.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Technologie.Location = New System.Drawing.Point(23, 114)
        Me.Label_Technologie.Name = "Label_Technologie"
        Me.Label_Technologie.Size = New System.Drawing.Size(195, 16)
        Me.Label_Technologie.TabIndex = 206
        Me.Label_Technologie.Text = "Auswahl Technologie"
        Me.Label_Technologie.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Technologie
        '
        Me.Auswahl_Technologie.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Technologie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Technologie.FormattingEnabled = True
        Me.Auswahl_Technologie.Location = New System.Drawing.Point(224, 113)
        Me.Auswahl_Technologie.Name = "Auswahl_Technologie"
        Me.Auswahl_Technologie.Size = New System.Drawing.Size(527, 21)
        Me.Auswahl_Technologie.TabIndex = 3
        '
        'Group_Stromspeicher
        '
        Me.Group_Stromspeicher.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Stromspeicher.Controls.Add(Me.Check_Speicher_vorhanden)
        Me.Group_Stromspeicher.Controls.Add(Me.Text_Speicherleistung)
        Me.Group_Stromspeicher.Controls.Add(Me.Label2)
        Me.Group_Stromspeicher.Controls.Add(Me.Label4)
        Me.Group_Stromspeicher.Controls.Add(Me.Label_Speicherleistung)
        Me.Group_Stromspeicher.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Stromspeicher.Location = New System.Drawing.Point(12, 548)
        Me.Group_Stromspeicher.Name = "Group_Stromspeicher"
        Me.Group_Stromspeicher.Size = New System.Drawing.Size(772, 94)
        Me.Group_Stromspeicher.TabIndex = 157
        Me.Group_Stromspeicher.Text = "Stromspeicher"
        Me.Group_Stromspeicher.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Speicher_vorhanden
        '
        Me.Check_Speicher_vorhanden.AutoSize = True
        Me.Check_Speicher_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Speicher_vorhanden.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Check_Speicher_vorhanden.Location = New System.Drawing.Point(224, 37)
        Me.Check_Speicher_vorhanden.Name = "Check_Speicher_vorhanden"
        Me.Check_Speicher_vorhanden.Size = New System.Drawing.Size(15, 14)
        Me.Check_Speicher_vorhanden.TabIndex = 0
        Me.Check_Speicher_vorhanden.UseVisualStyleBackColor = False
        '
        'Text_Speicherleistung
        '
        Me.Text_Speicherleistung.DecimalPlaces = 1
        Me.Text_Speicherleistung.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Speicherleistung.Location = New System.Drawing.Point(224, 62)
        Me.Text_Speicherleistung.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Speicherleistung.Name = "Text_Speicherleistung"
        Me.Text_Speicherleistung.Size = New System.Drawing.Size(88, 20)
        Me.Text_Speicherleistung.TabIndex = 1
        Me.Text_Speicherleistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(165, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 200
        Me.Label2.Text = "[kWh]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(23, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(126, 16)
        Me.Label4.TabIndex = 190
        Me.Label4.Text = "Speicher vorhanden"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Speicherleistung
        '
        Me.Label_Speicherleistung.AutoSize = True
        Me.Label_Speicherleistung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Speicherleistung.Location = New System.Drawing.Point(23, 64)
        Me.Label_Speicherleistung.Name = "Label_Speicherleistung"
        Me.Label_Speicherleistung.Size = New System.Drawing.Size(85, 13)
        Me.Label_Speicherleistung.TabIndex = 188
        Me.Label_Speicherleistung.Text = "Speicherleistung"
        '
        'Tab_Solarflaechen
        '
        Me.Tab_Solarflaechen.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.Tab_Solarflaechen.Controls.Add(Me.UltraTabSharedControlsPage5)
        Me.Tab_Solarflaechen.Controls.Add(Me.UltraTabSharedControlsPage6)
        Me.Tab_Solarflaechen.Controls.Add(Me.UltraTabPageControl8)
        Me.Tab_Solarflaechen.Controls.Add(Me.UltraTabPageControl9)
        Me.Tab_Solarflaechen.Controls.Add(Me.UltraTabPageControl10)
        Me.Tab_Solarflaechen.Location = New System.Drawing.Point(12, 354)
        Me.Tab_Solarflaechen.Name = "Tab_Solarflaechen"
        Me.Tab_Solarflaechen.SharedControlsPage = Me.UltraTabSharedControlsPage4
        Me.Tab_Solarflaechen.Size = New System.Drawing.Size(772, 188)
        Me.Tab_Solarflaechen.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Excel
        Me.Tab_Solarflaechen.TabIndex = 158
        Me.Tab_Solarflaechen.TabPageMargins.Bottom = 10
        Me.Tab_Solarflaechen.TabPageMargins.Left = 10
        Me.Tab_Solarflaechen.TabPageMargins.Right = 10
        Me.Tab_Solarflaechen.TabPageMargins.Top = 10
        UltraTab1.Key = "Flaeche_1"
        UltraTab1.TabPage = Me.UltraTabPageControl8
        UltraTab1.Text = "Solarfläche 1"
        UltraTab2.Key = "Flaeche_2"
        UltraTab2.TabPage = Me.UltraTabPageControl9
        UltraTab2.Text = "Solarfläche 2"
        UltraTab3.Key = "Flaeche_3"
        UltraTab3.TabPage = Me.UltraTabPageControl10
        UltraTab3.Text = "Solarfläche 3"
        Me.Tab_Solarflaechen.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        Me.Tab_Solarflaechen.TabStop = False
        Me.Tab_Solarflaechen.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(748, 145)
        '
        'UltraTabSharedControlsPage5
        '
        Me.UltraTabSharedControlsPage5.Location = New System.Drawing.Point(-7903, -7840)
        Me.UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
        Me.UltraTabSharedControlsPage5.Size = New System.Drawing.Size(564, 265)
        '
        'UltraTabSharedControlsPage6
        '
        Me.UltraTabSharedControlsPage6.Location = New System.Drawing.Point(-7903, -7840)
        Me.UltraTabSharedControlsPage6.Name = "UltraTabSharedControlsPage6"
        Me.UltraTabSharedControlsPage6.Size = New System.Drawing.Size(564, 268)
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.Group_Installation_1)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(748, 145)
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.Group_Installation_2)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(748, 170)
        '
        'UltraTabPageControl10
        '
        Me.UltraTabPageControl10.Controls.Add(Me.Group_Installation_3)
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(748, 170)
        '
        'Group_Installation_2
        '
        Me.Group_Installation_2.Controls.Add(Me.Text_Neigung_2)
        Me.Group_Installation_2.Controls.Add(Me.Label8)
        Me.Group_Installation_2.Controls.Add(Me.Label_Anzahl_Module_2)
        Me.Group_Installation_2.Controls.Add(Me.Label_Himmelsrichtung_2)
        Me.Group_Installation_2.Controls.Add(Me.Auswahl_Himmelsrichtung_2)
        Me.Group_Installation_2.Controls.Add(Me.Label11)
        Me.Group_Installation_2.Controls.Add(Me.Label_Neigung_2)
        Me.Group_Installation_2.Controls.Add(Me.Auswahl_Gebaeudeintegration_2)
        Me.Group_Installation_2.Controls.Add(Me.Text_Anzahl_Module_2)
        Me.Group_Installation_2.Controls.Add(Me.Label_Gebaeudeintegration_2)
        Me.Group_Installation_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Installation_2.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Installation_2.Location = New System.Drawing.Point(0, 0)
        Me.Group_Installation_2.Name = "Group_Installation_2"
        Me.Group_Installation_2.Size = New System.Drawing.Size(748, 170)
        Me.Group_Installation_2.TabIndex = 155
        Me.Group_Installation_2.Text = "Installation der Module"
        Me.Group_Installation_2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Text_Neigung_2
        '
        Me.Text_Neigung_2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Neigung_2.Location = New System.Drawing.Point(224, 88)
        Me.Text_Neigung_2.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.Text_Neigung_2.Name = "Text_Neigung_2"
        Me.Text_Neigung_2.Size = New System.Drawing.Size(88, 20)
        Me.Text_Neigung_2.TabIndex = 2
        Me.Text_Neigung_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(165, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 13)
        Me.Label8.TabIndex = 200
        Me.Label8.Text = "[°]"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Anzahl_Module_2
        '
        Me.Label_Anzahl_Module_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Module_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anzahl_Module_2.Location = New System.Drawing.Point(23, 34)
        Me.Label_Anzahl_Module_2.Name = "Label_Anzahl_Module_2"
        Me.Label_Anzahl_Module_2.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anzahl_Module_2.TabIndex = 190
        Me.Label_Anzahl_Module_2.Text = "Anzahl der Module"
        Me.Label_Anzahl_Module_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Himmelsrichtung_2
        '
        Me.Label_Himmelsrichtung_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Himmelsrichtung_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Himmelsrichtung_2.Location = New System.Drawing.Point(23, 61)
        Me.Label_Himmelsrichtung_2.Name = "Label_Himmelsrichtung_2"
        Me.Label_Himmelsrichtung_2.Size = New System.Drawing.Size(126, 16)
        Me.Label_Himmelsrichtung_2.TabIndex = 190
        Me.Label_Himmelsrichtung_2.Text = "Himmelsrichtung"
        Me.Label_Himmelsrichtung_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Himmelsrichtung_2
        '
        Me.Auswahl_Himmelsrichtung_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Himmelsrichtung_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Himmelsrichtung_2.FormattingEnabled = True
        Me.Auswahl_Himmelsrichtung_2.Location = New System.Drawing.Point(224, 60)
        Me.Auswahl_Himmelsrichtung_2.Name = "Auswahl_Himmelsrichtung_2"
        Me.Auswahl_Himmelsrichtung_2.Size = New System.Drawing.Size(503, 21)
        Me.Auswahl_Himmelsrichtung_2.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(165, 36)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 13)
        Me.Label11.TabIndex = 192
        Me.Label11.Text = "[Stck]"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Neigung_2
        '
        Me.Label_Neigung_2.AutoSize = True
        Me.Label_Neigung_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Neigung_2.Location = New System.Drawing.Point(23, 90)
        Me.Label_Neigung_2.Name = "Label_Neigung_2"
        Me.Label_Neigung_2.Size = New System.Drawing.Size(47, 13)
        Me.Label_Neigung_2.TabIndex = 188
        Me.Label_Neigung_2.Text = "Neigung"
        '
        'Auswahl_Gebaeudeintegration_2
        '
        Me.Auswahl_Gebaeudeintegration_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Gebaeudeintegration_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Gebaeudeintegration_2.FormattingEnabled = True
        Me.Auswahl_Gebaeudeintegration_2.Location = New System.Drawing.Point(224, 114)
        Me.Auswahl_Gebaeudeintegration_2.Name = "Auswahl_Gebaeudeintegration_2"
        Me.Auswahl_Gebaeudeintegration_2.Size = New System.Drawing.Size(503, 21)
        Me.Auswahl_Gebaeudeintegration_2.TabIndex = 3
        '
        'Text_Anzahl_Module_2
        '
        Me.Text_Anzahl_Module_2.Location = New System.Drawing.Point(224, 34)
        Me.Text_Anzahl_Module_2.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Anzahl_Module_2.Name = "Text_Anzahl_Module_2"
        Me.Text_Anzahl_Module_2.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Module_2.TabIndex = 0
        Me.Text_Anzahl_Module_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Gebaeudeintegration_2
        '
        Me.Label_Gebaeudeintegration_2.AutoSize = True
        Me.Label_Gebaeudeintegration_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gebaeudeintegration_2.Location = New System.Drawing.Point(23, 117)
        Me.Label_Gebaeudeintegration_2.Name = "Label_Gebaeudeintegration_2"
        Me.Label_Gebaeudeintegration_2.Size = New System.Drawing.Size(134, 13)
        Me.Label_Gebaeudeintegration_2.TabIndex = 188
        Me.Label_Gebaeudeintegration_2.Text = "Art der Gebäudeintegration"
        '
        'Group_Installation_3
        '
        Me.Group_Installation_3.Controls.Add(Me.Text_Neigung_3)
        Me.Group_Installation_3.Controls.Add(Me.Label16)
        Me.Group_Installation_3.Controls.Add(Me.Label_Anzahl_Module_3)
        Me.Group_Installation_3.Controls.Add(Me.Label_Himmelsrichtung_3)
        Me.Group_Installation_3.Controls.Add(Me.Auswahl_Himmelsrichtung_3)
        Me.Group_Installation_3.Controls.Add(Me.Label19)
        Me.Group_Installation_3.Controls.Add(Me.Label_Neigung_3)
        Me.Group_Installation_3.Controls.Add(Me.Auswahl_Gebaeudeintegration_3)
        Me.Group_Installation_3.Controls.Add(Me.Text_Anzahl_Module_3)
        Me.Group_Installation_3.Controls.Add(Me.Label_Gebaeudeintegration_3)
        Me.Group_Installation_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Installation_3.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Installation_3.Location = New System.Drawing.Point(0, 0)
        Me.Group_Installation_3.Name = "Group_Installation_3"
        Me.Group_Installation_3.Size = New System.Drawing.Size(748, 170)
        Me.Group_Installation_3.TabIndex = 156
        Me.Group_Installation_3.Text = "Installation der Module"
        Me.Group_Installation_3.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Text_Neigung_3
        '
        Me.Text_Neigung_3.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Neigung_3.Location = New System.Drawing.Point(224, 88)
        Me.Text_Neigung_3.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.Text_Neigung_3.Name = "Text_Neigung_3"
        Me.Text_Neigung_3.Size = New System.Drawing.Size(88, 20)
        Me.Text_Neigung_3.TabIndex = 2
        Me.Text_Neigung_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(165, 90)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(17, 13)
        Me.Label16.TabIndex = 200
        Me.Label16.Text = "[°]"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Anzahl_Module_3
        '
        Me.Label_Anzahl_Module_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Module_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anzahl_Module_3.Location = New System.Drawing.Point(23, 34)
        Me.Label_Anzahl_Module_3.Name = "Label_Anzahl_Module_3"
        Me.Label_Anzahl_Module_3.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anzahl_Module_3.TabIndex = 190
        Me.Label_Anzahl_Module_3.Text = "Anzahl der Module"
        Me.Label_Anzahl_Module_3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Himmelsrichtung_3
        '
        Me.Label_Himmelsrichtung_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Himmelsrichtung_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Himmelsrichtung_3.Location = New System.Drawing.Point(23, 61)
        Me.Label_Himmelsrichtung_3.Name = "Label_Himmelsrichtung_3"
        Me.Label_Himmelsrichtung_3.Size = New System.Drawing.Size(126, 16)
        Me.Label_Himmelsrichtung_3.TabIndex = 190
        Me.Label_Himmelsrichtung_3.Text = "Himmelsrichtung"
        Me.Label_Himmelsrichtung_3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Himmelsrichtung_3
        '
        Me.Auswahl_Himmelsrichtung_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Himmelsrichtung_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Himmelsrichtung_3.FormattingEnabled = True
        Me.Auswahl_Himmelsrichtung_3.Location = New System.Drawing.Point(224, 60)
        Me.Auswahl_Himmelsrichtung_3.Name = "Auswahl_Himmelsrichtung_3"
        Me.Auswahl_Himmelsrichtung_3.Size = New System.Drawing.Size(503, 21)
        Me.Auswahl_Himmelsrichtung_3.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(165, 36)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 13)
        Me.Label19.TabIndex = 192
        Me.Label19.Text = "[Stck]"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Neigung_3
        '
        Me.Label_Neigung_3.AutoSize = True
        Me.Label_Neigung_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Neigung_3.Location = New System.Drawing.Point(23, 90)
        Me.Label_Neigung_3.Name = "Label_Neigung_3"
        Me.Label_Neigung_3.Size = New System.Drawing.Size(47, 13)
        Me.Label_Neigung_3.TabIndex = 188
        Me.Label_Neigung_3.Text = "Neigung"
        '
        'Auswahl_Gebaeudeintegration_3
        '
        Me.Auswahl_Gebaeudeintegration_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Gebaeudeintegration_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Gebaeudeintegration_3.FormattingEnabled = True
        Me.Auswahl_Gebaeudeintegration_3.Location = New System.Drawing.Point(224, 114)
        Me.Auswahl_Gebaeudeintegration_3.Name = "Auswahl_Gebaeudeintegration_3"
        Me.Auswahl_Gebaeudeintegration_3.Size = New System.Drawing.Size(503, 21)
        Me.Auswahl_Gebaeudeintegration_3.TabIndex = 3
        '
        'Text_Anzahl_Module_3
        '
        Me.Text_Anzahl_Module_3.Location = New System.Drawing.Point(224, 34)
        Me.Text_Anzahl_Module_3.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Anzahl_Module_3.Name = "Text_Anzahl_Module_3"
        Me.Text_Anzahl_Module_3.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Module_3.TabIndex = 0
        Me.Text_Anzahl_Module_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Gebaeudeintegration_3
        '
        Me.Label_Gebaeudeintegration_3.AutoSize = True
        Me.Label_Gebaeudeintegration_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gebaeudeintegration_3.Location = New System.Drawing.Point(23, 117)
        Me.Label_Gebaeudeintegration_3.Name = "Label_Gebaeudeintegration_3"
        Me.Label_Gebaeudeintegration_3.Size = New System.Drawing.Size(134, 13)
        Me.Label_Gebaeudeintegration_3.TabIndex = 188
        Me.Label_Gebaeudeintegration_3.Text = "Art der Gebäudeintegration"
        '
        'Form_Anlage_PV_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(796, 679)
        Me.Controls.Add(Me.Tab_Solarflaechen)
        Me.Controls.Add(Me.Group_Stromspeicher)
        Me.Controls.Add(Me.Group_Modul)
        Me.Controls.Add(Me.Label_Photovoltaikanlage_verwenden)
        Me.Controls.Add(Me.Check_Aktiv)
        Me.Controls.Add(Me.Group_Berechnung)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Name = "Form_Anlage_PV_Detail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Berechnung Photovoltaikanlage (DIN V 18599-Teil 9)"
        CType(Me.Group_Installation_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Installation_1.ResumeLayout(False)
        Me.Group_Installation_1.PerformLayout()
        CType(Me.Text_Anzahl_Geschosse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Neigung_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_Berechnung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Berechnung.ResumeLayout(False)
        Me.Group_Berechnung.PerformLayout()
        CType(Me.Text_Peakleistung_Modul, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Flaeche_Modul, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anzahl_Module_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_Modul, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Modul.ResumeLayout(False)
        Me.Group_Modul.PerformLayout()
        CType(Me.Group_Stromspeicher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Stromspeicher.ResumeLayout(False)
        Me.Group_Stromspeicher.PerformLayout()
        CType(Me.Text_Speicherleistung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tab_Solarflaechen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Solarflaechen.ResumeLayout(False)
        Me.UltraTabPageControl8.ResumeLayout(False)
        Me.UltraTabPageControl9.ResumeLayout(False)
        Me.UltraTabPageControl10.ResumeLayout(False)
        CType(Me.Group_Installation_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Installation_2.ResumeLayout(False)
        Me.Group_Installation_2.PerformLayout()
        CType(Me.Text_Neigung_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anzahl_Module_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_Installation_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Installation_3.ResumeLayout(False)
        Me.Group_Installation_3.PerformLayout()
        CType(Me.Text_Neigung_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anzahl_Module_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label_Photovoltaikanlage_verwenden As System.Windows.Forms.Label
    Friend WithEvents Check_Aktiv As System.Windows.Forms.CheckBox
    Friend WithEvents Group_Installation_1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Text_Neigung_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label_Himmelsrichtung_1 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Himmelsrichtung_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Neigung_1 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Gebaeudeintegration_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Gebaeudeintegration_1 As System.Windows.Forms.Label
    Friend WithEvents Group_Berechnung As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents Text_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Text_Peakleistung_Modul As System.Windows.Forms.NumericUpDown
    Friend WithEvents Einheit_Peakleistung_Modul As System.Windows.Forms.Label
    Friend WithEvents Label_Peakleistung_Modul As System.Windows.Forms.Label
    Friend WithEvents Text_Flaeche_Modul As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label_Flaeche_Modul As System.Windows.Forms.Label
    Friend WithEvents Text_Anzahl_Module_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label_Anzahl_Module_1 As System.Windows.Forms.Label
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Label_Zelltyp As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Zelltyp As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Berechnung_Peakleistung As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Berechnung_Peakleistung As System.Windows.Forms.ComboBox
    Friend WithEvents Group_Modul As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label_PV_Art_Verrechnung As System.Windows.Forms.Label
    Friend WithEvents Auswahl_PV_Art_Verrechnung As System.Windows.Forms.ComboBox
    Friend WithEvents Group_Stromspeicher As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Text_Speicherleistung As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label_Speicherleistung As System.Windows.Forms.Label
    Friend WithEvents Check_Speicher_vorhanden As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Technologie As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Technologie As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Anzahl_Geschosse As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Text_Anzahl_Geschosse As System.Windows.Forms.NumericUpDown
    Friend WithEvents Tab_Solarflaechen As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage5 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage6 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl10 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Installation_2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Text_Neigung_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label_Anzahl_Module_2 As System.Windows.Forms.Label
    Friend WithEvents Label_Himmelsrichtung_2 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Himmelsrichtung_2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label_Neigung_2 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Gebaeudeintegration_2 As System.Windows.Forms.ComboBox
    Friend WithEvents Text_Anzahl_Module_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Gebaeudeintegration_2 As System.Windows.Forms.Label
    Friend WithEvents Group_Installation_3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Text_Neigung_3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label_Anzahl_Module_3 As System.Windows.Forms.Label
    Friend WithEvents Label_Himmelsrichtung_3 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Himmelsrichtung_3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label_Neigung_3 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Gebaeudeintegration_3 As System.Windows.Forms.ComboBox
    Friend WithEvents Text_Anzahl_Module_3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Gebaeudeintegration_3 As System.Windows.Forms.Label
End Class
