Partial Class Form_Allgemeines_NWB_18599
    Inherits System.Windows.Forms.Form

    'NOTE: THE FOLLOWING PROCEDURE IS REQUIRED BY THE WINDOWS FORM DESIGNER
    'DO NOT MODIFY IT USING THE CODE EDITOR.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Randbedingungen = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_KNN_Klasse = New System.Windows.Forms.CheckBox()
        Me.Check_KFN_Klasse = New System.Windows.Forms.CheckBox()
        Me.Check_WPB_Klasse = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Combo_U_Durchschnitt_Betrachtung = New System.Windows.Forms.ComboBox()
        Me.Check_EE_Klasse = New System.Windows.Forms.CheckBox()
        Me.Check_NH_Klasse = New System.Windows.Forms.CheckBox()
        Me.Label_Rechtsgrund = New System.Windows.Forms.Label()
        Me.Combo_Rechtsgrund = New System.Windows.Forms.ComboBox()
        Me.Combo_Anlass_Typ = New System.Windows.Forms.ComboBox()
        Me.Label_Foerderbedingungen = New System.Windows.Forms.Label()
        Me.Auswahl_Foerderbedingungen = New System.Windows.Forms.ComboBox()
        Me.Label_Energieeinsparverordnung = New System.Windows.Forms.Label()
        Me.Auswahl_Energieeinsparverordnung = New System.Windows.Forms.ComboBox()
        Me.Text_Gebaeudetyp_NWB = New System.Windows.Forms.TextBox()
        Me.Check_Anbau = New System.Windows.Forms.CheckBox()
        Me.Label_Anbau = New System.Windows.Forms.Label()
        Me.Text_Waermebrueckenfaktor = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label_Nettogrundflaeche = New System.Windows.Forms.Label()
        Me.Text_Nettogrundflaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anlass = New System.Windows.Forms.Label()
        Me.Combo_Anlass = New System.Windows.Forms.ComboBox()
        Me.Auswahl_Gebaeude_Solltemperatur = New System.Windows.Forms.ComboBox()
        Me.Label_Gebaeude_Solltemperatur = New System.Windows.Forms.Label()
        Me.Label_Berechnungsart = New System.Windows.Forms.Label()
        Me.Combo_Berechnungsart_NWB = New System.Windows.Forms.ComboBox()
        Me.Label_Gebaeudetyp = New System.Windows.Forms.Label()
        Me.Combo_Gebaeudetyp_NWB = New System.Windows.Forms.ComboBox()
        Me.Label_Waermebrueckenfaktor = New System.Windows.Forms.Label()
        Me.Combo_Waermebrueckenfaktor = New System.Windows.Forms.ComboBox()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Strom_Manuaell = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_PV_Manuell_EE_PE = New System.Windows.Forms.Label()
        Me.Auswahl_PV_Manuell_EE_PE = New System.Windows.Forms.ComboBox()
        Me.Button_Zuruecksetzen = New System.Windows.Forms.Button()
        Me.Text_Strom_P5_Januar = New System.Windows.Forms.NumericUpDown()
        Me.Label_Januar = New System.Windows.Forms.Label()
        Me.Label_Dezember = New System.Windows.Forms.Label()
        Me.Text_Strom_P5_Februar = New System.Windows.Forms.NumericUpDown()
        Me.Text_Strom_P5_Dezember = New System.Windows.Forms.NumericUpDown()
        Me.Label_Februar = New System.Windows.Forms.Label()
        Me.Label_November = New System.Windows.Forms.Label()
        Me.Text_Strom_P5_Maerz = New System.Windows.Forms.NumericUpDown()
        Me.Text_Strom_P5_November = New System.Windows.Forms.NumericUpDown()
        Me.Label_Maerz = New System.Windows.Forms.Label()
        Me.Label_Oktober = New System.Windows.Forms.Label()
        Me.Text_Strom_P5_April = New System.Windows.Forms.NumericUpDown()
        Me.Text_Strom_P5_Oktober = New System.Windows.Forms.NumericUpDown()
        Me.Label_April = New System.Windows.Forms.Label()
        Me.Label_September = New System.Windows.Forms.Label()
        Me.Text_Strom_P5_Mai = New System.Windows.Forms.NumericUpDown()
        Me.Text_Strom_P5_September = New System.Windows.Forms.NumericUpDown()
        Me.Label_Mai = New System.Windows.Forms.Label()
        Me.Label_August = New System.Windows.Forms.Label()
        Me.Text_Strom_P5_Juni = New System.Windows.Forms.NumericUpDown()
        Me.Text_Strom_P5_August = New System.Windows.Forms.NumericUpDown()
        Me.Label_Juni = New System.Windows.Forms.Label()
        Me.Label_Juli = New System.Windows.Forms.Label()
        Me.Text_Strom_P5_Juli = New System.Windows.Forms.NumericUpDown()
        Me.Group_Strom = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Button_PV_Anlage = New System.Windows.Forms.Button()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Klimazone = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Button_Laden = New System.Windows.Forms.Button()
        Me.Text_Klimazone_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.ListView_Klimazone = New System.Windows.Forms.ListView()
        Me.Label_Klimazone = New System.Windows.Forms.Label()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Primaerenergiefaktoren = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ListView_PE_Faktor = New System.Windows.Forms.ListView()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.TabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label56 = New System.Windows.Forms.Label()
        Me.UltraExpandableGroupBoxPanel2 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.Button_Hilfe = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Group_Randbedingungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Randbedingungen.SuspendLayout()
        CType(Me.Text_Waermebrueckenfaktor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Nettogrundflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.Group_Strom_Manuaell, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Strom_Manuaell.SuspendLayout()
        CType(Me.Text_Strom_P5_Januar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Strom_P5_Februar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Strom_P5_Dezember, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Strom_P5_Maerz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Strom_P5_November, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Strom_P5_April, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Strom_P5_Oktober, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Strom_P5_Mai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Strom_P5_September, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Strom_P5_Juni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Strom_P5_August, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Strom_P5_Juli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_Strom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Strom.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Group_Klimazone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Klimazone.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Group_Primaerenergiefaktoren, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Primaerenergiefaktoren.SuspendLayout()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Randbedingungen)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(837, 400)
        '
        'Group_Randbedingungen
        '
        Me.Group_Randbedingungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Randbedingungen.Controls.Add(Me.Check_KNN_Klasse)
        Me.Group_Randbedingungen.Controls.Add(Me.Check_KFN_Klasse)
        Me.Group_Randbedingungen.Controls.Add(Me.Check_WPB_Klasse)
        Me.Group_Randbedingungen.Controls.Add(Me.Label1)
        Me.Group_Randbedingungen.Controls.Add(Me.Combo_U_Durchschnitt_Betrachtung)
        Me.Group_Randbedingungen.Controls.Add(Me.Check_EE_Klasse)
        Me.Group_Randbedingungen.Controls.Add(Me.Check_NH_Klasse)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Rechtsgrund)
        Me.Group_Randbedingungen.Controls.Add(Me.Combo_Rechtsgrund)
        Me.Group_Randbedingungen.Controls.Add(Me.Combo_Anlass_Typ)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Foerderbedingungen)
        Me.Group_Randbedingungen.Controls.Add(Me.Auswahl_Foerderbedingungen)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Energieeinsparverordnung)
        Me.Group_Randbedingungen.Controls.Add(Me.Auswahl_Energieeinsparverordnung)
        Me.Group_Randbedingungen.Controls.Add(Me.Text_Gebaeudetyp_NWB)
        Me.Group_Randbedingungen.Controls.Add(Me.Check_Anbau)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Anbau)
        Me.Group_Randbedingungen.Controls.Add(Me.Text_Waermebrueckenfaktor)
        Me.Group_Randbedingungen.Controls.Add(Me.Label2)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Nettogrundflaeche)
        Me.Group_Randbedingungen.Controls.Add(Me.Text_Nettogrundflaeche)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Anlass)
        Me.Group_Randbedingungen.Controls.Add(Me.Combo_Anlass)
        Me.Group_Randbedingungen.Controls.Add(Me.Auswahl_Gebaeude_Solltemperatur)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Gebaeude_Solltemperatur)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Berechnungsart)
        Me.Group_Randbedingungen.Controls.Add(Me.Combo_Berechnungsart_NWB)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Gebaeudetyp)
        Me.Group_Randbedingungen.Controls.Add(Me.Combo_Gebaeudetyp_NWB)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Waermebrueckenfaktor)
        Me.Group_Randbedingungen.Controls.Add(Me.Combo_Waermebrueckenfaktor)
        Me.Group_Randbedingungen.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Randbedingungen.Location = New System.Drawing.Point(0, 0)
        Me.Group_Randbedingungen.Name = "Group_Randbedingungen"
        Me.Group_Randbedingungen.Size = New System.Drawing.Size(837, 400)
        Me.Group_Randbedingungen.TabIndex = 0
        Me.Group_Randbedingungen.Text = "Randbedingungen"
        Me.Group_Randbedingungen.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Check_KNN_Klasse
        '
        Me.Check_KNN_Klasse.AutoSize = True
        Me.Check_KNN_Klasse.BackColor = System.Drawing.Color.Transparent
        Me.Check_KNN_Klasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Check_KNN_Klasse.Location = New System.Drawing.Point(353, 115)
        Me.Check_KNN_Klasse.Name = "Check_KNN_Klasse"
        Me.Check_KNN_Klasse.Size = New System.Drawing.Size(111, 17)
        Me.Check_KNN_Klasse.TabIndex = 4
        Me.Check_KNN_Klasse.Text = "KNN-Klasse erfüllt"
        Me.Check_KNN_Klasse.UseVisualStyleBackColor = False
        '
        'Check_KFN_Klasse
        '
        Me.Check_KFN_Klasse.AutoSize = True
        Me.Check_KFN_Klasse.BackColor = System.Drawing.Color.Transparent
        Me.Check_KFN_Klasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Check_KFN_Klasse.Location = New System.Drawing.Point(240, 115)
        Me.Check_KFN_Klasse.Name = "Check_KFN_Klasse"
        Me.Check_KFN_Klasse.Size = New System.Drawing.Size(109, 17)
        Me.Check_KFN_Klasse.TabIndex = 3
        Me.Check_KFN_Klasse.Text = "KFN-Klasse erfüllt"
        Me.Check_KFN_Klasse.UseVisualStyleBackColor = False
        '
        'Check_WPB_Klasse
        '
        Me.Check_WPB_Klasse.AutoSize = True
        Me.Check_WPB_Klasse.BackColor = System.Drawing.Color.Transparent
        Me.Check_WPB_Klasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Check_WPB_Klasse.Location = New System.Drawing.Point(686, 115)
        Me.Check_WPB_Klasse.Name = "Check_WPB_Klasse"
        Me.Check_WPB_Klasse.Size = New System.Drawing.Size(113, 17)
        Me.Check_WPB_Klasse.TabIndex = 7
        Me.Check_WPB_Klasse.Text = "WPB-Klasse erfüllt"
        Me.Check_WPB_Klasse.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(23, 250)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(211, 16)
        Me.Label1.TabIndex = 224
        Me.Label1.Text = "Betrachtung des mittl. U-Wertes"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_U_Durchschnitt_Betrachtung
        '
        Me.Combo_U_Durchschnitt_Betrachtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_U_Durchschnitt_Betrachtung.FormattingEnabled = True
        Me.Combo_U_Durchschnitt_Betrachtung.Location = New System.Drawing.Point(240, 249)
        Me.Combo_U_Durchschnitt_Betrachtung.Name = "Combo_U_Durchschnitt_Betrachtung"
        Me.Combo_U_Durchschnitt_Betrachtung.Size = New System.Drawing.Size(284, 21)
        Me.Combo_U_Durchschnitt_Betrachtung.TabIndex = 15
        '
        'Check_EE_Klasse
        '
        Me.Check_EE_Klasse.AutoSize = True
        Me.Check_EE_Klasse.BackColor = System.Drawing.Color.Transparent
        Me.Check_EE_Klasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Check_EE_Klasse.Location = New System.Drawing.Point(468, 115)
        Me.Check_EE_Klasse.Name = "Check_EE_Klasse"
        Me.Check_EE_Klasse.Size = New System.Drawing.Size(102, 17)
        Me.Check_EE_Klasse.TabIndex = 5
        Me.Check_EE_Klasse.Text = "EE-Klasse erfüllt"
        Me.Check_EE_Klasse.UseVisualStyleBackColor = False
        '
        'Check_NH_Klasse
        '
        Me.Check_NH_Klasse.AutoSize = True
        Me.Check_NH_Klasse.BackColor = System.Drawing.Color.Transparent
        Me.Check_NH_Klasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Check_NH_Klasse.Location = New System.Drawing.Point(576, 115)
        Me.Check_NH_Klasse.Name = "Check_NH_Klasse"
        Me.Check_NH_Klasse.Size = New System.Drawing.Size(104, 17)
        Me.Check_NH_Klasse.TabIndex = 6
        Me.Check_NH_Klasse.Text = "NH-Klasse erfüllt"
        Me.Check_NH_Klasse.UseVisualStyleBackColor = False
        '
        'Label_Rechtsgrund
        '
        Me.Label_Rechtsgrund.BackColor = System.Drawing.Color.Transparent
        Me.Label_Rechtsgrund.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Rechtsgrund.Location = New System.Drawing.Point(23, 144)
        Me.Label_Rechtsgrund.Name = "Label_Rechtsgrund"
        Me.Label_Rechtsgrund.Size = New System.Drawing.Size(126, 16)
        Me.Label_Rechtsgrund.TabIndex = 222
        Me.Label_Rechtsgrund.Text = "Rechtsgrund"
        Me.Label_Rechtsgrund.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Rechtsgrund
        '
        Me.Combo_Rechtsgrund.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Rechtsgrund.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Rechtsgrund.FormattingEnabled = True
        Me.Combo_Rechtsgrund.Location = New System.Drawing.Point(240, 142)
        Me.Combo_Rechtsgrund.Name = "Combo_Rechtsgrund"
        Me.Combo_Rechtsgrund.Size = New System.Drawing.Size(579, 21)
        Me.Combo_Rechtsgrund.TabIndex = 8
        '
        'Combo_Anlass_Typ
        '
        Me.Combo_Anlass_Typ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Anlass_Typ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Anlass_Typ.FormattingEnabled = True
        Me.Combo_Anlass_Typ.Location = New System.Drawing.Point(530, 169)
        Me.Combo_Anlass_Typ.Name = "Combo_Anlass_Typ"
        Me.Combo_Anlass_Typ.Size = New System.Drawing.Size(289, 21)
        Me.Combo_Anlass_Typ.TabIndex = 10
        '
        'Label_Foerderbedingungen
        '
        Me.Label_Foerderbedingungen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Foerderbedingungen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Foerderbedingungen.Location = New System.Drawing.Point(23, 90)
        Me.Label_Foerderbedingungen.Name = "Label_Foerderbedingungen"
        Me.Label_Foerderbedingungen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Foerderbedingungen.TabIndex = 219
        Me.Label_Foerderbedingungen.Text = "Förderbedingungen"
        Me.Label_Foerderbedingungen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Foerderbedingungen
        '
        Me.Auswahl_Foerderbedingungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Foerderbedingungen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Foerderbedingungen.FormattingEnabled = True
        Me.Auswahl_Foerderbedingungen.Location = New System.Drawing.Point(240, 88)
        Me.Auswahl_Foerderbedingungen.Name = "Auswahl_Foerderbedingungen"
        Me.Auswahl_Foerderbedingungen.Size = New System.Drawing.Size(579, 21)
        Me.Auswahl_Foerderbedingungen.TabIndex = 2
        '
        'Label_Energieeinsparverordnung
        '
        Me.Label_Energieeinsparverordnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Energieeinsparverordnung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Energieeinsparverordnung.Location = New System.Drawing.Point(23, 63)
        Me.Label_Energieeinsparverordnung.Name = "Label_Energieeinsparverordnung"
        Me.Label_Energieeinsparverordnung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Energieeinsparverordnung.TabIndex = 218
        Me.Label_Energieeinsparverordnung.Text = "Energieeinsparverordnung"
        Me.Label_Energieeinsparverordnung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Energieeinsparverordnung
        '
        Me.Auswahl_Energieeinsparverordnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Energieeinsparverordnung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Energieeinsparverordnung.FormattingEnabled = True
        Me.Auswahl_Energieeinsparverordnung.Location = New System.Drawing.Point(240, 61)
        Me.Auswahl_Energieeinsparverordnung.Name = "Auswahl_Energieeinsparverordnung"
        Me.Auswahl_Energieeinsparverordnung.Size = New System.Drawing.Size(579, 21)
        Me.Auswahl_Energieeinsparverordnung.TabIndex = 1
        '
        'Text_Gebaeudetyp_NWB
        '
        Me.Text_Gebaeudetyp_NWB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Gebaeudetyp_NWB.Location = New System.Drawing.Point(530, 195)
        Me.Text_Gebaeudetyp_NWB.MaxLength = 40
        Me.Text_Gebaeudetyp_NWB.Name = "Text_Gebaeudetyp_NWB"
        Me.Text_Gebaeudetyp_NWB.Size = New System.Drawing.Size(289, 20)
        Me.Text_Gebaeudetyp_NWB.TabIndex = 12
        Me.Text_Gebaeudetyp_NWB.Visible = False
        '
        'Check_Anbau
        '
        Me.Check_Anbau.AutoSize = True
        Me.Check_Anbau.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anbau.Location = New System.Drawing.Point(240, 355)
        Me.Check_Anbau.Name = "Check_Anbau"
        Me.Check_Anbau.Size = New System.Drawing.Size(15, 14)
        Me.Check_Anbau.TabIndex = 18
        Me.Check_Anbau.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Check_Anbau.UseVisualStyleBackColor = False
        Me.Check_Anbau.Visible = False
        '
        'Label_Anbau
        '
        Me.Label_Anbau.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anbau.Location = New System.Drawing.Point(21, 351)
        Me.Label_Anbau.Name = "Label_Anbau"
        Me.Label_Anbau.Size = New System.Drawing.Size(202, 16)
        Me.Label_Anbau.TabIndex = 214
        Me.Label_Anbau.Text = "Anbau nach §9 Absatz 5"
        Me.Label_Anbau.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Anbau.Visible = False
        '
        'Text_Waermebrueckenfaktor
        '
        Me.Text_Waermebrueckenfaktor.DecimalPlaces = 3
        Me.Text_Waermebrueckenfaktor.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Waermebrueckenfaktor.Location = New System.Drawing.Point(443, 223)
        Me.Text_Waermebrueckenfaktor.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Waermebrueckenfaktor.Name = "Text_Waermebrueckenfaktor"
        Me.Text_Waermebrueckenfaktor.Size = New System.Drawing.Size(81, 20)
        Me.Text_Waermebrueckenfaktor.TabIndex = 14
        Me.Text_Waermebrueckenfaktor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(201, 304)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 200
        Me.Label2.Text = "[m²]"
        Me.Label2.Visible = False
        '
        'Label_Nettogrundflaeche
        '
        Me.Label_Nettogrundflaeche.AutoSize = True
        Me.Label_Nettogrundflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nettogrundflaeche.Location = New System.Drawing.Point(23, 304)
        Me.Label_Nettogrundflaeche.Name = "Label_Nettogrundflaeche"
        Me.Label_Nettogrundflaeche.Size = New System.Drawing.Size(89, 13)
        Me.Label_Nettogrundflaeche.TabIndex = 199
        Me.Label_Nettogrundflaeche.Text = "Nettogrundfläche"
        Me.Label_Nettogrundflaeche.Visible = False
        '
        'Text_Nettogrundflaeche
        '
        Me.Text_Nettogrundflaeche.DecimalPlaces = 2
        Me.Text_Nettogrundflaeche.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Text_Nettogrundflaeche.Location = New System.Drawing.Point(240, 302)
        Me.Text_Nettogrundflaeche.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Nettogrundflaeche.Name = "Text_Nettogrundflaeche"
        Me.Text_Nettogrundflaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Nettogrundflaeche.TabIndex = 16
        Me.Text_Nettogrundflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Nettogrundflaeche.Visible = False
        '
        'Label_Anlass
        '
        Me.Label_Anlass.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlass.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anlass.Location = New System.Drawing.Point(23, 170)
        Me.Label_Anlass.Name = "Label_Anlass"
        Me.Label_Anlass.Size = New System.Drawing.Size(126, 16)
        Me.Label_Anlass.TabIndex = 129
        Me.Label_Anlass.Text = "Anlass der Berechnung"
        Me.Label_Anlass.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Anlass
        '
        Me.Combo_Anlass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Anlass.FormattingEnabled = True
        Me.Combo_Anlass.Location = New System.Drawing.Point(240, 169)
        Me.Combo_Anlass.Name = "Combo_Anlass"
        Me.Combo_Anlass.Size = New System.Drawing.Size(284, 21)
        Me.Combo_Anlass.TabIndex = 9
        '
        'Auswahl_Gebaeude_Solltemperatur
        '
        Me.Auswahl_Gebaeude_Solltemperatur.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Gebaeude_Solltemperatur.DropDownHeight = 250
        Me.Auswahl_Gebaeude_Solltemperatur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Gebaeude_Solltemperatur.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Gebaeude_Solltemperatur.IntegralHeight = False
        Me.Auswahl_Gebaeude_Solltemperatur.Location = New System.Drawing.Point(240, 328)
        Me.Auswahl_Gebaeude_Solltemperatur.Name = "Auswahl_Gebaeude_Solltemperatur"
        Me.Auswahl_Gebaeude_Solltemperatur.Size = New System.Drawing.Size(579, 21)
        Me.Auswahl_Gebaeude_Solltemperatur.TabIndex = 17
        Me.Auswahl_Gebaeude_Solltemperatur.Visible = False
        '
        'Label_Gebaeude_Solltemperatur
        '
        Me.Label_Gebaeude_Solltemperatur.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gebaeude_Solltemperatur.Location = New System.Drawing.Point(23, 329)
        Me.Label_Gebaeude_Solltemperatur.Name = "Label_Gebaeude_Solltemperatur"
        Me.Label_Gebaeude_Solltemperatur.Size = New System.Drawing.Size(123, 16)
        Me.Label_Gebaeude_Solltemperatur.TabIndex = 127
        Me.Label_Gebaeude_Solltemperatur.Text = "Gebäude Solltemperatur"
        Me.Label_Gebaeude_Solltemperatur.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Gebaeude_Solltemperatur.Visible = False
        '
        'Label_Berechnungsart
        '
        Me.Label_Berechnungsart.BackColor = System.Drawing.Color.Transparent
        Me.Label_Berechnungsart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Berechnungsart.Location = New System.Drawing.Point(23, 35)
        Me.Label_Berechnungsart.Name = "Label_Berechnungsart"
        Me.Label_Berechnungsart.Size = New System.Drawing.Size(126, 16)
        Me.Label_Berechnungsart.TabIndex = 123
        Me.Label_Berechnungsart.Text = "Berechnungsart"
        Me.Label_Berechnungsart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Berechnungsart_NWB
        '
        Me.Combo_Berechnungsart_NWB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Berechnungsart_NWB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Berechnungsart_NWB.FormattingEnabled = True
        Me.Combo_Berechnungsart_NWB.Location = New System.Drawing.Point(240, 34)
        Me.Combo_Berechnungsart_NWB.Name = "Combo_Berechnungsart_NWB"
        Me.Combo_Berechnungsart_NWB.Size = New System.Drawing.Size(579, 21)
        Me.Combo_Berechnungsart_NWB.TabIndex = 0
        '
        'Label_Gebaeudetyp
        '
        Me.Label_Gebaeudetyp.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gebaeudetyp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Gebaeudetyp.Location = New System.Drawing.Point(23, 196)
        Me.Label_Gebaeudetyp.Name = "Label_Gebaeudetyp"
        Me.Label_Gebaeudetyp.Size = New System.Drawing.Size(126, 16)
        Me.Label_Gebaeudetyp.TabIndex = 103
        Me.Label_Gebaeudetyp.Text = "Gebäudetyp"
        Me.Label_Gebaeudetyp.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Gebaeudetyp_NWB
        '
        Me.Combo_Gebaeudetyp_NWB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Gebaeudetyp_NWB.FormattingEnabled = True
        Me.Combo_Gebaeudetyp_NWB.Location = New System.Drawing.Point(240, 195)
        Me.Combo_Gebaeudetyp_NWB.Name = "Combo_Gebaeudetyp_NWB"
        Me.Combo_Gebaeudetyp_NWB.Size = New System.Drawing.Size(284, 21)
        Me.Combo_Gebaeudetyp_NWB.TabIndex = 11
        '
        'Label_Waermebrueckenfaktor
        '
        Me.Label_Waermebrueckenfaktor.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermebrueckenfaktor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Waermebrueckenfaktor.Location = New System.Drawing.Point(23, 223)
        Me.Label_Waermebrueckenfaktor.Name = "Label_Waermebrueckenfaktor"
        Me.Label_Waermebrueckenfaktor.Size = New System.Drawing.Size(126, 16)
        Me.Label_Waermebrueckenfaktor.TabIndex = 95
        Me.Label_Waermebrueckenfaktor.Text = "Wärmebrückenfaktor"
        Me.Label_Waermebrueckenfaktor.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Waermebrueckenfaktor
        '
        Me.Combo_Waermebrueckenfaktor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Waermebrueckenfaktor.FormattingEnabled = True
        Me.Combo_Waermebrueckenfaktor.Location = New System.Drawing.Point(240, 222)
        Me.Combo_Waermebrueckenfaktor.Name = "Combo_Waermebrueckenfaktor"
        Me.Combo_Waermebrueckenfaktor.Size = New System.Drawing.Size(197, 21)
        Me.Combo_Waermebrueckenfaktor.TabIndex = 13
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.Group_Strom_Manuaell)
        Me.UltraTabPageControl7.Controls.Add(Me.Group_Strom)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-5455, -5417)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(837, 400)
        '
        'Group_Strom_Manuaell
        '
        Me.Group_Strom_Manuaell.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Label_PV_Manuell_EE_PE)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Auswahl_PV_Manuell_EE_PE)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Button_Zuruecksetzen)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Text_Strom_P5_Januar)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Label_Januar)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Label_Dezember)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Text_Strom_P5_Februar)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Text_Strom_P5_Dezember)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Label_Februar)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Label_November)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Text_Strom_P5_Maerz)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Text_Strom_P5_November)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Label_Maerz)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Label_Oktober)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Text_Strom_P5_April)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Text_Strom_P5_Oktober)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Label_April)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Label_September)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Text_Strom_P5_Mai)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Text_Strom_P5_September)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Label_Mai)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Label_August)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Text_Strom_P5_Juni)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Text_Strom_P5_August)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Label_Juni)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Label_Juli)
        Me.Group_Strom_Manuaell.Controls.Add(Me.Text_Strom_P5_Juli)
        Me.Group_Strom_Manuaell.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Strom_Manuaell.Location = New System.Drawing.Point(-1, 102)
        Me.Group_Strom_Manuaell.Name = "Group_Strom_Manuaell"
        Me.Group_Strom_Manuaell.Size = New System.Drawing.Size(838, 301)
        Me.Group_Strom_Manuaell.TabIndex = 3
        Me.Group_Strom_Manuaell.Text = "Manuelle Werte aus Simulationsrechnung"
        Me.Group_Strom_Manuaell.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        Me.Group_Strom_Manuaell.Visible = False
        '
        'Label_PV_Manuell_EE_PE
        '
        Me.Label_PV_Manuell_EE_PE.BackColor = System.Drawing.Color.Transparent
        Me.Label_PV_Manuell_EE_PE.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PV_Manuell_EE_PE.Location = New System.Drawing.Point(23, 36)
        Me.Label_PV_Manuell_EE_PE.Name = "Label_PV_Manuell_EE_PE"
        Me.Label_PV_Manuell_EE_PE.Size = New System.Drawing.Size(216, 16)
        Me.Label_PV_Manuell_EE_PE.TabIndex = 211
        Me.Label_PV_Manuell_EE_PE.Text = "Art der manuellen Werte"
        Me.Label_PV_Manuell_EE_PE.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_PV_Manuell_EE_PE
        '
        Me.Auswahl_PV_Manuell_EE_PE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_PV_Manuell_EE_PE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_PV_Manuell_EE_PE.FormattingEnabled = True
        Me.Auswahl_PV_Manuell_EE_PE.Location = New System.Drawing.Point(240, 34)
        Me.Auswahl_PV_Manuell_EE_PE.Name = "Auswahl_PV_Manuell_EE_PE"
        Me.Auswahl_PV_Manuell_EE_PE.Size = New System.Drawing.Size(561, 21)
        Me.Auswahl_PV_Manuell_EE_PE.TabIndex = 0
        '
        'Button_Zuruecksetzen
        '
        Me.Button_Zuruecksetzen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Zuruecksetzen.Location = New System.Drawing.Point(63, 94)
        Me.Button_Zuruecksetzen.Name = "Button_Zuruecksetzen"
        Me.Button_Zuruecksetzen.Size = New System.Drawing.Size(155, 33)
        Me.Button_Zuruecksetzen.TabIndex = 208
        Me.Button_Zuruecksetzen.Text = "Werte zurücksetzen"
        Me.Button_Zuruecksetzen.UseVisualStyleBackColor = True
        '
        'Text_Strom_P5_Januar
        '
        Me.Text_Strom_P5_Januar.DecimalPlaces = 2
        Me.Text_Strom_P5_Januar.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Strom_P5_Januar.Location = New System.Drawing.Point(240, 82)
        Me.Text_Strom_P5_Januar.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_Januar.Name = "Text_Strom_P5_Januar"
        Me.Text_Strom_P5_Januar.Size = New System.Drawing.Size(88, 20)
        Me.Text_Strom_P5_Januar.TabIndex = 1
        Me.Text_Strom_P5_Januar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Strom_P5_Januar.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Januar
        '
        Me.Label_Januar.BackColor = System.Drawing.Color.Transparent
        Me.Label_Januar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Januar.Location = New System.Drawing.Point(240, 63)
        Me.Label_Januar.Name = "Label_Januar"
        Me.Label_Januar.Size = New System.Drawing.Size(74, 16)
        Me.Label_Januar.TabIndex = 170
        Me.Label_Januar.Text = "Januar"
        Me.Label_Januar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_Dezember
        '
        Me.Label_Dezember.BackColor = System.Drawing.Color.Transparent
        Me.Label_Dezember.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Dezember.Location = New System.Drawing.Point(710, 102)
        Me.Label_Dezember.Name = "Label_Dezember"
        Me.Label_Dezember.Size = New System.Drawing.Size(74, 16)
        Me.Label_Dezember.TabIndex = 192
        Me.Label_Dezember.Text = "Dezember"
        Me.Label_Dezember.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Text_Strom_P5_Februar
        '
        Me.Text_Strom_P5_Februar.DecimalPlaces = 2
        Me.Text_Strom_P5_Februar.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Strom_P5_Februar.Location = New System.Drawing.Point(334, 82)
        Me.Text_Strom_P5_Februar.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_Februar.Name = "Text_Strom_P5_Februar"
        Me.Text_Strom_P5_Februar.Size = New System.Drawing.Size(88, 20)
        Me.Text_Strom_P5_Februar.TabIndex = 2
        Me.Text_Strom_P5_Februar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Strom_P5_Februar.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Text_Strom_P5_Dezember
        '
        Me.Text_Strom_P5_Dezember.DecimalPlaces = 2
        Me.Text_Strom_P5_Dezember.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Strom_P5_Dezember.Location = New System.Drawing.Point(710, 121)
        Me.Text_Strom_P5_Dezember.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_Dezember.Name = "Text_Strom_P5_Dezember"
        Me.Text_Strom_P5_Dezember.Size = New System.Drawing.Size(88, 20)
        Me.Text_Strom_P5_Dezember.TabIndex = 12
        Me.Text_Strom_P5_Dezember.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Strom_P5_Dezember.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Februar
        '
        Me.Label_Februar.BackColor = System.Drawing.Color.Transparent
        Me.Label_Februar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Februar.Location = New System.Drawing.Point(334, 63)
        Me.Label_Februar.Name = "Label_Februar"
        Me.Label_Februar.Size = New System.Drawing.Size(74, 16)
        Me.Label_Februar.TabIndex = 172
        Me.Label_Februar.Text = "Februar"
        Me.Label_Februar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_November
        '
        Me.Label_November.BackColor = System.Drawing.Color.Transparent
        Me.Label_November.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_November.Location = New System.Drawing.Point(616, 102)
        Me.Label_November.Name = "Label_November"
        Me.Label_November.Size = New System.Drawing.Size(74, 16)
        Me.Label_November.TabIndex = 190
        Me.Label_November.Text = "November"
        Me.Label_November.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Text_Strom_P5_Maerz
        '
        Me.Text_Strom_P5_Maerz.DecimalPlaces = 2
        Me.Text_Strom_P5_Maerz.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Strom_P5_Maerz.Location = New System.Drawing.Point(428, 82)
        Me.Text_Strom_P5_Maerz.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_Maerz.Name = "Text_Strom_P5_Maerz"
        Me.Text_Strom_P5_Maerz.Size = New System.Drawing.Size(88, 20)
        Me.Text_Strom_P5_Maerz.TabIndex = 3
        Me.Text_Strom_P5_Maerz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Strom_P5_Maerz.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Text_Strom_P5_November
        '
        Me.Text_Strom_P5_November.DecimalPlaces = 2
        Me.Text_Strom_P5_November.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Strom_P5_November.Location = New System.Drawing.Point(616, 121)
        Me.Text_Strom_P5_November.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_November.Name = "Text_Strom_P5_November"
        Me.Text_Strom_P5_November.Size = New System.Drawing.Size(88, 20)
        Me.Text_Strom_P5_November.TabIndex = 11
        Me.Text_Strom_P5_November.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Strom_P5_November.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Maerz
        '
        Me.Label_Maerz.BackColor = System.Drawing.Color.Transparent
        Me.Label_Maerz.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Maerz.Location = New System.Drawing.Point(428, 63)
        Me.Label_Maerz.Name = "Label_Maerz"
        Me.Label_Maerz.Size = New System.Drawing.Size(74, 16)
        Me.Label_Maerz.TabIndex = 174
        Me.Label_Maerz.Text = "März"
        Me.Label_Maerz.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_Oktober
        '
        Me.Label_Oktober.BackColor = System.Drawing.Color.Transparent
        Me.Label_Oktober.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Oktober.Location = New System.Drawing.Point(522, 102)
        Me.Label_Oktober.Name = "Label_Oktober"
        Me.Label_Oktober.Size = New System.Drawing.Size(74, 16)
        Me.Label_Oktober.TabIndex = 188
        Me.Label_Oktober.Text = "Oktober"
        Me.Label_Oktober.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Text_Strom_P5_April
        '
        Me.Text_Strom_P5_April.DecimalPlaces = 2
        Me.Text_Strom_P5_April.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Strom_P5_April.Location = New System.Drawing.Point(522, 82)
        Me.Text_Strom_P5_April.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_April.Name = "Text_Strom_P5_April"
        Me.Text_Strom_P5_April.Size = New System.Drawing.Size(88, 20)
        Me.Text_Strom_P5_April.TabIndex = 4
        Me.Text_Strom_P5_April.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Strom_P5_April.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Text_Strom_P5_Oktober
        '
        Me.Text_Strom_P5_Oktober.DecimalPlaces = 2
        Me.Text_Strom_P5_Oktober.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Strom_P5_Oktober.Location = New System.Drawing.Point(522, 121)
        Me.Text_Strom_P5_Oktober.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_Oktober.Name = "Text_Strom_P5_Oktober"
        Me.Text_Strom_P5_Oktober.Size = New System.Drawing.Size(88, 20)
        Me.Text_Strom_P5_Oktober.TabIndex = 10
        Me.Text_Strom_P5_Oktober.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Strom_P5_Oktober.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_April
        '
        Me.Label_April.BackColor = System.Drawing.Color.Transparent
        Me.Label_April.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_April.Location = New System.Drawing.Point(522, 63)
        Me.Label_April.Name = "Label_April"
        Me.Label_April.Size = New System.Drawing.Size(74, 16)
        Me.Label_April.TabIndex = 176
        Me.Label_April.Text = "April"
        Me.Label_April.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_September
        '
        Me.Label_September.BackColor = System.Drawing.Color.Transparent
        Me.Label_September.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_September.Location = New System.Drawing.Point(431, 102)
        Me.Label_September.Name = "Label_September"
        Me.Label_September.Size = New System.Drawing.Size(71, 16)
        Me.Label_September.TabIndex = 186
        Me.Label_September.Text = "September"
        Me.Label_September.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Text_Strom_P5_Mai
        '
        Me.Text_Strom_P5_Mai.DecimalPlaces = 2
        Me.Text_Strom_P5_Mai.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Strom_P5_Mai.Location = New System.Drawing.Point(616, 82)
        Me.Text_Strom_P5_Mai.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_Mai.Name = "Text_Strom_P5_Mai"
        Me.Text_Strom_P5_Mai.Size = New System.Drawing.Size(88, 20)
        Me.Text_Strom_P5_Mai.TabIndex = 5
        Me.Text_Strom_P5_Mai.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Strom_P5_Mai.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Text_Strom_P5_September
        '
        Me.Text_Strom_P5_September.DecimalPlaces = 2
        Me.Text_Strom_P5_September.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Strom_P5_September.Location = New System.Drawing.Point(428, 121)
        Me.Text_Strom_P5_September.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_September.Name = "Text_Strom_P5_September"
        Me.Text_Strom_P5_September.Size = New System.Drawing.Size(88, 20)
        Me.Text_Strom_P5_September.TabIndex = 9
        Me.Text_Strom_P5_September.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Strom_P5_September.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Mai
        '
        Me.Label_Mai.BackColor = System.Drawing.Color.Transparent
        Me.Label_Mai.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Mai.Location = New System.Drawing.Point(616, 63)
        Me.Label_Mai.Name = "Label_Mai"
        Me.Label_Mai.Size = New System.Drawing.Size(74, 16)
        Me.Label_Mai.TabIndex = 178
        Me.Label_Mai.Text = "Mai"
        Me.Label_Mai.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_August
        '
        Me.Label_August.BackColor = System.Drawing.Color.Transparent
        Me.Label_August.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_August.Location = New System.Drawing.Point(337, 102)
        Me.Label_August.Name = "Label_August"
        Me.Label_August.Size = New System.Drawing.Size(71, 16)
        Me.Label_August.TabIndex = 184
        Me.Label_August.Text = "August"
        Me.Label_August.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Text_Strom_P5_Juni
        '
        Me.Text_Strom_P5_Juni.DecimalPlaces = 2
        Me.Text_Strom_P5_Juni.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Strom_P5_Juni.Location = New System.Drawing.Point(710, 82)
        Me.Text_Strom_P5_Juni.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_Juni.Name = "Text_Strom_P5_Juni"
        Me.Text_Strom_P5_Juni.Size = New System.Drawing.Size(88, 20)
        Me.Text_Strom_P5_Juni.TabIndex = 6
        Me.Text_Strom_P5_Juni.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Strom_P5_Juni.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Text_Strom_P5_August
        '
        Me.Text_Strom_P5_August.DecimalPlaces = 2
        Me.Text_Strom_P5_August.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Strom_P5_August.Location = New System.Drawing.Point(334, 121)
        Me.Text_Strom_P5_August.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_August.Name = "Text_Strom_P5_August"
        Me.Text_Strom_P5_August.Size = New System.Drawing.Size(88, 20)
        Me.Text_Strom_P5_August.TabIndex = 8
        Me.Text_Strom_P5_August.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Strom_P5_August.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Juni
        '
        Me.Label_Juni.BackColor = System.Drawing.Color.Transparent
        Me.Label_Juni.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Juni.Location = New System.Drawing.Point(710, 63)
        Me.Label_Juni.Name = "Label_Juni"
        Me.Label_Juni.Size = New System.Drawing.Size(74, 16)
        Me.Label_Juni.TabIndex = 180
        Me.Label_Juni.Text = "Juni"
        Me.Label_Juni.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_Juli
        '
        Me.Label_Juli.BackColor = System.Drawing.Color.Transparent
        Me.Label_Juli.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Juli.Location = New System.Drawing.Point(240, 102)
        Me.Label_Juli.Name = "Label_Juli"
        Me.Label_Juli.Size = New System.Drawing.Size(74, 16)
        Me.Label_Juli.TabIndex = 182
        Me.Label_Juli.Text = "Juli"
        Me.Label_Juli.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Text_Strom_P5_Juli
        '
        Me.Text_Strom_P5_Juli.DecimalPlaces = 2
        Me.Text_Strom_P5_Juli.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Strom_P5_Juli.Location = New System.Drawing.Point(240, 121)
        Me.Text_Strom_P5_Juli.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_Juli.Name = "Text_Strom_P5_Juli"
        Me.Text_Strom_P5_Juli.Size = New System.Drawing.Size(88, 20)
        Me.Text_Strom_P5_Juli.TabIndex = 7
        Me.Text_Strom_P5_Juli.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Strom_P5_Juli.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Group_Strom
        '
        Me.Group_Strom.Controls.Add(Me.Button_PV_Anlage)
        Me.Group_Strom.Dock = System.Windows.Forms.DockStyle.Top
        Me.Group_Strom.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Strom.Location = New System.Drawing.Point(0, 0)
        Me.Group_Strom.Name = "Group_Strom"
        Me.Group_Strom.Size = New System.Drawing.Size(837, 96)
        Me.Group_Strom.TabIndex = 2
        Me.Group_Strom.Text = "Strom aus erneuerbaren Energien [kWh]"
        Me.Group_Strom.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Button_PV_Anlage
        '
        Me.Button_PV_Anlage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_PV_Anlage.Location = New System.Drawing.Point(240, 34)
        Me.Button_PV_Anlage.Name = "Button_PV_Anlage"
        Me.Button_PV_Anlage.Size = New System.Drawing.Size(137, 47)
        Me.Button_PV_Anlage.TabIndex = 1
        Me.Button_PV_Anlage.Text = "PV Anlage"
        Me.Button_PV_Anlage.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Group_Klimazone)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-5455, -5417)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(837, 400)
        '
        'Group_Klimazone
        '
        Me.Group_Klimazone.Controls.Add(Me.Button_Laden)
        Me.Group_Klimazone.Controls.Add(Me.Text_Klimazone_Bezeichnung)
        Me.Group_Klimazone.Controls.Add(Me.ListView_Klimazone)
        Me.Group_Klimazone.Controls.Add(Me.Label_Klimazone)
        Me.Group_Klimazone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Klimazone.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Klimazone.Location = New System.Drawing.Point(0, 0)
        Me.Group_Klimazone.Name = "Group_Klimazone"
        Me.Group_Klimazone.Size = New System.Drawing.Size(837, 400)
        Me.Group_Klimazone.TabIndex = 0
        Me.Group_Klimazone.Text = "Klimazone"
        Me.Group_Klimazone.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Button_Laden
        '
        Me.Button_Laden.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Laden.Location = New System.Drawing.Point(6, 24)
        Me.Button_Laden.Name = "Button_Laden"
        Me.Button_Laden.Size = New System.Drawing.Size(84, 24)
        Me.Button_Laden.TabIndex = 93
        Me.Button_Laden.Text = "Laden"
        Me.Button_Laden.UseVisualStyleBackColor = True
        '
        'Text_Klimazone_Bezeichnung
        '
        Me.Text_Klimazone_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Klimazone_Bezeichnung.Enabled = False
        Me.Text_Klimazone_Bezeichnung.Location = New System.Drawing.Point(227, 27)
        Me.Text_Klimazone_Bezeichnung.Name = "Text_Klimazone_Bezeichnung"
        Me.Text_Klimazone_Bezeichnung.Size = New System.Drawing.Size(603, 20)
        Me.Text_Klimazone_Bezeichnung.TabIndex = 92
        '
        'ListView_Klimazone
        '
        Me.ListView_Klimazone.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Klimazone.FullRowSelect = True
        Me.ListView_Klimazone.HideSelection = False
        Me.ListView_Klimazone.Location = New System.Drawing.Point(6, 54)
        Me.ListView_Klimazone.MultiSelect = False
        Me.ListView_Klimazone.Name = "ListView_Klimazone"
        Me.ListView_Klimazone.Size = New System.Drawing.Size(824, 341)
        Me.ListView_Klimazone.TabIndex = 1
        Me.ListView_Klimazone.UseCompatibleStateImageBehavior = False
        Me.ListView_Klimazone.View = System.Windows.Forms.View.Details
        '
        'Label_Klimazone
        '
        Me.Label_Klimazone.BackColor = System.Drawing.Color.Transparent
        Me.Label_Klimazone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Klimazone.Location = New System.Drawing.Point(119, 27)
        Me.Label_Klimazone.Name = "Label_Klimazone"
        Me.Label_Klimazone.Size = New System.Drawing.Size(126, 16)
        Me.Label_Klimazone.TabIndex = 91
        Me.Label_Klimazone.Text = "Klimazone"
        Me.Label_Klimazone.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Group_Primaerenergiefaktoren)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-5455, -5417)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(837, 400)
        '
        'Group_Primaerenergiefaktoren
        '
        Me.Group_Primaerenergiefaktoren.Controls.Add(Me.ListView_PE_Faktor)
        Me.Group_Primaerenergiefaktoren.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Primaerenergiefaktoren.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Primaerenergiefaktoren.Location = New System.Drawing.Point(0, 0)
        Me.Group_Primaerenergiefaktoren.Name = "Group_Primaerenergiefaktoren"
        Me.Group_Primaerenergiefaktoren.Size = New System.Drawing.Size(837, 400)
        Me.Group_Primaerenergiefaktoren.TabIndex = 0
        Me.Group_Primaerenergiefaktoren.Text = "Primärenergiefaktoren"
        Me.Group_Primaerenergiefaktoren.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ListView_PE_Faktor
        '
        Me.ListView_PE_Faktor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_PE_Faktor.FullRowSelect = True
        Me.ListView_PE_Faktor.HideSelection = False
        Me.ListView_PE_Faktor.Location = New System.Drawing.Point(6, 24)
        Me.ListView_PE_Faktor.MultiSelect = False
        Me.ListView_PE_Faktor.Name = "ListView_PE_Faktor"
        Me.ListView_PE_Faktor.Size = New System.Drawing.Size(825, 371)
        Me.ListView_PE_Faktor.TabIndex = 0
        Me.ListView_PE_Faktor.UseCompatibleStateImageBehavior = False
        Me.ListView_PE_Faktor.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Enabled = False
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(646, 369)
        '
        'TabControl
        '
        Me.TabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl2)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl3)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl7)
        Me.TabControl.Location = New System.Drawing.Point(12, 49)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabControl.Size = New System.Drawing.Size(859, 443)
        Me.TabControl.TabIndex = 0
        Me.TabControl.TabPageMargins.Bottom = 10
        Me.TabControl.TabPageMargins.Left = 10
        Me.TabControl.TabPageMargins.Right = 10
        Me.TabControl.TabPageMargins.Top = 10
        UltraTab1.Key = "Randbedingungen"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Randbedingungen"
        UltraTab2.Key = "Strom"
        UltraTab2.TabPage = Me.UltraTabPageControl7
        UltraTab2.Text = "Strom aus erneuerbaren Energien"
        UltraTab4.Key = "Klimazone"
        UltraTab4.TabPage = Me.UltraTabPageControl2
        UltraTab4.Text = "Klimazone"
        UltraTab5.Key = "PE"
        UltraTab5.TabPage = Me.UltraTabPageControl3
        UltraTab5.Text = "Primärenergiefaktoren"
        Me.TabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab4, UltraTab5})
        Me.TabControl.TabStop = False
        Me.TabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(837, 400)
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(761, 12)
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
        Me.Button_Abbrechen.Location = New System.Drawing.Point(645, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 1
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Location = New System.Drawing.Point(317, 64)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(181, 30)
        Me.Label56.TabIndex = 85
        Me.Label56.Text = "Alternative Energieversorgungs- systeme werden genutzt für"
        '
        'UltraExpandableGroupBoxPanel2
        '
        Me.UltraExpandableGroupBoxPanel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraExpandableGroupBoxPanel2.Name = "UltraExpandableGroupBoxPanel2"
        Me.UltraExpandableGroupBoxPanel2.Size = New System.Drawing.Size(200, 100)
        Me.UltraExpandableGroupBoxPanel2.TabIndex = 0
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(646, 369)
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(646, 369)
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        Me.UltraToolTipManager1.DisplayStyle = Infragistics.Win.ToolTipDisplayStyle.BalloonTip
        Me.UltraToolTipManager1.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        '
        'Button_Hilfe
        '
        Me.Button_Hilfe.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Hilfe.Location = New System.Drawing.Point(12, 12)
        Me.Button_Hilfe.Name = "Button_Hilfe"
        Me.Button_Hilfe.Size = New System.Drawing.Size(110, 31)
        Me.Button_Hilfe.TabIndex = 3
        Me.Button_Hilfe.Text = "Hilfe"
        Me.Button_Hilfe.UseVisualStyleBackColor = True
        Me.Button_Hilfe.Visible = False
        '
        'Form_Allgemeines_NWB_18599
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(883, 609)
        Me.Controls.Add(Me.Button_Hilfe)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.HelpProvider1.SetHelpKeyword(Me, "projektbeschreibung")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.Name = "Form_Allgemeines_NWB_18599"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Form_Allgemeines_Nichtwohnbau"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Group_Randbedingungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Randbedingungen.ResumeLayout(False)
        Me.Group_Randbedingungen.PerformLayout()
        CType(Me.Text_Waermebrueckenfaktor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Nettogrundflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        CType(Me.Group_Strom_Manuaell, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Strom_Manuaell.ResumeLayout(False)
        CType(Me.Text_Strom_P5_Januar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Strom_P5_Februar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Strom_P5_Dezember, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Strom_P5_Maerz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Strom_P5_November, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Strom_P5_April, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Strom_P5_Oktober, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Strom_P5_Mai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Strom_P5_September, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Strom_P5_Juni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Strom_P5_August, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Strom_P5_Juli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_Strom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Strom.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Group_Klimazone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Klimazone.ResumeLayout(False)
        Me.Group_Klimazone.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Group_Primaerenergiefaktoren, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Primaerenergiefaktoren.ResumeLayout(False)
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
