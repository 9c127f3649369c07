<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Allgemeines_Energiefaktoren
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
        Me.components = New System.ComponentModel.Container()
        Me.Group_Primaerenergiefaktoren_Uebersicht = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ListView_PE_Faktor = New System.Windows.Forms.ListView()
        Me.Group_Primaerenergiefaktoren_Detail = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Button_GEG = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button_Gemis = New System.Windows.Forms.Button()
        Me.Text_PE_Faktor_Name_Kurz = New System.Windows.Forms.TextBox()
        Me.Label_PE_Faktor_Kurzname = New System.Windows.Forms.Label()
        Me.Label_PE_Faktor_Heizwert_Einheit = New System.Windows.Forms.Label()
        Me.Text_PE_Faktor_Heizwert = New System.Windows.Forms.NumericUpDown()
        Me.Label_PE_Faktor_Heizwert = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Text_PE_Faktor_Verbrauchskosten = New System.Windows.Forms.NumericUpDown()
        Me.Label_PE_Faktor_Verbrauchskosten = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label_Energiekosten = New System.Windows.Forms.Label()
        Me.Text_PE_Faktor_Grundpreis = New System.Windows.Forms.NumericUpDown()
        Me.Label_PE_Faktor_Grundpreis = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label_Emissionsfaktoren = New System.Windows.Forms.Label()
        Me.Text_PE_Faktor_CO = New System.Windows.Forms.NumericUpDown()
        Me.Label_PE_Faktor_CO = New System.Windows.Forms.Label()
        Me.Text_PE_Faktor_NO2 = New System.Windows.Forms.NumericUpDown()
        Me.Label_PE_Faktor_NO2 = New System.Windows.Forms.Label()
        Me.Text_PE_Faktor_SO2 = New System.Windows.Forms.NumericUpDown()
        Me.Label_PE_Faktor_SO2 = New System.Windows.Forms.Label()
        Me.Text_PE_Faktor_CO2 = New System.Windows.Forms.NumericUpDown()
        Me.Label_PE_Faktor_CO2 = New System.Windows.Forms.Label()
        Me.Text_PE_Faktor_fHS_HI = New System.Windows.Forms.NumericUpDown()
        Me.Label_PE_Faktor_fHS_HI = New System.Windows.Forms.Label()
        Me.Text_PE_Faktor_Erneuerbarer_Anteil = New System.Windows.Forms.NumericUpDown()
        Me.Label_PE_Faktor_Erneuerbarer_Anteil = New System.Windows.Forms.Label()
        Me.Text_PE_Faktor_Name = New System.Windows.Forms.TextBox()
        Me.Text_PE_Faktor_Insgesamt = New System.Windows.Forms.NumericUpDown()
        Me.Label_PE_Faktor_Insgesamt = New System.Windows.Forms.Label()
        Me.Label_PE_Faktor_Name = New System.Windows.Forms.Label()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button_Standard = New System.Windows.Forms.Button()
        Me.Button_DIN = New System.Windows.Forms.Button()
        Me.Check_PE_Faktor_eigene_Werte = New System.Windows.Forms.CheckBox()
        CType(Me.Group_Primaerenergiefaktoren_Uebersicht, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Primaerenergiefaktoren_Uebersicht.SuspendLayout()
        CType(Me.Group_Primaerenergiefaktoren_Detail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Primaerenergiefaktoren_Detail.SuspendLayout()
        CType(Me.Text_PE_Faktor_Heizwert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_PE_Faktor_Verbrauchskosten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_PE_Faktor_Grundpreis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_PE_Faktor_CO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_PE_Faktor_NO2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_PE_Faktor_SO2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_PE_Faktor_CO2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_PE_Faktor_fHS_HI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_PE_Faktor_Erneuerbarer_Anteil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_PE_Faktor_Insgesamt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Group_Primaerenergiefaktoren_Uebersicht
        '
        Me.Group_Primaerenergiefaktoren_Uebersicht.Controls.Add(Me.ListView_PE_Faktor)
        Me.Group_Primaerenergiefaktoren_Uebersicht.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Primaerenergiefaktoren_Uebersicht.Location = New System.Drawing.Point(12, 49)
        Me.Group_Primaerenergiefaktoren_Uebersicht.Name = "Group_Primaerenergiefaktoren_Uebersicht"
        Me.Group_Primaerenergiefaktoren_Uebersicht.Size = New System.Drawing.Size(316, 399)
        Me.Group_Primaerenergiefaktoren_Uebersicht.TabIndex = 0
        Me.Group_Primaerenergiefaktoren_Uebersicht.Text = "Übersicht Primärenergiefaktoren"
        Me.Group_Primaerenergiefaktoren_Uebersicht.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ListView_PE_Faktor
        '
        Me.ListView_PE_Faktor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ListView_PE_Faktor.FullRowSelect = True
        Me.ListView_PE_Faktor.HideSelection = False
        Me.ListView_PE_Faktor.Location = New System.Drawing.Point(6, 24)
        Me.ListView_PE_Faktor.MultiSelect = False
        Me.ListView_PE_Faktor.Name = "ListView_PE_Faktor"
        Me.ListView_PE_Faktor.Size = New System.Drawing.Size(304, 369)
        Me.ListView_PE_Faktor.TabIndex = 0
        Me.ListView_PE_Faktor.UseCompatibleStateImageBehavior = False
        Me.ListView_PE_Faktor.View = System.Windows.Forms.View.Details
        '
        'Group_Primaerenergiefaktoren_Detail
        '
        Me.Group_Primaerenergiefaktoren_Detail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Check_PE_Faktor_eigene_Werte)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Button_GEG)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label7)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Button_Gemis)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Text_PE_Faktor_Name_Kurz)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label_PE_Faktor_Kurzname)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label_PE_Faktor_Heizwert_Einheit)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Text_PE_Faktor_Heizwert)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label_PE_Faktor_Heizwert)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label6)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Text_PE_Faktor_Verbrauchskosten)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label_PE_Faktor_Verbrauchskosten)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label5)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label_Energiekosten)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Text_PE_Faktor_Grundpreis)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label_PE_Faktor_Grundpreis)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label1)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label2)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label3)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label4)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label_Emissionsfaktoren)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Text_PE_Faktor_CO)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label_PE_Faktor_CO)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Text_PE_Faktor_NO2)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label_PE_Faktor_NO2)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Text_PE_Faktor_SO2)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label_PE_Faktor_SO2)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Text_PE_Faktor_CO2)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label_PE_Faktor_CO2)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Text_PE_Faktor_fHS_HI)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label_PE_Faktor_fHS_HI)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Text_PE_Faktor_Erneuerbarer_Anteil)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label_PE_Faktor_Erneuerbarer_Anteil)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Text_PE_Faktor_Name)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Text_PE_Faktor_Insgesamt)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label_PE_Faktor_Insgesamt)
        Me.Group_Primaerenergiefaktoren_Detail.Controls.Add(Me.Label_PE_Faktor_Name)
        Me.Group_Primaerenergiefaktoren_Detail.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Primaerenergiefaktoren_Detail.Location = New System.Drawing.Point(335, 49)
        Me.Group_Primaerenergiefaktoren_Detail.Name = "Group_Primaerenergiefaktoren_Detail"
        Me.Group_Primaerenergiefaktoren_Detail.Size = New System.Drawing.Size(516, 399)
        Me.Group_Primaerenergiefaktoren_Detail.TabIndex = 1
        Me.Group_Primaerenergiefaktoren_Detail.Text = "Primärenergiefaktoren Details"
        Me.Group_Primaerenergiefaktoren_Detail.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Button_GEG
        '
        Me.Button_GEG.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_GEG.Location = New System.Drawing.Point(334, 210)
        Me.Button_GEG.Name = "Button_GEG"
        Me.Button_GEG.Size = New System.Drawing.Size(137, 31)
        Me.Button_GEG.TabIndex = 137
        Me.Button_GEG.Text = "GEG"
        Me.Button_GEG.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(334, 189)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(137, 16)
        Me.Label7.TabIndex = 136
        Me.Label7.Text = "Werte laden"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Button_Gemis
        '
        Me.Button_Gemis.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Gemis.Location = New System.Drawing.Point(334, 247)
        Me.Button_Gemis.Name = "Button_Gemis"
        Me.Button_Gemis.Size = New System.Drawing.Size(137, 31)
        Me.Button_Gemis.TabIndex = 135
        Me.Button_Gemis.Text = "Gemis"
        Me.Button_Gemis.UseVisualStyleBackColor = True
        '
        'Text_PE_Faktor_Name_Kurz
        '
        Me.Text_PE_Faktor_Name_Kurz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_PE_Faktor_Name_Kurz.Enabled = False
        Me.Text_PE_Faktor_Name_Kurz.Location = New System.Drawing.Point(240, 60)
        Me.Text_PE_Faktor_Name_Kurz.Name = "Text_PE_Faktor_Name_Kurz"
        Me.Text_PE_Faktor_Name_Kurz.Size = New System.Drawing.Size(262, 20)
        Me.Text_PE_Faktor_Name_Kurz.TabIndex = 1
        '
        'Label_PE_Faktor_Kurzname
        '
        Me.Label_PE_Faktor_Kurzname.BackColor = System.Drawing.Color.Transparent
        Me.Label_PE_Faktor_Kurzname.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PE_Faktor_Kurzname.Location = New System.Drawing.Point(23, 61)
        Me.Label_PE_Faktor_Kurzname.Name = "Label_PE_Faktor_Kurzname"
        Me.Label_PE_Faktor_Kurzname.Size = New System.Drawing.Size(211, 16)
        Me.Label_PE_Faktor_Kurzname.TabIndex = 134
        Me.Label_PE_Faktor_Kurzname.Text = "Kurzbezeichnung"
        Me.Label_PE_Faktor_Kurzname.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_PE_Faktor_Heizwert_Einheit
        '
        Me.Label_PE_Faktor_Heizwert_Einheit.BackColor = System.Drawing.Color.Transparent
        Me.Label_PE_Faktor_Heizwert_Einheit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PE_Faktor_Heizwert_Einheit.Location = New System.Drawing.Point(166, 372)
        Me.Label_PE_Faktor_Heizwert_Einheit.Name = "Label_PE_Faktor_Heizwert_Einheit"
        Me.Label_PE_Faktor_Heizwert_Einheit.Size = New System.Drawing.Size(68, 16)
        Me.Label_PE_Faktor_Heizwert_Einheit.TabIndex = 132
        Me.Label_PE_Faktor_Heizwert_Einheit.Text = "[kWh/x]"
        Me.Label_PE_Faktor_Heizwert_Einheit.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_PE_Faktor_Heizwert
        '
        Me.Text_PE_Faktor_Heizwert.DecimalPlaces = 2
        Me.Text_PE_Faktor_Heizwert.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_PE_Faktor_Heizwert.Location = New System.Drawing.Point(240, 371)
        Me.Text_PE_Faktor_Heizwert.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_PE_Faktor_Heizwert.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.Text_PE_Faktor_Heizwert.Name = "Text_PE_Faktor_Heizwert"
        Me.Text_PE_Faktor_Heizwert.Size = New System.Drawing.Size(88, 20)
        Me.Text_PE_Faktor_Heizwert.TabIndex = 11
        Me.Text_PE_Faktor_Heizwert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_PE_Faktor_Heizwert.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label_PE_Faktor_Heizwert
        '
        Me.Label_PE_Faktor_Heizwert.BackColor = System.Drawing.Color.Transparent
        Me.Label_PE_Faktor_Heizwert.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PE_Faktor_Heizwert.Location = New System.Drawing.Point(23, 372)
        Me.Label_PE_Faktor_Heizwert.Name = "Label_PE_Faktor_Heizwert"
        Me.Label_PE_Faktor_Heizwert.Size = New System.Drawing.Size(137, 16)
        Me.Label_PE_Faktor_Heizwert.TabIndex = 131
        Me.Label_PE_Faktor_Heizwert.Text = "Heizwert"
        Me.Label_PE_Faktor_Heizwert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(166, 346)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 16)
        Me.Label6.TabIndex = 129
        Me.Label6.Text = "[Euro/kWh]"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_PE_Faktor_Verbrauchskosten
        '
        Me.Text_PE_Faktor_Verbrauchskosten.DecimalPlaces = 2
        Me.Text_PE_Faktor_Verbrauchskosten.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_PE_Faktor_Verbrauchskosten.Location = New System.Drawing.Point(240, 345)
        Me.Text_PE_Faktor_Verbrauchskosten.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_PE_Faktor_Verbrauchskosten.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.Text_PE_Faktor_Verbrauchskosten.Name = "Text_PE_Faktor_Verbrauchskosten"
        Me.Text_PE_Faktor_Verbrauchskosten.Size = New System.Drawing.Size(88, 20)
        Me.Text_PE_Faktor_Verbrauchskosten.TabIndex = 10
        Me.Text_PE_Faktor_Verbrauchskosten.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_PE_Faktor_Verbrauchskosten.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label_PE_Faktor_Verbrauchskosten
        '
        Me.Label_PE_Faktor_Verbrauchskosten.BackColor = System.Drawing.Color.Transparent
        Me.Label_PE_Faktor_Verbrauchskosten.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PE_Faktor_Verbrauchskosten.Location = New System.Drawing.Point(23, 346)
        Me.Label_PE_Faktor_Verbrauchskosten.Name = "Label_PE_Faktor_Verbrauchskosten"
        Me.Label_PE_Faktor_Verbrauchskosten.Size = New System.Drawing.Size(137, 16)
        Me.Label_PE_Faktor_Verbrauchskosten.TabIndex = 128
        Me.Label_PE_Faktor_Verbrauchskosten.Text = "Verbrauchskosten"
        Me.Label_PE_Faktor_Verbrauchskosten.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(166, 320)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 16)
        Me.Label5.TabIndex = 126
        Me.Label5.Text = "[Euro/a]"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Energiekosten
        '
        Me.Label_Energiekosten.BackColor = System.Drawing.Color.Transparent
        Me.Label_Energiekosten.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Energiekosten.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Energiekosten.Location = New System.Drawing.Point(23, 294)
        Me.Label_Energiekosten.Name = "Label_Energiekosten"
        Me.Label_Energiekosten.Size = New System.Drawing.Size(211, 16)
        Me.Label_Energiekosten.TabIndex = 125
        Me.Label_Energiekosten.Text = "Energiekosten"
        Me.Label_Energiekosten.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_PE_Faktor_Grundpreis
        '
        Me.Text_PE_Faktor_Grundpreis.DecimalPlaces = 2
        Me.Text_PE_Faktor_Grundpreis.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_PE_Faktor_Grundpreis.Location = New System.Drawing.Point(240, 319)
        Me.Text_PE_Faktor_Grundpreis.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_PE_Faktor_Grundpreis.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.Text_PE_Faktor_Grundpreis.Name = "Text_PE_Faktor_Grundpreis"
        Me.Text_PE_Faktor_Grundpreis.Size = New System.Drawing.Size(88, 20)
        Me.Text_PE_Faktor_Grundpreis.TabIndex = 9
        Me.Text_PE_Faktor_Grundpreis.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_PE_Faktor_Grundpreis.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label_PE_Faktor_Grundpreis
        '
        Me.Label_PE_Faktor_Grundpreis.BackColor = System.Drawing.Color.Transparent
        Me.Label_PE_Faktor_Grundpreis.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PE_Faktor_Grundpreis.Location = New System.Drawing.Point(23, 320)
        Me.Label_PE_Faktor_Grundpreis.Name = "Label_PE_Faktor_Grundpreis"
        Me.Label_PE_Faktor_Grundpreis.Size = New System.Drawing.Size(137, 16)
        Me.Label_PE_Faktor_Grundpreis.TabIndex = 124
        Me.Label_PE_Faktor_Grundpreis.Text = "Grundpreis"
        Me.Label_PE_Faktor_Grundpreis.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(166, 269)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 16)
        Me.Label1.TabIndex = 122
        Me.Label1.Text = "[g/kWh]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(166, 243)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 16)
        Me.Label2.TabIndex = 121
        Me.Label2.Text = "[g/kWh]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(166, 217)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 16)
        Me.Label3.TabIndex = 120
        Me.Label3.Text = "[g/kWh]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(166, 191)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 16)
        Me.Label4.TabIndex = 119
        Me.Label4.Text = "[g/kWh]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Emissionsfaktoren
        '
        Me.Label_Emissionsfaktoren.BackColor = System.Drawing.Color.Transparent
        Me.Label_Emissionsfaktoren.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Emissionsfaktoren.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Emissionsfaktoren.Location = New System.Drawing.Point(23, 165)
        Me.Label_Emissionsfaktoren.Name = "Label_Emissionsfaktoren"
        Me.Label_Emissionsfaktoren.Size = New System.Drawing.Size(211, 16)
        Me.Label_Emissionsfaktoren.TabIndex = 118
        Me.Label_Emissionsfaktoren.Text = "Emissionsfaktoren"
        Me.Label_Emissionsfaktoren.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_PE_Faktor_CO
        '
        Me.Text_PE_Faktor_CO.DecimalPlaces = 4
        Me.Text_PE_Faktor_CO.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_PE_Faktor_CO.Location = New System.Drawing.Point(240, 268)
        Me.Text_PE_Faktor_CO.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_PE_Faktor_CO.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.Text_PE_Faktor_CO.Name = "Text_PE_Faktor_CO"
        Me.Text_PE_Faktor_CO.Size = New System.Drawing.Size(88, 20)
        Me.Text_PE_Faktor_CO.TabIndex = 8
        Me.Text_PE_Faktor_CO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_PE_Faktor_CO.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label_PE_Faktor_CO
        '
        Me.Label_PE_Faktor_CO.BackColor = System.Drawing.Color.Transparent
        Me.Label_PE_Faktor_CO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PE_Faktor_CO.Location = New System.Drawing.Point(23, 269)
        Me.Label_PE_Faktor_CO.Name = "Label_PE_Faktor_CO"
        Me.Label_PE_Faktor_CO.Size = New System.Drawing.Size(137, 16)
        Me.Label_PE_Faktor_CO.TabIndex = 116
        Me.Label_PE_Faktor_CO.Text = "CO"
        Me.Label_PE_Faktor_CO.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_PE_Faktor_NO2
        '
        Me.Text_PE_Faktor_NO2.DecimalPlaces = 4
        Me.Text_PE_Faktor_NO2.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_PE_Faktor_NO2.Location = New System.Drawing.Point(240, 242)
        Me.Text_PE_Faktor_NO2.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_PE_Faktor_NO2.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.Text_PE_Faktor_NO2.Name = "Text_PE_Faktor_NO2"
        Me.Text_PE_Faktor_NO2.Size = New System.Drawing.Size(88, 20)
        Me.Text_PE_Faktor_NO2.TabIndex = 7
        Me.Text_PE_Faktor_NO2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_PE_Faktor_NO2.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label_PE_Faktor_NO2
        '
        Me.Label_PE_Faktor_NO2.BackColor = System.Drawing.Color.Transparent
        Me.Label_PE_Faktor_NO2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PE_Faktor_NO2.Location = New System.Drawing.Point(23, 243)
        Me.Label_PE_Faktor_NO2.Name = "Label_PE_Faktor_NO2"
        Me.Label_PE_Faktor_NO2.Size = New System.Drawing.Size(137, 16)
        Me.Label_PE_Faktor_NO2.TabIndex = 114
        Me.Label_PE_Faktor_NO2.Text = "NOx"
        Me.Label_PE_Faktor_NO2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_PE_Faktor_SO2
        '
        Me.Text_PE_Faktor_SO2.DecimalPlaces = 4
        Me.Text_PE_Faktor_SO2.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_PE_Faktor_SO2.Location = New System.Drawing.Point(240, 216)
        Me.Text_PE_Faktor_SO2.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_PE_Faktor_SO2.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.Text_PE_Faktor_SO2.Name = "Text_PE_Faktor_SO2"
        Me.Text_PE_Faktor_SO2.Size = New System.Drawing.Size(88, 20)
        Me.Text_PE_Faktor_SO2.TabIndex = 6
        Me.Text_PE_Faktor_SO2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_PE_Faktor_SO2.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label_PE_Faktor_SO2
        '
        Me.Label_PE_Faktor_SO2.BackColor = System.Drawing.Color.Transparent
        Me.Label_PE_Faktor_SO2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PE_Faktor_SO2.Location = New System.Drawing.Point(23, 217)
        Me.Label_PE_Faktor_SO2.Name = "Label_PE_Faktor_SO2"
        Me.Label_PE_Faktor_SO2.Size = New System.Drawing.Size(137, 16)
        Me.Label_PE_Faktor_SO2.TabIndex = 112
        Me.Label_PE_Faktor_SO2.Text = "SO2"
        Me.Label_PE_Faktor_SO2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_PE_Faktor_CO2
        '
        Me.Text_PE_Faktor_CO2.DecimalPlaces = 1
        Me.Text_PE_Faktor_CO2.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_PE_Faktor_CO2.Location = New System.Drawing.Point(240, 190)
        Me.Text_PE_Faktor_CO2.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_PE_Faktor_CO2.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.Text_PE_Faktor_CO2.Name = "Text_PE_Faktor_CO2"
        Me.Text_PE_Faktor_CO2.Size = New System.Drawing.Size(88, 20)
        Me.Text_PE_Faktor_CO2.TabIndex = 5
        Me.Text_PE_Faktor_CO2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_PE_Faktor_CO2.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label_PE_Faktor_CO2
        '
        Me.Label_PE_Faktor_CO2.BackColor = System.Drawing.Color.Transparent
        Me.Label_PE_Faktor_CO2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PE_Faktor_CO2.Location = New System.Drawing.Point(23, 191)
        Me.Label_PE_Faktor_CO2.Name = "Label_PE_Faktor_CO2"
        Me.Label_PE_Faktor_CO2.Size = New System.Drawing.Size(137, 16)
        Me.Label_PE_Faktor_CO2.TabIndex = 110
        Me.Label_PE_Faktor_CO2.Text = "CO2"
        Me.Label_PE_Faktor_CO2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_PE_Faktor_fHS_HI
        '
        Me.Text_PE_Faktor_fHS_HI.DecimalPlaces = 2
        Me.Text_PE_Faktor_fHS_HI.Enabled = False
        Me.Text_PE_Faktor_fHS_HI.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_PE_Faktor_fHS_HI.Location = New System.Drawing.Point(240, 138)
        Me.Text_PE_Faktor_fHS_HI.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.Text_PE_Faktor_fHS_HI.Name = "Text_PE_Faktor_fHS_HI"
        Me.Text_PE_Faktor_fHS_HI.Size = New System.Drawing.Size(88, 20)
        Me.Text_PE_Faktor_fHS_HI.TabIndex = 4
        Me.Text_PE_Faktor_fHS_HI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_PE_Faktor_fHS_HI.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label_PE_Faktor_fHS_HI
        '
        Me.Label_PE_Faktor_fHS_HI.BackColor = System.Drawing.Color.Transparent
        Me.Label_PE_Faktor_fHS_HI.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PE_Faktor_fHS_HI.Location = New System.Drawing.Point(23, 139)
        Me.Label_PE_Faktor_fHS_HI.Name = "Label_PE_Faktor_fHS_HI"
        Me.Label_PE_Faktor_fHS_HI.Size = New System.Drawing.Size(211, 16)
        Me.Label_PE_Faktor_fHS_HI.TabIndex = 108
        Me.Label_PE_Faktor_fHS_HI.Text = "Brennwert/Heizwert"
        Me.Label_PE_Faktor_fHS_HI.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_PE_Faktor_Erneuerbarer_Anteil
        '
        Me.Text_PE_Faktor_Erneuerbarer_Anteil.DecimalPlaces = 2
        Me.Text_PE_Faktor_Erneuerbarer_Anteil.Enabled = False
        Me.Text_PE_Faktor_Erneuerbarer_Anteil.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_PE_Faktor_Erneuerbarer_Anteil.Location = New System.Drawing.Point(240, 87)
        Me.Text_PE_Faktor_Erneuerbarer_Anteil.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_PE_Faktor_Erneuerbarer_Anteil.Name = "Text_PE_Faktor_Erneuerbarer_Anteil"
        Me.Text_PE_Faktor_Erneuerbarer_Anteil.Size = New System.Drawing.Size(88, 20)
        Me.Text_PE_Faktor_Erneuerbarer_Anteil.TabIndex = 2
        Me.Text_PE_Faktor_Erneuerbarer_Anteil.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_PE_Faktor_Erneuerbarer_Anteil.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label_PE_Faktor_Erneuerbarer_Anteil
        '
        Me.Label_PE_Faktor_Erneuerbarer_Anteil.BackColor = System.Drawing.Color.Transparent
        Me.Label_PE_Faktor_Erneuerbarer_Anteil.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PE_Faktor_Erneuerbarer_Anteil.Location = New System.Drawing.Point(23, 88)
        Me.Label_PE_Faktor_Erneuerbarer_Anteil.Name = "Label_PE_Faktor_Erneuerbarer_Anteil"
        Me.Label_PE_Faktor_Erneuerbarer_Anteil.Size = New System.Drawing.Size(211, 16)
        Me.Label_PE_Faktor_Erneuerbarer_Anteil.TabIndex = 106
        Me.Label_PE_Faktor_Erneuerbarer_Anteil.Text = "Faktor - Nicht erneuerbarer Anteil"
        Me.Label_PE_Faktor_Erneuerbarer_Anteil.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_PE_Faktor_Name
        '
        Me.Text_PE_Faktor_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_PE_Faktor_Name.Enabled = False
        Me.Text_PE_Faktor_Name.Location = New System.Drawing.Point(240, 34)
        Me.Text_PE_Faktor_Name.Name = "Text_PE_Faktor_Name"
        Me.Text_PE_Faktor_Name.Size = New System.Drawing.Size(262, 20)
        Me.Text_PE_Faktor_Name.TabIndex = 0
        '
        'Text_PE_Faktor_Insgesamt
        '
        Me.Text_PE_Faktor_Insgesamt.DecimalPlaces = 2
        Me.Text_PE_Faktor_Insgesamt.Enabled = False
        Me.Text_PE_Faktor_Insgesamt.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_PE_Faktor_Insgesamt.Location = New System.Drawing.Point(240, 112)
        Me.Text_PE_Faktor_Insgesamt.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_PE_Faktor_Insgesamt.Name = "Text_PE_Faktor_Insgesamt"
        Me.Text_PE_Faktor_Insgesamt.Size = New System.Drawing.Size(88, 20)
        Me.Text_PE_Faktor_Insgesamt.TabIndex = 3
        Me.Text_PE_Faktor_Insgesamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_PE_Faktor_Insgesamt.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label_PE_Faktor_Insgesamt
        '
        Me.Label_PE_Faktor_Insgesamt.BackColor = System.Drawing.Color.Transparent
        Me.Label_PE_Faktor_Insgesamt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PE_Faktor_Insgesamt.Location = New System.Drawing.Point(23, 113)
        Me.Label_PE_Faktor_Insgesamt.Name = "Label_PE_Faktor_Insgesamt"
        Me.Label_PE_Faktor_Insgesamt.Size = New System.Drawing.Size(211, 16)
        Me.Label_PE_Faktor_Insgesamt.TabIndex = 103
        Me.Label_PE_Faktor_Insgesamt.Text = "Faktor - Gesamt"
        Me.Label_PE_Faktor_Insgesamt.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_PE_Faktor_Name
        '
        Me.Label_PE_Faktor_Name.BackColor = System.Drawing.Color.Transparent
        Me.Label_PE_Faktor_Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PE_Faktor_Name.Location = New System.Drawing.Point(23, 35)
        Me.Label_PE_Faktor_Name.Name = "Label_PE_Faktor_Name"
        Me.Label_PE_Faktor_Name.Size = New System.Drawing.Size(211, 16)
        Me.Label_PE_Faktor_Name.TabIndex = 101
        Me.Label_PE_Faktor_Name.Text = "Name"
        Me.Label_PE_Faktor_Name.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(740, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 3
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Abbrechen.Location = New System.Drawing.Point(624, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 2
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'Button_Standard
        '
        Me.Button_Standard.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Standard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Standard.Location = New System.Drawing.Point(368, 12)
        Me.Button_Standard.Name = "Button_Standard"
        Me.Button_Standard.Size = New System.Drawing.Size(134, 31)
        Me.Button_Standard.TabIndex = 4
        Me.Button_Standard.Text = "Als Standard sichern"
        Me.Button_Standard.UseVisualStyleBackColor = True
        Me.Button_Standard.Visible = False
        '
        'Button_DIN
        '
        Me.Button_DIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_DIN.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_DIN.Location = New System.Drawing.Point(508, 12)
        Me.Button_DIN.Name = "Button_DIN"
        Me.Button_DIN.Size = New System.Drawing.Size(110, 31)
        Me.Button_DIN.TabIndex = 5
        Me.Button_DIN.Text = "DIN Werte"
        Me.Button_DIN.UseVisualStyleBackColor = True
        '
        'Check_PE_Faktor_eigene_Werte
        '
        Me.Check_PE_Faktor_eigene_Werte.AutoSize = True
        Me.Check_PE_Faktor_eigene_Werte.BackColor = System.Drawing.Color.Transparent
        Me.Check_PE_Faktor_eigene_Werte.Enabled = False
        Me.Check_PE_Faktor_eigene_Werte.Location = New System.Drawing.Point(337, 103)
        Me.Check_PE_Faktor_eigene_Werte.Name = "Check_PE_Faktor_eigene_Werte"
        Me.Check_PE_Faktor_eigene_Werte.Size = New System.Drawing.Size(90, 17)
        Me.Check_PE_Faktor_eigene_Werte.TabIndex = 162
        Me.Check_PE_Faktor_eigene_Werte.Text = "eigene Werte"
        Me.Check_PE_Faktor_eigene_Werte.UseVisualStyleBackColor = False
        '
        'Form_Allgemeines_Energiefaktoren
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(862, 463)
        Me.Controls.Add(Me.Button_DIN)
        Me.Controls.Add(Me.Button_Standard)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.Group_Primaerenergiefaktoren_Detail)
        Me.Controls.Add(Me.Group_Primaerenergiefaktoren_Uebersicht)
        Me.Name = "Form_Allgemeines_Energiefaktoren"
        Me.Text = "Form_Allgemeines_Energiefaktoren"
        CType(Me.Group_Primaerenergiefaktoren_Uebersicht, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Primaerenergiefaktoren_Uebersicht.ResumeLayout(False)
        CType(Me.Group_Primaerenergiefaktoren_Detail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Primaerenergiefaktoren_Detail.ResumeLayout(False)
        Me.Group_Primaerenergiefaktoren_Detail.PerformLayout()
        CType(Me.Text_PE_Faktor_Heizwert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_PE_Faktor_Verbrauchskosten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_PE_Faktor_Grundpreis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_PE_Faktor_CO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_PE_Faktor_NO2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_PE_Faktor_SO2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_PE_Faktor_CO2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_PE_Faktor_fHS_HI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_PE_Faktor_Erneuerbarer_Anteil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_PE_Faktor_Insgesamt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Group_Primaerenergiefaktoren_Uebersicht As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ListView_PE_Faktor As System.Windows.Forms.ListView
    Friend WithEvents Group_Primaerenergiefaktoren_Detail As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Text_PE_Faktor_Insgesamt As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_PE_Faktor_Insgesamt As System.Windows.Forms.Label
    Friend WithEvents Label_PE_Faktor_Name As System.Windows.Forms.Label
    Friend WithEvents Text_PE_Faktor_CO As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_PE_Faktor_CO As System.Windows.Forms.Label
    Friend WithEvents Text_PE_Faktor_NO2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_PE_Faktor_NO2 As System.Windows.Forms.Label
    Friend WithEvents Text_PE_Faktor_SO2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_PE_Faktor_SO2 As System.Windows.Forms.Label
    Friend WithEvents Text_PE_Faktor_CO2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_PE_Faktor_CO2 As System.Windows.Forms.Label
    Friend WithEvents Text_PE_Faktor_fHS_HI As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_PE_Faktor_fHS_HI As System.Windows.Forms.Label
    Friend WithEvents Text_PE_Faktor_Erneuerbarer_Anteil As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_PE_Faktor_Erneuerbarer_Anteil As System.Windows.Forms.Label
    Friend WithEvents Text_PE_Faktor_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label_Emissionsfaktoren As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label_Energiekosten As System.Windows.Forms.Label
    Friend WithEvents Text_PE_Faktor_Grundpreis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_PE_Faktor_Grundpreis As System.Windows.Forms.Label
    Friend WithEvents Label_PE_Faktor_Heizwert_Einheit As System.Windows.Forms.Label
    Friend WithEvents Text_PE_Faktor_Heizwert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_PE_Faktor_Heizwert As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Text_PE_Faktor_Verbrauchskosten As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_PE_Faktor_Verbrauchskosten As System.Windows.Forms.Label
    Friend WithEvents Button_Standard As System.Windows.Forms.Button
    Friend WithEvents Button_DIN As System.Windows.Forms.Button
    Friend WithEvents Text_PE_Faktor_Name_Kurz As System.Windows.Forms.TextBox
    Friend WithEvents Label_PE_Faktor_Kurzname As System.Windows.Forms.Label
    Friend WithEvents Button_GEG As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button_Gemis As System.Windows.Forms.Button
    Friend WithEvents Check_PE_Faktor_eigene_Werte As System.Windows.Forms.CheckBox
End Class
