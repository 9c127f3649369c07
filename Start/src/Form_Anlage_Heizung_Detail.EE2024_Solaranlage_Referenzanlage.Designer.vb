Partial Class Form_Anlage_Heizung_Detail
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim UltraTab12 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab13 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab14 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab15 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(647, 519)
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage5)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage6)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl8)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl9)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl10)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage4
        Me.UltraTabControl1.Size = New System.Drawing.Size(647, 519)
        Me.UltraTabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Flat
        Me.UltraTabControl1.TabIndex = 0
        Me.UltraTabControl1.TabPageMargins.Bottom = 10
        Me.UltraTabControl1.TabPageMargins.Left = 10
        Me.UltraTabControl1.TabPageMargins.Right = 10
        Me.UltraTabControl1.TabPageMargins.Top = 10
        UltraTab12.Key = "Allgemeines"
        UltraTab12.TabPage = Me.UltraTabPageControl8
        UltraTab12.Text = "Allgemeines"
        UltraTab13.Key = "Fernwaerme"
        UltraTab13.TabPage = Me.UltraTabPageControl9
        UltraTab13.Text = "Fernwärme"
        UltraTab14.Key = "Waermepumpe"
        UltraTab14.TabPage = Me.UltraTabPageControl10
        UltraTab14.Text = "Wärmepumpe"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab12, UltraTab13, UltraTab14})
        Me.UltraTabControl1.TabStop = False
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2010
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(623, 476)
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
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.Frame_Solaranlage)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(647, 519)
        '
        'Frame_Solaranlage
        '
        Me.Frame_Solaranlage.Controls.Add(Me.Auswahl_Solar_Anlagenart)
        Me.Frame_Solaranlage.Controls.Add(Me.Label_Solar_Anlagenart)
        Me.Frame_Solaranlage.Controls.Add(Me.Auswahl_Solar_Baujahr)
        Me.Frame_Solaranlage.Controls.Add(Me.Label_Solar_Baujahr)
        Me.Frame_Solaranlage.Controls.Add(Me.Auswahl_Solar_Kollektortyp)
        Me.Frame_Solaranlage.Controls.Add(Me.Label_Solar_Kollektortyp)
        Me.Frame_Solaranlage.Controls.Add(Me.Auswahl_Solar_Ausrichtung)
        Me.Frame_Solaranlage.Controls.Add(Me.Label_Solar_Ausrichtung)
        Me.Frame_Solaranlage.Controls.Add(Me.Auswahl_Solar_Neigung)
        Me.Frame_Solaranlage.Controls.Add(Me.Label_Solar_Neigung)
        Me.Frame_Solaranlage.Controls.Add(Me.Auswahl_Solar_Anlagengroesse)
        Me.Frame_Solaranlage.Controls.Add(Me.Label_Solar_Anlagengroesse)
        Me.Frame_Solaranlage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Solaranlage.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeft
        Me.Frame_Solaranlage.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Solaranlage.Name = "Frame_Solaranlage"
        Me.Frame_Solaranlage.Size = New System.Drawing.Size(647, 519)
        Me.Frame_Solaranlage.TabIndex = 3
        Me.Frame_Solaranlage.Text = "Solaranlage"
        Me.Frame_Solaranlage.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_Solar_Anlagenart
        '
        Me.Auswahl_Solar_Anlagenart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Solar_Anlagenart.DropDownHeight = 250
        Me.Auswahl_Solar_Anlagenart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Solar_Anlagenart.Enabled = False
        Me.Auswahl_Solar_Anlagenart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Solar_Anlagenart.IntegralHeight = False
        Me.Auswahl_Solar_Anlagenart.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Solar_Anlagenart.Name = "Auswahl_Solar_Anlagenart"
        Me.Auswahl_Solar_Anlagenart.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Solar_Anlagenart.TabIndex = 1
        '
        'Label_Solar_Anlagenart
        '
        Me.Label_Solar_Anlagenart.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Anlagenart.Location = New System.Drawing.Point(23, 35)
        Me.Label_Solar_Anlagenart.Name = "Label_Solar_Anlagenart"
        Me.Label_Solar_Anlagenart.Size = New System.Drawing.Size(216, 16)
        Me.Label_Solar_Anlagenart.TabIndex = 162
        Me.Label_Solar_Anlagenart.Text = "Anlagenart"
        Me.Label_Solar_Anlagenart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Solar_Baujahr
        '
        Me.Auswahl_Solar_Baujahr.DropDownHeight = 250
        Me.Auswahl_Solar_Baujahr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Solar_Baujahr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Solar_Baujahr.IntegralHeight = False
        Me.Auswahl_Solar_Baujahr.Location = New System.Drawing.Point(239, 267)
        Me.Auswahl_Solar_Baujahr.Name = "Auswahl_Solar_Baujahr"
        Me.Auswahl_Solar_Baujahr.Size = New System.Drawing.Size(183, 21)
        Me.Auswahl_Solar_Baujahr.TabIndex = 2
        Me.Auswahl_Solar_Baujahr.Visible = False
        '
        'Label_Solar_Baujahr
        '
        Me.Label_Solar_Baujahr.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Baujahr.Location = New System.Drawing.Point(23, 268)
        Me.Label_Solar_Baujahr.Name = "Label_Solar_Baujahr"
        Me.Label_Solar_Baujahr.Size = New System.Drawing.Size(216, 16)
        Me.Label_Solar_Baujahr.TabIndex = 160
        Me.Label_Solar_Baujahr.Text = "Baujahr"
        Me.Label_Solar_Baujahr.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Solar_Baujahr.Visible = False
        '
        'Auswahl_Solar_Kollektortyp
        '
        Me.Auswahl_Solar_Kollektortyp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Solar_Kollektortyp.DropDownHeight = 250
        Me.Auswahl_Solar_Kollektortyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Solar_Kollektortyp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Solar_Kollektortyp.IntegralHeight = False
        Me.Auswahl_Solar_Kollektortyp.Location = New System.Drawing.Point(239, 348)
        Me.Auswahl_Solar_Kollektortyp.Name = "Auswahl_Solar_Kollektortyp"
        Me.Auswahl_Solar_Kollektortyp.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Solar_Kollektortyp.TabIndex = 0
        Me.Auswahl_Solar_Kollektortyp.Visible = False
        '
        'Label_Solar_Kollektortyp
        '
        Me.Label_Solar_Kollektortyp.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Kollektortyp.Location = New System.Drawing.Point(23, 349)
        Me.Label_Solar_Kollektortyp.Name = "Label_Solar_Kollektortyp"
        Me.Label_Solar_Kollektortyp.Size = New System.Drawing.Size(216, 16)
        Me.Label_Solar_Kollektortyp.TabIndex = 159
        Me.Label_Solar_Kollektortyp.Text = "Kollektortyp"
        Me.Label_Solar_Kollektortyp.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Solar_Kollektortyp.Visible = False
        '
        'Auswahl_Solar_Ausrichtung
        '
        Me.Auswahl_Solar_Ausrichtung.DropDownHeight = 250
        Me.Auswahl_Solar_Ausrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Solar_Ausrichtung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Solar_Ausrichtung.IntegralHeight = False
        Me.Auswahl_Solar_Ausrichtung.Location = New System.Drawing.Point(239, 321)
        Me.Auswahl_Solar_Ausrichtung.Name = "Auswahl_Solar_Ausrichtung"
        Me.Auswahl_Solar_Ausrichtung.Size = New System.Drawing.Size(121, 21)
        Me.Auswahl_Solar_Ausrichtung.TabIndex = 4
        Me.Auswahl_Solar_Ausrichtung.Visible = False
        '
        'Label_Solar_Ausrichtung
        '
        Me.Label_Solar_Ausrichtung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Ausrichtung.Location = New System.Drawing.Point(23, 322)
        Me.Label_Solar_Ausrichtung.Name = "Label_Solar_Ausrichtung"
        Me.Label_Solar_Ausrichtung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Solar_Ausrichtung.TabIndex = 156
        Me.Label_Solar_Ausrichtung.Text = "Abweichung von der Südausrichtung"
        Me.Label_Solar_Ausrichtung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Solar_Ausrichtung.Visible = False
        '
        'Auswahl_Solar_Neigung
        '
        Me.Auswahl_Solar_Neigung.DropDownHeight = 250
        Me.Auswahl_Solar_Neigung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Solar_Neigung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Solar_Neigung.IntegralHeight = False
        Me.Auswahl_Solar_Neigung.Location = New System.Drawing.Point(239, 294)
        Me.Auswahl_Solar_Neigung.Name = "Auswahl_Solar_Neigung"
        Me.Auswahl_Solar_Neigung.Size = New System.Drawing.Size(121, 21)
        Me.Auswahl_Solar_Neigung.TabIndex = 3
        Me.Auswahl_Solar_Neigung.Visible = False
        '
        'Label_Solar_Neigung
        '
        Me.Label_Solar_Neigung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Neigung.Location = New System.Drawing.Point(23, 295)
        Me.Label_Solar_Neigung.Name = "Label_Solar_Neigung"
        Me.Label_Solar_Neigung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Solar_Neigung.TabIndex = 155
        Me.Label_Solar_Neigung.Text = "Neigung"
        Me.Label_Solar_Neigung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Solar_Neigung.Visible = False
        '
        'Auswahl_Solar_Anlagengroesse
        '
        Me.Auswahl_Solar_Anlagengroesse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Solar_Anlagengroesse.DropDownHeight = 250
        Me.Auswahl_Solar_Anlagengroesse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Solar_Anlagengroesse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Solar_Anlagengroesse.IntegralHeight = False
        Me.Auswahl_Solar_Anlagengroesse.Location = New System.Drawing.Point(239, 375)
        Me.Auswahl_Solar_Anlagengroesse.Name = "Auswahl_Solar_Anlagengroesse"
        Me.Auswahl_Solar_Anlagengroesse.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Solar_Anlagengroesse.TabIndex = 0
        Me.Auswahl_Solar_Anlagengroesse.Visible = False
        '
        'Label_Solar_Anlagengroesse
        '
        Me.Label_Solar_Anlagengroesse.BackColor = System.Drawing.Color.Transparent
        Me.Label_Solar_Anlagengroesse.Location = New System.Drawing.Point(23, 376)
        Me.Label_Solar_Anlagengroesse.Name = "Label_Solar_Anlagengroesse"
        Me.Label_Solar_Anlagengroesse.Size = New System.Drawing.Size(216, 16)
        Me.Label_Solar_Anlagengroesse.TabIndex = 154
        Me.Label_Solar_Anlagengroesse.Text = "Anlagendimension"
        Me.Label_Solar_Anlagengroesse.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Solar_Anlagengroesse.Visible = False
        '
        'UltraTabPageControl12
        '
        Me.UltraTabPageControl12.Controls.Add(Me.Frame_EE2024)
        Me.UltraTabPageControl12.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl12.Margin = New System.Windows.Forms.Padding(2)
        Me.UltraTabPageControl12.Name = "UltraTabPageControl12"
        Me.UltraTabPageControl12.Size = New System.Drawing.Size(647, 519)
        '
        'Frame_EE2024
        '
        Me.Frame_EE2024.Controls.Add(Me.Auswahl_Erneuerbare_Energie_Zuordnung_2)
        Me.Frame_EE2024.Controls.Add(Me.Label3)
        Me.Frame_EE2024.Controls.Add(Me.Auswahl_Erneuerbare_Energie_Zuordnung_1)
        Me.Frame_EE2024.Controls.Add(Me.Label13)
        Me.Frame_EE2024.Controls.Add(Me.Check_Erneuerbare_Energie_Aktiv_2)
        Me.Frame_EE2024.Controls.Add(Me.Label_Erneuerbare_Energie_Aktiv_2)
        Me.Frame_EE2024.Controls.Add(Me.Label4)
        Me.Frame_EE2024.Controls.Add(Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2)
        Me.Frame_EE2024.Controls.Add(Me.Label_Erneuerbare_Energie_Energietraeger_Anteil_2)
        Me.Frame_EE2024.Controls.Add(Me.Auswahl_Erneuerbare_Energie_Energietraeger_2)
        Me.Frame_EE2024.Controls.Add(Me.Label_Erneuerbare_Energie_Energietraeger_2)
        Me.Frame_EE2024.Controls.Add(Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2)
        Me.Frame_EE2024.Controls.Add(Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_2)
        Me.Frame_EE2024.Controls.Add(Me.Check_Erneuerbare_Energie_Aktiv_1)
        Me.Frame_EE2024.Controls.Add(Me.Label_Erneuerbare_Energie_Aktiv_1)
        Me.Frame_EE2024.Controls.Add(Me.Auswahl_Erneuerbare_Energie_Energietraeger_1)
        Me.Frame_EE2024.Controls.Add(Me.Label_Erneuerbare_Energie_Energietraeger_1)
        Me.Frame_EE2024.Controls.Add(Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1)
        Me.Frame_EE2024.Controls.Add(Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_1)
        Me.Frame_EE2024.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_EE2024.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeft
        Me.Frame_EE2024.Location = New System.Drawing.Point(0, 0)
        Me.Frame_EE2024.Name = "Frame_EE2024"
        Me.Frame_EE2024.Size = New System.Drawing.Size(647, 519)
        Me.Frame_EE2024.TabIndex = 4
        Me.Frame_EE2024.Text = "Erneuerbare Energien"
        Me.Frame_EE2024.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_Erneuerbare_Energie_Zuordnung_2
        '
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2.DropDownHeight = 250
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2.Enabled = False
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2.IntegralHeight = False
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2.Location = New System.Drawing.Point(237, 216)
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2.Name = "Auswahl_Erneuerbare_Energie_Zuordnung_2"
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2.Size = New System.Drawing.Size(390, 21)
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(21, 217)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(216, 16)
        Me.Label3.TabIndex = 220
        Me.Label3.Text = "Zuordnung"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Erneuerbare_Energie_Zuordnung_1
        '
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1.DropDownHeight = 250
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1.Enabled = False
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1.IntegralHeight = False
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1.Location = New System.Drawing.Point(237, 108)
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1.Name = "Auswahl_Erneuerbare_Energie_Zuordnung_1"
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1.Size = New System.Drawing.Size(390, 21)
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(21, 109)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(216, 16)
        Me.Label13.TabIndex = 219
        Me.Label13.Text = "Zuordnung"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Erneuerbare_Energie_Aktiv_2
        '
        Me.Check_Erneuerbare_Energie_Aktiv_2.AutoSize = True
        Me.Check_Erneuerbare_Energie_Aktiv_2.BackColor = System.Drawing.Color.Transparent
        Me.Check_Erneuerbare_Energie_Aktiv_2.Location = New System.Drawing.Point(237, 141)
        Me.Check_Erneuerbare_Energie_Aktiv_2.Name = "Check_Erneuerbare_Energie_Aktiv_2"
        Me.Check_Erneuerbare_Energie_Aktiv_2.Size = New System.Drawing.Size(15, 14)
        Me.Check_Erneuerbare_Energie_Aktiv_2.TabIndex = 4
        Me.Check_Erneuerbare_Energie_Aktiv_2.UseVisualStyleBackColor = False
        '
        'Label_Erneuerbare_Energie_Aktiv_2
        '
        Me.Label_Erneuerbare_Energie_Aktiv_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erneuerbare_Energie_Aktiv_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Erneuerbare_Energie_Aktiv_2.Location = New System.Drawing.Point(21, 140)
        Me.Label_Erneuerbare_Energie_Aktiv_2.Name = "Label_Erneuerbare_Energie_Aktiv_2"
        Me.Label_Erneuerbare_Energie_Aktiv_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erneuerbare_Energie_Aktiv_2.TabIndex = 212
        Me.Label_Erneuerbare_Energie_Aktiv_2.Text = "Wärmeerzeuger berücksichtigen"
        Me.Label_Erneuerbare_Energie_Aktiv_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(195, 242)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 16)
        Me.Label4.TabIndex = 210
        Me.Label4.Text = "[%]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Erneuerbare_Energie_Energietraeger_Anteil_2
        '
        Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Enabled = False
        Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Location = New System.Drawing.Point(237, 242)
        Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Name = "Text_Erneuerbare_Energie_Energietraeger_Anteil_2"
        Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Size = New System.Drawing.Size(88, 20)
        Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2.TabIndex = 8
        Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Erneuerbare_Energie_Energietraeger_Anteil_2
        '
        Me.Label_Erneuerbare_Energie_Energietraeger_Anteil_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erneuerbare_Energie_Energietraeger_Anteil_2.Location = New System.Drawing.Point(21, 242)
        Me.Label_Erneuerbare_Energie_Energietraeger_Anteil_2.Name = "Label_Erneuerbare_Energie_Energietraeger_Anteil_2"
        Me.Label_Erneuerbare_Energie_Energietraeger_Anteil_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erneuerbare_Energie_Energietraeger_Anteil_2.TabIndex = 209
        Me.Label_Erneuerbare_Energie_Energietraeger_Anteil_2.Text = "EE-Anteil am Energieträger"
        Me.Label_Erneuerbare_Energie_Energietraeger_Anteil_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Erneuerbare_Energie_Energietraeger_2
        '
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2.DropDownHeight = 250
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2.Enabled = False
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2.IntegralHeight = False
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2.Location = New System.Drawing.Point(237, 190)
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2.Name = "Auswahl_Erneuerbare_Energie_Energietraeger_2"
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2.Size = New System.Drawing.Size(390, 21)
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2.TabIndex = 6
        '
        'Label_Erneuerbare_Energie_Energietraeger_2
        '
        Me.Label_Erneuerbare_Energie_Energietraeger_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erneuerbare_Energie_Energietraeger_2.Location = New System.Drawing.Point(21, 191)
        Me.Label_Erneuerbare_Energie_Energietraeger_2.Name = "Label_Erneuerbare_Energie_Energietraeger_2"
        Me.Label_Erneuerbare_Energie_Energietraeger_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erneuerbare_Energie_Energietraeger_2.TabIndex = 208
        Me.Label_Erneuerbare_Energie_Energietraeger_2.Text = "Energieträger"
        Me.Label_Erneuerbare_Energie_Energietraeger_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2
        '
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.DropDownHeight = 250
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.Enabled = False
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.IntegralHeight = False
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.Location = New System.Drawing.Point(237, 164)
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.Name = "Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2"
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.Size = New System.Drawing.Size(390, 21)
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2.TabIndex = 5
        '
        'Label_Erneuerbare_Energie_Heizwaermeerzeuger_2
        '
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_2.Location = New System.Drawing.Point(21, 165)
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_2.Name = "Label_Erneuerbare_Energie_Heizwaermeerzeuger_2"
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_2.TabIndex = 207
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_2.Text = "Wärmeerzeuger"
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Erneuerbare_Energie_Aktiv_1
        '
        Me.Check_Erneuerbare_Energie_Aktiv_1.AutoSize = True
        Me.Check_Erneuerbare_Energie_Aktiv_1.BackColor = System.Drawing.Color.Transparent
        Me.Check_Erneuerbare_Energie_Aktiv_1.Enabled = False
        Me.Check_Erneuerbare_Energie_Aktiv_1.Location = New System.Drawing.Point(237, 32)
        Me.Check_Erneuerbare_Energie_Aktiv_1.Name = "Check_Erneuerbare_Energie_Aktiv_1"
        Me.Check_Erneuerbare_Energie_Aktiv_1.Size = New System.Drawing.Size(15, 14)
        Me.Check_Erneuerbare_Energie_Aktiv_1.TabIndex = 0
        Me.Check_Erneuerbare_Energie_Aktiv_1.UseVisualStyleBackColor = False
        '
        'Label_Erneuerbare_Energie_Aktiv_1
        '
        Me.Label_Erneuerbare_Energie_Aktiv_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erneuerbare_Energie_Aktiv_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Erneuerbare_Energie_Aktiv_1.Location = New System.Drawing.Point(21, 32)
        Me.Label_Erneuerbare_Energie_Aktiv_1.Name = "Label_Erneuerbare_Energie_Aktiv_1"
        Me.Label_Erneuerbare_Energie_Aktiv_1.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erneuerbare_Energie_Aktiv_1.TabIndex = 203
        Me.Label_Erneuerbare_Energie_Aktiv_1.Text = "Solaranlage berücksichtigen"
        Me.Label_Erneuerbare_Energie_Aktiv_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Erneuerbare_Energie_Energietraeger_1
        '
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1.DropDownHeight = 250
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1.Enabled = False
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1.IntegralHeight = False
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1.Location = New System.Drawing.Point(237, 82)
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1.Name = "Auswahl_Erneuerbare_Energie_Energietraeger_1"
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1.Size = New System.Drawing.Size(390, 21)
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1.TabIndex = 2
        '
        'Label_Erneuerbare_Energie_Energietraeger_1
        '
        Me.Label_Erneuerbare_Energie_Energietraeger_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erneuerbare_Energie_Energietraeger_1.Location = New System.Drawing.Point(21, 83)
        Me.Label_Erneuerbare_Energie_Energietraeger_1.Name = "Label_Erneuerbare_Energie_Energietraeger_1"
        Me.Label_Erneuerbare_Energie_Energietraeger_1.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erneuerbare_Energie_Energietraeger_1.TabIndex = 158
        Me.Label_Erneuerbare_Energie_Energietraeger_1.Text = "Energieträger"
        Me.Label_Erneuerbare_Energie_Energietraeger_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1
        '
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.DropDownHeight = 250
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.Enabled = False
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.IntegralHeight = False
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.Location = New System.Drawing.Point(237, 56)
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.Name = "Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1"
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.Size = New System.Drawing.Size(390, 21)
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1.TabIndex = 1
        '
        'Label_Erneuerbare_Energie_Heizwaermeerzeuger_1
        '
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_1.Location = New System.Drawing.Point(21, 57)
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_1.Name = "Label_Erneuerbare_Energie_Heizwaermeerzeuger_1"
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_1.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_1.TabIndex = 156
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_1.Text = "Solaranlage"
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.Frame_Referenzanlage)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(647, 519)
        '
        'Frame_Referenzanlage
        '
        Me.Frame_Referenzanlage.Controls.Add(Me.Text_Referenzanlage_Beschreibung)
        Me.Frame_Referenzanlage.Controls.Add(Me.Label_Referenzanlage_Beschreibung)
        Me.Frame_Referenzanlage.Controls.Add(Me.Auswahl_Referenzanlage)
        Me.Frame_Referenzanlage.Controls.Add(Me.Label_Referenzanlage)
        Me.Frame_Referenzanlage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Referenzanlage.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeft
        Me.Frame_Referenzanlage.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Referenzanlage.Name = "Frame_Referenzanlage"
        Me.Frame_Referenzanlage.Size = New System.Drawing.Size(647, 519)
        Me.Frame_Referenzanlage.TabIndex = 3
        Me.Frame_Referenzanlage.Text = "Referenzanlage"
        Me.Frame_Referenzanlage.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_Referenzanlage_Beschreibung
        '
        Me.Text_Referenzanlage_Beschreibung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Referenzanlage_Beschreibung.BackColor = System.Drawing.Color.Transparent
        Me.Text_Referenzanlage_Beschreibung.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Referenzanlage_Beschreibung.Location = New System.Drawing.Point(236, 70)
        Me.Text_Referenzanlage_Beschreibung.Name = "Text_Referenzanlage_Beschreibung"
        Me.Text_Referenzanlage_Beschreibung.Size = New System.Drawing.Size(393, 360)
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
        Me.Auswahl_Referenzanlage.Size = New System.Drawing.Size(390, 21)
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
        Me.CheckAktiv.Location = New System.Drawing.Point(356, 20)
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.Size = New System.Drawing.Size(50, 17)
        Me.CheckAktiv.TabIndex = 97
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
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(341, 20)
        Me.Text_Bezeichnung.TabIndex = 0
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.AutoSize = True
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(17, 20)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.TabIndex = 100
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(573, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 3
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(457, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 2
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'UltraTabControl
        '
        Me.UltraTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl7)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl12)
        Me.UltraTabControl.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl.Size = New System.Drawing.Size(671, 562)
        Me.UltraTabControl.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Flat
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.UltraTabControl.TabHeaderAreaAppearance = Appearance7
        Me.UltraTabControl.TabIndex = 1
        Me.UltraTabControl.TabPageMargins.Bottom = 10
        Me.UltraTabControl.TabPageMargins.Left = 10
        Me.UltraTabControl.TabPageMargins.Right = 10
        Me.UltraTabControl.TabPageMargins.Top = 10
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Allgemeines"
        UltraTab2.Key = "Uebergabe"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Übergabe"
        UltraTab2.Visible = False
        UltraTab3.Key = "Verteilung"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Verteilung"
        UltraTab3.Visible = False
        UltraTab4.Key = "Speicherung"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Speicherung"
        UltraTab4.Visible = False
        UltraTab5.Key = "Erzeuger"
        UltraTab5.TabPage = Me.UltraTabPageControl5
        UltraTab5.Text = "Erzeuger"
        UltraTab6.Key = "Solar"
        UltraTab6.TabPage = Me.UltraTabPageControl6
        UltraTab6.Text = "Solaranlage"
        UltraTab6.Visible = False
        UltraTab15.Key = "EE2024"
        UltraTab15.TabPage = Me.UltraTabPageControl12
        UltraTab15.Text = "Erneuerbare Energien"
        UltraTab7.Key = "Referenzanlage"
        UltraTab7.TabPage = Me.UltraTabPageControl7
        UltraTab7.Text = "Referenzanlage"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab15, UltraTab7})
        Me.UltraTabControl.TabStop = False
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2010
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(647, 519)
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
        'Text_Flaeche
        '
        Me.Text_Flaeche.Enabled = False
        Me.Text_Flaeche.Location = New System.Drawing.Point(78, 617)
        Me.Text_Flaeche.Name = "Text_Flaeche"
        Me.Text_Flaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Flaeche.TabIndex = 114
        Me.Text_Flaeche.Text = "0"
        Me.Text_Flaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Flaeche.Visible = False
        '
        'Label_Flaeche
        '
        Me.Label_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaeche.Location = New System.Drawing.Point(15, 618)
        Me.Label_Flaeche.Name = "Label_Flaeche"
        Me.Label_Flaeche.Size = New System.Drawing.Size(151, 16)
        Me.Label_Flaeche.TabIndex = 116
        Me.Label_Flaeche.Text = "Fläche"
        Me.Label_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Flaeche.Visible = False
        '
        'Einheit_Flaeche
        '
        Me.Einheit_Flaeche.AutoSize = True
        Me.Einheit_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Einheit_Flaeche.Location = New System.Drawing.Point(172, 622)
        Me.Einheit_Flaeche.Name = "Einheit_Flaeche"
        Me.Einheit_Flaeche.Size = New System.Drawing.Size(24, 13)
        Me.Einheit_Flaeche.TabIndex = 115
        Me.Einheit_Flaeche.Text = "[m²]"
        Me.Einheit_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Einheit_Flaeche.Visible = False
        '
        'UltraTabPageControl11
        '
        Me.UltraTabPageControl11.Controls.Add(Me.UltraGroupBox4)
        Me.UltraTabPageControl11.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl11.Name = "UltraTabPageControl11"
        Me.UltraTabPageControl11.Size = New System.Drawing.Size(517, 321)
        '
        'UltraGroupBox4
        '
        Me.UltraGroupBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraGroupBox4.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeft
        Me.UltraGroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox4.Name = "UltraGroupBox4"
        Me.UltraGroupBox4.Size = New System.Drawing.Size(517, 171)
        Me.UltraGroupBox4.TabIndex = 109
        Me.UltraGroupBox4.Text = "Nachheizung"
        Me.UltraGroupBox4.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Form_Anlage_Heizung_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(695, 658)
        Me.Controls.Add(Me.Text_Flaeche)
        Me.Controls.Add(Me.Label_Flaeche)
        Me.Controls.Add(Me.Einheit_Flaeche)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.CheckAktiv)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Controls.Add(Me.UltraTabControl)
        Me.Name = "Form_Anlage_Heizung_Detail"
        Me.Text = "Form_Anlage_Heizung_Detail"
        Me.UltraTabPageControl8.ResumeLayout(False)
        CType(Me.Frame_Erzeuger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Erzeuger.ResumeLayout(False)
        Me.Frame_Erzeuger.PerformLayout()
        CType(Me.Text_Ruecklauftemperatur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Vorlauftemperatur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl9.ResumeLayout(False)
        CType(Me.Frame_Erzeuger_Fernwaerme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Erzeuger_Fernwaerme.ResumeLayout(False)
        Me.UltraTabPageControl10.ResumeLayout(False)
        CType(Me.Frame_Erzeuger_Nachheizung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Erzeuger_Nachheizung.ResumeLayout(False)
        CType(Me.Text_WP_Abschalttemperatur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_WP_Bivalenztemperatur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame_Erzeuger_Waermepumpe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Erzeuger_Waermepumpe.ResumeLayout(False)
        Me.Frame_Erzeuger_Waermepumpe.PerformLayout()
        CType(Me.Text_WP_Heizleistung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_WP_EVU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Allgemeines.ResumeLayout(False)
        Me.Frame_Allgemeines.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Frame_Uebergabe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Uebergabe.ResumeLayout(False)
        CType(Me.Frame_Uebergabetyp_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Uebergabetyp_4.ResumeLayout(False)
        CType(Me.Text_Anzahl_Pumpen_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anzahl_Ventilatoren_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anzahl_Antriebe_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame_Uebergabetyp_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Uebergabetyp_3.ResumeLayout(False)
        Me.Frame_Uebergabetyp_3.PerformLayout()
        CType(Me.Text_Anzahl_Pumpen_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anzahl_Ventilatoren_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anzahl_Antriebe_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame_Uebergabetyp_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Uebergabetyp_2.ResumeLayout(False)
        Me.Frame_Uebergabetyp_2.PerformLayout()
        CType(Me.Text_Anzahl_Pumpen_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anzahl_Ventilatoren_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anzahl_Antriebe_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame_Uebergabetyp_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Uebergabetyp_1.ResumeLayout(False)
        Me.Frame_Uebergabetyp_1.PerformLayout()
        CType(Me.Text_Anzahl_Pumpen_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anzahl_Ventilatoren_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anzahl_Antriebe_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame_Uebergabetyp_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Uebergabetyp_5.ResumeLayout(False)
        Me.Frame_Uebergabetyp_5.PerformLayout()
        CType(Me.Frame_Heizungstyp_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Heizungstyp_1.ResumeLayout(False)
        CType(Me.Frame_Heizungstyp_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Heizungstyp_2.ResumeLayout(False)
        CType(Me.Text_Anzahl_Ventilatoren_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame_Heizungstyp_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Heizungstyp_3.ResumeLayout(False)
        CType(Me.Frame_Heizungstyp_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Frame_Verteilung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Verteilung.ResumeLayout(False)
        Me.Frame_Verteilung.PerformLayout()
        CType(Me.Text_Energieeffizienzindex_Pumpe_EEI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Heizkoerpermassestrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Frame_Speicherung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Speicherung.ResumeLayout(False)
        Me.Frame_Speicherung.PerformLayout()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.Frame_Solaranlage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Solaranlage.ResumeLayout(False)
        Me.UltraTabPageControl12.ResumeLayout(False)
        CType(Me.Frame_EE2024, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_EE2024.ResumeLayout(False)
        Me.Frame_EE2024.PerformLayout()
        CType(Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        CType(Me.Frame_Referenzanlage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Referenzanlage.ResumeLayout(False)
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        Me.UltraTabPageControl11.ResumeLayout(False)
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
