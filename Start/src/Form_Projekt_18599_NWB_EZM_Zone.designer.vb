Partial Class Form_Projekt_18599_NWB_EZM_Zone
     Inherits System.Windows.Forms.Form

 
     'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Text_Nutzflaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label_Nutzflaeche = New System.Windows.Forms.Label()
        Me.Text_Nettoflaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label_Nettogrundflaeche = New System.Windows.Forms.Label()
        Me.Button_Berechnen_Nettovolumen = New System.Windows.Forms.Button()
        Me.Button_Berechnen_Bruttovolumen = New System.Windows.Forms.Button()
        Me.Auswahl_Raum_Solltemperatur = New System.Windows.Forms.ComboBox()
        Me.Label_Raum_Solltemperatur = New System.Windows.Forms.Label()
        Me.Auswahl_Waermezufuhr = New System.Windows.Forms.ComboBox()
        Me.Label_Waermezufuhr = New System.Windows.Forms.Label()
        Me.Text_Lueftungsvolumen = New System.Windows.Forms.NumericUpDown()
        Me.Text_Bruttovolumen = New System.Windows.Forms.NumericUpDown()
        Me.Text_Sohlenumfang = New System.Windows.Forms.NumericUpDown()
        Me.Text_Bruttoflaeche = New System.Windows.Forms.NumericUpDown()
        Me.Text_Geschosse = New System.Windows.Forms.NumericUpDown()
        Me.Label_Sohlenumfang = New System.Windows.Forms.Label()
        Me.Text_Hoehe = New System.Windows.Forms.NumericUpDown()
        Me.Text_Breite = New System.Windows.Forms.NumericUpDown()
        Me.Text_Laenge = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Text_Bauart_Wert = New System.Windows.Forms.TextBox()
        Me.Auswahl_Bauart = New System.Windows.Forms.ComboBox()
        Me.Label_Bauart = New System.Windows.Forms.Label()
        Me.Label_Charakteristische_Angaben_Geschosse = New System.Windows.Forms.Label()
        Me.Label_Charakteristische_Angaben_Hoehe = New System.Windows.Forms.Label()
        Me.Label_Charakteristische_Angaben_Breite = New System.Windows.Forms.Label()
        Me.Label_Charakteristische_Angaben_Laenge = New System.Windows.Forms.Label()
        Me.Label_Charakteristische_Angaben = New System.Windows.Forms.Label()
        Me.Auswahl_Nutzungsprofil_Normal = New System.Windows.Forms.ComboBox()
        Me.Check_Flaeche_Volumen = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_Nutzungsprofil_Normal = New System.Windows.Forms.Label()
        Me.Label_Lueftungsvolumen = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label_Flaeche = New System.Windows.Forms.Label()
        Me.Label_Volumen = New System.Windows.Forms.Label()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Anlagentechnik = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Wochenendnutzung = New System.Windows.Forms.CheckBox()
        Me.Label_Konditonierung = New System.Windows.Forms.Label()
        Me.Auswahl_Konditonierung = New System.Windows.Forms.ComboBox()
        Me.Check_WE_Teil3 = New System.Windows.Forms.CheckBox()
        Me.Label_WE_Ferien = New System.Windows.Forms.Label()
        Me.Check_WE_Teil5 = New System.Windows.Forms.CheckBox()
        Me.Check_WE_Teil8 = New System.Windows.Forms.CheckBox()
        Me.Check_WE_Teil4 = New System.Windows.Forms.CheckBox()
        Me.Hinweis_Gewerberaum_vorhanden = New System.Windows.Forms.Label()
        Me.Text_Gewerberaum_Flaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label_Gewerberaum_Flaeche = New System.Windows.Forms.Label()
        Me.Label_Gewerberaum_vorhanden = New System.Windows.Forms.Label()
        Me.Check_Gewerberaum_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Hinweis_Serverraum_vorhanden = New System.Windows.Forms.Label()
        Me.Text_Serverraum_Flaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label_Serverraum_Flaeche = New System.Windows.Forms.Label()
        Me.Label_Serverraum_vorhanden = New System.Windows.Forms.Label()
        Me.Check_Serverraum_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Label_Teil8 = New System.Windows.Forms.Label()
        Me.Auswahl_Teil8 = New System.Windows.Forms.ComboBox()
        Me.Auswahl_Teil5 = New System.Windows.Forms.ComboBox()
        Me.Label_Teil5 = New System.Windows.Forms.Label()
        Me.Label_Teil4 = New System.Windows.Forms.Label()
        Me.Auswahl_Teil4 = New System.Windows.Forms.ComboBox()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Nachtabschaltung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Nachtabschaltung_Nicht_Nutzungstage = New System.Windows.Forms.ComboBox()
        Me.Label_Nachtabschaltung_Nicht_Nutzungstage = New System.Windows.Forms.Label()
        Me.Auswahl_Nachtabschaltung_Nutzungstage = New System.Windows.Forms.ComboBox()
        Me.Label_Nachtabschaltung_Nutzungstage = New System.Windows.Forms.Label()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Fensterlueftung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Einheit_Personenbezogen = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Wert_Flaechenbezogen_Volumenstrom = New System.Windows.Forms.Label()
        Me.Wert_Personenbezogen_Volumenstrom = New System.Windows.Forms.Label()
        Me.Label_Flaechenbezogen_Volumenstrom = New System.Windows.Forms.Label()
        Me.Label_Personenbezogen_Volumenstrom = New System.Windows.Forms.Label()
        Me.Text_Einstufung_der_Dichtheit_Wert = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label_Einstufung_der_Dichtheit_Wert = New System.Windows.Forms.Label()
        Me.Label_Fassaden_Wind = New System.Windows.Forms.Label()
        Me.Text_Anzahl_Personen = New System.Windows.Forms.NumericUpDown()
        Me.Label_Dichtheitspruefung_erfolgt = New System.Windows.Forms.Label()
        Me.Check_Dichtheitspruefung_erfolgt = New System.Windows.Forms.CheckBox()
        Me.Label_Anzahl_Personen = New System.Windows.Forms.Label()
        Me.Auswahl_Windabschirmungsklasse = New System.Windows.Forms.ComboBox()
        Me.Label_Windabschirmungsklasse = New System.Windows.Forms.Label()
        Me.Auswahl_Personenbelegung = New System.Windows.Forms.ComboBox()
        Me.Auswahl_Fensterlueftung_Art = New System.Windows.Forms.ComboBox()
        Me.Label_Mindestaussenluftvolumenstrom = New System.Windows.Forms.Label()
        Me.Label_Fensterlueftung_Art = New System.Windows.Forms.Label()
        Me.Auswahl_Mindestaussenluftvolumenstrom = New System.Windows.Forms.ComboBox()
        Me.Label_Personenbelegung = New System.Windows.Forms.Label()
        Me.Auswahl_Einstufung_der_Dichtheit = New System.Windows.Forms.ComboBox()
        Me.Label_Einstufung_der_Dichtheit = New System.Windows.Forms.Label()
        Me.Check_Fassaden_Wind = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Warmwasser = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Bezugsflaeche_Aktiv = New System.Windows.Forms.Label()
        Me.Check_Bezugsflaeche_Aktiv = New System.Windows.Forms.CheckBox()
        Me.Text_Bezugsflaeche_Wert = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label_Bezugsflaeche_Wert = New System.Windows.Forms.Label()
        Me.Text_Menge_Nutzungsbezug = New System.Windows.Forms.NumericUpDown()
        Me.Label_Einheit_Nutzungsbezug = New System.Windows.Forms.Label()
        Me.Label_Menge_Nutzungsbezug = New System.Windows.Forms.Label()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.Label_Bezeichnung = New System.Windows.Forms.Label()
        Me.CheckAktiv = New System.Windows.Forms.CheckBox()
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Allgemeines.SuspendLayout()
        CType(Me.Text_Nutzflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Nettoflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Lueftungsvolumen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Bruttovolumen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Sohlenumfang, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Bruttoflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Geschosse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Hoehe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Breite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Laenge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Frame_Anlagentechnik, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Anlagentechnik.SuspendLayout()
        CType(Me.Text_Gewerberaum_Flaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Serverraum_Flaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Frame_Nachtabschaltung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Nachtabschaltung.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Frame_Fensterlueftung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Fensterlueftung.SuspendLayout()
        CType(Me.Text_Einstufung_der_Dichtheit_Wert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anzahl_Personen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.Frame_Warmwasser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Warmwasser.SuspendLayout()
        CType(Me.Text_Bezugsflaeche_Wert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Menge_Nutzungsbezug, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Allgemeines)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(636, 363)
        '
        'Frame_Allgemeines
        '
        Me.Frame_Allgemeines.Controls.Add(Me.Label6)
        Me.Frame_Allgemeines.Controls.Add(Me.Label5)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Nutzflaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Label13)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Nutzflaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Nettoflaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Label2)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Nettogrundflaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Button_Berechnen_Nettovolumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Button_Berechnen_Bruttovolumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Raum_Solltemperatur)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Raum_Solltemperatur)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Waermezufuhr)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Waermezufuhr)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Lueftungsvolumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Bruttovolumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Sohlenumfang)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Bruttoflaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Geschosse)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Sohlenumfang)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Hoehe)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Breite)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Laenge)
        Me.Frame_Allgemeines.Controls.Add(Me.Label11)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Bauart_Wert)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Bauart)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Bauart)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Charakteristische_Angaben_Geschosse)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Charakteristische_Angaben_Hoehe)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Charakteristische_Angaben_Breite)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Charakteristische_Angaben_Laenge)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Charakteristische_Angaben)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Nutzungsprofil_Normal)
        Me.Frame_Allgemeines.Controls.Add(Me.Check_Flaeche_Volumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Label1)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Nutzungsprofil_Normal)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Lueftungsvolumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Label4)
        Me.Frame_Allgemeines.Controls.Add(Me.Label8)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Flaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Volumen)
        Me.Frame_Allgemeines.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Allgemeines.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Allgemeines.Name = "Frame_Allgemeines"
        Me.Frame_Allgemeines.Size = New System.Drawing.Size(636, 363)
        Me.Frame_Allgemeines.TabIndex = 0
        Me.Frame_Allgemeines.Text = "Allgemeines"
        Me.Frame_Allgemeines.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(180, 307)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 202
        Me.Label5.Text = "[m]"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Nutzflaeche
        '
        Me.Text_Nutzflaeche.DecimalPlaces = 2
        Me.Text_Nutzflaeche.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_Nutzflaeche.Location = New System.Drawing.Point(239, 77)
        Me.Text_Nutzflaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Nutzflaeche.Name = "Text_Nutzflaeche"
        Me.Text_Nutzflaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Nutzflaeche.TabIndex = 2
        Me.Text_Nutzflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(180, 79)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 13)
        Me.Label13.TabIndex = 200
        Me.Label13.Text = "[m²]"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Nutzflaeche
        '
        Me.Label_Nutzflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzflaeche.Location = New System.Drawing.Point(23, 77)
        Me.Label_Nutzflaeche.Name = "Label_Nutzflaeche"
        Me.Label_Nutzflaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Nutzflaeche.TabIndex = 201
        Me.Label_Nutzflaeche.Text = "Nutzfläche"
        Me.Label_Nutzflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Nettoflaeche
        '
        Me.Text_Nettoflaeche.DecimalPlaces = 2
        Me.Text_Nettoflaeche.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_Nettoflaeche.Location = New System.Drawing.Point(239, 51)
        Me.Text_Nettoflaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Nettoflaeche.Name = "Text_Nettoflaeche"
        Me.Text_Nettoflaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Nettoflaeche.TabIndex = 1
        Me.Text_Nettoflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(180, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 127
        Me.Label2.Text = "[m²]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Nettogrundflaeche
        '
        Me.Label_Nettogrundflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nettogrundflaeche.Location = New System.Drawing.Point(23, 51)
        Me.Label_Nettogrundflaeche.Name = "Label_Nettogrundflaeche"
        Me.Label_Nettogrundflaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Nettogrundflaeche.TabIndex = 128
        Me.Label_Nettogrundflaeche.Text = "Nettogrundfläche"
        Me.Label_Nettogrundflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button_Berechnen_Nettovolumen
        '
        Me.Button_Berechnen_Nettovolumen.Location = New System.Drawing.Point(333, 129)
        Me.Button_Berechnen_Nettovolumen.Name = "Button_Berechnen_Nettovolumen"
        Me.Button_Berechnen_Nettovolumen.Size = New System.Drawing.Size(24, 20)
        Me.Button_Berechnen_Nettovolumen.TabIndex = 6
        Me.Button_Berechnen_Nettovolumen.Text = "..."
        Me.Button_Berechnen_Nettovolumen.UseVisualStyleBackColor = True
        '
        'Button_Berechnen_Bruttovolumen
        '
        Me.Button_Berechnen_Bruttovolumen.Location = New System.Drawing.Point(333, 103)
        Me.Button_Berechnen_Bruttovolumen.Name = "Button_Berechnen_Bruttovolumen"
        Me.Button_Berechnen_Bruttovolumen.Size = New System.Drawing.Size(24, 20)
        Me.Button_Berechnen_Bruttovolumen.TabIndex = 5
        Me.Button_Berechnen_Bruttovolumen.Text = "..."
        Me.Button_Berechnen_Bruttovolumen.UseVisualStyleBackColor = True
        '
        'Auswahl_Raum_Solltemperatur
        '
        Me.Auswahl_Raum_Solltemperatur.DropDownHeight = 250
        Me.Auswahl_Raum_Solltemperatur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Raum_Solltemperatur.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Raum_Solltemperatur.IntegralHeight = False
        Me.Auswahl_Raum_Solltemperatur.Location = New System.Drawing.Point(239, 181)
        Me.Auswahl_Raum_Solltemperatur.Name = "Auswahl_Raum_Solltemperatur"
        Me.Auswahl_Raum_Solltemperatur.Size = New System.Drawing.Size(370, 21)
        Me.Auswahl_Raum_Solltemperatur.TabIndex = 9
        '
        'Label_Raum_Solltemperatur
        '
        Me.Label_Raum_Solltemperatur.BackColor = System.Drawing.Color.Transparent
        Me.Label_Raum_Solltemperatur.Location = New System.Drawing.Point(23, 182)
        Me.Label_Raum_Solltemperatur.Name = "Label_Raum_Solltemperatur"
        Me.Label_Raum_Solltemperatur.Size = New System.Drawing.Size(216, 16)
        Me.Label_Raum_Solltemperatur.TabIndex = 125
        Me.Label_Raum_Solltemperatur.Text = "Raum Solltemperatur"
        Me.Label_Raum_Solltemperatur.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Waermezufuhr
        '
        Me.Auswahl_Waermezufuhr.DropDownHeight = 250
        Me.Auswahl_Waermezufuhr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Waermezufuhr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Waermezufuhr.IntegralHeight = False
        Me.Auswahl_Waermezufuhr.Location = New System.Drawing.Point(239, 208)
        Me.Auswahl_Waermezufuhr.Name = "Auswahl_Waermezufuhr"
        Me.Auswahl_Waermezufuhr.Size = New System.Drawing.Size(182, 21)
        Me.Auswahl_Waermezufuhr.TabIndex = 10
        '
        'Label_Waermezufuhr
        '
        Me.Label_Waermezufuhr.BackColor = System.Drawing.Color.Transparent
        Me.Label_Waermezufuhr.Location = New System.Drawing.Point(23, 209)
        Me.Label_Waermezufuhr.Name = "Label_Waermezufuhr"
        Me.Label_Waermezufuhr.Size = New System.Drawing.Size(216, 16)
        Me.Label_Waermezufuhr.TabIndex = 117
        Me.Label_Waermezufuhr.Text = "Wärmezufuhr"
        Me.Label_Waermezufuhr.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Lueftungsvolumen
        '
        Me.Text_Lueftungsvolumen.DecimalPlaces = 2
        Me.Text_Lueftungsvolumen.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Lueftungsvolumen.Location = New System.Drawing.Point(239, 129)
        Me.Text_Lueftungsvolumen.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Lueftungsvolumen.Name = "Text_Lueftungsvolumen"
        Me.Text_Lueftungsvolumen.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftungsvolumen.TabIndex = 4
        Me.Text_Lueftungsvolumen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Bruttovolumen
        '
        Me.Text_Bruttovolumen.DecimalPlaces = 2
        Me.Text_Bruttovolumen.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Text_Bruttovolumen.Location = New System.Drawing.Point(239, 103)
        Me.Text_Bruttovolumen.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Bruttovolumen.Name = "Text_Bruttovolumen"
        Me.Text_Bruttovolumen.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bruttovolumen.TabIndex = 3
        Me.Text_Bruttovolumen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Sohlenumfang
        '
        Me.Text_Sohlenumfang.DecimalPlaces = 2
        Me.Text_Sohlenumfang.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_Sohlenumfang.Location = New System.Drawing.Point(239, 304)
        Me.Text_Sohlenumfang.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Sohlenumfang.Name = "Text_Sohlenumfang"
        Me.Text_Sohlenumfang.Size = New System.Drawing.Size(88, 20)
        Me.Text_Sohlenumfang.TabIndex = 17
        Me.Text_Sohlenumfang.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Bruttoflaeche
        '
        Me.Text_Bruttoflaeche.DecimalPlaces = 2
        Me.Text_Bruttoflaeche.Increment = New Decimal(New Integer() {25, 0, 0, 65536})
        Me.Text_Bruttoflaeche.Location = New System.Drawing.Point(239, 25)
        Me.Text_Bruttoflaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Bruttoflaeche.Name = "Text_Bruttoflaeche"
        Me.Text_Bruttoflaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bruttoflaeche.TabIndex = 0
        Me.Text_Bruttoflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Geschosse
        '
        Me.Text_Geschosse.Location = New System.Drawing.Point(521, 278)
        Me.Text_Geschosse.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Geschosse.Name = "Text_Geschosse"
        Me.Text_Geschosse.Size = New System.Drawing.Size(88, 20)
        Me.Text_Geschosse.TabIndex = 16
        Me.Text_Geschosse.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Sohlenumfang
        '
        Me.Label_Sohlenumfang.BackColor = System.Drawing.Color.Transparent
        Me.Label_Sohlenumfang.Location = New System.Drawing.Point(23, 305)
        Me.Label_Sohlenumfang.Name = "Label_Sohlenumfang"
        Me.Label_Sohlenumfang.Size = New System.Drawing.Size(216, 16)
        Me.Label_Sohlenumfang.TabIndex = 115
        Me.Label_Sohlenumfang.Text = "Sohlenumfang"
        Me.Label_Sohlenumfang.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Hoehe
        '
        Me.Text_Hoehe.DecimalPlaces = 2
        Me.Text_Hoehe.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.Text_Hoehe.Location = New System.Drawing.Point(427, 278)
        Me.Text_Hoehe.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.Text_Hoehe.Name = "Text_Hoehe"
        Me.Text_Hoehe.Size = New System.Drawing.Size(88, 20)
        Me.Text_Hoehe.TabIndex = 15
        Me.Text_Hoehe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Breite
        '
        Me.Text_Breite.DecimalPlaces = 2
        Me.Text_Breite.Location = New System.Drawing.Point(333, 278)
        Me.Text_Breite.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.Text_Breite.Name = "Text_Breite"
        Me.Text_Breite.Size = New System.Drawing.Size(88, 20)
        Me.Text_Breite.TabIndex = 14
        Me.Text_Breite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Laenge
        '
        Me.Text_Laenge.DecimalPlaces = 2
        Me.Text_Laenge.Location = New System.Drawing.Point(239, 278)
        Me.Text_Laenge.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.Text_Laenge.Name = "Text_Laenge"
        Me.Text_Laenge.Size = New System.Drawing.Size(88, 20)
        Me.Text_Laenge.TabIndex = 13
        Me.Text_Laenge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(521, 238)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 13)
        Me.Label11.TabIndex = 108
        Me.Label11.Text = "[Wh/m²K]"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Bauart_Wert
        '
        Me.Text_Bauart_Wert.Location = New System.Drawing.Point(427, 235)
        Me.Text_Bauart_Wert.Name = "Text_Bauart_Wert"
        Me.Text_Bauart_Wert.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bauart_Wert.TabIndex = 12
        Me.Text_Bauart_Wert.Text = "0"
        Me.Text_Bauart_Wert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Auswahl_Bauart
        '
        Me.Auswahl_Bauart.DropDownHeight = 250
        Me.Auswahl_Bauart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Bauart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Bauart.IntegralHeight = False
        Me.Auswahl_Bauart.Location = New System.Drawing.Point(239, 235)
        Me.Auswahl_Bauart.Name = "Auswahl_Bauart"
        Me.Auswahl_Bauart.Size = New System.Drawing.Size(182, 21)
        Me.Auswahl_Bauart.TabIndex = 11
        '
        'Label_Bauart
        '
        Me.Label_Bauart.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bauart.Location = New System.Drawing.Point(23, 236)
        Me.Label_Bauart.Name = "Label_Bauart"
        Me.Label_Bauart.Size = New System.Drawing.Size(216, 16)
        Me.Label_Bauart.TabIndex = 106
        Me.Label_Bauart.Text = "Bauart"
        Me.Label_Bauart.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Charakteristische_Angaben_Geschosse
        '
        Me.Label_Charakteristische_Angaben_Geschosse.BackColor = System.Drawing.Color.Transparent
        Me.Label_Charakteristische_Angaben_Geschosse.Location = New System.Drawing.Point(521, 264)
        Me.Label_Charakteristische_Angaben_Geschosse.Name = "Label_Charakteristische_Angaben_Geschosse"
        Me.Label_Charakteristische_Angaben_Geschosse.Size = New System.Drawing.Size(88, 13)
        Me.Label_Charakteristische_Angaben_Geschosse.TabIndex = 104
        Me.Label_Charakteristische_Angaben_Geschosse.Text = "Geschosse [Stk]"
        Me.Label_Charakteristische_Angaben_Geschosse.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_Charakteristische_Angaben_Hoehe
        '
        Me.Label_Charakteristische_Angaben_Hoehe.BackColor = System.Drawing.Color.Transparent
        Me.Label_Charakteristische_Angaben_Hoehe.Location = New System.Drawing.Point(427, 264)
        Me.Label_Charakteristische_Angaben_Hoehe.Name = "Label_Charakteristische_Angaben_Hoehe"
        Me.Label_Charakteristische_Angaben_Hoehe.Size = New System.Drawing.Size(88, 13)
        Me.Label_Charakteristische_Angaben_Hoehe.TabIndex = 102
        Me.Label_Charakteristische_Angaben_Hoehe.Text = "Höhe [m]"
        Me.Label_Charakteristische_Angaben_Hoehe.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_Charakteristische_Angaben_Breite
        '
        Me.Label_Charakteristische_Angaben_Breite.BackColor = System.Drawing.Color.Transparent
        Me.Label_Charakteristische_Angaben_Breite.Location = New System.Drawing.Point(333, 264)
        Me.Label_Charakteristische_Angaben_Breite.Name = "Label_Charakteristische_Angaben_Breite"
        Me.Label_Charakteristische_Angaben_Breite.Size = New System.Drawing.Size(88, 13)
        Me.Label_Charakteristische_Angaben_Breite.TabIndex = 100
        Me.Label_Charakteristische_Angaben_Breite.Text = "Breite [m]"
        Me.Label_Charakteristische_Angaben_Breite.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_Charakteristische_Angaben_Laenge
        '
        Me.Label_Charakteristische_Angaben_Laenge.BackColor = System.Drawing.Color.Transparent
        Me.Label_Charakteristische_Angaben_Laenge.Location = New System.Drawing.Point(239, 264)
        Me.Label_Charakteristische_Angaben_Laenge.Name = "Label_Charakteristische_Angaben_Laenge"
        Me.Label_Charakteristische_Angaben_Laenge.Size = New System.Drawing.Size(88, 13)
        Me.Label_Charakteristische_Angaben_Laenge.TabIndex = 98
        Me.Label_Charakteristische_Angaben_Laenge.Text = "Länge [m]"
        Me.Label_Charakteristische_Angaben_Laenge.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label_Charakteristische_Angaben
        '
        Me.Label_Charakteristische_Angaben.BackColor = System.Drawing.Color.Transparent
        Me.Label_Charakteristische_Angaben.Location = New System.Drawing.Point(23, 279)
        Me.Label_Charakteristische_Angaben.Name = "Label_Charakteristische_Angaben"
        Me.Label_Charakteristische_Angaben.Size = New System.Drawing.Size(216, 16)
        Me.Label_Charakteristische_Angaben.TabIndex = 97
        Me.Label_Charakteristische_Angaben.Text = "Charakteristische Angaben"
        Me.Label_Charakteristische_Angaben.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Nutzungsprofil_Normal
        '
        Me.Auswahl_Nutzungsprofil_Normal.DropDownHeight = 250
        Me.Auswahl_Nutzungsprofil_Normal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Nutzungsprofil_Normal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Nutzungsprofil_Normal.IntegralHeight = False
        Me.Auswahl_Nutzungsprofil_Normal.Location = New System.Drawing.Point(239, 154)
        Me.Auswahl_Nutzungsprofil_Normal.Name = "Auswahl_Nutzungsprofil_Normal"
        Me.Auswahl_Nutzungsprofil_Normal.Size = New System.Drawing.Size(370, 21)
        Me.Auswahl_Nutzungsprofil_Normal.TabIndex = 8
        '
        'Check_Flaeche_Volumen
        '
        Me.Check_Flaeche_Volumen.BackColor = System.Drawing.Color.Transparent
        Me.Check_Flaeche_Volumen.Location = New System.Drawing.Point(375, 35)
        Me.Check_Flaeche_Volumen.Name = "Check_Flaeche_Volumen"
        Me.Check_Flaeche_Volumen.Size = New System.Drawing.Size(140, 99)
        Me.Check_Flaeche_Volumen.TabIndex = 7
        Me.Check_Flaeche_Volumen.Text = "Fläche und Volumen durch Raumdaten ermitteln."
        Me.Check_Flaeche_Volumen.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(180, 131)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 92
        Me.Label1.Text = "[m³]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Nutzungsprofil_Normal
        '
        Me.Label_Nutzungsprofil_Normal.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nutzungsprofil_Normal.Location = New System.Drawing.Point(23, 155)
        Me.Label_Nutzungsprofil_Normal.Name = "Label_Nutzungsprofil_Normal"
        Me.Label_Nutzungsprofil_Normal.Size = New System.Drawing.Size(216, 16)
        Me.Label_Nutzungsprofil_Normal.TabIndex = 89
        Me.Label_Nutzungsprofil_Normal.Text = "Nutzungsprofil"
        Me.Label_Nutzungsprofil_Normal.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Lueftungsvolumen
        '
        Me.Label_Lueftungsvolumen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Lueftungsvolumen.Location = New System.Drawing.Point(23, 129)
        Me.Label_Lueftungsvolumen.Name = "Label_Lueftungsvolumen"
        Me.Label_Lueftungsvolumen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftungsvolumen.TabIndex = 93
        Me.Label_Lueftungsvolumen.Text = "Lüftungsvolumen"
        Me.Label_Lueftungsvolumen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(180, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 81
        Me.Label4.Text = "[m²]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(180, 105)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 13)
        Me.Label8.TabIndex = 83
        Me.Label8.Text = "[m³]"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Flaeche
        '
        Me.Label_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaeche.Location = New System.Drawing.Point(23, 25)
        Me.Label_Flaeche.Name = "Label_Flaeche"
        Me.Label_Flaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Flaeche.TabIndex = 87
        Me.Label_Flaeche.Text = "Bruttofläche"
        Me.Label_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Volumen
        '
        Me.Label_Volumen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Volumen.Location = New System.Drawing.Point(23, 103)
        Me.Label_Volumen.Name = "Label_Volumen"
        Me.Label_Volumen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Volumen.TabIndex = 88
        Me.Label_Volumen.Text = "Bruttovolumen"
        Me.Label_Volumen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Frame_Anlagentechnik)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(636, 363)
        '
        'Frame_Anlagentechnik
        '
        Me.Frame_Anlagentechnik.Controls.Add(Me.Check_Wochenendnutzung)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Label_Konditonierung)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Auswahl_Konditonierung)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Check_WE_Teil3)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Label_WE_Ferien)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Check_WE_Teil5)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Check_WE_Teil8)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Check_WE_Teil4)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Hinweis_Gewerberaum_vorhanden)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Text_Gewerberaum_Flaeche)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Label12)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Label_Gewerberaum_Flaeche)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Label_Gewerberaum_vorhanden)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Check_Gewerberaum_vorhanden)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Hinweis_Serverraum_vorhanden)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Text_Serverraum_Flaeche)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Label3)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Label_Serverraum_Flaeche)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Label_Serverraum_vorhanden)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Check_Serverraum_vorhanden)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Label_Teil8)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Auswahl_Teil8)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Auswahl_Teil5)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Label_Teil5)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Label_Teil4)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Auswahl_Teil4)
        Me.Frame_Anlagentechnik.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Anlagentechnik.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Anlagentechnik.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Anlagentechnik.Name = "Frame_Anlagentechnik"
        Me.Frame_Anlagentechnik.Size = New System.Drawing.Size(636, 363)
        Me.Frame_Anlagentechnik.TabIndex = 0
        Me.Frame_Anlagentechnik.Text = "Versorgungsbereiche"
        Me.Frame_Anlagentechnik.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Check_Wochenendnutzung
        '
        Me.Check_Wochenendnutzung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Check_Wochenendnutzung.AutoSize = True
        Me.Check_Wochenendnutzung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Wochenendnutzung.Location = New System.Drawing.Point(422, 44)
        Me.Check_Wochenendnutzung.Name = "Check_Wochenendnutzung"
        Me.Check_Wochenendnutzung.Size = New System.Drawing.Size(67, 17)
        Me.Check_Wochenendnutzung.TabIndex = 1
        Me.Check_Wochenendnutzung.Text = "bewertet"
        Me.Check_Wochenendnutzung.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_Wochenendnutzung.UseVisualStyleBackColor = False
        '
        'Label_Konditonierung
        '
        Me.Label_Konditonierung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Konditonierung.Location = New System.Drawing.Point(25, 38)
        Me.Label_Konditonierung.Name = "Label_Konditonierung"
        Me.Label_Konditonierung.Size = New System.Drawing.Size(207, 21)
        Me.Label_Konditonierung.TabIndex = 143
        Me.Label_Konditonierung.Text = "Konditionierung durch statische Systeme"
        Me.Label_Konditonierung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Konditonierung
        '
        Me.Auswahl_Konditonierung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Konditonierung.DropDownHeight = 150
        Me.Auswahl_Konditonierung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Konditonierung.Enabled = False
        Me.Auswahl_Konditonierung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Konditonierung.IntegralHeight = False
        Me.Auswahl_Konditonierung.Location = New System.Drawing.Point(239, 42)
        Me.Auswahl_Konditonierung.Name = "Auswahl_Konditonierung"
        Me.Auswahl_Konditonierung.Size = New System.Drawing.Size(170, 21)
        Me.Auswahl_Konditonierung.TabIndex = 0
        '
        'Check_WE_Teil3
        '
        Me.Check_WE_Teil3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Check_WE_Teil3.AutoSize = True
        Me.Check_WE_Teil3.BackColor = System.Drawing.Color.Transparent
        Me.Check_WE_Teil3.Enabled = False
        Me.Check_WE_Teil3.Location = New System.Drawing.Point(422, 262)
        Me.Check_WE_Teil3.Name = "Check_WE_Teil3"
        Me.Check_WE_Teil3.Size = New System.Drawing.Size(67, 17)
        Me.Check_WE_Teil3.TabIndex = 12
        Me.Check_WE_Teil3.Text = "bewertet"
        Me.Check_WE_Teil3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_WE_Teil3.UseVisualStyleBackColor = False
        '
        'Label_WE_Ferien
        '
        Me.Label_WE_Ferien.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_WE_Ferien.BackColor = System.Drawing.Color.Transparent
        Me.Label_WE_Ferien.Location = New System.Drawing.Point(420, 22)
        Me.Label_WE_Ferien.Name = "Label_WE_Ferien"
        Me.Label_WE_Ferien.Size = New System.Drawing.Size(178, 17)
        Me.Label_WE_Ferien.TabIndex = 141
        Me.Label_WE_Ferien.Text = "Am Wochenende/Ferien"
        Me.Label_WE_Ferien.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_WE_Teil5
        '
        Me.Check_WE_Teil5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Check_WE_Teil5.AutoSize = True
        Me.Check_WE_Teil5.BackColor = System.Drawing.Color.Transparent
        Me.Check_WE_Teil5.Enabled = False
        Me.Check_WE_Teil5.Location = New System.Drawing.Point(422, 144)
        Me.Check_WE_Teil5.Name = "Check_WE_Teil5"
        Me.Check_WE_Teil5.Size = New System.Drawing.Size(67, 17)
        Me.Check_WE_Teil5.TabIndex = 7
        Me.Check_WE_Teil5.Text = "bewertet"
        Me.Check_WE_Teil5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_WE_Teil5.UseVisualStyleBackColor = False
        '
        'Check_WE_Teil8
        '
        Me.Check_WE_Teil8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Check_WE_Teil8.AutoSize = True
        Me.Check_WE_Teil8.BackColor = System.Drawing.Color.Transparent
        Me.Check_WE_Teil8.Enabled = False
        Me.Check_WE_Teil8.Location = New System.Drawing.Point(422, 117)
        Me.Check_WE_Teil8.Name = "Check_WE_Teil8"
        Me.Check_WE_Teil8.Size = New System.Drawing.Size(67, 17)
        Me.Check_WE_Teil8.TabIndex = 5
        Me.Check_WE_Teil8.Text = "bewertet"
        Me.Check_WE_Teil8.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_WE_Teil8.UseVisualStyleBackColor = False
        '
        'Check_WE_Teil4
        '
        Me.Check_WE_Teil4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Check_WE_Teil4.AutoSize = True
        Me.Check_WE_Teil4.BackColor = System.Drawing.Color.Transparent
        Me.Check_WE_Teil4.Enabled = False
        Me.Check_WE_Teil4.Location = New System.Drawing.Point(422, 90)
        Me.Check_WE_Teil4.Name = "Check_WE_Teil4"
        Me.Check_WE_Teil4.Size = New System.Drawing.Size(67, 17)
        Me.Check_WE_Teil4.TabIndex = 3
        Me.Check_WE_Teil4.Text = "bewertet"
        Me.Check_WE_Teil4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Check_WE_Teil4.UseVisualStyleBackColor = False
        '
        'Hinweis_Gewerberaum_vorhanden
        '
        Me.Hinweis_Gewerberaum_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Hinweis_Gewerberaum_vorhanden.Location = New System.Drawing.Point(260, 234)
        Me.Hinweis_Gewerberaum_vorhanden.Name = "Hinweis_Gewerberaum_vorhanden"
        Me.Hinweis_Gewerberaum_vorhanden.Size = New System.Drawing.Size(277, 16)
        Me.Hinweis_Gewerberaum_vorhanden.TabIndex = 137
        Me.Hinweis_Gewerberaum_vorhanden.Text = "Verkaufseinrichtung/Gewerbebetrieb oder Gaststätte"
        Me.Hinweis_Gewerberaum_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Gewerberaum_Flaeche
        '
        Me.Text_Gewerberaum_Flaeche.Enabled = False
        Me.Text_Gewerberaum_Flaeche.Location = New System.Drawing.Point(239, 261)
        Me.Text_Gewerberaum_Flaeche.Maximum = New Decimal(New Integer() {450, 0, 0, 0})
        Me.Text_Gewerberaum_Flaeche.Name = "Text_Gewerberaum_Flaeche"
        Me.Text_Gewerberaum_Flaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Gewerberaum_Flaeche.TabIndex = 11
        Me.Text_Gewerberaum_Flaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(203, 263)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 13)
        Me.Label12.TabIndex = 136
        Me.Label12.Text = "[m²]"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Gewerberaum_Flaeche
        '
        Me.Label_Gewerberaum_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gewerberaum_Flaeche.Location = New System.Drawing.Point(23, 261)
        Me.Label_Gewerberaum_Flaeche.Name = "Label_Gewerberaum_Flaeche"
        Me.Label_Gewerberaum_Flaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Gewerberaum_Flaeche.TabIndex = 135
        Me.Label_Gewerberaum_Flaeche.Text = "Fläche Verkaufseinrichtung"
        Me.Label_Gewerberaum_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Gewerberaum_vorhanden
        '
        Me.Label_Gewerberaum_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gewerberaum_vorhanden.Location = New System.Drawing.Point(23, 234)
        Me.Label_Gewerberaum_vorhanden.Name = "Label_Gewerberaum_vorhanden"
        Me.Label_Gewerberaum_vorhanden.Size = New System.Drawing.Size(216, 16)
        Me.Label_Gewerberaum_vorhanden.TabIndex = 134
        Me.Label_Gewerberaum_vorhanden.Text = "Gekühlte Gewerberäume vorhanden"
        Me.Label_Gewerberaum_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Gewerberaum_vorhanden
        '
        Me.Check_Gewerberaum_vorhanden.AutoSize = True
        Me.Check_Gewerberaum_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Gewerberaum_vorhanden.Location = New System.Drawing.Point(239, 238)
        Me.Check_Gewerberaum_vorhanden.Name = "Check_Gewerberaum_vorhanden"
        Me.Check_Gewerberaum_vorhanden.Size = New System.Drawing.Size(15, 14)
        Me.Check_Gewerberaum_vorhanden.TabIndex = 10
        Me.Check_Gewerberaum_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Check_Gewerberaum_vorhanden.UseVisualStyleBackColor = False
        '
        'Hinweis_Serverraum_vorhanden
        '
        Me.Hinweis_Serverraum_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Hinweis_Serverraum_vorhanden.Location = New System.Drawing.Point(260, 170)
        Me.Hinweis_Serverraum_vorhanden.Name = "Hinweis_Serverraum_vorhanden"
        Me.Hinweis_Serverraum_vorhanden.Size = New System.Drawing.Size(277, 16)
        Me.Hinweis_Serverraum_vorhanden.TabIndex = 131
        Me.Hinweis_Serverraum_vorhanden.Text = "Nennleistung des Gerätes für den Kältebedarf < 12 kW"
        Me.Hinweis_Serverraum_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Serverraum_Flaeche
        '
        Me.Text_Serverraum_Flaeche.Enabled = False
        Me.Text_Serverraum_Flaeche.Location = New System.Drawing.Point(239, 197)
        Me.Text_Serverraum_Flaeche.Name = "Text_Serverraum_Flaeche"
        Me.Text_Serverraum_Flaeche.Size = New System.Drawing.Size(88, 20)
        Me.Text_Serverraum_Flaeche.TabIndex = 9
        Me.Text_Serverraum_Flaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(203, 199)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 13)
        Me.Label3.TabIndex = 130
        Me.Label3.Text = "[m²]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Serverraum_Flaeche
        '
        Me.Label_Serverraum_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Serverraum_Flaeche.Location = New System.Drawing.Point(23, 197)
        Me.Label_Serverraum_Flaeche.Name = "Label_Serverraum_Flaeche"
        Me.Label_Serverraum_Flaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Serverraum_Flaeche.TabIndex = 129
        Me.Label_Serverraum_Flaeche.Text = "Fläche Serverraum"
        Me.Label_Serverraum_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Serverraum_vorhanden
        '
        Me.Label_Serverraum_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Label_Serverraum_vorhanden.Location = New System.Drawing.Point(23, 170)
        Me.Label_Serverraum_vorhanden.Name = "Label_Serverraum_vorhanden"
        Me.Label_Serverraum_vorhanden.Size = New System.Drawing.Size(216, 16)
        Me.Label_Serverraum_vorhanden.TabIndex = 128
        Me.Label_Serverraum_vorhanden.Text = "Serverraum vorhanden"
        Me.Label_Serverraum_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Serverraum_vorhanden
        '
        Me.Check_Serverraum_vorhanden.AutoSize = True
        Me.Check_Serverraum_vorhanden.BackColor = System.Drawing.Color.Transparent
        Me.Check_Serverraum_vorhanden.Location = New System.Drawing.Point(239, 172)
        Me.Check_Serverraum_vorhanden.Name = "Check_Serverraum_vorhanden"
        Me.Check_Serverraum_vorhanden.Size = New System.Drawing.Size(15, 14)
        Me.Check_Serverraum_vorhanden.TabIndex = 8
        Me.Check_Serverraum_vorhanden.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Check_Serverraum_vorhanden.UseVisualStyleBackColor = False
        '
        'Label_Teil8
        '
        Me.Label_Teil8.BackColor = System.Drawing.Color.Transparent
        Me.Label_Teil8.Location = New System.Drawing.Point(23, 115)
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
        Me.Auswahl_Teil8.Location = New System.Drawing.Point(239, 115)
        Me.Auswahl_Teil8.Name = "Auswahl_Teil8"
        Me.Auswahl_Teil8.Size = New System.Drawing.Size(170, 21)
        Me.Auswahl_Teil8.TabIndex = 4
        '
        'Auswahl_Teil5
        '
        Me.Auswahl_Teil5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Teil5.DropDownHeight = 150
        Me.Auswahl_Teil5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Teil5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Teil5.IntegralHeight = False
        Me.Auswahl_Teil5.Location = New System.Drawing.Point(239, 142)
        Me.Auswahl_Teil5.Name = "Auswahl_Teil5"
        Me.Auswahl_Teil5.Size = New System.Drawing.Size(170, 21)
        Me.Auswahl_Teil5.TabIndex = 6
        '
        'Label_Teil5
        '
        Me.Label_Teil5.BackColor = System.Drawing.Color.Transparent
        Me.Label_Teil5.Location = New System.Drawing.Point(23, 142)
        Me.Label_Teil5.Name = "Label_Teil5"
        Me.Label_Teil5.Size = New System.Drawing.Size(113, 17)
        Me.Label_Teil5.TabIndex = 70
        Me.Label_Teil5.Text = "Heizung"
        Me.Label_Teil5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Teil4
        '
        Me.Label_Teil4.BackColor = System.Drawing.Color.Transparent
        Me.Label_Teil4.Location = New System.Drawing.Point(23, 88)
        Me.Label_Teil4.Name = "Label_Teil4"
        Me.Label_Teil4.Size = New System.Drawing.Size(113, 17)
        Me.Label_Teil4.TabIndex = 74
        Me.Label_Teil4.Text = "Beleuchtung"
        Me.Label_Teil4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Teil4
        '
        Me.Auswahl_Teil4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Teil4.DropDownHeight = 150
        Me.Auswahl_Teil4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Teil4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Teil4.IntegralHeight = False
        Me.Auswahl_Teil4.Location = New System.Drawing.Point(239, 88)
        Me.Auswahl_Teil4.Name = "Auswahl_Teil4"
        Me.Auswahl_Teil4.Size = New System.Drawing.Size(170, 21)
        Me.Auswahl_Teil4.TabIndex = 2
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Frame_Nachtabschaltung)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(636, 363)
        '
        'Frame_Nachtabschaltung
        '
        Me.Frame_Nachtabschaltung.Controls.Add(Me.Auswahl_Nachtabschaltung_Nicht_Nutzungstage)
        Me.Frame_Nachtabschaltung.Controls.Add(Me.Label_Nachtabschaltung_Nicht_Nutzungstage)
        Me.Frame_Nachtabschaltung.Controls.Add(Me.Auswahl_Nachtabschaltung_Nutzungstage)
        Me.Frame_Nachtabschaltung.Controls.Add(Me.Label_Nachtabschaltung_Nutzungstage)
        Me.Frame_Nachtabschaltung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Nachtabschaltung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Nachtabschaltung.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Nachtabschaltung.Name = "Frame_Nachtabschaltung"
        Me.Frame_Nachtabschaltung.Size = New System.Drawing.Size(636, 363)
        Me.Frame_Nachtabschaltung.TabIndex = 0
        Me.Frame_Nachtabschaltung.Text = "Nachtabschaltung"
        Me.Frame_Nachtabschaltung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Auswahl_Nachtabschaltung_Nicht_Nutzungstage
        '
        Me.Auswahl_Nachtabschaltung_Nicht_Nutzungstage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Nachtabschaltung_Nicht_Nutzungstage.DropDownHeight = 250
        Me.Auswahl_Nachtabschaltung_Nicht_Nutzungstage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Nachtabschaltung_Nicht_Nutzungstage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Nachtabschaltung_Nicht_Nutzungstage.IntegralHeight = False
        Me.Auswahl_Nachtabschaltung_Nicht_Nutzungstage.Location = New System.Drawing.Point(187, 84)
        Me.Auswahl_Nachtabschaltung_Nicht_Nutzungstage.Name = "Auswahl_Nachtabschaltung_Nicht_Nutzungstage"
        Me.Auswahl_Nachtabschaltung_Nicht_Nutzungstage.Size = New System.Drawing.Size(434, 21)
        Me.Auswahl_Nachtabschaltung_Nicht_Nutzungstage.TabIndex = 1
        '
        'Label_Nachtabschaltung_Nicht_Nutzungstage
        '
        Me.Label_Nachtabschaltung_Nicht_Nutzungstage.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nachtabschaltung_Nicht_Nutzungstage.Location = New System.Drawing.Point(23, 87)
        Me.Label_Nachtabschaltung_Nicht_Nutzungstage.Name = "Label_Nachtabschaltung_Nicht_Nutzungstage"
        Me.Label_Nachtabschaltung_Nicht_Nutzungstage.Size = New System.Drawing.Size(158, 50)
        Me.Label_Nachtabschaltung_Nicht_Nutzungstage.TabIndex = 91
        Me.Label_Nachtabschaltung_Nicht_Nutzungstage.Text = "Reduzierter Betrieb an Nicht-Nutzungstagen (Urlaub/Wochenende)"
        '
        'Auswahl_Nachtabschaltung_Nutzungstage
        '
        Me.Auswahl_Nachtabschaltung_Nutzungstage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Nachtabschaltung_Nutzungstage.DropDownHeight = 250
        Me.Auswahl_Nachtabschaltung_Nutzungstage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Nachtabschaltung_Nutzungstage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Nachtabschaltung_Nutzungstage.IntegralHeight = False
        Me.Auswahl_Nachtabschaltung_Nutzungstage.Location = New System.Drawing.Point(187, 34)
        Me.Auswahl_Nachtabschaltung_Nutzungstage.Name = "Auswahl_Nachtabschaltung_Nutzungstage"
        Me.Auswahl_Nachtabschaltung_Nutzungstage.Size = New System.Drawing.Size(434, 21)
        Me.Auswahl_Nachtabschaltung_Nutzungstage.TabIndex = 0
        '
        'Label_Nachtabschaltung_Nutzungstage
        '
        Me.Label_Nachtabschaltung_Nutzungstage.BackColor = System.Drawing.Color.Transparent
        Me.Label_Nachtabschaltung_Nutzungstage.Location = New System.Drawing.Point(23, 37)
        Me.Label_Nachtabschaltung_Nutzungstage.Name = "Label_Nachtabschaltung_Nutzungstage"
        Me.Label_Nachtabschaltung_Nutzungstage.Size = New System.Drawing.Size(158, 50)
        Me.Label_Nachtabschaltung_Nutzungstage.TabIndex = 89
        Me.Label_Nachtabschaltung_Nutzungstage.Text = "Reduzierter Betrieb an Nutzungstagen"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Frame_Fensterlueftung)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(636, 363)
        '
        'Frame_Fensterlueftung
        '
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Einheit_Personenbezogen)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label33)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Wert_Flaechenbezogen_Volumenstrom)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Wert_Personenbezogen_Volumenstrom)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Flaechenbezogen_Volumenstrom)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Personenbezogen_Volumenstrom)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Text_Einstufung_der_Dichtheit_Wert)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label10)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Einstufung_der_Dichtheit_Wert)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Fassaden_Wind)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Text_Anzahl_Personen)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Dichtheitspruefung_erfolgt)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Check_Dichtheitspruefung_erfolgt)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Anzahl_Personen)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Auswahl_Windabschirmungsklasse)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Windabschirmungsklasse)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Auswahl_Personenbelegung)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Auswahl_Fensterlueftung_Art)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Mindestaussenluftvolumenstrom)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Fensterlueftung_Art)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Auswahl_Mindestaussenluftvolumenstrom)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Personenbelegung)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Auswahl_Einstufung_der_Dichtheit)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Einstufung_der_Dichtheit)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Check_Fassaden_Wind)
        Me.Frame_Fensterlueftung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Fensterlueftung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Fensterlueftung.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Fensterlueftung.Name = "Frame_Fensterlueftung"
        Me.Frame_Fensterlueftung.Size = New System.Drawing.Size(636, 363)
        Me.Frame_Fensterlueftung.TabIndex = 0
        Me.Frame_Fensterlueftung.Text = "Fensterlüftung"
        Me.Frame_Fensterlueftung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Label_Einheit_Personenbezogen
        '
        Me.Label_Einheit_Personenbezogen.AutoSize = True
        Me.Label_Einheit_Personenbezogen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Einheit_Personenbezogen.Location = New System.Drawing.Point(318, 299)
        Me.Label_Einheit_Personenbezogen.Name = "Label_Einheit_Personenbezogen"
        Me.Label_Einheit_Personenbezogen.Size = New System.Drawing.Size(105, 13)
        Me.Label_Einheit_Personenbezogen.TabIndex = 161
        Me.Label_Einheit_Personenbezogen.Text = "m³ je Std und Person"
        Me.Label_Einheit_Personenbezogen.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(318, 325)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(50, 13)
        Me.Label33.TabIndex = 162
        Me.Label33.Text = "m³/(h*m²)"
        Me.Label33.Visible = False
        '
        'Wert_Flaechenbezogen_Volumenstrom
        '
        Me.Wert_Flaechenbezogen_Volumenstrom.BackColor = System.Drawing.Color.Transparent
        Me.Wert_Flaechenbezogen_Volumenstrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Wert_Flaechenbezogen_Volumenstrom.Location = New System.Drawing.Point(236, 326)
        Me.Wert_Flaechenbezogen_Volumenstrom.Name = "Wert_Flaechenbezogen_Volumenstrom"
        Me.Wert_Flaechenbezogen_Volumenstrom.Size = New System.Drawing.Size(76, 13)
        Me.Wert_Flaechenbezogen_Volumenstrom.TabIndex = 160
        Me.Wert_Flaechenbezogen_Volumenstrom.Text = "0,00"
        Me.Wert_Flaechenbezogen_Volumenstrom.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Wert_Flaechenbezogen_Volumenstrom.Visible = False
        '
        'Wert_Personenbezogen_Volumenstrom
        '
        Me.Wert_Personenbezogen_Volumenstrom.BackColor = System.Drawing.Color.Transparent
        Me.Wert_Personenbezogen_Volumenstrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Wert_Personenbezogen_Volumenstrom.Location = New System.Drawing.Point(236, 300)
        Me.Wert_Personenbezogen_Volumenstrom.Name = "Wert_Personenbezogen_Volumenstrom"
        Me.Wert_Personenbezogen_Volumenstrom.Size = New System.Drawing.Size(76, 13)
        Me.Wert_Personenbezogen_Volumenstrom.TabIndex = 159
        Me.Wert_Personenbezogen_Volumenstrom.Text = "0,00"
        Me.Wert_Personenbezogen_Volumenstrom.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Wert_Personenbezogen_Volumenstrom.Visible = False
        '
        'Label_Flaechenbezogen_Volumenstrom
        '
        Me.Label_Flaechenbezogen_Volumenstrom.BackColor = System.Drawing.Color.Transparent
        Me.Label_Flaechenbezogen_Volumenstrom.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Flaechenbezogen_Volumenstrom.Location = New System.Drawing.Point(23, 324)
        Me.Label_Flaechenbezogen_Volumenstrom.Name = "Label_Flaechenbezogen_Volumenstrom"
        Me.Label_Flaechenbezogen_Volumenstrom.Size = New System.Drawing.Size(126, 16)
        Me.Label_Flaechenbezogen_Volumenstrom.TabIndex = 158
        Me.Label_Flaechenbezogen_Volumenstrom.Text = "Flächenbezogen"
        Me.Label_Flaechenbezogen_Volumenstrom.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Flaechenbezogen_Volumenstrom.Visible = False
        '
        'Label_Personenbezogen_Volumenstrom
        '
        Me.Label_Personenbezogen_Volumenstrom.BackColor = System.Drawing.Color.Transparent
        Me.Label_Personenbezogen_Volumenstrom.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Personenbezogen_Volumenstrom.Location = New System.Drawing.Point(23, 297)
        Me.Label_Personenbezogen_Volumenstrom.Name = "Label_Personenbezogen_Volumenstrom"
        Me.Label_Personenbezogen_Volumenstrom.Size = New System.Drawing.Size(126, 16)
        Me.Label_Personenbezogen_Volumenstrom.TabIndex = 157
        Me.Label_Personenbezogen_Volumenstrom.Text = "Personenbezogen"
        Me.Label_Personenbezogen_Volumenstrom.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Personenbezogen_Volumenstrom.Visible = False
        '
        'Text_Einstufung_der_Dichtheit_Wert
        '
        Me.Text_Einstufung_der_Dichtheit_Wert.DecimalPlaces = 1
        Me.Text_Einstufung_der_Dichtheit_Wert.Enabled = False
        Me.Text_Einstufung_der_Dichtheit_Wert.Location = New System.Drawing.Point(239, 167)
        Me.Text_Einstufung_der_Dichtheit_Wert.Name = "Text_Einstufung_der_Dichtheit_Wert"
        Me.Text_Einstufung_der_Dichtheit_Wert.Size = New System.Drawing.Size(88, 20)
        Me.Text_Einstufung_der_Dichtheit_Wert.TabIndex = 5
        Me.Text_Einstufung_der_Dichtheit_Wert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(203, 170)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(30, 13)
        Me.Label10.TabIndex = 125
        Me.Label10.Text = "[1/h]"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Einstufung_der_Dichtheit_Wert
        '
        Me.Label_Einstufung_der_Dichtheit_Wert.BackColor = System.Drawing.Color.Transparent
        Me.Label_Einstufung_der_Dichtheit_Wert.Location = New System.Drawing.Point(23, 168)
        Me.Label_Einstufung_der_Dichtheit_Wert.Name = "Label_Einstufung_der_Dichtheit_Wert"
        Me.Label_Einstufung_der_Dichtheit_Wert.Size = New System.Drawing.Size(216, 16)
        Me.Label_Einstufung_der_Dichtheit_Wert.TabIndex = 124
        Me.Label_Einstufung_der_Dichtheit_Wert.Text = "Gemessen bei 50 Pa Druckdifferenz"
        Me.Label_Einstufung_der_Dichtheit_Wert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Fassaden_Wind
        '
        Me.Label_Fassaden_Wind.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fassaden_Wind.Location = New System.Drawing.Point(23, 62)
        Me.Label_Fassaden_Wind.Name = "Label_Fassaden_Wind"
        Me.Label_Fassaden_Wind.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fassaden_Wind.TabIndex = 123
        Me.Label_Fassaden_Wind.Text = "Mehrere Fassaden dem Wind ausgesetzt"
        Me.Label_Fassaden_Wind.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Anzahl_Personen
        '
        Me.Text_Anzahl_Personen.Location = New System.Drawing.Point(518, 267)
        Me.Text_Anzahl_Personen.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Anzahl_Personen.Name = "Text_Anzahl_Personen"
        Me.Text_Anzahl_Personen.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Personen.TabIndex = 8
        Me.Text_Anzahl_Personen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Anzahl_Personen.Visible = False
        '
        'Label_Dichtheitspruefung_erfolgt
        '
        Me.Label_Dichtheitspruefung_erfolgt.BackColor = System.Drawing.Color.Transparent
        Me.Label_Dichtheitspruefung_erfolgt.Location = New System.Drawing.Point(23, 115)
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
        Me.Check_Dichtheitspruefung_erfolgt.Location = New System.Drawing.Point(239, 119)
        Me.Check_Dichtheitspruefung_erfolgt.Name = "Check_Dichtheitspruefung_erfolgt"
        Me.Check_Dichtheitspruefung_erfolgt.Size = New System.Drawing.Size(15, 14)
        Me.Check_Dichtheitspruefung_erfolgt.TabIndex = 3
        Me.Check_Dichtheitspruefung_erfolgt.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Check_Dichtheitspruefung_erfolgt.UseVisualStyleBackColor = False
        '
        'Label_Anzahl_Personen
        '
        Me.Label_Anzahl_Personen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Anzahl_Personen.Location = New System.Drawing.Point(427, 271)
        Me.Label_Anzahl_Personen.Name = "Label_Anzahl_Personen"
        Me.Label_Anzahl_Personen.Size = New System.Drawing.Size(85, 13)
        Me.Label_Anzahl_Personen.TabIndex = 119
        Me.Label_Anzahl_Personen.Text = "Personen [Stk]"
        Me.Label_Anzahl_Personen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Anzahl_Personen.Visible = False
        '
        'Auswahl_Windabschirmungsklasse
        '
        Me.Auswahl_Windabschirmungsklasse.DropDownHeight = 250
        Me.Auswahl_Windabschirmungsklasse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Windabschirmungsklasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Windabschirmungsklasse.IntegralHeight = False
        Me.Auswahl_Windabschirmungsklasse.Location = New System.Drawing.Point(239, 87)
        Me.Auswahl_Windabschirmungsklasse.Name = "Auswahl_Windabschirmungsklasse"
        Me.Auswahl_Windabschirmungsklasse.Size = New System.Drawing.Size(367, 21)
        Me.Auswahl_Windabschirmungsklasse.TabIndex = 2
        '
        'Label_Windabschirmungsklasse
        '
        Me.Label_Windabschirmungsklasse.BackColor = System.Drawing.Color.Transparent
        Me.Label_Windabschirmungsklasse.Location = New System.Drawing.Point(23, 88)
        Me.Label_Windabschirmungsklasse.Name = "Label_Windabschirmungsklasse"
        Me.Label_Windabschirmungsklasse.Size = New System.Drawing.Size(216, 16)
        Me.Label_Windabschirmungsklasse.TabIndex = 120
        Me.Label_Windabschirmungsklasse.Text = "Windabschirmklasse"
        Me.Label_Windabschirmungsklasse.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Personenbelegung
        '
        Me.Auswahl_Personenbelegung.DropDownHeight = 250
        Me.Auswahl_Personenbelegung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Personenbelegung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Personenbelegung.IntegralHeight = False
        Me.Auswahl_Personenbelegung.Location = New System.Drawing.Point(239, 267)
        Me.Auswahl_Personenbelegung.Name = "Auswahl_Personenbelegung"
        Me.Auswahl_Personenbelegung.Size = New System.Drawing.Size(182, 21)
        Me.Auswahl_Personenbelegung.TabIndex = 7
        Me.Auswahl_Personenbelegung.Visible = False
        '
        'Auswahl_Fensterlueftung_Art
        '
        Me.Auswahl_Fensterlueftung_Art.DropDownHeight = 250
        Me.Auswahl_Fensterlueftung_Art.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Fensterlueftung_Art.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Fensterlueftung_Art.IntegralHeight = False
        Me.Auswahl_Fensterlueftung_Art.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Fensterlueftung_Art.Name = "Auswahl_Fensterlueftung_Art"
        Me.Auswahl_Fensterlueftung_Art.Size = New System.Drawing.Size(367, 21)
        Me.Auswahl_Fensterlueftung_Art.TabIndex = 0
        '
        'Label_Mindestaussenluftvolumenstrom
        '
        Me.Label_Mindestaussenluftvolumenstrom.BackColor = System.Drawing.Color.Transparent
        Me.Label_Mindestaussenluftvolumenstrom.Location = New System.Drawing.Point(23, 241)
        Me.Label_Mindestaussenluftvolumenstrom.Name = "Label_Mindestaussenluftvolumenstrom"
        Me.Label_Mindestaussenluftvolumenstrom.Size = New System.Drawing.Size(216, 16)
        Me.Label_Mindestaussenluftvolumenstrom.TabIndex = 110
        Me.Label_Mindestaussenluftvolumenstrom.Text = "Mindestaussenluftvolumenstrom"
        Me.Label_Mindestaussenluftvolumenstrom.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Mindestaussenluftvolumenstrom.Visible = False
        '
        'Label_Fensterlueftung_Art
        '
        Me.Label_Fensterlueftung_Art.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fensterlueftung_Art.Location = New System.Drawing.Point(23, 35)
        Me.Label_Fensterlueftung_Art.Name = "Label_Fensterlueftung_Art"
        Me.Label_Fensterlueftung_Art.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fensterlueftung_Art.TabIndex = 119
        Me.Label_Fensterlueftung_Art.Text = "Verbindung der Zone zur Außenluft"
        Me.Label_Fensterlueftung_Art.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Mindestaussenluftvolumenstrom
        '
        Me.Auswahl_Mindestaussenluftvolumenstrom.DropDownHeight = 250
        Me.Auswahl_Mindestaussenluftvolumenstrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Mindestaussenluftvolumenstrom.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Mindestaussenluftvolumenstrom.IntegralHeight = False
        Me.Auswahl_Mindestaussenluftvolumenstrom.Location = New System.Drawing.Point(239, 240)
        Me.Auswahl_Mindestaussenluftvolumenstrom.Name = "Auswahl_Mindestaussenluftvolumenstrom"
        Me.Auswahl_Mindestaussenluftvolumenstrom.Size = New System.Drawing.Size(182, 21)
        Me.Auswahl_Mindestaussenluftvolumenstrom.TabIndex = 6
        Me.Auswahl_Mindestaussenluftvolumenstrom.Visible = False
        '
        'Label_Personenbelegung
        '
        Me.Label_Personenbelegung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Personenbelegung.Location = New System.Drawing.Point(23, 268)
        Me.Label_Personenbelegung.Name = "Label_Personenbelegung"
        Me.Label_Personenbelegung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Personenbelegung.TabIndex = 112
        Me.Label_Personenbelegung.Text = "Personenbelegung"
        Me.Label_Personenbelegung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_Personenbelegung.Visible = False
        '
        'Auswahl_Einstufung_der_Dichtheit
        '
        Me.Auswahl_Einstufung_der_Dichtheit.DropDownHeight = 250
        Me.Auswahl_Einstufung_der_Dichtheit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Einstufung_der_Dichtheit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Einstufung_der_Dichtheit.IntegralHeight = False
        Me.Auswahl_Einstufung_der_Dichtheit.Location = New System.Drawing.Point(239, 140)
        Me.Auswahl_Einstufung_der_Dichtheit.Name = "Auswahl_Einstufung_der_Dichtheit"
        Me.Auswahl_Einstufung_der_Dichtheit.Size = New System.Drawing.Size(367, 21)
        Me.Auswahl_Einstufung_der_Dichtheit.TabIndex = 4
        '
        'Label_Einstufung_der_Dichtheit
        '
        Me.Label_Einstufung_der_Dichtheit.BackColor = System.Drawing.Color.Transparent
        Me.Label_Einstufung_der_Dichtheit.Location = New System.Drawing.Point(23, 141)
        Me.Label_Einstufung_der_Dichtheit.Name = "Label_Einstufung_der_Dichtheit"
        Me.Label_Einstufung_der_Dichtheit.Size = New System.Drawing.Size(216, 16)
        Me.Label_Einstufung_der_Dichtheit.TabIndex = 118
        Me.Label_Einstufung_der_Dichtheit.Text = "Einstufung Dichtheit"
        Me.Label_Einstufung_der_Dichtheit.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Fassaden_Wind
        '
        Me.Check_Fassaden_Wind.AutoSize = True
        Me.Check_Fassaden_Wind.BackColor = System.Drawing.Color.Transparent
        Me.Check_Fassaden_Wind.Location = New System.Drawing.Point(239, 66)
        Me.Check_Fassaden_Wind.Name = "Check_Fassaden_Wind"
        Me.Check_Fassaden_Wind.Size = New System.Drawing.Size(15, 14)
        Me.Check_Fassaden_Wind.TabIndex = 1
        Me.Check_Fassaden_Wind.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Check_Fassaden_Wind.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.Frame_Warmwasser)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(636, 363)
        '
        'Frame_Warmwasser
        '
        Me.Frame_Warmwasser.Controls.Add(Me.Label_Bezugsflaeche_Aktiv)
        Me.Frame_Warmwasser.Controls.Add(Me.Check_Bezugsflaeche_Aktiv)
        Me.Frame_Warmwasser.Controls.Add(Me.Text_Bezugsflaeche_Wert)
        Me.Frame_Warmwasser.Controls.Add(Me.Label7)
        Me.Frame_Warmwasser.Controls.Add(Me.Label_Bezugsflaeche_Wert)
        Me.Frame_Warmwasser.Controls.Add(Me.Text_Menge_Nutzungsbezug)
        Me.Frame_Warmwasser.Controls.Add(Me.Label_Einheit_Nutzungsbezug)
        Me.Frame_Warmwasser.Controls.Add(Me.Label_Menge_Nutzungsbezug)
        Me.Frame_Warmwasser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Warmwasser.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Frame_Warmwasser.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Warmwasser.Name = "Frame_Warmwasser"
        Me.Frame_Warmwasser.Size = New System.Drawing.Size(636, 363)
        Me.Frame_Warmwasser.TabIndex = 0
        Me.Frame_Warmwasser.Text = "Warmwasser"
        Me.Frame_Warmwasser.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Label_Bezugsflaeche_Aktiv
        '
        Me.Label_Bezugsflaeche_Aktiv.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bezugsflaeche_Aktiv.Location = New System.Drawing.Point(23, 63)
        Me.Label_Bezugsflaeche_Aktiv.Name = "Label_Bezugsflaeche_Aktiv"
        Me.Label_Bezugsflaeche_Aktiv.Size = New System.Drawing.Size(216, 16)
        Me.Label_Bezugsflaeche_Aktiv.TabIndex = 158
        Me.Label_Bezugsflaeche_Aktiv.Text = "Bezugsfläche ungleich Zonenfläche"
        Me.Label_Bezugsflaeche_Aktiv.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Bezugsflaeche_Aktiv
        '
        Me.Check_Bezugsflaeche_Aktiv.AutoSize = True
        Me.Check_Bezugsflaeche_Aktiv.BackColor = System.Drawing.Color.Transparent
        Me.Check_Bezugsflaeche_Aktiv.Location = New System.Drawing.Point(239, 67)
        Me.Check_Bezugsflaeche_Aktiv.Name = "Check_Bezugsflaeche_Aktiv"
        Me.Check_Bezugsflaeche_Aktiv.Size = New System.Drawing.Size(15, 14)
        Me.Check_Bezugsflaeche_Aktiv.TabIndex = 154
        Me.Check_Bezugsflaeche_Aktiv.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Check_Bezugsflaeche_Aktiv.UseVisualStyleBackColor = False
        '
        'Text_Bezugsflaeche_Wert
        '
        Me.Text_Bezugsflaeche_Wert.DecimalPlaces = 2
        Me.Text_Bezugsflaeche_Wert.Location = New System.Drawing.Point(239, 91)
        Me.Text_Bezugsflaeche_Wert.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Bezugsflaeche_Wert.Name = "Text_Bezugsflaeche_Wert"
        Me.Text_Bezugsflaeche_Wert.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bezugsflaeche_Wert.TabIndex = 155
        Me.Text_Bezugsflaeche_Wert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(333, 93)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 13)
        Me.Label7.TabIndex = 156
        Me.Label7.Text = "[m²]"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Bezugsflaeche_Wert
        '
        Me.Label_Bezugsflaeche_Wert.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bezugsflaeche_Wert.Location = New System.Drawing.Point(23, 91)
        Me.Label_Bezugsflaeche_Wert.Name = "Label_Bezugsflaeche_Wert"
        Me.Label_Bezugsflaeche_Wert.Size = New System.Drawing.Size(216, 16)
        Me.Label_Bezugsflaeche_Wert.TabIndex = 157
        Me.Label_Bezugsflaeche_Wert.Text = "Bezugsfläche"
        Me.Label_Bezugsflaeche_Wert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Menge_Nutzungsbezug
        '
        Me.Text_Menge_Nutzungsbezug.Location = New System.Drawing.Point(239, 35)
        Me.Text_Menge_Nutzungsbezug.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Menge_Nutzungsbezug.Name = "Text_Menge_Nutzungsbezug"
        Me.Text_Menge_Nutzungsbezug.Size = New System.Drawing.Size(88, 20)
        Me.Text_Menge_Nutzungsbezug.TabIndex = 0
        Me.Text_Menge_Nutzungsbezug.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Einheit_Nutzungsbezug
        '
        Me.Label_Einheit_Nutzungsbezug.AutoSize = True
        Me.Label_Einheit_Nutzungsbezug.BackColor = System.Drawing.Color.Transparent
        Me.Label_Einheit_Nutzungsbezug.Location = New System.Drawing.Point(333, 37)
        Me.Label_Einheit_Nutzungsbezug.Name = "Label_Einheit_Nutzungsbezug"
        Me.Label_Einheit_Nutzungsbezug.Size = New System.Drawing.Size(93, 13)
        Me.Label_Einheit_Nutzungsbezug.TabIndex = 139
        Me.Label_Einheit_Nutzungsbezug.Text = "[Anzahl Personen]"
        Me.Label_Einheit_Nutzungsbezug.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label_Menge_Nutzungsbezug
        '
        Me.Label_Menge_Nutzungsbezug.BackColor = System.Drawing.Color.Transparent
        Me.Label_Menge_Nutzungsbezug.Location = New System.Drawing.Point(23, 35)
        Me.Label_Menge_Nutzungsbezug.Name = "Label_Menge_Nutzungsbezug"
        Me.Label_Menge_Nutzungsbezug.Size = New System.Drawing.Size(216, 16)
        Me.Label_Menge_Nutzungsbezug.TabIndex = 140
        Me.Label_Menge_Nutzungsbezug.Text = "Menge Nutzungsbezug"
        Me.Label_Menge_Nutzungsbezug.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl1.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(660, 406)
        Me.UltraTabControl1.Style = CType(4, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.UltraTabControl1.TabHeaderAreaAppearance = Appearance1
        Me.UltraTabControl1.TabIndex = 1
        Me.UltraTabControl1.TabPageMargins.Bottom = 10
        Me.UltraTabControl1.TabPageMargins.Left = 10
        Me.UltraTabControl1.TabPageMargins.Right = 10
        Me.UltraTabControl1.TabPageMargins.Top = 10
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Allgemeines"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Versorgungsbereiche"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Nachtabschaltung"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Fensterlüftung"
        UltraTab5.Key = "TWW"
        UltraTab5.TabPage = Me.UltraTabPageControl6
        UltraTab5.Text = "Warmwasser"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5})
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(636, 363)
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(764, 363)
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(764, 363)
        '
        'Button_OK
        '
        Me.Button_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_OK.Location = New System.Drawing.Point(562, 12)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.TabIndex = 15
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.Location = New System.Drawing.Point(446, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 14
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Label_Bezeichnung
        '
        Me.Label_Bezeichnung.AutoSize = True
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(17, 20)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.TabIndex = 16
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        '
        'CheckAktiv
        '
        Me.CheckAktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckAktiv.AutoSize = True
        Me.CheckAktiv.Location = New System.Drawing.Point(304, 15)
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.Size = New System.Drawing.Size(50, 17)
        Me.CheckAktiv.TabIndex = 12
        Me.CheckAktiv.Text = "Aktiv"
        Me.CheckAktiv.UseVisualStyleBackColor = True
        Me.CheckAktiv.Visible = False
        '
        'Text_Bezeichnung
        '
        Me.Text_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Bezeichnung.Enabled = False
        Me.Text_Bezeichnung.Location = New System.Drawing.Point(110, 17)
        Me.Text_Bezeichnung.Name = "Text_Bezeichnung"
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(327, 20)
        Me.Text_Bezeichnung.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(244, 327)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(340, 13)
        Me.Label6.TabIndex = 203
        Me.Label6.Text = "Hinweis: Hier ist nur der exponierten Umfang gegen Außenluft gemeint."
        '
        'Form_Projekt_18599_NWB_EZM_Zone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(684, 561)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Controls.Add(Me.CheckAktiv)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Name = "Form_Projekt_18599_NWB_EZM_Zone"
        Me.Text = "Ein-Zonen-Modell"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Allgemeines.ResumeLayout(False)
        Me.Frame_Allgemeines.PerformLayout()
        CType(Me.Text_Nutzflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Nettoflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Lueftungsvolumen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Bruttovolumen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Sohlenumfang, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Bruttoflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Geschosse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Hoehe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Breite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Laenge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Frame_Anlagentechnik, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Anlagentechnik.ResumeLayout(False)
        Me.Frame_Anlagentechnik.PerformLayout()
        CType(Me.Text_Gewerberaum_Flaeche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Serverraum_Flaeche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Frame_Nachtabschaltung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Nachtabschaltung.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Frame_Fensterlueftung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Fensterlueftung.ResumeLayout(False)
        Me.Frame_Fensterlueftung.PerformLayout()
        CType(Me.Text_Einstufung_der_Dichtheit_Wert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Anzahl_Personen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.Frame_Warmwasser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame_Warmwasser.ResumeLayout(False)
        Me.Frame_Warmwasser.PerformLayout()
        CType(Me.Text_Bezugsflaeche_Wert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Menge_Nutzungsbezug, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
