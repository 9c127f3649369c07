Partial Class Form_Allgemeines_Projektbeschreibung
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_Projekt = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Text_Registriernummer = New System.Windows.Forms.MaskedTextBox
        Me.Text_PLZ = New System.Windows.Forms.MaskedTextBox
        Me.CheckStart = New System.Windows.Forms.CheckBox
        Me.Text_ProjektNr = New System.Windows.Forms.NumericUpDown
        Me.Label_Altersklasse_Anlage = New System.Windows.Forms.Label
        Me.Combo_Altersklasse_Anlage = New System.Windows.Forms.ComboBox
        Me.Label_Altersklasse_Gebaeude = New System.Windows.Forms.Label
        Me.Combo_Altersklasse_Gebaeude = New System.Windows.Forms.ComboBox
        Me.Label_Bundesland = New System.Windows.Forms.Label
        Me.Combo_Bundesland = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Text_Hausnummer = New System.Windows.Forms.TextBox
        Me.Label_Registriernummer = New System.Windows.Forms.Label
        Me.Text_Baujahr_Klima = New System.Windows.Forms.NumericUpDown
        Me.Label_Baujahr_Klima = New System.Windows.Forms.Label
        Me.Label_Ausstelldatum = New System.Windows.Forms.Label
        Me.DateAktuell = New System.Windows.Forms.DateTimePicker
        Me.Text_Anzahl_Wohneinheiten = New System.Windows.Forms.NumericUpDown
        Me.Text_Baujahr_Anlage = New System.Windows.Forms.NumericUpDown
        Me.Text_Baujahr_Gebaeude = New System.Windows.Forms.NumericUpDown
        Me.Label_Baujahr_Gebaeude = New System.Windows.Forms.Label
        Me.Label_Baujahr_Anlage = New System.Windows.Forms.Label
        Me.Label_Anzahl_Wohneinheiten = New System.Windows.Forms.Label
        Me.Text_Bemerkung = New System.Windows.Forms.TextBox
        Me.Label_Bemerkung = New System.Windows.Forms.Label
        Me.Text_Gebaeudeteil = New System.Windows.Forms.TextBox
        Me.Label_Gebaeudeteil = New System.Windows.Forms.Label
        Me.Label_Strasse = New System.Windows.Forms.Label
        Me.Label_PLZ = New System.Windows.Forms.Label
        Me.Text_Strasse = New System.Windows.Forms.TextBox
        Me.Text_Ort = New System.Windows.Forms.TextBox
        Me.Label_Ort = New System.Windows.Forms.Label
        Me.Text_Flurstueck = New System.Windows.Forms.TextBox
        Me.Label_Flurstueck = New System.Windows.Forms.Label
        Me.Text_Gemarkung = New System.Windows.Forms.TextBox
        Me.Label_Gemarkung = New System.Windows.Forms.Label
        Me.Text_Datum_Bearbeitet = New System.Windows.Forms.TextBox
        Me.Label_Datum_Bearbeitet = New System.Windows.Forms.Label
        Me.Text_Datum_Erstellt = New System.Windows.Forms.TextBox
        Me.Label_Bauvorhaben = New System.Windows.Forms.Label
        Me.Label_Datum_Erstellt = New System.Windows.Forms.Label
        Me.Text_Bauvorhaben = New System.Windows.Forms.TextBox
        Me.Label_Kurzbezeichnung = New System.Windows.Forms.Label
        Me.Label_ProjektNr = New System.Windows.Forms.Label
        Me.Text_Kurzbezeichnung = New System.Windows.Forms.TextBox
        Me.Text_Bearbeiter = New System.Windows.Forms.TextBox
        Me.Label_Bearbeiter = New System.Windows.Forms.Label
        Me.Text_Postleitzahl = New System.Windows.Forms.NumericUpDown
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_Bauherr = New Infragistics.Win.Misc.UltraGroupBox
        Me.Text_BH_EMail = New System.Windows.Forms.TextBox
        Me.Label_BH_EMail = New System.Windows.Forms.Label
        Me.Text_BH_PLZ = New System.Windows.Forms.TextBox
        Me.Label_BH_Strasse = New System.Windows.Forms.Label
        Me.Label_BH_PLZ = New System.Windows.Forms.Label
        Me.Text_BH_Strasse = New System.Windows.Forms.TextBox
        Me.Text_BH_Ort = New System.Windows.Forms.TextBox
        Me.Label_BH_Ort = New System.Windows.Forms.Label
        Me.Label_BH_Name_1 = New System.Windows.Forms.Label
        Me.Text_BH_Name_1 = New System.Windows.Forms.TextBox
        Me.Text_BH_Telefon = New System.Windows.Forms.TextBox
        Me.Label_BH_Name_2 = New System.Windows.Forms.Label
        Me.Label_BH_Telefon = New System.Windows.Forms.Label
        Me.Text_BH_Name_2 = New System.Windows.Forms.TextBox
        Me.Text_BH_Fax = New System.Windows.Forms.TextBox
        Me.Label_BH_Fax = New System.Windows.Forms.Label
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_Architekt = New Infragistics.Win.Misc.UltraGroupBox
        Me.Text_A_EMail = New System.Windows.Forms.TextBox
        Me.Label_A_EMail = New System.Windows.Forms.Label
        Me.Text_A_PLZ = New System.Windows.Forms.TextBox
        Me.Label_A_Strasse = New System.Windows.Forms.Label
        Me.Label_A_PLZ = New System.Windows.Forms.Label
        Me.Text_A_Strasse = New System.Windows.Forms.TextBox
        Me.Text_A_Ort = New System.Windows.Forms.TextBox
        Me.Label_A_Ort = New System.Windows.Forms.Label
        Me.Label_A_Name_1 = New System.Windows.Forms.Label
        Me.Text_A_Name_1 = New System.Windows.Forms.TextBox
        Me.Text_A_Telefon = New System.Windows.Forms.TextBox
        Me.Label_A_Name_2 = New System.Windows.Forms.Label
        Me.Label_A_Telefon = New System.Windows.Forms.Label
        Me.Text_A_Name_2 = New System.Windows.Forms.TextBox
        Me.Text_A_Fax = New System.Windows.Forms.TextBox
        Me.Label_A_Fax = New System.Windows.Forms.Label
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_Fachplaner = New Infragistics.Win.Misc.UltraGroupBox
        Me.Text_F_EMail = New System.Windows.Forms.TextBox
        Me.Label_F_EMail = New System.Windows.Forms.Label
        Me.Text_F_PLZ = New System.Windows.Forms.TextBox
        Me.Label_F_Strasse = New System.Windows.Forms.Label
        Me.Label_F_PLZ = New System.Windows.Forms.Label
        Me.Text_F_Strasse = New System.Windows.Forms.TextBox
        Me.Text_F_Ort = New System.Windows.Forms.TextBox
        Me.Label_F_Ort = New System.Windows.Forms.Label
        Me.Label_F_Name_1 = New System.Windows.Forms.Label
        Me.Text_F_Name_1 = New System.Windows.Forms.TextBox
        Me.Text_F_Telefon = New System.Windows.Forms.TextBox
        Me.Label_F_Name_2 = New System.Windows.Forms.Label
        Me.Label_F_Telefon = New System.Windows.Forms.Label
        Me.Text_F_Name_2 = New System.Windows.Forms.TextBox
        Me.Text_F_Fax = New System.Windows.Forms.TextBox
        Me.Label_F_Fax = New System.Windows.Forms.Label
        Me.Button_OK = New System.Windows.Forms.Button
        Me.Button_Abbrechen = New System.Windows.Forms.Button
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox
        Me.Label_Bezeichnung = New System.Windows.Forms.Label
        Me.TabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.Check_Registriernummer_im_Ausdruck = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Group_Projekt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Projekt.SuspendLayout()
        CType(Me.Text_ProjektNr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Baujahr_Klima, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anzahl_Wohneinheiten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Baujahr_Anlage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Baujahr_Gebaeude, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Postleitzahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Group_Bauherr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Bauherr.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Group_Architekt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Architekt.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Group_Fachplaner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Fachplaner.SuspendLayout()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Projekt)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(824, 530)
        '
        'Group_Projekt
        '
        Me.Group_Projekt.Controls.Add(Me.Check_Registriernummer_im_Ausdruck)
        Me.Group_Projekt.Controls.Add(Me.Label2)
        Me.Group_Projekt.Controls.Add(Me.Text_Registriernummer)
        Me.Group_Projekt.Controls.Add(Me.Text_PLZ)
        Me.Group_Projekt.Controls.Add(Me.CheckStart)
        Me.Group_Projekt.Controls.Add(Me.Text_ProjektNr)
        Me.Group_Projekt.Controls.Add(Me.Label_Altersklasse_Anlage)
        Me.Group_Projekt.Controls.Add(Me.Combo_Altersklasse_Anlage)
        Me.Group_Projekt.Controls.Add(Me.Label_Altersklasse_Gebaeude)
        Me.Group_Projekt.Controls.Add(Me.Combo_Altersklasse_Gebaeude)
        Me.Group_Projekt.Controls.Add(Me.Label_Bundesland)
        Me.Group_Projekt.Controls.Add(Me.Combo_Bundesland)
        Me.Group_Projekt.Controls.Add(Me.Label1)
        Me.Group_Projekt.Controls.Add(Me.Text_Hausnummer)
        Me.Group_Projekt.Controls.Add(Me.Label_Registriernummer)
        Me.Group_Projekt.Controls.Add(Me.Text_Baujahr_Klima)
        Me.Group_Projekt.Controls.Add(Me.Label_Baujahr_Klima)
        Me.Group_Projekt.Controls.Add(Me.Label_Ausstelldatum)
        Me.Group_Projekt.Controls.Add(Me.DateAktuell)
        Me.Group_Projekt.Controls.Add(Me.Text_Anzahl_Wohneinheiten)
        Me.Group_Projekt.Controls.Add(Me.Text_Baujahr_Anlage)
        Me.Group_Projekt.Controls.Add(Me.Text_Baujahr_Gebaeude)
        Me.Group_Projekt.Controls.Add(Me.Label_Baujahr_Gebaeude)
        Me.Group_Projekt.Controls.Add(Me.Label_Baujahr_Anlage)
        Me.Group_Projekt.Controls.Add(Me.Label_Anzahl_Wohneinheiten)
        Me.Group_Projekt.Controls.Add(Me.Text_Bemerkung)
        Me.Group_Projekt.Controls.Add(Me.Label_Bemerkung)
        Me.Group_Projekt.Controls.Add(Me.Text_Gebaeudeteil)
        Me.Group_Projekt.Controls.Add(Me.Label_Gebaeudeteil)
        Me.Group_Projekt.Controls.Add(Me.Label_Strasse)
        Me.Group_Projekt.Controls.Add(Me.Label_PLZ)
        Me.Group_Projekt.Controls.Add(Me.Text_Strasse)
        Me.Group_Projekt.Controls.Add(Me.Text_Ort)
        Me.Group_Projekt.Controls.Add(Me.Label_Ort)
        Me.Group_Projekt.Controls.Add(Me.Text_Flurstueck)
        Me.Group_Projekt.Controls.Add(Me.Label_Flurstueck)
        Me.Group_Projekt.Controls.Add(Me.Text_Gemarkung)
        Me.Group_Projekt.Controls.Add(Me.Label_Gemarkung)
        Me.Group_Projekt.Controls.Add(Me.Text_Datum_Bearbeitet)
        Me.Group_Projekt.Controls.Add(Me.Label_Datum_Bearbeitet)
        Me.Group_Projekt.Controls.Add(Me.Text_Datum_Erstellt)
        Me.Group_Projekt.Controls.Add(Me.Label_Bauvorhaben)
        Me.Group_Projekt.Controls.Add(Me.Label_Datum_Erstellt)
        Me.Group_Projekt.Controls.Add(Me.Text_Bauvorhaben)
        Me.Group_Projekt.Controls.Add(Me.Label_Kurzbezeichnung)
        Me.Group_Projekt.Controls.Add(Me.Label_ProjektNr)
        Me.Group_Projekt.Controls.Add(Me.Text_Kurzbezeichnung)
        Me.Group_Projekt.Controls.Add(Me.Text_Bearbeiter)
        Me.Group_Projekt.Controls.Add(Me.Label_Bearbeiter)
        Me.Group_Projekt.Controls.Add(Me.Text_Postleitzahl)
        Me.Group_Projekt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Projekt.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Projekt.Location = New System.Drawing.Point(0, 0)
        Me.Group_Projekt.Name = "Group_Projekt"
        Me.Group_Projekt.Size = New System.Drawing.Size(824, 530)
        Me.Group_Projekt.TabIndex = 0
        Me.Group_Projekt.Text = "Projekt"
        Me.Group_Projekt.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(260, 348)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(286, 16)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "0 = wenn keine Klimaanlage vorhanden ist"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Registriernummer
        '
        Me.Text_Registriernummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Text_Registriernummer.Location = New System.Drawing.Point(154, 27)
        Me.Text_Registriernummer.Mask = "LL-0000-000000000"
        Me.Text_Registriernummer.Name = "Text_Registriernummer"
        Me.Text_Registriernummer.Size = New System.Drawing.Size(216, 26)
        Me.Text_Registriernummer.TabIndex = 0
        Me.Text_Registriernummer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_PLZ
        '
        Me.Text_PLZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_PLZ.Location = New System.Drawing.Point(154, 188)
        Me.Text_PLZ.Mask = "00000"
        Me.Text_PLZ.Name = "Text_PLZ"
        Me.Text_PLZ.Size = New System.Drawing.Size(88, 22)
        Me.Text_PLZ.TabIndex = 8
        Me.Text_PLZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckStart
        '
        Me.CheckStart.AutoSize = True
        Me.CheckStart.BackColor = System.Drawing.Color.Transparent
        Me.CheckStart.Location = New System.Drawing.Point(156, 504)
        Me.CheckStart.Name = "CheckStart"
        Me.CheckStart.Size = New System.Drawing.Size(184, 17)
        Me.CheckStart.TabIndex = 21
        Me.CheckStart.Text = "Bemerkung beim Laden anzeigen"
        Me.CheckStart.UseVisualStyleBackColor = False
        '
        'Text_ProjektNr
        '
        Me.Text_ProjektNr.Location = New System.Drawing.Point(154, 112)
        Me.Text_ProjektNr.Maximum = New Decimal(New Integer() {1569325055, 23283064, 0, 0})
        Me.Text_ProjektNr.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_ProjektNr.Name = "Text_ProjektNr"
        Me.Text_ProjektNr.Size = New System.Drawing.Size(88, 20)
        Me.Text_ProjektNr.TabIndex = 4
        Me.Text_ProjektNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_ProjektNr.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Altersklasse_Anlage
        '
        Me.Label_Altersklasse_Anlage.BackColor = System.Drawing.Color.Transparent
        Me.Label_Altersklasse_Anlage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Altersklasse_Anlage.Location = New System.Drawing.Point(260, 320)
        Me.Label_Altersklasse_Anlage.Name = "Label_Altersklasse_Anlage"
        Me.Label_Altersklasse_Anlage.Size = New System.Drawing.Size(68, 16)
        Me.Label_Altersklasse_Anlage.TabIndex = 141
        Me.Label_Altersklasse_Anlage.Text = "Altersklasse"
        Me.Label_Altersklasse_Anlage.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Altersklasse_Anlage
        '
        Me.Combo_Altersklasse_Anlage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Altersklasse_Anlage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Altersklasse_Anlage.FormattingEnabled = True
        Me.Combo_Altersklasse_Anlage.Location = New System.Drawing.Point(334, 318)
        Me.Combo_Altersklasse_Anlage.Name = "Combo_Altersklasse_Anlage"
        Me.Combo_Altersklasse_Anlage.Size = New System.Drawing.Size(176, 21)
        Me.Combo_Altersklasse_Anlage.TabIndex = 15
        '
        'Label_Altersklasse_Gebaeude
        '
        Me.Label_Altersklasse_Gebaeude.BackColor = System.Drawing.Color.Transparent
        Me.Label_Altersklasse_Gebaeude.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Altersklasse_Gebaeude.Location = New System.Drawing.Point(260, 296)
        Me.Label_Altersklasse_Gebaeude.Name = "Label_Altersklasse_Gebaeude"
        Me.Label_Altersklasse_Gebaeude.Size = New System.Drawing.Size(68, 16)
        Me.Label_Altersklasse_Gebaeude.TabIndex = 139
        Me.Label_Altersklasse_Gebaeude.Text = "Altersklasse"
        Me.Label_Altersklasse_Gebaeude.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Altersklasse_Gebaeude
        '
        Me.Combo_Altersklasse_Gebaeude.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Altersklasse_Gebaeude.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Altersklasse_Gebaeude.FormattingEnabled = True
        Me.Combo_Altersklasse_Gebaeude.Location = New System.Drawing.Point(334, 294)
        Me.Combo_Altersklasse_Gebaeude.Name = "Combo_Altersklasse_Gebaeude"
        Me.Combo_Altersklasse_Gebaeude.Size = New System.Drawing.Size(176, 21)
        Me.Combo_Altersklasse_Gebaeude.TabIndex = 13
        '
        'Label_Bundesland
        '
        Me.Label_Bundesland.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bundesland.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Bundesland.Location = New System.Drawing.Point(22, 243)
        Me.Label_Bundesland.Name = "Label_Bundesland"
        Me.Label_Bundesland.Size = New System.Drawing.Size(123, 16)
        Me.Label_Bundesland.TabIndex = 137
        Me.Label_Bundesland.Text = "Bundesland"
        Me.Label_Bundesland.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Bundesland
        '
        Me.Combo_Bundesland.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Bundesland.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Bundesland.FormattingEnabled = True
        Me.Combo_Bundesland.Location = New System.Drawing.Point(154, 241)
        Me.Combo_Bundesland.Name = "Combo_Bundesland"
        Me.Combo_Bundesland.Size = New System.Drawing.Size(356, 21)
        Me.Combo_Bundesland.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(405, 165)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 16)
        Me.Label1.TabIndex = 135
        Me.Label1.Text = "Nr."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Hausnummer
        '
        Me.Text_Hausnummer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Hausnummer.Location = New System.Drawing.Point(439, 164)
        Me.Text_Hausnummer.Name = "Text_Hausnummer"
        Me.Text_Hausnummer.Size = New System.Drawing.Size(71, 20)
        Me.Text_Hausnummer.TabIndex = 7
        '
        'Label_Registriernummer
        '
        Me.Label_Registriernummer.BackColor = System.Drawing.Color.Transparent
        Me.Label_Registriernummer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Registriernummer.Location = New System.Drawing.Point(22, 33)
        Me.Label_Registriernummer.Name = "Label_Registriernummer"
        Me.Label_Registriernummer.Size = New System.Drawing.Size(126, 16)
        Me.Label_Registriernummer.TabIndex = 133
        Me.Label_Registriernummer.Text = "Registriernummer"
        Me.Label_Registriernummer.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Baujahr_Klima
        '
        Me.Text_Baujahr_Klima.Location = New System.Drawing.Point(154, 346)
        Me.Text_Baujahr_Klima.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.Text_Baujahr_Klima.Name = "Text_Baujahr_Klima"
        Me.Text_Baujahr_Klima.Size = New System.Drawing.Size(88, 20)
        Me.Text_Baujahr_Klima.TabIndex = 16
        Me.Text_Baujahr_Klima.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Baujahr_Klima
        '
        Me.Label_Baujahr_Klima.BackColor = System.Drawing.Color.Transparent
        Me.Label_Baujahr_Klima.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Baujahr_Klima.Location = New System.Drawing.Point(22, 348)
        Me.Label_Baujahr_Klima.Name = "Label_Baujahr_Klima"
        Me.Label_Baujahr_Klima.Size = New System.Drawing.Size(136, 16)
        Me.Label_Baujahr_Klima.TabIndex = 131
        Me.Label_Baujahr_Klima.Text = "Baujahr Klima"
        Me.Label_Baujahr_Klima.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Ausstelldatum
        '
        Me.Label_Ausstelldatum.AutoSize = True
        Me.Label_Ausstelldatum.BackColor = System.Drawing.Color.Transparent
        Me.Label_Ausstelldatum.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Ausstelldatum.Location = New System.Drawing.Point(22, 400)
        Me.Label_Ausstelldatum.Name = "Label_Ausstelldatum"
        Me.Label_Ausstelldatum.Size = New System.Drawing.Size(72, 13)
        Me.Label_Ausstelldatum.TabIndex = 130
        Me.Label_Ausstelldatum.Text = "Ausstelldatum"
        '
        'DateAktuell
        '
        Me.DateAktuell.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateAktuell.Location = New System.Drawing.Point(154, 398)
        Me.DateAktuell.Name = "DateAktuell"
        Me.DateAktuell.Size = New System.Drawing.Size(356, 20)
        Me.DateAktuell.TabIndex = 19
        '
        'Text_Anzahl_Wohneinheiten
        '
        Me.Text_Anzahl_Wohneinheiten.Location = New System.Drawing.Point(154, 372)
        Me.Text_Anzahl_Wohneinheiten.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Anzahl_Wohneinheiten.Name = "Text_Anzahl_Wohneinheiten"
        Me.Text_Anzahl_Wohneinheiten.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Wohneinheiten.TabIndex = 18
        Me.Text_Anzahl_Wohneinheiten.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Baujahr_Anlage
        '
        Me.Text_Baujahr_Anlage.Location = New System.Drawing.Point(154, 320)
        Me.Text_Baujahr_Anlage.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.Text_Baujahr_Anlage.Name = "Text_Baujahr_Anlage"
        Me.Text_Baujahr_Anlage.Size = New System.Drawing.Size(88, 20)
        Me.Text_Baujahr_Anlage.TabIndex = 14
        Me.Text_Baujahr_Anlage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Baujahr_Gebaeude
        '
        Me.Text_Baujahr_Gebaeude.Location = New System.Drawing.Point(154, 294)
        Me.Text_Baujahr_Gebaeude.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.Text_Baujahr_Gebaeude.Name = "Text_Baujahr_Gebaeude"
        Me.Text_Baujahr_Gebaeude.Size = New System.Drawing.Size(88, 20)
        Me.Text_Baujahr_Gebaeude.TabIndex = 12
        Me.Text_Baujahr_Gebaeude.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Baujahr_Gebaeude
        '
        Me.Label_Baujahr_Gebaeude.BackColor = System.Drawing.Color.Transparent
        Me.Label_Baujahr_Gebaeude.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Baujahr_Gebaeude.Location = New System.Drawing.Point(22, 296)
        Me.Label_Baujahr_Gebaeude.Name = "Label_Baujahr_Gebaeude"
        Me.Label_Baujahr_Gebaeude.Size = New System.Drawing.Size(126, 16)
        Me.Label_Baujahr_Gebaeude.TabIndex = 127
        Me.Label_Baujahr_Gebaeude.Text = "Baujahr Gebaeude"
        Me.Label_Baujahr_Gebaeude.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Baujahr_Anlage
        '
        Me.Label_Baujahr_Anlage.BackColor = System.Drawing.Color.Transparent
        Me.Label_Baujahr_Anlage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Baujahr_Anlage.Location = New System.Drawing.Point(22, 322)
        Me.Label_Baujahr_Anlage.Name = "Label_Baujahr_Anlage"
        Me.Label_Baujahr_Anlage.Size = New System.Drawing.Size(121, 16)
        Me.Label_Baujahr_Anlage.TabIndex = 129
        Me.Label_Baujahr_Anlage.Text = "Baujahr Anlage"
        Me.Label_Baujahr_Anlage.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Anzahl_Wohneinheiten
        '
        Me.Label_Anzahl_Wohneinheiten.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Wohneinheiten.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anzahl_Wohneinheiten.Location = New System.Drawing.Point(22, 374)
        Me.Label_Anzahl_Wohneinheiten.Name = "Label_Anzahl_Wohneinheiten"
        Me.Label_Anzahl_Wohneinheiten.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anzahl_Wohneinheiten.TabIndex = 128
        Me.Label_Anzahl_Wohneinheiten.Text = "Anzahl Mieteinheiten"
        Me.Label_Anzahl_Wohneinheiten.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Bemerkung
        '
        Me.Text_Bemerkung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Bemerkung.Location = New System.Drawing.Point(154, 424)
        Me.Text_Bemerkung.Multiline = True
        Me.Text_Bemerkung.Name = "Text_Bemerkung"
        Me.Text_Bemerkung.Size = New System.Drawing.Size(657, 72)
        Me.Text_Bemerkung.TabIndex = 20
        '
        'Label_Bemerkung
        '
        Me.Label_Bemerkung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bemerkung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Bemerkung.Location = New System.Drawing.Point(22, 425)
        Me.Label_Bemerkung.Name = "Label_Bemerkung"
        Me.Label_Bemerkung.Size = New System.Drawing.Size(126, 16)
        Me.Label_Bemerkung.TabIndex = 113
        Me.Label_Bemerkung.Text = "Bemerkung"
        Me.Label_Bemerkung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Gebaeudeteil
        '
        Me.Text_Gebaeudeteil.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Gebaeudeteil.Location = New System.Drawing.Point(154, 268)
        Me.Text_Gebaeudeteil.Name = "Text_Gebaeudeteil"
        Me.Text_Gebaeudeteil.Size = New System.Drawing.Size(356, 20)
        Me.Text_Gebaeudeteil.TabIndex = 11
        '
        'Label_Gebaeudeteil
        '
        Me.Label_Gebaeudeteil.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gebaeudeteil.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Gebaeudeteil.Location = New System.Drawing.Point(22, 269)
        Me.Label_Gebaeudeteil.Name = "Label_Gebaeudeteil"
        Me.Label_Gebaeudeteil.Size = New System.Drawing.Size(126, 16)
        Me.Label_Gebaeudeteil.TabIndex = 111
        Me.Label_Gebaeudeteil.Text = "Gebäudeteil"
        Me.Label_Gebaeudeteil.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Strasse
        '
        Me.Label_Strasse.BackColor = System.Drawing.Color.Transparent
        Me.Label_Strasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Strasse.Location = New System.Drawing.Point(22, 164)
        Me.Label_Strasse.Name = "Label_Strasse"
        Me.Label_Strasse.Size = New System.Drawing.Size(126, 16)
        Me.Label_Strasse.TabIndex = 107
        Me.Label_Strasse.Text = "Straße"
        Me.Label_Strasse.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_PLZ
        '
        Me.Label_PLZ.BackColor = System.Drawing.Color.Transparent
        Me.Label_PLZ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PLZ.Location = New System.Drawing.Point(22, 190)
        Me.Label_PLZ.Name = "Label_PLZ"
        Me.Label_PLZ.Size = New System.Drawing.Size(121, 16)
        Me.Label_PLZ.TabIndex = 109
        Me.Label_PLZ.Text = "PLZ"
        Me.Label_PLZ.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Strasse
        '
        Me.Text_Strasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Strasse.Location = New System.Drawing.Point(154, 163)
        Me.Text_Strasse.Name = "Text_Strasse"
        Me.Text_Strasse.Size = New System.Drawing.Size(240, 20)
        Me.Text_Strasse.TabIndex = 6
        '
        'Text_Ort
        '
        Me.Text_Ort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Ort.Location = New System.Drawing.Point(154, 215)
        Me.Text_Ort.Name = "Text_Ort"
        Me.Text_Ort.Size = New System.Drawing.Size(356, 20)
        Me.Text_Ort.TabIndex = 9
        '
        'Label_Ort
        '
        Me.Label_Ort.BackColor = System.Drawing.Color.Transparent
        Me.Label_Ort.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Ort.Location = New System.Drawing.Point(22, 216)
        Me.Label_Ort.Name = "Label_Ort"
        Me.Label_Ort.Size = New System.Drawing.Size(126, 16)
        Me.Label_Ort.TabIndex = 108
        Me.Label_Ort.Text = "Ort"
        Me.Label_Ort.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Flurstueck
        '
        Me.Text_Flurstueck.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Flurstueck.Location = New System.Drawing.Point(654, 163)
        Me.Text_Flurstueck.Name = "Text_Flurstueck"
        Me.Text_Flurstueck.Size = New System.Drawing.Size(157, 20)
        Me.Text_Flurstueck.TabIndex = 25
        '
        'Label_Flurstueck
        '
        Me.Label_Flurstueck.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Flurstueck.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flurstueck.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Flurstueck.Location = New System.Drawing.Point(522, 164)
        Me.Label_Flurstueck.Name = "Label_Flurstueck"
        Me.Label_Flurstueck.Size = New System.Drawing.Size(121, 16)
        Me.Label_Flurstueck.TabIndex = 103
        Me.Label_Flurstueck.Text = "Flurstücknummer"
        Me.Label_Flurstueck.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Gemarkung
        '
        Me.Text_Gemarkung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Gemarkung.Location = New System.Drawing.Point(654, 137)
        Me.Text_Gemarkung.Name = "Text_Gemarkung"
        Me.Text_Gemarkung.Size = New System.Drawing.Size(157, 20)
        Me.Text_Gemarkung.TabIndex = 24
        '
        'Label_Gemarkung
        '
        Me.Label_Gemarkung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Gemarkung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gemarkung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Gemarkung.Location = New System.Drawing.Point(522, 138)
        Me.Label_Gemarkung.Name = "Label_Gemarkung"
        Me.Label_Gemarkung.Size = New System.Drawing.Size(126, 16)
        Me.Label_Gemarkung.TabIndex = 101
        Me.Label_Gemarkung.Text = "Gemarkung"
        Me.Label_Gemarkung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Datum_Bearbeitet
        '
        Me.Text_Datum_Bearbeitet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Datum_Bearbeitet.Location = New System.Drawing.Point(654, 112)
        Me.Text_Datum_Bearbeitet.Name = "Text_Datum_Bearbeitet"
        Me.Text_Datum_Bearbeitet.Size = New System.Drawing.Size(157, 20)
        Me.Text_Datum_Bearbeitet.TabIndex = 23
        '
        'Label_Datum_Bearbeitet
        '
        Me.Label_Datum_Bearbeitet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Datum_Bearbeitet.BackColor = System.Drawing.Color.Transparent
        Me.Label_Datum_Bearbeitet.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Datum_Bearbeitet.Location = New System.Drawing.Point(522, 113)
        Me.Label_Datum_Bearbeitet.Name = "Label_Datum_Bearbeitet"
        Me.Label_Datum_Bearbeitet.Size = New System.Drawing.Size(121, 16)
        Me.Label_Datum_Bearbeitet.TabIndex = 99
        Me.Label_Datum_Bearbeitet.Text = "Bearbeitet am"
        Me.Label_Datum_Bearbeitet.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Datum_Erstellt
        '
        Me.Text_Datum_Erstellt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Datum_Erstellt.Location = New System.Drawing.Point(654, 86)
        Me.Text_Datum_Erstellt.Name = "Text_Datum_Erstellt"
        Me.Text_Datum_Erstellt.Size = New System.Drawing.Size(157, 20)
        Me.Text_Datum_Erstellt.TabIndex = 22
        '
        'Label_Bauvorhaben
        '
        Me.Label_Bauvorhaben.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauvorhaben.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Bauvorhaben.Location = New System.Drawing.Point(22, 60)
        Me.Label_Bauvorhaben.Name = "Label_Bauvorhaben"
        Me.Label_Bauvorhaben.Size = New System.Drawing.Size(126, 16)
        Me.Label_Bauvorhaben.TabIndex = 89
        Me.Label_Bauvorhaben.Text = "Bauvorhaben"
        Me.Label_Bauvorhaben.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Datum_Erstellt
        '
        Me.Label_Datum_Erstellt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Datum_Erstellt.BackColor = System.Drawing.Color.Transparent
        Me.Label_Datum_Erstellt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Datum_Erstellt.Location = New System.Drawing.Point(522, 87)
        Me.Label_Datum_Erstellt.Name = "Label_Datum_Erstellt"
        Me.Label_Datum_Erstellt.Size = New System.Drawing.Size(121, 16)
        Me.Label_Datum_Erstellt.TabIndex = 97
        Me.Label_Datum_Erstellt.Text = "Erstellt am"
        Me.Label_Datum_Erstellt.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Bauvorhaben
        '
        Me.Text_Bauvorhaben.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Bauvorhaben.Location = New System.Drawing.Point(154, 59)
        Me.Text_Bauvorhaben.Name = "Text_Bauvorhaben"
        Me.Text_Bauvorhaben.Size = New System.Drawing.Size(657, 20)
        Me.Text_Bauvorhaben.TabIndex = 2
        '
        'Label_Kurzbezeichnung
        '
        Me.Label_Kurzbezeichnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Kurzbezeichnung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Kurzbezeichnung.Location = New System.Drawing.Point(22, 86)
        Me.Label_Kurzbezeichnung.Name = "Label_Kurzbezeichnung"
        Me.Label_Kurzbezeichnung.Size = New System.Drawing.Size(126, 16)
        Me.Label_Kurzbezeichnung.TabIndex = 91
        Me.Label_Kurzbezeichnung.Text = "Kurzbezeichnung"
        Me.Label_Kurzbezeichnung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_ProjektNr
        '
        Me.Label_ProjektNr.BackColor = System.Drawing.Color.Transparent
        Me.Label_ProjektNr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_ProjektNr.Location = New System.Drawing.Point(22, 112)
        Me.Label_ProjektNr.Name = "Label_ProjektNr"
        Me.Label_ProjektNr.Size = New System.Drawing.Size(121, 16)
        Me.Label_ProjektNr.TabIndex = 95
        Me.Label_ProjektNr.Text = "ProjektNr."
        Me.Label_ProjektNr.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Kurzbezeichnung
        '
        Me.Text_Kurzbezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Kurzbezeichnung.Location = New System.Drawing.Point(154, 85)
        Me.Text_Kurzbezeichnung.Name = "Text_Kurzbezeichnung"
        Me.Text_Kurzbezeichnung.Size = New System.Drawing.Size(356, 20)
        Me.Text_Kurzbezeichnung.TabIndex = 3
        '
        'Text_Bearbeiter
        '
        Me.Text_Bearbeiter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Bearbeiter.Location = New System.Drawing.Point(154, 137)
        Me.Text_Bearbeiter.Name = "Text_Bearbeiter"
        Me.Text_Bearbeiter.Size = New System.Drawing.Size(356, 20)
        Me.Text_Bearbeiter.TabIndex = 5
        '
        'Label_Bearbeiter
        '
        Me.Label_Bearbeiter.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bearbeiter.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Bearbeiter.Location = New System.Drawing.Point(22, 138)
        Me.Label_Bearbeiter.Name = "Label_Bearbeiter"
        Me.Label_Bearbeiter.Size = New System.Drawing.Size(126, 16)
        Me.Label_Bearbeiter.TabIndex = 93
        Me.Label_Bearbeiter.Text = "Bearbeiter"
        Me.Label_Bearbeiter.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Postleitzahl
        '
        Me.Text_Postleitzahl.Location = New System.Drawing.Point(154, 215)
        Me.Text_Postleitzahl.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.Text_Postleitzahl.Name = "Text_Postleitzahl"
        Me.Text_Postleitzahl.Size = New System.Drawing.Size(88, 20)
        Me.Text_Postleitzahl.TabIndex = 9
        Me.Text_Postleitzahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Group_Bauherr)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(824, 530)
        '
        'Group_Bauherr
        '
        Me.Group_Bauherr.Controls.Add(Me.Text_BH_EMail)
        Me.Group_Bauherr.Controls.Add(Me.Label_BH_EMail)
        Me.Group_Bauherr.Controls.Add(Me.Text_BH_PLZ)
        Me.Group_Bauherr.Controls.Add(Me.Label_BH_Strasse)
        Me.Group_Bauherr.Controls.Add(Me.Label_BH_PLZ)
        Me.Group_Bauherr.Controls.Add(Me.Text_BH_Strasse)
        Me.Group_Bauherr.Controls.Add(Me.Text_BH_Ort)
        Me.Group_Bauherr.Controls.Add(Me.Label_BH_Ort)
        Me.Group_Bauherr.Controls.Add(Me.Label_BH_Name_1)
        Me.Group_Bauherr.Controls.Add(Me.Text_BH_Name_1)
        Me.Group_Bauherr.Controls.Add(Me.Text_BH_Telefon)
        Me.Group_Bauherr.Controls.Add(Me.Label_BH_Name_2)
        Me.Group_Bauherr.Controls.Add(Me.Label_BH_Telefon)
        Me.Group_Bauherr.Controls.Add(Me.Text_BH_Name_2)
        Me.Group_Bauherr.Controls.Add(Me.Text_BH_Fax)
        Me.Group_Bauherr.Controls.Add(Me.Label_BH_Fax)
        Me.Group_Bauherr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Bauherr.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Bauherr.Location = New System.Drawing.Point(0, 0)
        Me.Group_Bauherr.Name = "Group_Bauherr"
        Me.Group_Bauherr.Size = New System.Drawing.Size(824, 530)
        Me.Group_Bauherr.TabIndex = 0
        Me.Group_Bauherr.Text = "Bauherr"
        Me.Group_Bauherr.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_BH_EMail
        '
        Me.Text_BH_EMail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_BH_EMail.Location = New System.Drawing.Point(154, 209)
        Me.Text_BH_EMail.Name = "Text_BH_EMail"
        Me.Text_BH_EMail.Size = New System.Drawing.Size(356, 20)
        Me.Text_BH_EMail.TabIndex = 7
        '
        'Label_BH_EMail
        '
        Me.Label_BH_EMail.BackColor = System.Drawing.Color.Transparent
        Me.Label_BH_EMail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_BH_EMail.Location = New System.Drawing.Point(22, 210)
        Me.Label_BH_EMail.Name = "Label_BH_EMail"
        Me.Label_BH_EMail.Size = New System.Drawing.Size(126, 16)
        Me.Label_BH_EMail.TabIndex = 129
        Me.Label_BH_EMail.Text = "E-Mail"
        Me.Label_BH_EMail.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_BH_PLZ
        '
        Me.Text_BH_PLZ.Location = New System.Drawing.Point(154, 105)
        Me.Text_BH_PLZ.Name = "Text_BH_PLZ"
        Me.Text_BH_PLZ.Size = New System.Drawing.Size(88, 20)
        Me.Text_BH_PLZ.TabIndex = 3
        '
        'Label_BH_Strasse
        '
        Me.Label_BH_Strasse.BackColor = System.Drawing.Color.Transparent
        Me.Label_BH_Strasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_BH_Strasse.Location = New System.Drawing.Point(22, 80)
        Me.Label_BH_Strasse.Name = "Label_BH_Strasse"
        Me.Label_BH_Strasse.Size = New System.Drawing.Size(126, 16)
        Me.Label_BH_Strasse.TabIndex = 125
        Me.Label_BH_Strasse.Text = "Straße"
        Me.Label_BH_Strasse.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_BH_PLZ
        '
        Me.Label_BH_PLZ.BackColor = System.Drawing.Color.Transparent
        Me.Label_BH_PLZ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_BH_PLZ.Location = New System.Drawing.Point(22, 106)
        Me.Label_BH_PLZ.Name = "Label_BH_PLZ"
        Me.Label_BH_PLZ.Size = New System.Drawing.Size(121, 16)
        Me.Label_BH_PLZ.TabIndex = 127
        Me.Label_BH_PLZ.Text = "PLZ"
        Me.Label_BH_PLZ.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_BH_Strasse
        '
        Me.Text_BH_Strasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_BH_Strasse.Location = New System.Drawing.Point(154, 79)
        Me.Text_BH_Strasse.Name = "Text_BH_Strasse"
        Me.Text_BH_Strasse.Size = New System.Drawing.Size(356, 20)
        Me.Text_BH_Strasse.TabIndex = 2
        '
        'Text_BH_Ort
        '
        Me.Text_BH_Ort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_BH_Ort.Location = New System.Drawing.Point(154, 131)
        Me.Text_BH_Ort.Name = "Text_BH_Ort"
        Me.Text_BH_Ort.Size = New System.Drawing.Size(356, 20)
        Me.Text_BH_Ort.TabIndex = 4
        '
        'Label_BH_Ort
        '
        Me.Label_BH_Ort.BackColor = System.Drawing.Color.Transparent
        Me.Label_BH_Ort.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_BH_Ort.Location = New System.Drawing.Point(22, 132)
        Me.Label_BH_Ort.Name = "Label_BH_Ort"
        Me.Label_BH_Ort.Size = New System.Drawing.Size(126, 16)
        Me.Label_BH_Ort.TabIndex = 126
        Me.Label_BH_Ort.Text = "Ort"
        Me.Label_BH_Ort.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_BH_Name_1
        '
        Me.Label_BH_Name_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_BH_Name_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_BH_Name_1.Location = New System.Drawing.Point(22, 28)
        Me.Label_BH_Name_1.Name = "Label_BH_Name_1"
        Me.Label_BH_Name_1.Size = New System.Drawing.Size(126, 16)
        Me.Label_BH_Name_1.TabIndex = 118
        Me.Label_BH_Name_1.Text = "Name 1"
        Me.Label_BH_Name_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_BH_Name_1
        '
        Me.Text_BH_Name_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_BH_Name_1.Location = New System.Drawing.Point(154, 27)
        Me.Text_BH_Name_1.Name = "Text_BH_Name_1"
        Me.Text_BH_Name_1.Size = New System.Drawing.Size(356, 20)
        Me.Text_BH_Name_1.TabIndex = 0
        '
        'Text_BH_Telefon
        '
        Me.Text_BH_Telefon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_BH_Telefon.Location = New System.Drawing.Point(154, 157)
        Me.Text_BH_Telefon.Name = "Text_BH_Telefon"
        Me.Text_BH_Telefon.Size = New System.Drawing.Size(356, 20)
        Me.Text_BH_Telefon.TabIndex = 5
        '
        'Label_BH_Name_2
        '
        Me.Label_BH_Name_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_BH_Name_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_BH_Name_2.Location = New System.Drawing.Point(22, 54)
        Me.Label_BH_Name_2.Name = "Label_BH_Name_2"
        Me.Label_BH_Name_2.Size = New System.Drawing.Size(126, 16)
        Me.Label_BH_Name_2.TabIndex = 119
        Me.Label_BH_Name_2.Text = "Name 2"
        Me.Label_BH_Name_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_BH_Telefon
        '
        Me.Label_BH_Telefon.BackColor = System.Drawing.Color.Transparent
        Me.Label_BH_Telefon.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_BH_Telefon.Location = New System.Drawing.Point(22, 158)
        Me.Label_BH_Telefon.Name = "Label_BH_Telefon"
        Me.Label_BH_Telefon.Size = New System.Drawing.Size(121, 16)
        Me.Label_BH_Telefon.TabIndex = 121
        Me.Label_BH_Telefon.Text = "Telefon"
        Me.Label_BH_Telefon.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_BH_Name_2
        '
        Me.Text_BH_Name_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_BH_Name_2.Location = New System.Drawing.Point(154, 53)
        Me.Text_BH_Name_2.Name = "Text_BH_Name_2"
        Me.Text_BH_Name_2.Size = New System.Drawing.Size(356, 20)
        Me.Text_BH_Name_2.TabIndex = 1
        '
        'Text_BH_Fax
        '
        Me.Text_BH_Fax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_BH_Fax.Location = New System.Drawing.Point(154, 183)
        Me.Text_BH_Fax.Name = "Text_BH_Fax"
        Me.Text_BH_Fax.Size = New System.Drawing.Size(356, 20)
        Me.Text_BH_Fax.TabIndex = 6
        '
        'Label_BH_Fax
        '
        Me.Label_BH_Fax.BackColor = System.Drawing.Color.Transparent
        Me.Label_BH_Fax.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_BH_Fax.Location = New System.Drawing.Point(22, 184)
        Me.Label_BH_Fax.Name = "Label_BH_Fax"
        Me.Label_BH_Fax.Size = New System.Drawing.Size(126, 16)
        Me.Label_BH_Fax.TabIndex = 120
        Me.Label_BH_Fax.Text = "Fax"
        Me.Label_BH_Fax.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Group_Architekt)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(824, 530)
        '
        'Group_Architekt
        '
        Me.Group_Architekt.Controls.Add(Me.Text_A_EMail)
        Me.Group_Architekt.Controls.Add(Me.Label_A_EMail)
        Me.Group_Architekt.Controls.Add(Me.Text_A_PLZ)
        Me.Group_Architekt.Controls.Add(Me.Label_A_Strasse)
        Me.Group_Architekt.Controls.Add(Me.Label_A_PLZ)
        Me.Group_Architekt.Controls.Add(Me.Text_A_Strasse)
        Me.Group_Architekt.Controls.Add(Me.Text_A_Ort)
        Me.Group_Architekt.Controls.Add(Me.Label_A_Ort)
        Me.Group_Architekt.Controls.Add(Me.Label_A_Name_1)
        Me.Group_Architekt.Controls.Add(Me.Text_A_Name_1)
        Me.Group_Architekt.Controls.Add(Me.Text_A_Telefon)
        Me.Group_Architekt.Controls.Add(Me.Label_A_Name_2)
        Me.Group_Architekt.Controls.Add(Me.Label_A_Telefon)
        Me.Group_Architekt.Controls.Add(Me.Text_A_Name_2)
        Me.Group_Architekt.Controls.Add(Me.Text_A_Fax)
        Me.Group_Architekt.Controls.Add(Me.Label_A_Fax)
        Me.Group_Architekt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Architekt.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Architekt.Location = New System.Drawing.Point(0, 0)
        Me.Group_Architekt.Name = "Group_Architekt"
        Me.Group_Architekt.Size = New System.Drawing.Size(824, 530)
        Me.Group_Architekt.TabIndex = 0
        Me.Group_Architekt.Text = "Architekt"
        Me.Group_Architekt.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_A_EMail
        '
        Me.Text_A_EMail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_A_EMail.Location = New System.Drawing.Point(154, 209)
        Me.Text_A_EMail.Name = "Text_A_EMail"
        Me.Text_A_EMail.Size = New System.Drawing.Size(356, 20)
        Me.Text_A_EMail.TabIndex = 8
        '
        'Label_A_EMail
        '
        Me.Label_A_EMail.BackColor = System.Drawing.Color.Transparent
        Me.Label_A_EMail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_A_EMail.Location = New System.Drawing.Point(22, 210)
        Me.Label_A_EMail.Name = "Label_A_EMail"
        Me.Label_A_EMail.Size = New System.Drawing.Size(126, 16)
        Me.Label_A_EMail.TabIndex = 165
        Me.Label_A_EMail.Text = "E-Mail"
        Me.Label_A_EMail.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_A_PLZ
        '
        Me.Text_A_PLZ.Location = New System.Drawing.Point(154, 105)
        Me.Text_A_PLZ.Name = "Text_A_PLZ"
        Me.Text_A_PLZ.Size = New System.Drawing.Size(88, 20)
        Me.Text_A_PLZ.TabIndex = 4
        '
        'Label_A_Strasse
        '
        Me.Label_A_Strasse.BackColor = System.Drawing.Color.Transparent
        Me.Label_A_Strasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_A_Strasse.Location = New System.Drawing.Point(22, 80)
        Me.Label_A_Strasse.Name = "Label_A_Strasse"
        Me.Label_A_Strasse.Size = New System.Drawing.Size(126, 16)
        Me.Label_A_Strasse.TabIndex = 161
        Me.Label_A_Strasse.Text = "Straße"
        Me.Label_A_Strasse.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_A_PLZ
        '
        Me.Label_A_PLZ.BackColor = System.Drawing.Color.Transparent
        Me.Label_A_PLZ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_A_PLZ.Location = New System.Drawing.Point(22, 106)
        Me.Label_A_PLZ.Name = "Label_A_PLZ"
        Me.Label_A_PLZ.Size = New System.Drawing.Size(121, 16)
        Me.Label_A_PLZ.TabIndex = 163
        Me.Label_A_PLZ.Text = "PLZ"
        Me.Label_A_PLZ.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_A_Strasse
        '
        Me.Text_A_Strasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_A_Strasse.Location = New System.Drawing.Point(154, 79)
        Me.Text_A_Strasse.Name = "Text_A_Strasse"
        Me.Text_A_Strasse.Size = New System.Drawing.Size(356, 20)
        Me.Text_A_Strasse.TabIndex = 3
        '
        'Text_A_Ort
        '
        Me.Text_A_Ort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_A_Ort.Location = New System.Drawing.Point(154, 131)
        Me.Text_A_Ort.Name = "Text_A_Ort"
        Me.Text_A_Ort.Size = New System.Drawing.Size(356, 20)
        Me.Text_A_Ort.TabIndex = 5
        '
        'Label_A_Ort
        '
        Me.Label_A_Ort.BackColor = System.Drawing.Color.Transparent
        Me.Label_A_Ort.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_A_Ort.Location = New System.Drawing.Point(22, 132)
        Me.Label_A_Ort.Name = "Label_A_Ort"
        Me.Label_A_Ort.Size = New System.Drawing.Size(126, 16)
        Me.Label_A_Ort.TabIndex = 162
        Me.Label_A_Ort.Text = "Ort"
        Me.Label_A_Ort.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_A_Name_1
        '
        Me.Label_A_Name_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_A_Name_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_A_Name_1.Location = New System.Drawing.Point(22, 28)
        Me.Label_A_Name_1.Name = "Label_A_Name_1"
        Me.Label_A_Name_1.Size = New System.Drawing.Size(126, 16)
        Me.Label_A_Name_1.TabIndex = 154
        Me.Label_A_Name_1.Text = "Name 1"
        Me.Label_A_Name_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_A_Name_1
        '
        Me.Text_A_Name_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_A_Name_1.Location = New System.Drawing.Point(154, 27)
        Me.Text_A_Name_1.Name = "Text_A_Name_1"
        Me.Text_A_Name_1.Size = New System.Drawing.Size(356, 20)
        Me.Text_A_Name_1.TabIndex = 1
        '
        'Text_A_Telefon
        '
        Me.Text_A_Telefon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_A_Telefon.Location = New System.Drawing.Point(154, 157)
        Me.Text_A_Telefon.Name = "Text_A_Telefon"
        Me.Text_A_Telefon.Size = New System.Drawing.Size(356, 20)
        Me.Text_A_Telefon.TabIndex = 6
        '
        'Label_A_Name_2
        '
        Me.Label_A_Name_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_A_Name_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_A_Name_2.Location = New System.Drawing.Point(22, 54)
        Me.Label_A_Name_2.Name = "Label_A_Name_2"
        Me.Label_A_Name_2.Size = New System.Drawing.Size(126, 16)
        Me.Label_A_Name_2.TabIndex = 155
        Me.Label_A_Name_2.Text = "Name 2"
        Me.Label_A_Name_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_A_Telefon
        '
        Me.Label_A_Telefon.BackColor = System.Drawing.Color.Transparent
        Me.Label_A_Telefon.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_A_Telefon.Location = New System.Drawing.Point(22, 158)
        Me.Label_A_Telefon.Name = "Label_A_Telefon"
        Me.Label_A_Telefon.Size = New System.Drawing.Size(121, 16)
        Me.Label_A_Telefon.TabIndex = 157
        Me.Label_A_Telefon.Text = "Telefon"
        Me.Label_A_Telefon.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_A_Name_2
        '
        Me.Text_A_Name_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_A_Name_2.Location = New System.Drawing.Point(154, 53)
        Me.Text_A_Name_2.Name = "Text_A_Name_2"
        Me.Text_A_Name_2.Size = New System.Drawing.Size(356, 20)
        Me.Text_A_Name_2.TabIndex = 2
        '
        'Text_A_Fax
        '
        Me.Text_A_Fax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_A_Fax.Location = New System.Drawing.Point(154, 183)
        Me.Text_A_Fax.Name = "Text_A_Fax"
        Me.Text_A_Fax.Size = New System.Drawing.Size(356, 20)
        Me.Text_A_Fax.TabIndex = 7
        '
        'Label_A_Fax
        '
        Me.Label_A_Fax.BackColor = System.Drawing.Color.Transparent
        Me.Label_A_Fax.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_A_Fax.Location = New System.Drawing.Point(22, 184)
        Me.Label_A_Fax.Name = "Label_A_Fax"
        Me.Label_A_Fax.Size = New System.Drawing.Size(126, 16)
        Me.Label_A_Fax.TabIndex = 156
        Me.Label_A_Fax.Text = "Fax"
        Me.Label_A_Fax.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Group_Fachplaner)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(824, 530)
        '
        'Group_Fachplaner
        '
        Me.Group_Fachplaner.Controls.Add(Me.Text_F_EMail)
        Me.Group_Fachplaner.Controls.Add(Me.Label_F_EMail)
        Me.Group_Fachplaner.Controls.Add(Me.Text_F_PLZ)
        Me.Group_Fachplaner.Controls.Add(Me.Label_F_Strasse)
        Me.Group_Fachplaner.Controls.Add(Me.Label_F_PLZ)
        Me.Group_Fachplaner.Controls.Add(Me.Text_F_Strasse)
        Me.Group_Fachplaner.Controls.Add(Me.Text_F_Ort)
        Me.Group_Fachplaner.Controls.Add(Me.Label_F_Ort)
        Me.Group_Fachplaner.Controls.Add(Me.Label_F_Name_1)
        Me.Group_Fachplaner.Controls.Add(Me.Text_F_Name_1)
        Me.Group_Fachplaner.Controls.Add(Me.Text_F_Telefon)
        Me.Group_Fachplaner.Controls.Add(Me.Label_F_Name_2)
        Me.Group_Fachplaner.Controls.Add(Me.Label_F_Telefon)
        Me.Group_Fachplaner.Controls.Add(Me.Text_F_Name_2)
        Me.Group_Fachplaner.Controls.Add(Me.Text_F_Fax)
        Me.Group_Fachplaner.Controls.Add(Me.Label_F_Fax)
        Me.Group_Fachplaner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Fachplaner.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Fachplaner.Location = New System.Drawing.Point(0, 0)
        Me.Group_Fachplaner.Name = "Group_Fachplaner"
        Me.Group_Fachplaner.Size = New System.Drawing.Size(824, 530)
        Me.Group_Fachplaner.TabIndex = 0
        Me.Group_Fachplaner.Text = "Fachplaner"
        Me.Group_Fachplaner.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_F_EMail
        '
        Me.Text_F_EMail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_F_EMail.Location = New System.Drawing.Point(154, 209)
        Me.Text_F_EMail.Name = "Text_F_EMail"
        Me.Text_F_EMail.Size = New System.Drawing.Size(356, 20)
        Me.Text_F_EMail.TabIndex = 7
        '
        'Label_F_EMail
        '
        Me.Label_F_EMail.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_EMail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_EMail.Location = New System.Drawing.Point(22, 210)
        Me.Label_F_EMail.Name = "Label_F_EMail"
        Me.Label_F_EMail.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_EMail.TabIndex = 165
        Me.Label_F_EMail.Text = "E-Mail"
        Me.Label_F_EMail.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_F_PLZ
        '
        Me.Text_F_PLZ.Location = New System.Drawing.Point(154, 105)
        Me.Text_F_PLZ.Name = "Text_F_PLZ"
        Me.Text_F_PLZ.Size = New System.Drawing.Size(88, 20)
        Me.Text_F_PLZ.TabIndex = 3
        '
        'Label_F_Strasse
        '
        Me.Label_F_Strasse.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_Strasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_Strasse.Location = New System.Drawing.Point(22, 80)
        Me.Label_F_Strasse.Name = "Label_F_Strasse"
        Me.Label_F_Strasse.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_Strasse.TabIndex = 161
        Me.Label_F_Strasse.Text = "Straße"
        Me.Label_F_Strasse.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_F_PLZ
        '
        Me.Label_F_PLZ.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_PLZ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_PLZ.Location = New System.Drawing.Point(22, 106)
        Me.Label_F_PLZ.Name = "Label_F_PLZ"
        Me.Label_F_PLZ.Size = New System.Drawing.Size(121, 16)
        Me.Label_F_PLZ.TabIndex = 163
        Me.Label_F_PLZ.Text = "PLZ"
        Me.Label_F_PLZ.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_F_Strasse
        '
        Me.Text_F_Strasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_F_Strasse.Location = New System.Drawing.Point(154, 79)
        Me.Text_F_Strasse.Name = "Text_F_Strasse"
        Me.Text_F_Strasse.Size = New System.Drawing.Size(356, 20)
        Me.Text_F_Strasse.TabIndex = 2
        '
        'Text_F_Ort
        '
        Me.Text_F_Ort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_F_Ort.Location = New System.Drawing.Point(154, 131)
        Me.Text_F_Ort.Name = "Text_F_Ort"
        Me.Text_F_Ort.Size = New System.Drawing.Size(356, 20)
        Me.Text_F_Ort.TabIndex = 4
        '
        'Label_F_Ort
        '
        Me.Label_F_Ort.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_Ort.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_Ort.Location = New System.Drawing.Point(22, 132)
        Me.Label_F_Ort.Name = "Label_F_Ort"
        Me.Label_F_Ort.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_Ort.TabIndex = 162
        Me.Label_F_Ort.Text = "Ort"
        Me.Label_F_Ort.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_F_Name_1
        '
        Me.Label_F_Name_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_Name_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_Name_1.Location = New System.Drawing.Point(22, 28)
        Me.Label_F_Name_1.Name = "Label_F_Name_1"
        Me.Label_F_Name_1.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_Name_1.TabIndex = 154
        Me.Label_F_Name_1.Text = "Name 1"
        Me.Label_F_Name_1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_F_Name_1
        '
        Me.Text_F_Name_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_F_Name_1.Location = New System.Drawing.Point(154, 27)
        Me.Text_F_Name_1.Name = "Text_F_Name_1"
        Me.Text_F_Name_1.Size = New System.Drawing.Size(356, 20)
        Me.Text_F_Name_1.TabIndex = 0
        '
        'Text_F_Telefon
        '
        Me.Text_F_Telefon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_F_Telefon.Location = New System.Drawing.Point(154, 157)
        Me.Text_F_Telefon.Name = "Text_F_Telefon"
        Me.Text_F_Telefon.Size = New System.Drawing.Size(356, 20)
        Me.Text_F_Telefon.TabIndex = 5
        '
        'Label_F_Name_2
        '
        Me.Label_F_Name_2.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_Name_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_Name_2.Location = New System.Drawing.Point(22, 54)
        Me.Label_F_Name_2.Name = "Label_F_Name_2"
        Me.Label_F_Name_2.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_Name_2.TabIndex = 155
        Me.Label_F_Name_2.Text = "Name 2"
        Me.Label_F_Name_2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_F_Telefon
        '
        Me.Label_F_Telefon.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_Telefon.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_Telefon.Location = New System.Drawing.Point(22, 158)
        Me.Label_F_Telefon.Name = "Label_F_Telefon"
        Me.Label_F_Telefon.Size = New System.Drawing.Size(121, 16)
        Me.Label_F_Telefon.TabIndex = 157
        Me.Label_F_Telefon.Text = "Telefon"
        Me.Label_F_Telefon.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_F_Name_2
        '
        Me.Text_F_Name_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_F_Name_2.Location = New System.Drawing.Point(154, 53)
        Me.Text_F_Name_2.Name = "Text_F_Name_2"
        Me.Text_F_Name_2.Size = New System.Drawing.Size(356, 20)
        Me.Text_F_Name_2.TabIndex = 1
        '
        'Text_F_Fax
        '
        Me.Text_F_Fax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_F_Fax.Location = New System.Drawing.Point(154, 183)
        Me.Text_F_Fax.Name = "Text_F_Fax"
        Me.Text_F_Fax.Size = New System.Drawing.Size(356, 20)
        Me.Text_F_Fax.TabIndex = 6
        '
        'Label_F_Fax
        '
        Me.Label_F_Fax.BackColor = System.Drawing.Color.Transparent
        Me.Label_F_Fax.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_F_Fax.Location = New System.Drawing.Point(22, 184)
        Me.Label_F_Fax.Name = "Label_F_Fax"
        Me.Label_F_Fax.Size = New System.Drawing.Size(126, 16)
        Me.Label_F_Fax.TabIndex = 156
        Me.Label_F_Fax.Text = "Fax"
        Me.Label_F_Fax.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(748, 13)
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
        Me.Button_Abbrechen.Location = New System.Drawing.Point(632, 13)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 2
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Text_Bezeichnung
        '
        Me.Text_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Bezeichnung.Location = New System.Drawing.Point(110, 14)
        Me.Text_Bezeichnung.Name = "Text_Bezeichnung"
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(503, 20)
        Me.Text_Bezeichnung.TabIndex = 0
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bezeichnung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(17, 15)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(126, 16)
        Me.Label_Bezeichnung.TabIndex = 91
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        Me.Label_Bezeichnung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TabControl
        '
        Me.TabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl2)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl3)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl4)
        Me.TabControl.Location = New System.Drawing.Point(12, 49)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabControl.Size = New System.Drawing.Size(846, 573)
        Me.TabControl.TabIndex = 1
        Me.TabControl.TabPageMargins.Bottom = 10
        Me.TabControl.TabPageMargins.Left = 10
        Me.TabControl.TabPageMargins.Right = 10
        Me.TabControl.TabPageMargins.Top = 10
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Projekt"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Bauherr"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Architekt"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Fachplaner"
        Me.TabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4})
        Me.TabControl.TabStop = False
        Me.TabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(824, 530)
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        Me.UltraToolTipManager1.DisplayStyle = Infragistics.Win.ToolTipDisplayStyle.Office2007
        Me.UltraToolTipManager1.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        '
        'Check_Registriernummer_im_Ausdruck
        '
        Me.Check_Registriernummer_im_Ausdruck.AutoSize = True
        Me.Check_Registriernummer_im_Ausdruck.BackColor = System.Drawing.Color.Transparent
        Me.Check_Registriernummer_im_Ausdruck.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Registriernummer_im_Ausdruck.Location = New System.Drawing.Point(376, 32)
        Me.Check_Registriernummer_im_Ausdruck.Name = "Check_Registriernummer_im_Ausdruck"
        Me.Check_Registriernummer_im_Ausdruck.Size = New System.Drawing.Size(214, 17)
        Me.Check_Registriernummer_im_Ausdruck.TabIndex = 1
        Me.Check_Registriernummer_im_Ausdruck.Text = "Registriernummer im Ausdruck anzeigen"
        Me.Check_Registriernummer_im_Ausdruck.UseVisualStyleBackColor = False
        '
        'Form_Allgemeines_Projektbeschreibung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(871, 661)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Name = "Form_Allgemeines_Projektbeschreibung"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.Text = "Form_Allgemeines_Projektbeschreibung"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Group_Projekt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Projekt.ResumeLayout(False)
        Me.Group_Projekt.PerformLayout()
        CType(Me.Text_ProjektNr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Baujahr_Klima, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anzahl_Wohneinheiten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Baujahr_Anlage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Baujahr_Gebaeude, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Postleitzahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Group_Bauherr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Bauherr.ResumeLayout(False)
        Me.Group_Bauherr.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Group_Architekt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Architekt.ResumeLayout(False)
        Me.Group_Architekt.PerformLayout()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Group_Fachplaner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Fachplaner.ResumeLayout(False)
        Me.Group_Fachplaner.PerformLayout()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
