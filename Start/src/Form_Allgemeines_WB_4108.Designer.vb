Partial Class Form_Allgemeines_WB_4108
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Allgemeines_WB_4108))
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_Randbedingungen = New Infragistics.Win.Misc.UltraGroupBox
        Me.Check_EE_Klasse = New System.Windows.Forms.CheckBox
        Me.Check_NH_Klasse = New System.Windows.Forms.CheckBox
        Me.Check_Plus_Klasse = New System.Windows.Forms.CheckBox
        Me.Label_Rechtsgrund = New System.Windows.Forms.Label
        Me.Combo_Rechtsgrund = New System.Windows.Forms.ComboBox
        Me.Combo_Anlass_Typ = New System.Windows.Forms.ComboBox
        Me.Label_Foerderbedingungen = New System.Windows.Forms.Label
        Me.Auswahl_Foerderbedingungen = New System.Windows.Forms.ComboBox
        Me.Label_Energieeinsparverordnung = New System.Windows.Forms.Label
        Me.Auswahl_Energieeinsparverordnung = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Text_CWirk_NA_Wert = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label_CWirk_NA = New System.Windows.Forms.Label
        Me.Check_CWirk_NA = New System.Windows.Forms.CheckBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Text_Waermebrueckenfaktor = New System.Windows.Forms.NumericUpDown
        Me.Combo_GEOLage = New System.Windows.Forms.ComboBox
        Me.Label_GEOLage = New System.Windows.Forms.Label
        Me.Label_Gebaeude_Vollgeschosse = New System.Windows.Forms.Label
        Me.Check_Gebaeude_Vollgeschosse = New System.Windows.Forms.CheckBox
        Me.Label_Be_Entlueftung_Anteil = New System.Windows.Forms.Label
        Me.Text_Be_Entlueftung_Anteil = New System.Windows.Forms.NumericUpDown
        Me.Label_Be_Entlueftung = New System.Windows.Forms.Label
        Me.Combo_Be_Entlueftung = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Text_CWirk_Wert = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label_CWirk = New System.Windows.Forms.Label
        Me.Check_CWirk = New System.Windows.Forms.CheckBox
        Me.Label_Bauart = New System.Windows.Forms.Label
        Me.Combo_Bauart = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Text_Nachtabschaltung_Stunden = New System.Windows.Forms.NumericUpDown
        Me.Label_Nachtabschaltung_Stunden = New System.Windows.Forms.Label
        Me.Label_Nachtabschaltung = New System.Windows.Forms.Label
        Me.Check_Nachtabschaltung = New System.Windows.Forms.CheckBox
        Me.Label_Warmwasserbereitung_Strom = New System.Windows.Forms.Label
        Me.Check_Warmwasserbereitung_Strom = New System.Windows.Forms.CheckBox
        Me.Label_Anlass = New System.Windows.Forms.Label
        Me.Combo_Anlass = New System.Windows.Forms.ComboBox
        Me.Auswahl_Einstufung_der_Dichtheit = New System.Windows.Forms.ComboBox
        Me.Label_Einstufung_der_Dichtheit = New System.Windows.Forms.Label
        Me.Label_Gebaeudetyp = New System.Windows.Forms.Label
        Me.Combo_Gebaeudetyp = New System.Windows.Forms.ComboBox
        Me.Label_Waermebrueckenfaktor = New System.Windows.Forms.Label
        Me.Combo_Waermebrueckenfaktor = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_Nettovolumen = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label_Nettovolumen_Formelberechnung = New System.Windows.Forms.Label
        Me.Check_Nettovolumen_Formelberechnung = New System.Windows.Forms.CheckBox
        Me.FormelControl_Nettovolumen_5 = New Steuerelement_Formelberechnung.FormelControl
        Me.FormelControl_Nettovolumen_4 = New Steuerelement_Formelberechnung.FormelControl
        Me.FormelControl_Nettovolumen_3 = New Steuerelement_Formelberechnung.FormelControl
        Me.FormelControl_Nettovolumen_2 = New Steuerelement_Formelberechnung.FormelControl
        Me.FormelControl_Nettovolumen_1 = New Steuerelement_Formelberechnung.FormelControl
        Me.Text_Nettovolumen = New System.Windows.Forms.NumericUpDown
        Me.Label_Nettovolumen = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Group_Bruttovolumen = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label_Bruttovolumen_Formelberechnung = New System.Windows.Forms.Label
        Me.Check_Bruttovolumen_Formelberechnung = New System.Windows.Forms.CheckBox
        Me.FormelControl_Bruttovolumen_5 = New Steuerelement_Formelberechnung.FormelControl
        Me.FormelControl_Bruttovolumen_4 = New Steuerelement_Formelberechnung.FormelControl
        Me.FormelControl_Bruttovolumen_3 = New Steuerelement_Formelberechnung.FormelControl
        Me.FormelControl_Bruttovolumen_2 = New Steuerelement_Formelberechnung.FormelControl
        Me.FormelControl_Bruttovolumen_1 = New Steuerelement_Formelberechnung.FormelControl
        Me.Text_Bruttovolumen = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label_Bruttovolumen = New System.Windows.Forms.Label
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_Wohnflaeche = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label_Wohnflaeche_Formelberechnung = New System.Windows.Forms.Label
        Me.Check_Wohnflaeche_Formelberechnung = New System.Windows.Forms.CheckBox
        Me.FormelControl_Wohnflaeche_5 = New Steuerelement_Formelberechnung.FormelControl
        Me.FormelControl_Wohnflaeche_4 = New Steuerelement_Formelberechnung.FormelControl
        Me.FormelControl_Wohnflaeche_3 = New Steuerelement_Formelberechnung.FormelControl
        Me.FormelControl_Wohnflaeche_2 = New Steuerelement_Formelberechnung.FormelControl
        Me.FormelControl_Wohnflaeche_1 = New Steuerelement_Formelberechnung.FormelControl
        Me.Text_Wohnflaeche = New System.Windows.Forms.NumericUpDown
        Me.Label_Wohnflaeche = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Group_Nutzflaeche = New Infragistics.Win.Misc.UltraGroupBox
        Me.Text_Flaeche = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label_Nutzflaeche = New System.Windows.Forms.Label
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_Geschosshoehe = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label_Geschosshoehe_Formelberechnung = New System.Windows.Forms.Label
        Me.Check_Geschosshoehe_Formelberechnung = New System.Windows.Forms.CheckBox
        Me.FormelControl_Geschosshoehe_1 = New Steuerelement_Formelberechnung.FormelControl
        Me.Text_Geschosshoehe = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label_Geschosshoehe = New System.Windows.Forms.Label
        Me.Group_Sohlenumfang = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label_Sohlenumfang_Formelberechnung = New System.Windows.Forms.Label
        Me.Check_Sohlenumfang_Formelberechnung = New System.Windows.Forms.CheckBox
        Me.FormelControl_Sohlenumfang_1 = New Steuerelement_Formelberechnung.FormelControl
        Me.Text_Sohlenumfang = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label_Sohlenumfang = New System.Windows.Forms.Label
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_Strom_Manuaell = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label_PV_Manuell_EE_PE = New System.Windows.Forms.Label
        Me.Auswahl_PV_Manuell_EE_PE = New System.Windows.Forms.ComboBox
        Me.Button_Zuruecksetzen = New System.Windows.Forms.Button
        Me.Text_Strom_P5_Januar = New System.Windows.Forms.NumericUpDown
        Me.Label_Januar = New System.Windows.Forms.Label
        Me.Label_Dezember = New System.Windows.Forms.Label
        Me.Text_Strom_P5_Februar = New System.Windows.Forms.NumericUpDown
        Me.Text_Strom_P5_Dezember = New System.Windows.Forms.NumericUpDown
        Me.Label_Februar = New System.Windows.Forms.Label
        Me.Label_November = New System.Windows.Forms.Label
        Me.Text_Strom_P5_Maerz = New System.Windows.Forms.NumericUpDown
        Me.Text_Strom_P5_November = New System.Windows.Forms.NumericUpDown
        Me.Label_Maerz = New System.Windows.Forms.Label
        Me.Label_Oktober = New System.Windows.Forms.Label
        Me.Text_Strom_P5_April = New System.Windows.Forms.NumericUpDown
        Me.Text_Strom_P5_Oktober = New System.Windows.Forms.NumericUpDown
        Me.Label_April = New System.Windows.Forms.Label
        Me.Label_September = New System.Windows.Forms.Label
        Me.Text_Strom_P5_Mai = New System.Windows.Forms.NumericUpDown
        Me.Text_Strom_P5_September = New System.Windows.Forms.NumericUpDown
        Me.Label_Mai = New System.Windows.Forms.Label
        Me.Label_August = New System.Windows.Forms.Label
        Me.Text_Strom_P5_Juni = New System.Windows.Forms.NumericUpDown
        Me.Text_Strom_P5_August = New System.Windows.Forms.NumericUpDown
        Me.Label_Juni = New System.Windows.Forms.Label
        Me.Label_Juli = New System.Windows.Forms.Label
        Me.Text_Strom_P5_Juli = New System.Windows.Forms.NumericUpDown
        Me.Group_Strom = New Infragistics.Win.Misc.UltraGroupBox
        Me.Button_PV_Anlage = New System.Windows.Forms.Button
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_Klimazone = New Infragistics.Win.Misc.UltraGroupBox
        Me.Button_Klima_EnEV_2012 = New System.Windows.Forms.Button
        Me.Button_Klima_EnEV_2009 = New System.Windows.Forms.Button
        Me.Button_Laden = New System.Windows.Forms.Button
        Me.Text_Klimazone_Bezeichnung = New System.Windows.Forms.TextBox
        Me.ListView_Klimazone = New System.Windows.Forms.ListView
        Me.Label_Klimazone = New System.Windows.Forms.Label
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_Primaerenergiefaktoren = New Infragistics.Win.Misc.UltraGroupBox
        Me.ListView_PE_Faktor = New System.Windows.Forms.ListView
        Me.Form_Allgemeines_Wohnbau_Fill_Panel = New System.Windows.Forms.Panel
        Me.TabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Button_OK = New System.Windows.Forms.Button
        Me.Button_Abbrechen = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.Label13 = New System.Windows.Forms.Label
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Group_Randbedingungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Randbedingungen.SuspendLayout()
        CType(Me.Text_CWirk_NA_Wert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Waermebrueckenfaktor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Be_Entlueftung_Anteil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_CWirk_Wert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Nachtabschaltung_Stunden, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Group_Nettovolumen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Nettovolumen.SuspendLayout()
        CType(Me.Text_Nettovolumen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_Bruttovolumen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Bruttovolumen.SuspendLayout()
        CType(Me.Text_Bruttovolumen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.Group_Wohnflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Wohnflaeche.SuspendLayout()
        CType(Me.Text_Wohnflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_Nutzflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Nutzflaeche.SuspendLayout()
        CType(Me.Text_Flaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.Group_Geschosshoehe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Geschosshoehe.SuspendLayout()
        CType(Me.Text_Geschosshoehe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_Sohlenumfang, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Sohlenumfang.SuspendLayout()
        CType(Me.Text_Sohlenumfang, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Form_Allgemeines_Wohnbau_Fill_Panel.SuspendLayout()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Randbedingungen)
        resources.ApplyResources(Me.UltraTabPageControl1, "UltraTabPageControl1")
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        '
        'Group_Randbedingungen
        '
        Me.Group_Randbedingungen.Controls.Add(Me.Check_EE_Klasse)
        Me.Group_Randbedingungen.Controls.Add(Me.Check_NH_Klasse)
        Me.Group_Randbedingungen.Controls.Add(Me.Check_Plus_Klasse)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Rechtsgrund)
        Me.Group_Randbedingungen.Controls.Add(Me.Combo_Rechtsgrund)
        Me.Group_Randbedingungen.Controls.Add(Me.Combo_Anlass_Typ)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Foerderbedingungen)
        Me.Group_Randbedingungen.Controls.Add(Me.Auswahl_Foerderbedingungen)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Energieeinsparverordnung)
        Me.Group_Randbedingungen.Controls.Add(Me.Auswahl_Energieeinsparverordnung)
        Me.Group_Randbedingungen.Controls.Add(Me.Label10)
        Me.Group_Randbedingungen.Controls.Add(Me.Text_CWirk_NA_Wert)
        Me.Group_Randbedingungen.Controls.Add(Me.Label12)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_CWirk_NA)
        Me.Group_Randbedingungen.Controls.Add(Me.Check_CWirk_NA)
        Me.Group_Randbedingungen.Controls.Add(Me.Label14)
        Me.Group_Randbedingungen.Controls.Add(Me.Text_Waermebrueckenfaktor)
        Me.Group_Randbedingungen.Controls.Add(Me.Combo_GEOLage)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_GEOLage)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Gebaeude_Vollgeschosse)
        Me.Group_Randbedingungen.Controls.Add(Me.Check_Gebaeude_Vollgeschosse)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Be_Entlueftung_Anteil)
        Me.Group_Randbedingungen.Controls.Add(Me.Text_Be_Entlueftung_Anteil)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Be_Entlueftung)
        Me.Group_Randbedingungen.Controls.Add(Me.Combo_Be_Entlueftung)
        Me.Group_Randbedingungen.Controls.Add(Me.Label1)
        Me.Group_Randbedingungen.Controls.Add(Me.Text_CWirk_Wert)
        Me.Group_Randbedingungen.Controls.Add(Me.Label3)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_CWirk)
        Me.Group_Randbedingungen.Controls.Add(Me.Check_CWirk)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Bauart)
        Me.Group_Randbedingungen.Controls.Add(Me.Combo_Bauart)
        Me.Group_Randbedingungen.Controls.Add(Me.Label2)
        Me.Group_Randbedingungen.Controls.Add(Me.Text_Nachtabschaltung_Stunden)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Nachtabschaltung_Stunden)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Nachtabschaltung)
        Me.Group_Randbedingungen.Controls.Add(Me.Check_Nachtabschaltung)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Warmwasserbereitung_Strom)
        Me.Group_Randbedingungen.Controls.Add(Me.Check_Warmwasserbereitung_Strom)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Anlass)
        Me.Group_Randbedingungen.Controls.Add(Me.Combo_Anlass)
        Me.Group_Randbedingungen.Controls.Add(Me.Auswahl_Einstufung_der_Dichtheit)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Einstufung_der_Dichtheit)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Gebaeudetyp)
        Me.Group_Randbedingungen.Controls.Add(Me.Combo_Gebaeudetyp)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Waermebrueckenfaktor)
        Me.Group_Randbedingungen.Controls.Add(Me.Combo_Waermebrueckenfaktor)
        Me.Group_Randbedingungen.Controls.Add(Me.Label7)
        resources.ApplyResources(Me.Group_Randbedingungen, "Group_Randbedingungen")
        Me.Group_Randbedingungen.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Randbedingungen.Name = "Group_Randbedingungen"
        Me.Group_Randbedingungen.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Check_EE_Klasse
        '
        resources.ApplyResources(Me.Check_EE_Klasse, "Check_EE_Klasse")
        Me.Check_EE_Klasse.BackColor = System.Drawing.Color.Transparent
        Me.Check_EE_Klasse.Name = "Check_EE_Klasse"
        Me.Check_EE_Klasse.UseVisualStyleBackColor = False
        '
        'Check_NH_Klasse
        '
        resources.ApplyResources(Me.Check_NH_Klasse, "Check_NH_Klasse")
        Me.Check_NH_Klasse.BackColor = System.Drawing.Color.Transparent
        Me.Check_NH_Klasse.Name = "Check_NH_Klasse"
        Me.Check_NH_Klasse.UseVisualStyleBackColor = False
        '
        'Check_Plus_Klasse
        '
        resources.ApplyResources(Me.Check_Plus_Klasse, "Check_Plus_Klasse")
        Me.Check_Plus_Klasse.BackColor = System.Drawing.Color.Transparent
        Me.Check_Plus_Klasse.Name = "Check_Plus_Klasse"
        Me.Check_Plus_Klasse.UseVisualStyleBackColor = False
        '
        'Label_Rechtsgrund
        '
        Me.Label_Rechtsgrund.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Rechtsgrund, "Label_Rechtsgrund")
        Me.Label_Rechtsgrund.Name = "Label_Rechtsgrund"
        '
        'Combo_Rechtsgrund
        '
        resources.ApplyResources(Me.Combo_Rechtsgrund, "Combo_Rechtsgrund")
        Me.Combo_Rechtsgrund.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Rechtsgrund.FormattingEnabled = True
        Me.Combo_Rechtsgrund.Name = "Combo_Rechtsgrund"
        '
        'Combo_Anlass_Typ
        '
        resources.ApplyResources(Me.Combo_Anlass_Typ, "Combo_Anlass_Typ")
        Me.Combo_Anlass_Typ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Anlass_Typ.FormattingEnabled = True
        Me.Combo_Anlass_Typ.Name = "Combo_Anlass_Typ"
        '
        'Label_Foerderbedingungen
        '
        Me.Label_Foerderbedingungen.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Foerderbedingungen, "Label_Foerderbedingungen")
        Me.Label_Foerderbedingungen.Name = "Label_Foerderbedingungen"
        '
        'Auswahl_Foerderbedingungen
        '
        resources.ApplyResources(Me.Auswahl_Foerderbedingungen, "Auswahl_Foerderbedingungen")
        Me.Auswahl_Foerderbedingungen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Foerderbedingungen.FormattingEnabled = True
        Me.Auswahl_Foerderbedingungen.Name = "Auswahl_Foerderbedingungen"
        '
        'Label_Energieeinsparverordnung
        '
        Me.Label_Energieeinsparverordnung.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Energieeinsparverordnung, "Label_Energieeinsparverordnung")
        Me.Label_Energieeinsparverordnung.Name = "Label_Energieeinsparverordnung"
        '
        'Auswahl_Energieeinsparverordnung
        '
        resources.ApplyResources(Me.Auswahl_Energieeinsparverordnung, "Auswahl_Energieeinsparverordnung")
        Me.Auswahl_Energieeinsparverordnung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Energieeinsparverordnung.FormattingEnabled = True
        Me.Auswahl_Energieeinsparverordnung.Name = "Auswahl_Energieeinsparverordnung"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Name = "Label10"
        '
        'Text_CWirk_NA_Wert
        '
        resources.ApplyResources(Me.Text_CWirk_NA_Wert, "Text_CWirk_NA_Wert")
        Me.Text_CWirk_NA_Wert.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_CWirk_NA_Wert.Maximum = New Decimal(New Integer() {200000, 0, 0, 0})
        Me.Text_CWirk_NA_Wert.Name = "Text_CWirk_NA_Wert"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label_CWirk_NA
        '
        Me.Label_CWirk_NA.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_CWirk_NA, "Label_CWirk_NA")
        Me.Label_CWirk_NA.Name = "Label_CWirk_NA"
        '
        'Check_CWirk_NA
        '
        resources.ApplyResources(Me.Check_CWirk_NA, "Check_CWirk_NA")
        Me.Check_CWirk_NA.BackColor = System.Drawing.Color.Transparent
        Me.Check_CWirk_NA.Name = "Check_CWirk_NA"
        Me.Check_CWirk_NA.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Text_Waermebrueckenfaktor
        '
        Me.Text_Waermebrueckenfaktor.DecimalPlaces = 3
        Me.Text_Waermebrueckenfaktor.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        resources.ApplyResources(Me.Text_Waermebrueckenfaktor, "Text_Waermebrueckenfaktor")
        Me.Text_Waermebrueckenfaktor.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Waermebrueckenfaktor.Name = "Text_Waermebrueckenfaktor"
        '
        'Combo_GEOLage
        '
        resources.ApplyResources(Me.Combo_GEOLage, "Combo_GEOLage")
        Me.Combo_GEOLage.DropDownHeight = 250
        Me.Combo_GEOLage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_GEOLage.Name = "Combo_GEOLage"
        '
        'Label_GEOLage
        '
        Me.Label_GEOLage.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_GEOLage, "Label_GEOLage")
        Me.Label_GEOLage.Name = "Label_GEOLage"
        '
        'Label_Gebaeude_Vollgeschosse
        '
        Me.Label_Gebaeude_Vollgeschosse.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Gebaeude_Vollgeschosse, "Label_Gebaeude_Vollgeschosse")
        Me.Label_Gebaeude_Vollgeschosse.Name = "Label_Gebaeude_Vollgeschosse"
        '
        'Check_Gebaeude_Vollgeschosse
        '
        resources.ApplyResources(Me.Check_Gebaeude_Vollgeschosse, "Check_Gebaeude_Vollgeschosse")
        Me.Check_Gebaeude_Vollgeschosse.BackColor = System.Drawing.Color.Transparent
        Me.Check_Gebaeude_Vollgeschosse.Name = "Check_Gebaeude_Vollgeschosse"
        Me.Check_Gebaeude_Vollgeschosse.UseVisualStyleBackColor = False
        '
        'Label_Be_Entlueftung_Anteil
        '
        Me.Label_Be_Entlueftung_Anteil.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Be_Entlueftung_Anteil, "Label_Be_Entlueftung_Anteil")
        Me.Label_Be_Entlueftung_Anteil.Name = "Label_Be_Entlueftung_Anteil"
        '
        'Text_Be_Entlueftung_Anteil
        '
        Me.Text_Be_Entlueftung_Anteil.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        resources.ApplyResources(Me.Text_Be_Entlueftung_Anteil, "Text_Be_Entlueftung_Anteil")
        Me.Text_Be_Entlueftung_Anteil.Name = "Text_Be_Entlueftung_Anteil"
        '
        'Label_Be_Entlueftung
        '
        Me.Label_Be_Entlueftung.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Be_Entlueftung, "Label_Be_Entlueftung")
        Me.Label_Be_Entlueftung.Name = "Label_Be_Entlueftung"
        '
        'Combo_Be_Entlueftung
        '
        Me.Combo_Be_Entlueftung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Be_Entlueftung.FormattingEnabled = True
        resources.ApplyResources(Me.Combo_Be_Entlueftung, "Combo_Be_Entlueftung")
        Me.Combo_Be_Entlueftung.Name = "Combo_Be_Entlueftung"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Name = "Label1"
        '
        'Text_CWirk_Wert
        '
        resources.ApplyResources(Me.Text_CWirk_Wert, "Text_CWirk_Wert")
        Me.Text_CWirk_Wert.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_CWirk_Wert.Maximum = New Decimal(New Integer() {200000, 0, 0, 0})
        Me.Text_CWirk_Wert.Name = "Text_CWirk_Wert"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label_CWirk
        '
        Me.Label_CWirk.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_CWirk, "Label_CWirk")
        Me.Label_CWirk.Name = "Label_CWirk"
        '
        'Check_CWirk
        '
        resources.ApplyResources(Me.Check_CWirk, "Check_CWirk")
        Me.Check_CWirk.BackColor = System.Drawing.Color.Transparent
        Me.Check_CWirk.Name = "Check_CWirk"
        Me.Check_CWirk.UseVisualStyleBackColor = False
        '
        'Label_Bauart
        '
        Me.Label_Bauart.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Bauart, "Label_Bauart")
        Me.Label_Bauart.Name = "Label_Bauart"
        '
        'Combo_Bauart
        '
        resources.ApplyResources(Me.Combo_Bauart, "Combo_Bauart")
        Me.Combo_Bauart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Bauart.FormattingEnabled = True
        Me.Combo_Bauart.Name = "Combo_Bauart"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Name = "Label2"
        '
        'Text_Nachtabschaltung_Stunden
        '
        Me.Text_Nachtabschaltung_Stunden.DecimalPlaces = 1
        resources.ApplyResources(Me.Text_Nachtabschaltung_Stunden, "Text_Nachtabschaltung_Stunden")
        Me.Text_Nachtabschaltung_Stunden.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.Text_Nachtabschaltung_Stunden.Name = "Text_Nachtabschaltung_Stunden"
        '
        'Label_Nachtabschaltung_Stunden
        '
        Me.Label_Nachtabschaltung_Stunden.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Nachtabschaltung_Stunden, "Label_Nachtabschaltung_Stunden")
        Me.Label_Nachtabschaltung_Stunden.Name = "Label_Nachtabschaltung_Stunden"
        '
        'Label_Nachtabschaltung
        '
        Me.Label_Nachtabschaltung.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Nachtabschaltung, "Label_Nachtabschaltung")
        Me.Label_Nachtabschaltung.Name = "Label_Nachtabschaltung"
        '
        'Check_Nachtabschaltung
        '
        resources.ApplyResources(Me.Check_Nachtabschaltung, "Check_Nachtabschaltung")
        Me.Check_Nachtabschaltung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Nachtabschaltung.Name = "Check_Nachtabschaltung"
        Me.Check_Nachtabschaltung.UseVisualStyleBackColor = False
        '
        'Label_Warmwasserbereitung_Strom
        '
        Me.Label_Warmwasserbereitung_Strom.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Warmwasserbereitung_Strom, "Label_Warmwasserbereitung_Strom")
        Me.Label_Warmwasserbereitung_Strom.Name = "Label_Warmwasserbereitung_Strom"
        '
        'Check_Warmwasserbereitung_Strom
        '
        resources.ApplyResources(Me.Check_Warmwasserbereitung_Strom, "Check_Warmwasserbereitung_Strom")
        Me.Check_Warmwasserbereitung_Strom.BackColor = System.Drawing.Color.Transparent
        Me.Check_Warmwasserbereitung_Strom.Name = "Check_Warmwasserbereitung_Strom"
        Me.Check_Warmwasserbereitung_Strom.UseVisualStyleBackColor = False
        '
        'Label_Anlass
        '
        Me.Label_Anlass.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Anlass, "Label_Anlass")
        Me.Label_Anlass.Name = "Label_Anlass"
        '
        'Combo_Anlass
        '
        Me.Combo_Anlass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Anlass.FormattingEnabled = True
        resources.ApplyResources(Me.Combo_Anlass, "Combo_Anlass")
        Me.Combo_Anlass.Name = "Combo_Anlass"
        '
        'Auswahl_Einstufung_der_Dichtheit
        '
        resources.ApplyResources(Me.Auswahl_Einstufung_der_Dichtheit, "Auswahl_Einstufung_der_Dichtheit")
        Me.Auswahl_Einstufung_der_Dichtheit.DropDownHeight = 250
        Me.Auswahl_Einstufung_der_Dichtheit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Einstufung_der_Dichtheit.Name = "Auswahl_Einstufung_der_Dichtheit"
        '
        'Label_Einstufung_der_Dichtheit
        '
        Me.Label_Einstufung_der_Dichtheit.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Einstufung_der_Dichtheit, "Label_Einstufung_der_Dichtheit")
        Me.Label_Einstufung_der_Dichtheit.Name = "Label_Einstufung_der_Dichtheit"
        '
        'Label_Gebaeudetyp
        '
        Me.Label_Gebaeudetyp.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Gebaeudetyp, "Label_Gebaeudetyp")
        Me.Label_Gebaeudetyp.Name = "Label_Gebaeudetyp"
        '
        'Combo_Gebaeudetyp
        '
        resources.ApplyResources(Me.Combo_Gebaeudetyp, "Combo_Gebaeudetyp")
        Me.Combo_Gebaeudetyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Gebaeudetyp.FormattingEnabled = True
        Me.Combo_Gebaeudetyp.Name = "Combo_Gebaeudetyp"
        '
        'Label_Waermebrueckenfaktor
        '
        Me.Label_Waermebrueckenfaktor.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Waermebrueckenfaktor, "Label_Waermebrueckenfaktor")
        Me.Label_Waermebrueckenfaktor.Name = "Label_Waermebrueckenfaktor"
        '
        'Combo_Waermebrueckenfaktor
        '
        Me.Combo_Waermebrueckenfaktor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Waermebrueckenfaktor.FormattingEnabled = True
        resources.ApplyResources(Me.Combo_Waermebrueckenfaktor, "Combo_Waermebrueckenfaktor")
        Me.Combo_Waermebrueckenfaktor.Name = "Combo_Waermebrueckenfaktor"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Group_Nettovolumen)
        Me.UltraTabPageControl4.Controls.Add(Me.Group_Bruttovolumen)
        resources.ApplyResources(Me.UltraTabPageControl4, "UltraTabPageControl4")
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        '
        'Group_Nettovolumen
        '
        resources.ApplyResources(Me.Group_Nettovolumen, "Group_Nettovolumen")
        Me.Group_Nettovolumen.Controls.Add(Me.Label_Nettovolumen_Formelberechnung)
        Me.Group_Nettovolumen.Controls.Add(Me.Check_Nettovolumen_Formelberechnung)
        Me.Group_Nettovolumen.Controls.Add(Me.FormelControl_Nettovolumen_5)
        Me.Group_Nettovolumen.Controls.Add(Me.FormelControl_Nettovolumen_4)
        Me.Group_Nettovolumen.Controls.Add(Me.FormelControl_Nettovolumen_3)
        Me.Group_Nettovolumen.Controls.Add(Me.FormelControl_Nettovolumen_2)
        Me.Group_Nettovolumen.Controls.Add(Me.FormelControl_Nettovolumen_1)
        Me.Group_Nettovolumen.Controls.Add(Me.Text_Nettovolumen)
        Me.Group_Nettovolumen.Controls.Add(Me.Label_Nettovolumen)
        Me.Group_Nettovolumen.Controls.Add(Me.Label9)
        Me.Group_Nettovolumen.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Nettovolumen.Name = "Group_Nettovolumen"
        Me.Group_Nettovolumen.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label_Nettovolumen_Formelberechnung
        '
        Me.Label_Nettovolumen_Formelberechnung.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Nettovolumen_Formelberechnung, "Label_Nettovolumen_Formelberechnung")
        Me.Label_Nettovolumen_Formelberechnung.Name = "Label_Nettovolumen_Formelberechnung"
        '
        'Check_Nettovolumen_Formelberechnung
        '
        resources.ApplyResources(Me.Check_Nettovolumen_Formelberechnung, "Check_Nettovolumen_Formelberechnung")
        Me.Check_Nettovolumen_Formelberechnung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Nettovolumen_Formelberechnung.Name = "Check_Nettovolumen_Formelberechnung"
        Me.Check_Nettovolumen_Formelberechnung.UseVisualStyleBackColor = False
        '
        'FormelControl_Nettovolumen_5
        '
        resources.ApplyResources(Me.FormelControl_Nettovolumen_5, "FormelControl_Nettovolumen_5")
        Me.FormelControl_Nettovolumen_5.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Nettovolumen_5.Formel = ""
        Me.FormelControl_Nettovolumen_5.Nachkommastellen = 2.0!
        Me.FormelControl_Nettovolumen_5.Name = "FormelControl_Nettovolumen_5"
        Me.FormelControl_Nettovolumen_5.Wert = 0.0!
        '
        'FormelControl_Nettovolumen_4
        '
        resources.ApplyResources(Me.FormelControl_Nettovolumen_4, "FormelControl_Nettovolumen_4")
        Me.FormelControl_Nettovolumen_4.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Nettovolumen_4.Formel = ""
        Me.FormelControl_Nettovolumen_4.Nachkommastellen = 2.0!
        Me.FormelControl_Nettovolumen_4.Name = "FormelControl_Nettovolumen_4"
        Me.FormelControl_Nettovolumen_4.Wert = 0.0!
        '
        'FormelControl_Nettovolumen_3
        '
        resources.ApplyResources(Me.FormelControl_Nettovolumen_3, "FormelControl_Nettovolumen_3")
        Me.FormelControl_Nettovolumen_3.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Nettovolumen_3.Formel = ""
        Me.FormelControl_Nettovolumen_3.Nachkommastellen = 2.0!
        Me.FormelControl_Nettovolumen_3.Name = "FormelControl_Nettovolumen_3"
        Me.FormelControl_Nettovolumen_3.Wert = 0.0!
        '
        'FormelControl_Nettovolumen_2
        '
        resources.ApplyResources(Me.FormelControl_Nettovolumen_2, "FormelControl_Nettovolumen_2")
        Me.FormelControl_Nettovolumen_2.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Nettovolumen_2.Formel = ""
        Me.FormelControl_Nettovolumen_2.Nachkommastellen = 2.0!
        Me.FormelControl_Nettovolumen_2.Name = "FormelControl_Nettovolumen_2"
        Me.FormelControl_Nettovolumen_2.Wert = 0.0!
        '
        'FormelControl_Nettovolumen_1
        '
        resources.ApplyResources(Me.FormelControl_Nettovolumen_1, "FormelControl_Nettovolumen_1")
        Me.FormelControl_Nettovolumen_1.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Nettovolumen_1.Formel = ""
        Me.FormelControl_Nettovolumen_1.Nachkommastellen = 2.0!
        Me.FormelControl_Nettovolumen_1.Name = "FormelControl_Nettovolumen_1"
        Me.FormelControl_Nettovolumen_1.Wert = 0.0!
        '
        'Text_Nettovolumen
        '
        Me.Text_Nettovolumen.DecimalPlaces = 2
        Me.Text_Nettovolumen.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        resources.ApplyResources(Me.Text_Nettovolumen, "Text_Nettovolumen")
        Me.Text_Nettovolumen.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Nettovolumen.Name = "Text_Nettovolumen"
        '
        'Label_Nettovolumen
        '
        Me.Label_Nettovolumen.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Nettovolumen, "Label_Nettovolumen")
        Me.Label_Nettovolumen.Name = "Label_Nettovolumen"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Name = "Label9"
        '
        'Group_Bruttovolumen
        '
        resources.ApplyResources(Me.Group_Bruttovolumen, "Group_Bruttovolumen")
        Me.Group_Bruttovolumen.Controls.Add(Me.Label_Bruttovolumen_Formelberechnung)
        Me.Group_Bruttovolumen.Controls.Add(Me.Check_Bruttovolumen_Formelberechnung)
        Me.Group_Bruttovolumen.Controls.Add(Me.FormelControl_Bruttovolumen_5)
        Me.Group_Bruttovolumen.Controls.Add(Me.FormelControl_Bruttovolumen_4)
        Me.Group_Bruttovolumen.Controls.Add(Me.FormelControl_Bruttovolumen_3)
        Me.Group_Bruttovolumen.Controls.Add(Me.FormelControl_Bruttovolumen_2)
        Me.Group_Bruttovolumen.Controls.Add(Me.FormelControl_Bruttovolumen_1)
        Me.Group_Bruttovolumen.Controls.Add(Me.Text_Bruttovolumen)
        Me.Group_Bruttovolumen.Controls.Add(Me.Label8)
        Me.Group_Bruttovolumen.Controls.Add(Me.Label_Bruttovolumen)
        Me.Group_Bruttovolumen.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Bruttovolumen.Name = "Group_Bruttovolumen"
        Me.Group_Bruttovolumen.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label_Bruttovolumen_Formelberechnung
        '
        Me.Label_Bruttovolumen_Formelberechnung.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Bruttovolumen_Formelberechnung, "Label_Bruttovolumen_Formelberechnung")
        Me.Label_Bruttovolumen_Formelberechnung.Name = "Label_Bruttovolumen_Formelberechnung"
        '
        'Check_Bruttovolumen_Formelberechnung
        '
        resources.ApplyResources(Me.Check_Bruttovolumen_Formelberechnung, "Check_Bruttovolumen_Formelberechnung")
        Me.Check_Bruttovolumen_Formelberechnung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Bruttovolumen_Formelberechnung.Name = "Check_Bruttovolumen_Formelberechnung"
        Me.Check_Bruttovolumen_Formelberechnung.UseVisualStyleBackColor = False
        '
        'FormelControl_Bruttovolumen_5
        '
        resources.ApplyResources(Me.FormelControl_Bruttovolumen_5, "FormelControl_Bruttovolumen_5")
        Me.FormelControl_Bruttovolumen_5.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Bruttovolumen_5.Formel = ""
        Me.FormelControl_Bruttovolumen_5.Nachkommastellen = 2.0!
        Me.FormelControl_Bruttovolumen_5.Name = "FormelControl_Bruttovolumen_5"
        Me.FormelControl_Bruttovolumen_5.Wert = 0.0!
        '
        'FormelControl_Bruttovolumen_4
        '
        resources.ApplyResources(Me.FormelControl_Bruttovolumen_4, "FormelControl_Bruttovolumen_4")
        Me.FormelControl_Bruttovolumen_4.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Bruttovolumen_4.Formel = ""
        Me.FormelControl_Bruttovolumen_4.Nachkommastellen = 2.0!
        Me.FormelControl_Bruttovolumen_4.Name = "FormelControl_Bruttovolumen_4"
        Me.FormelControl_Bruttovolumen_4.Wert = 0.0!
        '
        'FormelControl_Bruttovolumen_3
        '
        resources.ApplyResources(Me.FormelControl_Bruttovolumen_3, "FormelControl_Bruttovolumen_3")
        Me.FormelControl_Bruttovolumen_3.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Bruttovolumen_3.Formel = ""
        Me.FormelControl_Bruttovolumen_3.Nachkommastellen = 2.0!
        Me.FormelControl_Bruttovolumen_3.Name = "FormelControl_Bruttovolumen_3"
        Me.FormelControl_Bruttovolumen_3.Wert = 0.0!
        '
        'FormelControl_Bruttovolumen_2
        '
        resources.ApplyResources(Me.FormelControl_Bruttovolumen_2, "FormelControl_Bruttovolumen_2")
        Me.FormelControl_Bruttovolumen_2.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Bruttovolumen_2.Formel = ""
        Me.FormelControl_Bruttovolumen_2.Nachkommastellen = 2.0!
        Me.FormelControl_Bruttovolumen_2.Name = "FormelControl_Bruttovolumen_2"
        Me.FormelControl_Bruttovolumen_2.Wert = 0.0!
        '
        'FormelControl_Bruttovolumen_1
        '
        resources.ApplyResources(Me.FormelControl_Bruttovolumen_1, "FormelControl_Bruttovolumen_1")
        Me.FormelControl_Bruttovolumen_1.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Bruttovolumen_1.Formel = ""
        Me.FormelControl_Bruttovolumen_1.Nachkommastellen = 2.0!
        Me.FormelControl_Bruttovolumen_1.Name = "FormelControl_Bruttovolumen_1"
        Me.FormelControl_Bruttovolumen_1.Wert = 0.0!
        '
        'Text_Bruttovolumen
        '
        Me.Text_Bruttovolumen.DecimalPlaces = 2
        Me.Text_Bruttovolumen.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        resources.ApplyResources(Me.Text_Bruttovolumen, "Text_Bruttovolumen")
        Me.Text_Bruttovolumen.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Bruttovolumen.Name = "Text_Bruttovolumen"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Name = "Label8"
        '
        'Label_Bruttovolumen
        '
        Me.Label_Bruttovolumen.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Bruttovolumen, "Label_Bruttovolumen")
        Me.Label_Bruttovolumen.Name = "Label_Bruttovolumen"
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Group_Wohnflaeche)
        Me.UltraTabPageControl5.Controls.Add(Me.Group_Nutzflaeche)
        resources.ApplyResources(Me.UltraTabPageControl5, "UltraTabPageControl5")
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        '
        'Group_Wohnflaeche
        '
        resources.ApplyResources(Me.Group_Wohnflaeche, "Group_Wohnflaeche")
        Me.Group_Wohnflaeche.Controls.Add(Me.Label_Wohnflaeche_Formelberechnung)
        Me.Group_Wohnflaeche.Controls.Add(Me.Check_Wohnflaeche_Formelberechnung)
        Me.Group_Wohnflaeche.Controls.Add(Me.FormelControl_Wohnflaeche_5)
        Me.Group_Wohnflaeche.Controls.Add(Me.FormelControl_Wohnflaeche_4)
        Me.Group_Wohnflaeche.Controls.Add(Me.FormelControl_Wohnflaeche_3)
        Me.Group_Wohnflaeche.Controls.Add(Me.FormelControl_Wohnflaeche_2)
        Me.Group_Wohnflaeche.Controls.Add(Me.FormelControl_Wohnflaeche_1)
        Me.Group_Wohnflaeche.Controls.Add(Me.Text_Wohnflaeche)
        Me.Group_Wohnflaeche.Controls.Add(Me.Label_Wohnflaeche)
        Me.Group_Wohnflaeche.Controls.Add(Me.Label11)
        Me.Group_Wohnflaeche.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Wohnflaeche.Name = "Group_Wohnflaeche"
        Me.Group_Wohnflaeche.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label_Wohnflaeche_Formelberechnung
        '
        Me.Label_Wohnflaeche_Formelberechnung.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Wohnflaeche_Formelberechnung, "Label_Wohnflaeche_Formelberechnung")
        Me.Label_Wohnflaeche_Formelberechnung.Name = "Label_Wohnflaeche_Formelberechnung"
        '
        'Check_Wohnflaeche_Formelberechnung
        '
        resources.ApplyResources(Me.Check_Wohnflaeche_Formelberechnung, "Check_Wohnflaeche_Formelberechnung")
        Me.Check_Wohnflaeche_Formelberechnung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Wohnflaeche_Formelberechnung.Name = "Check_Wohnflaeche_Formelberechnung"
        Me.Check_Wohnflaeche_Formelberechnung.UseVisualStyleBackColor = False
        '
        'FormelControl_Wohnflaeche_5
        '
        resources.ApplyResources(Me.FormelControl_Wohnflaeche_5, "FormelControl_Wohnflaeche_5")
        Me.FormelControl_Wohnflaeche_5.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Wohnflaeche_5.Formel = ""
        Me.FormelControl_Wohnflaeche_5.Nachkommastellen = 2.0!
        Me.FormelControl_Wohnflaeche_5.Name = "FormelControl_Wohnflaeche_5"
        Me.FormelControl_Wohnflaeche_5.Wert = 0.0!
        '
        'FormelControl_Wohnflaeche_4
        '
        resources.ApplyResources(Me.FormelControl_Wohnflaeche_4, "FormelControl_Wohnflaeche_4")
        Me.FormelControl_Wohnflaeche_4.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Wohnflaeche_4.Formel = ""
        Me.FormelControl_Wohnflaeche_4.Nachkommastellen = 2.0!
        Me.FormelControl_Wohnflaeche_4.Name = "FormelControl_Wohnflaeche_4"
        Me.FormelControl_Wohnflaeche_4.Wert = 0.0!
        '
        'FormelControl_Wohnflaeche_3
        '
        resources.ApplyResources(Me.FormelControl_Wohnflaeche_3, "FormelControl_Wohnflaeche_3")
        Me.FormelControl_Wohnflaeche_3.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Wohnflaeche_3.Formel = ""
        Me.FormelControl_Wohnflaeche_3.Nachkommastellen = 2.0!
        Me.FormelControl_Wohnflaeche_3.Name = "FormelControl_Wohnflaeche_3"
        Me.FormelControl_Wohnflaeche_3.Wert = 0.0!
        '
        'FormelControl_Wohnflaeche_2
        '
        resources.ApplyResources(Me.FormelControl_Wohnflaeche_2, "FormelControl_Wohnflaeche_2")
        Me.FormelControl_Wohnflaeche_2.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Wohnflaeche_2.Formel = ""
        Me.FormelControl_Wohnflaeche_2.Nachkommastellen = 2.0!
        Me.FormelControl_Wohnflaeche_2.Name = "FormelControl_Wohnflaeche_2"
        Me.FormelControl_Wohnflaeche_2.Wert = 0.0!
        '
        'FormelControl_Wohnflaeche_1
        '
        resources.ApplyResources(Me.FormelControl_Wohnflaeche_1, "FormelControl_Wohnflaeche_1")
        Me.FormelControl_Wohnflaeche_1.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Wohnflaeche_1.Formel = ""
        Me.FormelControl_Wohnflaeche_1.Nachkommastellen = 2.0!
        Me.FormelControl_Wohnflaeche_1.Name = "FormelControl_Wohnflaeche_1"
        Me.FormelControl_Wohnflaeche_1.Wert = 0.0!
        '
        'Text_Wohnflaeche
        '
        Me.Text_Wohnflaeche.DecimalPlaces = 2
        Me.Text_Wohnflaeche.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        resources.ApplyResources(Me.Text_Wohnflaeche, "Text_Wohnflaeche")
        Me.Text_Wohnflaeche.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Wohnflaeche.Name = "Text_Wohnflaeche"
        '
        'Label_Wohnflaeche
        '
        Me.Label_Wohnflaeche.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Wohnflaeche, "Label_Wohnflaeche")
        Me.Label_Wohnflaeche.Name = "Label_Wohnflaeche"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Name = "Label11"
        '
        'Group_Nutzflaeche
        '
        resources.ApplyResources(Me.Group_Nutzflaeche, "Group_Nutzflaeche")
        Me.Group_Nutzflaeche.Controls.Add(Me.Text_Flaeche)
        Me.Group_Nutzflaeche.Controls.Add(Me.Label4)
        Me.Group_Nutzflaeche.Controls.Add(Me.Label_Nutzflaeche)
        Me.Group_Nutzflaeche.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Nutzflaeche.Name = "Group_Nutzflaeche"
        Me.Group_Nutzflaeche.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_Flaeche
        '
        Me.Text_Flaeche.DecimalPlaces = 2
        resources.ApplyResources(Me.Text_Flaeche, "Text_Flaeche")
        Me.Text_Flaeche.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_Flaeche.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Flaeche.Name = "Text_Flaeche"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Name = "Label4"
        '
        'Label_Nutzflaeche
        '
        Me.Label_Nutzflaeche.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Nutzflaeche, "Label_Nutzflaeche")
        Me.Label_Nutzflaeche.Name = "Label_Nutzflaeche"
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.Group_Geschosshoehe)
        Me.UltraTabPageControl6.Controls.Add(Me.Group_Sohlenumfang)
        resources.ApplyResources(Me.UltraTabPageControl6, "UltraTabPageControl6")
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        '
        'Group_Geschosshoehe
        '
        resources.ApplyResources(Me.Group_Geschosshoehe, "Group_Geschosshoehe")
        Me.Group_Geschosshoehe.Controls.Add(Me.Label_Geschosshoehe_Formelberechnung)
        Me.Group_Geschosshoehe.Controls.Add(Me.Check_Geschosshoehe_Formelberechnung)
        Me.Group_Geschosshoehe.Controls.Add(Me.FormelControl_Geschosshoehe_1)
        Me.Group_Geschosshoehe.Controls.Add(Me.Text_Geschosshoehe)
        Me.Group_Geschosshoehe.Controls.Add(Me.Label5)
        Me.Group_Geschosshoehe.Controls.Add(Me.Label_Geschosshoehe)
        Me.Group_Geschosshoehe.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Geschosshoehe.Name = "Group_Geschosshoehe"
        Me.Group_Geschosshoehe.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label_Geschosshoehe_Formelberechnung
        '
        Me.Label_Geschosshoehe_Formelberechnung.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Geschosshoehe_Formelberechnung, "Label_Geschosshoehe_Formelberechnung")
        Me.Label_Geschosshoehe_Formelberechnung.Name = "Label_Geschosshoehe_Formelberechnung"
        '
        'Check_Geschosshoehe_Formelberechnung
        '
        resources.ApplyResources(Me.Check_Geschosshoehe_Formelberechnung, "Check_Geschosshoehe_Formelberechnung")
        Me.Check_Geschosshoehe_Formelberechnung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Geschosshoehe_Formelberechnung.Name = "Check_Geschosshoehe_Formelberechnung"
        Me.Check_Geschosshoehe_Formelberechnung.UseVisualStyleBackColor = False
        '
        'FormelControl_Geschosshoehe_1
        '
        resources.ApplyResources(Me.FormelControl_Geschosshoehe_1, "FormelControl_Geschosshoehe_1")
        Me.FormelControl_Geschosshoehe_1.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Geschosshoehe_1.Formel = ""
        Me.FormelControl_Geschosshoehe_1.Nachkommastellen = 2.0!
        Me.FormelControl_Geschosshoehe_1.Name = "FormelControl_Geschosshoehe_1"
        Me.FormelControl_Geschosshoehe_1.Wert = 0.0!
        '
        'Text_Geschosshoehe
        '
        Me.Text_Geschosshoehe.DecimalPlaces = 3
        Me.Text_Geschosshoehe.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        resources.ApplyResources(Me.Text_Geschosshoehe, "Text_Geschosshoehe")
        Me.Text_Geschosshoehe.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.Text_Geschosshoehe.Name = "Text_Geschosshoehe"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Name = "Label5"
        '
        'Label_Geschosshoehe
        '
        Me.Label_Geschosshoehe.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Geschosshoehe, "Label_Geschosshoehe")
        Me.Label_Geschosshoehe.Name = "Label_Geschosshoehe"
        '
        'Group_Sohlenumfang
        '
        resources.ApplyResources(Me.Group_Sohlenumfang, "Group_Sohlenumfang")
        Me.Group_Sohlenumfang.Controls.Add(Me.Label13)
        Me.Group_Sohlenumfang.Controls.Add(Me.Label_Sohlenumfang_Formelberechnung)
        Me.Group_Sohlenumfang.Controls.Add(Me.Check_Sohlenumfang_Formelberechnung)
        Me.Group_Sohlenumfang.Controls.Add(Me.FormelControl_Sohlenumfang_1)
        Me.Group_Sohlenumfang.Controls.Add(Me.Text_Sohlenumfang)
        Me.Group_Sohlenumfang.Controls.Add(Me.Label6)
        Me.Group_Sohlenumfang.Controls.Add(Me.Label_Sohlenumfang)
        Me.Group_Sohlenumfang.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Sohlenumfang.Name = "Group_Sohlenumfang"
        Me.Group_Sohlenumfang.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label_Sohlenumfang_Formelberechnung
        '
        Me.Label_Sohlenumfang_Formelberechnung.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Sohlenumfang_Formelberechnung, "Label_Sohlenumfang_Formelberechnung")
        Me.Label_Sohlenumfang_Formelberechnung.Name = "Label_Sohlenumfang_Formelberechnung"
        '
        'Check_Sohlenumfang_Formelberechnung
        '
        resources.ApplyResources(Me.Check_Sohlenumfang_Formelberechnung, "Check_Sohlenumfang_Formelberechnung")
        Me.Check_Sohlenumfang_Formelberechnung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Sohlenumfang_Formelberechnung.Name = "Check_Sohlenumfang_Formelberechnung"
        Me.Check_Sohlenumfang_Formelberechnung.UseVisualStyleBackColor = False
        '
        'FormelControl_Sohlenumfang_1
        '
        resources.ApplyResources(Me.FormelControl_Sohlenumfang_1, "FormelControl_Sohlenumfang_1")
        Me.FormelControl_Sohlenumfang_1.BackColor = System.Drawing.Color.Transparent
        Me.FormelControl_Sohlenumfang_1.Formel = ""
        Me.FormelControl_Sohlenumfang_1.Nachkommastellen = 2.0!
        Me.FormelControl_Sohlenumfang_1.Name = "FormelControl_Sohlenumfang_1"
        Me.FormelControl_Sohlenumfang_1.Wert = 0.0!
        '
        'Text_Sohlenumfang
        '
        Me.Text_Sohlenumfang.DecimalPlaces = 3
        Me.Text_Sohlenumfang.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        resources.ApplyResources(Me.Text_Sohlenumfang, "Text_Sohlenumfang")
        Me.Text_Sohlenumfang.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Sohlenumfang.Name = "Text_Sohlenumfang"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Name = "Label6"
        '
        'Label_Sohlenumfang
        '
        Me.Label_Sohlenumfang.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Sohlenumfang, "Label_Sohlenumfang")
        Me.Label_Sohlenumfang.Name = "Label_Sohlenumfang"
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.Group_Strom_Manuaell)
        Me.UltraTabPageControl7.Controls.Add(Me.Group_Strom)
        resources.ApplyResources(Me.UltraTabPageControl7, "UltraTabPageControl7")
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        '
        'Group_Strom_Manuaell
        '
        resources.ApplyResources(Me.Group_Strom_Manuaell, "Group_Strom_Manuaell")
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
        Me.Group_Strom_Manuaell.Name = "Group_Strom_Manuaell"
        Me.Group_Strom_Manuaell.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label_PV_Manuell_EE_PE
        '
        Me.Label_PV_Manuell_EE_PE.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_PV_Manuell_EE_PE, "Label_PV_Manuell_EE_PE")
        Me.Label_PV_Manuell_EE_PE.Name = "Label_PV_Manuell_EE_PE"
        '
        'Auswahl_PV_Manuell_EE_PE
        '
        resources.ApplyResources(Me.Auswahl_PV_Manuell_EE_PE, "Auswahl_PV_Manuell_EE_PE")
        Me.Auswahl_PV_Manuell_EE_PE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_PV_Manuell_EE_PE.FormattingEnabled = True
        Me.Auswahl_PV_Manuell_EE_PE.Name = "Auswahl_PV_Manuell_EE_PE"
        '
        'Button_Zuruecksetzen
        '
        resources.ApplyResources(Me.Button_Zuruecksetzen, "Button_Zuruecksetzen")
        Me.Button_Zuruecksetzen.Name = "Button_Zuruecksetzen"
        Me.Button_Zuruecksetzen.UseVisualStyleBackColor = True
        '
        'Text_Strom_P5_Januar
        '
        Me.Text_Strom_P5_Januar.DecimalPlaces = 2
        Me.Text_Strom_P5_Januar.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        resources.ApplyResources(Me.Text_Strom_P5_Januar, "Text_Strom_P5_Januar")
        Me.Text_Strom_P5_Januar.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_Januar.Name = "Text_Strom_P5_Januar"
        Me.Text_Strom_P5_Januar.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Januar
        '
        Me.Label_Januar.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Januar, "Label_Januar")
        Me.Label_Januar.Name = "Label_Januar"
        '
        'Label_Dezember
        '
        Me.Label_Dezember.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Dezember, "Label_Dezember")
        Me.Label_Dezember.Name = "Label_Dezember"
        '
        'Text_Strom_P5_Februar
        '
        Me.Text_Strom_P5_Februar.DecimalPlaces = 2
        Me.Text_Strom_P5_Februar.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        resources.ApplyResources(Me.Text_Strom_P5_Februar, "Text_Strom_P5_Februar")
        Me.Text_Strom_P5_Februar.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_Februar.Name = "Text_Strom_P5_Februar"
        Me.Text_Strom_P5_Februar.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Text_Strom_P5_Dezember
        '
        Me.Text_Strom_P5_Dezember.DecimalPlaces = 2
        Me.Text_Strom_P5_Dezember.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        resources.ApplyResources(Me.Text_Strom_P5_Dezember, "Text_Strom_P5_Dezember")
        Me.Text_Strom_P5_Dezember.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_Dezember.Name = "Text_Strom_P5_Dezember"
        Me.Text_Strom_P5_Dezember.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Februar
        '
        Me.Label_Februar.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Februar, "Label_Februar")
        Me.Label_Februar.Name = "Label_Februar"
        '
        'Label_November
        '
        Me.Label_November.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_November, "Label_November")
        Me.Label_November.Name = "Label_November"
        '
        'Text_Strom_P5_Maerz
        '
        Me.Text_Strom_P5_Maerz.DecimalPlaces = 2
        Me.Text_Strom_P5_Maerz.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        resources.ApplyResources(Me.Text_Strom_P5_Maerz, "Text_Strom_P5_Maerz")
        Me.Text_Strom_P5_Maerz.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_Maerz.Name = "Text_Strom_P5_Maerz"
        Me.Text_Strom_P5_Maerz.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Text_Strom_P5_November
        '
        Me.Text_Strom_P5_November.DecimalPlaces = 2
        Me.Text_Strom_P5_November.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        resources.ApplyResources(Me.Text_Strom_P5_November, "Text_Strom_P5_November")
        Me.Text_Strom_P5_November.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_November.Name = "Text_Strom_P5_November"
        Me.Text_Strom_P5_November.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Maerz
        '
        Me.Label_Maerz.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Maerz, "Label_Maerz")
        Me.Label_Maerz.Name = "Label_Maerz"
        '
        'Label_Oktober
        '
        Me.Label_Oktober.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Oktober, "Label_Oktober")
        Me.Label_Oktober.Name = "Label_Oktober"
        '
        'Text_Strom_P5_April
        '
        Me.Text_Strom_P5_April.DecimalPlaces = 2
        Me.Text_Strom_P5_April.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        resources.ApplyResources(Me.Text_Strom_P5_April, "Text_Strom_P5_April")
        Me.Text_Strom_P5_April.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_April.Name = "Text_Strom_P5_April"
        Me.Text_Strom_P5_April.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Text_Strom_P5_Oktober
        '
        Me.Text_Strom_P5_Oktober.DecimalPlaces = 2
        Me.Text_Strom_P5_Oktober.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        resources.ApplyResources(Me.Text_Strom_P5_Oktober, "Text_Strom_P5_Oktober")
        Me.Text_Strom_P5_Oktober.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_Oktober.Name = "Text_Strom_P5_Oktober"
        Me.Text_Strom_P5_Oktober.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_April
        '
        Me.Label_April.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_April, "Label_April")
        Me.Label_April.Name = "Label_April"
        '
        'Label_September
        '
        Me.Label_September.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_September, "Label_September")
        Me.Label_September.Name = "Label_September"
        '
        'Text_Strom_P5_Mai
        '
        Me.Text_Strom_P5_Mai.DecimalPlaces = 2
        Me.Text_Strom_P5_Mai.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        resources.ApplyResources(Me.Text_Strom_P5_Mai, "Text_Strom_P5_Mai")
        Me.Text_Strom_P5_Mai.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_Mai.Name = "Text_Strom_P5_Mai"
        Me.Text_Strom_P5_Mai.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Text_Strom_P5_September
        '
        Me.Text_Strom_P5_September.DecimalPlaces = 2
        Me.Text_Strom_P5_September.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        resources.ApplyResources(Me.Text_Strom_P5_September, "Text_Strom_P5_September")
        Me.Text_Strom_P5_September.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_September.Name = "Text_Strom_P5_September"
        Me.Text_Strom_P5_September.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Mai
        '
        Me.Label_Mai.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Mai, "Label_Mai")
        Me.Label_Mai.Name = "Label_Mai"
        '
        'Label_August
        '
        Me.Label_August.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_August, "Label_August")
        Me.Label_August.Name = "Label_August"
        '
        'Text_Strom_P5_Juni
        '
        Me.Text_Strom_P5_Juni.DecimalPlaces = 2
        Me.Text_Strom_P5_Juni.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        resources.ApplyResources(Me.Text_Strom_P5_Juni, "Text_Strom_P5_Juni")
        Me.Text_Strom_P5_Juni.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_Juni.Name = "Text_Strom_P5_Juni"
        Me.Text_Strom_P5_Juni.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Text_Strom_P5_August
        '
        Me.Text_Strom_P5_August.DecimalPlaces = 2
        Me.Text_Strom_P5_August.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        resources.ApplyResources(Me.Text_Strom_P5_August, "Text_Strom_P5_August")
        Me.Text_Strom_P5_August.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_August.Name = "Text_Strom_P5_August"
        Me.Text_Strom_P5_August.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Juni
        '
        Me.Label_Juni.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Juni, "Label_Juni")
        Me.Label_Juni.Name = "Label_Juni"
        '
        'Label_Juli
        '
        Me.Label_Juli.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Juli, "Label_Juli")
        Me.Label_Juli.Name = "Label_Juli"
        '
        'Text_Strom_P5_Juli
        '
        Me.Text_Strom_P5_Juli.DecimalPlaces = 2
        Me.Text_Strom_P5_Juli.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        resources.ApplyResources(Me.Text_Strom_P5_Juli, "Text_Strom_P5_Juli")
        Me.Text_Strom_P5_Juli.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Text_Strom_P5_Juli.Name = "Text_Strom_P5_Juli"
        Me.Text_Strom_P5_Juli.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Group_Strom
        '
        Me.Group_Strom.Controls.Add(Me.Button_PV_Anlage)
        resources.ApplyResources(Me.Group_Strom, "Group_Strom")
        Me.Group_Strom.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Strom.Name = "Group_Strom"
        Me.Group_Strom.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Button_PV_Anlage
        '
        resources.ApplyResources(Me.Button_PV_Anlage, "Button_PV_Anlage")
        Me.Button_PV_Anlage.Name = "Button_PV_Anlage"
        Me.Button_PV_Anlage.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Group_Klimazone)
        resources.ApplyResources(Me.UltraTabPageControl2, "UltraTabPageControl2")
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        '
        'Group_Klimazone
        '
        Me.Group_Klimazone.Controls.Add(Me.Button_Klima_EnEV_2012)
        Me.Group_Klimazone.Controls.Add(Me.Button_Klima_EnEV_2009)
        Me.Group_Klimazone.Controls.Add(Me.Button_Laden)
        Me.Group_Klimazone.Controls.Add(Me.Text_Klimazone_Bezeichnung)
        Me.Group_Klimazone.Controls.Add(Me.ListView_Klimazone)
        Me.Group_Klimazone.Controls.Add(Me.Label_Klimazone)
        resources.ApplyResources(Me.Group_Klimazone, "Group_Klimazone")
        Me.Group_Klimazone.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Klimazone.Name = "Group_Klimazone"
        Me.Group_Klimazone.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Button_Klima_EnEV_2012
        '
        resources.ApplyResources(Me.Button_Klima_EnEV_2012, "Button_Klima_EnEV_2012")
        Me.Button_Klima_EnEV_2012.Name = "Button_Klima_EnEV_2012"
        Me.Button_Klima_EnEV_2012.UseVisualStyleBackColor = True
        '
        'Button_Klima_EnEV_2009
        '
        resources.ApplyResources(Me.Button_Klima_EnEV_2009, "Button_Klima_EnEV_2009")
        Me.Button_Klima_EnEV_2009.Name = "Button_Klima_EnEV_2009"
        Me.Button_Klima_EnEV_2009.UseVisualStyleBackColor = True
        '
        'Button_Laden
        '
        resources.ApplyResources(Me.Button_Laden, "Button_Laden")
        Me.Button_Laden.Name = "Button_Laden"
        Me.Button_Laden.UseVisualStyleBackColor = True
        '
        'Text_Klimazone_Bezeichnung
        '
        resources.ApplyResources(Me.Text_Klimazone_Bezeichnung, "Text_Klimazone_Bezeichnung")
        Me.Text_Klimazone_Bezeichnung.Name = "Text_Klimazone_Bezeichnung"
        '
        'ListView_Klimazone
        '
        resources.ApplyResources(Me.ListView_Klimazone, "ListView_Klimazone")
        Me.ListView_Klimazone.FullRowSelect = True
        Me.ListView_Klimazone.HideSelection = False
        Me.ListView_Klimazone.MultiSelect = False
        Me.ListView_Klimazone.Name = "ListView_Klimazone"
        Me.ListView_Klimazone.UseCompatibleStateImageBehavior = False
        Me.ListView_Klimazone.View = System.Windows.Forms.View.Details
        '
        'Label_Klimazone
        '
        Me.Label_Klimazone.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Klimazone, "Label_Klimazone")
        Me.Label_Klimazone.Name = "Label_Klimazone"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Group_Primaerenergiefaktoren)
        resources.ApplyResources(Me.UltraTabPageControl3, "UltraTabPageControl3")
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        '
        'Group_Primaerenergiefaktoren
        '
        Me.Group_Primaerenergiefaktoren.Controls.Add(Me.ListView_PE_Faktor)
        resources.ApplyResources(Me.Group_Primaerenergiefaktoren, "Group_Primaerenergiefaktoren")
        Me.Group_Primaerenergiefaktoren.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Primaerenergiefaktoren.Name = "Group_Primaerenergiefaktoren"
        Me.Group_Primaerenergiefaktoren.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ListView_PE_Faktor
        '
        resources.ApplyResources(Me.ListView_PE_Faktor, "ListView_PE_Faktor")
        Me.ListView_PE_Faktor.FullRowSelect = True
        Me.ListView_PE_Faktor.HideSelection = False
        Me.ListView_PE_Faktor.MultiSelect = False
        Me.ListView_PE_Faktor.Name = "ListView_PE_Faktor"
        Me.ListView_PE_Faktor.UseCompatibleStateImageBehavior = False
        Me.ListView_PE_Faktor.View = System.Windows.Forms.View.Details
        '
        'Form_Allgemeines_Wohnbau_Fill_Panel
        '
        resources.ApplyResources(Me.Form_Allgemeines_Wohnbau_Fill_Panel, "Form_Allgemeines_Wohnbau_Fill_Panel")
        Me.Form_Allgemeines_Wohnbau_Fill_Panel.BackColor = System.Drawing.Color.AliceBlue
        Me.Form_Allgemeines_Wohnbau_Fill_Panel.Controls.Add(Me.TabControl)
        Me.Form_Allgemeines_Wohnbau_Fill_Panel.Controls.Add(Me.Button_OK)
        Me.Form_Allgemeines_Wohnbau_Fill_Panel.Controls.Add(Me.Button_Abbrechen)
        Me.Form_Allgemeines_Wohnbau_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Form_Allgemeines_Wohnbau_Fill_Panel.Name = "Form_Allgemeines_Wohnbau_Fill_Panel"
        '
        'TabControl
        '
        resources.ApplyResources(Me.TabControl, "TabControl")
        Me.TabControl.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl2)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl3)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl4)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl5)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl6)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl7)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabControl.TabPageMargins.Bottom = 10
        Me.TabControl.TabPageMargins.Left = 10
        Me.TabControl.TabPageMargins.Right = 10
        Me.TabControl.TabPageMargins.Top = 10
        UltraTab1.Key = "Randbedingungen"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        resources.ApplyResources(UltraTab1, "UltraTab1")
        UltraTab1.ForceApplyResources = ""
        UltraTab2.Key = "Volumen"
        UltraTab2.TabPage = Me.UltraTabPageControl4
        resources.ApplyResources(UltraTab2, "UltraTab2")
        UltraTab2.ForceApplyResources = ""
        UltraTab5.Key = "Flaechen"
        UltraTab5.TabPage = Me.UltraTabPageControl5
        resources.ApplyResources(UltraTab5, "UltraTab5")
        UltraTab5.ForceApplyResources = ""
        UltraTab6.Key = "Laengen"
        UltraTab6.TabPage = Me.UltraTabPageControl6
        resources.ApplyResources(UltraTab6, "UltraTab6")
        UltraTab6.ForceApplyResources = ""
        UltraTab7.Key = "Strom"
        UltraTab7.TabPage = Me.UltraTabPageControl7
        resources.ApplyResources(UltraTab7, "UltraTab7")
        UltraTab7.ForceApplyResources = ""
        UltraTab3.Key = "Klimazone"
        UltraTab3.TabPage = Me.UltraTabPageControl2
        resources.ApplyResources(UltraTab3, "UltraTab3")
        UltraTab3.ForceApplyResources = ""
        UltraTab4.Key = "PE"
        UltraTab4.TabPage = Me.UltraTabPageControl3
        resources.ApplyResources(UltraTab4, "UltraTab4")
        UltraTab4.ForceApplyResources = ""
        Me.TabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab5, UltraTab6, UltraTab7, UltraTab3, UltraTab4})
        Me.TabControl.TabStop = False
        Me.TabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        resources.ApplyResources(Me.UltraTabSharedControlsPage1, "UltraTabSharedControlsPage1")
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        '
        'Button_OK
        '
        resources.ApplyResources(Me.Button_OK, "Button_OK")
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        resources.ApplyResources(Me.Button_Abbrechen, "Button_Abbrechen")
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        Me.UltraToolTipManager1.DisplayStyle = Infragistics.Win.ToolTipDisplayStyle.BalloonTip
        Me.UltraToolTipManager1.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Name = "Label13"
        '
        'Form_Allgemeines_WB_4108
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Form_Allgemeines_Wohnbau_Fill_Panel)
        Me.Name = "Form_Allgemeines_WB_4108"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Group_Randbedingungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Randbedingungen.ResumeLayout(False)
        Me.Group_Randbedingungen.PerformLayout()
        CType(Me.Text_CWirk_NA_Wert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Waermebrueckenfaktor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Be_Entlueftung_Anteil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_CWirk_Wert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Nachtabschaltung_Stunden, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Group_Nettovolumen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Nettovolumen.ResumeLayout(False)
        Me.Group_Nettovolumen.PerformLayout()
        CType(Me.Text_Nettovolumen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_Bruttovolumen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Bruttovolumen.ResumeLayout(False)
        Me.Group_Bruttovolumen.PerformLayout()
        CType(Me.Text_Bruttovolumen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.Group_Wohnflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Wohnflaeche.ResumeLayout(False)
        Me.Group_Wohnflaeche.PerformLayout()
        CType(Me.Text_Wohnflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_Nutzflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Nutzflaeche.ResumeLayout(False)
        Me.Group_Nutzflaeche.PerformLayout()
        CType(Me.Text_Flaeche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.Group_Geschosshoehe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Geschosshoehe.ResumeLayout(False)
        Me.Group_Geschosshoehe.PerformLayout()
        CType(Me.Text_Geschosshoehe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_Sohlenumfang, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Sohlenumfang.ResumeLayout(False)
        Me.Group_Sohlenumfang.PerformLayout()
        CType(Me.Text_Sohlenumfang, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.Form_Allgemeines_Wohnbau_Fill_Panel.ResumeLayout(False)
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
