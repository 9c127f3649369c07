Partial Class Form_Anlage_Heizung_Detail
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.Auswahl_Hallenheizung_Art_5.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Hallenheizung_Art_5.Name = "Auswahl_Hallenheizung_Art_5"
        Me.Auswahl_Hallenheizung_Art_5.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Hallenheizung_Art_5.TabIndex = 0
        '
        'Label_Hallenheizung_Art_5
        '
        Me.Label_Hallenheizung_Art_5.BackColor = System.Drawing.Color.Transparent
        Me.Label_Hallenheizung_Art_5.Location = New System.Drawing.Point(23, 35)
        Me.Label_Hallenheizung_Art_5.Name = "Label_Hallenheizung_Art_5"
        Me.Label_Hallenheizung_Art_5.Size = New System.Drawing.Size(216, 16)
        Me.Label_Hallenheizung_Art_5.TabIndex = 154
        Me.Label_Hallenheizung_Art_5.Text = "Art der Hallenheizung"
        Me.Label_Hallenheizung_Art_5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Frame_Heizungstyp_1
        '
        Me.Frame_Heizungstyp_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Frame_Heizungstyp_1.Controls.Add(Me.Auswahl_indirektes_System_Art_5)
        Me.Frame_Heizungstyp_1.Controls.Add(Me.Label_System_Art_5)
        Me.Frame_Heizungstyp_1.Controls.Add(Me.Auswahl_Luftverteilung_Art_5)
        Me.Frame_Heizungstyp_1.Controls.Add(Me.Auswahl_direktes_System_Art_5)
        Me.Frame_Heizungstyp_1.Controls.Add(Me.Label_Luftverteilung_Art_5)
        Me.Frame_Heizungstyp_1.Controls.Add(Me.Label_Hallenheizung_System_5)
        Me.Frame_Heizungstyp_1.Controls.Add(Me.Auswahl_Anordnung_Luftauslaesse_5)
        Me.Frame_Heizungstyp_1.Controls.Add(Me.Auswahl_Hallenheizung_System_5)
        Me.Frame_Heizungstyp_1.Controls.Add(Me.Label_Anordnung_Luftauslaesse_5)
        Me.Frame_Heizungstyp_1.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Heizungstyp_1.Location = New System.Drawing.Point(12, 237)
        Me.Frame_Heizungstyp_1.Name = "Frame_Heizungstyp_1"
        Me.Frame_Heizungstyp_1.Size = New System.Drawing.Size(620, 194)
        Me.Frame_Heizungstyp_1.TabIndex = 3
        Me.Frame_Heizungstyp_1.Text = "Warmluftheizung"
        Me.Frame_Heizungstyp_1.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Auswahl_indirektes_System_Art_5
        '
        Me.Auswahl_indirektes_System_Art_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_indirektes_System_Art_5.DropDownHeight = 250
        Me.Auswahl_indirektes_System_Art_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_indirektes_System_Art_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_indirektes_System_Art_5.IntegralHeight = False
        Me.Auswahl_indirektes_System_Art_5.Location = New System.Drawing.Point(239, 55)
        Me.Auswahl_indirektes_System_Art_5.Name = "Auswahl_indirektes_System_Art_5"
        Me.Auswahl_indirektes_System_Art_5.Size = New System.Drawing.Size(372, 21)
        Me.Auswahl_indirektes_System_Art_5.TabIndex = 3
        '
        'Label_System_Art_5
        '
        Me.Label_System_Art_5.BackColor = System.Drawing.Color.Transparent
        Me.Label_System_Art_5.Location = New System.Drawing.Point(17, 56)
        Me.Label_System_Art_5.Name = "Label_System_Art_5"
        Me.Label_System_Art_5.Size = New System.Drawing.Size(216, 16)
        Me.Label_System_Art_5.TabIndex = 167
        Me.Label_System_Art_5.Text = "Art des Systems"
        Me.Label_System_Art_5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Luftverteilung_Art_5
        '
        Me.Auswahl_Luftverteilung_Art_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Luftverteilung_Art_5.DropDownHeight = 250
        Me.Auswahl_Luftverteilung_Art_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Luftverteilung_Art_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Luftverteilung_Art_5.IntegralHeight = False
        Me.Auswahl_Luftverteilung_Art_5.Location = New System.Drawing.Point(239, 109)
        Me.Auswahl_Luftverteilung_Art_5.Name = "Auswahl_Luftverteilung_Art_5"
        Me.Auswahl_Luftverteilung_Art_5.Size = New System.Drawing.Size(372, 21)
        Me.Auswahl_Luftverteilung_Art_5.TabIndex = 2
        '
        'Auswahl_direktes_System_Art_5
        '
        Me.Auswahl_direktes_System_Art_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_direktes_System_Art_5.DropDownHeight = 250
        Me.Auswahl_direktes_System_Art_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_direktes_System_Art_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_direktes_System_Art_5.IntegralHeight = False
        Me.Auswahl_direktes_System_Art_5.Location = New System.Drawing.Point(239, 55)
        Me.Auswahl_direktes_System_Art_5.Name = "Auswahl_direktes_System_Art_5"
        Me.Auswahl_direktes_System_Art_5.Size = New System.Drawing.Size(372, 21)
        Me.Auswahl_direktes_System_Art_5.TabIndex = 166
        Me.Auswahl_direktes_System_Art_5.Visible = False
        '
        'Label_Luftverteilung_Art_5
        '
        Me.Label_Luftverteilung_Art_5.BackColor = System.Drawing.Color.Transparent
        Me.Label_Luftverteilung_Art_5.Location = New System.Drawing.Point(17, 110)
        Me.Label_Luftverteilung_Art_5.Name = "Label_Luftverteilung_Art_5"
        Me.Label_Luftverteilung_Art_5.Size = New System.Drawing.Size(216, 16)
        Me.Label_Luftverteilung_Art_5.TabIndex = 163
        Me.Label_Luftverteilung_Art_5.Text = "Art der Luftverteilung"
        Me.Label_Luftverteilung_Art_5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Hallenheizung_System_5
        '
        Me.Label_Hallenheizung_System_5.BackColor = System.Drawing.Color.Transparent
        Me.Label_Hallenheizung_System_5.Location = New System.Drawing.Point(17, 29)
        Me.Label_Hallenheizung_System_5.Name = "Label_Hallenheizung_System_5"
        Me.Label_Hallenheizung_System_5.Size = New System.Drawing.Size(216, 16)
        Me.Label_Hallenheizung_System_5.TabIndex = 156
        Me.Label_Hallenheizung_System_5.Text = "System"
        Me.Label_Hallenheizung_System_5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Anordnung_Luftauslaesse_5
        '
        Me.Auswahl_Anordnung_Luftauslaesse_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Anordnung_Luftauslaesse_5.DropDownHeight = 250
        Me.Auswahl_Anordnung_Luftauslaesse_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Anordnung_Luftauslaesse_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Anordnung_Luftauslaesse_5.IntegralHeight = False
        Me.Auswahl_Anordnung_Luftauslaesse_5.Location = New System.Drawing.Point(239, 82)
        Me.Auswahl_Anordnung_Luftauslaesse_5.Name = "Auswahl_Anordnung_Luftauslaesse_5"
        Me.Auswahl_Anordnung_Luftauslaesse_5.Size = New System.Drawing.Size(372, 21)
        Me.Auswahl_Anordnung_Luftauslaesse_5.TabIndex = 1
        '
        'Auswahl_Hallenheizung_System_5
        '
        Me.Auswahl_Hallenheizung_System_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Hallenheizung_System_5.DropDownHeight = 250
        Me.Auswahl_Hallenheizung_System_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Hallenheizung_System_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Hallenheizung_System_5.IntegralHeight = False
        Me.Auswahl_Hallenheizung_System_5.Location = New System.Drawing.Point(239, 28)
        Me.Auswahl_Hallenheizung_System_5.Name = "Auswahl_Hallenheizung_System_5"
        Me.Auswahl_Hallenheizung_System_5.Size = New System.Drawing.Size(372, 21)
        Me.Auswahl_Hallenheizung_System_5.TabIndex = 0
        '
        'Label_Anordnung_Luftauslaesse_5
        '
        Me.Label_Anordnung_Luftauslaesse_5.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anordnung_Luftauslaesse_5.Location = New System.Drawing.Point(17, 83)
        Me.Label_Anordnung_Luftauslaesse_5.Name = "Label_Anordnung_Luftauslaesse_5"
        Me.Label_Anordnung_Luftauslaesse_5.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anordnung_Luftauslaesse_5.TabIndex = 161
        Me.Label_Anordnung_Luftauslaesse_5.Text = "Anordnung der Luftauslässe"
        Me.Label_Anordnung_Luftauslaesse_5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Frame_Heizungstyp_2
        '
        Me.Frame_Heizungstyp_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Frame_Heizungstyp_2.Controls.Add(Me.Text_Anzahl_Ventilatoren_5)
        Me.Frame_Heizungstyp_2.Controls.Add(Me.Label_Anzahl_Ventilatoren_5)
        Me.Frame_Heizungstyp_2.Controls.Add(Me.Label_Waermestrahlers_Art_5)
        Me.Frame_Heizungstyp_2.Controls.Add(Me.Auswahl_Waermestrahlers_Art_5)
        Me.Frame_Heizungstyp_2.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Heizungstyp_2.Location = New System.Drawing.Point(12, 237)
        Me.Frame_Heizungstyp_2.Name = "Frame_Heizungstyp_2"
        Me.Frame_Heizungstyp_2.Size = New System.Drawing.Size(620, 194)
        Me.Frame_Heizungstyp_2.TabIndex = 3
        Me.Frame_Heizungstyp_2.Text = "Strahlungsheizung"
        Me.Frame_Heizungstyp_2.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        Me.Frame_Heizungstyp_2.Visible = False
        '
        'Text_Anzahl_Ventilatoren_5
        '
        Me.Text_Anzahl_Ventilatoren_5.Location = New System.Drawing.Point(239, 55)
        Me.Text_Anzahl_Ventilatoren_5.Name = "Text_Anzahl_Ventilatoren_5"
        Me.Text_Anzahl_Ventilatoren_5.ReadOnly = True
        Me.Text_Anzahl_Ventilatoren_5.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Ventilatoren_5.TabIndex = 1
        Me.Text_Anzahl_Ventilatoren_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Anzahl_Ventilatoren_5
        '
        Me.Label_Anzahl_Ventilatoren_5.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Ventilatoren_5.Location = New System.Drawing.Point(17, 55)
        Me.Label_Anzahl_Ventilatoren_5.Name = "Label_Anzahl_Ventilatoren_5"
        Me.Label_Anzahl_Ventilatoren_5.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anzahl_Ventilatoren_5.TabIndex = 164
        Me.Label_Anzahl_Ventilatoren_5.Text = "Anzahl der Geräte"
        Me.Label_Anzahl_Ventilatoren_5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Waermestrahlers_Art_5
        '
        Me.Label_Waermestrahlers_Art_5.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermestrahlers_Art_5.Location = New System.Drawing.Point(17, 29)
        Me.Label_Waermestrahlers_Art_5.Name = "Label_Waermestrahlers_Art_5"
        Me.Label_Waermestrahlers_Art_5.Size = New System.Drawing.Size(216, 16)
        Me.Label_Waermestrahlers_Art_5.TabIndex = 158
        Me.Label_Waermestrahlers_Art_5.Text = "Art des Wärmestrahlers"
        Me.Label_Waermestrahlers_Art_5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Waermestrahlers_Art_5
        '
        Me.Auswahl_Waermestrahlers_Art_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Waermestrahlers_Art_5.DropDownHeight = 250
        Me.Auswahl_Waermestrahlers_Art_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Waermestrahlers_Art_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Waermestrahlers_Art_5.IntegralHeight = False
        Me.Auswahl_Waermestrahlers_Art_5.Location = New System.Drawing.Point(239, 28)
        Me.Auswahl_Waermestrahlers_Art_5.Name = "Auswahl_Waermestrahlers_Art_5"
        Me.Auswahl_Waermestrahlers_Art_5.Size = New System.Drawing.Size(372, 21)
        Me.Auswahl_Waermestrahlers_Art_5.TabIndex = 0
        '
        'Frame_Heizungstyp_3
        '
        Me.Frame_Heizungstyp_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Frame_Heizungstyp_3.Controls.Add(Me.Label_Fussbodenheizung_Art_5)
        Me.Frame_Heizungstyp_3.Controls.Add(Me.Auswahl_Fussbodenheizung_Art_5)
        Me.Frame_Heizungstyp_3.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Heizungstyp_3.Location = New System.Drawing.Point(12, 237)
        Me.Frame_Heizungstyp_3.Name = "Frame_Heizungstyp_3"
        Me.Frame_Heizungstyp_3.Size = New System.Drawing.Size(620, 194)
        Me.Frame_Heizungstyp_3.TabIndex = 3
        Me.Frame_Heizungstyp_3.Text = "Fußbodenheizung"
        Me.Frame_Heizungstyp_3.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        Me.Frame_Heizungstyp_3.Visible = False
        '
        'Label_Fussbodenheizung_Art_5
        '
        Me.Label_Fussbodenheizung_Art_5.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fussbodenheizung_Art_5.Location = New System.Drawing.Point(17, 29)
        Me.Label_Fussbodenheizung_Art_5.Name = "Label_Fussbodenheizung_Art_5"
        Me.Label_Fussbodenheizung_Art_5.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fussbodenheizung_Art_5.TabIndex = 158
        Me.Label_Fussbodenheizung_Art_5.Text = "Art des Fußbodenheizung"
        Me.Label_Fussbodenheizung_Art_5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Fussbodenheizung_Art_5
        '
        Me.Auswahl_Fussbodenheizung_Art_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Fussbodenheizung_Art_5.DropDownHeight = 250
        Me.Auswahl_Fussbodenheizung_Art_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Fussbodenheizung_Art_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Fussbodenheizung_Art_5.IntegralHeight = False
        Me.Auswahl_Fussbodenheizung_Art_5.Location = New System.Drawing.Point(239, 28)
        Me.Auswahl_Fussbodenheizung_Art_5.Name = "Auswahl_Fussbodenheizung_Art_5"
        Me.Auswahl_Fussbodenheizung_Art_5.Size = New System.Drawing.Size(372, 21)
        Me.Auswahl_Fussbodenheizung_Art_5.TabIndex = 0
        '
        'Frame_Heizungstyp_4
        '
        Me.Frame_Heizungstyp_4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Frame_Heizungstyp_4.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Heizungstyp_4.Location = New System.Drawing.Point(12, 237)
        Me.Frame_Heizungstyp_4.Name = "Frame_Heizungstyp_4"
        Me.Frame_Heizungstyp_4.Size = New System.Drawing.Size(620, 194)
        Me.Frame_Heizungstyp_4.TabIndex = 4
        Me.Frame_Heizungstyp_4.Text = "Heizkörper (Bestand)"
        Me.Frame_Heizungstyp_4.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        Me.Frame_Heizungstyp_4.Visible = False
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Frame_Verteilung)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(647, 519)
        '
        'Frame_Verteilung
        '
        Me.Frame_Verteilung.Controls.Add(Me.Check_Energieeffizienzindex_Pumpe_EEI)
        Me.Frame_Verteilung.Controls.Add(Me.Text_Energieeffizienzindex_Pumpe_EEI)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Energieeffizienzindex_Pumpe_EEI)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_Anzahl_Heizkoerper)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Anzahl_Heizkoerper)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_hydraulischer_Abgleich_Ein_Rohr_System)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_intermittierende_Betriebsweise)
        Me.Frame_Verteilung.Controls.Add(Me.Check_Strangamaturen_vorhanden)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Strangamaturen_vorhanden)
        Me.Frame_Verteilung.Controls.Add(Me.Check_Waermemengenzaehler_vorhanden)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Waermemengenzaehler_vorhanden)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_hydraulischer_Abgleich)
        Me.Frame_Verteilung.Controls.Add(Me.Label_hydraulischer_Abgleich)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_Gruppe_Berechnung)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Gruppe_Verteilung)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_Art_Berechnung)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Art_Verteilung)
        Me.Frame_Verteilung.Controls.Add(Me.Text_Heizkoerpermassestrom)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Heizkoerpermassestrom)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_Verteilleitungen_Zone)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Verteilleitungen_Zone)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_Pumpenmanagement)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Pumpenmanagement)
        Me.Frame_Verteilung.Controls.Add(Me.Check_Wasserinhalt_kleiner_150)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Wasserinhalt_kleiner_150)
        Me.Frame_Verteilung.Controls.Add(Me.Check_intermittierende_Betriebsweise)
        Me.Frame_Verteilung.Controls.Add(Me.Label_intermittierende_Betriebsweise)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_Pumpenregelung)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Pumpenregelung)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_Auslegung_Heizungspumpe)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Auslegung_Heizungspumpe)
        Me.Frame_Verteilung.Controls.Add(Me.Check_Ueberstromventiele_vorhanden)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Ueberstromventiele_vorhanden)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_Anbindeleitungen)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Anbindeleitungen)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_Verteilleitungen)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Verteilleitungen)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_Strangleitungen)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Strangleitungen)
        Me.Frame_Verteilung.Controls.Add(Me.Auswahl_Netzform)
        Me.Frame_Verteilung.Controls.Add(Me.Label_Netzform)
        Me.Frame_Verteilung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Verteilung.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Verteilung.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Verteilung.Name = "Frame_Verteilung"
        Me.Frame_Verteilung.Size = New System.Drawing.Size(647, 519)
        Me.Frame_Verteilung.TabIndex = 0
        Me.Frame_Verteilung.Text = "Verteilung"
        Me.Frame_Verteilung.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Check_Energieeffizienzindex_Pumpe_EEI
        '
        Me.Check_Energieeffizienzindex_Pumpe_EEI.AutoSize = True
        Me.Check_Energieeffizienzindex_Pumpe_EEI.BackColor = System.Drawing.Color.Transparent
        Me.Check_Energieeffizienzindex_Pumpe_EEI.Location = New System.Drawing.Point(588, 386)
        Me.Check_Energieeffizienzindex_Pumpe_EEI.Name = "Check_Energieeffizienzindex_Pumpe_EEI"
        Me.Check_Energieeffizienzindex_Pumpe_EEI.Size = New System.Drawing.Size(15, 14)
        Me.Check_Energieeffizienzindex_Pumpe_EEI.TabIndex = 182
        Me.Check_Energieeffizienzindex_Pumpe_EEI.UseVisualStyleBackColor = False
        '
        'Text_Energieeffizienzindex_Pumpe_EEI
        '
        Me.Text_Energieeffizienzindex_Pumpe_EEI.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Energieeffizienzindex_Pumpe_EEI.DecimalPlaces = 2
        Me.Text_Energieeffizienzindex_Pumpe_EEI.Enabled = False
        Me.Text_Energieeffizienzindex_Pumpe_EEI.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Energieeffizienzindex_Pumpe_EEI.Location = New System.Drawing.Point(502, 384)
        Me.Text_Energieeffizienzindex_Pumpe_EEI.Maximum = New Decimal(New Integer() {10, 0, 0, 65536})
        Me.Text_Energieeffizienzindex_Pumpe_EEI.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Energieeffizienzindex_Pumpe_EEI.Name = "Text_Energieeffizienzindex_Pumpe_EEI"
        Me.Text_Energieeffizienzindex_Pumpe_EEI.ReadOnly = True
        Me.Text_Energieeffizienzindex_Pumpe_EEI.Size = New System.Drawing.Size(80, 20)
        Me.Text_Energieeffizienzindex_Pumpe_EEI.TabIndex = 181
        Me.Text_Energieeffizienzindex_Pumpe_EEI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Energieeffizienzindex_Pumpe_EEI.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.Text_Energieeffizienzindex_Pumpe_EEI.Visible = False
        '
        'Label_Energieeffizienzindex_Pumpe_EEI
        '
        Me.Label_Energieeffizienzindex_Pumpe_EEI.BackColor = System.Drawing.Color.Transparent
        Me.Label_Energieeffizienzindex_Pumpe_EEI.Location = New System.Drawing.Point(305, 384)
        Me.Label_Energieeffizienzindex_Pumpe_EEI.Name = "Label_Energieeffizienzindex_Pumpe_EEI"
        Me.Label_Energieeffizienzindex_Pumpe_EEI.Size = New System.Drawing.Size(191, 16)
        Me.Label_Energieeffizienzindex_Pumpe_EEI.TabIndex = 180
        Me.Label_Energieeffizienzindex_Pumpe_EEI.Text = "Energieeffizienzindex der Pumpe"
        Me.Label_Energieeffizienzindex_Pumpe_EEI.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Energieeffizienzindex_Pumpe_EEI.Visible = False
        '
        'Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System
        '
        Me.Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System.DropDownHeight = 250
        Me.Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System.IntegralHeight = False
        Me.Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System.Location = New System.Drawing.Point(239, 141)
        Me.Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System.Name = "Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System"
        Me.Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System.TabIndex = 4
        '
        'Auswahl_Anzahl_Heizkoerper
        '
        Me.Auswahl_Anzahl_Heizkoerper.DropDownHeight = 250
        Me.Auswahl_Anzahl_Heizkoerper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Anzahl_Heizkoerper.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Anzahl_Heizkoerper.IntegralHeight = False
        Me.Auswahl_Anzahl_Heizkoerper.Location = New System.Drawing.Point(239, 168)
        Me.Auswahl_Anzahl_Heizkoerper.Name = "Auswahl_Anzahl_Heizkoerper"
        Me.Auswahl_Anzahl_Heizkoerper.Size = New System.Drawing.Size(131, 21)
        Me.Auswahl_Anzahl_Heizkoerper.TabIndex = 5
        '
        'Label_Anzahl_Heizkoerper
        '
        Me.Label_Anzahl_Heizkoerper.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Heizkoerper.Location = New System.Drawing.Point(23, 169)
        Me.Label_Anzahl_Heizkoerper.Name = "Label_Anzahl_Heizkoerper"
        Me.Label_Anzahl_Heizkoerper.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anzahl_Heizkoerper.TabIndex = 179
        Me.Label_Anzahl_Heizkoerper.Text = "Anzahl der Heizkörper/Heizflächen"
        Me.Label_Anzahl_Heizkoerper.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_hydraulischer_Abgleich_Ein_Rohr_System
        '
        Me.Auswahl_hydraulischer_Abgleich_Ein_Rohr_System.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_hydraulischer_Abgleich_Ein_Rohr_System.DropDownHeight = 250
        Me.Auswahl_hydraulischer_Abgleich_Ein_Rohr_System.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_hydraulischer_Abgleich_Ein_Rohr_System.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_hydraulischer_Abgleich_Ein_Rohr_System.IntegralHeight = False
        Me.Auswahl_hydraulischer_Abgleich_Ein_Rohr_System.Location = New System.Drawing.Point(239, 141)
        Me.Auswahl_hydraulischer_Abgleich_Ein_Rohr_System.Name = "Auswahl_hydraulischer_Abgleich_Ein_Rohr_System"
        Me.Auswahl_hydraulischer_Abgleich_Ein_Rohr_System.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_hydraulischer_Abgleich_Ein_Rohr_System.TabIndex = 5
        '
        'Auswahl_intermittierende_Betriebsweise
        '
        Me.Auswahl_intermittierende_Betriebsweise.DropDownHeight = 250
        Me.Auswahl_intermittierende_Betriebsweise.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_intermittierende_Betriebsweise.Enabled = False
        Me.Auswahl_intermittierende_Betriebsweise.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_intermittierende_Betriebsweise.IntegralHeight = False
        Me.Auswahl_intermittierende_Betriebsweise.Location = New System.Drawing.Point(308, 412)
        Me.Auswahl_intermittierende_Betriebsweise.Name = "Auswahl_intermittierende_Betriebsweise"
        Me.Auswahl_intermittierende_Betriebsweise.Size = New System.Drawing.Size(188, 21)
        Me.Auswahl_intermittierende_Betriebsweise.TabIndex = 15
        '
        'Check_Strangamaturen_vorhanden
        '
        Me.Check_Strangamaturen_vorhanden.AutoSize = True
        Me.Check_Strangamaturen_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Strangamaturen_vorhanden.Location = New System.Drawing.Point(239, 469)
        Me.Check_Strangamaturen_vorhanden.Name = "Check_Strangamaturen_vorhanden"
        Me.Check_Strangamaturen_vorhanden.Size = New System.Drawing.Size(15, 14)
        Me.Check_Strangamaturen_vorhanden.TabIndex = 17
        Me.Check_Strangamaturen_vorhanden.UseVisualStyleBackColor = False
        '
        'Label_Strangamaturen_vorhanden
        '
        Me.Label_Strangamaturen_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Strangamaturen_vorhanden.Location = New System.Drawing.Point(23, 463)
        Me.Label_Strangamaturen_vorhanden.Name = "Label_Strangamaturen_vorhanden"
        Me.Label_Strangamaturen_vorhanden.Size = New System.Drawing.Size(216, 16)
        Me.Label_Strangamaturen_vorhanden.TabIndex = 176
        Me.Label_Strangamaturen_vorhanden.Text = "Strangamaturen vorhanden"
        Me.Label_Strangamaturen_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Waermemengenzaehler_vorhanden
        '
        Me.Check_Waermemengenzaehler_vorhanden.AutoSize = True
        Me.Check_Waermemengenzaehler_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Waermemengenzaehler_vorhanden.Location = New System.Drawing.Point(239, 442)
        Me.Check_Waermemengenzaehler_vorhanden.Name = "Check_Waermemengenzaehler_vorhanden"
        Me.Check_Waermemengenzaehler_vorhanden.Size = New System.Drawing.Size(15, 14)
        Me.Check_Waermemengenzaehler_vorhanden.TabIndex = 16
        Me.Check_Waermemengenzaehler_vorhanden.UseVisualStyleBackColor = False
        '
        'Label_Waermemengenzaehler_vorhanden
        '
        Me.Label_Waermemengenzaehler_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermemengenzaehler_vorhanden.Location = New System.Drawing.Point(23, 436)
        Me.Label_Waermemengenzaehler_vorhanden.Name = "Label_Waermemengenzaehler_vorhanden"
        Me.Label_Waermemengenzaehler_vorhanden.Size = New System.Drawing.Size(216, 16)
        Me.Label_Waermemengenzaehler_vorhanden.TabIndex = 174
        Me.Label_Waermemengenzaehler_vorhanden.Text = "Wärmemengenzahler vorhanden"
        Me.Label_Waermemengenzaehler_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_hydraulischer_Abgleich
        '
        Me.Auswahl_hydraulischer_Abgleich.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_hydraulischer_Abgleich.DropDownHeight = 250
        Me.Auswahl_hydraulischer_Abgleich.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_hydraulischer_Abgleich.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_hydraulischer_Abgleich.IntegralHeight = False
        Me.Auswahl_hydraulischer_Abgleich.Location = New System.Drawing.Point(239, 114)
        Me.Auswahl_hydraulischer_Abgleich.Name = "Auswahl_hydraulischer_Abgleich"
        Me.Auswahl_hydraulischer_Abgleich.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_hydraulischer_Abgleich.TabIndex = 3
        '
        'Label_hydraulischer_Abgleich
        '
        Me.Label_hydraulischer_Abgleich.BackColor = System.Drawing.Color.Transparent
        Me.Label_hydraulischer_Abgleich.Location = New System.Drawing.Point(23, 115)
        Me.Label_hydraulischer_Abgleich.Name = "Label_hydraulischer_Abgleich"
        Me.Label_hydraulischer_Abgleich.Size = New System.Drawing.Size(216, 16)
        Me.Label_hydraulischer_Abgleich.TabIndex = 172
        Me.Label_hydraulischer_Abgleich.Text = "hydraulischer Abgleich"
        Me.Label_hydraulischer_Abgleich.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Gruppe_Berechnung
        '
        Me.Auswahl_Gruppe_Berechnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Gruppe_Berechnung.DropDownHeight = 250
        Me.Auswahl_Gruppe_Berechnung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Gruppe_Berechnung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Gruppe_Berechnung.IntegralHeight = False
        Me.Auswahl_Gruppe_Berechnung.Location = New System.Drawing.Point(239, 60)
        Me.Auswahl_Gruppe_Berechnung.Name = "Auswahl_Gruppe_Berechnung"
        Me.Auswahl_Gruppe_Berechnung.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Gruppe_Berechnung.TabIndex = 1
        '
        'Label_Gruppe_Verteilung
        '
        Me.Label_Gruppe_Verteilung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gruppe_Verteilung.Location = New System.Drawing.Point(23, 61)
        Me.Label_Gruppe_Verteilung.Name = "Label_Gruppe_Verteilung"
        Me.Label_Gruppe_Verteilung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Gruppe_Verteilung.TabIndex = 170
        Me.Label_Gruppe_Verteilung.Text = "Gruppe"
        Me.Label_Gruppe_Verteilung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Art_Berechnung
        '
        Me.Auswahl_Art_Berechnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Art_Berechnung.DropDownHeight = 250
        Me.Auswahl_Art_Berechnung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Art_Berechnung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Art_Berechnung.IntegralHeight = False
        Me.Auswahl_Art_Berechnung.Location = New System.Drawing.Point(239, 33)
        Me.Auswahl_Art_Berechnung.Name = "Auswahl_Art_Berechnung"
        Me.Auswahl_Art_Berechnung.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Art_Berechnung.TabIndex = 0
        '
        'Label_Art_Verteilung
        '
        Me.Label_Art_Verteilung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Art_Verteilung.Location = New System.Drawing.Point(23, 34)
        Me.Label_Art_Verteilung.Name = "Label_Art_Verteilung"
        Me.Label_Art_Verteilung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Art_Verteilung.TabIndex = 169
        Me.Label_Art_Verteilung.Text = "Verteilungsart"
        Me.Label_Art_Verteilung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Heizkoerpermassestrom
        '
        Me.Text_Heizkoerpermassestrom.BackColor = System.Drawing.SystemColors.Window
        Me.Text_Heizkoerpermassestrom.DecimalPlaces = 2
        Me.Text_Heizkoerpermassestrom.Enabled = False
        Me.Text_Heizkoerpermassestrom.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Heizkoerpermassestrom.Location = New System.Drawing.Point(305, 485)
        Me.Text_Heizkoerpermassestrom.Maximum = New Decimal(New Integer() {4, 0, 0, 65536})
        Me.Text_Heizkoerpermassestrom.Minimum = New Decimal(New Integer() {18, 0, 0, 131072})
        Me.Text_Heizkoerpermassestrom.Name = "Text_Heizkoerpermassestrom"
        Me.Text_Heizkoerpermassestrom.ReadOnly = True
        Me.Text_Heizkoerpermassestrom.Size = New System.Drawing.Size(80, 20)
        Me.Text_Heizkoerpermassestrom.TabIndex = 20
        Me.Text_Heizkoerpermassestrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Heizkoerpermassestrom.Value = New Decimal(New Integer() {4, 0, 0, 65536})
        Me.Text_Heizkoerpermassestrom.Visible = False
        '
        'Label_Heizkoerpermassestrom
        '
        Me.Label_Heizkoerpermassestrom.BackColor = System.Drawing.Color.Transparent
        Me.Label_Heizkoerpermassestrom.Location = New System.Drawing.Point(302, 466)
        Me.Label_Heizkoerpermassestrom.Name = "Label_Heizkoerpermassestrom"
        Me.Label_Heizkoerpermassestrom.Size = New System.Drawing.Size(216, 16)
        Me.Label_Heizkoerpermassestrom.TabIndex = 166
        Me.Label_Heizkoerpermassestrom.Text = "Heizkörpermassestrom"
        Me.Label_Heizkoerpermassestrom.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Heizkoerpermassestrom.Visible = False
        '
        'Auswahl_Verteilleitungen_Zone
        '
        Me.Auswahl_Verteilleitungen_Zone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Verteilleitungen_Zone.DropDownHeight = 250
        Me.Auswahl_Verteilleitungen_Zone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Verteilleitungen_Zone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Verteilleitungen_Zone.IntegralHeight = False
        Me.Auswahl_Verteilleitungen_Zone.Location = New System.Drawing.Point(239, 222)
        Me.Auswahl_Verteilleitungen_Zone.Name = "Auswahl_Verteilleitungen_Zone"
        Me.Auswahl_Verteilleitungen_Zone.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Verteilleitungen_Zone.TabIndex = 7
        '
        'Label_Verteilleitungen_Zone
        '
        Me.Label_Verteilleitungen_Zone.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verteilleitungen_Zone.Location = New System.Drawing.Point(23, 223)
        Me.Label_Verteilleitungen_Zone.Name = "Label_Verteilleitungen_Zone"
        Me.Label_Verteilleitungen_Zone.Size = New System.Drawing.Size(216, 16)
        Me.Label_Verteilleitungen_Zone.TabIndex = 164
        Me.Label_Verteilleitungen_Zone.Text = "Verlegung der Verteilleitungen"
        Me.Label_Verteilleitungen_Zone.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Pumpenmanagement
        '
        Me.Auswahl_Pumpenmanagement.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Pumpenmanagement.DropDownHeight = 250
        Me.Auswahl_Pumpenmanagement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Pumpenmanagement.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Pumpenmanagement.IntegralHeight = False
        Me.Auswahl_Pumpenmanagement.Location = New System.Drawing.Point(239, 357)
        Me.Auswahl_Pumpenmanagement.Name = "Auswahl_Pumpenmanagement"
        Me.Auswahl_Pumpenmanagement.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Pumpenmanagement.TabIndex = 12
        '
        'Label_Pumpenmanagement
        '
        Me.Label_Pumpenmanagement.BackColor = System.Drawing.Color.Transparent
        Me.Label_Pumpenmanagement.Location = New System.Drawing.Point(23, 358)
        Me.Label_Pumpenmanagement.Name = "Label_Pumpenmanagement"
        Me.Label_Pumpenmanagement.Size = New System.Drawing.Size(216, 16)
        Me.Label_Pumpenmanagement.TabIndex = 162
        Me.Label_Pumpenmanagement.Text = "Pumpenmanagement"
        Me.Label_Pumpenmanagement.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Wasserinhalt_kleiner_150
        '
        Me.Check_Wasserinhalt_kleiner_150.AutoSize = True
        Me.Check_Wasserinhalt_kleiner_150.BackColor = System.Drawing.Color.Transparent
        Me.Check_Wasserinhalt_kleiner_150.Location = New System.Drawing.Point(239, 496)
        Me.Check_Wasserinhalt_kleiner_150.Name = "Check_Wasserinhalt_kleiner_150"
        Me.Check_Wasserinhalt_kleiner_150.Size = New System.Drawing.Size(15, 14)
        Me.Check_Wasserinhalt_kleiner_150.TabIndex = 18
        Me.Check_Wasserinhalt_kleiner_150.UseVisualStyleBackColor = False
        Me.Check_Wasserinhalt_kleiner_150.Visible = False
        '
        'Label_Wasserinhalt_kleiner_150
        '
        Me.Label_Wasserinhalt_kleiner_150.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wasserinhalt_kleiner_150.Location = New System.Drawing.Point(23, 490)
        Me.Label_Wasserinhalt_kleiner_150.Name = "Label_Wasserinhalt_kleiner_150"
        Me.Label_Wasserinhalt_kleiner_150.Size = New System.Drawing.Size(216, 16)
        Me.Label_Wasserinhalt_kleiner_150.TabIndex = 160
        Me.Label_Wasserinhalt_kleiner_150.Text = "Wasserinhalt kleiner als 150ml/kW"
        Me.Label_Wasserinhalt_kleiner_150.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Wasserinhalt_kleiner_150.Visible = False
        '
        'Check_intermittierende_Betriebsweise
        '
        Me.Check_intermittierende_Betriebsweise.AutoSize = True
        Me.Check_intermittierende_Betriebsweise.BackColor = System.Drawing.Color.Transparent
        Me.Check_intermittierende_Betriebsweise.Location = New System.Drawing.Point(239, 416)
        Me.Check_intermittierende_Betriebsweise.Name = "Check_intermittierende_Betriebsweise"
        Me.Check_intermittierende_Betriebsweise.Size = New System.Drawing.Size(15, 14)
        Me.Check_intermittierende_Betriebsweise.TabIndex = 14
        Me.Check_intermittierende_Betriebsweise.UseVisualStyleBackColor = False
        '
        'Label_intermittierende_Betriebsweise
        '
        Me.Label_intermittierende_Betriebsweise.BackColor = System.Drawing.Color.Transparent
        Me.Label_intermittierende_Betriebsweise.Location = New System.Drawing.Point(23, 410)
        Me.Label_intermittierende_Betriebsweise.Name = "Label_intermittierende_Betriebsweise"
        Me.Label_intermittierende_Betriebsweise.Size = New System.Drawing.Size(216, 16)
        Me.Label_intermittierende_Betriebsweise.TabIndex = 158
        Me.Label_intermittierende_Betriebsweise.Text = "intermittierende Betriebsweise"
        Me.Label_intermittierende_Betriebsweise.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Pumpenregelung
        '
        Me.Auswahl_Pumpenregelung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Pumpenregelung.DropDownHeight = 250
        Me.Auswahl_Pumpenregelung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Pumpenregelung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Pumpenregelung.IntegralHeight = False
        Me.Auswahl_Pumpenregelung.Location = New System.Drawing.Point(239, 330)
        Me.Auswahl_Pumpenregelung.Name = "Auswahl_Pumpenregelung"
        Me.Auswahl_Pumpenregelung.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Pumpenregelung.TabIndex = 11
        '
        'Label_Pumpenregelung
        '
        Me.Label_Pumpenregelung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Pumpenregelung.Location = New System.Drawing.Point(23, 331)
        Me.Label_Pumpenregelung.Name = "Label_Pumpenregelung"
        Me.Label_Pumpenregelung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Pumpenregelung.TabIndex = 150
        Me.Label_Pumpenregelung.Text = "Pumpenregelung"
        Me.Label_Pumpenregelung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Auslegung_Heizungspumpe
        '
        Me.Auswahl_Auslegung_Heizungspumpe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Auslegung_Heizungspumpe.DropDownHeight = 250
        Me.Auswahl_Auslegung_Heizungspumpe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Auslegung_Heizungspumpe.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Auslegung_Heizungspumpe.IntegralHeight = False
        Me.Auswahl_Auslegung_Heizungspumpe.Location = New System.Drawing.Point(239, 303)
        Me.Auswahl_Auslegung_Heizungspumpe.Name = "Auswahl_Auslegung_Heizungspumpe"
        Me.Auswahl_Auslegung_Heizungspumpe.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Auslegung_Heizungspumpe.TabIndex = 10
        '
        'Label_Auslegung_Heizungspumpe
        '
        Me.Label_Auslegung_Heizungspumpe.BackColor = System.Drawing.Color.Transparent
        Me.Label_Auslegung_Heizungspumpe.Location = New System.Drawing.Point(23, 304)
        Me.Label_Auslegung_Heizungspumpe.Name = "Label_Auslegung_Heizungspumpe"
        Me.Label_Auslegung_Heizungspumpe.Size = New System.Drawing.Size(216, 16)
        Me.Label_Auslegung_Heizungspumpe.TabIndex = 148
        Me.Label_Auslegung_Heizungspumpe.Text = "Auslegung der Heizungspumpe"
        Me.Label_Auslegung_Heizungspumpe.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Ueberstromventiele_vorhanden
        '
        Me.Check_Ueberstromventiele_vorhanden.AutoSize = True
        Me.Check_Ueberstromventiele_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Ueberstromventiele_vorhanden.Location = New System.Drawing.Point(239, 390)
        Me.Check_Ueberstromventiele_vorhanden.Name = "Check_Ueberstromventiele_vorhanden"
        Me.Check_Ueberstromventiele_vorhanden.Size = New System.Drawing.Size(15, 14)
        Me.Check_Ueberstromventiele_vorhanden.TabIndex = 13
        Me.Check_Ueberstromventiele_vorhanden.UseVisualStyleBackColor = False
        '
        'Label_Ueberstromventiele_vorhanden
        '
        Me.Label_Ueberstromventiele_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Ueberstromventiele_vorhanden.Location = New System.Drawing.Point(23, 384)
        Me.Label_Ueberstromventiele_vorhanden.Name = "Label_Ueberstromventiele_vorhanden"
        Me.Label_Ueberstromventiele_vorhanden.Size = New System.Drawing.Size(216, 16)
        Me.Label_Ueberstromventiele_vorhanden.TabIndex = 146
        Me.Label_Ueberstromventiele_vorhanden.Text = "Überstromventiele vorhanden"
        Me.Label_Ueberstromventiele_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Anbindeleitungen
        '
        Me.Auswahl_Anbindeleitungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Anbindeleitungen.DropDownHeight = 250
        Me.Auswahl_Anbindeleitungen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Anbindeleitungen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Anbindeleitungen.IntegralHeight = False
        Me.Auswahl_Anbindeleitungen.Location = New System.Drawing.Point(239, 276)
        Me.Auswahl_Anbindeleitungen.Name = "Auswahl_Anbindeleitungen"
        Me.Auswahl_Anbindeleitungen.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Anbindeleitungen.TabIndex = 9
        '
        'Label_Anbindeleitungen
        '
        Me.Label_Anbindeleitungen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anbindeleitungen.Location = New System.Drawing.Point(23, 277)
        Me.Label_Anbindeleitungen.Name = "Label_Anbindeleitungen"
        Me.Label_Anbindeleitungen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anbindeleitungen.TabIndex = 127
        Me.Label_Anbindeleitungen.Text = "Anbindeleitungen"
        Me.Label_Anbindeleitungen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Verteilleitungen
        '
        Me.Auswahl_Verteilleitungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Verteilleitungen.DropDownHeight = 250
        Me.Auswahl_Verteilleitungen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Verteilleitungen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Verteilleitungen.IntegralHeight = False
        Me.Auswahl_Verteilleitungen.Location = New System.Drawing.Point(239, 195)
        Me.Auswahl_Verteilleitungen.Name = "Auswahl_Verteilleitungen"
        Me.Auswahl_Verteilleitungen.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Verteilleitungen.TabIndex = 6
        '
        'Label_Verteilleitungen
        '
        Me.Label_Verteilleitungen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Verteilleitungen.Location = New System.Drawing.Point(23, 196)
        Me.Label_Verteilleitungen.Name = "Label_Verteilleitungen"
        Me.Label_Verteilleitungen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Verteilleitungen.TabIndex = 126
        Me.Label_Verteilleitungen.Text = "Verteilleitungen"
        Me.Label_Verteilleitungen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Strangleitungen
        '
        Me.Auswahl_Strangleitungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Strangleitungen.DropDownHeight = 250
        Me.Auswahl_Strangleitungen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Strangleitungen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Strangleitungen.IntegralHeight = False
        Me.Auswahl_Strangleitungen.Location = New System.Drawing.Point(239, 249)
        Me.Auswahl_Strangleitungen.Name = "Auswahl_Strangleitungen"
        Me.Auswahl_Strangleitungen.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Strangleitungen.TabIndex = 8
        '
        'Label_Strangleitungen
        '
        Me.Label_Strangleitungen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Strangleitungen.Location = New System.Drawing.Point(23, 250)
        Me.Label_Strangleitungen.Name = "Label_Strangleitungen"
        Me.Label_Strangleitungen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Strangleitungen.TabIndex = 125
        Me.Label_Strangleitungen.Text = "Strangleitungen"
        Me.Label_Strangleitungen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Netzform
        '
        Me.Auswahl_Netzform.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Netzform.DropDownHeight = 250
        Me.Auswahl_Netzform.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Netzform.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Netzform.IntegralHeight = False
        Me.Auswahl_Netzform.Location = New System.Drawing.Point(239, 87)
        Me.Auswahl_Netzform.Name = "Auswahl_Netzform"
        Me.Auswahl_Netzform.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Netzform.TabIndex = 2
        '
        'Label_Netzform
        '
        Me.Label_Netzform.BackColor = System.Drawing.Color.Transparent
        Me.Label_Netzform.Location = New System.Drawing.Point(23, 88)
        Me.Label_Netzform.Name = "Label_Netzform"
        Me.Label_Netzform.Size = New System.Drawing.Size(216, 16)
        Me.Label_Netzform.TabIndex = 121
        Me.Label_Netzform.Text = "Netzform"
        Me.Label_Netzform.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Frame_Speicherung)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(647, 519)
        '
        'Frame_Speicherung
        '
        Me.Frame_Speicherung.Controls.Add(Me.Auswahl_Speichertyp)
        Me.Frame_Speicherung.Controls.Add(Me.Label_Speichertyp)
        Me.Frame_Speicherung.Controls.Add(Me.Auswahl_Speicher_Zone)
        Me.Frame_Speicherung.Controls.Add(Me.Label_Speicher_Zone)
        Me.Frame_Speicherung.Controls.Add(Me.Check_Speicher_selber_Raum)
        Me.Frame_Speicherung.Controls.Add(Me.Label_Speicher_selber_Raum)
        Me.Frame_Speicherung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Speicherung.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Speicherung.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Speicherung.Name = "Frame_Speicherung"
        Me.Frame_Speicherung.Size = New System.Drawing.Size(647, 519)
        Me.Frame_Speicherung.TabIndex = 0
        Me.Frame_Speicherung.Text = "Speicherung"
        Me.Frame_Speicherung.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Auswahl_Speichertyp
        '
        Me.Auswahl_Speichertyp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Speichertyp.DropDownHeight = 250
        Me.Auswahl_Speichertyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Speichertyp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Speichertyp.IntegralHeight = False
        Me.Auswahl_Speichertyp.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Speichertyp.Name = "Auswahl_Speichertyp"
        Me.Auswahl_Speichertyp.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Speichertyp.TabIndex = 0
        '
        'Label_Speichertyp
        '
        Me.Label_Speichertyp.BackColor = System.Drawing.Color.Transparent
        Me.Label_Speichertyp.Location = New System.Drawing.Point(23, 35)
        Me.Label_Speichertyp.Name = "Label_Speichertyp"
        Me.Label_Speichertyp.Size = New System.Drawing.Size(216, 16)
        Me.Label_Speichertyp.TabIndex = 147
        Me.Label_Speichertyp.Text = "Speichertyp"
        Me.Label_Speichertyp.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Speicher_Zone
        '
        Me.Auswahl_Speicher_Zone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Speicher_Zone.DropDownHeight = 250
        Me.Auswahl_Speicher_Zone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Speicher_Zone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Speicher_Zone.IntegralHeight = False
        Me.Auswahl_Speicher_Zone.Location = New System.Drawing.Point(239, 86)
        Me.Auswahl_Speicher_Zone.Name = "Auswahl_Speicher_Zone"
        Me.Auswahl_Speicher_Zone.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Speicher_Zone.TabIndex = 2
        '
        'Label_Speicher_Zone
        '
        Me.Label_Speicher_Zone.BackColor = System.Drawing.Color.Transparent
        Me.Label_Speicher_Zone.Location = New System.Drawing.Point(23, 87)
        Me.Label_Speicher_Zone.Name = "Label_Speicher_Zone"
        Me.Label_Speicher_Zone.Size = New System.Drawing.Size(216, 16)
        Me.Label_Speicher_Zone.TabIndex = 145
        Me.Label_Speicher_Zone.Text = "Aufstellungsort (Zone)"
        Me.Label_Speicher_Zone.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Speicher_selber_Raum
        '
        Me.Check_Speicher_selber_Raum.AutoSize = True
        Me.Check_Speicher_selber_Raum.BackColor = System.Drawing.Color.Transparent
        Me.Check_Speicher_selber_Raum.Location = New System.Drawing.Point(239, 65)
        Me.Check_Speicher_selber_Raum.Name = "Check_Speicher_selber_Raum"
        Me.Check_Speicher_selber_Raum.Size = New System.Drawing.Size(15, 14)
        Me.Check_Speicher_selber_Raum.TabIndex = 1
        Me.Check_Speicher_selber_Raum.UseVisualStyleBackColor = False
        '
        'Label_Speicher_selber_Raum
        '
        Me.Label_Speicher_selber_Raum.BackColor = System.Drawing.Color.Transparent
        Me.Label_Speicher_selber_Raum.Location = New System.Drawing.Point(23, 62)
        Me.Label_Speicher_selber_Raum.Name = "Label_Speicher_selber_Raum"
        Me.Label_Speicher_selber_Raum.Size = New System.Drawing.Size(216, 16)
        Me.Label_Speicher_selber_Raum.TabIndex = 142
        Me.Label_Speicher_selber_Raum.Text = "Speicher und Erzeuger im selben Raum"
        Me.Label_Speicher_selber_Raum.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.UltraTabControl1)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
    End Sub

End Class
