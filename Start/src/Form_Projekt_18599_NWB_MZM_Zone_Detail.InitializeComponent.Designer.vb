Partial Class Form_Projekt_18599_NWB_MZM_Zone_Detail
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab11 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab12 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab13 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.Auswahl_Einstufung_der_Dichtheit = New System.Windows.Forms.ComboBox()
        Me.Label_Einstufung_der_Dichtheit = New System.Windows.Forms.Label()
        Me.Check_Fassaden_Wind = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label_Einstufung_der_Dichtheit_Wert = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label_Abluftvolumen = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label_Zuluftvolumen = New System.Windows.Forms.Label()
        Me.Label_Luftaustausch_vorhanden = New System.Windows.Forms.Label()
        Me.Check_Luftaustausch_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Auswahl_Luftaustausch_Zone = New System.Windows.Forms.ComboBox()
        Me.Label_Luftaustausch_Zone = New System.Windows.Forms.Label()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Warmwasser = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_RichtwerteWW_Bezug = New System.Windows.Forms.ComboBox()
        Me.Label_RichtwerteWW_Bezug = New System.Windows.Forms.Label()
        Me.Auswahl_RichtwerteWW_Nutzung = New System.Windows.Forms.ComboBox()
        Me.Label_RichtwerteWW_Nutzung = New System.Windows.Forms.Label()
        Me.Label_Sohlenumfang = New System.Windows.Forms.Label()
        Me.Text_Sohlenumfang = New System.Windows.Forms.NumericUpDown()
        Me.Text_Geschosse = New System.Windows.Forms.NumericUpDown()
        Me.Text_Hoehe = New System.Windows.Forms.NumericUpDown()
        Me.Text_Breite = New System.Windows.Forms.NumericUpDown()
        Me.Text_Laenge = New System.Windows.Forms.NumericUpDown()
        Me.Text_Lueftungsvolumen = New System.Windows.Forms.NumericUpDown()
        Me.Text_Bruttovolumen = New System.Windows.Forms.NumericUpDown()
        Me.Text_Bruttoflaeche = New System.Windows.Forms.NumericUpDown()
        Me.Text_Einstufung_der_Dichtheit_Wert = New System.Windows.Forms.NumericUpDown()
        Me.Text_Abluftvolumen = New System.Windows.Forms.NumericUpDown()
        Me.Text_Zuluftvolumen = New System.Windows.Forms.NumericUpDown()
        Me.Auswahl_Waermezufuhr = New System.Windows.Forms.ComboBox()
        Me.Label_Waermezufuhr = New System.Windows.Forms.Label()
        Me.Text_Anzahl_Personen = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anzahl_Personen = New System.Windows.Forms.Label()
        Me.Label_Konditonierung = New System.Windows.Forms.Label()
        Me.Auswahl_Konditonierung = New System.Windows.Forms.ComboBox()
        Me.Check_WE_Beleuchtung = New System.Windows.Forms.CheckBox()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Check_WE_Klima = New System.Windows.Forms.CheckBox()
        Me.Check_WE_Luftaufbereitung = New System.Windows.Forms.CheckBox()
        Me.Frame_Wochenende = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Waermequelle_Personen = New System.Windows.Forms.Label()
        Me.Label_Waermequelle_WE_Betrieb = New System.Windows.Forms.Label()
        Me.Check_Aktiv_WQ_Stofftransport_WE = New System.Windows.Forms.CheckBox()
        Me.Label_Waermequelle_Stofftransport = New System.Windows.Forms.Label()
        Me.Check_Aktiv_WQ_Geraete_WE = New System.Windows.Forms.CheckBox()
        Me.Label_Waermequelle_Geraete = New System.Windows.Forms.Label()
        Me.Check_Aktiv_WQ_Personen_WE = New System.Windows.Forms.CheckBox()
        Me.Check_Aktiv_WQ_Stofftransport_Normal = New System.Windows.Forms.CheckBox()
        Me.Check_Aktiv_WQ_Geraete_Normal = New System.Windows.Forms.CheckBox()
        Me.Check_Aktiv_WQ_Personen_Normal = New System.Windows.Forms.CheckBox()
        Me.Label_Waermequelle_Normalbetrieb = New System.Windows.Forms.Label()
        Me.Auswahl_Nutzungsprofil_WE = New System.Windows.Forms.ComboBox()
        Me.Label_Nutzungsprofil_WE = New System.Windows.Forms.Label()
        Me.Text_Menge_Nutzungsbezug = New System.Windows.Forms.NumericUpDown()
        Me.Label_Einheit_Nutzungsbezug = New System.Windows.Forms.Label()
        Me.Label_Menge_Nutzungsbezug = New System.Windows.Forms.Label()
        Me.Auswahl_Raum_Solltemperatur = New System.Windows.Forms.ComboBox()
        Me.Label_Raum_Solltemperatur = New System.Windows.Forms.Label()
        Me.Button_Berechnen_Nettovolumen = New System.Windows.Forms.Button()
        Me.Button_Berechnen_Bruttovolumen = New System.Windows.Forms.Button()
        Me.Einheit_Flaechenbezogen = New System.Windows.Forms.Label()
        Me.Einheit_Nutzungsbezogen = New System.Windows.Forms.Label()
        Me.Label_Flaechenbezogen = New System.Windows.Forms.Label()
        Me.Label_Nutzungsbezogen = New System.Windows.Forms.Label()
        Me.Wert_Flaechenbezogen = New System.Windows.Forms.Label()
        Me.Wert_Nutzungsbezogen = New System.Windows.Forms.Label()
        Me.Label_WE_Ferien = New System.Windows.Forms.Label()
        Me.Check_WE_KWK = New System.Windows.Forms.CheckBox()
        Me.Check_WE_Heizung = New System.Windows.Forms.CheckBox()
        Me.Check_WE_Warmwasser = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Auswahl_Heizung_Detailwerte = New System.Windows.Forms.Button()
        Me.Auswahl_Beleuchtung_Detailwerte = New System.Windows.Forms.Button()
        Me.Auswahl_Luftaufbereitung_Detailwerte = New System.Windows.Forms.Button()
        Me.Auswahl_Warmwasser_Detailwerte = New System.Windows.Forms.Button()
        Me.Auswahl_Klima_Detailwerte = New System.Windows.Forms.Button()
        Me.Auswahl_KWK_Detailwerte = New System.Windows.Forms.Button()
        Me.Check_Wochenendnutzung = New System.Windows.Forms.CheckBox()
        Me.Text_Nettoflaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label_Nettogrundflaeche = New System.Windows.Forms.Label()
        Me.Wert_Flaechenbezogen_Volumenstrom = New System.Windows.Forms.Label()
        Me.Wert_Personenbezogen_Volumenstrom = New System.Windows.Forms.Label()
        Me.Label_Flaechenbezogen_Volumenstrom = New System.Windows.Forms.Label()
        Me.Label_Personenbezogen_Volumenstrom = New System.Windows.Forms.Label()
        Me.Label_Einheit_Personenbezogen = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label_Bezugsflaeche_Aktiv = New System.Windows.Forms.Label()
        Me.Check_Bezugsflaeche_Aktiv = New System.Windows.Forms.CheckBox()
        Me.Text_Bezugsflaeche_Wert = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label_Bezugsflaeche_Wert = New System.Windows.Forms.Label()
        Me.Text_Wert_WQ_Geraete_WE = New System.Windows.Forms.NumericUpDown()
        Me.Text_Wert_WQ_Stofftransport_WE = New System.Windows.Forms.NumericUpDown()
        Me.Text_Wert_WQ_Personen_WE = New System.Windows.Forms.NumericUpDown()
        Me.Check_Aktiv_Mindestaussenluftvolumenstrom_WE = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Beleuchtung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Warmwasser = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Heizung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraTabPageControl11 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Luftaufbereitung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraTabPageControl12 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Klima = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraTabPageControl13 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_KWK = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Anteil_Beleuchtung_1 = New System.Windows.Forms.NumericUpDown()
        Me.Text_Anteil_Warmwasser_1 = New System.Windows.Forms.NumericUpDown()
        Me.Text_Anteil_Heizung_1 = New System.Windows.Forms.NumericUpDown()
        Me.Text_Anteil_Luftaufbereitung_1 = New System.Windows.Forms.NumericUpDown()
        Me.Text_Anteil_Klima_1 = New System.Windows.Forms.NumericUpDown()
        Me.Text_Anteil_KWK_1 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anteil_1 = New System.Windows.Forms.Label()
        Me.Label_Anteil_2 = New System.Windows.Forms.Label()
        Me.Label_Anteil_3 = New System.Windows.Forms.Label()
        Me.Label_Anteil_4 = New System.Windows.Forms.Label()
        Me.Label_Anteil_5 = New System.Windows.Forms.Label()
        Me.Label_Anteil_6 = New System.Windows.Forms.Label()
        Me.Text_Anteil_Warmwasser_5 = New System.Windows.Forms.NumericUpDown()
        Me.Auswahl_Warmwasser_5 = New System.Windows.Forms.ComboBox()
        Me.Label_Warmwasser_5 = New System.Windows.Forms.Label()
        Me.Text_Anteil_Warmwasser_4 = New System.Windows.Forms.NumericUpDown()
        Me.Auswahl_Warmwasser_4 = New System.Windows.Forms.ComboBox()
        Me.Label_Warmwasser_4 = New System.Windows.Forms.Label()
        Me.Text_Anteil_Warmwasser_3 = New System.Windows.Forms.NumericUpDown()
        Me.Auswahl_Warmwasser_3 = New System.Windows.Forms.ComboBox()
        Me.Label_Warmwasser_3 = New System.Windows.Forms.Label()
        Me.Text_Anteil_Warmwasser_2 = New System.Windows.Forms.NumericUpDown()
        Me.Auswahl_Warmwasser_2 = New System.Windows.Forms.ComboBox()
        Me.Label_Warmwasser_2 = New System.Windows.Forms.Label()
        Me.Text_Anteil_Heizung_5 = New System.Windows.Forms.NumericUpDown()
        Me.Auswahl_Heizung_5 = New System.Windows.Forms.ComboBox()
        Me.Label_Heizung_5 = New System.Windows.Forms.Label()
        Me.Text_Anteil_Heizung_4 = New System.Windows.Forms.NumericUpDown()
        Me.Auswahl_Heizung_4 = New System.Windows.Forms.ComboBox()
        Me.Label_Heizung_4 = New System.Windows.Forms.Label()
        Me.Text_Anteil_Heizung_3 = New System.Windows.Forms.NumericUpDown()
        Me.Auswahl_Heizung_3 = New System.Windows.Forms.ComboBox()
        Me.Label_Heizung_3 = New System.Windows.Forms.Label()
        Me.Text_Anteil_Heizung_2 = New System.Windows.Forms.NumericUpDown()
        Me.Auswahl_Heizung_2 = New System.Windows.Forms.ComboBox()
        Me.Label_Heizung_2 = New System.Windows.Forms.Label()
        Me.Text_Nutzflaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label_Nutzflaeche = New System.Windows.Forms.Label()
        Me.Text_Anzahl_Geschosse_San = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label_Anzahl_Geschosse_San = New System.Windows.Forms.Label()
        Me.Text_Hoehe_San = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label_Hoehe_San = New System.Windows.Forms.Label()
        Me.Text_Laenge_San = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label_Laenge_San = New System.Windows.Forms.Label()
        Me.Text_Nettogrundflaeche_San = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label_Nettogrundflaeche_San = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CheckAktiv = New System.Windows.Forms.CheckBox()
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label_Bezeichnung = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label_Nutzungsprofil_Normal = New System.Windows.Forms.Label()
        Me.Auswahl_Nutzungsprofil_Normal = New System.Windows.Forms.ComboBox()
        Me.Label_Bruttovolumen = New System.Windows.Forms.Label()
        Me.Label_Flaeche = New System.Windows.Forms.Label()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.Label_Warmwasser_1 = New System.Windows.Forms.Label()
        Me.Auswahl_Warmwasser_1 = New System.Windows.Forms.ComboBox()
        Me.Label_Klima_1 = New System.Windows.Forms.Label()
        Me.Auswahl_Klima_1 = New System.Windows.Forms.ComboBox()
        Me.Label_Beleuchtung_1 = New System.Windows.Forms.Label()
        Me.Auswahl_Beleuchtung_1 = New System.Windows.Forms.ComboBox()
        Me.Label_Luftaufbereitung_1 = New System.Windows.Forms.Label()
        Me.Auswahl_Luftaufbereitung_1 = New System.Windows.Forms.ComboBox()
        Me.Label_Heizung_1 = New System.Windows.Forms.Label()
        Me.Auswahl_Heizung_1 = New System.Windows.Forms.ComboBox()
        Me.Label_KWK_1 = New System.Windows.Forms.Label()
        Me.Auswahl_KWK_1 = New System.Windows.Forms.ComboBox()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_Lueftungsvolumen = New System.Windows.Forms.Label()
        Me.Check_Flaeche_Volumen = New System.Windows.Forms.CheckBox()
        Me.Frame_Anlagentechnik = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Frame_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Charakteristische_Angaben_Hoehe = New System.Windows.Forms.Label()
        Me.Label_Charakteristische_Angaben_Breite = New System.Windows.Forms.Label()
        Me.Label_Charakteristische_Angaben_Laenge = New System.Windows.Forms.Label()
        Me.Label_Charakteristische_Angaben = New System.Windows.Forms.Label()
        Me.Text_Bauart_Wert = New System.Windows.Forms.TextBox()
        Me.Auswahl_Bauart = New System.Windows.Forms.ComboBox()
        Me.Label_Bauart = New System.Windows.Forms.Label()
        Me.Label_Charakteristische_Angaben_Geschosse = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Nachtabschaltung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Nachtabschaltung_Nicht_Nutzungstage = New System.Windows.Forms.ComboBox()
        Me.Label_Nachtabschaltung_Nicht_Nutzungstage = New System.Windows.Forms.Label()
        Me.Auswahl_Nachtabschaltung_Nutzungstage = New System.Windows.Forms.ComboBox()
        Me.Label_Nachtabschaltung_Nutzungstage = New System.Windows.Forms.Label()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Fensterlueftung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Frame_Luftaustausch = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Personenbelegung = New System.Windows.Forms.ComboBox()
        Me.Label_Personenbelegung = New System.Windows.Forms.Label()
        Me.Auswahl_Mindestaussenluftvolumenstrom = New System.Windows.Forms.ComboBox()
        Me.Label_Mindestaussenluftvolumenstrom = New System.Windows.Forms.Label()
        Me.Label_Fassaden_Wind = New System.Windows.Forms.Label()
        Me.Label_Dichtheitspruefung_erfolgt = New System.Windows.Forms.Label()
        Me.Check_Dichtheitspruefung_erfolgt = New System.Windows.Forms.CheckBox()
        Me.Auswahl_Windabschirmungsklasse = New System.Windows.Forms.ComboBox()
        Me.Label_Windabschirmungsklasse = New System.Windows.Forms.Label()
        Me.Auswahl_Fensterlueftung_Art = New System.Windows.Forms.ComboBox()
        Me.Label_Fensterlueftung_Art = New System.Windows.Forms.Label()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.CheckAktiv.Name = "CheckAktiv"
        Me.CheckAktiv.AutoSize = True
        Me.CheckAktiv.Location = New System.Drawing.Point(304, 15)
        Me.CheckAktiv.Size = New System.Drawing.Size(50, 17)
        Me.CheckAktiv.Text = "Aktiv"
        Me.CheckAktiv.Visible = False
        Me.Text_Bezeichnung.Name = "Text_Bezeichnung"
        Me.Text_Bezeichnung.Location = New System.Drawing.Point(110, 17)
        Me.Text_Bezeichnung.Size = New System.Drawing.Size(327, 20)
        Me.Label_Bezeichnung.Name = "Label_Bezeichnung"
        Me.Label_Bezeichnung.AutoSize = True
        Me.Label_Bezeichnung.Location = New System.Drawing.Point(17, 20)
        Me.Label_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Bezeichnung.Text = "Bezeichnung"
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Location = New System.Drawing.Point(562, 12)
        Me.Button_OK.Size = New System.Drawing.Size(110, 31)
        Me.Button_OK.Text = "OK"
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Location = New System.Drawing.Point(446, 12)
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.Text = "Abbrechen"
        ' UltraTabControl1
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl7)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.Location = New System.Drawing.Point(12, 49)
        Me.UltraTabControl1.Size = New System.Drawing.Size(660, 406)
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Allgemeines"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Versorgungsbereiche"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Nachtabschaltung"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Fensterlüftung"
        UltraTab5.Key = "Luftaustausch"
        UltraTab5.TabPage = Me.UltraTabPageControl5
        UltraTab5.Text = "Luftaustausch"
        UltraTab6.Key = "TWW"
        UltraTab6.TabPage = Me.UltraTabPageControl6
        UltraTab6.Text = "Warmwasser"
        UltraTab7.TabPage = Me.UltraTabPageControl7
        UltraTab7.Text = "Wochenende"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab7})
        ' UltraTabPageControl6
        Me.UltraTabPageControl6.Controls.Add(Me.Frame_Warmwasser)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(636, 363)
        ' Frame_Warmwasser
        Me.Frame_Warmwasser.Controls.Add(Me.Auswahl_RichtwerteWW_Bezug)
        Me.Frame_Warmwasser.Controls.Add(Me.Label_RichtwerteWW_Bezug)
        Me.Frame_Warmwasser.Controls.Add(Me.Auswahl_RichtwerteWW_Nutzung)
        Me.Frame_Warmwasser.Controls.Add(Me.Label_RichtwerteWW_Nutzung)
        Me.Frame_Warmwasser.Controls.Add(Me.Text_Menge_Nutzungsbezug)
        Me.Frame_Warmwasser.Controls.Add(Me.Label_Einheit_Nutzungsbezug)
        Me.Frame_Warmwasser.Controls.Add(Me.Label_Menge_Nutzungsbezug)
        Me.Frame_Warmwasser.Controls.Add(Me.Einheit_Flaechenbezogen)
        Me.Frame_Warmwasser.Controls.Add(Me.Einheit_Nutzungsbezogen)
        Me.Frame_Warmwasser.Controls.Add(Me.Label_Flaechenbezogen)
        Me.Frame_Warmwasser.Controls.Add(Me.Label_Nutzungsbezogen)
        Me.Frame_Warmwasser.Controls.Add(Me.Wert_Flaechenbezogen)
        Me.Frame_Warmwasser.Controls.Add(Me.Wert_Nutzungsbezogen)
        Me.Frame_Warmwasser.Controls.Add(Me.Label_Bezugsflaeche_Aktiv)
        Me.Frame_Warmwasser.Controls.Add(Me.Check_Bezugsflaeche_Aktiv)
        Me.Frame_Warmwasser.Controls.Add(Me.Text_Bezugsflaeche_Wert)
        Me.Frame_Warmwasser.Controls.Add(Me.Label7)
        Me.Frame_Warmwasser.Controls.Add(Me.Label_Bezugsflaeche_Wert)
        Me.Frame_Warmwasser.Controls.Add(Me.Text_Anzahl_Geschosse_San)
        Me.Frame_Warmwasser.Controls.Add(Me.Label20)
        Me.Frame_Warmwasser.Controls.Add(Me.Label_Anzahl_Geschosse_San)
        Me.Frame_Warmwasser.Controls.Add(Me.Text_Hoehe_San)
        Me.Frame_Warmwasser.Controls.Add(Me.Label18)
        Me.Frame_Warmwasser.Controls.Add(Me.Label_Hoehe_San)
        Me.Frame_Warmwasser.Controls.Add(Me.Text_Laenge_San)
        Me.Frame_Warmwasser.Controls.Add(Me.Label16)
        Me.Frame_Warmwasser.Controls.Add(Me.Label_Laenge_San)
        Me.Frame_Warmwasser.Controls.Add(Me.Text_Nettogrundflaeche_San)
        Me.Frame_Warmwasser.Controls.Add(Me.Label14)
        Me.Frame_Warmwasser.Controls.Add(Me.Label_Nettogrundflaeche_San)
        Me.Frame_Warmwasser.Controls.Add(Me.Label15)
        Me.Frame_Warmwasser.Name = "Frame_Warmwasser"
        Me.Frame_Warmwasser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Warmwasser.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Warmwasser.Size = New System.Drawing.Size(636, 363)
        Me.Frame_Warmwasser.Text = "Warmwasser"
        Me.Auswahl_RichtwerteWW_Bezug.Name = "Auswahl_RichtwerteWW_Bezug"
        Me.Auswahl_RichtwerteWW_Bezug.Location = New System.Drawing.Point(239, 146)
        Me.Auswahl_RichtwerteWW_Bezug.Size = New System.Drawing.Size(182, 21)
        Me.Auswahl_RichtwerteWW_Bezug.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label_RichtwerteWW_Bezug.Name = "Label_RichtwerteWW_Bezug"
        Me.Label_RichtwerteWW_Bezug.Location = New System.Drawing.Point(23, 147)
        Me.Label_RichtwerteWW_Bezug.Size = New System.Drawing.Size(216, 16)
        Me.Label_RichtwerteWW_Bezug.Text = "Bezug"
        Me.Auswahl_RichtwerteWW_Nutzung.Name = "Auswahl_RichtwerteWW_Nutzung"
        Me.Auswahl_RichtwerteWW_Nutzung.Location = New System.Drawing.Point(239, 119)
        Me.Auswahl_RichtwerteWW_Nutzung.Size = New System.Drawing.Size(370, 21)
        Me.Auswahl_RichtwerteWW_Nutzung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label_RichtwerteWW_Nutzung.Name = "Label_RichtwerteWW_Nutzung"
        Me.Label_RichtwerteWW_Nutzung.Location = New System.Drawing.Point(23, 120)
        Me.Label_RichtwerteWW_Nutzung.Size = New System.Drawing.Size(216, 16)
        Me.Label_RichtwerteWW_Nutzung.Text = "Nutzungsprofil"
        Me.Text_Menge_Nutzungsbezug.Name = "Text_Menge_Nutzungsbezug"
        Me.Text_Menge_Nutzungsbezug.Location = New System.Drawing.Point(239, 35)
        Me.Text_Menge_Nutzungsbezug.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Menge_Nutzungsbezug.Size = New System.Drawing.Size(88, 20)
        Me.Label_Einheit_Nutzungsbezug.Name = "Label_Einheit_Nutzungsbezug"
        Me.Label_Einheit_Nutzungsbezug.AutoSize = True
        Me.Label_Einheit_Nutzungsbezug.Location = New System.Drawing.Point(333, 37)
        Me.Label_Einheit_Nutzungsbezug.Size = New System.Drawing.Size(93, 13)
        Me.Label_Einheit_Nutzungsbezug.Text = "[Anzahl Personen]"
        Me.Label_Menge_Nutzungsbezug.Name = "Label_Menge_Nutzungsbezug"
        Me.Label_Menge_Nutzungsbezug.Location = New System.Drawing.Point(23, 35)
        Me.Label_Menge_Nutzungsbezug.Size = New System.Drawing.Size(216, 16)
        Me.Label_Menge_Nutzungsbezug.Text = "Menge Nutzungsbezug"
        Me.Einheit_Flaechenbezogen.Name = "Einheit_Flaechenbezogen"
        Me.Einheit_Flaechenbezogen.Location = New System.Drawing.Point(333, 198)
        Me.Einheit_Flaechenbezogen.Size = New System.Drawing.Size(200, 16)
        Me.Einheit_Flaechenbezogen.Text = ""
        Me.Einheit_Nutzungsbezogen.Name = "Einheit_Nutzungsbezogen"
        Me.Einheit_Nutzungsbezogen.Location = New System.Drawing.Point(333, 174)
        Me.Einheit_Nutzungsbezogen.Size = New System.Drawing.Size(200, 16)
        Me.Einheit_Nutzungsbezogen.Text = ""
        Me.Label_Flaechenbezogen.Name = "Label_Flaechenbezogen"
        Me.Label_Flaechenbezogen.Location = New System.Drawing.Point(23, 198)
        Me.Label_Flaechenbezogen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Flaechenbezogen.Text = "Flächenbezogen"
        Me.Label_Nutzungsbezogen.Name = "Label_Nutzungsbezogen"
        Me.Label_Nutzungsbezogen.Location = New System.Drawing.Point(23, 174)
        Me.Label_Nutzungsbezogen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Nutzungsbezogen.Text = "Nutzungsbezogen"
        Me.Wert_Flaechenbezogen.Name = "Wert_Flaechenbezogen"
        Me.Wert_Flaechenbezogen.Location = New System.Drawing.Point(239, 198)
        Me.Wert_Flaechenbezogen.Size = New System.Drawing.Size(88, 16)
        Me.Wert_Flaechenbezogen.Text = "0,000"
        Me.Wert_Nutzungsbezogen.Name = "Wert_Nutzungsbezogen"
        Me.Wert_Nutzungsbezogen.Location = New System.Drawing.Point(239, 174)
        Me.Wert_Nutzungsbezogen.Size = New System.Drawing.Size(88, 16)
        Me.Wert_Nutzungsbezogen.Text = "0,000"
        Me.Label_Bezugsflaeche_Aktiv.Name = "Label_Bezugsflaeche_Aktiv"
        Me.Label_Bezugsflaeche_Aktiv.Location = New System.Drawing.Point(23, 63)
        Me.Label_Bezugsflaeche_Aktiv.Size = New System.Drawing.Size(216, 16)
        Me.Label_Bezugsflaeche_Aktiv.Text = "Bezugsfläche ungleich Zonenfläche"
        Me.Check_Bezugsflaeche_Aktiv.Name = "Check_Bezugsflaeche_Aktiv"
        Me.Check_Bezugsflaeche_Aktiv.AutoSize = True
        Me.Check_Bezugsflaeche_Aktiv.Location = New System.Drawing.Point(239, 67)
        Me.Check_Bezugsflaeche_Aktiv.Size = New System.Drawing.Size(15, 14)
        Me.Text_Bezugsflaeche_Wert.Name = "Text_Bezugsflaeche_Wert"
        Me.Text_Bezugsflaeche_Wert.DecimalPlaces = 2
        Me.Text_Bezugsflaeche_Wert.Location = New System.Drawing.Point(239, 91)
        Me.Text_Bezugsflaeche_Wert.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Bezugsflaeche_Wert.Size = New System.Drawing.Size(88, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(333, 93)
        Me.Label7.Size = New System.Drawing.Size(24, 13)
        Me.Label7.Text = "[m²]"
        Me.Label_Bezugsflaeche_Wert.Name = "Label_Bezugsflaeche_Wert"
        Me.Label_Bezugsflaeche_Wert.Location = New System.Drawing.Point(23, 91)
        Me.Label_Bezugsflaeche_Wert.Size = New System.Drawing.Size(216, 16)
        Me.Label_Bezugsflaeche_Wert.Text = "Bezugsfläche"
        Me.Text_Anzahl_Geschosse_San.Name = "Text_Anzahl_Geschosse_San"
        Me.Text_Anzahl_Geschosse_San.Location = New System.Drawing.Point(239, 325)
        Me.Text_Anzahl_Geschosse_San.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Geschosse_San.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Label20.Name = "Label20"
        Me.Label20.Location = New System.Drawing.Point(333, 326)
        Me.Label20.Size = New System.Drawing.Size(40, 13)
        Me.Label20.Text = "[Stk]"
        Me.Label_Anzahl_Geschosse_San.Name = "Label_Anzahl_Geschosse_San"
        Me.Label_Anzahl_Geschosse_San.Location = New System.Drawing.Point(23, 326)
        Me.Label_Anzahl_Geschosse_San.Size = New System.Drawing.Size(216, 16)
        Me.Label_Anzahl_Geschosse_San.Text = "Anzahl Geschosse"
        Me.Text_Hoehe_San.Name = "Text_Hoehe_San"
        Me.Text_Hoehe_San.Location = New System.Drawing.Point(239, 299)
        Me.Text_Hoehe_San.Size = New System.Drawing.Size(88, 20)
        Me.Text_Hoehe_San.DecimalPlaces = 2
        Me.Text_Hoehe_San.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Label18.Name = "Label18"
        Me.Label18.Location = New System.Drawing.Point(333, 300)
        Me.Label18.Size = New System.Drawing.Size(40, 13)
        Me.Label18.Text = "[m]"
        Me.Label_Hoehe_San.Name = "Label_Hoehe_San"
        Me.Label_Hoehe_San.Location = New System.Drawing.Point(23, 300)
        Me.Label_Hoehe_San.Size = New System.Drawing.Size(216, 16)
        Me.Label_Hoehe_San.Text = "Geschosshöhe"
        Me.Text_Laenge_San.Name = "Text_Laenge_San"
        Me.Text_Laenge_San.Location = New System.Drawing.Point(239, 273)
        Me.Text_Laenge_San.Size = New System.Drawing.Size(88, 20)
        Me.Text_Laenge_San.DecimalPlaces = 2
        Me.Text_Laenge_San.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Label16.Name = "Label16"
        Me.Label16.Location = New System.Drawing.Point(333, 274)
        Me.Label16.Size = New System.Drawing.Size(40, 13)
        Me.Label16.Text = "[m]"
        Me.Label_Laenge_San.Name = "Label_Laenge_San"
        Me.Label_Laenge_San.Location = New System.Drawing.Point(23, 274)
        Me.Label_Laenge_San.Size = New System.Drawing.Size(216, 16)
        Me.Label_Laenge_San.Text = "Länge"
        Me.Text_Nettogrundflaeche_San.Name = "Text_Nettogrundflaeche_San"
        Me.Text_Nettogrundflaeche_San.Location = New System.Drawing.Point(239, 247)
        Me.Text_Nettogrundflaeche_San.Size = New System.Drawing.Size(88, 20)
        Me.Text_Nettogrundflaeche_San.DecimalPlaces = 2
        Me.Text_Nettogrundflaeche_San.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Label14.Name = "Label14"
        Me.Label14.Location = New System.Drawing.Point(333, 248)
        Me.Label14.Size = New System.Drawing.Size(40, 13)
        Me.Label14.Text = "[m²]"
        Me.Label_Nettogrundflaeche_San.Name = "Label_Nettogrundflaeche_San"
        Me.Label_Nettogrundflaeche_San.Location = New System.Drawing.Point(23, 248)
        Me.Label_Nettogrundflaeche_San.Size = New System.Drawing.Size(216, 16)
        Me.Label_Nettogrundflaeche_San.Text = "Nettogrundfläche"
        Me.Label15.Name = "Label15"
        Me.Label15.Location = New System.Drawing.Point(23, 224)
        Me.Label15.Size = New System.Drawing.Size(400, 16)
        Me.Label15.Text = "Abmessungen des Versorgungsbereichs"
        ' UltraTabPageControl7
        Me.UltraTabPageControl7.Controls.Add(Me.Frame_Wochenende)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        ' Frame_Wochenende
        Me.Frame_Wochenende.Controls.Add(Me.Label_Waermequelle_Personen)
        Me.Frame_Wochenende.Controls.Add(Me.Label_Waermequelle_WE_Betrieb)
        Me.Frame_Wochenende.Controls.Add(Me.Check_Aktiv_WQ_Stofftransport_WE)
        Me.Frame_Wochenende.Controls.Add(Me.Label_Waermequelle_Stofftransport)
        Me.Frame_Wochenende.Controls.Add(Me.Check_Aktiv_WQ_Geraete_WE)
        Me.Frame_Wochenende.Controls.Add(Me.Label_Waermequelle_Geraete)
        Me.Frame_Wochenende.Controls.Add(Me.Check_Aktiv_WQ_Personen_WE)
        Me.Frame_Wochenende.Controls.Add(Me.Check_Aktiv_WQ_Stofftransport_Normal)
        Me.Frame_Wochenende.Controls.Add(Me.Check_Aktiv_WQ_Geraete_Normal)
        Me.Frame_Wochenende.Controls.Add(Me.Check_Aktiv_WQ_Personen_Normal)
        Me.Frame_Wochenende.Controls.Add(Me.Label_Waermequelle_Normalbetrieb)
        Me.Frame_Wochenende.Controls.Add(Me.Auswahl_Nutzungsprofil_WE)
        Me.Frame_Wochenende.Controls.Add(Me.Label_Nutzungsprofil_WE)
        Me.Frame_Wochenende.Controls.Add(Me.Text_Wert_WQ_Geraete_WE)
        Me.Frame_Wochenende.Controls.Add(Me.Text_Wert_WQ_Stofftransport_WE)
        Me.Frame_Wochenende.Controls.Add(Me.Text_Wert_WQ_Personen_WE)
        Me.Frame_Wochenende.Controls.Add(Me.Check_Aktiv_Mindestaussenluftvolumenstrom_WE)
        Me.Frame_Wochenende.Controls.Add(Me.Label12)
        Me.Frame_Wochenende.Name = "Frame_Wochenende"
        Me.Frame_Wochenende.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Wochenende.Size = New System.Drawing.Size(636, 363)
        Me.Frame_Wochenende.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Wochenende.Text = "Wochenende"
        Me.Label_Waermequelle_Personen.Name = "Label_Waermequelle_Personen"
        Me.Label_Waermequelle_Personen.Location = New System.Drawing.Point(23, 95)
        Me.Label_Waermequelle_Personen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Waermequelle_Personen.Text = "Personen"
        Me.Label_Waermequelle_WE_Betrieb.Name = "Label_Waermequelle_WE_Betrieb"
        Me.Label_Waermequelle_WE_Betrieb.Location = New System.Drawing.Point(339, 70)
        Me.Label_Waermequelle_WE_Betrieb.Size = New System.Drawing.Size(95, 16)
        Me.Label_Waermequelle_WE_Betrieb.Text = "Wochenende"
        Me.Check_Aktiv_WQ_Stofftransport_WE.Name = "Check_Aktiv_WQ_Stofftransport_WE"
        Me.Check_Aktiv_WQ_Stofftransport_WE.Location = New System.Drawing.Point(339, 150)
        Me.Check_Aktiv_WQ_Stofftransport_WE.Size = New System.Drawing.Size(15, 14)
        Me.Label_Waermequelle_Stofftransport.Name = "Label_Waermequelle_Stofftransport"
        Me.Label_Waermequelle_Stofftransport.Location = New System.Drawing.Point(23, 149)
        Me.Label_Waermequelle_Stofftransport.Size = New System.Drawing.Size(216, 16)
        Me.Label_Waermequelle_Stofftransport.Text = "Stofftransport"
        Me.Check_Aktiv_WQ_Geraete_WE.Name = "Check_Aktiv_WQ_Geraete_WE"
        Me.Check_Aktiv_WQ_Geraete_WE.Location = New System.Drawing.Point(339, 123)
        Me.Check_Aktiv_WQ_Geraete_WE.Size = New System.Drawing.Size(15, 14)
        Me.Label_Waermequelle_Geraete.Name = "Label_Waermequelle_Geraete"
        Me.Label_Waermequelle_Geraete.Location = New System.Drawing.Point(23, 122)
        Me.Label_Waermequelle_Geraete.Size = New System.Drawing.Size(216, 16)
        Me.Label_Waermequelle_Geraete.Text = "Geräte"
        Me.Check_Aktiv_WQ_Personen_WE.Name = "Check_Aktiv_WQ_Personen_WE"
        Me.Check_Aktiv_WQ_Personen_WE.Location = New System.Drawing.Point(339, 96)
        Me.Check_Aktiv_WQ_Personen_WE.Size = New System.Drawing.Size(15, 14)
        Me.Check_Aktiv_WQ_Stofftransport_Normal.Name = "Check_Aktiv_WQ_Stofftransport_Normal"
        Me.Check_Aktiv_WQ_Stofftransport_Normal.Location = New System.Drawing.Point(239, 150)
        Me.Check_Aktiv_WQ_Stofftransport_Normal.Size = New System.Drawing.Size(15, 14)
        Me.Check_Aktiv_WQ_Geraete_Normal.Name = "Check_Aktiv_WQ_Geraete_Normal"
        Me.Check_Aktiv_WQ_Geraete_Normal.Location = New System.Drawing.Point(239, 123)
        Me.Check_Aktiv_WQ_Geraete_Normal.Size = New System.Drawing.Size(15, 14)
        Me.Check_Aktiv_WQ_Personen_Normal.Name = "Check_Aktiv_WQ_Personen_Normal"
        Me.Check_Aktiv_WQ_Personen_Normal.Location = New System.Drawing.Point(239, 96)
        Me.Check_Aktiv_WQ_Personen_Normal.Size = New System.Drawing.Size(15, 14)
        Me.Label_Waermequelle_Normalbetrieb.Name = "Label_Waermequelle_Normalbetrieb"
        Me.Label_Waermequelle_Normalbetrieb.Location = New System.Drawing.Point(239, 70)
        Me.Label_Waermequelle_Normalbetrieb.Size = New System.Drawing.Size(95, 16)
        Me.Label_Waermequelle_Normalbetrieb.Text = "Normalbetrieb"
        Me.Auswahl_Nutzungsprofil_WE.Name = "Auswahl_Nutzungsprofil_WE"
        Me.Auswahl_Nutzungsprofil_WE.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Nutzungsprofil_WE.Size = New System.Drawing.Size(370, 21)
        Me.Auswahl_Nutzungsprofil_WE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label_Nutzungsprofil_WE.Name = "Label_Nutzungsprofil_WE"
        Me.Label_Nutzungsprofil_WE.Location = New System.Drawing.Point(23, 35)
        Me.Label_Nutzungsprofil_WE.Size = New System.Drawing.Size(216, 16)
        Me.Label_Nutzungsprofil_WE.Text = "Nutzungsprofil Wochenende"
        Me.Text_Wert_WQ_Geraete_WE.Name = "Text_Wert_WQ_Geraete_WE"
        Me.Text_Wert_WQ_Geraete_WE.Location = New System.Drawing.Point(439, 120)
        Me.Text_Wert_WQ_Geraete_WE.Size = New System.Drawing.Size(88, 20)
        Me.Text_Wert_WQ_Geraete_WE.DecimalPlaces = 2
        Me.Text_Wert_WQ_Geraete_WE.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Wert_WQ_Stofftransport_WE.Name = "Text_Wert_WQ_Stofftransport_WE"
        Me.Text_Wert_WQ_Stofftransport_WE.Location = New System.Drawing.Point(439, 147)
        Me.Text_Wert_WQ_Stofftransport_WE.Size = New System.Drawing.Size(88, 20)
        Me.Text_Wert_WQ_Stofftransport_WE.DecimalPlaces = 2
        Me.Text_Wert_WQ_Stofftransport_WE.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Wert_WQ_Personen_WE.Name = "Text_Wert_WQ_Personen_WE"
        Me.Text_Wert_WQ_Personen_WE.Location = New System.Drawing.Point(439, 93)
        Me.Text_Wert_WQ_Personen_WE.Size = New System.Drawing.Size(88, 20)
        Me.Text_Wert_WQ_Personen_WE.DecimalPlaces = 2
        Me.Text_Wert_WQ_Personen_WE.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Check_Aktiv_Mindestaussenluftvolumenstrom_WE.Name = "Check_Aktiv_Mindestaussenluftvolumenstrom_WE"
        Me.Check_Aktiv_Mindestaussenluftvolumenstrom_WE.Location = New System.Drawing.Point(23, 180)
        Me.Check_Aktiv_Mindestaussenluftvolumenstrom_WE.Size = New System.Drawing.Size(400, 17)
        Me.Check_Aktiv_Mindestaussenluftvolumenstrom_WE.Text = "Mindestaußenluftvolumenstrom am Wochenende"
        Me.Label12.Name = "Label12"
        Me.Label12.Location = New System.Drawing.Point(439, 70)
        Me.Label12.Size = New System.Drawing.Size(90, 16)
        Me.Label12.Text = "Wert WE"
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(636, 363)
        ' UltraTabPageControl1
        Me.UltraTabPageControl1.Controls.Add(Me.Frame_Allgemeines)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(636, 363)
        ' Frame_Allgemeines
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Sohlenumfang)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Sohlenumfang)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Geschosse)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Hoehe)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Breite)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Laenge)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Lueftungsvolumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Bruttovolumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Bruttoflaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Waermezufuhr)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Waermezufuhr)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Raum_Solltemperatur)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Raum_Solltemperatur)
        Me.Frame_Allgemeines.Controls.Add(Me.Button_Berechnen_Nettovolumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Button_Berechnen_Bruttovolumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Label6)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Nettoflaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Label5)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Nettogrundflaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Nutzflaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Label13)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Nutzflaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Label2)
        Me.Frame_Allgemeines.Controls.Add(Me.Label8)
        Me.Frame_Allgemeines.Controls.Add(Me.Label4)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Nutzungsprofil_Normal)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Nutzungsprofil_Normal)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Bruttovolumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Flaeche)
        Me.Frame_Allgemeines.Controls.Add(Me.Label1)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Lueftungsvolumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Check_Flaeche_Volumen)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Charakteristische_Angaben_Hoehe)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Charakteristische_Angaben_Breite)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Charakteristische_Angaben_Laenge)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Charakteristische_Angaben)
        Me.Frame_Allgemeines.Controls.Add(Me.Text_Bauart_Wert)
        Me.Frame_Allgemeines.Controls.Add(Me.Auswahl_Bauart)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Bauart)
        Me.Frame_Allgemeines.Controls.Add(Me.Label_Charakteristische_Angaben_Geschosse)
        Me.Frame_Allgemeines.Controls.Add(Me.Label11)
        Me.Frame_Allgemeines.Name = "Frame_Allgemeines"
        Me.Frame_Allgemeines.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Allgemeines.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Allgemeines.Size = New System.Drawing.Size(636, 363)
        Me.Frame_Allgemeines.Text = "Allgemeines"
        Me.Label_Sohlenumfang.Name = "Label_Sohlenumfang"
        Me.Label_Sohlenumfang.Location = New System.Drawing.Point(23, 305)
        Me.Label_Sohlenumfang.Size = New System.Drawing.Size(216, 16)
        Me.Label_Sohlenumfang.Text = "Sohlenumfang"
        Me.Text_Sohlenumfang.Name = "Text_Sohlenumfang"
        Me.Text_Sohlenumfang.DecimalPlaces = 2
        Me.Text_Sohlenumfang.Location = New System.Drawing.Point(239, 304)
        Me.Text_Sohlenumfang.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Sohlenumfang.Size = New System.Drawing.Size(88, 20)
        Me.Text_Geschosse.Name = "Text_Geschosse"
        Me.Text_Geschosse.Location = New System.Drawing.Point(521, 278)
        Me.Text_Geschosse.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Geschosse.Size = New System.Drawing.Size(88, 20)
        Me.Text_Hoehe.Name = "Text_Hoehe"
        Me.Text_Hoehe.DecimalPlaces = 2
        Me.Text_Hoehe.Location = New System.Drawing.Point(427, 278)
        Me.Text_Hoehe.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.Text_Hoehe.Size = New System.Drawing.Size(88, 20)
        Me.Text_Breite.Name = "Text_Breite"
        Me.Text_Breite.DecimalPlaces = 2
        Me.Text_Breite.Location = New System.Drawing.Point(333, 278)
        Me.Text_Breite.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.Text_Breite.Size = New System.Drawing.Size(88, 20)
        Me.Text_Laenge.Name = "Text_Laenge"
        Me.Text_Laenge.DecimalPlaces = 2
        Me.Text_Laenge.Location = New System.Drawing.Point(239, 278)
        Me.Text_Laenge.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.Text_Laenge.Size = New System.Drawing.Size(88, 20)
        Me.Text_Lueftungsvolumen.Name = "Text_Lueftungsvolumen"
        Me.Text_Lueftungsvolumen.DecimalPlaces = 2
        Me.Text_Lueftungsvolumen.Location = New System.Drawing.Point(239, 129)
        Me.Text_Lueftungsvolumen.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Lueftungsvolumen.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bruttovolumen.Name = "Text_Bruttovolumen"
        Me.Text_Bruttovolumen.DecimalPlaces = 2
        Me.Text_Bruttovolumen.Location = New System.Drawing.Point(239, 103)
        Me.Text_Bruttovolumen.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Bruttovolumen.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bruttoflaeche.Name = "Text_Bruttoflaeche"
        Me.Text_Bruttoflaeche.DecimalPlaces = 2
        Me.Text_Bruttoflaeche.Location = New System.Drawing.Point(239, 25)
        Me.Text_Bruttoflaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Bruttoflaeche.Size = New System.Drawing.Size(88, 20)
        Me.Auswahl_Waermezufuhr.Name = "Auswahl_Waermezufuhr"
        Me.Auswahl_Waermezufuhr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Waermezufuhr.Location = New System.Drawing.Point(239, 208)
        Me.Auswahl_Waermezufuhr.Size = New System.Drawing.Size(182, 21)
        Me.Label_Waermezufuhr.Name = "Label_Waermezufuhr"
        Me.Label_Waermezufuhr.Location = New System.Drawing.Point(23, 209)
        Me.Label_Waermezufuhr.Size = New System.Drawing.Size(216, 16)
        Me.Label_Waermezufuhr.Text = "Wärmezufuhr"
        Me.Auswahl_Raum_Solltemperatur.Name = "Auswahl_Raum_Solltemperatur"
        Me.Auswahl_Raum_Solltemperatur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Raum_Solltemperatur.Location = New System.Drawing.Point(239, 181)
        Me.Auswahl_Raum_Solltemperatur.Size = New System.Drawing.Size(370, 21)
        Me.Label_Raum_Solltemperatur.Name = "Label_Raum_Solltemperatur"
        Me.Label_Raum_Solltemperatur.Location = New System.Drawing.Point(23, 182)
        Me.Label_Raum_Solltemperatur.Size = New System.Drawing.Size(216, 16)
        Me.Label_Raum_Solltemperatur.Text = "Raum Solltemperatur"
        Me.Button_Berechnen_Nettovolumen.Name = "Button_Berechnen_Nettovolumen"
        Me.Button_Berechnen_Nettovolumen.Location = New System.Drawing.Point(333, 129)
        Me.Button_Berechnen_Nettovolumen.Size = New System.Drawing.Size(24, 20)
        Me.Button_Berechnen_Nettovolumen.Text = "..."
        Me.Button_Berechnen_Bruttovolumen.Name = "Button_Berechnen_Bruttovolumen"
        Me.Button_Berechnen_Bruttovolumen.Location = New System.Drawing.Point(333, 103)
        Me.Button_Berechnen_Bruttovolumen.Size = New System.Drawing.Size(24, 20)
        Me.Button_Berechnen_Bruttovolumen.Text = "..."
        Me.Label6.Name = "Label6"
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(244, 327)
        Me.Label6.Size = New System.Drawing.Size(340, 13)
        Me.Label6.Text = "Hinweis: Hier ist nur der exponierten Umfang gegen Außenluft gemeint."
        Me.Text_Nettoflaeche.Name = "Text_Nettoflaeche"
        Me.Text_Nettoflaeche.DecimalPlaces = 2
        Me.Text_Nettoflaeche.Location = New System.Drawing.Point(239, 51)
        Me.Text_Nettoflaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Nettoflaeche.Size = New System.Drawing.Size(88, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(180, 307)
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.Text = "[m]"
        Me.Label_Nettogrundflaeche.Name = "Label_Nettogrundflaeche"
        Me.Label_Nettogrundflaeche.Location = New System.Drawing.Point(23, 51)
        Me.Label_Nettogrundflaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Nettogrundflaeche.Text = "Nettogrundfläche"
        Me.Text_Nutzflaeche.Name = "Text_Nutzflaeche"
        Me.Text_Nutzflaeche.DecimalPlaces = 2
        Me.Text_Nutzflaeche.Location = New System.Drawing.Point(239, 77)
        Me.Text_Nutzflaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Nutzflaeche.Size = New System.Drawing.Size(88, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(180, 79)
        Me.Label13.Size = New System.Drawing.Size(24, 13)
        Me.Label13.Text = "[m²]"
        Me.Label_Nutzflaeche.Name = "Label_Nutzflaeche"
        Me.Label_Nutzflaeche.Location = New System.Drawing.Point(23, 77)
        Me.Label_Nutzflaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Nutzflaeche.Text = "Nutzfläche"
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(180, 53)
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.Text = "[m²]"
        Me.Label8.Name = "Label8"
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(180, 105)
        Me.Label8.Size = New System.Drawing.Size(24, 13)
        Me.Label8.Text = "[m³]"
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(180, 27)
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.Text = "[m²]"
        Me.Label_Nutzungsprofil_Normal.Name = "Label_Nutzungsprofil_Normal"
        Me.Label_Nutzungsprofil_Normal.Location = New System.Drawing.Point(23, 155)
        Me.Label_Nutzungsprofil_Normal.Size = New System.Drawing.Size(216, 16)
        Me.Label_Nutzungsprofil_Normal.Text = "Nutzungsprofil"
        Me.Auswahl_Nutzungsprofil_Normal.Name = "Auswahl_Nutzungsprofil_Normal"
        Me.Auswahl_Nutzungsprofil_Normal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Nutzungsprofil_Normal.Location = New System.Drawing.Point(239, 154)
        Me.Auswahl_Nutzungsprofil_Normal.Size = New System.Drawing.Size(370, 21)
        Me.Label_Bruttovolumen.Name = "Label_Bruttovolumen"
        Me.Label_Bruttovolumen.Location = New System.Drawing.Point(23, 103)
        Me.Label_Bruttovolumen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Bruttovolumen.Text = "Bruttovolumen"
        Me.Label_Flaeche.Name = "Label_Flaeche"
        Me.Label_Flaeche.Location = New System.Drawing.Point(23, 25)
        Me.Label_Flaeche.Size = New System.Drawing.Size(216, 16)
        Me.Label_Flaeche.Text = "Bruttofläche"
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(180, 131)
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.Text = "[m³]"
        Me.Label_Lueftungsvolumen.Name = "Label_Lueftungsvolumen"
        Me.Label_Lueftungsvolumen.Location = New System.Drawing.Point(23, 129)
        Me.Label_Lueftungsvolumen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Lueftungsvolumen.Text = "Lüftungsvolumen"
        Me.Check_Flaeche_Volumen.Name = "Check_Flaeche_Volumen"
        Me.Check_Flaeche_Volumen.Location = New System.Drawing.Point(375, 35)
        Me.Check_Flaeche_Volumen.Size = New System.Drawing.Size(140, 99)
        Me.Check_Flaeche_Volumen.Text = "Fläche und Volumen durch Raumdaten ermitteln."
        Me.Label_Charakteristische_Angaben_Hoehe.Name = "Label_Charakteristische_Angaben_Hoehe"
        Me.Label_Charakteristische_Angaben_Hoehe.Location = New System.Drawing.Point(427, 264)
        Me.Label_Charakteristische_Angaben_Hoehe.Size = New System.Drawing.Size(88, 13)
        Me.Label_Charakteristische_Angaben_Hoehe.Text = "Höhe [m]"
        Me.Label_Charakteristische_Angaben_Breite.Name = "Label_Charakteristische_Angaben_Breite"
        Me.Label_Charakteristische_Angaben_Breite.Location = New System.Drawing.Point(333, 264)
        Me.Label_Charakteristische_Angaben_Breite.Size = New System.Drawing.Size(88, 13)
        Me.Label_Charakteristische_Angaben_Breite.Text = "Breite [m]"
        Me.Label_Charakteristische_Angaben_Laenge.Name = "Label_Charakteristische_Angaben_Laenge"
        Me.Label_Charakteristische_Angaben_Laenge.Location = New System.Drawing.Point(239, 264)
        Me.Label_Charakteristische_Angaben_Laenge.Size = New System.Drawing.Size(88, 13)
        Me.Label_Charakteristische_Angaben_Laenge.Text = "Länge [m]"
        Me.Label_Charakteristische_Angaben.Name = "Label_Charakteristische_Angaben"
        Me.Label_Charakteristische_Angaben.Location = New System.Drawing.Point(23, 279)
        Me.Label_Charakteristische_Angaben.Size = New System.Drawing.Size(216, 16)
        Me.Label_Charakteristische_Angaben.Text = "Charakteristische Angaben"
        Me.Text_Bauart_Wert.Name = "Text_Bauart_Wert"
        Me.Text_Bauart_Wert.Location = New System.Drawing.Point(427, 235)
        Me.Text_Bauart_Wert.Size = New System.Drawing.Size(88, 20)
        Me.Text_Bauart_Wert.Text = "0"
        Me.Auswahl_Bauart.Name = "Auswahl_Bauart"
        Me.Auswahl_Bauart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Bauart.Location = New System.Drawing.Point(239, 235)
        Me.Auswahl_Bauart.Size = New System.Drawing.Size(182, 21)
        Me.Label_Bauart.Name = "Label_Bauart"
        Me.Label_Bauart.Location = New System.Drawing.Point(23, 236)
        Me.Label_Bauart.Size = New System.Drawing.Size(216, 16)
        Me.Label_Bauart.Text = "Bauart"
        Me.Label_Charakteristische_Angaben_Geschosse.Name = "Label_Charakteristische_Angaben_Geschosse"
        Me.Label_Charakteristische_Angaben_Geschosse.Location = New System.Drawing.Point(521, 264)
        Me.Label_Charakteristische_Angaben_Geschosse.Size = New System.Drawing.Size(88, 13)
        Me.Label_Charakteristische_Angaben_Geschosse.Text = "Geschosse [Stk]"
        Me.Label11.Name = "Label11"
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(521, 238)
        Me.Label11.Size = New System.Drawing.Size(53, 13)
        Me.Label11.Text = "[Wh/m²K]"
        ' UltraTabPageControl3
        Me.UltraTabPageControl3.Controls.Add(Me.Frame_Nachtabschaltung)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(636, 363)
        ' Frame_Nachtabschaltung
        Me.Frame_Nachtabschaltung.Controls.Add(Me.Auswahl_Nachtabschaltung_Nicht_Nutzungstage)
        Me.Frame_Nachtabschaltung.Controls.Add(Me.Label_Nachtabschaltung_Nicht_Nutzungstage)
        Me.Frame_Nachtabschaltung.Controls.Add(Me.Auswahl_Nachtabschaltung_Nutzungstage)
        Me.Frame_Nachtabschaltung.Controls.Add(Me.Label_Nachtabschaltung_Nutzungstage)
        Me.Frame_Nachtabschaltung.Name = "Frame_Nachtabschaltung"
        Me.Frame_Nachtabschaltung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Nachtabschaltung.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Nachtabschaltung.Size = New System.Drawing.Size(636, 363)
        Me.Frame_Nachtabschaltung.Text = "Nachtabschaltung"
        Me.Auswahl_Nachtabschaltung_Nicht_Nutzungstage.Name = "Auswahl_Nachtabschaltung_Nicht_Nutzungstage"
        Me.Auswahl_Nachtabschaltung_Nicht_Nutzungstage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Nachtabschaltung_Nicht_Nutzungstage.Location = New System.Drawing.Point(187, 84)
        Me.Auswahl_Nachtabschaltung_Nicht_Nutzungstage.Size = New System.Drawing.Size(434, 21)
        Me.Label_Nachtabschaltung_Nicht_Nutzungstage.Name = "Label_Nachtabschaltung_Nicht_Nutzungstage"
        Me.Label_Nachtabschaltung_Nicht_Nutzungstage.Location = New System.Drawing.Point(23, 87)
        Me.Label_Nachtabschaltung_Nicht_Nutzungstage.Size = New System.Drawing.Size(158, 50)
        Me.Label_Nachtabschaltung_Nicht_Nutzungstage.Text = "Reduzierter Betrieb an Nicht-Nutzungstagen (Urlaub/Wochenende)"
        Me.Auswahl_Nachtabschaltung_Nutzungstage.Name = "Auswahl_Nachtabschaltung_Nutzungstage"
        Me.Auswahl_Nachtabschaltung_Nutzungstage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Nachtabschaltung_Nutzungstage.Location = New System.Drawing.Point(187, 34)
        Me.Auswahl_Nachtabschaltung_Nutzungstage.Size = New System.Drawing.Size(434, 21)
        Me.Label_Nachtabschaltung_Nutzungstage.Name = "Label_Nachtabschaltung_Nutzungstage"
        Me.Label_Nachtabschaltung_Nutzungstage.Location = New System.Drawing.Point(23, 37)
        Me.Label_Nachtabschaltung_Nutzungstage.Size = New System.Drawing.Size(158, 50)
        Me.Label_Nachtabschaltung_Nutzungstage.Text = "Reduzierter Betrieb an Nutzungstagen"
        ' UltraTabPageControl2
        Me.UltraTabPageControl2.Controls.Add(Me.Frame_Anlagentechnik)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(636, 363)
        ' Frame_Anlagentechnik
        Me.Frame_Anlagentechnik.Controls.Add(Me.Label_Konditonierung)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Auswahl_Konditonierung)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Label_WE_Ferien)
        Me.Frame_Anlagentechnik.Controls.Add(Me.Check_Wochenendnutzung)
        Me.Frame_Anlagentechnik.Controls.Add(Me.UltraTabControl2)
        Me.Frame_Anlagentechnik.Name = "Frame_Anlagentechnik"
        Me.Frame_Anlagentechnik.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Anlagentechnik.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Anlagentechnik.Size = New System.Drawing.Size(636, 363)
        Me.Frame_Anlagentechnik.Text = "Versorgungsbereiche"
        Me.Label_Konditonierung.Name = "Label_Konditonierung"
        Me.Label_Konditonierung.Location = New System.Drawing.Point(25, 38)
        Me.Label_Konditonierung.Size = New System.Drawing.Size(207, 21)
        Me.Label_Konditonierung.Text = "Konditionierung durch statische Systeme"
        Me.Auswahl_Konditonierung.Name = "Auswahl_Konditonierung"
        Me.Auswahl_Konditonierung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Konditonierung.Enabled = False
        Me.Auswahl_Konditonierung.Location = New System.Drawing.Point(239, 42)
        Me.Auswahl_Konditonierung.Size = New System.Drawing.Size(170, 21)
        Me.Label_WE_Ferien.Name = "Label_WE_Ferien"
        Me.Label_WE_Ferien.Location = New System.Drawing.Point(420, 22)
        Me.Label_WE_Ferien.Size = New System.Drawing.Size(178, 17)
        Me.Label_WE_Ferien.Text = "Am Wochenende/Ferien"
        Me.Check_Wochenendnutzung.Name = "Check_Wochenendnutzung"
        Me.Check_Wochenendnutzung.AutoSize = True
        Me.Check_Wochenendnutzung.Location = New System.Drawing.Point(422, 44)
        Me.Check_Wochenendnutzung.Size = New System.Drawing.Size(67, 17)
        Me.Check_Wochenendnutzung.Text = "bewertet"
        ' UltraTabControl2
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl8)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl9)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl10)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl11)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl12)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl13)
        Me.UltraTabControl2.Name = "UltraTabControl2"
        Me.UltraTabControl2.Location = New System.Drawing.Point(10, 75)
        Me.UltraTabControl2.Size = New System.Drawing.Size(616, 280)
        Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage2
        UltraTab8.TabPage = Me.UltraTabPageControl8
        UltraTab8.Text = "Beleuchtung"
        UltraTab9.TabPage = Me.UltraTabPageControl9
        UltraTab9.Text = "Warmwasser"
        UltraTab10.TabPage = Me.UltraTabPageControl10
        UltraTab10.Text = "Heizung"
        UltraTab11.TabPage = Me.UltraTabPageControl11
        UltraTab11.Text = "Luftaufbereitung"
        UltraTab12.TabPage = Me.UltraTabPageControl12
        UltraTab12.Text = "Klima"
        UltraTab13.Key = "KWK"
        UltraTab13.TabPage = Me.UltraTabPageControl13
        UltraTab13.Text = "KWK"
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab8, UltraTab9, UltraTab10, UltraTab11, UltraTab12, UltraTab13})
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        ' UltraTabPageControl8
        Me.UltraTabPageControl8.Controls.Add(Me.Group_Beleuchtung)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        ' Group_Beleuchtung
        Me.Group_Beleuchtung.Controls.Add(Me.Check_WE_Beleuchtung)
        Me.Group_Beleuchtung.Controls.Add(Me.Auswahl_Beleuchtung_Detailwerte)
        Me.Group_Beleuchtung.Controls.Add(Me.Text_Anteil_Beleuchtung_1)
        Me.Group_Beleuchtung.Controls.Add(Me.Label_Anteil_1)
        Me.Group_Beleuchtung.Controls.Add(Me.Label_Beleuchtung_1)
        Me.Group_Beleuchtung.Controls.Add(Me.Auswahl_Beleuchtung_1)
        Me.Group_Beleuchtung.Name = "Group_Beleuchtung"
        Me.Group_Beleuchtung.Location = New System.Drawing.Point(0, 0)
        Me.Group_Beleuchtung.Size = New System.Drawing.Size(610, 250)
        Me.Group_Beleuchtung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Beleuchtung.Text = "Beleuchtung"
        Me.Check_WE_Beleuchtung.Name = "Check_WE_Beleuchtung"
        Me.Check_WE_Beleuchtung.Location = New System.Drawing.Point(15, 190)
        Me.Check_WE_Beleuchtung.Size = New System.Drawing.Size(150, 17)
        Me.Check_WE_Beleuchtung.Text = "eingeschaltet"
        Me.Auswahl_Beleuchtung_Detailwerte.Name = "Auswahl_Beleuchtung_Detailwerte"
        Me.Auswahl_Beleuchtung_Detailwerte.Location = New System.Drawing.Point(430, 186)
        Me.Auswahl_Beleuchtung_Detailwerte.Size = New System.Drawing.Size(120, 25)
        Me.Auswahl_Beleuchtung_Detailwerte.Text = "Detailwerte"
        Me.Text_Anteil_Beleuchtung_1.Name = "Text_Anteil_Beleuchtung_1"
        Me.Text_Anteil_Beleuchtung_1.Location = New System.Drawing.Point(430, 43)
        Me.Text_Anteil_Beleuchtung_1.Size = New System.Drawing.Size(70, 20)
        Me.Label_Anteil_1.Name = "Label_Anteil_1"
        Me.Label_Anteil_1.Location = New System.Drawing.Point(430, 20)
        Me.Label_Anteil_1.Size = New System.Drawing.Size(80, 16)
        Me.Label_Anteil_1.Text = "Anteil [%]"
        Me.Label_Beleuchtung_1.Name = "Label_Beleuchtung_1"
        Me.Label_Beleuchtung_1.Location = New System.Drawing.Point(15, 45)
        Me.Label_Beleuchtung_1.Size = New System.Drawing.Size(150, 16)
        Me.Label_Beleuchtung_1.Text = "Versorgungsbereich 1"
        Me.Auswahl_Beleuchtung_1.Name = "Auswahl_Beleuchtung_1"
        Me.Auswahl_Beleuchtung_1.Location = New System.Drawing.Point(170, 43)
        Me.Auswahl_Beleuchtung_1.Size = New System.Drawing.Size(250, 21)
        Me.Auswahl_Beleuchtung_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' UltraTabPageControl9
        Me.UltraTabPageControl9.Controls.Add(Me.Group_Warmwasser)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        ' Group_Warmwasser
        Me.Group_Warmwasser.Controls.Add(Me.Check_WE_Warmwasser)
        Me.Group_Warmwasser.Controls.Add(Me.Auswahl_Warmwasser_Detailwerte)
        Me.Group_Warmwasser.Controls.Add(Me.Text_Anteil_Warmwasser_1)
        Me.Group_Warmwasser.Controls.Add(Me.Label_Anteil_2)
        Me.Group_Warmwasser.Controls.Add(Me.Text_Anteil_Warmwasser_5)
        Me.Group_Warmwasser.Controls.Add(Me.Auswahl_Warmwasser_5)
        Me.Group_Warmwasser.Controls.Add(Me.Label_Warmwasser_5)
        Me.Group_Warmwasser.Controls.Add(Me.Text_Anteil_Warmwasser_4)
        Me.Group_Warmwasser.Controls.Add(Me.Auswahl_Warmwasser_4)
        Me.Group_Warmwasser.Controls.Add(Me.Label_Warmwasser_4)
        Me.Group_Warmwasser.Controls.Add(Me.Text_Anteil_Warmwasser_3)
        Me.Group_Warmwasser.Controls.Add(Me.Auswahl_Warmwasser_3)
        Me.Group_Warmwasser.Controls.Add(Me.Label_Warmwasser_3)
        Me.Group_Warmwasser.Controls.Add(Me.Text_Anteil_Warmwasser_2)
        Me.Group_Warmwasser.Controls.Add(Me.Auswahl_Warmwasser_2)
        Me.Group_Warmwasser.Controls.Add(Me.Label_Warmwasser_2)
        Me.Group_Warmwasser.Controls.Add(Me.Label_Warmwasser_1)
        Me.Group_Warmwasser.Controls.Add(Me.Auswahl_Warmwasser_1)
        Me.Group_Warmwasser.Name = "Group_Warmwasser"
        Me.Group_Warmwasser.Location = New System.Drawing.Point(0, 0)
        Me.Group_Warmwasser.Size = New System.Drawing.Size(610, 250)
        Me.Group_Warmwasser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Warmwasser.Text = "Warmwasser"
        Me.Check_WE_Warmwasser.Name = "Check_WE_Warmwasser"
        Me.Check_WE_Warmwasser.Location = New System.Drawing.Point(15, 190)
        Me.Check_WE_Warmwasser.Size = New System.Drawing.Size(150, 17)
        Me.Check_WE_Warmwasser.Text = "eingeschaltet"
        Me.Auswahl_Warmwasser_Detailwerte.Name = "Auswahl_Warmwasser_Detailwerte"
        Me.Auswahl_Warmwasser_Detailwerte.Location = New System.Drawing.Point(430, 186)
        Me.Auswahl_Warmwasser_Detailwerte.Size = New System.Drawing.Size(120, 25)
        Me.Auswahl_Warmwasser_Detailwerte.Text = "Detailwerte"
        Me.Text_Anteil_Warmwasser_1.Name = "Text_Anteil_Warmwasser_1"
        Me.Text_Anteil_Warmwasser_1.Location = New System.Drawing.Point(430, 43)
        Me.Text_Anteil_Warmwasser_1.Size = New System.Drawing.Size(70, 20)
        Me.Label_Anteil_2.Name = "Label_Anteil_2"
        Me.Label_Anteil_2.Location = New System.Drawing.Point(430, 20)
        Me.Label_Anteil_2.Size = New System.Drawing.Size(80, 16)
        Me.Label_Anteil_2.Text = "Anteil [%]"
        Me.Text_Anteil_Warmwasser_5.Name = "Text_Anteil_Warmwasser_5"
        Me.Text_Anteil_Warmwasser_5.Location = New System.Drawing.Point(430, 151)
        Me.Text_Anteil_Warmwasser_5.Size = New System.Drawing.Size(70, 20)
        Me.Auswahl_Warmwasser_5.Name = "Auswahl_Warmwasser_5"
        Me.Auswahl_Warmwasser_5.Location = New System.Drawing.Point(170, 151)
        Me.Auswahl_Warmwasser_5.Size = New System.Drawing.Size(250, 21)
        Me.Auswahl_Warmwasser_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label_Warmwasser_5.Name = "Label_Warmwasser_5"
        Me.Label_Warmwasser_5.Location = New System.Drawing.Point(15, 153)
        Me.Label_Warmwasser_5.Size = New System.Drawing.Size(150, 16)
        Me.Label_Warmwasser_5.Text = "Versorgungsbereich 5"
        Me.Text_Anteil_Warmwasser_4.Name = "Text_Anteil_Warmwasser_4"
        Me.Text_Anteil_Warmwasser_4.Location = New System.Drawing.Point(430, 124)
        Me.Text_Anteil_Warmwasser_4.Size = New System.Drawing.Size(70, 20)
        Me.Auswahl_Warmwasser_4.Name = "Auswahl_Warmwasser_4"
        Me.Auswahl_Warmwasser_4.Location = New System.Drawing.Point(170, 124)
        Me.Auswahl_Warmwasser_4.Size = New System.Drawing.Size(250, 21)
        Me.Auswahl_Warmwasser_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label_Warmwasser_4.Name = "Label_Warmwasser_4"
        Me.Label_Warmwasser_4.Location = New System.Drawing.Point(15, 126)
        Me.Label_Warmwasser_4.Size = New System.Drawing.Size(150, 16)
        Me.Label_Warmwasser_4.Text = "Versorgungsbereich 4"
        Me.Text_Anteil_Warmwasser_3.Name = "Text_Anteil_Warmwasser_3"
        Me.Text_Anteil_Warmwasser_3.Location = New System.Drawing.Point(430, 97)
        Me.Text_Anteil_Warmwasser_3.Size = New System.Drawing.Size(70, 20)
        Me.Auswahl_Warmwasser_3.Name = "Auswahl_Warmwasser_3"
        Me.Auswahl_Warmwasser_3.Location = New System.Drawing.Point(170, 97)
        Me.Auswahl_Warmwasser_3.Size = New System.Drawing.Size(250, 21)
        Me.Auswahl_Warmwasser_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label_Warmwasser_3.Name = "Label_Warmwasser_3"
        Me.Label_Warmwasser_3.Location = New System.Drawing.Point(15, 99)
        Me.Label_Warmwasser_3.Size = New System.Drawing.Size(150, 16)
        Me.Label_Warmwasser_3.Text = "Versorgungsbereich 3"
        Me.Text_Anteil_Warmwasser_2.Name = "Text_Anteil_Warmwasser_2"
        Me.Text_Anteil_Warmwasser_2.Location = New System.Drawing.Point(430, 70)
        Me.Text_Anteil_Warmwasser_2.Size = New System.Drawing.Size(70, 20)
        Me.Auswahl_Warmwasser_2.Name = "Auswahl_Warmwasser_2"
        Me.Auswahl_Warmwasser_2.Location = New System.Drawing.Point(170, 70)
        Me.Auswahl_Warmwasser_2.Size = New System.Drawing.Size(250, 21)
        Me.Auswahl_Warmwasser_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label_Warmwasser_2.Name = "Label_Warmwasser_2"
        Me.Label_Warmwasser_2.Location = New System.Drawing.Point(15, 72)
        Me.Label_Warmwasser_2.Size = New System.Drawing.Size(150, 16)
        Me.Label_Warmwasser_2.Text = "Versorgungsbereich 2"
        Me.Label_Warmwasser_1.Name = "Label_Warmwasser_1"
        Me.Label_Warmwasser_1.Location = New System.Drawing.Point(15, 45)
        Me.Label_Warmwasser_1.Size = New System.Drawing.Size(150, 16)
        Me.Label_Warmwasser_1.Text = "Versorgungsbereich 1"
        Me.Auswahl_Warmwasser_1.Name = "Auswahl_Warmwasser_1"
        Me.Auswahl_Warmwasser_1.Location = New System.Drawing.Point(170, 43)
        Me.Auswahl_Warmwasser_1.Size = New System.Drawing.Size(250, 21)
        Me.Auswahl_Warmwasser_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' UltraTabPageControl10
        Me.UltraTabPageControl10.Controls.Add(Me.Group_Heizung)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        ' Group_Heizung
        Me.Group_Heizung.Controls.Add(Me.Check_WE_Heizung)
        Me.Group_Heizung.Controls.Add(Me.Auswahl_Heizung_Detailwerte)
        Me.Group_Heizung.Controls.Add(Me.Text_Anteil_Heizung_1)
        Me.Group_Heizung.Controls.Add(Me.Label_Anteil_3)
        Me.Group_Heizung.Controls.Add(Me.Text_Anteil_Heizung_5)
        Me.Group_Heizung.Controls.Add(Me.Auswahl_Heizung_5)
        Me.Group_Heizung.Controls.Add(Me.Label_Heizung_5)
        Me.Group_Heizung.Controls.Add(Me.Text_Anteil_Heizung_4)
        Me.Group_Heizung.Controls.Add(Me.Auswahl_Heizung_4)
        Me.Group_Heizung.Controls.Add(Me.Label_Heizung_4)
        Me.Group_Heizung.Controls.Add(Me.Text_Anteil_Heizung_3)
        Me.Group_Heizung.Controls.Add(Me.Auswahl_Heizung_3)
        Me.Group_Heizung.Controls.Add(Me.Label_Heizung_3)
        Me.Group_Heizung.Controls.Add(Me.Text_Anteil_Heizung_2)
        Me.Group_Heizung.Controls.Add(Me.Auswahl_Heizung_2)
        Me.Group_Heizung.Controls.Add(Me.Label_Heizung_2)
        Me.Group_Heizung.Controls.Add(Me.Label_Heizung_1)
        Me.Group_Heizung.Controls.Add(Me.Auswahl_Heizung_1)
        Me.Group_Heizung.Name = "Group_Heizung"
        Me.Group_Heizung.Location = New System.Drawing.Point(0, 0)
        Me.Group_Heizung.Size = New System.Drawing.Size(610, 250)
        Me.Group_Heizung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Heizung.Text = "Heizung"
        Me.Check_WE_Heizung.Name = "Check_WE_Heizung"
        Me.Check_WE_Heizung.Location = New System.Drawing.Point(15, 190)
        Me.Check_WE_Heizung.Size = New System.Drawing.Size(150, 17)
        Me.Check_WE_Heizung.Text = "eingeschaltet"
        Me.Auswahl_Heizung_Detailwerte.Name = "Auswahl_Heizung_Detailwerte"
        Me.Auswahl_Heizung_Detailwerte.Location = New System.Drawing.Point(430, 186)
        Me.Auswahl_Heizung_Detailwerte.Size = New System.Drawing.Size(120, 25)
        Me.Auswahl_Heizung_Detailwerte.Text = "Detailwerte"
        Me.Text_Anteil_Heizung_1.Name = "Text_Anteil_Heizung_1"
        Me.Text_Anteil_Heizung_1.Location = New System.Drawing.Point(430, 43)
        Me.Text_Anteil_Heizung_1.Size = New System.Drawing.Size(70, 20)
        Me.Label_Anteil_3.Name = "Label_Anteil_3"
        Me.Label_Anteil_3.Location = New System.Drawing.Point(430, 20)
        Me.Label_Anteil_3.Size = New System.Drawing.Size(80, 16)
        Me.Label_Anteil_3.Text = "Anteil [%]"
        Me.Text_Anteil_Heizung_5.Name = "Text_Anteil_Heizung_5"
        Me.Text_Anteil_Heizung_5.Location = New System.Drawing.Point(430, 151)
        Me.Text_Anteil_Heizung_5.Size = New System.Drawing.Size(70, 20)
        Me.Auswahl_Heizung_5.Name = "Auswahl_Heizung_5"
        Me.Auswahl_Heizung_5.Location = New System.Drawing.Point(170, 151)
        Me.Auswahl_Heizung_5.Size = New System.Drawing.Size(250, 21)
        Me.Auswahl_Heizung_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label_Heizung_5.Name = "Label_Heizung_5"
        Me.Label_Heizung_5.Location = New System.Drawing.Point(15, 153)
        Me.Label_Heizung_5.Size = New System.Drawing.Size(150, 16)
        Me.Label_Heizung_5.Text = "Versorgungsbereich 5"
        Me.Text_Anteil_Heizung_4.Name = "Text_Anteil_Heizung_4"
        Me.Text_Anteil_Heizung_4.Location = New System.Drawing.Point(430, 124)
        Me.Text_Anteil_Heizung_4.Size = New System.Drawing.Size(70, 20)
        Me.Auswahl_Heizung_4.Name = "Auswahl_Heizung_4"
        Me.Auswahl_Heizung_4.Location = New System.Drawing.Point(170, 124)
        Me.Auswahl_Heizung_4.Size = New System.Drawing.Size(250, 21)
        Me.Auswahl_Heizung_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label_Heizung_4.Name = "Label_Heizung_4"
        Me.Label_Heizung_4.Location = New System.Drawing.Point(15, 126)
        Me.Label_Heizung_4.Size = New System.Drawing.Size(150, 16)
        Me.Label_Heizung_4.Text = "Versorgungsbereich 4"
        Me.Text_Anteil_Heizung_3.Name = "Text_Anteil_Heizung_3"
        Me.Text_Anteil_Heizung_3.Location = New System.Drawing.Point(430, 97)
        Me.Text_Anteil_Heizung_3.Size = New System.Drawing.Size(70, 20)
        Me.Auswahl_Heizung_3.Name = "Auswahl_Heizung_3"
        Me.Auswahl_Heizung_3.Location = New System.Drawing.Point(170, 97)
        Me.Auswahl_Heizung_3.Size = New System.Drawing.Size(250, 21)
        Me.Auswahl_Heizung_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label_Heizung_3.Name = "Label_Heizung_3"
        Me.Label_Heizung_3.Location = New System.Drawing.Point(15, 99)
        Me.Label_Heizung_3.Size = New System.Drawing.Size(150, 16)
        Me.Label_Heizung_3.Text = "Versorgungsbereich 3"
        Me.Text_Anteil_Heizung_2.Name = "Text_Anteil_Heizung_2"
        Me.Text_Anteil_Heizung_2.Location = New System.Drawing.Point(430, 70)
        Me.Text_Anteil_Heizung_2.Size = New System.Drawing.Size(70, 20)
        Me.Auswahl_Heizung_2.Name = "Auswahl_Heizung_2"
        Me.Auswahl_Heizung_2.Location = New System.Drawing.Point(170, 70)
        Me.Auswahl_Heizung_2.Size = New System.Drawing.Size(250, 21)
        Me.Auswahl_Heizung_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label_Heizung_2.Name = "Label_Heizung_2"
        Me.Label_Heizung_2.Location = New System.Drawing.Point(15, 72)
        Me.Label_Heizung_2.Size = New System.Drawing.Size(150, 16)
        Me.Label_Heizung_2.Text = "Versorgungsbereich 2"
        Me.Label_Heizung_1.Name = "Label_Heizung_1"
        Me.Label_Heizung_1.Location = New System.Drawing.Point(15, 45)
        Me.Label_Heizung_1.Size = New System.Drawing.Size(150, 16)
        Me.Label_Heizung_1.Text = "Versorgungsbereich 1"
        Me.Auswahl_Heizung_1.Name = "Auswahl_Heizung_1"
        Me.Auswahl_Heizung_1.Location = New System.Drawing.Point(170, 43)
        Me.Auswahl_Heizung_1.Size = New System.Drawing.Size(250, 21)
        Me.Auswahl_Heizung_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' UltraTabPageControl11
        Me.UltraTabPageControl11.Controls.Add(Me.Group_Luftaufbereitung)
        Me.UltraTabPageControl11.Name = "UltraTabPageControl11"
        ' Group_Luftaufbereitung
        Me.Group_Luftaufbereitung.Controls.Add(Me.Check_WE_Luftaufbereitung)
        Me.Group_Luftaufbereitung.Controls.Add(Me.Auswahl_Luftaufbereitung_Detailwerte)
        Me.Group_Luftaufbereitung.Controls.Add(Me.Text_Anteil_Luftaufbereitung_1)
        Me.Group_Luftaufbereitung.Controls.Add(Me.Label_Anteil_4)
        Me.Group_Luftaufbereitung.Controls.Add(Me.Label_Luftaufbereitung_1)
        Me.Group_Luftaufbereitung.Controls.Add(Me.Auswahl_Luftaufbereitung_1)
        Me.Group_Luftaufbereitung.Name = "Group_Luftaufbereitung"
        Me.Group_Luftaufbereitung.Location = New System.Drawing.Point(0, 0)
        Me.Group_Luftaufbereitung.Size = New System.Drawing.Size(610, 250)
        Me.Group_Luftaufbereitung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Luftaufbereitung.Text = "Luftaufbereitung"
        Me.Check_WE_Luftaufbereitung.Name = "Check_WE_Luftaufbereitung"
        Me.Check_WE_Luftaufbereitung.Location = New System.Drawing.Point(15, 190)
        Me.Check_WE_Luftaufbereitung.Size = New System.Drawing.Size(150, 17)
        Me.Check_WE_Luftaufbereitung.Text = "eingeschaltet"
        Me.Auswahl_Luftaufbereitung_Detailwerte.Name = "Auswahl_Luftaufbereitung_Detailwerte"
        Me.Auswahl_Luftaufbereitung_Detailwerte.Location = New System.Drawing.Point(430, 186)
        Me.Auswahl_Luftaufbereitung_Detailwerte.Size = New System.Drawing.Size(120, 25)
        Me.Auswahl_Luftaufbereitung_Detailwerte.Text = "Detailwerte"
        Me.Text_Anteil_Luftaufbereitung_1.Name = "Text_Anteil_Luftaufbereitung_1"
        Me.Text_Anteil_Luftaufbereitung_1.Location = New System.Drawing.Point(430, 43)
        Me.Text_Anteil_Luftaufbereitung_1.Size = New System.Drawing.Size(70, 20)
        Me.Label_Anteil_4.Name = "Label_Anteil_4"
        Me.Label_Anteil_4.Location = New System.Drawing.Point(430, 20)
        Me.Label_Anteil_4.Size = New System.Drawing.Size(80, 16)
        Me.Label_Anteil_4.Text = "Anteil [%]"
        Me.Label_Luftaufbereitung_1.Name = "Label_Luftaufbereitung_1"
        Me.Label_Luftaufbereitung_1.Location = New System.Drawing.Point(15, 45)
        Me.Label_Luftaufbereitung_1.Size = New System.Drawing.Size(150, 16)
        Me.Label_Luftaufbereitung_1.Text = "Versorgungsbereich 1"
        Me.Auswahl_Luftaufbereitung_1.Name = "Auswahl_Luftaufbereitung_1"
        Me.Auswahl_Luftaufbereitung_1.Location = New System.Drawing.Point(170, 43)
        Me.Auswahl_Luftaufbereitung_1.Size = New System.Drawing.Size(250, 21)
        Me.Auswahl_Luftaufbereitung_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' UltraTabPageControl12
        Me.UltraTabPageControl12.Controls.Add(Me.Group_Klima)
        Me.UltraTabPageControl12.Name = "UltraTabPageControl12"
        ' Group_Klima
        Me.Group_Klima.Controls.Add(Me.Check_WE_Klima)
        Me.Group_Klima.Controls.Add(Me.Auswahl_Klima_Detailwerte)
        Me.Group_Klima.Controls.Add(Me.Text_Anteil_Klima_1)
        Me.Group_Klima.Controls.Add(Me.Label_Anteil_5)
        Me.Group_Klima.Controls.Add(Me.Label_Klima_1)
        Me.Group_Klima.Controls.Add(Me.Auswahl_Klima_1)
        Me.Group_Klima.Name = "Group_Klima"
        Me.Group_Klima.Location = New System.Drawing.Point(0, 0)
        Me.Group_Klima.Size = New System.Drawing.Size(610, 250)
        Me.Group_Klima.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Klima.Text = "Klima"
        Me.Check_WE_Klima.Name = "Check_WE_Klima"
        Me.Check_WE_Klima.Location = New System.Drawing.Point(15, 190)
        Me.Check_WE_Klima.Size = New System.Drawing.Size(150, 17)
        Me.Check_WE_Klima.Text = "eingeschaltet"
        Me.Auswahl_Klima_Detailwerte.Name = "Auswahl_Klima_Detailwerte"
        Me.Auswahl_Klima_Detailwerte.Location = New System.Drawing.Point(430, 186)
        Me.Auswahl_Klima_Detailwerte.Size = New System.Drawing.Size(120, 25)
        Me.Auswahl_Klima_Detailwerte.Text = "Detailwerte"
        Me.Text_Anteil_Klima_1.Name = "Text_Anteil_Klima_1"
        Me.Text_Anteil_Klima_1.Location = New System.Drawing.Point(430, 43)
        Me.Text_Anteil_Klima_1.Size = New System.Drawing.Size(70, 20)
        Me.Label_Anteil_5.Name = "Label_Anteil_5"
        Me.Label_Anteil_5.Location = New System.Drawing.Point(430, 20)
        Me.Label_Anteil_5.Size = New System.Drawing.Size(80, 16)
        Me.Label_Anteil_5.Text = "Anteil [%]"
        Me.Label_Klima_1.Name = "Label_Klima_1"
        Me.Label_Klima_1.Location = New System.Drawing.Point(15, 45)
        Me.Label_Klima_1.Size = New System.Drawing.Size(150, 16)
        Me.Label_Klima_1.Text = "Versorgungsbereich 1"
        Me.Auswahl_Klima_1.Name = "Auswahl_Klima_1"
        Me.Auswahl_Klima_1.Location = New System.Drawing.Point(170, 43)
        Me.Auswahl_Klima_1.Size = New System.Drawing.Size(250, 21)
        Me.Auswahl_Klima_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' UltraTabPageControl13
        Me.UltraTabPageControl13.Controls.Add(Me.Group_KWK)
        Me.UltraTabPageControl13.Name = "UltraTabPageControl13"
        ' Group_KWK
        Me.Group_KWK.Controls.Add(Me.Check_WE_KWK)
        Me.Group_KWK.Controls.Add(Me.Auswahl_KWK_Detailwerte)
        Me.Group_KWK.Controls.Add(Me.Text_Anteil_KWK_1)
        Me.Group_KWK.Controls.Add(Me.Label_Anteil_6)
        Me.Group_KWK.Controls.Add(Me.Label_KWK_1)
        Me.Group_KWK.Controls.Add(Me.Auswahl_KWK_1)
        Me.Group_KWK.Name = "Group_KWK"
        Me.Group_KWK.Location = New System.Drawing.Point(0, 0)
        Me.Group_KWK.Size = New System.Drawing.Size(610, 250)
        Me.Group_KWK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_KWK.Text = "KWK"
        Me.Check_WE_KWK.Name = "Check_WE_KWK"
        Me.Check_WE_KWK.Location = New System.Drawing.Point(15, 190)
        Me.Check_WE_KWK.Size = New System.Drawing.Size(150, 17)
        Me.Check_WE_KWK.Text = "eingeschaltet"
        Me.Auswahl_KWK_Detailwerte.Name = "Auswahl_KWK_Detailwerte"
        Me.Auswahl_KWK_Detailwerte.Location = New System.Drawing.Point(430, 186)
        Me.Auswahl_KWK_Detailwerte.Size = New System.Drawing.Size(120, 25)
        Me.Auswahl_KWK_Detailwerte.Text = "Detailwerte"
        Me.Text_Anteil_KWK_1.Name = "Text_Anteil_KWK_1"
        Me.Text_Anteil_KWK_1.Location = New System.Drawing.Point(430, 43)
        Me.Text_Anteil_KWK_1.Size = New System.Drawing.Size(70, 20)
        Me.Label_Anteil_6.Name = "Label_Anteil_6"
        Me.Label_Anteil_6.Location = New System.Drawing.Point(430, 20)
        Me.Label_Anteil_6.Size = New System.Drawing.Size(80, 16)
        Me.Label_Anteil_6.Text = "Anteil [%]"
        Me.Label_KWK_1.Name = "Label_KWK_1"
        Me.Label_KWK_1.Location = New System.Drawing.Point(15, 45)
        Me.Label_KWK_1.Size = New System.Drawing.Size(150, 16)
        Me.Label_KWK_1.Text = "Versorgungsbereich 1"
        Me.Auswahl_KWK_1.Name = "Auswahl_KWK_1"
        Me.Auswahl_KWK_1.Location = New System.Drawing.Point(170, 43)
        Me.Auswahl_KWK_1.Size = New System.Drawing.Size(250, 21)
        Me.Auswahl_KWK_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' UltraTabPageControl4
        Me.UltraTabPageControl4.Controls.Add(Me.Frame_Fensterlueftung)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(636, 363)
        ' Frame_Fensterlueftung
        Me.Frame_Fensterlueftung.Controls.Add(Me.Auswahl_Einstufung_der_Dichtheit)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Einstufung_der_Dichtheit)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Check_Fassaden_Wind)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label10)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Einstufung_der_Dichtheit_Wert)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Text_Einstufung_der_Dichtheit_Wert)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Text_Anzahl_Personen)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Anzahl_Personen)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Wert_Flaechenbezogen_Volumenstrom)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Wert_Personenbezogen_Volumenstrom)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Flaechenbezogen_Volumenstrom)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Personenbezogen_Volumenstrom)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Einheit_Personenbezogen)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label33)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Auswahl_Personenbelegung)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Personenbelegung)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Auswahl_Mindestaussenluftvolumenstrom)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Mindestaussenluftvolumenstrom)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Fassaden_Wind)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Dichtheitspruefung_erfolgt)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Check_Dichtheitspruefung_erfolgt)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Auswahl_Windabschirmungsklasse)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Windabschirmungsklasse)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Auswahl_Fensterlueftung_Art)
        Me.Frame_Fensterlueftung.Controls.Add(Me.Label_Fensterlueftung_Art)
        Me.Frame_Fensterlueftung.Name = "Frame_Fensterlueftung"
        Me.Frame_Fensterlueftung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Fensterlueftung.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Fensterlueftung.Size = New System.Drawing.Size(636, 363)
        Me.Frame_Fensterlueftung.Text = "Fensterlüftung"
        Me.Auswahl_Einstufung_der_Dichtheit.Name = "Auswahl_Einstufung_der_Dichtheit"
        Me.Auswahl_Einstufung_der_Dichtheit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Einstufung_der_Dichtheit.Location = New System.Drawing.Point(239, 140)
        Me.Auswahl_Einstufung_der_Dichtheit.Size = New System.Drawing.Size(367, 21)
        Me.Label_Einstufung_der_Dichtheit.Name = "Label_Einstufung_der_Dichtheit"
        Me.Label_Einstufung_der_Dichtheit.Location = New System.Drawing.Point(23, 141)
        Me.Label_Einstufung_der_Dichtheit.Size = New System.Drawing.Size(216, 16)
        Me.Label_Einstufung_der_Dichtheit.Text = "Einstufung Dichtheit"
        Me.Check_Fassaden_Wind.Name = "Check_Fassaden_Wind"
        Me.Check_Fassaden_Wind.AutoSize = True
        Me.Check_Fassaden_Wind.Location = New System.Drawing.Point(239, 66)
        Me.Check_Fassaden_Wind.Size = New System.Drawing.Size(15, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(203, 170)
        Me.Label10.Size = New System.Drawing.Size(30, 13)
        Me.Label10.Text = "[1/h]"
        Me.Label_Einstufung_der_Dichtheit_Wert.Name = "Label_Einstufung_der_Dichtheit_Wert"
        Me.Label_Einstufung_der_Dichtheit_Wert.Location = New System.Drawing.Point(23, 168)
        Me.Label_Einstufung_der_Dichtheit_Wert.Size = New System.Drawing.Size(216, 16)
        Me.Label_Einstufung_der_Dichtheit_Wert.Text = "Gemessen bei 50 Pa Druckdifferenz"
        Me.Text_Einstufung_der_Dichtheit_Wert.Name = "Text_Einstufung_der_Dichtheit_Wert"
        Me.Text_Einstufung_der_Dichtheit_Wert.DecimalPlaces = 1
        Me.Text_Einstufung_der_Dichtheit_Wert.Enabled = False
        Me.Text_Einstufung_der_Dichtheit_Wert.Location = New System.Drawing.Point(239, 167)
        Me.Text_Einstufung_der_Dichtheit_Wert.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Personen.Name = "Text_Anzahl_Personen"
        Me.Text_Anzahl_Personen.Location = New System.Drawing.Point(518, 267)
        Me.Text_Anzahl_Personen.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Text_Anzahl_Personen.Size = New System.Drawing.Size(88, 20)
        Me.Text_Anzahl_Personen.Visible = False
        Me.Label_Anzahl_Personen.Name = "Label_Anzahl_Personen"
        Me.Label_Anzahl_Personen.Location = New System.Drawing.Point(427, 271)
        Me.Label_Anzahl_Personen.Size = New System.Drawing.Size(85, 13)
        Me.Label_Anzahl_Personen.Text = "Personen [Stk]"
        Me.Label_Anzahl_Personen.Visible = False
        Me.Wert_Flaechenbezogen_Volumenstrom.Name = "Wert_Flaechenbezogen_Volumenstrom"
        Me.Wert_Flaechenbezogen_Volumenstrom.Location = New System.Drawing.Point(236, 326)
        Me.Wert_Flaechenbezogen_Volumenstrom.Size = New System.Drawing.Size(76, 13)
        Me.Wert_Flaechenbezogen_Volumenstrom.Text = "0,00"
        Me.Wert_Flaechenbezogen_Volumenstrom.Visible = False
        Me.Wert_Personenbezogen_Volumenstrom.Name = "Wert_Personenbezogen_Volumenstrom"
        Me.Wert_Personenbezogen_Volumenstrom.Location = New System.Drawing.Point(236, 300)
        Me.Wert_Personenbezogen_Volumenstrom.Size = New System.Drawing.Size(76, 13)
        Me.Wert_Personenbezogen_Volumenstrom.Text = "0,00"
        Me.Wert_Personenbezogen_Volumenstrom.Visible = False
        Me.Label_Flaechenbezogen_Volumenstrom.Name = "Label_Flaechenbezogen_Volumenstrom"
        Me.Label_Flaechenbezogen_Volumenstrom.Location = New System.Drawing.Point(23, 324)
        Me.Label_Flaechenbezogen_Volumenstrom.Size = New System.Drawing.Size(126, 16)
        Me.Label_Flaechenbezogen_Volumenstrom.Text = "Flächenbezogen"
        Me.Label_Flaechenbezogen_Volumenstrom.Visible = False
        Me.Label_Personenbezogen_Volumenstrom.Name = "Label_Personenbezogen_Volumenstrom"
        Me.Label_Personenbezogen_Volumenstrom.Location = New System.Drawing.Point(23, 297)
        Me.Label_Personenbezogen_Volumenstrom.Size = New System.Drawing.Size(126, 16)
        Me.Label_Personenbezogen_Volumenstrom.Text = "Personenbezogen"
        Me.Label_Personenbezogen_Volumenstrom.Visible = False
        Me.Label_Einheit_Personenbezogen.Name = "Label_Einheit_Personenbezogen"
        Me.Label_Einheit_Personenbezogen.AutoSize = True
        Me.Label_Einheit_Personenbezogen.Location = New System.Drawing.Point(318, 299)
        Me.Label_Einheit_Personenbezogen.Size = New System.Drawing.Size(105, 13)
        Me.Label_Einheit_Personenbezogen.Text = "m³ je Std und Person"
        Me.Label_Einheit_Personenbezogen.Visible = False
        Me.Label33.Name = "Label33"
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(318, 325)
        Me.Label33.Size = New System.Drawing.Size(50, 13)
        Me.Label33.Text = "m³/(h*m²)"
        Me.Label33.Visible = False
        Me.Auswahl_Personenbelegung.Name = "Auswahl_Personenbelegung"
        Me.Auswahl_Personenbelegung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Personenbelegung.Location = New System.Drawing.Point(239, 267)
        Me.Auswahl_Personenbelegung.Size = New System.Drawing.Size(182, 21)
        Me.Auswahl_Personenbelegung.Visible = False
        Me.Label_Personenbelegung.Name = "Label_Personenbelegung"
        Me.Label_Personenbelegung.Location = New System.Drawing.Point(23, 268)
        Me.Label_Personenbelegung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Personenbelegung.Text = "Personenbelegung"
        Me.Label_Personenbelegung.Visible = False
        Me.Auswahl_Mindestaussenluftvolumenstrom.Name = "Auswahl_Mindestaussenluftvolumenstrom"
        Me.Auswahl_Mindestaussenluftvolumenstrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Mindestaussenluftvolumenstrom.Location = New System.Drawing.Point(239, 240)
        Me.Auswahl_Mindestaussenluftvolumenstrom.Size = New System.Drawing.Size(182, 21)
        Me.Auswahl_Mindestaussenluftvolumenstrom.Visible = False
        Me.Label_Mindestaussenluftvolumenstrom.Name = "Label_Mindestaussenluftvolumenstrom"
        Me.Label_Mindestaussenluftvolumenstrom.Location = New System.Drawing.Point(23, 241)
        Me.Label_Mindestaussenluftvolumenstrom.Size = New System.Drawing.Size(216, 16)
        Me.Label_Mindestaussenluftvolumenstrom.Text = "Mindestaussenluftvolumenstrom"
        Me.Label_Mindestaussenluftvolumenstrom.Visible = False
        Me.Label_Fassaden_Wind.Name = "Label_Fassaden_Wind"
        Me.Label_Fassaden_Wind.Location = New System.Drawing.Point(23, 62)
        Me.Label_Fassaden_Wind.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fassaden_Wind.Text = "Mehrere Fassaden dem Wind ausgesetzt"
        Me.Label_Dichtheitspruefung_erfolgt.Name = "Label_Dichtheitspruefung_erfolgt"
        Me.Label_Dichtheitspruefung_erfolgt.Location = New System.Drawing.Point(23, 115)
        Me.Label_Dichtheitspruefung_erfolgt.Size = New System.Drawing.Size(216, 16)
        Me.Label_Dichtheitspruefung_erfolgt.Text = "Dichtheitsprüfung bereits erfolgt"
        Me.Check_Dichtheitspruefung_erfolgt.Name = "Check_Dichtheitspruefung_erfolgt"
        Me.Check_Dichtheitspruefung_erfolgt.AutoSize = True
        Me.Check_Dichtheitspruefung_erfolgt.Location = New System.Drawing.Point(239, 119)
        Me.Check_Dichtheitspruefung_erfolgt.Size = New System.Drawing.Size(15, 14)
        Me.Auswahl_Windabschirmungsklasse.Name = "Auswahl_Windabschirmungsklasse"
        Me.Auswahl_Windabschirmungsklasse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Windabschirmungsklasse.Location = New System.Drawing.Point(239, 87)
        Me.Auswahl_Windabschirmungsklasse.Size = New System.Drawing.Size(367, 21)
        Me.Label_Windabschirmungsklasse.Name = "Label_Windabschirmungsklasse"
        Me.Label_Windabschirmungsklasse.Location = New System.Drawing.Point(23, 88)
        Me.Label_Windabschirmungsklasse.Size = New System.Drawing.Size(216, 16)
        Me.Label_Windabschirmungsklasse.Text = "Windabschirmklasse"
        Me.Auswahl_Fensterlueftung_Art.Name = "Auswahl_Fensterlueftung_Art"
        Me.Auswahl_Fensterlueftung_Art.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Fensterlueftung_Art.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Fensterlueftung_Art.Size = New System.Drawing.Size(367, 21)
        Me.Label_Fensterlueftung_Art.Name = "Label_Fensterlueftung_Art"
        Me.Label_Fensterlueftung_Art.Location = New System.Drawing.Point(23, 35)
        Me.Label_Fensterlueftung_Art.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fensterlueftung_Art.Text = "Verbindung der Zone zur Außenluft"
        ' UltraTabPageControl5
        Me.UltraTabPageControl5.Controls.Add(Me.Frame_Luftaustausch)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        ' Frame_Luftaustausch
        Me.Frame_Luftaustausch.Controls.Add(Me.Label9)
        Me.Frame_Luftaustausch.Controls.Add(Me.Label_Abluftvolumen)
        Me.Frame_Luftaustausch.Controls.Add(Me.Label3)
        Me.Frame_Luftaustausch.Controls.Add(Me.Label_Zuluftvolumen)
        Me.Frame_Luftaustausch.Controls.Add(Me.Label_Luftaustausch_vorhanden)
        Me.Frame_Luftaustausch.Controls.Add(Me.Check_Luftaustausch_vorhanden)
        Me.Frame_Luftaustausch.Controls.Add(Me.Auswahl_Luftaustausch_Zone)
        Me.Frame_Luftaustausch.Controls.Add(Me.Label_Luftaustausch_Zone)
        Me.Frame_Luftaustausch.Controls.Add(Me.Text_Abluftvolumen)
        Me.Frame_Luftaustausch.Controls.Add(Me.Text_Zuluftvolumen)
        Me.Frame_Luftaustausch.Name = "Frame_Luftaustausch"
        Me.Frame_Luftaustausch.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Luftaustausch.Size = New System.Drawing.Size(636, 363)
        Me.Frame_Luftaustausch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Luftaustausch.Text = "Luftaustausch"
        Me.Label9.Name = "Label9"
        Me.Label9.Location = New System.Drawing.Point(333, 117)
        Me.Label9.Size = New System.Drawing.Size(60, 13)
        Me.Label9.Text = "[m³/h]"
        Me.Label_Abluftvolumen.Name = "Label_Abluftvolumen"
        Me.Label_Abluftvolumen.Location = New System.Drawing.Point(23, 117)
        Me.Label_Abluftvolumen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Abluftvolumen.Text = "Abluftvolumen"
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(333, 91)
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.Text = "[m³/h]"
        Me.Label_Zuluftvolumen.Name = "Label_Zuluftvolumen"
        Me.Label_Zuluftvolumen.Location = New System.Drawing.Point(23, 91)
        Me.Label_Zuluftvolumen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Zuluftvolumen.Text = "Zuluftvolumen"
        Me.Label_Luftaustausch_vorhanden.Name = "Label_Luftaustausch_vorhanden"
        Me.Label_Luftaustausch_vorhanden.Location = New System.Drawing.Point(23, 35)
        Me.Label_Luftaustausch_vorhanden.Size = New System.Drawing.Size(216, 16)
        Me.Label_Luftaustausch_vorhanden.Text = "Luftaustausch vorhanden"
        Me.Check_Luftaustausch_vorhanden.Name = "Check_Luftaustausch_vorhanden"
        Me.Check_Luftaustausch_vorhanden.Location = New System.Drawing.Point(239, 37)
        Me.Check_Luftaustausch_vorhanden.Size = New System.Drawing.Size(15, 14)
        Me.Auswahl_Luftaustausch_Zone.Name = "Auswahl_Luftaustausch_Zone"
        Me.Auswahl_Luftaustausch_Zone.Location = New System.Drawing.Point(239, 61)
        Me.Auswahl_Luftaustausch_Zone.Size = New System.Drawing.Size(370, 21)
        Me.Auswahl_Luftaustausch_Zone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label_Luftaustausch_Zone.Name = "Label_Luftaustausch_Zone"
        Me.Label_Luftaustausch_Zone.Location = New System.Drawing.Point(23, 62)
        Me.Label_Luftaustausch_Zone.Size = New System.Drawing.Size(216, 16)
        Me.Label_Luftaustausch_Zone.Text = "Luftaustausch mit Zone"
        Me.Text_Abluftvolumen.Name = "Text_Abluftvolumen"
        Me.Text_Abluftvolumen.Location = New System.Drawing.Point(239, 115)
        Me.Text_Abluftvolumen.Size = New System.Drawing.Size(88, 20)
        Me.Text_Abluftvolumen.DecimalPlaces = 2
        Me.Text_Abluftvolumen.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Text_Zuluftvolumen.Name = "Text_Zuluftvolumen"
        Me.Text_Zuluftvolumen.Location = New System.Drawing.Point(239, 89)
        Me.Text_Zuluftvolumen.Size = New System.Drawing.Size(88, 20)
        Me.Text_Zuluftvolumen.DecimalPlaces = 2
        Me.Text_Zuluftvolumen.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        '
        'Form_Projekt_18599_NWB_MZM_Zone_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 561)
        Me.Controls.Add(Me.CheckAktiv)
        Me.Controls.Add(Me.Text_Bezeichnung)
        Me.Controls.Add(Me.Label_Bezeichnung)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Name = "Form_Projekt_18599_NWB_MZM_Zone_Detail"
        Me.Text = "Form_Projekt_18599_NWB_MZM_Zone_Detail"
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
