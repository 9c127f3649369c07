Partial Class Form_Anlage_Heizung_Detail
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'Text_Anzahl_Antriebe_3
        '
        Me.Text_Anzahl_Antriebe_3.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Antriebe_3.TabIndex = 4
        Me.Text_Anzahl_Antriebe_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Anzahl_Antriebe_3
        '
        Me.Label_Anzahl_Antriebe_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Antriebe_3.Location = New System.Drawing.Point(22, 278)
        Me.Label_Anzahl_Antriebe_3.Name = "Label_Anzahl_Antriebe_3"
        Me.Label_Anzahl_Antriebe_3.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anzahl_Antriebe_3.TabIndex = 0
        Me.Label_Anzahl_Antriebe_3.Text = "Anzahl der Antriebe"
        Me.Label_Anzahl_Antriebe_3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Regelung_Art_3
        '
        Me.Label_Regelung_Art_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Regelung_Art_3.Location = New System.Drawing.Point(23, 89)
        Me.Label_Regelung_Art_3.Name = "Label_Regelung_Art_3"
        Me.Label_Regelung_Art_3.Size = New System.Drawing.Size(216, 16)
        Me.Label_Regelung_Art_3.TabIndex = 140
        Me.Label_Regelung_Art_3.Text = "Art der Regelung"
        Me.Label_Regelung_Art_3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Heizkreisanordnung_3
        '
        Me.Auswahl_Heizkreisanordnung_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Heizkreisanordnung_3.DropDownHeight = 250
        Me.Auswahl_Heizkreisanordnung_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Heizkreisanordnung_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Heizkreisanordnung_3.IntegralHeight = False
        Me.Auswahl_Heizkreisanordnung_3.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Heizkreisanordnung_3.Name = "Auswahl_Heizkreisanordnung_3"
        Me.Auswahl_Heizkreisanordnung_3.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Heizkreisanordnung_3.TabIndex = 0
        '
        'Label_Heizkreisanordnung_3
        '
        Me.Label_Heizkreisanordnung_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Heizkreisanordnung_3.Location = New System.Drawing.Point(23, 35)
        Me.Label_Heizkreisanordnung_3.Name = "Label_Heizkreisanordnung_3"
        Me.Label_Heizkreisanordnung_3.Size = New System.Drawing.Size(216, 16)
        Me.Label_Heizkreisanordnung_3.TabIndex = 139
        Me.Label_Heizkreisanordnung_3.Text = "Heizkreisanordnung"
        Me.Label_Heizkreisanordnung_3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Frame_Uebergabetyp_2
        '
        Me.Frame_Uebergabetyp_2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Check_Zu_Abluft_vorhanden_FBH)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Label_Zu_Abluft_vorhanden_FBH)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Label8)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Check_Zertifizierte_Produkte_FBH)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Label_Zertifizierte_Produkte_FBH)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Auswahl_Einzelraumregelsystem_FBH)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Label_Einzelraumregelsystem_FBH)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Check_erhoehte_Strahlung_FBH)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Label_erhoehte_Strahlung_FBH)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Check_intermittierende_Betriebsweise_2)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Label_intermittierende_Betriebsweise_2)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Text_Anzahl_Pumpen_2)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Label_Anzahl_Pumpen_2)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Text_Anzahl_Ventilatoren_2)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Label_Anzahl_Ventilatoren_2)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Auswahl_Antriebe_Art_2)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Label_Antriebe_Art_2)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Auswahl_Regelung_Art_Elektro_2)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Auswahl_Daemmung_Art_2)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Label_Daemmung_Art_2)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Auswahl_Flaechenheizung_System_2)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Label_Flaechenheizung_System_2)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Text_Anzahl_Antriebe_2)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Label_Anzahl_Antriebe_2)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Auswahl_Regelung_Art_Wasser_2)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Label_Regelung_Art_2)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Auswahl_Waermetraegermedium_2)
        Me.Frame_Uebergabetyp_2.Controls.Add(Me.Label_Waermetraegermedium_2)
        Me.Frame_Uebergabetyp_2.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Uebergabetyp_2.Location = New System.Drawing.Point(0, 76)
        Me.Frame_Uebergabetyp_2.Name = "Frame_Uebergabetyp_2"
        Me.Frame_Uebergabetyp_2.Size = New System.Drawing.Size(647, 447)
        Me.Frame_Uebergabetyp_2.TabIndex = 1
        Me.Frame_Uebergabetyp_2.Text = "Flächenheizung (bauteilintegriert)"
        Me.Frame_Uebergabetyp_2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        Me.Frame_Uebergabetyp_2.Visible = False
        '
        'Check_Zu_Abluft_vorhanden_FBH
        '
        Me.Check_Zu_Abluft_vorhanden_FBH.AutoSize = True
        Me.Check_Zu_Abluft_vorhanden_FBH.BackColor = System.Drawing.Color.Transparent
        Me.Check_Zu_Abluft_vorhanden_FBH.Location = New System.Drawing.Point(241, 256)
        Me.Check_Zu_Abluft_vorhanden_FBH.Name = "Check_Zu_Abluft_vorhanden_FBH"
        Me.Check_Zu_Abluft_vorhanden_FBH.Size = New System.Drawing.Size(15, 14)
        Me.Check_Zu_Abluft_vorhanden_FBH.TabIndex = 8
        Me.Check_Zu_Abluft_vorhanden_FBH.UseVisualStyleBackColor = False
        '
        'Label_Zu_Abluft_vorhanden_FBH
        '
        Me.Label_Zu_Abluft_vorhanden_FBH.BackColor = System.Drawing.Color.Transparent
        Me.Label_Zu_Abluft_vorhanden_FBH.Location = New System.Drawing.Point(24, 255)
        Me.Label_Zu_Abluft_vorhanden_FBH.Name = "Label_Zu_Abluft_vorhanden_FBH"
        Me.Label_Zu_Abluft_vorhanden_FBH.Size = New System.Drawing.Size(216, 16)
        Me.Label_Zu_Abluft_vorhanden_FBH.TabIndex = 200
        Me.Label_Zu_Abluft_vorhanden_FBH.Text = "Zu-Abluft-Anlage vorhanden"
        Me.Label_Zu_Abluft_vorhanden_FBH.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(22, 281)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(216, 16)
        Me.Label8.TabIndex = 198
        Me.Label8.Text = "Zusätzliche Hilfsenergie"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Zertifizierte_Produkte_FBH
        '
        Me.Check_Zertifizierte_Produkte_FBH.AutoSize = True
        Me.Check_Zertifizierte_Produkte_FBH.BackColor = System.Drawing.Color.Transparent
        Me.Check_Zertifizierte_Produkte_FBH.Location = New System.Drawing.Point(240, 118)
        Me.Check_Zertifizierte_Produkte_FBH.Name = "Check_Zertifizierte_Produkte_FBH"
        Me.Check_Zertifizierte_Produkte_FBH.Size = New System.Drawing.Size(15, 14)
        Me.Check_Zertifizierte_Produkte_FBH.TabIndex = 3
        Me.Check_Zertifizierte_Produkte_FBH.UseVisualStyleBackColor = False
        '
        'Label_Zertifizierte_Produkte_FBH
        '
        Me.Label_Zertifizierte_Produkte_FBH.BackColor = System.Drawing.Color.Transparent
        Me.Label_Zertifizierte_Produkte_FBH.Location = New System.Drawing.Point(24, 117)
        Me.Label_Zertifizierte_Produkte_FBH.Name = "Label_Zertifizierte_Produkte_FBH"
        Me.Label_Zertifizierte_Produkte_FBH.Size = New System.Drawing.Size(216, 16)
        Me.Label_Zertifizierte_Produkte_FBH.TabIndex = 197
        Me.Label_Zertifizierte_Produkte_FBH.Text = "Zertifizierte Produkte"
        Me.Label_Zertifizierte_Produkte_FBH.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Einzelraumregelsystem_FBH
        '
        Me.Auswahl_Einzelraumregelsystem_FBH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Einzelraumregelsystem_FBH.DropDownHeight = 250
        Me.Auswahl_Einzelraumregelsystem_FBH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Einzelraumregelsystem_FBH.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Einzelraumregelsystem_FBH.IntegralHeight = False
        Me.Auswahl_Einzelraumregelsystem_FBH.Location = New System.Drawing.Point(239, 198)
        Me.Auswahl_Einzelraumregelsystem_FBH.Name = "Auswahl_Einzelraumregelsystem_FBH"
        Me.Auswahl_Einzelraumregelsystem_FBH.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Einzelraumregelsystem_FBH.TabIndex = 6
        '
        'Label_Einzelraumregelsystem_FBH
        '
        Me.Label_Einzelraumregelsystem_FBH.BackColor = System.Drawing.Color.Transparent
        Me.Label_Einzelraumregelsystem_FBH.Location = New System.Drawing.Point(23, 199)
        Me.Label_Einzelraumregelsystem_FBH.Name = "Label_Einzelraumregelsystem_FBH"
        Me.Label_Einzelraumregelsystem_FBH.Size = New System.Drawing.Size(216, 16)
        Me.Label_Einzelraumregelsystem_FBH.TabIndex = 195
        Me.Label_Einzelraumregelsystem_FBH.Text = "Einzelraumregelsystem"
        Me.Label_Einzelraumregelsystem_FBH.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_erhoehte_Strahlung_FBH
        '
        Me.Check_erhoehte_Strahlung_FBH.AutoSize = True
        Me.Check_erhoehte_Strahlung_FBH.BackColor = System.Drawing.Color.Transparent
        Me.Check_erhoehte_Strahlung_FBH.Location = New System.Drawing.Point(239, 172)
        Me.Check_erhoehte_Strahlung_FBH.Name = "Check_erhoehte_Strahlung_FBH"
        Me.Check_erhoehte_Strahlung_FBH.Size = New System.Drawing.Size(15, 14)
        Me.Check_erhoehte_Strahlung_FBH.TabIndex = 5
        Me.Check_erhoehte_Strahlung_FBH.UseVisualStyleBackColor = False
        '
        'Label_erhoehte_Strahlung_FBH
        '
        Me.Label_erhoehte_Strahlung_FBH.BackColor = System.Drawing.Color.Transparent
        Me.Label_erhoehte_Strahlung_FBH.Location = New System.Drawing.Point(22, 171)
        Me.Label_erhoehte_Strahlung_FBH.Name = "Label_erhoehte_Strahlung_FBH"
        Me.Label_erhoehte_Strahlung_FBH.Size = New System.Drawing.Size(216, 16)
        Me.Label_erhoehte_Strahlung_FBH.TabIndex = 193
        Me.Label_erhoehte_Strahlung_FBH.Text = "erhöhte Strahlung"
        Me.Label_erhoehte_Strahlung_FBH.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_intermittierende_Betriebsweise_2
        '
        Me.Check_intermittierende_Betriebsweise_2.AutoSize = True
        Me.Check_intermittierende_Betriebsweise_2.BackColor = System.Drawing.Color.Transparent
        Me.Check_intermittierende_Betriebsweise_2.Location = New System.Drawing.Point(240, 145)
        Me.Check_intermittierende_Betriebsweise_2.Name = "Check_intermittierende_Betriebsweise_2"
        Me.Check_intermittierende_Betriebsweise_2.Size = New System.Drawing.Size(15, 14)
        Me.Check_intermittierende_Betriebsweise_2.TabIndex = 4
        Me.Check_intermittierende_Betriebsweise_2.UseVisualStyleBackColor = False
        '
        'Label_intermittierende_Betriebsweise_2
        '
        Me.Label_intermittierende_Betriebsweise_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_intermittierende_Betriebsweise_2.Location = New System.Drawing.Point(24, 144)
        Me.Label_intermittierende_Betriebsweise_2.Name = "Label_intermittierende_Betriebsweise_2"
        Me.Label_intermittierende_Betriebsweise_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_intermittierende_Betriebsweise_2.TabIndex = 189
        Me.Label_intermittierende_Betriebsweise_2.Text = "intermittierende Betriebsweise"
        Me.Label_intermittierende_Betriebsweise_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anzahl_Pumpen_2
        '
        Me.Text_Anzahl_Pumpen_2.Location = New System.Drawing.Point(238, 385)
        Me.Text_Anzahl_Pumpen_2.Name = "Text_Anzahl_Pumpen_2"
        Me.Text_Anzahl_Pumpen_2.ReadOnly = True
        Me.Text_Anzahl_Pumpen_2.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Pumpen_2.TabIndex = 12
        Me.Text_Anzahl_Pumpen_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Anzahl_Pumpen_2.Visible = False
        '
        'Label_Anzahl_Pumpen_2
        '
        Me.Label_Anzahl_Pumpen_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Pumpen_2.Location = New System.Drawing.Point(22, 385)
        Me.Label_Anzahl_Pumpen_2.Name = "Label_Anzahl_Pumpen_2"
        Me.Label_Anzahl_Pumpen_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anzahl_Pumpen_2.TabIndex = 178
        Me.Label_Anzahl_Pumpen_2.Text = "Anzahl der zusätzlichen Pumpen"
        Me.Label_Anzahl_Pumpen_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Anzahl_Pumpen_2.Visible = False
        '
        'Text_Anzahl_Ventilatoren_2
        '
        Me.Text_Anzahl_Ventilatoren_2.Location = New System.Drawing.Point(238, 359)
        Me.Text_Anzahl_Ventilatoren_2.Name = "Text_Anzahl_Ventilatoren_2"
        Me.Text_Anzahl_Ventilatoren_2.ReadOnly = True
        Me.Text_Anzahl_Ventilatoren_2.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Ventilatoren_2.TabIndex = 11
        Me.Text_Anzahl_Ventilatoren_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Anzahl_Ventilatoren_2
        '
        Me.Label_Anzahl_Ventilatoren_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Ventilatoren_2.Location = New System.Drawing.Point(22, 359)
        Me.Label_Anzahl_Ventilatoren_2.Name = "Label_Anzahl_Ventilatoren_2"
        Me.Label_Anzahl_Ventilatoren_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anzahl_Ventilatoren_2.TabIndex = 177
        Me.Label_Anzahl_Ventilatoren_2.Text = "Anzahl der Ventilatoren/Gebläse"
        Me.Label_Anzahl_Ventilatoren_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Antriebe_Art_2
        '
        Me.Auswahl_Antriebe_Art_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Antriebe_Art_2.DropDownHeight = 250
        Me.Auswahl_Antriebe_Art_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Antriebe_Art_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Antriebe_Art_2.IntegralHeight = False
        Me.Auswahl_Antriebe_Art_2.Location = New System.Drawing.Point(238, 332)
        Me.Auswahl_Antriebe_Art_2.Name = "Auswahl_Antriebe_Art_2"
        Me.Auswahl_Antriebe_Art_2.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Antriebe_Art_2.TabIndex = 10
        '
        'Label_Antriebe_Art_2
        '
        Me.Label_Antriebe_Art_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Antriebe_Art_2.Location = New System.Drawing.Point(22, 333)
        Me.Label_Antriebe_Art_2.Name = "Label_Antriebe_Art_2"
        Me.Label_Antriebe_Art_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Antriebe_Art_2.TabIndex = 176
        Me.Label_Antriebe_Art_2.Text = "Art Antriebe elektronische Regelung"
        Me.Label_Antriebe_Art_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Regelung_Art_Elektro_2
        '
        Me.Auswahl_Regelung_Art_Elektro_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Regelung_Art_Elektro_2.DropDownHeight = 250
        Me.Auswahl_Regelung_Art_Elektro_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Regelung_Art_Elektro_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Regelung_Art_Elektro_2.IntegralHeight = False
        Me.Auswahl_Regelung_Art_Elektro_2.Location = New System.Drawing.Point(240, 61)
        Me.Auswahl_Regelung_Art_Elektro_2.Name = "Auswahl_Regelung_Art_Elektro_2"
        Me.Auswahl_Regelung_Art_Elektro_2.Size = New System.Drawing.Size(393, 21)
        Me.Auswahl_Regelung_Art_Elektro_2.TabIndex = 1
        Me.Auswahl_Regelung_Art_Elektro_2.Visible = False
        '
        'Auswahl_Daemmung_Art_2
        '
        Me.Auswahl_Daemmung_Art_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Daemmung_Art_2.DropDownHeight = 250
        Me.Auswahl_Daemmung_Art_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Daemmung_Art_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Daemmung_Art_2.IntegralHeight = False
        Me.Auswahl_Daemmung_Art_2.Location = New System.Drawing.Point(240, 88)
        Me.Auswahl_Daemmung_Art_2.Name = "Auswahl_Daemmung_Art_2"
        Me.Auswahl_Daemmung_Art_2.Size = New System.Drawing.Size(393, 21)
        Me.Auswahl_Daemmung_Art_2.TabIndex = 2
        '
        'Label_Daemmung_Art_2
        '
        Me.Label_Daemmung_Art_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Daemmung_Art_2.Location = New System.Drawing.Point(23, 89)
        Me.Label_Daemmung_Art_2.Name = "Label_Daemmung_Art_2"
        Me.Label_Daemmung_Art_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Daemmung_Art_2.TabIndex = 0
        Me.Label_Daemmung_Art_2.Text = "Art der Dämmung"
        Me.Label_Daemmung_Art_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Flaechenheizung_System_2
        '
        Me.Auswahl_Flaechenheizung_System_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Flaechenheizung_System_2.DropDownHeight = 250
        Me.Auswahl_Flaechenheizung_System_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Flaechenheizung_System_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Flaechenheizung_System_2.IntegralHeight = False
        Me.Auswahl_Flaechenheizung_System_2.Location = New System.Drawing.Point(240, 34)
        Me.Auswahl_Flaechenheizung_System_2.Name = "Auswahl_Flaechenheizung_System_2"
        Me.Auswahl_Flaechenheizung_System_2.Size = New System.Drawing.Size(393, 21)
        Me.Auswahl_Flaechenheizung_System_2.TabIndex = 0
        '
        'Label_Flaechenheizung_System_2
        '
        Me.Label_Flaechenheizung_System_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaechenheizung_System_2.Location = New System.Drawing.Point(23, 35)
        Me.Label_Flaechenheizung_System_2.Name = "Label_Flaechenheizung_System_2"
        Me.Label_Flaechenheizung_System_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Flaechenheizung_System_2.TabIndex = 134
        Me.Label_Flaechenheizung_System_2.Text = "System Flächenheizung"
        Me.Label_Flaechenheizung_System_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anzahl_Antriebe_2
        '
        Me.Text_Anzahl_Antriebe_2.Location = New System.Drawing.Point(238, 306)
        Me.Text_Anzahl_Antriebe_2.Name = "Text_Anzahl_Antriebe_2"
        Me.Text_Anzahl_Antriebe_2.ReadOnly = True
        Me.Text_Anzahl_Antriebe_2.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Antriebe_2.TabIndex = 9
        Me.Text_Anzahl_Antriebe_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Anzahl_Antriebe_2
        '
        Me.Label_Anzahl_Antriebe_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Antriebe_2.Location = New System.Drawing.Point(22, 306)
        Me.Label_Anzahl_Antriebe_2.Name = "Label_Anzahl_Antriebe_2"
        Me.Label_Anzahl_Antriebe_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anzahl_Antriebe_2.TabIndex = 132
        Me.Label_Anzahl_Antriebe_2.Text = "Anzahl der Antriebe"
        Me.Label_Anzahl_Antriebe_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Regelung_Art_Wasser_2
        '
        Me.Auswahl_Regelung_Art_Wasser_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Regelung_Art_Wasser_2.DropDownHeight = 250
        Me.Auswahl_Regelung_Art_Wasser_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Regelung_Art_Wasser_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Regelung_Art_Wasser_2.IntegralHeight = False
        Me.Auswahl_Regelung_Art_Wasser_2.Location = New System.Drawing.Point(239, 61)
        Me.Auswahl_Regelung_Art_Wasser_2.Name = "Auswahl_Regelung_Art_Wasser_2"
        Me.Auswahl_Regelung_Art_Wasser_2.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Regelung_Art_Wasser_2.TabIndex = 3
        '
        'Label_Regelung_Art_2
        '
        Me.Label_Regelung_Art_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Regelung_Art_2.Location = New System.Drawing.Point(23, 62)
        Me.Label_Regelung_Art_2.Name = "Label_Regelung_Art_2"
        Me.Label_Regelung_Art_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Regelung_Art_2.TabIndex = 131
        Me.Label_Regelung_Art_2.Text = "Art der Regelung"
        Me.Label_Regelung_Art_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Waermetraegermedium_2
        '
        Me.Auswahl_Waermetraegermedium_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Waermetraegermedium_2.DropDownHeight = 250
        Me.Auswahl_Waermetraegermedium_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Waermetraegermedium_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Waermetraegermedium_2.IntegralHeight = False
        Me.Auswahl_Waermetraegermedium_2.Location = New System.Drawing.Point(238, 225)
        Me.Auswahl_Waermetraegermedium_2.Name = "Auswahl_Waermetraegermedium_2"
        Me.Auswahl_Waermetraegermedium_2.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Waermetraegermedium_2.TabIndex = 7
        '
        'Label_Waermetraegermedium_2
        '
        Me.Label_Waermetraegermedium_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermetraegermedium_2.Location = New System.Drawing.Point(22, 226)
        Me.Label_Waermetraegermedium_2.Name = "Label_Waermetraegermedium_2"
        Me.Label_Waermetraegermedium_2.Size = New System.Drawing.Size(216, 16)
        Me.Label_Waermetraegermedium_2.TabIndex = 130
        Me.Label_Waermetraegermedium_2.Text = "Wärmeträgermedium"
        Me.Label_Waermetraegermedium_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Frame_Uebergabetyp_1
        '
        Me.Frame_Uebergabetyp_1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Check_Induktionsgeraete_vorhanden_HK)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Label_Induktionsgeraete_vorhanden_HK)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Check_Zu_Abluft_vorhanden_HK)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Label_Zu_Abluft_vorhanden_HK)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Label7)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Check_Zertifizierte_Produkte_HK)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Label_Zertifizierte_Produkte_HK)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Auswahl_Einzelraumregelsystem_HK)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Label_Einzelraumregelsystem_HK)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Check_erhoehte_Strahlung_HK)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Label_erhoehte_Strahlung_HK)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Auswahl_Uebertemperatur)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Label_Uebertemperatur)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Check_intermittierende_Betriebsweise_1)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Label_intermittierende_Betriebsweise_1)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Text_Anzahl_Pumpen_1)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Label_Anzahl_Pumpen_1)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Text_Anzahl_Ventilatoren_1)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Label_Anzahl_Ventilatoren_1)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Auswahl_Antriebe_Art_1)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Label_Antriebe_Art_1)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Text_Anzahl_Antriebe_1)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Label_Anzahl_Antriebe_1)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Auswahl_Regelung_Art_1)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Label_Regelung_Art_1)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Auswahl_Heizkreisanordnung_1)
        Me.Frame_Uebergabetyp_1.Controls.Add(Me.Label_Heizkreisanordnung_1)
        Me.Frame_Uebergabetyp_1.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Uebergabetyp_1.Location = New System.Drawing.Point(0, 76)
        Me.Frame_Uebergabetyp_1.Name = "Frame_Uebergabetyp_1"
        Me.Frame_Uebergabetyp_1.Size = New System.Drawing.Size(647, 447)
        Me.Frame_Uebergabetyp_1.TabIndex = 1
        Me.Frame_Uebergabetyp_1.Text = "Heizkörper (freie Heizflächen)"
        Me.Frame_Uebergabetyp_1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Check_Induktionsgeraete_vorhanden_HK
        '
        Me.Check_Induktionsgeraete_vorhanden_HK.AutoSize = True
        Me.Check_Induktionsgeraete_vorhanden_HK.BackColor = System.Drawing.Color.Transparent
        Me.Check_Induktionsgeraete_vorhanden_HK.Location = New System.Drawing.Point(240, 226)
        Me.Check_Induktionsgeraete_vorhanden_HK.Name = "Check_Induktionsgeraete_vorhanden_HK"
        Me.Check_Induktionsgeraete_vorhanden_HK.Size = New System.Drawing.Size(15, 14)
        Me.Check_Induktionsgeraete_vorhanden_HK.TabIndex = 7
        Me.Check_Induktionsgeraete_vorhanden_HK.UseVisualStyleBackColor = False
        '
        'Label_Induktionsgeraete_vorhanden_HK
        '
        Me.Label_Induktionsgeraete_vorhanden_HK.BackColor = System.Drawing.Color.Transparent
        Me.Label_Induktionsgeraete_vorhanden_HK.Location = New System.Drawing.Point(23, 225)
        Me.Label_Induktionsgeraete_vorhanden_HK.Name = "Label_Induktionsgeraete_vorhanden_HK"
        Me.Label_Induktionsgeraete_vorhanden_HK.Size = New System.Drawing.Size(216, 16)
        Me.Label_Induktionsgeraete_vorhanden_HK.TabIndex = 196
        Me.Label_Induktionsgeraete_vorhanden_HK.Text = "Induktionsgeräte vorhanden"
        Me.Label_Induktionsgeraete_vorhanden_HK.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Zu_Abluft_vorhanden_HK
        '
        Me.Check_Zu_Abluft_vorhanden_HK.AutoSize = True
        Me.Check_Zu_Abluft_vorhanden_HK.BackColor = System.Drawing.Color.Transparent
        Me.Check_Zu_Abluft_vorhanden_HK.Location = New System.Drawing.Point(240, 200)
        Me.Check_Zu_Abluft_vorhanden_HK.Name = "Check_Zu_Abluft_vorhanden_HK"
        Me.Check_Zu_Abluft_vorhanden_HK.Size = New System.Drawing.Size(15, 14)
        Me.Check_Zu_Abluft_vorhanden_HK.TabIndex = 6
        Me.Check_Zu_Abluft_vorhanden_HK.UseVisualStyleBackColor = False
        '
        'Label_Zu_Abluft_vorhanden_HK
        '
        Me.Label_Zu_Abluft_vorhanden_HK.BackColor = System.Drawing.Color.Transparent
        Me.Label_Zu_Abluft_vorhanden_HK.Location = New System.Drawing.Point(23, 199)
        Me.Label_Zu_Abluft_vorhanden_HK.Name = "Label_Zu_Abluft_vorhanden_HK"
        Me.Label_Zu_Abluft_vorhanden_HK.Size = New System.Drawing.Size(216, 16)
        Me.Label_Zu_Abluft_vorhanden_HK.TabIndex = 194
        Me.Label_Zu_Abluft_vorhanden_HK.Text = "Zu-Abluft-Anlage vorhanden"
        Me.Label_Zu_Abluft_vorhanden_HK.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(22, 253)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(216, 16)
        Me.Label7.TabIndex = 192
        Me.Label7.Text = "Zusätzliche Hilfsenergie"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Zertifizierte_Produkte_HK
        '
        Me.Check_Zertifizierte_Produkte_HK.AutoSize = True
        Me.Check_Zertifizierte_Produkte_HK.BackColor = System.Drawing.Color.Transparent
        Me.Check_Zertifizierte_Produkte_HK.Location = New System.Drawing.Point(239, 90)
        Me.Check_Zertifizierte_Produkte_HK.Name = "Check_Zertifizierte_Produkte_HK"
        Me.Check_Zertifizierte_Produkte_HK.Size = New System.Drawing.Size(15, 14)
        Me.Check_Zertifizierte_Produkte_HK.TabIndex = 2
        Me.Check_Zertifizierte_Produkte_HK.UseVisualStyleBackColor = False
        '
        'Label_Zertifizierte_Produkte_HK
        '
        Me.Label_Zertifizierte_Produkte_HK.BackColor = System.Drawing.Color.Transparent
        Me.Label_Zertifizierte_Produkte_HK.Location = New System.Drawing.Point(23, 89)
        Me.Label_Zertifizierte_Produkte_HK.Name = "Label_Zertifizierte_Produkte_HK"
        Me.Label_Zertifizierte_Produkte_HK.Size = New System.Drawing.Size(216, 16)
        Me.Label_Zertifizierte_Produkte_HK.TabIndex = 191
        Me.Label_Zertifizierte_Produkte_HK.Text = "Zertifizierte Produkte"
        Me.Label_Zertifizierte_Produkte_HK.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Einzelraumregelsystem_HK
        '
        Me.Auswahl_Einzelraumregelsystem_HK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Einzelraumregelsystem_HK.DropDownHeight = 250
        Me.Auswahl_Einzelraumregelsystem_HK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Einzelraumregelsystem_HK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Einzelraumregelsystem_HK.IntegralHeight = False
        Me.Auswahl_Einzelraumregelsystem_HK.Location = New System.Drawing.Point(238, 170)
        Me.Auswahl_Einzelraumregelsystem_HK.Name = "Auswahl_Einzelraumregelsystem_HK"
        Me.Auswahl_Einzelraumregelsystem_HK.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Einzelraumregelsystem_HK.TabIndex = 5
        '
        'Label_Einzelraumregelsystem_HK
        '
        Me.Label_Einzelraumregelsystem_HK.BackColor = System.Drawing.Color.Transparent
        Me.Label_Einzelraumregelsystem_HK.Location = New System.Drawing.Point(22, 171)
        Me.Label_Einzelraumregelsystem_HK.Name = "Label_Einzelraumregelsystem_HK"
        Me.Label_Einzelraumregelsystem_HK.Size = New System.Drawing.Size(216, 16)
        Me.Label_Einzelraumregelsystem_HK.TabIndex = 189
        Me.Label_Einzelraumregelsystem_HK.Text = "Einzelraumregelsystem"
        Me.Label_Einzelraumregelsystem_HK.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_erhoehte_Strahlung_HK
        '
        Me.Check_erhoehte_Strahlung_HK.AutoSize = True
        Me.Check_erhoehte_Strahlung_HK.BackColor = System.Drawing.Color.Transparent
        Me.Check_erhoehte_Strahlung_HK.Location = New System.Drawing.Point(239, 144)
        Me.Check_erhoehte_Strahlung_HK.Name = "Check_erhoehte_Strahlung_HK"
        Me.Check_erhoehte_Strahlung_HK.Size = New System.Drawing.Size(15, 14)
        Me.Check_erhoehte_Strahlung_HK.TabIndex = 4
        Me.Check_erhoehte_Strahlung_HK.UseVisualStyleBackColor = False
        '
        'Label_erhoehte_Strahlung_HK
        '
        Me.Label_erhoehte_Strahlung_HK.BackColor = System.Drawing.Color.Transparent
        Me.Label_erhoehte_Strahlung_HK.Location = New System.Drawing.Point(22, 143)
        Me.Label_erhoehte_Strahlung_HK.Name = "Label_erhoehte_Strahlung_HK"
        Me.Label_erhoehte_Strahlung_HK.Size = New System.Drawing.Size(216, 16)
        Me.Label_erhoehte_Strahlung_HK.TabIndex = 187
        Me.Label_erhoehte_Strahlung_HK.Text = "erhöhte Strahlung"
        Me.Label_erhoehte_Strahlung_HK.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Uebertemperatur
        '
        Me.Auswahl_Uebertemperatur.DropDownHeight = 250
        Me.Auswahl_Uebertemperatur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Uebertemperatur.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Uebertemperatur.IntegralHeight = False
        Me.Auswahl_Uebertemperatur.Location = New System.Drawing.Point(484, 410)
        Me.Auswahl_Uebertemperatur.Name = "Auswahl_Uebertemperatur"
        Me.Auswahl_Uebertemperatur.Size = New System.Drawing.Size(88, 21)
        Me.Auswahl_Uebertemperatur.TabIndex = 7
        Me.Auswahl_Uebertemperatur.Visible = False
        '
        'Label_Uebertemperatur
        '
        Me.Label_Uebertemperatur.BackColor = System.Drawing.Color.Transparent
        Me.Label_Uebertemperatur.Location = New System.Drawing.Point(268, 411)
        Me.Label_Uebertemperatur.Name = "Label_Uebertemperatur"
        Me.Label_Uebertemperatur.Size = New System.Drawing.Size(216, 16)
        Me.Label_Uebertemperatur.TabIndex = 185
        Me.Label_Uebertemperatur.Text = "Übertemperatur"
        Me.Label_Uebertemperatur.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Uebertemperatur.Visible = False
        '
        'Check_intermittierende_Betriebsweise_1
        '
        Me.Check_intermittierende_Betriebsweise_1.AutoSize = True
        Me.Check_intermittierende_Betriebsweise_1.BackColor = System.Drawing.Color.Transparent
        Me.Check_intermittierende_Betriebsweise_1.Location = New System.Drawing.Point(239, 117)
        Me.Check_intermittierende_Betriebsweise_1.Name = "Check_intermittierende_Betriebsweise_1"
        Me.Check_intermittierende_Betriebsweise_1.Size = New System.Drawing.Size(15, 14)
        Me.Check_intermittierende_Betriebsweise_1.TabIndex = 3
        Me.Check_intermittierende_Betriebsweise_1.UseVisualStyleBackColor = False
        '
        'Label_intermittierende_Betriebsweise_1
        '
        Me.Label_intermittierende_Betriebsweise_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_intermittierende_Betriebsweise_1.Location = New System.Drawing.Point(23, 116)
        Me.Label_intermittierende_Betriebsweise_1.Name = "Label_intermittierende_Betriebsweise_1"
        Me.Label_intermittierende_Betriebsweise_1.Size = New System.Drawing.Size(216, 16)
        Me.Label_intermittierende_Betriebsweise_1.TabIndex = 183
        Me.Label_intermittierende_Betriebsweise_1.Text = "intermittierende Betriebsweise"
        Me.Label_intermittierende_Betriebsweise_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anzahl_Pumpen_1
        '
        Me.Text_Anzahl_Pumpen_1.Location = New System.Drawing.Point(238, 357)
        Me.Text_Anzahl_Pumpen_1.Name = "Text_Anzahl_Pumpen_1"
        Me.Text_Anzahl_Pumpen_1.ReadOnly = True
        Me.Text_Anzahl_Pumpen_1.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Pumpen_1.TabIndex = 11
        Me.Text_Anzahl_Pumpen_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Anzahl_Pumpen_1.Visible = False
        '
        'Label_Anzahl_Pumpen_1
        '
        Me.Label_Anzahl_Pumpen_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Pumpen_1.Location = New System.Drawing.Point(22, 357)
        Me.Label_Anzahl_Pumpen_1.Name = "Label_Anzahl_Pumpen_1"
        Me.Label_Anzahl_Pumpen_1.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anzahl_Pumpen_1.TabIndex = 178
        Me.Label_Anzahl_Pumpen_1.Text = "Anzahl der zusätzlichen Pumpen"
        Me.Label_Anzahl_Pumpen_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Anzahl_Pumpen_1.Visible = False
        '
        'Text_Anzahl_Ventilatoren_1
        '
        Me.Text_Anzahl_Ventilatoren_1.Location = New System.Drawing.Point(238, 331)
        Me.Text_Anzahl_Ventilatoren_1.Name = "Text_Anzahl_Ventilatoren_1"
        Me.Text_Anzahl_Ventilatoren_1.ReadOnly = True
        Me.Text_Anzahl_Ventilatoren_1.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Ventilatoren_1.TabIndex = 10
        Me.Text_Anzahl_Ventilatoren_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Anzahl_Ventilatoren_1
        '
        Me.Label_Anzahl_Ventilatoren_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Ventilatoren_1.Location = New System.Drawing.Point(22, 331)
        Me.Label_Anzahl_Ventilatoren_1.Name = "Label_Anzahl_Ventilatoren_1"
        Me.Label_Anzahl_Ventilatoren_1.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anzahl_Ventilatoren_1.TabIndex = 177
        Me.Label_Anzahl_Ventilatoren_1.Text = "Anzahl der Ventilatoren/Gebläse"
        Me.Label_Anzahl_Ventilatoren_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Antriebe_Art_1
        '
        Me.Auswahl_Antriebe_Art_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Antriebe_Art_1.DropDownHeight = 250
        Me.Auswahl_Antriebe_Art_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Antriebe_Art_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Antriebe_Art_1.IntegralHeight = False
        Me.Auswahl_Antriebe_Art_1.Location = New System.Drawing.Point(238, 304)
        Me.Auswahl_Antriebe_Art_1.Name = "Auswahl_Antriebe_Art_1"
        Me.Auswahl_Antriebe_Art_1.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Antriebe_Art_1.TabIndex = 9
        '
        'Label_Antriebe_Art_1
        '
        Me.Label_Antriebe_Art_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Antriebe_Art_1.Location = New System.Drawing.Point(22, 305)
        Me.Label_Antriebe_Art_1.Name = "Label_Antriebe_Art_1"
        Me.Label_Antriebe_Art_1.Size = New System.Drawing.Size(216, 16)
        Me.Label_Antriebe_Art_1.TabIndex = 176
        Me.Label_Antriebe_Art_1.Text = "Art Antriebe elektronische Regelung"
        Me.Label_Antriebe_Art_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anzahl_Antriebe_1
        '
        Me.Text_Anzahl_Antriebe_1.Location = New System.Drawing.Point(238, 278)
        Me.Text_Anzahl_Antriebe_1.Name = "Text_Anzahl_Antriebe_1"
        Me.Text_Anzahl_Antriebe_1.ReadOnly = True
        Me.Text_Anzahl_Antriebe_1.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Antriebe_1.TabIndex = 8
        Me.Text_Anzahl_Antriebe_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Anzahl_Antriebe_1
        '
        Me.Label_Anzahl_Antriebe_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Antriebe_1.Location = New System.Drawing.Point(22, 278)
        Me.Label_Anzahl_Antriebe_1.Name = "Label_Anzahl_Antriebe_1"
        Me.Label_Anzahl_Antriebe_1.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anzahl_Antriebe_1.TabIndex = 126
        Me.Label_Anzahl_Antriebe_1.Text = "Anzahl der Antriebe"
        Me.Label_Anzahl_Antriebe_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Regelung_Art_1
        '
        Me.Auswahl_Regelung_Art_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Regelung_Art_1.DropDownHeight = 250
        Me.Auswahl_Regelung_Art_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Regelung_Art_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Regelung_Art_1.IntegralHeight = False
        Me.Auswahl_Regelung_Art_1.Location = New System.Drawing.Point(239, 61)
        Me.Auswahl_Regelung_Art_1.Name = "Auswahl_Regelung_Art_1"
        Me.Auswahl_Regelung_Art_1.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Regelung_Art_1.TabIndex = 1
        '
        'Label_Regelung_Art_1
        '
        Me.Label_Regelung_Art_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Regelung_Art_1.Location = New System.Drawing.Point(23, 62)
        Me.Label_Regelung_Art_1.Name = "Label_Regelung_Art_1"
        Me.Label_Regelung_Art_1.Size = New System.Drawing.Size(216, 16)
        Me.Label_Regelung_Art_1.TabIndex = 123
        Me.Label_Regelung_Art_1.Text = "Art der Regelung"
        Me.Label_Regelung_Art_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Heizkreisanordnung_1
        '
        Me.Auswahl_Heizkreisanordnung_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Heizkreisanordnung_1.DropDownHeight = 250
        Me.Auswahl_Heizkreisanordnung_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Heizkreisanordnung_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Heizkreisanordnung_1.IntegralHeight = False
        Me.Auswahl_Heizkreisanordnung_1.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Heizkreisanordnung_1.Name = "Auswahl_Heizkreisanordnung_1"
        Me.Auswahl_Heizkreisanordnung_1.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Heizkreisanordnung_1.TabIndex = 0
        '
        'Label_Heizkreisanordnung_1
        '
        Me.Label_Heizkreisanordnung_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Heizkreisanordnung_1.Location = New System.Drawing.Point(23, 35)
        Me.Label_Heizkreisanordnung_1.Name = "Label_Heizkreisanordnung_1"
        Me.Label_Heizkreisanordnung_1.Size = New System.Drawing.Size(216, 16)
        Me.Label_Heizkreisanordnung_1.TabIndex = 121
        Me.Label_Heizkreisanordnung_1.Text = "Heizkreisanordnung"
        Me.Label_Heizkreisanordnung_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Frame_Uebergabetyp_5
        '
        Me.Frame_Uebergabetyp_5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Uebergabetyp_5.Controls.Add(Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5)
        Me.Frame_Uebergabetyp_5.Controls.Add(Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5)
        Me.Frame_Uebergabetyp_5.Controls.Add(Me.Label_Hallenheizung_Hilfsenergie_Art_System_5)
        Me.Frame_Uebergabetyp_5.Controls.Add(Me.Auswahl_Hallenheizung_Hilfsenergie_System_5)
        Me.Frame_Uebergabetyp_5.Controls.Add(Me.Label_Hallenheizung_Hilfsenergie_System_5)
        Me.Frame_Uebergabetyp_5.Controls.Add(Me.Label_Hallenheizung_Hilfsenergie)
        Me.Frame_Uebergabetyp_5.Controls.Add(Me.Check_Zertifizierte_Produkte_5)
        Me.Frame_Uebergabetyp_5.Controls.Add(Me.Label_Zertifizierte_Produkte_HH)
        Me.Frame_Uebergabetyp_5.Controls.Add(Me.Auswahl_Regelung_Art_5)
        Me.Frame_Uebergabetyp_5.Controls.Add(Me.Label_Regelung_Art_5)
        Me.Frame_Uebergabetyp_5.Controls.Add(Me.Auswahl_Raumhoehe_5)
        Me.Frame_Uebergabetyp_5.Controls.Add(Me.Label_Raumhoehe_5)
        Me.Frame_Uebergabetyp_5.Controls.Add(Me.Auswahl_Hallenheizung_Art_5)
        Me.Frame_Uebergabetyp_5.Controls.Add(Me.Label_Hallenheizung_Art_5)
        Me.Frame_Uebergabetyp_5.Controls.Add(Me.Frame_Heizungstyp_1)
        Me.Frame_Uebergabetyp_5.Controls.Add(Me.Frame_Heizungstyp_2)
        Me.Frame_Uebergabetyp_5.Controls.Add(Me.Frame_Heizungstyp_3)
        Me.Frame_Uebergabetyp_5.Controls.Add(Me.Frame_Heizungstyp_4)
        Me.Frame_Uebergabetyp_5.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Uebergabetyp_5.Location = New System.Drawing.Point(0, 76)
        Me.Frame_Uebergabetyp_5.Name = "Frame_Uebergabetyp_5"
        Me.Frame_Uebergabetyp_5.Size = New System.Drawing.Size(647, 447)
        Me.Frame_Uebergabetyp_5.TabIndex = 1
        Me.Frame_Uebergabetyp_5.Text = "Hallenheizung"
        Me.Frame_Uebergabetyp_5.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        Me.Frame_Uebergabetyp_5.Visible = False
        '
        'Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5
        '
        Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5.DropDownHeight = 250
        Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5.IntegralHeight = False
        Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5.Location = New System.Drawing.Point(238, 198)
        Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5.Name = "Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5"
        Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5.TabIndex = 206
        '
        'Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5
        '
        Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.DropDownHeight = 250
        Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.IntegralHeight = False
        Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.Location = New System.Drawing.Point(238, 198)
        Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.Name = "Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5"
        Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.TabIndex = 204
        '
        'Label_Hallenheizung_Hilfsenergie_Art_System_5
        '
        Me.Label_Hallenheizung_Hilfsenergie_Art_System_5.BackColor = System.Drawing.Color.Transparent
        Me.Label_Hallenheizung_Hilfsenergie_Art_System_5.Location = New System.Drawing.Point(23, 200)
        Me.Label_Hallenheizung_Hilfsenergie_Art_System_5.Name = "Label_Hallenheizung_Hilfsenergie_Art_System_5"
        Me.Label_Hallenheizung_Hilfsenergie_Art_System_5.Size = New System.Drawing.Size(216, 16)
        Me.Label_Hallenheizung_Hilfsenergie_Art_System_5.TabIndex = 205
        Me.Label_Hallenheizung_Hilfsenergie_Art_System_5.Text = "Art des Systems"
        Me.Label_Hallenheizung_Hilfsenergie_Art_System_5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Hallenheizung_Hilfsenergie_System_5
        '
        Me.Auswahl_Hallenheizung_Hilfsenergie_System_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Hallenheizung_Hilfsenergie_System_5.DropDownHeight = 250
        Me.Auswahl_Hallenheizung_Hilfsenergie_System_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Hallenheizung_Hilfsenergie_System_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Hallenheizung_Hilfsenergie_System_5.IntegralHeight = False
        Me.Auswahl_Hallenheizung_Hilfsenergie_System_5.Location = New System.Drawing.Point(240, 172)
        Me.Auswahl_Hallenheizung_Hilfsenergie_System_5.Name = "Auswahl_Hallenheizung_Hilfsenergie_System_5"
        Me.Auswahl_Hallenheizung_Hilfsenergie_System_5.Size = New System.Drawing.Size(393, 21)
        Me.Auswahl_Hallenheizung_Hilfsenergie_System_5.TabIndex = 202
        '
        'Label_Hallenheizung_Hilfsenergie_System_5
        '
        Me.Label_Hallenheizung_Hilfsenergie_System_5.BackColor = System.Drawing.Color.Transparent
        Me.Label_Hallenheizung_Hilfsenergie_System_5.Location = New System.Drawing.Point(23, 173)
        Me.Label_Hallenheizung_Hilfsenergie_System_5.Name = "Label_Hallenheizung_Hilfsenergie_System_5"
        Me.Label_Hallenheizung_Hilfsenergie_System_5.Size = New System.Drawing.Size(216, 16)
        Me.Label_Hallenheizung_Hilfsenergie_System_5.TabIndex = 203
        Me.Label_Hallenheizung_Hilfsenergie_System_5.Text = "System"
        Me.Label_Hallenheizung_Hilfsenergie_System_5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Hallenheizung_Hilfsenergie
        '
        Me.Label_Hallenheizung_Hilfsenergie.BackColor = System.Drawing.Color.Transparent
        Me.Label_Hallenheizung_Hilfsenergie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Hallenheizung_Hilfsenergie.Location = New System.Drawing.Point(22, 146)
        Me.Label_Hallenheizung_Hilfsenergie.Name = "Label_Hallenheizung_Hilfsenergie"
        Me.Label_Hallenheizung_Hilfsenergie.Size = New System.Drawing.Size(216, 16)
        Me.Label_Hallenheizung_Hilfsenergie.TabIndex = 201
        Me.Label_Hallenheizung_Hilfsenergie.Text = "Zusätzliche Hilfsenergie"
        Me.Label_Hallenheizung_Hilfsenergie.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Zertifizierte_Produkte_5
        '
        Me.Check_Zertifizierte_Produkte_5.AutoSize = True
        Me.Check_Zertifizierte_Produkte_5.BackColor = System.Drawing.Color.Transparent
        Me.Check_Zertifizierte_Produkte_5.Location = New System.Drawing.Point(239, 120)
        Me.Check_Zertifizierte_Produkte_5.Name = "Check_Zertifizierte_Produkte_5"
        Me.Check_Zertifizierte_Produkte_5.Size = New System.Drawing.Size(15, 14)
        Me.Check_Zertifizierte_Produkte_5.TabIndex = 198
        Me.Check_Zertifizierte_Produkte_5.UseVisualStyleBackColor = False
        '
        'Label_Zertifizierte_Produkte_HH
        '
        Me.Label_Zertifizierte_Produkte_HH.BackColor = System.Drawing.Color.Transparent
        Me.Label_Zertifizierte_Produkte_HH.Location = New System.Drawing.Point(23, 119)
        Me.Label_Zertifizierte_Produkte_HH.Name = "Label_Zertifizierte_Produkte_HH"
        Me.Label_Zertifizierte_Produkte_HH.Size = New System.Drawing.Size(216, 16)
        Me.Label_Zertifizierte_Produkte_HH.TabIndex = 199
        Me.Label_Zertifizierte_Produkte_HH.Text = "Zertifizierte Produkte"
        Me.Label_Zertifizierte_Produkte_HH.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Regelung_Art_5
        '
        Me.Auswahl_Regelung_Art_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Regelung_Art_5.DropDownHeight = 250
        Me.Auswahl_Regelung_Art_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Regelung_Art_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Regelung_Art_5.IntegralHeight = False
        Me.Auswahl_Regelung_Art_5.Location = New System.Drawing.Point(239, 61)
        Me.Auswahl_Regelung_Art_5.Name = "Auswahl_Regelung_Art_5"
        Me.Auswahl_Regelung_Art_5.Size = New System.Drawing.Size(394, 21)
        Me.Auswahl_Regelung_Art_5.TabIndex = 1
        '
        'Label_Regelung_Art_5
        '
        Me.Label_Regelung_Art_5.BackColor = System.Drawing.Color.Transparent
        Me.Label_Regelung_Art_5.Location = New System.Drawing.Point(23, 62)
        Me.Label_Regelung_Art_5.Name = "Label_Regelung_Art_5"
        Me.Label_Regelung_Art_5.Size = New System.Drawing.Size(216, 16)
        Me.Label_Regelung_Art_5.TabIndex = 160
        Me.Label_Regelung_Art_5.Text = "Art der Regelung"
        Me.Label_Regelung_Art_5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Raumhoehe_5
        '
        Me.Auswahl_Raumhoehe_5.DropDownHeight = 250
        Me.Auswahl_Raumhoehe_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Raumhoehe_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Raumhoehe_5.IntegralHeight = False
        Me.Auswahl_Raumhoehe_5.Location = New System.Drawing.Point(239, 88)
        Me.Auswahl_Raumhoehe_5.Name = "Auswahl_Raumhoehe_5"
        Me.Auswahl_Raumhoehe_5.Size = New System.Drawing.Size(163, 21)
        Me.Auswahl_Raumhoehe_5.TabIndex = 2
        '
        'Label_Raumhoehe_5
        '
        Me.Label_Raumhoehe_5.BackColor = System.Drawing.Color.Transparent
        Me.Label_Raumhoehe_5.Location = New System.Drawing.Point(23, 89)
        Me.Label_Raumhoehe_5.Name = "Label_Raumhoehe_5"
        Me.Label_Raumhoehe_5.Size = New System.Drawing.Size(216, 16)
        Me.Label_Raumhoehe_5.TabIndex = 158
        Me.Label_Raumhoehe_5.Text = "Raumhöhe"
        Me.Label_Raumhoehe_5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Hallenheizung_Art_5
        '
        Me.Auswahl_Hallenheizung_Art_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Hallenheizung_Art_5.DropDownHeight = 250
        Me.Auswahl_Hallenheizung_Art_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Hallenheizung_Art_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Hallenheizung_Art_5.IntegralHeight = False
    End Sub

End Class
