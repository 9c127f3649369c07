Partial Class Form_Allgemeines_WB_18599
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
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_Randbedingungen = New Infragistics.Win.Misc.UltraGroupBox
        Me.Check_KNN_Klasse = New System.Windows.Forms.CheckBox
        Me.Check_KFN_Klasse = New System.Windows.Forms.CheckBox
        Me.Check_WPB_Klasse = New System.Windows.Forms.CheckBox
        Me.Check_EE_Klasse = New System.Windows.Forms.CheckBox
        Me.Check_NH_Klasse = New System.Windows.Forms.CheckBox
        Me.Label_Rechtsgrund = New System.Windows.Forms.Label
        Me.Combo_Rechtsgrund = New System.Windows.Forms.ComboBox
        Me.Text_Anzahl_Wohneinheit = New System.Windows.Forms.NumericUpDown
        Me.Label_Anzahl_Wohneinheiten = New System.Windows.Forms.Label
        Me.Text_Nettoflaeche_je_Wohneinheit = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label_Nettoflaeche_je_Wohneinheit = New System.Windows.Forms.Label
        Me.Check_Plus_Klasse = New System.Windows.Forms.CheckBox
        Me.Auswahl_Gebaeudeautomation = New System.Windows.Forms.ComboBox
        Me.Label_Gebaeudeautomation = New System.Windows.Forms.Label
        Me.Combo_Anlass_Typ = New System.Windows.Forms.ComboBox
        Me.Text_Nutzflaeche = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label_Nutzflaeche = New System.Windows.Forms.Label
        Me.Label_Energieeinsparverordnung = New System.Windows.Forms.Label
        Me.Auswahl_Energieeinsparverordnung = New System.Windows.Forms.ComboBox
        Me.Label_Anteil_mitbenutzte_Flaeche_aktiv = New System.Windows.Forms.Label
        Me.Check_Anteil_mitbenutzte_Flaeche_aktiv = New System.Windows.Forms.CheckBox
        Me.Label_Foerderbedingungen = New System.Windows.Forms.Label
        Me.Auswahl_Foerderbedingungen = New System.Windows.Forms.ComboBox
        Me.Check_Flaechen_Volumen_nach_EnEV = New System.Windows.Forms.CheckBox
        Me.Label_Gebaeudetyp = New System.Windows.Forms.Label
        Me.Auswahl_Nachtabschaltung_Nutzungstage = New System.Windows.Forms.ComboBox
        Me.Combo_Gebaeudetyp = New System.Windows.Forms.ComboBox
        Me.Label_Nachtabschaltung = New System.Windows.Forms.Label
        Me.Text_Geschosse = New System.Windows.Forms.NumericUpDown
        Me.Text_Hoehe = New System.Windows.Forms.NumericUpDown
        Me.Text_Breite = New System.Windows.Forms.NumericUpDown
        Me.Text_Laenge = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.Text_Bauart_Wert = New System.Windows.Forms.TextBox
        Me.Auswahl_Bauart = New System.Windows.Forms.ComboBox
        Me.Label_Bauart = New System.Windows.Forms.Label
        Me.Label_Charakteristische_Angaben_Geschosse = New System.Windows.Forms.Label
        Me.Label_Charakteristische_Angaben_Hoehe = New System.Windows.Forms.Label
        Me.Label_Charakteristische_Angaben_Breite = New System.Windows.Forms.Label
        Me.Label_Charakteristische_Angaben_Laenge = New System.Windows.Forms.Label
        Me.Label_Charakteristische_Angaben = New System.Windows.Forms.Label
        Me.Auswahl_Nutzungsprofil_Normal = New System.Windows.Forms.ComboBox
        Me.Label_Nutzungsprofil_Normal = New System.Windows.Forms.Label
        Me.Text_Waermebrueckenfaktor = New System.Windows.Forms.NumericUpDown
        Me.Label_Anlass = New System.Windows.Forms.Label
        Me.Combo_Anlass = New System.Windows.Forms.ComboBox
        Me.Label_Waermebrueckenfaktor = New System.Windows.Forms.Label
        Me.Combo_Waermebrueckenfaktor = New System.Windows.Forms.ComboBox
        Me.Text_Nettoflaeche = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label_Nettogrundflaeche = New System.Windows.Forms.Label
        Me.Text_Lueftungsvolumen = New System.Windows.Forms.NumericUpDown
        Me.Text_Bruttovolumen = New System.Windows.Forms.NumericUpDown
        Me.Text_Bruttoflaeche = New System.Windows.Forms.NumericUpDown
        Me.Check_Flaeche_Volumen = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label_Lueftungsvolumen = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label_Flaeche = New System.Windows.Forms.Label
        Me.Label_Volumen = New System.Windows.Forms.Label
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Anlagentechnik = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label_Teil7 = New System.Windows.Forms.Label
        Me.Auswahl_Teil7 = New System.Windows.Forms.ComboBox
        Me.Auswahl_Teil5_Detailwerte = New System.Windows.Forms.Button
        Me.Label_Teil8 = New System.Windows.Forms.Label
        Me.Auswahl_Teil8 = New System.Windows.Forms.ComboBox
        Me.Auswahl_Teil5 = New System.Windows.Forms.ComboBox
        Me.Label_Teil5 = New System.Windows.Forms.Label
        Me.Label_Teil6 = New System.Windows.Forms.Label
        Me.Auswahl_Teil6 = New System.Windows.Forms.ComboBox
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Fensterlueftung = New Infragistics.Win.Misc.UltraGroupBox
        Me.Text_Einstufung_der_Dichtheit_Wert = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label_Einstufung_der_Dichtheit_Wert = New System.Windows.Forms.Label
        Me.Label_Dichtheitspruefung_erfolgt = New System.Windows.Forms.Label
        Me.Check_Dichtheitspruefung_erfolgt = New System.Windows.Forms.CheckBox
        Me.Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel = New System.Windows.Forms.ComboBox
        Me.Label_Nutzungsbedingter_Mindestaußenluftwechsel = New System.Windows.Forms.Label
        Me.Auswahl_Aussenluftdurchlaesse_vorhanden = New System.Windows.Forms.ComboBox
        Me.Label_Aussenluftdurchlaesse_vorhanden = New System.Windows.Forms.Label
        Me.Auswahl_Einstufung_der_Dichtheit = New System.Windows.Forms.ComboBox
        Me.Label_Einstufung_der_Dichtheit = New System.Windows.Forms.Label
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Frame_Unterer_Gebaeudeabschluss = New Infragistics.Win.Misc.UltraGroupBox
        Me.Button_Test_DIN13370 = New System.Windows.Forms.Button
        Me.Check_DIN13370 = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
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
        Me.Button_Laden = New System.Windows.Forms.Button
        Me.Text_Klimazone_Bezeichnung = New System.Windows.Forms.TextBox
        Me.ListView_Klimazone = New System.Windows.Forms.ListView
        Me.Label_Klimazone = New System.Windows.Forms.Label
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Group_Primaerenergiefaktoren = New Infragistics.Win.Misc.UltraGroupBox
        Me.ListView_PE_Faktor = New System.Windows.Forms.ListView
        Me.TabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Button_OK = New System.Windows.Forms.Button
        Me.Button_Abbrechen = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.UltraPanel1 = New Infragistics.Win.Misc.UltraPanel
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Group_Randbedingungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Randbedingungen.SuspendLayout()
        CType(Me.Text_Anzahl_Wohneinheit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Nettoflaeche_je_Wohneinheit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Nutzflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Geschosse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Hoehe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Breite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Laenge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Waermebrueckenfaktor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Nettoflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Lueftungsvolumen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Bruttovolumen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Bruttoflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.Frame_Anlagentechnik, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Anlagentechnik.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Frame_Fensterlueftung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Fensterlueftung.SuspendLayout()
        CType(Me.Text_Einstufung_der_Dichtheit_Wert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.Frame_Unterer_Gebaeudeabschluss, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Unterer_Gebaeudeabschluss.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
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
        Me.UltraPanel1.ClientArea.SuspendLayout()
        Me.UltraPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Randbedingungen)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(1126, 586)
        '
        'Group_Randbedingungen
        '
        Me.Group_Randbedingungen.Controls.Add(Me.Check_KNN_Klasse)
        Me.Group_Randbedingungen.Controls.Add(Me.Check_KFN_Klasse)
        Me.Group_Randbedingungen.Controls.Add(Me.Check_WPB_Klasse)
        Me.Group_Randbedingungen.Controls.Add(Me.Check_EE_Klasse)
        Me.Group_Randbedingungen.Controls.Add(Me.Check_NH_Klasse)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Rechtsgrund)
        Me.Group_Randbedingungen.Controls.Add(Me.Combo_Rechtsgrund)
        Me.Group_Randbedingungen.Controls.Add(Me.Text_Anzahl_Wohneinheit)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Anzahl_Wohneinheiten)
        Me.Group_Randbedingungen.Controls.Add(Me.Text_Nettoflaeche_je_Wohneinheit)
        Me.Group_Randbedingungen.Controls.Add(Me.Label5)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Nettoflaeche_je_Wohneinheit)
        Me.Group_Randbedingungen.Controls.Add(Me.Check_Plus_Klasse)
        Me.Group_Randbedingungen.Controls.Add(Me.Auswahl_Gebaeudeautomation)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Gebaeudeautomation)
        Me.Group_Randbedingungen.Controls.Add(Me.Combo_Anlass_Typ)
        Me.Group_Randbedingungen.Controls.Add(Me.Text_Nutzflaeche)
        Me.Group_Randbedingungen.Controls.Add(Me.Label3)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Nutzflaeche)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Energieeinsparverordnung)
        Me.Group_Randbedingungen.Controls.Add(Me.Auswahl_Energieeinsparverordnung)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Anteil_mitbenutzte_Flaeche_aktiv)
        Me.Group_Randbedingungen.Controls.Add(Me.Check_Anteil_mitbenutzte_Flaeche_aktiv)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Foerderbedingungen)
        Me.Group_Randbedingungen.Controls.Add(Me.Auswahl_Foerderbedingungen)
        Me.Group_Randbedingungen.Controls.Add(Me.Check_Flaechen_Volumen_nach_EnEV)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Gebaeudetyp)
        Me.Group_Randbedingungen.Controls.Add(Me.Auswahl_Nachtabschaltung_Nutzungstage)
        Me.Group_Randbedingungen.Controls.Add(Me.Combo_Gebaeudetyp)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Nachtabschaltung)
        Me.Group_Randbedingungen.Controls.Add(Me.Text_Geschosse)
        Me.Group_Randbedingungen.Controls.Add(Me.Text_Hoehe)
        Me.Group_Randbedingungen.Controls.Add(Me.Text_Breite)
        Me.Group_Randbedingungen.Controls.Add(Me.Text_Laenge)
        Me.Group_Randbedingungen.Controls.Add(Me.Label11)
        Me.Group_Randbedingungen.Controls.Add(Me.Text_Bauart_Wert)
        Me.Group_Randbedingungen.Controls.Add(Me.Auswahl_Bauart)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Bauart)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Charakteristische_Angaben_Geschosse)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Charakteristische_Angaben_Hoehe)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Charakteristische_Angaben_Breite)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Charakteristische_Angaben_Laenge)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Charakteristische_Angaben)
        Me.Group_Randbedingungen.Controls.Add(Me.Auswahl_Nutzungsprofil_Normal)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Nutzungsprofil_Normal)
        Me.Group_Randbedingungen.Controls.Add(Me.Text_Waermebrueckenfaktor)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Anlass)
        Me.Group_Randbedingungen.Controls.Add(Me.Combo_Anlass)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Waermebrueckenfaktor)
        Me.Group_Randbedingungen.Controls.Add(Me.Combo_Waermebrueckenfaktor)
        Me.Group_Randbedingungen.Controls.Add(Me.Text_Nettoflaeche)
        Me.Group_Randbedingungen.Controls.Add(Me.Label2)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Nettogrundflaeche)
        Me.Group_Randbedingungen.Controls.Add(Me.Text_Lueftungsvolumen)
        Me.Group_Randbedingungen.Controls.Add(Me.Text_Bruttovolumen)
        Me.Group_Randbedingungen.Controls.Add(Me.Text_Bruttoflaeche)
        Me.Group_Randbedingungen.Controls.Add(Me.Check_Flaeche_Volumen)
        Me.Group_Randbedingungen.Controls.Add(Me.Label1)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Lueftungsvolumen)
        Me.Group_Randbedingungen.Controls.Add(Me.Label4)
        Me.Group_Randbedingungen.Controls.Add(Me.Label8)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Flaeche)
        Me.Group_Randbedingungen.Controls.Add(Me.Label_Volumen)
        Me.Group_Randbedingungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Randbedingungen.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Randbedingungen.Location = New System.Drawing.Point(0, 0)
        Me.Group_Randbedingungen.Name = "Group_Randbedingungen"
        Me.Group_Randbedingungen.Size = New System.Drawing.Size(1126, 586)
        Me.Group_Randbedingungen.TabIndex = 0
        Me.Group_Randbedingungen.Text = "Randbedingungen"
        Me.Group_Randbedingungen.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Check_KNN_Klasse
        '
        Me.Check_KNN_Klasse.AutoSize = True
        Me.Check_KNN_Klasse.BackColor = System.Drawing.Color.Transparent
        Me.Check_KNN_Klasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Check_KNN_Klasse.Location = New System.Drawing.Point(353, 269)
        Me.Check_KNN_Klasse.Name = "Check_KNN_Klasse"
        Me.Check_KNN_Klasse.Size = New System.Drawing.Size(111, 17)
        Me.Check_KNN_Klasse.TabIndex = 10
        Me.Check_KNN_Klasse.Text = "KNN-Klasse erfüllt"
        Me.Check_KNN_Klasse.UseVisualStyleBackColor = False
        '
        'Check_KFN_Klasse
        '
        Me.Check_KFN_Klasse.AutoSize = True
        Me.Check_KFN_Klasse.BackColor = System.Drawing.Color.Transparent
        Me.Check_KFN_Klasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Check_KFN_Klasse.Location = New System.Drawing.Point(240, 269)
        Me.Check_KFN_Klasse.Name = "Check_KFN_Klasse"
        Me.Check_KFN_Klasse.Size = New System.Drawing.Size(109, 17)
        Me.Check_KFN_Klasse.TabIndex = 9
        Me.Check_KFN_Klasse.Text = "KFN-Klasse erfüllt"
        Me.Check_KFN_Klasse.UseVisualStyleBackColor = False
        '
        'Check_WPB_Klasse
        '
        Me.Check_WPB_Klasse.AutoSize = True
        Me.Check_WPB_Klasse.BackColor = System.Drawing.Color.Transparent
        Me.Check_WPB_Klasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Check_WPB_Klasse.Location = New System.Drawing.Point(686, 269)
        Me.Check_WPB_Klasse.Name = "Check_WPB_Klasse"
        Me.Check_WPB_Klasse.Size = New System.Drawing.Size(113, 17)
        Me.Check_WPB_Klasse.TabIndex = 13
        Me.Check_WPB_Klasse.Text = "WPB-Klasse erfüllt"
        Me.Check_WPB_Klasse.UseVisualStyleBackColor = False
        '
        'Check_EE_Klasse
        '
        Me.Check_EE_Klasse.AutoSize = True
        Me.Check_EE_Klasse.BackColor = System.Drawing.Color.Transparent
        Me.Check_EE_Klasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Check_EE_Klasse.Location = New System.Drawing.Point(468, 269)
        Me.Check_EE_Klasse.Name = "Check_EE_Klasse"
        Me.Check_EE_Klasse.Size = New System.Drawing.Size(102, 17)
        Me.Check_EE_Klasse.TabIndex = 11
        Me.Check_EE_Klasse.Text = "EE-Klasse erfüllt"
        Me.Check_EE_Klasse.UseVisualStyleBackColor = False
        '
        'Check_NH_Klasse
        '
        Me.Check_NH_Klasse.AutoSize = True
        Me.Check_NH_Klasse.BackColor = System.Drawing.Color.Transparent
        Me.Check_NH_Klasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Check_NH_Klasse.Location = New System.Drawing.Point(576, 269)
        Me.Check_NH_Klasse.Name = "Check_NH_Klasse"
        Me.Check_NH_Klasse.Size = New System.Drawing.Size(104, 17)
        Me.Check_NH_Klasse.TabIndex = 12
        Me.Check_NH_Klasse.Text = "NH-Klasse erfüllt"
        Me.Check_NH_Klasse.UseVisualStyleBackColor = False
        '
        'Label_Rechtsgrund
        '
        Me.Label_Rechtsgrund.BackColor = System.Drawing.Color.Transparent
        Me.Label_Rechtsgrund.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Rechtsgrund.Location = New System.Drawing.Point(23, 328)
        Me.Label_Rechtsgrund.Name = "Label_Rechtsgrund"
        Me.Label_Rechtsgrund.Size = New System.Drawing.Size(126, 16)
        Me.Label_Rechtsgrund.TabIndex = 206
        Me.Label_Rechtsgrund.Text = "Rechtsgrund"
        Me.Label_Rechtsgrund.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Rechtsgrund
        '
        Me.Combo_Rechtsgrund.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Rechtsgrund.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Rechtsgrund.FormattingEnabled = True
        Me.Combo_Rechtsgrund.Location = New System.Drawing.Point(240, 326)
        Me.Combo_Rechtsgrund.Name = "Combo_Rechtsgrund"
        Me.Combo_Rechtsgrund.Size = New System.Drawing.Size(866, 21)
        Me.Combo_Rechtsgrund.TabIndex = 16
        '
        'Text_Anzahl_Wohneinheit
        '
        Me.Text_Anzahl_Wohneinheit.Location = New System.Drawing.Point(240, 166)
        Me.Text_Anzahl_Wohneinheit.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Anzahl_Wohneinheit.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Anzahl_Wohneinheit.Name = "Text_Anzahl_Wohneinheit"
        Me.Text_Anzahl_Wohneinheit.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Wohneinheit.TabIndex = 5
        Me.Text_Anzahl_Wohneinheit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Anzahl_Wohneinheit.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_Anzahl_Wohneinheiten
        '
        Me.Label_Anzahl_Wohneinheiten.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Wohneinheiten.Location = New System.Drawing.Point(24, 166)
        Me.Label_Anzahl_Wohneinheiten.Name = "Label_Anzahl_Wohneinheiten"
        Me.Label_Anzahl_Wohneinheiten.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anzahl_Wohneinheiten.TabIndex = 204
        Me.Label_Anzahl_Wohneinheiten.Text = "Anzahl Wohneinheiten"
        Me.Label_Anzahl_Wohneinheiten.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Nettoflaeche_je_Wohneinheit
        '
        Me.Text_Nettoflaeche_je_Wohneinheit.DecimalPlaces = 3
        Me.Text_Nettoflaeche_je_Wohneinheit.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_Nettoflaeche_je_Wohneinheit.Location = New System.Drawing.Point(240, 192)
        Me.Text_Nettoflaeche_je_Wohneinheit.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Nettoflaeche_je_Wohneinheit.Name = "Text_Nettoflaeche_je_Wohneinheit"
        Me.Text_Nettoflaeche_je_Wohneinheit.Size = New System.Drawing.Size(88, 20)
        Me.Text_Nettoflaeche_je_Wohneinheit.TabIndex = 6
        Me.Text_Nettoflaeche_je_Wohneinheit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(181, 194)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 200
        Me.Label5.Text = "[m²]"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Nettoflaeche_je_Wohneinheit
        '
        Me.Label_Nettoflaeche_je_Wohneinheit.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nettoflaeche_je_Wohneinheit.Location = New System.Drawing.Point(24, 192)
        Me.Label_Nettoflaeche_je_Wohneinheit.Name = "Label_Nettoflaeche_je_Wohneinheit"
        Me.Label_Nettoflaeche_je_Wohneinheit.Size = New System.Drawing.Size(216, 16)
        Me.Label_Nettoflaeche_je_Wohneinheit.TabIndex = 201
        Me.Label_Nettoflaeche_je_Wohneinheit.Text = "Nettogrundfläche je WE"
        Me.Label_Nettoflaeche_je_Wohneinheit.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Plus_Klasse
        '
        Me.Check_Plus_Klasse.AutoSize = True
        Me.Check_Plus_Klasse.BackColor = System.Drawing.Color.Transparent
        Me.Check_Plus_Klasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Check_Plus_Klasse.Location = New System.Drawing.Point(805, 269)
        Me.Check_Plus_Klasse.Name = "Check_Plus_Klasse"
        Me.Check_Plus_Klasse.Size = New System.Drawing.Size(108, 17)
        Me.Check_Plus_Klasse.TabIndex = 14
        Me.Check_Plus_Klasse.Text = "Plus-Klasse erfüllt"
        Me.Check_Plus_Klasse.UseVisualStyleBackColor = False
        '
        'Auswahl_Gebaeudeautomation
        '
        Me.Auswahl_Gebaeudeautomation.DropDownHeight = 250
        Me.Auswahl_Gebaeudeautomation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Gebaeudeautomation.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Gebaeudeautomation.IntegralHeight = False
        Me.Auswahl_Gebaeudeautomation.Location = New System.Drawing.Point(240, 512)
        Me.Auswahl_Gebaeudeautomation.Name = "Auswahl_Gebaeudeautomation"
        Me.Auswahl_Gebaeudeautomation.Size = New System.Drawing.Size(88, 21)
        Me.Auswahl_Gebaeudeautomation.TabIndex = 27
        '
        'Label_Gebaeudeautomation
        '
        Me.Label_Gebaeudeautomation.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gebaeudeautomation.Location = New System.Drawing.Point(24, 513)
        Me.Label_Gebaeudeautomation.Name = "Label_Gebaeudeautomation"
        Me.Label_Gebaeudeautomation.Size = New System.Drawing.Size(216, 16)
        Me.Label_Gebaeudeautomation.TabIndex = 197
        Me.Label_Gebaeudeautomation.Text = "Gebäudeautomation"
        Me.Label_Gebaeudeautomation.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Combo_Anlass_Typ
        '
        Me.Combo_Anlass_Typ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Anlass_Typ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Anlass_Typ.FormattingEnabled = True
        Me.Combo_Anlass_Typ.Location = New System.Drawing.Point(525, 353)
        Me.Combo_Anlass_Typ.Name = "Combo_Anlass_Typ"
        Me.Combo_Anlass_Typ.Size = New System.Drawing.Size(581, 21)
        Me.Combo_Anlass_Typ.TabIndex = 18
        '
        'Text_Nutzflaeche
        '
        Me.Text_Nutzflaeche.DecimalPlaces = 2
        Me.Text_Nutzflaeche.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_Nutzflaeche.Location = New System.Drawing.Point(240, 114)
        Me.Text_Nutzflaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Nutzflaeche.Name = "Text_Nutzflaeche"
        Me.Text_Nutzflaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Nutzflaeche.TabIndex = 3
        Me.Text_Nutzflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(181, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 13)
        Me.Label3.TabIndex = 194
        Me.Label3.Text = "[m²]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Nutzflaeche
        '
        Me.Label_Nutzflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzflaeche.Location = New System.Drawing.Point(24, 114)
        Me.Label_Nutzflaeche.Name = "Label_Nutzflaeche"
        Me.Label_Nutzflaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Nutzflaeche.TabIndex = 195
        Me.Label_Nutzflaeche.Text = "Nutzfläche"
        Me.Label_Nutzflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Energieeinsparverordnung
        '
        Me.Label_Energieeinsparverordnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Energieeinsparverordnung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Energieeinsparverordnung.Location = New System.Drawing.Point(23, 220)
        Me.Label_Energieeinsparverordnung.Name = "Label_Energieeinsparverordnung"
        Me.Label_Energieeinsparverordnung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Energieeinsparverordnung.TabIndex = 192
        Me.Label_Energieeinsparverordnung.Text = "Energieeinsparverordnung"
        Me.Label_Energieeinsparverordnung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Energieeinsparverordnung
        '
        Me.Auswahl_Energieeinsparverordnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Energieeinsparverordnung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Energieeinsparverordnung.FormattingEnabled = True
        Me.Auswahl_Energieeinsparverordnung.Location = New System.Drawing.Point(240, 218)
        Me.Auswahl_Energieeinsparverordnung.Name = "Auswahl_Energieeinsparverordnung"
        Me.Auswahl_Energieeinsparverordnung.Size = New System.Drawing.Size(866, 21)
        Me.Auswahl_Energieeinsparverordnung.TabIndex = 7
        '
        'Label_Anteil_mitbenutzte_Flaeche_aktiv
        '
        Me.Label_Anteil_mitbenutzte_Flaeche_aktiv.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anteil_mitbenutzte_Flaeche_aktiv.Location = New System.Drawing.Point(24, 461)
        Me.Label_Anteil_mitbenutzte_Flaeche_aktiv.Name = "Label_Anteil_mitbenutzte_Flaeche_aktiv"
        Me.Label_Anteil_mitbenutzte_Flaeche_aktiv.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anteil_mitbenutzte_Flaeche_aktiv.TabIndex = 190
        Me.Label_Anteil_mitbenutzte_Flaeche_aktiv.Text = "Anteilig mitbeheizte Fläche berücksichtigen"
        Me.Label_Anteil_mitbenutzte_Flaeche_aktiv.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Anteil_mitbenutzte_Flaeche_aktiv
        '
        Me.Check_Anteil_mitbenutzte_Flaeche_aktiv.AutoSize = True
        Me.Check_Anteil_mitbenutzte_Flaeche_aktiv.BackColor = System.Drawing.Color.Transparent
        Me.Check_Anteil_mitbenutzte_Flaeche_aktiv.Location = New System.Drawing.Point(240, 465)
        Me.Check_Anteil_mitbenutzte_Flaeche_aktiv.Name = "Check_Anteil_mitbenutzte_Flaeche_aktiv"
        Me.Check_Anteil_mitbenutzte_Flaeche_aktiv.Size = New System.Drawing.Size(15, 14)
        Me.Check_Anteil_mitbenutzte_Flaeche_aktiv.TabIndex = 23
        Me.Check_Anteil_mitbenutzte_Flaeche_aktiv.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Check_Anteil_mitbenutzte_Flaeche_aktiv.UseVisualStyleBackColor = False
        '
        'Label_Foerderbedingungen
        '
        Me.Label_Foerderbedingungen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Foerderbedingungen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Foerderbedingungen.Location = New System.Drawing.Point(23, 247)
        Me.Label_Foerderbedingungen.Name = "Label_Foerderbedingungen"
        Me.Label_Foerderbedingungen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Foerderbedingungen.TabIndex = 187
        Me.Label_Foerderbedingungen.Text = "Förderbedingungen"
        Me.Label_Foerderbedingungen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Foerderbedingungen
        '
        Me.Auswahl_Foerderbedingungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Foerderbedingungen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Foerderbedingungen.FormattingEnabled = True
        Me.Auswahl_Foerderbedingungen.Location = New System.Drawing.Point(240, 245)
        Me.Auswahl_Foerderbedingungen.Name = "Auswahl_Foerderbedingungen"
        Me.Auswahl_Foerderbedingungen.Size = New System.Drawing.Size(866, 21)
        Me.Auswahl_Foerderbedingungen.TabIndex = 8
        '
        'Check_Flaechen_Volumen_nach_EnEV
        '
        Me.Check_Flaechen_Volumen_nach_EnEV.BackColor = System.Drawing.Color.Transparent
        Me.Check_Flaechen_Volumen_nach_EnEV.Location = New System.Drawing.Point(337, 36)
        Me.Check_Flaechen_Volumen_nach_EnEV.Name = "Check_Flaechen_Volumen_nach_EnEV"
        Me.Check_Flaechen_Volumen_nach_EnEV.Size = New System.Drawing.Size(179, 20)
        Me.Check_Flaechen_Volumen_nach_EnEV.TabIndex = 4
        Me.Check_Flaechen_Volumen_nach_EnEV.Text = "Flächen/Volumen gemäß GEG"
        Me.Check_Flaechen_Volumen_nach_EnEV.UseVisualStyleBackColor = False
        '
        'Label_Gebaeudetyp
        '
        Me.Label_Gebaeudetyp.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gebaeudetyp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Gebaeudetyp.Location = New System.Drawing.Point(23, 301)
        Me.Label_Gebaeudetyp.Name = "Label_Gebaeudetyp"
        Me.Label_Gebaeudetyp.Size = New System.Drawing.Size(126, 16)
        Me.Label_Gebaeudetyp.TabIndex = 125
        Me.Label_Gebaeudetyp.Text = "Gebäudetyp"
        Me.Label_Gebaeudetyp.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Nachtabschaltung_Nutzungstage
        '
        Me.Auswahl_Nachtabschaltung_Nutzungstage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Nachtabschaltung_Nutzungstage.DropDownHeight = 250
        Me.Auswahl_Nachtabschaltung_Nutzungstage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Nachtabschaltung_Nutzungstage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Nachtabschaltung_Nutzungstage.IntegralHeight = False
        Me.Auswahl_Nachtabschaltung_Nutzungstage.Location = New System.Drawing.Point(240, 433)
        Me.Auswahl_Nachtabschaltung_Nutzungstage.Name = "Auswahl_Nachtabschaltung_Nutzungstage"
        Me.Auswahl_Nachtabschaltung_Nutzungstage.Size = New System.Drawing.Size(866, 21)
        Me.Auswahl_Nachtabschaltung_Nutzungstage.TabIndex = 22
        '
        'Combo_Gebaeudetyp
        '
        Me.Combo_Gebaeudetyp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_Gebaeudetyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Gebaeudetyp.FormattingEnabled = True
        Me.Combo_Gebaeudetyp.Location = New System.Drawing.Point(240, 299)
        Me.Combo_Gebaeudetyp.Name = "Combo_Gebaeudetyp"
        Me.Combo_Gebaeudetyp.Size = New System.Drawing.Size(866, 21)
        Me.Combo_Gebaeudetyp.TabIndex = 15
        '
        'Label_Nachtabschaltung
        '
        Me.Label_Nachtabschaltung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nachtabschaltung.Location = New System.Drawing.Point(24, 436)
        Me.Label_Nachtabschaltung.Name = "Label_Nachtabschaltung"
        Me.Label_Nachtabschaltung.Size = New System.Drawing.Size(210, 18)
        Me.Label_Nachtabschaltung.TabIndex = 165
        Me.Label_Nachtabschaltung.Text = "Nachtabschaltung"
        '
        'Text_Geschosse
        '
        Me.Text_Geschosse.Location = New System.Drawing.Point(522, 552)
        Me.Text_Geschosse.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Geschosse.Name = "Text_Geschosse"
        Me.Text_Geschosse.Size = New System.Drawing.Size(88, 20)
        Me.Text_Geschosse.TabIndex = 31
        Me.Text_Geschosse.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Hoehe
        '
        Me.Text_Hoehe.DecimalPlaces = 3
        Me.Text_Hoehe.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Hoehe.Location = New System.Drawing.Point(428, 552)
        Me.Text_Hoehe.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.Text_Hoehe.Name = "Text_Hoehe"
        Me.Text_Hoehe.Size = New System.Drawing.Size(88, 20)
        Me.Text_Hoehe.TabIndex = 30
        Me.Text_Hoehe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Breite
        '
        Me.Text_Breite.DecimalPlaces = 3
        Me.Text_Breite.Location = New System.Drawing.Point(334, 552)
        Me.Text_Breite.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.Text_Breite.Name = "Text_Breite"
        Me.Text_Breite.Size = New System.Drawing.Size(88, 20)
        Me.Text_Breite.TabIndex = 29
        Me.Text_Breite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Laenge
        '
        Me.Text_Laenge.DecimalPlaces = 3
        Me.Text_Laenge.Location = New System.Drawing.Point(240, 552)
        Me.Text_Laenge.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.Text_Laenge.Name = "Text_Laenge"
        Me.Text_Laenge.Size = New System.Drawing.Size(88, 20)
        Me.Text_Laenge.TabIndex = 28
        Me.Text_Laenge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(522, 488)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 13)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "[Wh/m²K]"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Bauart_Wert
        '
        Me.Text_Bauart_Wert.Location = New System.Drawing.Point(428, 485)
        Me.Text_Bauart_Wert.Name = "Text_Bauart_Wert"
        Me.Text_Bauart_Wert.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bauart_Wert.TabIndex = 25
        Me.Text_Bauart_Wert.Text = "0"
        Me.Text_Bauart_Wert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Auswahl_Bauart
        '
        Me.Auswahl_Bauart.DropDownHeight = 250
        Me.Auswahl_Bauart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Bauart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Bauart.IntegralHeight = False
        Me.Auswahl_Bauart.Location = New System.Drawing.Point(240, 485)
        Me.Auswahl_Bauart.Name = "Auswahl_Bauart"
        Me.Auswahl_Bauart.Size = New System.Drawing.Size(182, 21)
        Me.Auswahl_Bauart.TabIndex = 24
        '
        'Label_Bauart
        '
        Me.Label_Bauart.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauart.Location = New System.Drawing.Point(24, 486)
        Me.Label_Bauart.Name = "Label_Bauart"
        Me.Label_Bauart.Size = New System.Drawing.Size(216, 16)
        Me.Label_Bauart.TabIndex = 158
        Me.Label_Bauart.Text = "Bauart"
        Me.Label_Bauart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Charakteristische_Angaben_Geschosse
        '
        Me.Label_Charakteristische_Angaben_Geschosse.BackColor = System.Drawing.Color.Transparent
        Me.Label_Charakteristische_Angaben_Geschosse.Location = New System.Drawing.Point(522, 538)
        Me.Label_Charakteristische_Angaben_Geschosse.Name = "Label_Charakteristische_Angaben_Geschosse"
        Me.Label_Charakteristische_Angaben_Geschosse.Size = New System.Drawing.Size(88, 13)
        Me.Label_Charakteristische_Angaben_Geschosse.TabIndex = 157
        Me.Label_Charakteristische_Angaben_Geschosse.Text = "Geschosse [Stk]"
        Me.Label_Charakteristische_Angaben_Geschosse.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_Charakteristische_Angaben_Hoehe
        '
        Me.Label_Charakteristische_Angaben_Hoehe.BackColor = System.Drawing.Color.Transparent
        Me.Label_Charakteristische_Angaben_Hoehe.Location = New System.Drawing.Point(428, 538)
        Me.Label_Charakteristische_Angaben_Hoehe.Name = "Label_Charakteristische_Angaben_Hoehe"
        Me.Label_Charakteristische_Angaben_Hoehe.Size = New System.Drawing.Size(88, 13)
        Me.Label_Charakteristische_Angaben_Hoehe.TabIndex = 156
        Me.Label_Charakteristische_Angaben_Hoehe.Text = "Höhe [m]"
        Me.Label_Charakteristische_Angaben_Hoehe.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_Charakteristische_Angaben_Breite
        '
        Me.Label_Charakteristische_Angaben_Breite.BackColor = System.Drawing.Color.Transparent
        Me.Label_Charakteristische_Angaben_Breite.Location = New System.Drawing.Point(334, 538)
        Me.Label_Charakteristische_Angaben_Breite.Name = "Label_Charakteristische_Angaben_Breite"
        Me.Label_Charakteristische_Angaben_Breite.Size = New System.Drawing.Size(88, 13)
        Me.Label_Charakteristische_Angaben_Breite.TabIndex = 155
        Me.Label_Charakteristische_Angaben_Breite.Text = "Breite [m]"
        Me.Label_Charakteristische_Angaben_Breite.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_Charakteristische_Angaben_Laenge
        '
        Me.Label_Charakteristische_Angaben_Laenge.BackColor = System.Drawing.Color.Transparent
        Me.Label_Charakteristische_Angaben_Laenge.Location = New System.Drawing.Point(240, 538)
        Me.Label_Charakteristische_Angaben_Laenge.Name = "Label_Charakteristische_Angaben_Laenge"
        Me.Label_Charakteristische_Angaben_Laenge.Size = New System.Drawing.Size(88, 13)
        Me.Label_Charakteristische_Angaben_Laenge.TabIndex = 154
        Me.Label_Charakteristische_Angaben_Laenge.Text = "Länge [m]"
        Me.Label_Charakteristische_Angaben_Laenge.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_Charakteristische_Angaben
        '
        Me.Label_Charakteristische_Angaben.BackColor = System.Drawing.Color.Transparent
        Me.Label_Charakteristische_Angaben.Location = New System.Drawing.Point(24, 553)
        Me.Label_Charakteristische_Angaben.Name = "Label_Charakteristische_Angaben"
        Me.Label_Charakteristische_Angaben.Size = New System.Drawing.Size(216, 16)
        Me.Label_Charakteristische_Angaben.TabIndex = 153
        Me.Label_Charakteristische_Angaben.Text = "Charakteristische Angaben"
        Me.Label_Charakteristische_Angaben.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Nutzungsprofil_Normal
        '
        Me.Auswahl_Nutzungsprofil_Normal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Nutzungsprofil_Normal.DropDownHeight = 250
        Me.Auswahl_Nutzungsprofil_Normal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Nutzungsprofil_Normal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Nutzungsprofil_Normal.IntegralHeight = False
        Me.Auswahl_Nutzungsprofil_Normal.Location = New System.Drawing.Point(240, 407)
        Me.Auswahl_Nutzungsprofil_Normal.Name = "Auswahl_Nutzungsprofil_Normal"
        Me.Auswahl_Nutzungsprofil_Normal.Size = New System.Drawing.Size(866, 21)
        Me.Auswahl_Nutzungsprofil_Normal.TabIndex = 21
        '
        'Label_Nutzungsprofil_Normal
        '
        Me.Label_Nutzungsprofil_Normal.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzungsprofil_Normal.Location = New System.Drawing.Point(24, 408)
        Me.Label_Nutzungsprofil_Normal.Name = "Label_Nutzungsprofil_Normal"
        Me.Label_Nutzungsprofil_Normal.Size = New System.Drawing.Size(216, 16)
        Me.Label_Nutzungsprofil_Normal.TabIndex = 150
        Me.Label_Nutzungsprofil_Normal.Text = "Nutzungsprofil"
        Me.Label_Nutzungsprofil_Normal.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Waermebrueckenfaktor
        '
        Me.Text_Waermebrueckenfaktor.DecimalPlaces = 3
        Me.Text_Waermebrueckenfaktor.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Waermebrueckenfaktor.Location = New System.Drawing.Point(428, 381)
        Me.Text_Waermebrueckenfaktor.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Text_Waermebrueckenfaktor.Name = "Text_Waermebrueckenfaktor"
        Me.Text_Waermebrueckenfaktor.Size = New System.Drawing.Size(88, 20)
        Me.Text_Waermebrueckenfaktor.TabIndex = 20
        Me.Text_Waermebrueckenfaktor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Anlass
        '
        Me.Label_Anlass.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anlass.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Anlass.Location = New System.Drawing.Point(23, 354)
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
        Me.Combo_Anlass.Location = New System.Drawing.Point(240, 353)
        Me.Combo_Anlass.Name = "Combo_Anlass"
        Me.Combo_Anlass.Size = New System.Drawing.Size(276, 21)
        Me.Combo_Anlass.TabIndex = 17
        '
        'Label_Waermebrueckenfaktor
        '
        Me.Label_Waermebrueckenfaktor.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermebrueckenfaktor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Waermebrueckenfaktor.Location = New System.Drawing.Point(23, 381)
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
        Me.Combo_Waermebrueckenfaktor.Location = New System.Drawing.Point(240, 380)
        Me.Combo_Waermebrueckenfaktor.Name = "Combo_Waermebrueckenfaktor"
        Me.Combo_Waermebrueckenfaktor.Size = New System.Drawing.Size(182, 21)
        Me.Combo_Waermebrueckenfaktor.TabIndex = 19
        '
        'Text_Nettoflaeche
        '
        Me.Text_Nettoflaeche.DecimalPlaces = 2
        Me.Text_Nettoflaeche.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_Nettoflaeche.Location = New System.Drawing.Point(240, 88)
        Me.Text_Nettoflaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Nettoflaeche.Name = "Text_Nettoflaeche"
        Me.Text_Nettoflaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Nettoflaeche.TabIndex = 2
        Me.Text_Nettoflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(181, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 162
        Me.Label2.Text = "[m²]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Nettogrundflaeche
        '
        Me.Label_Nettogrundflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nettogrundflaeche.Location = New System.Drawing.Point(24, 88)
        Me.Label_Nettogrundflaeche.Name = "Label_Nettogrundflaeche"
        Me.Label_Nettogrundflaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Nettogrundflaeche.TabIndex = 163
        Me.Label_Nettogrundflaeche.Text = "Nettogrundfläche"
        Me.Label_Nettogrundflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Lueftungsvolumen
        '
        Me.Text_Lueftungsvolumen.DecimalPlaces = 2
        Me.Text_Lueftungsvolumen.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Lueftungsvolumen.Location = New System.Drawing.Point(240, 62)
        Me.Text_Lueftungsvolumen.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Lueftungsvolumen.Name = "Text_Lueftungsvolumen"
        Me.Text_Lueftungsvolumen.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftungsvolumen.TabIndex = 1
        Me.Text_Lueftungsvolumen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Bruttovolumen
        '
        Me.Text_Bruttovolumen.DecimalPlaces = 2
        Me.Text_Bruttovolumen.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Bruttovolumen.Location = New System.Drawing.Point(240, 36)
        Me.Text_Bruttovolumen.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Bruttovolumen.Name = "Text_Bruttovolumen"
        Me.Text_Bruttovolumen.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bruttovolumen.TabIndex = 0
        Me.Text_Bruttovolumen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Bruttoflaeche
        '
        Me.Text_Bruttoflaeche.DecimalPlaces = 2
        Me.Text_Bruttoflaeche.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_Bruttoflaeche.Location = New System.Drawing.Point(240, 140)
        Me.Text_Bruttoflaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Bruttoflaeche.Name = "Text_Bruttoflaeche"
        Me.Text_Bruttoflaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bruttoflaeche.TabIndex = 4
        Me.Text_Bruttoflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Check_Flaeche_Volumen
        '
        Me.Check_Flaeche_Volumen.BackColor = System.Drawing.Color.Transparent
        Me.Check_Flaeche_Volumen.Location = New System.Drawing.Point(337, 62)
        Me.Check_Flaeche_Volumen.Name = "Check_Flaeche_Volumen"
        Me.Check_Flaeche_Volumen.Size = New System.Drawing.Size(179, 46)
        Me.Check_Flaeche_Volumen.TabIndex = 5
        Me.Check_Flaeche_Volumen.Text = "Fläche und Volumen durch Raumdaten ermitteln."
        Me.Check_Flaeche_Volumen.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(181, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 151
        Me.Label1.Text = "[m³]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftungsvolumen
        '
        Me.Label_Lueftungsvolumen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftungsvolumen.Location = New System.Drawing.Point(24, 62)
        Me.Label_Lueftungsvolumen.Name = "Label_Lueftungsvolumen"
        Me.Label_Lueftungsvolumen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftungsvolumen.TabIndex = 152
        Me.Label_Lueftungsvolumen.Text = "Lüftungsvolumen"
        Me.Label_Lueftungsvolumen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(181, 142)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 146
        Me.Label4.Text = "[m²]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(181, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 13)
        Me.Label8.TabIndex = 147
        Me.Label8.Text = "[m³]"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Flaeche
        '
        Me.Label_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaeche.Location = New System.Drawing.Point(24, 140)
        Me.Label_Flaeche.Name = "Label_Flaeche"
        Me.Label_Flaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Flaeche.TabIndex = 148
        Me.Label_Flaeche.Text = "Bruttofläche"
        Me.Label_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Volumen
        '
        Me.Label_Volumen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Volumen.Location = New System.Drawing.Point(24, 36)
        Me.Label_Volumen.Name = "Label_Volumen"
        Me.Label_Volumen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Volumen.TabIndex = 149
        Me.Label_Volumen.Text = "Bruttovolumen"
        Me.Label_Volumen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Frame_Anlagentechnik)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(1126, 586)
        '
        'Frame_Anlagentechnik
        '
        Me.Frame_Anlagentechnik.Controls.Add(Me.Label_Teil7)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Auswahl_Teil7)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Auswahl_Teil5_Detailwerte)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Label_Teil8)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Auswahl_Teil8)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Auswahl_Teil5)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Label_Teil5)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Label_Teil6)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Auswahl_Teil6)
        Me.Frame_Anlagentechnik.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Anlagentechnik.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Anlagentechnik.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Anlagentechnik.Name = "Frame_Anlagentechnik"
        Me.Frame_Anlagentechnik.Size = New System.Drawing.Size(1126, 586)
        Me.Frame_Anlagentechnik.TabIndex = 1
        Me.Frame_Anlagentechnik.Text = "Versorgungsbereiche"
        Me.Frame_Anlagentechnik.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label_Teil7
        '
        Me.Label_Teil7.BackColor = System.Drawing.Color.Transparent
        Me.Label_Teil7.Location = New System.Drawing.Point(23, 123)
        Me.Label_Teil7.Name = "Label_Teil7"
        Me.Label_Teil7.Size = New System.Drawing.Size(113, 17)
        Me.Label_Teil7.TabIndex = 77
        Me.Label_Teil7.Text = "Klima"
        Me.Label_Teil7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Teil7
        '
        Me.Auswahl_Teil7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Teil7.DropDownHeight = 150
        Me.Auswahl_Teil7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Teil7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Teil7.IntegralHeight = False
        Me.Auswahl_Teil7.Location = New System.Drawing.Point(239, 123)
        Me.Auswahl_Teil7.Name = "Auswahl_Teil7"
        Me.Auswahl_Teil7.Size = New System.Drawing.Size(743, 21)
        Me.Auswahl_Teil7.TabIndex = 4
        '
        'Auswahl_Teil5_Detailwerte
        '
        Me.Auswahl_Teil5_Detailwerte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Teil5_Detailwerte.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Teil5_Detailwerte.Location = New System.Drawing.Point(906, 68)
        Me.Auswahl_Teil5_Detailwerte.Name = "Auswahl_Teil5_Detailwerte"
        Me.Auswahl_Teil5_Detailwerte.Size = New System.Drawing.Size(77, 21)
        Me.Auswahl_Teil5_Detailwerte.TabIndex = 2
        Me.Auswahl_Teil5_Detailwerte.Text = "Detailwerte"
        Me.Auswahl_Teil5_Detailwerte.UseVisualStyleBackColor = True
        Me.Auswahl_Teil5_Detailwerte.Visible = False
        '
        'Label_Teil8
        '
        Me.Label_Teil8.BackColor = System.Drawing.Color.Transparent
        Me.Label_Teil8.Location = New System.Drawing.Point(23, 42)
        Me.Label_Teil8.Name = "Label_Teil8"
        Me.Label_Teil8.Size = New System.Drawing.Size(113, 17)
        Me.Label_Teil8.TabIndex = 68
        Me.Label_Teil8.Text = "Warmwasser"
        Me.Label_Teil8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Teil8
        '
        Me.Auswahl_Teil8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Teil8.DropDownHeight = 150
        Me.Auswahl_Teil8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Teil8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Teil8.IntegralHeight = False
        Me.Auswahl_Teil8.Location = New System.Drawing.Point(239, 42)
        Me.Auswahl_Teil8.Name = "Auswahl_Teil8"
        Me.Auswahl_Teil8.Size = New System.Drawing.Size(743, 21)
        Me.Auswahl_Teil8.TabIndex = 0
        '
        'Auswahl_Teil5
        '
        Me.Auswahl_Teil5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Teil5.DropDownHeight = 150
        Me.Auswahl_Teil5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Teil5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Teil5.IntegralHeight = False
        Me.Auswahl_Teil5.Location = New System.Drawing.Point(239, 69)
        Me.Auswahl_Teil5.Name = "Auswahl_Teil5"
        Me.Auswahl_Teil5.Size = New System.Drawing.Size(743, 21)
        Me.Auswahl_Teil5.TabIndex = 1
        '
        'Label_Teil5
        '
        Me.Label_Teil5.BackColor = System.Drawing.Color.Transparent
        Me.Label_Teil5.Location = New System.Drawing.Point(23, 69)
        Me.Label_Teil5.Name = "Label_Teil5"
        Me.Label_Teil5.Size = New System.Drawing.Size(113, 17)
        Me.Label_Teil5.TabIndex = 70
        Me.Label_Teil5.Text = "Heizung"
        Me.Label_Teil5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Teil6
        '
        Me.Label_Teil6.BackColor = System.Drawing.Color.Transparent
        Me.Label_Teil6.Location = New System.Drawing.Point(23, 96)
        Me.Label_Teil6.Name = "Label_Teil6"
        Me.Label_Teil6.Size = New System.Drawing.Size(113, 17)
        Me.Label_Teil6.TabIndex = 74
        Me.Label_Teil6.Text = "Wohnungslüftung"
        Me.Label_Teil6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Teil6
        '
        Me.Auswahl_Teil6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Teil6.DropDownHeight = 150
        Me.Auswahl_Teil6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Teil6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Teil6.IntegralHeight = False
        Me.Auswahl_Teil6.Location = New System.Drawing.Point(239, 96)
        Me.Auswahl_Teil6.Name = "Auswahl_Teil6"
        Me.Auswahl_Teil6.Size = New System.Drawing.Size(743, 21)
        Me.Auswahl_Teil6.TabIndex = 3
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Frame_Fensterlueftung)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(1126, 586)
        '
        'Frame_Fensterlueftung
        '
        Me.Frame_Fensterlueftung.Controls.Add(Me.Text_Einstufung_der_Dichtheit_Wert)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label10)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Einstufung_der_Dichtheit_Wert)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Dichtheitspruefung_erfolgt)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Check_Dichtheitspruefung_erfolgt)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Nutzungsbedingter_Mindestaußenluftwechsel)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Auswahl_Aussenluftdurchlaesse_vorhanden)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Aussenluftdurchlaesse_vorhanden)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Auswahl_Einstufung_der_Dichtheit)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Einstufung_der_Dichtheit)
        Me.Frame_Fensterlueftung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Fensterlueftung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Fensterlueftung.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Fensterlueftung.Name = "Frame_Fensterlueftung"
        Me.Frame_Fensterlueftung.Size = New System.Drawing.Size(1126, 586)
        Me.Frame_Fensterlueftung.TabIndex = 0
        Me.Frame_Fensterlueftung.Text = "Fensterlüftung"
        Me.Frame_Fensterlueftung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_Einstufung_der_Dichtheit_Wert
        '
        Me.Text_Einstufung_der_Dichtheit_Wert.DecimalPlaces = 1
        Me.Text_Einstufung_der_Dichtheit_Wert.Enabled = False
        Me.Text_Einstufung_der_Dichtheit_Wert.Location = New System.Drawing.Point(278, 141)
        Me.Text_Einstufung_der_Dichtheit_Wert.Name = "Text_Einstufung_der_Dichtheit_Wert"
        Me.Text_Einstufung_der_Dichtheit_Wert.Size = New System.Drawing.Size(88, 20)
        Me.Text_Einstufung_der_Dichtheit_Wert.TabIndex = 5
        Me.Text_Einstufung_der_Dichtheit_Wert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(203, 144)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(30, 13)
        Me.Label10.TabIndex = 125
        Me.Label10.Text = "[1/h]"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Einstufung_der_Dichtheit_Wert
        '
        Me.Label_Einstufung_der_Dichtheit_Wert.BackColor = System.Drawing.Color.Transparent
        Me.Label_Einstufung_der_Dichtheit_Wert.Location = New System.Drawing.Point(23, 142)
        Me.Label_Einstufung_der_Dichtheit_Wert.Name = "Label_Einstufung_der_Dichtheit_Wert"
        Me.Label_Einstufung_der_Dichtheit_Wert.Size = New System.Drawing.Size(216, 16)
        Me.Label_Einstufung_der_Dichtheit_Wert.TabIndex = 124
        Me.Label_Einstufung_der_Dichtheit_Wert.Text = "Gemessen bei 50 Pa Druckdifferenz"
        Me.Label_Einstufung_der_Dichtheit_Wert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Dichtheitspruefung_erfolgt
        '
        Me.Label_Dichtheitspruefung_erfolgt.BackColor = System.Drawing.Color.Transparent
        Me.Label_Dichtheitspruefung_erfolgt.Location = New System.Drawing.Point(23, 89)
        Me.Label_Dichtheitspruefung_erfolgt.Name = "Label_Dichtheitspruefung_erfolgt"
        Me.Label_Dichtheitspruefung_erfolgt.Size = New System.Drawing.Size(216, 16)
        Me.Label_Dichtheitspruefung_erfolgt.TabIndex = 122
        Me.Label_Dichtheitspruefung_erfolgt.Text = "Dichtheitsprüfung bereits erfolgt"
        Me.Label_Dichtheitspruefung_erfolgt.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Dichtheitspruefung_erfolgt
        '
        Me.Check_Dichtheitspruefung_erfolgt.AutoSize = True
        Me.Check_Dichtheitspruefung_erfolgt.BackColor = System.Drawing.Color.Transparent
        Me.Check_Dichtheitspruefung_erfolgt.Location = New System.Drawing.Point(278, 93)
        Me.Check_Dichtheitspruefung_erfolgt.Name = "Check_Dichtheitspruefung_erfolgt"
        Me.Check_Dichtheitspruefung_erfolgt.Size = New System.Drawing.Size(15, 14)
        Me.Check_Dichtheitspruefung_erfolgt.TabIndex = 3
        Me.Check_Dichtheitspruefung_erfolgt.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Check_Dichtheitspruefung_erfolgt.UseVisualStyleBackColor = False
        '
        'Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel
        '
        Me.Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel.DropDownHeight = 250
        Me.Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel.IntegralHeight = False
        Me.Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel.Location = New System.Drawing.Point(278, 61)
        Me.Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel.Name = "Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel"
        Me.Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel.Size = New System.Drawing.Size(328, 21)
        Me.Auswahl_Nutzungsbedingter_Mindestaußenluftwechsel.TabIndex = 2
        '
        'Label_Nutzungsbedingter_Mindestaußenluftwechsel
        '
        Me.Label_Nutzungsbedingter_Mindestaußenluftwechsel.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzungsbedingter_Mindestaußenluftwechsel.Location = New System.Drawing.Point(23, 62)
        Me.Label_Nutzungsbedingter_Mindestaußenluftwechsel.Name = "Label_Nutzungsbedingter_Mindestaußenluftwechsel"
        Me.Label_Nutzungsbedingter_Mindestaußenluftwechsel.Size = New System.Drawing.Size(249, 16)
        Me.Label_Nutzungsbedingter_Mindestaußenluftwechsel.TabIndex = 120
        Me.Label_Nutzungsbedingter_Mindestaußenluftwechsel.Text = "Nutzungsbedingter Mindestaußenluftwechsel"
        Me.Label_Nutzungsbedingter_Mindestaußenluftwechsel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Aussenluftdurchlaesse_vorhanden
        '
        Me.Auswahl_Aussenluftdurchlaesse_vorhanden.DropDownHeight = 250
        Me.Auswahl_Aussenluftdurchlaesse_vorhanden.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Aussenluftdurchlaesse_vorhanden.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Aussenluftdurchlaesse_vorhanden.IntegralHeight = False
        Me.Auswahl_Aussenluftdurchlaesse_vorhanden.Location = New System.Drawing.Point(278, 34)
        Me.Auswahl_Aussenluftdurchlaesse_vorhanden.Name = "Auswahl_Aussenluftdurchlaesse_vorhanden"
        Me.Auswahl_Aussenluftdurchlaesse_vorhanden.Size = New System.Drawing.Size(328, 21)
        Me.Auswahl_Aussenluftdurchlaesse_vorhanden.TabIndex = 0
        '
        'Label_Aussenluftdurchlaesse_vorhanden
        '
        Me.Label_Aussenluftdurchlaesse_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Aussenluftdurchlaesse_vorhanden.Location = New System.Drawing.Point(23, 35)
        Me.Label_Aussenluftdurchlaesse_vorhanden.Name = "Label_Aussenluftdurchlaesse_vorhanden"
        Me.Label_Aussenluftdurchlaesse_vorhanden.Size = New System.Drawing.Size(216, 16)
        Me.Label_Aussenluftdurchlaesse_vorhanden.TabIndex = 119
        Me.Label_Aussenluftdurchlaesse_vorhanden.Text = "Außenluftdurchlässe vorhanden"
        Me.Label_Aussenluftdurchlaesse_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Einstufung_der_Dichtheit
        '
        Me.Auswahl_Einstufung_der_Dichtheit.DropDownHeight = 250
        Me.Auswahl_Einstufung_der_Dichtheit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Einstufung_der_Dichtheit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Einstufung_der_Dichtheit.IntegralHeight = False
        Me.Auswahl_Einstufung_der_Dichtheit.Location = New System.Drawing.Point(278, 114)
        Me.Auswahl_Einstufung_der_Dichtheit.Name = "Auswahl_Einstufung_der_Dichtheit"
        Me.Auswahl_Einstufung_der_Dichtheit.Size = New System.Drawing.Size(328, 21)
        Me.Auswahl_Einstufung_der_Dichtheit.TabIndex = 4
        '
        'Label_Einstufung_der_Dichtheit
        '
        Me.Label_Einstufung_der_Dichtheit.BackColor = System.Drawing.Color.Transparent
        Me.Label_Einstufung_der_Dichtheit.Location = New System.Drawing.Point(23, 115)
        Me.Label_Einstufung_der_Dichtheit.Name = "Label_Einstufung_der_Dichtheit"
        Me.Label_Einstufung_der_Dichtheit.Size = New System.Drawing.Size(216, 16)
        Me.Label_Einstufung_der_Dichtheit.TabIndex = 118
        Me.Label_Einstufung_der_Dichtheit.Text = "Einstufung Dichtheit"
        Me.Label_Einstufung_der_Dichtheit.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.Frame_Unterer_Gebaeudeabschluss)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(1126, 586)
        '
        'Frame_Unterer_Gebaeudeabschluss
        '
        Me.Frame_Unterer_Gebaeudeabschluss.Controls.Add(Me.Button_Test_DIN13370)
        Me.Frame_Unterer_Gebaeudeabschluss.Controls.Add(Me.Check_DIN13370)
        Me.Frame_Unterer_Gebaeudeabschluss.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Unterer_Gebaeudeabschluss.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Unterer_Gebaeudeabschluss.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Unterer_Gebaeudeabschluss.Name = "Frame_Unterer_Gebaeudeabschluss"
        Me.Frame_Unterer_Gebaeudeabschluss.Size = New System.Drawing.Size(1126, 586)
        Me.Frame_Unterer_Gebaeudeabschluss.TabIndex = 3
        Me.Frame_Unterer_Gebaeudeabschluss.Text = "Unterer Gebaeudeabschluss"
        Me.Frame_Unterer_Gebaeudeabschluss.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Button_Test_DIN13370
        '
        Me.Button_Test_DIN13370.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Test_DIN13370.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Test_DIN13370.Location = New System.Drawing.Point(649, 30)
        Me.Button_Test_DIN13370.Name = "Button_Test_DIN13370"
        Me.Button_Test_DIN13370.Size = New System.Drawing.Size(320, 31)
        Me.Button_Test_DIN13370.TabIndex = 6
        Me.Button_Test_DIN13370.Text = "Testberechnung DIN 13370"
        Me.Button_Test_DIN13370.UseVisualStyleBackColor = True
        '
        'Check_DIN13370
        '
        Me.Check_DIN13370.BackColor = System.Drawing.Color.Transparent
        Me.Check_DIN13370.Location = New System.Drawing.Point(24, 36)
        Me.Check_DIN13370.Name = "Check_DIN13370"
        Me.Check_DIN13370.Size = New System.Drawing.Size(788, 20)
        Me.Check_DIN13370.TabIndex = 5
        Me.Check_DIN13370.Text = "Berechnung nach DIN EN ISO 13370 durchführen."
        Me.Check_DIN13370.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.Group_Strom_Manuaell)
        Me.UltraTabPageControl6.Controls.Add(Me.Group_Strom)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(1126, 586)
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
        Me.Group_Strom_Manuaell.Location = New System.Drawing.Point(0, 102)
        Me.Group_Strom_Manuaell.Name = "Group_Strom_Manuaell"
        Me.Group_Strom_Manuaell.Size = New System.Drawing.Size(838, 488)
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
        Me.Group_Strom.Size = New System.Drawing.Size(1126, 96)
        Me.Group_Strom.TabIndex = 2
        Me.Group_Strom.Text = "Strom aus erneuerbaren Energien"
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
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(1126, 586)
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
        Me.Group_Klimazone.Size = New System.Drawing.Size(1126, 586)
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
        Me.Text_Klimazone_Bezeichnung.Size = New System.Drawing.Size(892, 20)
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
        Me.ListView_Klimazone.Size = New System.Drawing.Size(1114, 526)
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
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(1126, 586)
        '
        'Group_Primaerenergiefaktoren
        '
        Me.Group_Primaerenergiefaktoren.Controls.Add(Me.ListView_PE_Faktor)
        Me.Group_Primaerenergiefaktoren.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Primaerenergiefaktoren.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Primaerenergiefaktoren.Location = New System.Drawing.Point(0, 0)
        Me.Group_Primaerenergiefaktoren.Name = "Group_Primaerenergiefaktoren"
        Me.Group_Primaerenergiefaktoren.Size = New System.Drawing.Size(1126, 586)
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
        Me.ListView_PE_Faktor.Size = New System.Drawing.Size(1114, 556)
        Me.ListView_PE_Faktor.TabIndex = 0
        Me.ListView_PE_Faktor.UseCompatibleStateImageBehavior = False
        Me.ListView_PE_Faktor.View = System.Windows.Forms.View.Details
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
        Me.TabControl.Controls.Add(Me.UltraTabPageControl5)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl6)
        Me.TabControl.Controls.Add(Me.UltraTabPageControl7)
        Me.TabControl.Location = New System.Drawing.Point(12, 49)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabControl.Size = New System.Drawing.Size(1148, 629)
        Me.TabControl.TabIndex = 3
        Me.TabControl.TabPageMargins.Bottom = 10
        Me.TabControl.TabPageMargins.Left = 10
        Me.TabControl.TabPageMargins.Right = 10
        Me.TabControl.TabPageMargins.Top = 10
        UltraTab1.Key = "Randbedingungen"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Randbedingungen"
        UltraTab2.Key = "Versorgungsbereiche"
        UltraTab2.TabPage = Me.UltraTabPageControl5
        UltraTab2.Text = "Versorgungsbereiche"
        UltraTab3.Key = "Fensterlueftung"
        UltraTab3.TabPage = Me.UltraTabPageControl4
        UltraTab3.Text = "Fensterlüftung"
        UltraTab7.Key = "DIN13370"
        UltraTab7.TabPage = Me.UltraTabPageControl7
        UltraTab7.Text = "Unterer Gebäudeabschluss"
        UltraTab8.Key = "Strom"
        UltraTab8.TabPage = Me.UltraTabPageControl6
        UltraTab8.Text = "Strom aus erneuerbaren Energien"
        UltraTab4.Key = "Klimazone"
        UltraTab4.TabPage = Me.UltraTabPageControl2
        UltraTab4.Text = "Klimazone"
        UltraTab5.Key = "Primaerenergiefaktoren"
        UltraTab5.TabPage = Me.UltraTabPageControl3
        UltraTab5.Text = "Primärenergiefaktoren"
        Me.TabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab7, UltraTab8, UltraTab4, UltraTab5})
        Me.TabControl.TabStop = False
        Me.TabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(1126, 586)
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OK.Location = New System.Drawing.Point(1050, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 5
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Abbrechen.Location = New System.Drawing.Point(933, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 4
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        Me.UltraToolTipManager1.DisplayStyle = Infragistics.Win.ToolTipDisplayStyle.Office2007
        Me.UltraToolTipManager1.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        '
        'UltraPanel1
        '
        Me.UltraPanel1.AutoScroll = True
        Me.UltraPanel1.AutoScrollMargin = New System.Drawing.Size(0, 15)
        '
        'UltraPanel1.ClientArea
        '
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Button_OK)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Button_Abbrechen)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.TabControl)
        Me.UltraPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraPanel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraPanel1.Name = "UltraPanel1"
        Me.UltraPanel1.Size = New System.Drawing.Size(1172, 840)
        Me.UltraPanel1.TabIndex = 6
        '
        'Form_Allgemeines_WB_18599
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1172, 840)
        Me.Controls.Add(Me.UltraPanel1)
        Me.Name = "Form_Allgemeines_WB_18599"
        Me.Text = "Form_Allgemeines_WB_18599"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Group_Randbedingungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Randbedingungen.ResumeLayout(False)
        Me.Group_Randbedingungen.PerformLayout()
        CType(Me.Text_Anzahl_Wohneinheit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Nettoflaeche_je_Wohneinheit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Nutzflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Geschosse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Hoehe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Breite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Laenge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Waermebrueckenfaktor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Nettoflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Lueftungsvolumen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Bruttovolumen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Bruttoflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.Frame_Anlagentechnik, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Anlagentechnik.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Frame_Fensterlueftung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Fensterlueftung.ResumeLayout(False)
        Me.Frame_Fensterlueftung.PerformLayout()
        CType(Me.Text_Einstufung_der_Dichtheit_Wert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        CType(Me.Frame_Unterer_Gebaeudeabschluss, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Unterer_Gebaeudeabschluss.ResumeLayout(False)
        Me.UltraTabPageControl6.ResumeLayout(False)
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
        Me.UltraPanel1.ClientArea.ResumeLayout(False)
        Me.UltraPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
