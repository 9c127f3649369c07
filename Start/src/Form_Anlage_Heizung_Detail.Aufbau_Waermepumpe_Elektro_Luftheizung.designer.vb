Partial Class Form_Anlage_Heizung_Detail
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Me.Einheit_WP_Abschalttemperatur.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_WP_Abschalttemperatur.Location = New System.Drawing.Point(203, 87)
        Me.Einheit_WP_Abschalttemperatur.Name = "Einheit_WP_Abschalttemperatur"
        Me.Einheit_WP_Abschalttemperatur.Size = New System.Drawing.Size(36, 16)
        Me.Einheit_WP_Abschalttemperatur.TabIndex = 203
        Me.Einheit_WP_Abschalttemperatur.Text = "[C°]"
        Me.Einheit_WP_Abschalttemperatur.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Einheit_WP_Bivalenztemperatur
        '
        Me.Einheit_WP_Bivalenztemperatur.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_WP_Bivalenztemperatur.Location = New System.Drawing.Point(203, 61)
        Me.Einheit_WP_Bivalenztemperatur.Name = "Einheit_WP_Bivalenztemperatur"
        Me.Einheit_WP_Bivalenztemperatur.Size = New System.Drawing.Size(36, 16)
        Me.Einheit_WP_Bivalenztemperatur.TabIndex = 202
        Me.Einheit_WP_Bivalenztemperatur.Text = "[C°]"
        Me.Einheit_WP_Bivalenztemperatur.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_WP_Abschalttemperatur
        '
        Me.Text_WP_Abschalttemperatur.BackColor = System.Drawing.SystemColors.Window
        Me.Text_WP_Abschalttemperatur.Location = New System.Drawing.Point(239, 87)
        Me.Text_WP_Abschalttemperatur.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_WP_Abschalttemperatur.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.Text_WP_Abschalttemperatur.Name = "Text_WP_Abschalttemperatur"
        Me.Text_WP_Abschalttemperatur.Size = New System.Drawing.Size(88, 20)
        Me.Text_WP_Abschalttemperatur.TabIndex = 2
        Me.Text_WP_Abschalttemperatur.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_WP_Abschalttemperatur.Value = New Decimal(New Integer() {2, 0, 0, -2147483648})
        '
        'Label_WP_Abschalttemperatur
        '
        Me.Label_WP_Abschalttemperatur.BackColor = System.Drawing.Color.Transparent
        Me.Label_WP_Abschalttemperatur.Location = New System.Drawing.Point(23, 87)
        Me.Label_WP_Abschalttemperatur.Name = "Label_WP_Abschalttemperatur"
        Me.Label_WP_Abschalttemperatur.Size = New System.Drawing.Size(216, 16)
        Me.Label_WP_Abschalttemperatur.TabIndex = 201
        Me.Label_WP_Abschalttemperatur.Text = "Abschalttemperatur"
        Me.Label_WP_Abschalttemperatur.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_WP_Bivalenztemperatur
        '
        Me.Text_WP_Bivalenztemperatur.BackColor = System.Drawing.SystemColors.Window
        Me.Text_WP_Bivalenztemperatur.Location = New System.Drawing.Point(239, 61)
        Me.Text_WP_Bivalenztemperatur.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_WP_Bivalenztemperatur.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.Text_WP_Bivalenztemperatur.Name = "Text_WP_Bivalenztemperatur"
        Me.Text_WP_Bivalenztemperatur.Size = New System.Drawing.Size(88, 20)
        Me.Text_WP_Bivalenztemperatur.TabIndex = 1
        Me.Text_WP_Bivalenztemperatur.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_WP_Bivalenztemperatur.Value = New Decimal(New Integer() {2, 0, 0, -2147483648})
        '
        'Label_WP_Bivalenztemperatur
        '
        Me.Label_WP_Bivalenztemperatur.BackColor = System.Drawing.Color.Transparent
        Me.Label_WP_Bivalenztemperatur.Location = New System.Drawing.Point(23, 61)
        Me.Label_WP_Bivalenztemperatur.Name = "Label_WP_Bivalenztemperatur"
        Me.Label_WP_Bivalenztemperatur.Size = New System.Drawing.Size(216, 16)
        Me.Label_WP_Bivalenztemperatur.TabIndex = 199
        Me.Label_WP_Bivalenztemperatur.Text = "Bivalenztemperatur"
        Me.Label_WP_Bivalenztemperatur.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_WP_Betriebsart
        '
        Me.Auswahl_WP_Betriebsart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_WP_Betriebsart.DropDownHeight = 250
        Me.Auswahl_WP_Betriebsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_WP_Betriebsart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_WP_Betriebsart.IntegralHeight = False
        Me.Auswahl_WP_Betriebsart.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_WP_Betriebsart.Name = "Auswahl_WP_Betriebsart"
        Me.Auswahl_WP_Betriebsart.Size = New System.Drawing.Size(374, 21)
        Me.Auswahl_WP_Betriebsart.TabIndex = 0
        '
        'Label_WP_Betriebsart
        '
        Me.Label_WP_Betriebsart.BackColor = System.Drawing.Color.Transparent
        Me.Label_WP_Betriebsart.Location = New System.Drawing.Point(23, 35)
        Me.Label_WP_Betriebsart.Name = "Label_WP_Betriebsart"
        Me.Label_WP_Betriebsart.Size = New System.Drawing.Size(216, 16)
        Me.Label_WP_Betriebsart.TabIndex = 197
        Me.Label_WP_Betriebsart.Text = "Betriebsart"
        Me.Label_WP_Betriebsart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Frame_Erzeuger_Waermepumpe
        '
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Auswahl_WP_Baujahr_Luft_Wasser)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Label_Erzeuger_WP_Berechnungsart)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Auswahl_Erzeuger_WP_Berechnungsart)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Auswahl_WP_Regelung)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Label_WP_Regelung)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Check_WP_Heizleistung)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Einheit_WP_Heizleistung)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Text_WP_Heizleistung)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Label_WP_Heizleistung)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Auswahl_Erzeuger_WP_Betriebsmodus)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Label_Erzeuger_WP_Betriebsmodus)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Auswahl_WP_Wassergehalt)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Label_WP_Eigenschaften_Flaechenheizung)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Label6)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Text_WP_EVU)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Label_WP_EVU)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Label_WP_Wassergehalt)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Auswahl_WP_Verlegeabstand)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Label_WP_Verlegeabstand)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Auswahl_WP_Eigenschaften_Flaechenheizung)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Auswahl_WP_Warmeverteilsystem)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Label_WP_Warmeverteilsystem)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Auswahl_WP_Baujahr)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Label_WP_Baujahr)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Auswahl_WP_Heizgrenztemperatur)
        Me.Frame_Erzeuger_Waermepumpe.Controls.Add(Me.Label_WP_Heizgrenztemperatur)
        Me.Frame_Erzeuger_Waermepumpe.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame_Erzeuger_Waermepumpe.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Erzeuger_Waermepumpe.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Erzeuger_Waermepumpe.Name = "Frame_Erzeuger_Waermepumpe"
        Me.Frame_Erzeuger_Waermepumpe.Size = New System.Drawing.Size(623, 355)
        Me.Frame_Erzeuger_Waermepumpe.TabIndex = 0
        Me.Frame_Erzeuger_Waermepumpe.Text = "Wärmepumpe"
        Me.Frame_Erzeuger_Waermepumpe.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Auswahl_WP_Baujahr_Luft_Wasser
        '
        Me.Auswahl_WP_Baujahr_Luft_Wasser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_WP_Baujahr_Luft_Wasser.DropDownHeight = 250
        Me.Auswahl_WP_Baujahr_Luft_Wasser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_WP_Baujahr_Luft_Wasser.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_WP_Baujahr_Luft_Wasser.IntegralHeight = False
        Me.Auswahl_WP_Baujahr_Luft_Wasser.Location = New System.Drawing.Point(239, 113)
        Me.Auswahl_WP_Baujahr_Luft_Wasser.Name = "Auswahl_WP_Baujahr_Luft_Wasser"
        Me.Auswahl_WP_Baujahr_Luft_Wasser.Size = New System.Drawing.Size(370, 21)
        Me.Auswahl_WP_Baujahr_Luft_Wasser.TabIndex = 230
        Me.Auswahl_WP_Baujahr_Luft_Wasser.Visible = False
        '
        'Label_Erzeuger_WP_Berechnungsart
        '
        Me.Label_Erzeuger_WP_Berechnungsart.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeuger_WP_Berechnungsart.Location = New System.Drawing.Point(331, 216)
        Me.Label_Erzeuger_WP_Berechnungsart.Name = "Label_Erzeuger_WP_Berechnungsart"
        Me.Label_Erzeuger_WP_Berechnungsart.Size = New System.Drawing.Size(101, 16)
        Me.Label_Erzeuger_WP_Berechnungsart.TabIndex = 229
        Me.Label_Erzeuger_WP_Berechnungsart.Text = "Berechnungsart"
        Me.Label_Erzeuger_WP_Berechnungsart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Erzeuger_WP_Berechnungsart.Visible = False
        '
        'Auswahl_Erzeuger_WP_Berechnungsart
        '
        Me.Auswahl_Erzeuger_WP_Berechnungsart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erzeuger_WP_Berechnungsart.DropDownHeight = 250
        Me.Auswahl_Erzeuger_WP_Berechnungsart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erzeuger_WP_Berechnungsart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erzeuger_WP_Berechnungsart.IntegralHeight = False
        Me.Auswahl_Erzeuger_WP_Berechnungsart.Location = New System.Drawing.Point(438, 216)
        Me.Auswahl_Erzeuger_WP_Berechnungsart.Name = "Auswahl_Erzeuger_WP_Berechnungsart"
        Me.Auswahl_Erzeuger_WP_Berechnungsart.Size = New System.Drawing.Size(171, 21)
        Me.Auswahl_Erzeuger_WP_Berechnungsart.TabIndex = 228
        Me.Auswahl_Erzeuger_WP_Berechnungsart.Visible = False
        '
        'Auswahl_WP_Regelung
        '
        Me.Auswahl_WP_Regelung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_WP_Regelung.DropDownHeight = 250
        Me.Auswahl_WP_Regelung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_WP_Regelung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_WP_Regelung.IntegralHeight = False
        Me.Auswahl_WP_Regelung.Location = New System.Drawing.Point(239, 87)
        Me.Auswahl_WP_Regelung.Name = "Auswahl_WP_Regelung"
        Me.Auswahl_WP_Regelung.Size = New System.Drawing.Size(370, 21)
        Me.Auswahl_WP_Regelung.TabIndex = 226
        '
        'Label_WP_Regelung
        '
        Me.Label_WP_Regelung.BackColor = System.Drawing.Color.Transparent
        Me.Label_WP_Regelung.Location = New System.Drawing.Point(23, 88)
        Me.Label_WP_Regelung.Name = "Label_WP_Regelung"
        Me.Label_WP_Regelung.Size = New System.Drawing.Size(216, 16)
        Me.Label_WP_Regelung.TabIndex = 227
        Me.Label_WP_Regelung.Text = "Regelung"
        Me.Label_WP_Regelung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_WP_Heizleistung
        '
        Me.Check_WP_Heizleistung.AutoSize = True
        Me.Check_WP_Heizleistung.BackColor = System.Drawing.Color.Transparent
        Me.Check_WP_Heizleistung.Location = New System.Drawing.Point(333, 245)
        Me.Check_WP_Heizleistung.Name = "Check_WP_Heizleistung"
        Me.Check_WP_Heizleistung.Size = New System.Drawing.Size(15, 14)
        Me.Check_WP_Heizleistung.TabIndex = 8
        Me.Check_WP_Heizleistung.UseVisualStyleBackColor = False
        '
        'Einheit_WP_Heizleistung
        '
        Me.Einheit_WP_Heizleistung.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_WP_Heizleistung.Enabled = False
        Me.Einheit_WP_Heizleistung.Location = New System.Drawing.Point(203, 241)
        Me.Einheit_WP_Heizleistung.Name = "Einheit_WP_Heizleistung"
        Me.Einheit_WP_Heizleistung.Size = New System.Drawing.Size(36, 16)
        Me.Einheit_WP_Heizleistung.TabIndex = 224
        Me.Einheit_WP_Heizleistung.Text = "[kW]"
        Me.Einheit_WP_Heizleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_WP_Heizleistung
        '
        Me.Text_WP_Heizleistung.BackColor = System.Drawing.SystemColors.Window
        Me.Text_WP_Heizleistung.DecimalPlaces = 2
        Me.Text_WP_Heizleistung.Enabled = False
        Me.Text_WP_Heizleistung.Location = New System.Drawing.Point(239, 241)
        Me.Text_WP_Heizleistung.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.Text_WP_Heizleistung.Name = "Text_WP_Heizleistung"
        Me.Text_WP_Heizleistung.Size = New System.Drawing.Size(88, 20)
        Me.Text_WP_Heizleistung.TabIndex = 7
        Me.Text_WP_Heizleistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_WP_Heizleistung.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label_WP_Heizleistung
        '
        Me.Label_WP_Heizleistung.BackColor = System.Drawing.Color.Transparent
        Me.Label_WP_Heizleistung.Enabled = False
        Me.Label_WP_Heizleistung.Location = New System.Drawing.Point(23, 241)
        Me.Label_WP_Heizleistung.Name = "Label_WP_Heizleistung"
        Me.Label_WP_Heizleistung.Size = New System.Drawing.Size(216, 16)
        Me.Label_WP_Heizleistung.TabIndex = 223
        Me.Label_WP_Heizleistung.Text = "Heizleistung (Herstellerwert)"
        Me.Label_WP_Heizleistung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Erzeuger_WP_Betriebsmodus
        '
        Me.Auswahl_Erzeuger_WP_Betriebsmodus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erzeuger_WP_Betriebsmodus.DropDownHeight = 250
        Me.Auswahl_Erzeuger_WP_Betriebsmodus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erzeuger_WP_Betriebsmodus.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erzeuger_WP_Betriebsmodus.IntegralHeight = False
        Me.Auswahl_Erzeuger_WP_Betriebsmodus.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Erzeuger_WP_Betriebsmodus.Name = "Auswahl_Erzeuger_WP_Betriebsmodus"
        Me.Auswahl_Erzeuger_WP_Betriebsmodus.Size = New System.Drawing.Size(370, 21)
        Me.Auswahl_Erzeuger_WP_Betriebsmodus.TabIndex = 0
        '
        'Label_Erzeuger_WP_Betriebsmodus
        '
        Me.Label_Erzeuger_WP_Betriebsmodus.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeuger_WP_Betriebsmodus.Location = New System.Drawing.Point(23, 35)
        Me.Label_Erzeuger_WP_Betriebsmodus.Name = "Label_Erzeuger_WP_Betriebsmodus"
        Me.Label_Erzeuger_WP_Betriebsmodus.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erzeuger_WP_Betriebsmodus.TabIndex = 218
        Me.Label_Erzeuger_WP_Betriebsmodus.Text = "Betriebsmodus"
        Me.Label_Erzeuger_WP_Betriebsmodus.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_WP_Wassergehalt
        '
        Me.Auswahl_WP_Wassergehalt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_WP_Wassergehalt.DropDownHeight = 250
        Me.Auswahl_WP_Wassergehalt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_WP_Wassergehalt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_WP_Wassergehalt.IntegralHeight = False
        Me.Auswahl_WP_Wassergehalt.Location = New System.Drawing.Point(239, 165)
        Me.Auswahl_WP_Wassergehalt.Name = "Auswahl_WP_Wassergehalt"
        Me.Auswahl_WP_Wassergehalt.Size = New System.Drawing.Size(370, 21)
        Me.Auswahl_WP_Wassergehalt.TabIndex = 4
        '
        'Label_WP_Eigenschaften_Flaechenheizung
        '
        Me.Label_WP_Eigenschaften_Flaechenheizung.BackColor = System.Drawing.Color.Transparent
        Me.Label_WP_Eigenschaften_Flaechenheizung.Location = New System.Drawing.Point(23, 165)
        Me.Label_WP_Eigenschaften_Flaechenheizung.Name = "Label_WP_Eigenschaften_Flaechenheizung"
        Me.Label_WP_Eigenschaften_Flaechenheizung.Size = New System.Drawing.Size(210, 16)
        Me.Label_WP_Eigenschaften_Flaechenheizung.TabIndex = 201
        Me.Label_WP_Eigenschaften_Flaechenheizung.Text = "Eigenschaften Flächenheizung"
        Me.Label_WP_Eigenschaften_Flaechenheizung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(203, 217)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 16)
        Me.Label6.TabIndex = 221
        Me.Label6.Text = "[h]"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_WP_EVU
        '
        Me.Text_WP_EVU.BackColor = System.Drawing.SystemColors.Window
        Me.Text_WP_EVU.Location = New System.Drawing.Point(239, 217)
        Me.Text_WP_EVU.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.Text_WP_EVU.Name = "Text_WP_EVU"
        Me.Text_WP_EVU.Size = New System.Drawing.Size(88, 20)
        Me.Text_WP_EVU.TabIndex = 6
        Me.Text_WP_EVU.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_WP_EVU.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label_WP_EVU
        '
        Me.Label_WP_EVU.BackColor = System.Drawing.Color.Transparent
        Me.Label_WP_EVU.Location = New System.Drawing.Point(23, 217)
        Me.Label_WP_EVU.Name = "Label_WP_EVU"
        Me.Label_WP_EVU.Size = New System.Drawing.Size(216, 16)
        Me.Label_WP_EVU.TabIndex = 220
        Me.Label_WP_EVU.Text = "EVU Abschaltzeit"
        Me.Label_WP_EVU.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_WP_Wassergehalt
        '
        Me.Label_WP_Wassergehalt.BackColor = System.Drawing.Color.Transparent
        Me.Label_WP_Wassergehalt.Location = New System.Drawing.Point(23, 165)
        Me.Label_WP_Wassergehalt.Name = "Label_WP_Wassergehalt"
        Me.Label_WP_Wassergehalt.Size = New System.Drawing.Size(154, 16)
        Me.Label_WP_Wassergehalt.TabIndex = 205
        Me.Label_WP_Wassergehalt.Text = "Äquivalenter Wassergehalt"
        Me.Label_WP_Wassergehalt.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_WP_Verlegeabstand
        '
        Me.Auswahl_WP_Verlegeabstand.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_WP_Verlegeabstand.DropDownHeight = 250
        Me.Auswahl_WP_Verlegeabstand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_WP_Verlegeabstand.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_WP_Verlegeabstand.IntegralHeight = False
        Me.Auswahl_WP_Verlegeabstand.Location = New System.Drawing.Point(239, 191)
        Me.Auswahl_WP_Verlegeabstand.Name = "Auswahl_WP_Verlegeabstand"
        Me.Auswahl_WP_Verlegeabstand.Size = New System.Drawing.Size(370, 21)
        Me.Auswahl_WP_Verlegeabstand.TabIndex = 5
        '
        'Label_WP_Verlegeabstand
        '
        Me.Label_WP_Verlegeabstand.BackColor = System.Drawing.Color.Transparent
        Me.Label_WP_Verlegeabstand.Location = New System.Drawing.Point(23, 192)
        Me.Label_WP_Verlegeabstand.Name = "Label_WP_Verlegeabstand"
        Me.Label_WP_Verlegeabstand.Size = New System.Drawing.Size(216, 16)
        Me.Label_WP_Verlegeabstand.TabIndex = 203
        Me.Label_WP_Verlegeabstand.Text = "Verlegeabstand"
        Me.Label_WP_Verlegeabstand.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_WP_Eigenschaften_Flaechenheizung
        '
        Me.Auswahl_WP_Eigenschaften_Flaechenheizung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_WP_Eigenschaften_Flaechenheizung.DropDownHeight = 250
        Me.Auswahl_WP_Eigenschaften_Flaechenheizung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_WP_Eigenschaften_Flaechenheizung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_WP_Eigenschaften_Flaechenheizung.IntegralHeight = False
        Me.Auswahl_WP_Eigenschaften_Flaechenheizung.Location = New System.Drawing.Point(239, 165)
        Me.Auswahl_WP_Eigenschaften_Flaechenheizung.Name = "Auswahl_WP_Eigenschaften_Flaechenheizung"
        Me.Auswahl_WP_Eigenschaften_Flaechenheizung.Size = New System.Drawing.Size(370, 21)
        Me.Auswahl_WP_Eigenschaften_Flaechenheizung.TabIndex = 6
        '
        'Auswahl_WP_Warmeverteilsystem
        '
        Me.Auswahl_WP_Warmeverteilsystem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_WP_Warmeverteilsystem.DropDownHeight = 250
        Me.Auswahl_WP_Warmeverteilsystem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_WP_Warmeverteilsystem.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_WP_Warmeverteilsystem.IntegralHeight = False
        Me.Auswahl_WP_Warmeverteilsystem.Location = New System.Drawing.Point(239, 139)
        Me.Auswahl_WP_Warmeverteilsystem.Name = "Auswahl_WP_Warmeverteilsystem"
        Me.Auswahl_WP_Warmeverteilsystem.Size = New System.Drawing.Size(370, 21)
        Me.Auswahl_WP_Warmeverteilsystem.TabIndex = 3
        '
        'Label_WP_Warmeverteilsystem
        '
        Me.Label_WP_Warmeverteilsystem.BackColor = System.Drawing.Color.Transparent
        Me.Label_WP_Warmeverteilsystem.Location = New System.Drawing.Point(23, 140)
        Me.Label_WP_Warmeverteilsystem.Name = "Label_WP_Warmeverteilsystem"
        Me.Label_WP_Warmeverteilsystem.Size = New System.Drawing.Size(216, 16)
        Me.Label_WP_Warmeverteilsystem.TabIndex = 199
        Me.Label_WP_Warmeverteilsystem.Text = "Wärmeverteilsystem"
        Me.Label_WP_Warmeverteilsystem.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_WP_Baujahr
        '
        Me.Auswahl_WP_Baujahr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_WP_Baujahr.DropDownHeight = 250
        Me.Auswahl_WP_Baujahr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_WP_Baujahr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_WP_Baujahr.IntegralHeight = False
        Me.Auswahl_WP_Baujahr.Location = New System.Drawing.Point(239, 113)
        Me.Auswahl_WP_Baujahr.Name = "Auswahl_WP_Baujahr"
        Me.Auswahl_WP_Baujahr.Size = New System.Drawing.Size(370, 21)
        Me.Auswahl_WP_Baujahr.TabIndex = 2
        Me.Auswahl_WP_Baujahr.Visible = False
        '
        'Label_WP_Baujahr
        '
        Me.Label_WP_Baujahr.BackColor = System.Drawing.Color.Transparent
        Me.Label_WP_Baujahr.Location = New System.Drawing.Point(23, 115)
        Me.Label_WP_Baujahr.Name = "Label_WP_Baujahr"
        Me.Label_WP_Baujahr.Size = New System.Drawing.Size(216, 16)
        Me.Label_WP_Baujahr.TabIndex = 193
        Me.Label_WP_Baujahr.Text = "Baujahr"
        Me.Label_WP_Baujahr.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_WP_Heizgrenztemperatur
        '
        Me.Auswahl_WP_Heizgrenztemperatur.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_WP_Heizgrenztemperatur.DropDownHeight = 250
        Me.Auswahl_WP_Heizgrenztemperatur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_WP_Heizgrenztemperatur.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_WP_Heizgrenztemperatur.IntegralHeight = False
        Me.Auswahl_WP_Heizgrenztemperatur.Location = New System.Drawing.Point(239, 61)
        Me.Auswahl_WP_Heizgrenztemperatur.Name = "Auswahl_WP_Heizgrenztemperatur"
        Me.Auswahl_WP_Heizgrenztemperatur.Size = New System.Drawing.Size(370, 21)
        Me.Auswahl_WP_Heizgrenztemperatur.TabIndex = 1
        '
        'Label_WP_Heizgrenztemperatur
        '
        Me.Label_WP_Heizgrenztemperatur.BackColor = System.Drawing.Color.Transparent
        Me.Label_WP_Heizgrenztemperatur.Location = New System.Drawing.Point(23, 62)
        Me.Label_WP_Heizgrenztemperatur.Name = "Label_WP_Heizgrenztemperatur"
        Me.Label_WP_Heizgrenztemperatur.Size = New System.Drawing.Size(216, 16)
        Me.Label_WP_Heizgrenztemperatur.TabIndex = 184
        Me.Label_WP_Heizgrenztemperatur.Text = "Heizgrenztemperatur"
        Me.Label_WP_Heizgrenztemperatur.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Allgemeines)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(647, 519)
        '
        'Frame_Allgemeines
        '
        Me.Frame_Allgemeines.Controls.Add(Me.Check_Uebergabe_vorhanden)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Uebergabe_vorhanden)
        Me.Frame_Allgemeines.Controls.Add(Me.Check_Verteilung_vorhanden)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Verteilung_vorhanden)
        Me.Frame_Allgemeines.Controls.Add(Me.Check_Solaranlage_vorhanden)
        Me.Frame_Allgemeines.Controls.Add(Me.Check_Speicher_vorhanden)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Solaranlage_vorhanden)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Speicher_vorhanden)
        Me.Frame_Allgemeines.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Allgemeines.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Allgemeines.Name = "Frame_Allgemeines"
        Me.Frame_Allgemeines.Size = New System.Drawing.Size(647, 519)
        Me.Frame_Allgemeines.TabIndex = 0
        Me.Frame_Allgemeines.Text = "Allgemeines"
        Me.Frame_Allgemeines.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Uebergabe_vorhanden
        '
        Me.Check_Uebergabe_vorhanden.AutoSize = True
        Me.Check_Uebergabe_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Uebergabe_vorhanden.Location = New System.Drawing.Point(239, 36)
        Me.Check_Uebergabe_vorhanden.Name = "Check_Uebergabe_vorhanden"
        Me.Check_Uebergabe_vorhanden.Size = New System.Drawing.Size(15, 14)
        Me.Check_Uebergabe_vorhanden.TabIndex = 0
        Me.Check_Uebergabe_vorhanden.UseVisualStyleBackColor = False
        '
        'Label_Uebergabe_vorhanden
        '
        Me.Label_Uebergabe_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Uebergabe_vorhanden.Location = New System.Drawing.Point(23, 35)
        Me.Label_Uebergabe_vorhanden.Name = "Label_Uebergabe_vorhanden"
        Me.Label_Uebergabe_vorhanden.Size = New System.Drawing.Size(216, 16)
        Me.Label_Uebergabe_vorhanden.TabIndex = 143
        Me.Label_Uebergabe_vorhanden.Text = "Übergabe vorhanden"
        Me.Label_Uebergabe_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Verteilung_vorhanden
        '
        Me.Check_Verteilung_vorhanden.AutoSize = True
        Me.Check_Verteilung_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Verteilung_vorhanden.Location = New System.Drawing.Point(239, 61)
        Me.Check_Verteilung_vorhanden.Name = "Check_Verteilung_vorhanden"
        Me.Check_Verteilung_vorhanden.Size = New System.Drawing.Size(15, 14)
        Me.Check_Verteilung_vorhanden.TabIndex = 1
        Me.Check_Verteilung_vorhanden.UseVisualStyleBackColor = False
        '
        'Label_Verteilung_vorhanden
        '
        Me.Label_Verteilung_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verteilung_vorhanden.Location = New System.Drawing.Point(23, 60)
        Me.Label_Verteilung_vorhanden.Name = "Label_Verteilung_vorhanden"
        Me.Label_Verteilung_vorhanden.Size = New System.Drawing.Size(216, 16)
        Me.Label_Verteilung_vorhanden.TabIndex = 141
        Me.Label_Verteilung_vorhanden.Text = "Verteilung vorhanden"
        Me.Label_Verteilung_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Solaranlage_vorhanden
        '
        Me.Check_Solaranlage_vorhanden.AutoSize = True
        Me.Check_Solaranlage_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Solaranlage_vorhanden.Location = New System.Drawing.Point(239, 113)
        Me.Check_Solaranlage_vorhanden.Name = "Check_Solaranlage_vorhanden"
        Me.Check_Solaranlage_vorhanden.Size = New System.Drawing.Size(15, 14)
        Me.Check_Solaranlage_vorhanden.TabIndex = 3
        Me.Check_Solaranlage_vorhanden.UseVisualStyleBackColor = False
        '
        'Check_Speicher_vorhanden
        '
        Me.Check_Speicher_vorhanden.AutoSize = True
        Me.Check_Speicher_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Speicher_vorhanden.Location = New System.Drawing.Point(239, 86)
        Me.Check_Speicher_vorhanden.Name = "Check_Speicher_vorhanden"
        Me.Check_Speicher_vorhanden.Size = New System.Drawing.Size(15, 14)
        Me.Check_Speicher_vorhanden.TabIndex = 2
        Me.Check_Speicher_vorhanden.UseVisualStyleBackColor = False
        '
        'Label_Solaranlage_vorhanden
        '
        Me.Label_Solaranlage_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solaranlage_vorhanden.Location = New System.Drawing.Point(23, 112)
        Me.Label_Solaranlage_vorhanden.Name = "Label_Solaranlage_vorhanden"
        Me.Label_Solaranlage_vorhanden.Size = New System.Drawing.Size(216, 16)
        Me.Label_Solaranlage_vorhanden.TabIndex = 139
        Me.Label_Solaranlage_vorhanden.Text = "Solaranlage vorhanden"
        Me.Label_Solaranlage_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Speicher_vorhanden
        '
        Me.Label_Speicher_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Speicher_vorhanden.Location = New System.Drawing.Point(23, 85)
        Me.Label_Speicher_vorhanden.Name = "Label_Speicher_vorhanden"
        Me.Label_Speicher_vorhanden.Size = New System.Drawing.Size(216, 16)
        Me.Label_Speicher_vorhanden.TabIndex = 138
        Me.Label_Speicher_vorhanden.Text = "Speicher vorhanden"
        Me.Label_Speicher_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Frame_Uebergabe)
        Me.UltraTabPageControl2.Controls.Add(Me.Frame_Uebergabetyp_4)
        Me.UltraTabPageControl2.Controls.Add(Me.Frame_Uebergabetyp_3)
        Me.UltraTabPageControl2.Controls.Add(Me.Frame_Uebergabetyp_2)
        Me.UltraTabPageControl2.Controls.Add(Me.Frame_Uebergabetyp_1)
        Me.UltraTabPageControl2.Controls.Add(Me.Frame_Uebergabetyp_5)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(647, 519)
        '
        'Frame_Uebergabe
        '
        Me.Frame_Uebergabe.Controls.Add(Me.Auswahl_Uebergabe_Typ)
        Me.Frame_Uebergabe.Controls.Add(Me.Label_Uebergabe_Typ)
        Me.Frame_Uebergabe.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame_Uebergabe.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Uebergabe.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Uebergabe.Name = "Frame_Uebergabe"
        Me.Frame_Uebergabe.Size = New System.Drawing.Size(647, 70)
        Me.Frame_Uebergabe.TabIndex = 0
        Me.Frame_Uebergabe.Text = "Übergabe"
        Me.Frame_Uebergabe.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Auswahl_Uebergabe_Typ
        '
        Me.Auswahl_Uebergabe_Typ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Uebergabe_Typ.DropDownHeight = 250
        Me.Auswahl_Uebergabe_Typ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Uebergabe_Typ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Uebergabe_Typ.IntegralHeight = False
        Me.Auswahl_Uebergabe_Typ.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Uebergabe_Typ.Name = "Auswahl_Uebergabe_Typ"
        Me.Auswahl_Uebergabe_Typ.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Uebergabe_Typ.TabIndex = 0
        '
        'Label_Uebergabe_Typ
        '
        Me.Label_Uebergabe_Typ.BackColor = System.Drawing.Color.Transparent
        Me.Label_Uebergabe_Typ.Location = New System.Drawing.Point(23, 35)
        Me.Label_Uebergabe_Typ.Name = "Label_Uebergabe_Typ"
        Me.Label_Uebergabe_Typ.Size = New System.Drawing.Size(216, 16)
        Me.Label_Uebergabe_Typ.TabIndex = 119
        Me.Label_Uebergabe_Typ.Text = "Übergabetyp"
        Me.Label_Uebergabe_Typ.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Frame_Uebergabetyp_4
        '
        Me.Frame_Uebergabetyp_4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Uebergabetyp_4.Controls.Add(Me.Label10)
        Me.Frame_Uebergabetyp_4.Controls.Add(Me.Text_Anzahl_Pumpen_4)
        Me.Frame_Uebergabetyp_4.Controls.Add(Me.Label_Anzahl_Pumpen_4)
        Me.Frame_Uebergabetyp_4.Controls.Add(Me.Text_Anzahl_Ventilatoren_4)
        Me.Frame_Uebergabetyp_4.Controls.Add(Me.Label_Anzahl_Ventilatoren_4)
        Me.Frame_Uebergabetyp_4.Controls.Add(Me.Auswahl_Antriebe_Art_4)
        Me.Frame_Uebergabetyp_4.Controls.Add(Me.Label_Antriebe_Art_4)
        Me.Frame_Uebergabetyp_4.Controls.Add(Me.Auswahl_Regelguete_4)
        Me.Frame_Uebergabetyp_4.Controls.Add(Me.Label_Regelguete_4)
        Me.Frame_Uebergabetyp_4.Controls.Add(Me.Text_Anzahl_Antriebe_4)
        Me.Frame_Uebergabetyp_4.Controls.Add(Me.Label_Anzahl_Antriebe_4)
        Me.Frame_Uebergabetyp_4.Controls.Add(Me.Auswahl_Luftheizung_Art_4)
        Me.Frame_Uebergabetyp_4.Controls.Add(Me.Label_Luftheizung_Art_4)
        Me.Frame_Uebergabetyp_4.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Uebergabetyp_4.Location = New System.Drawing.Point(0, 76)
        Me.Frame_Uebergabetyp_4.Name = "Frame_Uebergabetyp_4"
        Me.Frame_Uebergabetyp_4.Size = New System.Drawing.Size(647, 447)
        Me.Frame_Uebergabetyp_4.TabIndex = 1
        Me.Frame_Uebergabetyp_4.Text = "Luftheizung"
        Me.Frame_Uebergabetyp_4.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        Me.Frame_Uebergabetyp_4.Visible = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(24, 253)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(216, 16)
        Me.Label10.TabIndex = 193
        Me.Label10.Text = "Zusätzliche Hilfsenergie"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anzahl_Pumpen_4
        '
        Me.Text_Anzahl_Pumpen_4.Location = New System.Drawing.Point(239, 358)
        Me.Text_Anzahl_Pumpen_4.Name = "Text_Anzahl_Pumpen_4"
        Me.Text_Anzahl_Pumpen_4.ReadOnly = True
        Me.Text_Anzahl_Pumpen_4.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Pumpen_4.TabIndex = 5
        Me.Text_Anzahl_Pumpen_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Anzahl_Pumpen_4
        '
        Me.Label_Anzahl_Pumpen_4.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Pumpen_4.Location = New System.Drawing.Point(23, 358)
        Me.Label_Anzahl_Pumpen_4.Name = "Label_Anzahl_Pumpen_4"
        Me.Label_Anzahl_Pumpen_4.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anzahl_Pumpen_4.TabIndex = 178
        Me.Label_Anzahl_Pumpen_4.Text = "Anzahl der zusätzlichen Pumpen"
        Me.Label_Anzahl_Pumpen_4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anzahl_Ventilatoren_4
        '
        Me.Text_Anzahl_Ventilatoren_4.Location = New System.Drawing.Point(239, 332)
        Me.Text_Anzahl_Ventilatoren_4.Name = "Text_Anzahl_Ventilatoren_4"
        Me.Text_Anzahl_Ventilatoren_4.ReadOnly = True
        Me.Text_Anzahl_Ventilatoren_4.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Ventilatoren_4.TabIndex = 4
        Me.Text_Anzahl_Ventilatoren_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Anzahl_Ventilatoren_4
        '
        Me.Label_Anzahl_Ventilatoren_4.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Ventilatoren_4.Location = New System.Drawing.Point(23, 332)
        Me.Label_Anzahl_Ventilatoren_4.Name = "Label_Anzahl_Ventilatoren_4"
        Me.Label_Anzahl_Ventilatoren_4.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anzahl_Ventilatoren_4.TabIndex = 177
        Me.Label_Anzahl_Ventilatoren_4.Text = "Anzahl der Ventilatoren/Gebläse"
        Me.Label_Anzahl_Ventilatoren_4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Antriebe_Art_4
        '
        Me.Auswahl_Antriebe_Art_4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Antriebe_Art_4.DropDownHeight = 250
        Me.Auswahl_Antriebe_Art_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Antriebe_Art_4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Antriebe_Art_4.IntegralHeight = False
        Me.Auswahl_Antriebe_Art_4.Location = New System.Drawing.Point(239, 305)
        Me.Auswahl_Antriebe_Art_4.Name = "Auswahl_Antriebe_Art_4"
        Me.Auswahl_Antriebe_Art_4.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Antriebe_Art_4.TabIndex = 3
        '
        'Label_Antriebe_Art_4
        '
        Me.Label_Antriebe_Art_4.BackColor = System.Drawing.Color.Transparent
        Me.Label_Antriebe_Art_4.Location = New System.Drawing.Point(23, 306)
        Me.Label_Antriebe_Art_4.Name = "Label_Antriebe_Art_4"
        Me.Label_Antriebe_Art_4.Size = New System.Drawing.Size(216, 16)
        Me.Label_Antriebe_Art_4.TabIndex = 176
        Me.Label_Antriebe_Art_4.Text = "Art Antriebe elektronische Regelung"
        Me.Label_Antriebe_Art_4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Regelguete_4
        '
        Me.Auswahl_Regelguete_4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Regelguete_4.DropDownHeight = 250
        Me.Auswahl_Regelguete_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Regelguete_4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Regelguete_4.IntegralHeight = False
        Me.Auswahl_Regelguete_4.Location = New System.Drawing.Point(239, 61)
        Me.Auswahl_Regelguete_4.Name = "Auswahl_Regelguete_4"
        Me.Auswahl_Regelguete_4.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Regelguete_4.TabIndex = 1
        '
        'Label_Regelguete_4
        '
        Me.Label_Regelguete_4.BackColor = System.Drawing.Color.Transparent
        Me.Label_Regelguete_4.Location = New System.Drawing.Point(23, 62)
        Me.Label_Regelguete_4.Name = "Label_Regelguete_4"
        Me.Label_Regelguete_4.Size = New System.Drawing.Size(216, 16)
        Me.Label_Regelguete_4.TabIndex = 150
        Me.Label_Regelguete_4.Text = "Regelgüte"
        Me.Label_Regelguete_4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anzahl_Antriebe_4
        '
        Me.Text_Anzahl_Antriebe_4.Location = New System.Drawing.Point(239, 278)
        Me.Text_Anzahl_Antriebe_4.Name = "Text_Anzahl_Antriebe_4"
        Me.Text_Anzahl_Antriebe_4.ReadOnly = True
        Me.Text_Anzahl_Antriebe_4.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Antriebe_4.TabIndex = 2
        Me.Text_Anzahl_Antriebe_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Anzahl_Antriebe_4
        '
        Me.Label_Anzahl_Antriebe_4.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Antriebe_4.Location = New System.Drawing.Point(23, 278)
        Me.Label_Anzahl_Antriebe_4.Name = "Label_Anzahl_Antriebe_4"
        Me.Label_Anzahl_Antriebe_4.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anzahl_Antriebe_4.TabIndex = 149
        Me.Label_Anzahl_Antriebe_4.Text = "Anzahl der Antriebe"
        Me.Label_Anzahl_Antriebe_4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Luftheizung_Art_4
        '
        Me.Auswahl_Luftheizung_Art_4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Luftheizung_Art_4.DropDownHeight = 250
        Me.Auswahl_Luftheizung_Art_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Luftheizung_Art_4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Luftheizung_Art_4.IntegralHeight = False
        Me.Auswahl_Luftheizung_Art_4.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Luftheizung_Art_4.Name = "Auswahl_Luftheizung_Art_4"
        Me.Auswahl_Luftheizung_Art_4.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Luftheizung_Art_4.TabIndex = 0
        '
        'Label_Luftheizung_Art_4
        '
        Me.Label_Luftheizung_Art_4.BackColor = System.Drawing.Color.Transparent
        Me.Label_Luftheizung_Art_4.Location = New System.Drawing.Point(23, 35)
        Me.Label_Luftheizung_Art_4.Name = "Label_Luftheizung_Art_4"
        Me.Label_Luftheizung_Art_4.Size = New System.Drawing.Size(216, 16)
        Me.Label_Luftheizung_Art_4.TabIndex = 147
        Me.Label_Luftheizung_Art_4.Text = "Art der Luftheizung"
        Me.Label_Luftheizung_Art_4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Frame_Uebergabetyp_3
        '
        Me.Frame_Uebergabetyp_3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Uebergabetyp_3.Controls.Add(Me.Label11)
        Me.Frame_Uebergabetyp_3.Controls.Add(Me.Check_intermittierende_Betriebsweise_3)
        Me.Frame_Uebergabetyp_3.Controls.Add(Me.Label_intermittierende_Betriebsweise_3)
        Me.Frame_Uebergabetyp_3.Controls.Add(Me.Text_Anzahl_Pumpen_3)
        Me.Frame_Uebergabetyp_3.Controls.Add(Me.Label_Anzahl_Pumpen_3)
        Me.Frame_Uebergabetyp_3.Controls.Add(Me.Text_Anzahl_Ventilatoren_3)
        Me.Frame_Uebergabetyp_3.Controls.Add(Me.Label_Anzahl_Ventilatoren_3)
        Me.Frame_Uebergabetyp_3.Controls.Add(Me.Auswahl_Antriebe_Art_3)
        Me.Frame_Uebergabetyp_3.Controls.Add(Me.Label_Antriebe_Art_3)
        Me.Frame_Uebergabetyp_3.Controls.Add(Me.Auswahl_Regelung_Art_Speicherheizung_3)
        Me.Frame_Uebergabetyp_3.Controls.Add(Me.Auswahl_Regelung_Art_Direktheizung_3)
        Me.Frame_Uebergabetyp_3.Controls.Add(Me.Auswahl_Elektroheizung_Art_3)
        Me.Frame_Uebergabetyp_3.Controls.Add(Me.Label_Elektroheizung_Art_3)
        Me.Frame_Uebergabetyp_3.Controls.Add(Me.Text_Anzahl_Antriebe_3)
        Me.Frame_Uebergabetyp_3.Controls.Add(Me.Label_Anzahl_Antriebe_3)
        Me.Frame_Uebergabetyp_3.Controls.Add(Me.Label_Regelung_Art_3)
        Me.Frame_Uebergabetyp_3.Controls.Add(Me.Auswahl_Heizkreisanordnung_3)
        Me.Frame_Uebergabetyp_3.Controls.Add(Me.Label_Heizkreisanordnung_3)
        Me.Frame_Uebergabetyp_3.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Uebergabetyp_3.Location = New System.Drawing.Point(0, 76)
        Me.Frame_Uebergabetyp_3.Name = "Frame_Uebergabetyp_3"
        Me.Frame_Uebergabetyp_3.Size = New System.Drawing.Size(647, 447)
        Me.Frame_Uebergabetyp_3.TabIndex = 1
        Me.Frame_Uebergabetyp_3.Text = "Elektroheizung"
        Me.Frame_Uebergabetyp_3.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        Me.Frame_Uebergabetyp_3.Visible = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(22, 253)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(216, 16)
        Me.Label11.TabIndex = 194
        Me.Label11.Text = "Zusätzliche Hilfsenergie"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_intermittierende_Betriebsweise_3
        '
        Me.Check_intermittierende_Betriebsweise_3.AutoSize = True
        Me.Check_intermittierende_Betriebsweise_3.BackColor = System.Drawing.Color.Transparent
        Me.Check_intermittierende_Betriebsweise_3.Location = New System.Drawing.Point(240, 120)
        Me.Check_intermittierende_Betriebsweise_3.Name = "Check_intermittierende_Betriebsweise_3"
        Me.Check_intermittierende_Betriebsweise_3.Size = New System.Drawing.Size(15, 14)
        Me.Check_intermittierende_Betriebsweise_3.TabIndex = 3
        Me.Check_intermittierende_Betriebsweise_3.UseVisualStyleBackColor = False
        '
        'Label_intermittierende_Betriebsweise_3
        '
        Me.Label_intermittierende_Betriebsweise_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_intermittierende_Betriebsweise_3.Location = New System.Drawing.Point(24, 119)
        Me.Label_intermittierende_Betriebsweise_3.Name = "Label_intermittierende_Betriebsweise_3"
        Me.Label_intermittierende_Betriebsweise_3.Size = New System.Drawing.Size(216, 16)
        Me.Label_intermittierende_Betriebsweise_3.TabIndex = 189
        Me.Label_intermittierende_Betriebsweise_3.Text = "intermittierende Betriebsweise"
        Me.Label_intermittierende_Betriebsweise_3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anzahl_Pumpen_3
        '
        Me.Text_Anzahl_Pumpen_3.Location = New System.Drawing.Point(238, 357)
        Me.Text_Anzahl_Pumpen_3.Name = "Text_Anzahl_Pumpen_3"
        Me.Text_Anzahl_Pumpen_3.ReadOnly = True
        Me.Text_Anzahl_Pumpen_3.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Pumpen_3.TabIndex = 6
        Me.Text_Anzahl_Pumpen_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Anzahl_Pumpen_3.Visible = False
        '
        'Label_Anzahl_Pumpen_3
        '
        Me.Label_Anzahl_Pumpen_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Pumpen_3.Location = New System.Drawing.Point(22, 357)
        Me.Label_Anzahl_Pumpen_3.Name = "Label_Anzahl_Pumpen_3"
        Me.Label_Anzahl_Pumpen_3.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anzahl_Pumpen_3.TabIndex = 178
        Me.Label_Anzahl_Pumpen_3.Text = "Anzahl der zusätzlichen Pumpen"
        Me.Label_Anzahl_Pumpen_3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Anzahl_Pumpen_3.Visible = False
        '
        'Text_Anzahl_Ventilatoren_3
        '
        Me.Text_Anzahl_Ventilatoren_3.Location = New System.Drawing.Point(238, 331)
        Me.Text_Anzahl_Ventilatoren_3.Name = "Text_Anzahl_Ventilatoren_3"
        Me.Text_Anzahl_Ventilatoren_3.ReadOnly = True
        Me.Text_Anzahl_Ventilatoren_3.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Ventilatoren_3.TabIndex = 6
        Me.Text_Anzahl_Ventilatoren_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Anzahl_Ventilatoren_3
        '
        Me.Label_Anzahl_Ventilatoren_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Ventilatoren_3.Location = New System.Drawing.Point(22, 331)
        Me.Label_Anzahl_Ventilatoren_3.Name = "Label_Anzahl_Ventilatoren_3"
        Me.Label_Anzahl_Ventilatoren_3.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anzahl_Ventilatoren_3.TabIndex = 177
        Me.Label_Anzahl_Ventilatoren_3.Text = "Anzahl der Ventilatoren/Gebläse"
        Me.Label_Anzahl_Ventilatoren_3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Antriebe_Art_3
        '
        Me.Auswahl_Antriebe_Art_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Antriebe_Art_3.DropDownHeight = 250
        Me.Auswahl_Antriebe_Art_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Antriebe_Art_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Antriebe_Art_3.IntegralHeight = False
        Me.Auswahl_Antriebe_Art_3.Location = New System.Drawing.Point(238, 304)
        Me.Auswahl_Antriebe_Art_3.Name = "Auswahl_Antriebe_Art_3"
        Me.Auswahl_Antriebe_Art_3.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Antriebe_Art_3.TabIndex = 5
        '
        'Label_Antriebe_Art_3
        '
        Me.Label_Antriebe_Art_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Antriebe_Art_3.Location = New System.Drawing.Point(22, 305)
        Me.Label_Antriebe_Art_3.Name = "Label_Antriebe_Art_3"
        Me.Label_Antriebe_Art_3.Size = New System.Drawing.Size(216, 16)
        Me.Label_Antriebe_Art_3.TabIndex = 176
        Me.Label_Antriebe_Art_3.Text = "Art Antriebe elektronische Regelung"
        Me.Label_Antriebe_Art_3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Regelung_Art_Speicherheizung_3
        '
        Me.Auswahl_Regelung_Art_Speicherheizung_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Regelung_Art_Speicherheizung_3.DropDownHeight = 250
        Me.Auswahl_Regelung_Art_Speicherheizung_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Regelung_Art_Speicherheizung_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Regelung_Art_Speicherheizung_3.IntegralHeight = False
        Me.Auswahl_Regelung_Art_Speicherheizung_3.Location = New System.Drawing.Point(240, 88)
        Me.Auswahl_Regelung_Art_Speicherheizung_3.Name = "Auswahl_Regelung_Art_Speicherheizung_3"
        Me.Auswahl_Regelung_Art_Speicherheizung_3.Size = New System.Drawing.Size(393, 21)
        Me.Auswahl_Regelung_Art_Speicherheizung_3.TabIndex = 2
        '
        'Auswahl_Regelung_Art_Direktheizung_3
        '
        Me.Auswahl_Regelung_Art_Direktheizung_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Regelung_Art_Direktheizung_3.DropDownHeight = 250
        Me.Auswahl_Regelung_Art_Direktheizung_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Regelung_Art_Direktheizung_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Regelung_Art_Direktheizung_3.IntegralHeight = False
        Me.Auswahl_Regelung_Art_Direktheizung_3.Location = New System.Drawing.Point(239, 88)
        Me.Auswahl_Regelung_Art_Direktheizung_3.Name = "Auswahl_Regelung_Art_Direktheizung_3"
        Me.Auswahl_Regelung_Art_Direktheizung_3.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Regelung_Art_Direktheizung_3.TabIndex = 4
        '
        'Auswahl_Elektroheizung_Art_3
        '
        Me.Auswahl_Elektroheizung_Art_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Elektroheizung_Art_3.DropDownHeight = 250
        Me.Auswahl_Elektroheizung_Art_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Elektroheizung_Art_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Elektroheizung_Art_3.IntegralHeight = False
        Me.Auswahl_Elektroheizung_Art_3.Location = New System.Drawing.Point(238, 61)
        Me.Auswahl_Elektroheizung_Art_3.Name = "Auswahl_Elektroheizung_Art_3"
        Me.Auswahl_Elektroheizung_Art_3.Size = New System.Drawing.Size(395, 21)
        Me.Auswahl_Elektroheizung_Art_3.TabIndex = 1
        '
        'Label_Elektroheizung_Art_3
        '
        Me.Label_Elektroheizung_Art_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Elektroheizung_Art_3.Location = New System.Drawing.Point(23, 62)
        Me.Label_Elektroheizung_Art_3.Name = "Label_Elektroheizung_Art_3"
        Me.Label_Elektroheizung_Art_3.Size = New System.Drawing.Size(216, 16)
        Me.Label_Elektroheizung_Art_3.TabIndex = 142
        Me.Label_Elektroheizung_Art_3.Text = "Art der Elektroheizung"
        Me.Label_Elektroheizung_Art_3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anzahl_Antriebe_3
        '
        Me.Text_Anzahl_Antriebe_3.Location = New System.Drawing.Point(238, 278)
        Me.Text_Anzahl_Antriebe_3.Name = "Text_Anzahl_Antriebe_3"
        Me.Text_Anzahl_Antriebe_3.ReadOnly = True
    End Sub
End Class
