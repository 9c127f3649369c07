Partial Class Form_Arcon_XML_Import
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Arcon_XML_Import))
        Dim Schichtbereich_1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Schichtbereich_2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Schichtbereich_3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Schichtbereich_4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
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
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GlaserControl1 = New Glaserdiagramm.GlaserControl()
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GlaserControl2 = New Glaserdiagramm.GlaserControl()
        Me.UltraTabPageControl11 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GlaserControl3 = New Glaserdiagramm.GlaserControl()
        Me.UltraTabPageControl12 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GlaserControl4 = New Glaserdiagramm.GlaserControl()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Projekt = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ProgressBar_Import = New System.Windows.Forms.ProgressBar()
        Me.Button_Projekt_einlesen = New System.Windows.Forms.Button()
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Bauteilaufbau = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Menue_Bauteil_Austauschen = New System.Windows.Forms.ToolStripButton()
        Me.Menue_Bauteil_hinzuladen = New System.Windows.Forms.ToolStripButton()
        Me.TabMaterialdatenbank = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.ListView_Bauteilaufbau = New System.Windows.Forms.ListView()
        Me.UltraTabPageControl17 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Zone = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Group_Zone_Einstellung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Zone_unbeheizt = New System.Windows.Forms.CheckBox()
        Me.Text_Zone_Bruttovolumen = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text_Zone_Nettovolumen = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text_Zone_Bruttoflaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text_Zone_Nettoflaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Text_Zone_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button_Zone_Aendern = New System.Windows.Forms.Button()
        Me.ListView_Zone = New System.Windows.Forms.ListView()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Raum = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Group_Raum_Einstellung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Raum_Zone = New System.Windows.Forms.ComboBox()
        Me.Label_Uebergabe_Berechnungsverfahren = New System.Windows.Forms.Label()
        Me.Text_Raum_Bruttovolumen = New System.Windows.Forms.NumericUpDown()
        Me.Label_Raum_Bruttovolume = New System.Windows.Forms.Label()
        Me.Text_Raum_Nettovolumen = New System.Windows.Forms.NumericUpDown()
        Me.Label_Raum_Nettovolumen = New System.Windows.Forms.Label()
        Me.Text_Raum_Bruttoflaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label_Raum_Bruttoflaeche = New System.Windows.Forms.Label()
        Me.Text_Raum_Nettoflaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label_Raum_Nettoflaeche = New System.Windows.Forms.Label()
        Me.Text_Raum_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label_Raum_Bezeichnung = New System.Windows.Forms.Label()
        Me.Button_Raum_Aendern = New System.Windows.Forms.Button()
        Me.ListView_Raum = New System.Windows.Forms.ListView()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Wand = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button_Wand_Loeschen_zuweisen = New System.Windows.Forms.Button()
        Me.Button_Wand_Auswahl_zuweisen = New System.Windows.Forms.Button()
        Me.Auswahl_Wand_Bauteilaufbau_zuweisen = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Group_Wand_Einstellung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Wand_Bauteilaufbau = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Text_Wand_Flaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label_Wand_Flaeche = New System.Windows.Forms.Label()
        Me.Text_Wand_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label_Wand_Bezeichnung = New System.Windows.Forms.Label()
        Me.Button_Wand_Aendern = New System.Windows.Forms.Button()
        Me.ListView_Wand = New System.Windows.Forms.ListView()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Fenster = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button_Fenster_Loeschen_zuweisen = New System.Windows.Forms.Button()
        Me.Label_Herstellerwerte_GWert = New System.Windows.Forms.Label()
        Me.Text_Fenster_GWert_zuweisen = New System.Windows.Forms.NumericUpDown()
        Me.Text_Fenster_UWert_zuweisen = New System.Windows.Forms.NumericUpDown()
        Me.Button_Fenster_Auswahl_zuweisen = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Group_Fenster_Einstellung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Fenster_GWert = New System.Windows.Forms.NumericUpDown()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Text_Fenster_UWert = New System.Windows.Forms.NumericUpDown()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Text_Fenster_Bruestung = New System.Windows.Forms.NumericUpDown()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Text_Fenster_Hoehe = New System.Windows.Forms.NumericUpDown()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Text_Fenster_Breite = New System.Windows.Forms.NumericUpDown()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Text_Fenster_Flaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Text_Fenster_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Button_Fenster_Aendern = New System.Windows.Forms.Button()
        Me.ListView_Fenster = New System.Windows.Forms.ListView()
        Me.UltraTabPageControl13 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Sohle = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button_Sohle_Loeschen_zuweisen = New System.Windows.Forms.Button()
        Me.Button_Sohle_Auswahl_zuweisen = New System.Windows.Forms.Button()
        Me.Auswahl_Sohle_Bauteilaufbau_zuweisen = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Group_Sohle_Einstellung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Sohle_Bauteilaufbau = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Text_Sohle_Flaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Text_Sohle_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button_Sohle_Aendern = New System.Windows.Forms.Button()
        Me.ListView_Sohle = New System.Windows.Forms.ListView()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Decke = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button_Decke_Loeschen_zuweisen = New System.Windows.Forms.Button()
        Me.Button_Decke_Auswahl_zuweisen = New System.Windows.Forms.Button()
        Me.Auswahl_Decke_Bauteilaufbau_zuweisen = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Group_Decke_Einstellung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Decke_Bauteilaufbau = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Text_Decke_Flaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Text_Decke_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button_Decke_Aendern = New System.Windows.Forms.Button()
        Me.ListView_Decke = New System.Windows.Forms.ListView()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Dach = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Button_Dach_Loeschen_zuweisen = New System.Windows.Forms.Button()
        Me.Button_Dach_Auswahl_zuweisen = New System.Windows.Forms.Button()
        Me.Auswahl_Dach_Bauteilaufbau_zuweisen = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Group_Dach_Einstellung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Dach_Bauteilaufbau = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Text_Dach_Flaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Text_Dach_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Button_Dach_Aendern = New System.Windows.Forms.Button()
        Me.ListView_Dach = New System.Windows.Forms.ListView()
        Me.UltraTabPageControl14 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Dachfenster = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Button_Dachfenster_Loeschen_zuweisen = New System.Windows.Forms.Button()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Text_Dachfenster_GWert_zuweisen = New System.Windows.Forms.NumericUpDown()
        Me.Text_Dachfenster_UWert_zuweisen = New System.Windows.Forms.NumericUpDown()
        Me.Button_Dachfenster_Auswahl_zuweisen = New System.Windows.Forms.Button()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Group_Dachfenster_Einstellung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Dachfenster_GWert = New System.Windows.Forms.NumericUpDown()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Text_Dachfenster_UWert = New System.Windows.Forms.NumericUpDown()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Text_Dachfenster_Bruestung = New System.Windows.Forms.NumericUpDown()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Text_Dachfenster_Hoehe = New System.Windows.Forms.NumericUpDown()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Text_Dachfenster_Breite = New System.Windows.Forms.NumericUpDown()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Text_Dachfenster_Flaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Text_Dachfenster_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Button_Dachfenster_Aendern = New System.Windows.Forms.Button()
        Me.ListView_Dachfenster = New System.Windows.Forms.ListView()
        Me.UltraTabPageControl15 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Abseite = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Button_Abseite_Loeschen_zuweisen = New System.Windows.Forms.Button()
        Me.Button_Abseite_Auswahl_zuweisen = New System.Windows.Forms.Button()
        Me.Auswahl_Abseite_Bauteilaufbau_zuweisen = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Group_Abseite_Einstellung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Abseite_Bauteilaufbau = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Text_Abseite_Flaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Text_Abseite_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Button_Abseite_Aendern = New System.Windows.Forms.Button()
        Me.ListView_Abseite = New System.Windows.Forms.ListView()
        Me.UltraTabPageControl16 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Keller = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Button_Keller_Loeschen_zuweisen = New System.Windows.Forms.Button()
        Me.Button_Keller_Auswahl_zuweisen = New System.Windows.Forms.Button()
        Me.Auswahl_Keller_Bauteilaufbau_zuweisen = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Group_Keller_Einstellung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Keller_Bauteilaufbau = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Text_Keller_Flaeche = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Text_Keller_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Button_Keller_Aendern = New System.Windows.Forms.Button()
        Me.ListView_Keller = New System.Windows.Forms.ListView()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Group_Sohle_xx = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ListView3 = New System.Windows.Forms.ListView()
        Me.Button_Import = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.Tabcontrol = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl9.SuspendLayout()
        Me.UltraTabPageControl10.SuspendLayout()
        Me.UltraTabPageControl11.SuspendLayout()
        Me.UltraTabPageControl12.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Group_Projekt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Projekt.SuspendLayout()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.Group_Bauteilaufbau, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Bauteilaufbau.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.TabMaterialdatenbank, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMaterialdatenbank.SuspendLayout()
        Me.UltraTabPageControl17.SuspendLayout()
        CType(Me.Group_Zone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Zone.SuspendLayout()
        CType(Me.Group_Zone_Einstellung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Zone_Einstellung.SuspendLayout()
        CType(Me.Text_Zone_Bruttovolumen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Zone_Nettovolumen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Zone_Bruttoflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Zone_Nettoflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Group_Raum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Raum.SuspendLayout()
        CType(Me.Group_Raum_Einstellung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Raum_Einstellung.SuspendLayout()
        CType(Me.Text_Raum_Bruttovolumen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Raum_Nettovolumen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Raum_Bruttoflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Raum_Nettoflaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Group_Wand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Wand.SuspendLayout()
        CType(Me.Group_Wand_Einstellung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Wand_Einstellung.SuspendLayout()
        CType(Me.Text_Wand_Flaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Group_Fenster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Fenster.SuspendLayout()
        CType(Me.Text_Fenster_GWert_zuweisen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Fenster_UWert_zuweisen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_Fenster_Einstellung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Fenster_Einstellung.SuspendLayout()
        CType(Me.Text_Fenster_GWert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Fenster_UWert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Fenster_Bruestung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Fenster_Hoehe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Fenster_Breite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Fenster_Flaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl13.SuspendLayout()
        CType(Me.Group_Sohle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Sohle.SuspendLayout()
        CType(Me.Group_Sohle_Einstellung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Sohle_Einstellung.SuspendLayout()
        CType(Me.Text_Sohle_Flaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.Group_Decke, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Decke.SuspendLayout()
        CType(Me.Group_Decke_Einstellung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Decke_Einstellung.SuspendLayout()
        CType(Me.Text_Decke_Flaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.Group_Dach, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Dach.SuspendLayout()
        CType(Me.Group_Dach_Einstellung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Dach_Einstellung.SuspendLayout()
        CType(Me.Text_Dach_Flaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl14.SuspendLayout()
        CType(Me.Group_Dachfenster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Dachfenster.SuspendLayout()
        CType(Me.Text_Dachfenster_GWert_zuweisen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Dachfenster_UWert_zuweisen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_Dachfenster_Einstellung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Dachfenster_Einstellung.SuspendLayout()
        CType(Me.Text_Dachfenster_GWert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Dachfenster_UWert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Dachfenster_Bruestung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Dachfenster_Hoehe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Dachfenster_Breite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Dachfenster_Flaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl15.SuspendLayout()
        CType(Me.Group_Abseite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Abseite.SuspendLayout()
        CType(Me.Group_Abseite_Einstellung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Abseite_Einstellung.SuspendLayout()
        CType(Me.Text_Abseite_Flaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl16.SuspendLayout()
        CType(Me.Group_Keller, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Keller.SuspendLayout()
        CType(Me.Group_Keller_Einstellung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Keller_Einstellung.SuspendLayout()
        CType(Me.Text_Keller_Flaeche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.Group_Sohle_xx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Sohle_xx.SuspendLayout()
        CType(Me.Tabcontrol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tabcontrol.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.GlaserControl1)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(682, 153)
        '
        'GlaserControl1
        '
        Me.GlaserControl1.BackColor = System.Drawing.Color.White
        Me.GlaserControl1.Bauvorhaben = ""
        Me.GlaserControl1.Beschriftung = 1.0!
        Me.GlaserControl1.Beschriftung_Werte = 1.0!
        Me.GlaserControl1.Buerozeile = ""
        Me.GlaserControl1.DatenPfad = "C:\Users\Entwicklung\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\h" & _
    "i_5hwd401"
        Me.GlaserControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GlaserControl1.Dunst_Dauer = 2160.0!
        Me.GlaserControl1.Dunst_Feucht_Aussen = 70.0!
        Me.GlaserControl1.Dunst_Feucht_Innen = 70.0!
        Me.GlaserControl1.Dunst_Temp_Aussen = 12.0!
        Me.GlaserControl1.Dunst_Temp_Dach = 20.0!
        Me.GlaserControl1.Dunst_Temp_Dach_Ja = 0.0!
        Me.GlaserControl1.Dunst_Temp_Innen = 12.0!
        Me.GlaserControl1.Grafik_Qualitaet = 1.0!
        Me.GlaserControl1.Legende = 1.0!
        Me.GlaserControl1.Location = New System.Drawing.Point(0, 0)
        Me.GlaserControl1.Name = "GlaserControl1"
        Me.GlaserControl1.Prozent = 0.0!
        Me.GlaserControl1.RSE = 0.13!
        Me.GlaserControl1.RSI = 0.04!
        Me.GlaserControl1.Schichtbereich = Nothing
        Me.GlaserControl1.Size = New System.Drawing.Size(682, 153)
        Me.GlaserControl1.Skalentyp = 3.0!
        Me.GlaserControl1.Sprache = 1.0!
        Me.GlaserControl1.TabIndex = 136
        Me.GlaserControl1.Tau_Dauer = 1440.0!
        Me.GlaserControl1.Tau_Feucht_Aussen = 80.0!
        Me.GlaserControl1.Tau_Feucht_Innen = 50.0!
        Me.GlaserControl1.Tau_Temp_Aussen = -10.0!
        Me.GlaserControl1.Tau_Temp_Innen = 20.0!
        Me.GlaserControl1.Typ = Nothing
        '
        'UltraTabPageControl10
        '
        Me.UltraTabPageControl10.Controls.Add(Me.GlaserControl2)
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(682, 121)
        '
        'GlaserControl2
        '
        Me.GlaserControl2.BackColor = System.Drawing.Color.White
        Me.GlaserControl2.Bauvorhaben = ""
        Me.GlaserControl2.Beschriftung = 1.0!
        Me.GlaserControl2.Beschriftung_Werte = 1.0!
        Me.GlaserControl2.Buerozeile = ""
        Me.GlaserControl2.DatenPfad = "C:\Users\Entwicklung\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\h" & _
    "i_5hwd401"
        Me.GlaserControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GlaserControl2.Dunst_Dauer = 2160.0!
        Me.GlaserControl2.Dunst_Feucht_Aussen = 70.0!
        Me.GlaserControl2.Dunst_Feucht_Innen = 70.0!
        Me.GlaserControl2.Dunst_Temp_Aussen = 12.0!
        Me.GlaserControl2.Dunst_Temp_Dach = 20.0!
        Me.GlaserControl2.Dunst_Temp_Dach_Ja = 0.0!
        Me.GlaserControl2.Dunst_Temp_Innen = 12.0!
        Me.GlaserControl2.Grafik_Qualitaet = 1.0!
        Me.GlaserControl2.Legende = 1.0!
        Me.GlaserControl2.Location = New System.Drawing.Point(0, 0)
        Me.GlaserControl2.Name = "GlaserControl2"
        Me.GlaserControl2.Prozent = 0.0!
        Me.GlaserControl2.RSE = 0.13!
        Me.GlaserControl2.RSI = 0.04!
        Me.GlaserControl2.Schichtbereich = Nothing
        Me.GlaserControl2.Size = New System.Drawing.Size(682, 121)
        Me.GlaserControl2.Skalentyp = 3.0!
        Me.GlaserControl2.Sprache = 1.0!
        Me.GlaserControl2.TabIndex = 137
        Me.GlaserControl2.Tau_Dauer = 1440.0!
        Me.GlaserControl2.Tau_Feucht_Aussen = 80.0!
        Me.GlaserControl2.Tau_Feucht_Innen = 50.0!
        Me.GlaserControl2.Tau_Temp_Aussen = -10.0!
        Me.GlaserControl2.Tau_Temp_Innen = 20.0!
        Me.GlaserControl2.Typ = Nothing
        '
        'UltraTabPageControl11
        '
        Me.UltraTabPageControl11.Controls.Add(Me.GlaserControl3)
        Me.UltraTabPageControl11.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl11.Name = "UltraTabPageControl11"
        Me.UltraTabPageControl11.Size = New System.Drawing.Size(682, 121)
        '
        'GlaserControl3
        '
        Me.GlaserControl3.BackColor = System.Drawing.Color.White
        Me.GlaserControl3.Bauvorhaben = ""
        Me.GlaserControl3.Beschriftung = 1.0!
        Me.GlaserControl3.Beschriftung_Werte = 1.0!
        Me.GlaserControl3.Buerozeile = ""
        Me.GlaserControl3.DatenPfad = "C:\Users\Entwicklung\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\h" & _
    "i_5hwd401"
        Me.GlaserControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GlaserControl3.Dunst_Dauer = 2160.0!
        Me.GlaserControl3.Dunst_Feucht_Aussen = 70.0!
        Me.GlaserControl3.Dunst_Feucht_Innen = 70.0!
        Me.GlaserControl3.Dunst_Temp_Aussen = 12.0!
        Me.GlaserControl3.Dunst_Temp_Dach = 20.0!
        Me.GlaserControl3.Dunst_Temp_Dach_Ja = 0.0!
        Me.GlaserControl3.Dunst_Temp_Innen = 12.0!
        Me.GlaserControl3.Grafik_Qualitaet = 1.0!
        Me.GlaserControl3.Legende = 1.0!
        Me.GlaserControl3.Location = New System.Drawing.Point(0, 0)
        Me.GlaserControl3.Name = "GlaserControl3"
        Me.GlaserControl3.Prozent = 0.0!
        Me.GlaserControl3.RSE = 0.13!
        Me.GlaserControl3.RSI = 0.04!
        Me.GlaserControl3.Schichtbereich = Nothing
        Me.GlaserControl3.Size = New System.Drawing.Size(682, 121)
        Me.GlaserControl3.Skalentyp = 3.0!
        Me.GlaserControl3.Sprache = 1.0!
        Me.GlaserControl3.TabIndex = 137
        Me.GlaserControl3.Tau_Dauer = 1440.0!
        Me.GlaserControl3.Tau_Feucht_Aussen = 80.0!
        Me.GlaserControl3.Tau_Feucht_Innen = 50.0!
        Me.GlaserControl3.Tau_Temp_Aussen = -10.0!
        Me.GlaserControl3.Tau_Temp_Innen = 20.0!
        Me.GlaserControl3.Typ = Nothing
        '
        'UltraTabPageControl12
        '
        Me.UltraTabPageControl12.Controls.Add(Me.GlaserControl4)
        Me.UltraTabPageControl12.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl12.Name = "UltraTabPageControl12"
        Me.UltraTabPageControl12.Size = New System.Drawing.Size(682, 153)
        '
        'GlaserControl4
        '
        Me.GlaserControl4.BackColor = System.Drawing.Color.White
        Me.GlaserControl4.Bauvorhaben = ""
        Me.GlaserControl4.Beschriftung = 1.0!
        Me.GlaserControl4.Beschriftung_Werte = 1.0!
        Me.GlaserControl4.Buerozeile = ""
        Me.GlaserControl4.DatenPfad = "C:\Users\Entwicklung\AppData\Local\Microsoft\VisualStudio\9.0\ProjectAssemblies\h" & _
    "i_5hwd401"
        Me.GlaserControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GlaserControl4.Dunst_Dauer = 2160.0!
        Me.GlaserControl4.Dunst_Feucht_Aussen = 70.0!
        Me.GlaserControl4.Dunst_Feucht_Innen = 70.0!
        Me.GlaserControl4.Dunst_Temp_Aussen = 12.0!
        Me.GlaserControl4.Dunst_Temp_Dach = 20.0!
        Me.GlaserControl4.Dunst_Temp_Dach_Ja = 0.0!
        Me.GlaserControl4.Dunst_Temp_Innen = 12.0!
        Me.GlaserControl4.Grafik_Qualitaet = 1.0!
        Me.GlaserControl4.Legende = 1.0!
        Me.GlaserControl4.Location = New System.Drawing.Point(0, 0)
        Me.GlaserControl4.Name = "GlaserControl4"
        Me.GlaserControl4.Prozent = 0.0!
        Me.GlaserControl4.RSE = 0.13!
        Me.GlaserControl4.RSI = 0.04!
        Me.GlaserControl4.Schichtbereich = Nothing
        Me.GlaserControl4.Size = New System.Drawing.Size(682, 153)
        Me.GlaserControl4.Skalentyp = 3.0!
        Me.GlaserControl4.Sprache = 1.0!
        Me.GlaserControl4.TabIndex = 137
        Me.GlaserControl4.Tau_Dauer = 1440.0!
        Me.GlaserControl4.Tau_Feucht_Aussen = 80.0!
        Me.GlaserControl4.Tau_Feucht_Innen = 50.0!
        Me.GlaserControl4.Tau_Temp_Aussen = -10.0!
        Me.GlaserControl4.Tau_Temp_Innen = 20.0!
        Me.GlaserControl4.Typ = Nothing
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Group_Projekt)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(716, 382)
        '
        'Group_Projekt
        '
        Me.Group_Projekt.Controls.Add(Me.ProgressBar_Import)
        Me.Group_Projekt.Controls.Add(Me.Button_Projekt_einlesen)
        Me.Group_Projekt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Projekt.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Projekt.Location = New System.Drawing.Point(0, 0)
        Me.Group_Projekt.Name = "Group_Projekt"
        Me.Group_Projekt.Size = New System.Drawing.Size(716, 382)
        Me.Group_Projekt.TabIndex = 0
        Me.Group_Projekt.Text = "Projekt"
        Me.Group_Projekt.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ProgressBar_Import
        '
        Me.ProgressBar_Import.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar_Import.Location = New System.Drawing.Point(20, 70)
        Me.ProgressBar_Import.Name = "ProgressBar_Import"
        Me.ProgressBar_Import.Size = New System.Drawing.Size(671, 23)
        Me.ProgressBar_Import.TabIndex = 6
        '
        'Button_Projekt_einlesen
        '
        Me.Button_Projekt_einlesen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Projekt_einlesen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Projekt_einlesen.Location = New System.Drawing.Point(20, 33)
        Me.Button_Projekt_einlesen.Name = "Button_Projekt_einlesen"
        Me.Button_Projekt_einlesen.Size = New System.Drawing.Size(671, 31)
        Me.Button_Projekt_einlesen.TabIndex = 5
        Me.Button_Projekt_einlesen.Text = "CAD Projekt einlesen"
        Me.Button_Projekt_einlesen.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.Group_Bauteilaufbau)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(716, 382)
        '
        'Group_Bauteilaufbau
        '
        Me.Group_Bauteilaufbau.Controls.Add(Me.ToolStrip1)
        Me.Group_Bauteilaufbau.Controls.Add(Me.TabMaterialdatenbank)
        Me.Group_Bauteilaufbau.Controls.Add(Me.ListView_Bauteilaufbau)
        Me.Group_Bauteilaufbau.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Bauteilaufbau.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Bauteilaufbau.Location = New System.Drawing.Point(0, 0)
        Me.Group_Bauteilaufbau.Name = "Group_Bauteilaufbau"
        Me.Group_Bauteilaufbau.Size = New System.Drawing.Size(716, 382)
        Me.Group_Bauteilaufbau.TabIndex = 116
        Me.Group_Bauteilaufbau.Text = "Bauteilaufbau"
        Me.Group_Bauteilaufbau.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menue_Bauteil_Austauschen, Me.Menue_Bauteil_hinzuladen})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 21)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(710, 25)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Menue_Bauteil_Austauschen
        '
        Me.Menue_Bauteil_Austauschen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Menue_Bauteil_Austauschen.Image = CType(resources.GetObject("Menue_Bauteil_Austauschen.Image"), System.Drawing.Image)
        Me.Menue_Bauteil_Austauschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Menue_Bauteil_Austauschen.Name = "Menue_Bauteil_Austauschen"
        Me.Menue_Bauteil_Austauschen.Size = New System.Drawing.Size(116, 22)
        Me.Menue_Bauteil_Austauschen.Text = "Bauteil austauschen"
        '
        'Menue_Bauteil_hinzuladen
        '
        Me.Menue_Bauteil_hinzuladen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Menue_Bauteil_hinzuladen.Image = CType(resources.GetObject("Menue_Bauteil_hinzuladen.Image"), System.Drawing.Image)
        Me.Menue_Bauteil_hinzuladen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Menue_Bauteil_hinzuladen.Name = "Menue_Bauteil_hinzuladen"
        Me.Menue_Bauteil_hinzuladen.Size = New System.Drawing.Size(108, 22)
        Me.Menue_Bauteil_hinzuladen.Text = "Bauteil hinzuladen"
        '
        'TabMaterialdatenbank
        '
        Me.TabMaterialdatenbank.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabMaterialdatenbank.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.TabMaterialdatenbank.Controls.Add(Me.UltraTabPageControl9)
        Me.TabMaterialdatenbank.Controls.Add(Me.UltraTabPageControl10)
        Me.TabMaterialdatenbank.Controls.Add(Me.UltraTabPageControl11)
        Me.TabMaterialdatenbank.Controls.Add(Me.UltraTabPageControl12)
        Me.TabMaterialdatenbank.Location = New System.Drawing.Point(6, 180)
        Me.TabMaterialdatenbank.Name = "TabMaterialdatenbank"
        Me.TabMaterialdatenbank.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.TabMaterialdatenbank.Size = New System.Drawing.Size(704, 196)
        Me.TabMaterialdatenbank.TabIndex = 3
        Me.TabMaterialdatenbank.TabPageMargins.Bottom = 10
        Me.TabMaterialdatenbank.TabPageMargins.Left = 10
        Me.TabMaterialdatenbank.TabPageMargins.Right = 10
        Me.TabMaterialdatenbank.TabPageMargins.Top = 10
        Schichtbereich_1.TabPage = Me.UltraTabPageControl9
        Schichtbereich_1.Text = "Schichtbereich 1"
        Schichtbereich_2.TabPage = Me.UltraTabPageControl10
        Schichtbereich_2.Text = "Schichtbereich 2"
        Schichtbereich_3.TabPage = Me.UltraTabPageControl11
        Schichtbereich_3.Text = "Schichtbereich 3"
        Schichtbereich_4.TabPage = Me.UltraTabPageControl12
        Schichtbereich_4.Text = "Schichtbereich 4"
        Me.TabMaterialdatenbank.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Schichtbereich_1, Schichtbereich_2, Schichtbereich_3, Schichtbereich_4})
        Me.TabMaterialdatenbank.TabStop = False
        Me.TabMaterialdatenbank.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(682, 153)
        '
        'ListView_Bauteilaufbau
        '
        Me.ListView_Bauteilaufbau.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Bauteilaufbau.FullRowSelect = True
        Me.ListView_Bauteilaufbau.HideSelection = False
        Me.ListView_Bauteilaufbau.Location = New System.Drawing.Point(6, 49)
        Me.ListView_Bauteilaufbau.MultiSelect = False
        Me.ListView_Bauteilaufbau.Name = "ListView_Bauteilaufbau"
        Me.ListView_Bauteilaufbau.ShowGroups = False
        Me.ListView_Bauteilaufbau.Size = New System.Drawing.Size(704, 125)
        Me.ListView_Bauteilaufbau.TabIndex = 1
        Me.ListView_Bauteilaufbau.UseCompatibleStateImageBehavior = False
        Me.ListView_Bauteilaufbau.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl17
        '
        Me.UltraTabPageControl17.Controls.Add(Me.Group_Zone)
        Me.UltraTabPageControl17.Location = New System.Drawing.Point(11, 32)
        Me.UltraTabPageControl17.Name = "UltraTabPageControl17"
        Me.UltraTabPageControl17.Size = New System.Drawing.Size(716, 382)
        '
        'Group_Zone
        '
        Me.Group_Zone.Controls.Add(Me.Group_Zone_Einstellung)
        Me.Group_Zone.Controls.Add(Me.ListView_Zone)
        Me.Group_Zone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Zone.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Zone.Location = New System.Drawing.Point(0, 0)
        Me.Group_Zone.Name = "Group_Zone"
        Me.Group_Zone.Size = New System.Drawing.Size(716, 382)
        Me.Group_Zone.TabIndex = 118
        Me.Group_Zone.Text = "Zone"
        Me.Group_Zone.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Group_Zone_Einstellung
        '
        Me.Group_Zone_Einstellung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Zone_Einstellung.Controls.Add(Me.Check_Zone_unbeheizt)
        Me.Group_Zone_Einstellung.Controls.Add(Me.Text_Zone_Bruttovolumen)
        Me.Group_Zone_Einstellung.Controls.Add(Me.Label1)
        Me.Group_Zone_Einstellung.Controls.Add(Me.Text_Zone_Nettovolumen)
        Me.Group_Zone_Einstellung.Controls.Add(Me.Label2)
        Me.Group_Zone_Einstellung.Controls.Add(Me.Text_Zone_Bruttoflaeche)
        Me.Group_Zone_Einstellung.Controls.Add(Me.Label3)
        Me.Group_Zone_Einstellung.Controls.Add(Me.Text_Zone_Nettoflaeche)
        Me.Group_Zone_Einstellung.Controls.Add(Me.Label4)
        Me.Group_Zone_Einstellung.Controls.Add(Me.Text_Zone_Bezeichnung)
        Me.Group_Zone_Einstellung.Controls.Add(Me.Label5)
        Me.Group_Zone_Einstellung.Controls.Add(Me.Button_Zone_Aendern)
        Me.Group_Zone_Einstellung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Zone_Einstellung.Location = New System.Drawing.Point(3, 190)
        Me.Group_Zone_Einstellung.Name = "Group_Zone_Einstellung"
        Me.Group_Zone_Einstellung.Size = New System.Drawing.Size(527, 189)
        Me.Group_Zone_Einstellung.TabIndex = 0
        Me.Group_Zone_Einstellung.Text = "Einstellungen"
        Me.Group_Zone_Einstellung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Check_Zone_unbeheizt
        '
        Me.Check_Zone_unbeheizt.AutoSize = True
        Me.Check_Zone_unbeheizt.BackColor = System.Drawing.Color.Transparent
        Me.Check_Zone_unbeheizt.Location = New System.Drawing.Point(105, 56)
        Me.Check_Zone_unbeheizt.Name = "Check_Zone_unbeheizt"
        Me.Check_Zone_unbeheizt.Size = New System.Drawing.Size(74, 17)
        Me.Check_Zone_unbeheizt.TabIndex = 1
        Me.Check_Zone_unbeheizt.Text = "Unbeheizt"
        Me.Check_Zone_unbeheizt.UseVisualStyleBackColor = False
        '
        'Text_Zone_Bruttovolumen
        '
        Me.Text_Zone_Bruttovolumen.DecimalPlaces = 2
        Me.Text_Zone_Bruttovolumen.Enabled = False
        Me.Text_Zone_Bruttovolumen.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Zone_Bruttovolumen.Location = New System.Drawing.Point(105, 158)
        Me.Text_Zone_Bruttovolumen.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Zone_Bruttovolumen.Name = "Text_Zone_Bruttovolumen"
        Me.Text_Zone_Bruttovolumen.Size = New System.Drawing.Size(78, 20)
        Me.Text_Zone_Bruttovolumen.TabIndex = 5
        Me.Text_Zone_Bruttovolumen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(12, 159)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 16)
        Me.Label1.TabIndex = 105
        Me.Label1.Text = "Bruttovolumen"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Zone_Nettovolumen
        '
        Me.Text_Zone_Nettovolumen.DecimalPlaces = 2
        Me.Text_Zone_Nettovolumen.Enabled = False
        Me.Text_Zone_Nettovolumen.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Zone_Nettovolumen.Location = New System.Drawing.Point(105, 132)
        Me.Text_Zone_Nettovolumen.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Zone_Nettovolumen.Name = "Text_Zone_Nettovolumen"
        Me.Text_Zone_Nettovolumen.Size = New System.Drawing.Size(78, 20)
        Me.Text_Zone_Nettovolumen.TabIndex = 4
        Me.Text_Zone_Nettovolumen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(12, 133)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 16)
        Me.Label2.TabIndex = 104
        Me.Label2.Text = "Nettovolumen"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Zone_Bruttoflaeche
        '
        Me.Text_Zone_Bruttoflaeche.DecimalPlaces = 2
        Me.Text_Zone_Bruttoflaeche.Enabled = False
        Me.Text_Zone_Bruttoflaeche.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Zone_Bruttoflaeche.Location = New System.Drawing.Point(105, 106)
        Me.Text_Zone_Bruttoflaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Zone_Bruttoflaeche.Name = "Text_Zone_Bruttoflaeche"
        Me.Text_Zone_Bruttoflaeche.Size = New System.Drawing.Size(78, 20)
        Me.Text_Zone_Bruttoflaeche.TabIndex = 3
        Me.Text_Zone_Bruttoflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(12, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 16)
        Me.Label3.TabIndex = 103
        Me.Label3.Text = "Bruttofläche"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Zone_Nettoflaeche
        '
        Me.Text_Zone_Nettoflaeche.DecimalPlaces = 2
        Me.Text_Zone_Nettoflaeche.Enabled = False
        Me.Text_Zone_Nettoflaeche.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Zone_Nettoflaeche.Location = New System.Drawing.Point(105, 80)
        Me.Text_Zone_Nettoflaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Zone_Nettoflaeche.Name = "Text_Zone_Nettoflaeche"
        Me.Text_Zone_Nettoflaeche.Size = New System.Drawing.Size(78, 20)
        Me.Text_Zone_Nettoflaeche.TabIndex = 2
        Me.Text_Zone_Nettoflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(12, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 16)
        Me.Label4.TabIndex = 102
        Me.Label4.Text = "Nettofläche"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Zone_Bezeichnung
        '
        Me.Text_Zone_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Zone_Bezeichnung.Location = New System.Drawing.Point(105, 27)
        Me.Text_Zone_Bezeichnung.Name = "Text_Zone_Bezeichnung"
        Me.Text_Zone_Bezeichnung.Size = New System.Drawing.Size(299, 20)
        Me.Text_Zone_Bezeichnung.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(12, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 101
        Me.Label5.Text = "Bezeichnung"
        '
        'Button_Zone_Aendern
        '
        Me.Button_Zone_Aendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Zone_Aendern.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Zone_Aendern.Location = New System.Drawing.Point(411, 152)
        Me.Button_Zone_Aendern.Name = "Button_Zone_Aendern"
        Me.Button_Zone_Aendern.Size = New System.Drawing.Size(110, 31)
        Me.Button_Zone_Aendern.TabIndex = 6
        Me.Button_Zone_Aendern.Text = "Übernehmen"
        Me.Button_Zone_Aendern.UseVisualStyleBackColor = True
        '
        'ListView_Zone
        '
        Me.ListView_Zone.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Zone.FullRowSelect = True
        Me.ListView_Zone.HideSelection = False
        Me.ListView_Zone.Location = New System.Drawing.Point(6, 24)
        Me.ListView_Zone.MultiSelect = False
        Me.ListView_Zone.Name = "ListView_Zone"
        Me.ListView_Zone.ShowGroups = False
        Me.ListView_Zone.Size = New System.Drawing.Size(524, 160)
        Me.ListView_Zone.TabIndex = 2
        Me.ListView_Zone.UseCompatibleStateImageBehavior = False
        Me.ListView_Zone.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Group_Raum)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(716, 382)
        '
        'Group_Raum
        '
        Me.Group_Raum.Controls.Add(Me.Group_Raum_Einstellung)
        Me.Group_Raum.Controls.Add(Me.ListView_Raum)
        Me.Group_Raum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Raum.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Raum.Location = New System.Drawing.Point(0, 0)
        Me.Group_Raum.Name = "Group_Raum"
        Me.Group_Raum.Size = New System.Drawing.Size(716, 382)
        Me.Group_Raum.TabIndex = 115
        Me.Group_Raum.Text = "Raum"
        Me.Group_Raum.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Group_Raum_Einstellung
        '
        Me.Group_Raum_Einstellung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Raum_Einstellung.Controls.Add(Me.Auswahl_Raum_Zone)
        Me.Group_Raum_Einstellung.Controls.Add(Me.Label_Uebergabe_Berechnungsverfahren)
        Me.Group_Raum_Einstellung.Controls.Add(Me.Text_Raum_Bruttovolumen)
        Me.Group_Raum_Einstellung.Controls.Add(Me.Label_Raum_Bruttovolume)
        Me.Group_Raum_Einstellung.Controls.Add(Me.Text_Raum_Nettovolumen)
        Me.Group_Raum_Einstellung.Controls.Add(Me.Label_Raum_Nettovolumen)
        Me.Group_Raum_Einstellung.Controls.Add(Me.Text_Raum_Bruttoflaeche)
        Me.Group_Raum_Einstellung.Controls.Add(Me.Label_Raum_Bruttoflaeche)
        Me.Group_Raum_Einstellung.Controls.Add(Me.Text_Raum_Nettoflaeche)
        Me.Group_Raum_Einstellung.Controls.Add(Me.Label_Raum_Nettoflaeche)
        Me.Group_Raum_Einstellung.Controls.Add(Me.Text_Raum_Bezeichnung)
        Me.Group_Raum_Einstellung.Controls.Add(Me.Label_Raum_Bezeichnung)
        Me.Group_Raum_Einstellung.Controls.Add(Me.Button_Raum_Aendern)
        Me.Group_Raum_Einstellung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Raum_Einstellung.Location = New System.Drawing.Point(3, 190)
        Me.Group_Raum_Einstellung.Name = "Group_Raum_Einstellung"
        Me.Group_Raum_Einstellung.Size = New System.Drawing.Size(527, 189)
        Me.Group_Raum_Einstellung.TabIndex = 0
        Me.Group_Raum_Einstellung.Text = "Einstellungen"
        Me.Group_Raum_Einstellung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_Raum_Zone
        '
        Me.Auswahl_Raum_Zone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Raum_Zone.DropDownHeight = 250
        Me.Auswahl_Raum_Zone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Raum_Zone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Raum_Zone.IntegralHeight = False
        Me.Auswahl_Raum_Zone.Location = New System.Drawing.Point(105, 53)
        Me.Auswahl_Raum_Zone.Name = "Auswahl_Raum_Zone"
        Me.Auswahl_Raum_Zone.Size = New System.Drawing.Size(299, 21)
        Me.Auswahl_Raum_Zone.TabIndex = 1
        '
        'Label_Uebergabe_Berechnungsverfahren
        '
        Me.Label_Uebergabe_Berechnungsverfahren.BackColor = System.Drawing.Color.Transparent
        Me.Label_Uebergabe_Berechnungsverfahren.Location = New System.Drawing.Point(12, 54)
        Me.Label_Uebergabe_Berechnungsverfahren.Name = "Label_Uebergabe_Berechnungsverfahren"
        Me.Label_Uebergabe_Berechnungsverfahren.Size = New System.Drawing.Size(81, 16)
        Me.Label_Uebergabe_Berechnungsverfahren.TabIndex = 118
        Me.Label_Uebergabe_Berechnungsverfahren.Text = "Zone"
        Me.Label_Uebergabe_Berechnungsverfahren.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Raum_Bruttovolumen
        '
        Me.Text_Raum_Bruttovolumen.DecimalPlaces = 2
        Me.Text_Raum_Bruttovolumen.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Raum_Bruttovolumen.Location = New System.Drawing.Point(105, 158)
        Me.Text_Raum_Bruttovolumen.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Raum_Bruttovolumen.Name = "Text_Raum_Bruttovolumen"
        Me.Text_Raum_Bruttovolumen.Size = New System.Drawing.Size(78, 20)
        Me.Text_Raum_Bruttovolumen.TabIndex = 5
        Me.Text_Raum_Bruttovolumen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Raum_Bruttovolume
        '
        Me.Label_Raum_Bruttovolume.BackColor = System.Drawing.Color.Transparent
        Me.Label_Raum_Bruttovolume.Location = New System.Drawing.Point(12, 159)
        Me.Label_Raum_Bruttovolume.Name = "Label_Raum_Bruttovolume"
        Me.Label_Raum_Bruttovolume.Size = New System.Drawing.Size(84, 16)
        Me.Label_Raum_Bruttovolume.TabIndex = 95
        Me.Label_Raum_Bruttovolume.Text = "Bruttovolumen"
        Me.Label_Raum_Bruttovolume.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Raum_Nettovolumen
        '
        Me.Text_Raum_Nettovolumen.DecimalPlaces = 2
        Me.Text_Raum_Nettovolumen.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Raum_Nettovolumen.Location = New System.Drawing.Point(105, 132)
        Me.Text_Raum_Nettovolumen.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Raum_Nettovolumen.Name = "Text_Raum_Nettovolumen"
        Me.Text_Raum_Nettovolumen.Size = New System.Drawing.Size(78, 20)
        Me.Text_Raum_Nettovolumen.TabIndex = 4
        Me.Text_Raum_Nettovolumen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Raum_Nettovolumen
        '
        Me.Label_Raum_Nettovolumen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Raum_Nettovolumen.Location = New System.Drawing.Point(12, 133)
        Me.Label_Raum_Nettovolumen.Name = "Label_Raum_Nettovolumen"
        Me.Label_Raum_Nettovolumen.Size = New System.Drawing.Size(84, 16)
        Me.Label_Raum_Nettovolumen.TabIndex = 93
        Me.Label_Raum_Nettovolumen.Text = "Nettovolumen"
        Me.Label_Raum_Nettovolumen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Raum_Bruttoflaeche
        '
        Me.Text_Raum_Bruttoflaeche.DecimalPlaces = 2
        Me.Text_Raum_Bruttoflaeche.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Raum_Bruttoflaeche.Location = New System.Drawing.Point(105, 106)
        Me.Text_Raum_Bruttoflaeche.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Raum_Bruttoflaeche.Name = "Text_Raum_Bruttoflaeche"
        Me.Text_Raum_Bruttoflaeche.Size = New System.Drawing.Size(78, 20)
        Me.Text_Raum_Bruttoflaeche.TabIndex = 3
        Me.Text_Raum_Bruttoflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Raum_Bruttoflaeche
        '
        Me.Label_Raum_Bruttoflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Raum_Bruttoflaeche.Location = New System.Drawing.Point(12, 107)
        Me.Label_Raum_Bruttoflaeche.Name = "Label_Raum_Bruttoflaeche"
        Me.Label_Raum_Bruttoflaeche.Size = New System.Drawing.Size(84, 16)
        Me.Label_Raum_Bruttoflaeche.TabIndex = 91
        Me.Label_Raum_Bruttoflaeche.Text = "Bruttofläche"
        Me.Label_Raum_Bruttoflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Raum_Nettoflaeche
        '
        Me.Text_Raum_Nettoflaeche.DecimalPlaces = 2
        Me.Text_Raum_Nettoflaeche.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Raum_Nettoflaeche.Location = New System.Drawing.Point(105, 80)
        Me.Text_Raum_Nettoflaeche.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Text_Raum_Nettoflaeche.Name = "Text_Raum_Nettoflaeche"
        Me.Text_Raum_Nettoflaeche.Size = New System.Drawing.Size(78, 20)
        Me.Text_Raum_Nettoflaeche.TabIndex = 2
        Me.Text_Raum_Nettoflaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Raum_Nettoflaeche
        '
        Me.Label_Raum_Nettoflaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Raum_Nettoflaeche.Location = New System.Drawing.Point(12, 81)
        Me.Label_Raum_Nettoflaeche.Name = "Label_Raum_Nettoflaeche"
        Me.Label_Raum_Nettoflaeche.Size = New System.Drawing.Size(84, 16)
        Me.Label_Raum_Nettoflaeche.TabIndex = 89
        Me.Label_Raum_Nettoflaeche.Text = "Nettofläche"
        Me.Label_Raum_Nettoflaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Raum_Bezeichnung
        '
        Me.Text_Raum_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Raum_Bezeichnung.Location = New System.Drawing.Point(105, 27)
        Me.Text_Raum_Bezeichnung.Name = "Text_Raum_Bezeichnung"
        Me.Text_Raum_Bezeichnung.Size = New System.Drawing.Size(299, 20)
        Me.Text_Raum_Bezeichnung.TabIndex = 0
        '
        'Label_Raum_Bezeichnung
        '
        Me.Label_Raum_Bezeichnung.AutoSize = True
        Me.Label_Raum_Bezeichnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Raum_Bezeichnung.Location = New System.Drawing.Point(12, 30)
        Me.Label_Raum_Bezeichnung.Name = "Label_Raum_Bezeichnung"
        Me.Label_Raum_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Raum_Bezeichnung.TabIndex = 87
        Me.Label_Raum_Bezeichnung.Text = "Bezeichnung"
        '
        'Button_Raum_Aendern
        '
        Me.Button_Raum_Aendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Raum_Aendern.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Raum_Aendern.Location = New System.Drawing.Point(411, 152)
        Me.Button_Raum_Aendern.Name = "Button_Raum_Aendern"
        Me.Button_Raum_Aendern.Size = New System.Drawing.Size(110, 31)
        Me.Button_Raum_Aendern.TabIndex = 5
        Me.Button_Raum_Aendern.Text = "Übernehmen"
        Me.Button_Raum_Aendern.UseVisualStyleBackColor = True
        '
        'ListView_Raum
        '
        Me.ListView_Raum.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Raum.FullRowSelect = True
        Me.ListView_Raum.HideSelection = False
        Me.ListView_Raum.Location = New System.Drawing.Point(6, 24)
        Me.ListView_Raum.MultiSelect = False
        Me.ListView_Raum.Name = "ListView_Raum"
        Me.ListView_Raum.ShowGroups = False
        Me.ListView_Raum.Size = New System.Drawing.Size(524, 160)
        Me.ListView_Raum.TabIndex = 1
        Me.ListView_Raum.UseCompatibleStateImageBehavior = False
        Me.ListView_Raum.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Group_Wand)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(716, 382)
        '
        'Group_Wand
        '
        Me.Group_Wand.Controls.Add(Me.Panel9)
        Me.Group_Wand.Controls.Add(Me.Panel1)
        Me.Group_Wand.Controls.Add(Me.Button_Wand_Loeschen_zuweisen)
        Me.Group_Wand.Controls.Add(Me.Button_Wand_Auswahl_zuweisen)
        Me.Group_Wand.Controls.Add(Me.Auswahl_Wand_Bauteilaufbau_zuweisen)
        Me.Group_Wand.Controls.Add(Me.Label32)
        Me.Group_Wand.Controls.Add(Me.Group_Wand_Einstellung)
        Me.Group_Wand.Controls.Add(Me.ListView_Wand)
        Me.Group_Wand.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Wand.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Wand.Location = New System.Drawing.Point(0, 0)
        Me.Group_Wand.Name = "Group_Wand"
        Me.Group_Wand.Size = New System.Drawing.Size(716, 382)
        Me.Group_Wand.TabIndex = 116
        Me.Group_Wand.Text = "Wand"
        Me.Group_Wand.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Panel9
        '
        Me.Panel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel9.Location = New System.Drawing.Point(536, 154)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(171, 4)
        Me.Panel9.TabIndex = 125
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Location = New System.Drawing.Point(536, 107)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(171, 4)
        Me.Panel1.TabIndex = 124
        '
        'Button_Wand_Loeschen_zuweisen
        '
        Me.Button_Wand_Loeschen_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Wand_Loeschen_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Wand_Loeschen_zuweisen.Location = New System.Drawing.Point(536, 117)
        Me.Button_Wand_Loeschen_zuweisen.Name = "Button_Wand_Loeschen_zuweisen"
        Me.Button_Wand_Loeschen_zuweisen.Size = New System.Drawing.Size(171, 31)
        Me.Button_Wand_Loeschen_zuweisen.TabIndex = 2
        Me.Button_Wand_Loeschen_zuweisen.Text = "Bauteil löschen"
        Me.Button_Wand_Loeschen_zuweisen.UseVisualStyleBackColor = True
        '
        'Button_Wand_Auswahl_zuweisen
        '
        Me.Button_Wand_Auswahl_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Wand_Auswahl_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Wand_Auswahl_zuweisen.Location = New System.Drawing.Point(536, 70)
        Me.Button_Wand_Auswahl_zuweisen.Name = "Button_Wand_Auswahl_zuweisen"
        Me.Button_Wand_Auswahl_zuweisen.Size = New System.Drawing.Size(171, 31)
        Me.Button_Wand_Auswahl_zuweisen.TabIndex = 1
        Me.Button_Wand_Auswahl_zuweisen.Text = "Bauteilaufbau zuweisen"
        Me.Button_Wand_Auswahl_zuweisen.UseVisualStyleBackColor = True
        '
        'Auswahl_Wand_Bauteilaufbau_zuweisen
        '
        Me.Auswahl_Wand_Bauteilaufbau_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Wand_Bauteilaufbau_zuweisen.DropDownHeight = 250
        Me.Auswahl_Wand_Bauteilaufbau_zuweisen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Wand_Bauteilaufbau_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Wand_Bauteilaufbau_zuweisen.IntegralHeight = False
        Me.Auswahl_Wand_Bauteilaufbau_zuweisen.Location = New System.Drawing.Point(536, 43)
        Me.Auswahl_Wand_Bauteilaufbau_zuweisen.Name = "Auswahl_Wand_Bauteilaufbau_zuweisen"
        Me.Auswahl_Wand_Bauteilaufbau_zuweisen.Size = New System.Drawing.Size(171, 21)
        Me.Auswahl_Wand_Bauteilaufbau_zuweisen.TabIndex = 0
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(536, 24)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(171, 16)
        Me.Label32.TabIndex = 122
        Me.Label32.Text = "Bauteilaufbau"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Group_Wand_Einstellung
        '
        Me.Group_Wand_Einstellung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Wand_Einstellung.Controls.Add(Me.Auswahl_Wand_Bauteilaufbau)
        Me.Group_Wand_Einstellung.Controls.Add(Me.Label6)
        Me.Group_Wand_Einstellung.Controls.Add(Me.Text_Wand_Flaeche)
        Me.Group_Wand_Einstellung.Controls.Add(Me.Label_Wand_Flaeche)
        Me.Group_Wand_Einstellung.Controls.Add(Me.Text_Wand_Bezeichnung)
        Me.Group_Wand_Einstellung.Controls.Add(Me.Label_Wand_Bezeichnung)
        Me.Group_Wand_Einstellung.Controls.Add(Me.Button_Wand_Aendern)
        Me.Group_Wand_Einstellung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Wand_Einstellung.Location = New System.Drawing.Point(3, 270)
        Me.Group_Wand_Einstellung.Name = "Group_Wand_Einstellung"
        Me.Group_Wand_Einstellung.Size = New System.Drawing.Size(527, 109)
        Me.Group_Wand_Einstellung.TabIndex = 111
        Me.Group_Wand_Einstellung.Text = "Einstellungen"
        Me.Group_Wand_Einstellung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_Wand_Bauteilaufbau
        '
        Me.Auswahl_Wand_Bauteilaufbau.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Wand_Bauteilaufbau.DropDownHeight = 250
        Me.Auswahl_Wand_Bauteilaufbau.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Wand_Bauteilaufbau.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Wand_Bauteilaufbau.IntegralHeight = False
        Me.Auswahl_Wand_Bauteilaufbau.Location = New System.Drawing.Point(105, 79)
        Me.Auswahl_Wand_Bauteilaufbau.Name = "Auswahl_Wand_Bauteilaufbau"
        Me.Auswahl_Wand_Bauteilaufbau.Size = New System.Drawing.Size(299, 21)
        Me.Auswahl_Wand_Bauteilaufbau.TabIndex = 119
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(12, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 16)
        Me.Label6.TabIndex = 120
        Me.Label6.Text = "Bauteilaufbau"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Wand_Flaeche
        '
        Me.Text_Wand_Flaeche.DecimalPlaces = 2
        Me.Text_Wand_Flaeche.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Wand_Flaeche.Location = New System.Drawing.Point(105, 53)
        Me.Text_Wand_Flaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Wand_Flaeche.Name = "Text_Wand_Flaeche"
        Me.Text_Wand_Flaeche.Size = New System.Drawing.Size(78, 20)
        Me.Text_Wand_Flaeche.TabIndex = 90
        Me.Text_Wand_Flaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Wand_Flaeche
        '
        Me.Label_Wand_Flaeche.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wand_Flaeche.Location = New System.Drawing.Point(12, 54)
        Me.Label_Wand_Flaeche.Name = "Label_Wand_Flaeche"
        Me.Label_Wand_Flaeche.Size = New System.Drawing.Size(84, 16)
        Me.Label_Wand_Flaeche.TabIndex = 91
        Me.Label_Wand_Flaeche.Text = "Fläche"
        Me.Label_Wand_Flaeche.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Wand_Bezeichnung
        '
        Me.Text_Wand_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Wand_Bezeichnung.Location = New System.Drawing.Point(105, 27)
        Me.Text_Wand_Bezeichnung.Name = "Text_Wand_Bezeichnung"
        Me.Text_Wand_Bezeichnung.Size = New System.Drawing.Size(299, 20)
        Me.Text_Wand_Bezeichnung.TabIndex = 88
        '
        'Label_Wand_Bezeichnung
        '
        Me.Label_Wand_Bezeichnung.AutoSize = True
        Me.Label_Wand_Bezeichnung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wand_Bezeichnung.Location = New System.Drawing.Point(12, 30)
        Me.Label_Wand_Bezeichnung.Name = "Label_Wand_Bezeichnung"
        Me.Label_Wand_Bezeichnung.Size = New System.Drawing.Size(69, 13)
        Me.Label_Wand_Bezeichnung.TabIndex = 89
        Me.Label_Wand_Bezeichnung.Text = "Bezeichnung"
        '
        'Button_Wand_Aendern
        '
        Me.Button_Wand_Aendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Wand_Aendern.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Wand_Aendern.Location = New System.Drawing.Point(411, 72)
        Me.Button_Wand_Aendern.Name = "Button_Wand_Aendern"
        Me.Button_Wand_Aendern.Size = New System.Drawing.Size(110, 31)
        Me.Button_Wand_Aendern.TabIndex = 6
        Me.Button_Wand_Aendern.Text = "Übernehmen"
        Me.Button_Wand_Aendern.UseVisualStyleBackColor = True
        '
        'ListView_Wand
        '
        Me.ListView_Wand.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Wand.FullRowSelect = True
        Me.ListView_Wand.HideSelection = False
        Me.ListView_Wand.Location = New System.Drawing.Point(6, 24)
        Me.ListView_Wand.MultiSelect = False
        Me.ListView_Wand.Name = "ListView_Wand"
        Me.ListView_Wand.ShowGroups = False
        Me.ListView_Wand.Size = New System.Drawing.Size(524, 240)
        Me.ListView_Wand.TabIndex = 2
        Me.ListView_Wand.UseCompatibleStateImageBehavior = False
        Me.ListView_Wand.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Group_Fenster)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(716, 382)
        '
        'Group_Fenster
        '
        Me.Group_Fenster.Controls.Add(Me.Panel10)
        Me.Group_Fenster.Controls.Add(Me.Panel2)
        Me.Group_Fenster.Controls.Add(Me.Button_Fenster_Loeschen_zuweisen)
        Me.Group_Fenster.Controls.Add(Me.Label_Herstellerwerte_GWert)
        Me.Group_Fenster.Controls.Add(Me.Text_Fenster_GWert_zuweisen)
        Me.Group_Fenster.Controls.Add(Me.Text_Fenster_UWert_zuweisen)
        Me.Group_Fenster.Controls.Add(Me.Button_Fenster_Auswahl_zuweisen)
        Me.Group_Fenster.Controls.Add(Me.Label38)
        Me.Group_Fenster.Controls.Add(Me.Group_Fenster_Einstellung)
        Me.Group_Fenster.Controls.Add(Me.ListView_Fenster)
        Me.Group_Fenster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Fenster.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Fenster.Location = New System.Drawing.Point(0, 0)
        Me.Group_Fenster.Name = "Group_Fenster"
        Me.Group_Fenster.Size = New System.Drawing.Size(716, 382)
        Me.Group_Fenster.TabIndex = 117
        Me.Group_Fenster.Text = "Fenster"
        Me.Group_Fenster.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel10.Location = New System.Drawing.Point(536, 202)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(171, 4)
        Me.Panel10.TabIndex = 133
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Location = New System.Drawing.Point(536, 155)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(171, 4)
        Me.Panel2.TabIndex = 132
        '
        'Button_Fenster_Loeschen_zuweisen
        '
        Me.Button_Fenster_Loeschen_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Fenster_Loeschen_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Fenster_Loeschen_zuweisen.Location = New System.Drawing.Point(536, 165)
        Me.Button_Fenster_Loeschen_zuweisen.Name = "Button_Fenster_Loeschen_zuweisen"
        Me.Button_Fenster_Loeschen_zuweisen.Size = New System.Drawing.Size(171, 31)
        Me.Button_Fenster_Loeschen_zuweisen.TabIndex = 3
        Me.Button_Fenster_Loeschen_zuweisen.Text = "Bauteil löschen"
        Me.Button_Fenster_Loeschen_zuweisen.UseVisualStyleBackColor = True
        '
        'Label_Herstellerwerte_GWert
        '
        Me.Label_Herstellerwerte_GWert.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Herstellerwerte_GWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_Herstellerwerte_GWert.Location = New System.Drawing.Point(536, 69)
        Me.Label_Herstellerwerte_GWert.Name = "Label_Herstellerwerte_GWert"
        Me.Label_Herstellerwerte_GWert.Size = New System.Drawing.Size(91, 16)
        Me.Label_Herstellerwerte_GWert.TabIndex = 130
        Me.Label_Herstellerwerte_GWert.Text = "G-Wert"
        Me.Label_Herstellerwerte_GWert.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Fenster_GWert_zuweisen
        '
        Me.Text_Fenster_GWert_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Fenster_GWert_zuweisen.DecimalPlaces = 2
        Me.Text_Fenster_GWert_zuweisen.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Fenster_GWert_zuweisen.Location = New System.Drawing.Point(536, 88)
        Me.Text_Fenster_GWert_zuweisen.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Fenster_GWert_zuweisen.Name = "Text_Fenster_GWert_zuweisen"
        Me.Text_Fenster_GWert_zuweisen.Size = New System.Drawing.Size(78, 20)
        Me.Text_Fenster_GWert_zuweisen.TabIndex = 1
        Me.Text_Fenster_GWert_zuweisen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Fenster_UWert_zuweisen
        '
        Me.Text_Fenster_UWert_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Fenster_UWert_zuweisen.DecimalPlaces = 4
        Me.Text_Fenster_UWert_zuweisen.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Fenster_UWert_zuweisen.Location = New System.Drawing.Point(536, 44)
        Me.Text_Fenster_UWert_zuweisen.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Fenster_UWert_zuweisen.Name = "Text_Fenster_UWert_zuweisen"
        Me.Text_Fenster_UWert_zuweisen.Size = New System.Drawing.Size(78, 20)
        Me.Text_Fenster_UWert_zuweisen.TabIndex = 0
        Me.Text_Fenster_UWert_zuweisen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_Fenster_Auswahl_zuweisen
        '
        Me.Button_Fenster_Auswahl_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Fenster_Auswahl_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Fenster_Auswahl_zuweisen.Location = New System.Drawing.Point(536, 118)
        Me.Button_Fenster_Auswahl_zuweisen.Name = "Button_Fenster_Auswahl_zuweisen"
        Me.Button_Fenster_Auswahl_zuweisen.Size = New System.Drawing.Size(171, 31)
        Me.Button_Fenster_Auswahl_zuweisen.TabIndex = 2
        Me.Button_Fenster_Auswahl_zuweisen.Text = "Werte zuweisen"
        Me.Button_Fenster_Auswahl_zuweisen.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Location = New System.Drawing.Point(536, 24)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(171, 16)
        Me.Label38.TabIndex = 125
        Me.Label38.Text = "U-Wert"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Group_Fenster_Einstellung
        '
        Me.Group_Fenster_Einstellung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Fenster_Einstellung.Controls.Add(Me.Text_Fenster_GWert)
        Me.Group_Fenster_Einstellung.Controls.Add(Me.Label40)
        Me.Group_Fenster_Einstellung.Controls.Add(Me.Text_Fenster_UWert)
        Me.Group_Fenster_Einstellung.Controls.Add(Me.Label39)
        Me.Group_Fenster_Einstellung.Controls.Add(Me.Text_Fenster_Bruestung)
        Me.Group_Fenster_Einstellung.Controls.Add(Me.Label26)
        Me.Group_Fenster_Einstellung.Controls.Add(Me.Text_Fenster_Hoehe)
        Me.Group_Fenster_Einstellung.Controls.Add(Me.Label25)
        Me.Group_Fenster_Einstellung.Controls.Add(Me.Text_Fenster_Breite)
        Me.Group_Fenster_Einstellung.Controls.Add(Me.Label24)
        Me.Group_Fenster_Einstellung.Controls.Add(Me.Text_Fenster_Flaeche)
        Me.Group_Fenster_Einstellung.Controls.Add(Me.Label22)
        Me.Group_Fenster_Einstellung.Controls.Add(Me.Text_Fenster_Bezeichnung)
        Me.Group_Fenster_Einstellung.Controls.Add(Me.Label23)
        Me.Group_Fenster_Einstellung.Controls.Add(Me.Button_Fenster_Aendern)
        Me.Group_Fenster_Einstellung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Fenster_Einstellung.Location = New System.Drawing.Point(3, 217)
        Me.Group_Fenster_Einstellung.Name = "Group_Fenster_Einstellung"
        Me.Group_Fenster_Einstellung.Size = New System.Drawing.Size(527, 162)
        Me.Group_Fenster_Einstellung.TabIndex = 0
        Me.Group_Fenster_Einstellung.Text = "Einstellungen"
        Me.Group_Fenster_Einstellung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_Fenster_GWert
        '
        Me.Text_Fenster_GWert.DecimalPlaces = 2
        Me.Text_Fenster_GWert.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Fenster_GWert.Location = New System.Drawing.Point(302, 79)
        Me.Text_Fenster_GWert.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Fenster_GWert.Name = "Text_Fenster_GWert"
        Me.Text_Fenster_GWert.Size = New System.Drawing.Size(78, 20)
        Me.Text_Fenster_GWert.TabIndex = 6
        Me.Text_Fenster_GWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Location = New System.Drawing.Point(209, 80)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(84, 16)
        Me.Label40.TabIndex = 105
        Me.Label40.Text = "G-Wert"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Fenster_UWert
        '
        Me.Text_Fenster_UWert.DecimalPlaces = 4
        Me.Text_Fenster_UWert.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Fenster_UWert.Location = New System.Drawing.Point(302, 53)
        Me.Text_Fenster_UWert.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Fenster_UWert.Name = "Text_Fenster_UWert"
        Me.Text_Fenster_UWert.Size = New System.Drawing.Size(78, 20)
        Me.Text_Fenster_UWert.TabIndex = 5
        Me.Text_Fenster_UWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Location = New System.Drawing.Point(209, 54)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(84, 16)
        Me.Label39.TabIndex = 103
        Me.Label39.Text = "U-Wert"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Fenster_Bruestung
        '
        Me.Text_Fenster_Bruestung.DecimalPlaces = 2
        Me.Text_Fenster_Bruestung.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Fenster_Bruestung.Location = New System.Drawing.Point(105, 131)
        Me.Text_Fenster_Bruestung.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Fenster_Bruestung.Name = "Text_Fenster_Bruestung"
        Me.Text_Fenster_Bruestung.Size = New System.Drawing.Size(78, 20)
        Me.Text_Fenster_Bruestung.TabIndex = 4
        Me.Text_Fenster_Bruestung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(12, 132)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(84, 16)
        Me.Label26.TabIndex = 101
        Me.Label26.Text = "Brüstungshöhe"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Fenster_Hoehe
        '
        Me.Text_Fenster_Hoehe.DecimalPlaces = 2
        Me.Text_Fenster_Hoehe.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Fenster_Hoehe.Location = New System.Drawing.Point(105, 105)
        Me.Text_Fenster_Hoehe.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Fenster_Hoehe.Name = "Text_Fenster_Hoehe"
        Me.Text_Fenster_Hoehe.Size = New System.Drawing.Size(78, 20)
        Me.Text_Fenster_Hoehe.TabIndex = 3
        Me.Text_Fenster_Hoehe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(12, 106)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(84, 16)
        Me.Label25.TabIndex = 99
        Me.Label25.Text = "Höhe"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Fenster_Breite
        '
        Me.Text_Fenster_Breite.DecimalPlaces = 2
        Me.Text_Fenster_Breite.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Fenster_Breite.Location = New System.Drawing.Point(105, 79)
        Me.Text_Fenster_Breite.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Fenster_Breite.Name = "Text_Fenster_Breite"
        Me.Text_Fenster_Breite.Size = New System.Drawing.Size(78, 20)
        Me.Text_Fenster_Breite.TabIndex = 2
        Me.Text_Fenster_Breite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(12, 80)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(84, 16)
        Me.Label24.TabIndex = 97
        Me.Label24.Text = "Breite"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Fenster_Flaeche
        '
        Me.Text_Fenster_Flaeche.DecimalPlaces = 2
        Me.Text_Fenster_Flaeche.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Fenster_Flaeche.Location = New System.Drawing.Point(105, 53)
        Me.Text_Fenster_Flaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Fenster_Flaeche.Name = "Text_Fenster_Flaeche"
        Me.Text_Fenster_Flaeche.Size = New System.Drawing.Size(78, 20)
        Me.Text_Fenster_Flaeche.TabIndex = 1
        Me.Text_Fenster_Flaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(12, 54)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(84, 16)
        Me.Label22.TabIndex = 95
        Me.Label22.Text = "Fläche"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Fenster_Bezeichnung
        '
        Me.Text_Fenster_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Fenster_Bezeichnung.Location = New System.Drawing.Point(105, 27)
        Me.Text_Fenster_Bezeichnung.Name = "Text_Fenster_Bezeichnung"
        Me.Text_Fenster_Bezeichnung.Size = New System.Drawing.Size(299, 20)
        Me.Text_Fenster_Bezeichnung.TabIndex = 0
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(12, 30)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(69, 13)
        Me.Label23.TabIndex = 93
        Me.Label23.Text = "Bezeichnung"
        '
        'Button_Fenster_Aendern
        '
        Me.Button_Fenster_Aendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Fenster_Aendern.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Fenster_Aendern.Location = New System.Drawing.Point(411, 125)
        Me.Button_Fenster_Aendern.Name = "Button_Fenster_Aendern"
        Me.Button_Fenster_Aendern.Size = New System.Drawing.Size(110, 31)
        Me.Button_Fenster_Aendern.TabIndex = 7
        Me.Button_Fenster_Aendern.Text = "Übernehmen"
        Me.Button_Fenster_Aendern.UseVisualStyleBackColor = True
        '
        'ListView_Fenster
        '
        Me.ListView_Fenster.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Fenster.FullRowSelect = True
        Me.ListView_Fenster.HideSelection = False
        Me.ListView_Fenster.Location = New System.Drawing.Point(6, 24)
        Me.ListView_Fenster.MultiSelect = False
        Me.ListView_Fenster.Name = "ListView_Fenster"
        Me.ListView_Fenster.ShowGroups = False
        Me.ListView_Fenster.Size = New System.Drawing.Size(524, 187)
        Me.ListView_Fenster.TabIndex = 2
        Me.ListView_Fenster.UseCompatibleStateImageBehavior = False
        Me.ListView_Fenster.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl13
        '
        Me.UltraTabPageControl13.Controls.Add(Me.Group_Sohle)
        Me.UltraTabPageControl13.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl13.Name = "UltraTabPageControl13"
        Me.UltraTabPageControl13.Size = New System.Drawing.Size(716, 382)
        '
        'Group_Sohle
        '
        Me.Group_Sohle.Controls.Add(Me.Panel11)
        Me.Group_Sohle.Controls.Add(Me.Panel3)
        Me.Group_Sohle.Controls.Add(Me.Button_Sohle_Loeschen_zuweisen)
        Me.Group_Sohle.Controls.Add(Me.Button_Sohle_Auswahl_zuweisen)
        Me.Group_Sohle.Controls.Add(Me.Auswahl_Sohle_Bauteilaufbau_zuweisen)
        Me.Group_Sohle.Controls.Add(Me.Label33)
        Me.Group_Sohle.Controls.Add(Me.Group_Sohle_Einstellung)
        Me.Group_Sohle.Controls.Add(Me.ListView_Sohle)
        Me.Group_Sohle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Sohle.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Sohle.Location = New System.Drawing.Point(0, 0)
        Me.Group_Sohle.Name = "Group_Sohle"
        Me.Group_Sohle.Size = New System.Drawing.Size(716, 382)
        Me.Group_Sohle.TabIndex = 118
        Me.Group_Sohle.Text = "Sohle"
        Me.Group_Sohle.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Panel11
        '
        Me.Panel11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel11.Location = New System.Drawing.Point(536, 154)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(171, 4)
        Me.Panel11.TabIndex = 128
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Location = New System.Drawing.Point(536, 107)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(171, 4)
        Me.Panel3.TabIndex = 127
        '
        'Button_Sohle_Loeschen_zuweisen
        '
        Me.Button_Sohle_Loeschen_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Sohle_Loeschen_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Sohle_Loeschen_zuweisen.Location = New System.Drawing.Point(536, 117)
        Me.Button_Sohle_Loeschen_zuweisen.Name = "Button_Sohle_Loeschen_zuweisen"
        Me.Button_Sohle_Loeschen_zuweisen.Size = New System.Drawing.Size(171, 31)
        Me.Button_Sohle_Loeschen_zuweisen.TabIndex = 2
        Me.Button_Sohle_Loeschen_zuweisen.Text = "Bauteil löschen"
        Me.Button_Sohle_Loeschen_zuweisen.UseVisualStyleBackColor = True
        '
        'Button_Sohle_Auswahl_zuweisen
        '
        Me.Button_Sohle_Auswahl_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Sohle_Auswahl_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Sohle_Auswahl_zuweisen.Location = New System.Drawing.Point(536, 70)
        Me.Button_Sohle_Auswahl_zuweisen.Name = "Button_Sohle_Auswahl_zuweisen"
        Me.Button_Sohle_Auswahl_zuweisen.Size = New System.Drawing.Size(171, 31)
        Me.Button_Sohle_Auswahl_zuweisen.TabIndex = 1
        Me.Button_Sohle_Auswahl_zuweisen.Text = "Bauteilaufbau zuweisen"
        Me.Button_Sohle_Auswahl_zuweisen.UseVisualStyleBackColor = True
        '
        'Auswahl_Sohle_Bauteilaufbau_zuweisen
        '
        Me.Auswahl_Sohle_Bauteilaufbau_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Sohle_Bauteilaufbau_zuweisen.DropDownHeight = 250
        Me.Auswahl_Sohle_Bauteilaufbau_zuweisen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Sohle_Bauteilaufbau_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Sohle_Bauteilaufbau_zuweisen.IntegralHeight = False
        Me.Auswahl_Sohle_Bauteilaufbau_zuweisen.Location = New System.Drawing.Point(536, 43)
        Me.Auswahl_Sohle_Bauteilaufbau_zuweisen.Name = "Auswahl_Sohle_Bauteilaufbau_zuweisen"
        Me.Auswahl_Sohle_Bauteilaufbau_zuweisen.Size = New System.Drawing.Size(171, 21)
        Me.Auswahl_Sohle_Bauteilaufbau_zuweisen.TabIndex = 0
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(536, 24)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(171, 16)
        Me.Label33.TabIndex = 125
        Me.Label33.Text = "Bauteilaufbau"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Group_Sohle_Einstellung
        '
        Me.Group_Sohle_Einstellung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Sohle_Einstellung.Controls.Add(Me.Auswahl_Sohle_Bauteilaufbau)
        Me.Group_Sohle_Einstellung.Controls.Add(Me.Label7)
        Me.Group_Sohle_Einstellung.Controls.Add(Me.Text_Sohle_Flaeche)
        Me.Group_Sohle_Einstellung.Controls.Add(Me.Label8)
        Me.Group_Sohle_Einstellung.Controls.Add(Me.Text_Sohle_Bezeichnung)
        Me.Group_Sohle_Einstellung.Controls.Add(Me.Label9)
        Me.Group_Sohle_Einstellung.Controls.Add(Me.Button_Sohle_Aendern)
        Me.Group_Sohle_Einstellung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Sohle_Einstellung.Location = New System.Drawing.Point(3, 270)
        Me.Group_Sohle_Einstellung.Name = "Group_Sohle_Einstellung"
        Me.Group_Sohle_Einstellung.Size = New System.Drawing.Size(527, 109)
        Me.Group_Sohle_Einstellung.TabIndex = 0
        Me.Group_Sohle_Einstellung.Text = "Einstellungen"
        Me.Group_Sohle_Einstellung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_Sohle_Bauteilaufbau
        '
        Me.Auswahl_Sohle_Bauteilaufbau.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Sohle_Bauteilaufbau.DropDownHeight = 250
        Me.Auswahl_Sohle_Bauteilaufbau.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Sohle_Bauteilaufbau.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Sohle_Bauteilaufbau.IntegralHeight = False
        Me.Auswahl_Sohle_Bauteilaufbau.Location = New System.Drawing.Point(105, 79)
        Me.Auswahl_Sohle_Bauteilaufbau.Name = "Auswahl_Sohle_Bauteilaufbau"
        Me.Auswahl_Sohle_Bauteilaufbau.Size = New System.Drawing.Size(299, 21)
        Me.Auswahl_Sohle_Bauteilaufbau.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(12, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 16)
        Me.Label7.TabIndex = 126
        Me.Label7.Text = "Bauteilaufbau"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Sohle_Flaeche
        '
        Me.Text_Sohle_Flaeche.DecimalPlaces = 2
        Me.Text_Sohle_Flaeche.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Sohle_Flaeche.Location = New System.Drawing.Point(105, 53)
        Me.Text_Sohle_Flaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Sohle_Flaeche.Name = "Text_Sohle_Flaeche"
        Me.Text_Sohle_Flaeche.Size = New System.Drawing.Size(78, 20)
        Me.Text_Sohle_Flaeche.TabIndex = 1
        Me.Text_Sohle_Flaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(12, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 16)
        Me.Label8.TabIndex = 124
        Me.Label8.Text = "Fläche"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Sohle_Bezeichnung
        '
        Me.Text_Sohle_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Sohle_Bezeichnung.Location = New System.Drawing.Point(105, 27)
        Me.Text_Sohle_Bezeichnung.Name = "Text_Sohle_Bezeichnung"
        Me.Text_Sohle_Bezeichnung.Size = New System.Drawing.Size(299, 20)
        Me.Text_Sohle_Bezeichnung.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(12, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 13)
        Me.Label9.TabIndex = 122
        Me.Label9.Text = "Bezeichnung"
        '
        'Button_Sohle_Aendern
        '
        Me.Button_Sohle_Aendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Sohle_Aendern.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Sohle_Aendern.Location = New System.Drawing.Point(411, 72)
        Me.Button_Sohle_Aendern.Name = "Button_Sohle_Aendern"
        Me.Button_Sohle_Aendern.Size = New System.Drawing.Size(110, 31)
        Me.Button_Sohle_Aendern.TabIndex = 3
        Me.Button_Sohle_Aendern.Text = "Übernehmen"
        Me.Button_Sohle_Aendern.UseVisualStyleBackColor = True
        '
        'ListView_Sohle
        '
        Me.ListView_Sohle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Sohle.FullRowSelect = True
        Me.ListView_Sohle.HideSelection = False
        Me.ListView_Sohle.Location = New System.Drawing.Point(6, 24)
        Me.ListView_Sohle.MultiSelect = False
        Me.ListView_Sohle.Name = "ListView_Sohle"
        Me.ListView_Sohle.ShowGroups = False
        Me.ListView_Sohle.Size = New System.Drawing.Size(524, 240)
        Me.ListView_Sohle.TabIndex = 2
        Me.ListView_Sohle.UseCompatibleStateImageBehavior = False
        Me.ListView_Sohle.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.Group_Decke)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(716, 382)
        '
        'Group_Decke
        '
        Me.Group_Decke.Controls.Add(Me.Panel12)
        Me.Group_Decke.Controls.Add(Me.Panel4)
        Me.Group_Decke.Controls.Add(Me.Button_Decke_Loeschen_zuweisen)
        Me.Group_Decke.Controls.Add(Me.Button_Decke_Auswahl_zuweisen)
        Me.Group_Decke.Controls.Add(Me.Auswahl_Decke_Bauteilaufbau_zuweisen)
        Me.Group_Decke.Controls.Add(Me.Label34)
        Me.Group_Decke.Controls.Add(Me.Group_Decke_Einstellung)
        Me.Group_Decke.Controls.Add(Me.ListView_Decke)
        Me.Group_Decke.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Decke.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Decke.Location = New System.Drawing.Point(0, 0)
        Me.Group_Decke.Name = "Group_Decke"
        Me.Group_Decke.Size = New System.Drawing.Size(716, 382)
        Me.Group_Decke.TabIndex = 117
        Me.Group_Decke.Text = "Decke"
        Me.Group_Decke.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Panel12
        '
        Me.Panel12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel12.Location = New System.Drawing.Point(536, 154)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(171, 4)
        Me.Panel12.TabIndex = 128
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Location = New System.Drawing.Point(536, 107)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(171, 4)
        Me.Panel4.TabIndex = 127
        '
        'Button_Decke_Loeschen_zuweisen
        '
        Me.Button_Decke_Loeschen_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Decke_Loeschen_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Decke_Loeschen_zuweisen.Location = New System.Drawing.Point(536, 117)
        Me.Button_Decke_Loeschen_zuweisen.Name = "Button_Decke_Loeschen_zuweisen"
        Me.Button_Decke_Loeschen_zuweisen.Size = New System.Drawing.Size(171, 31)
        Me.Button_Decke_Loeschen_zuweisen.TabIndex = 2
        Me.Button_Decke_Loeschen_zuweisen.Text = "Bauteil löschen"
        Me.Button_Decke_Loeschen_zuweisen.UseVisualStyleBackColor = True
        '
        'Button_Decke_Auswahl_zuweisen
        '
        Me.Button_Decke_Auswahl_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Decke_Auswahl_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Decke_Auswahl_zuweisen.Location = New System.Drawing.Point(536, 70)
        Me.Button_Decke_Auswahl_zuweisen.Name = "Button_Decke_Auswahl_zuweisen"
        Me.Button_Decke_Auswahl_zuweisen.Size = New System.Drawing.Size(171, 31)
        Me.Button_Decke_Auswahl_zuweisen.TabIndex = 1
        Me.Button_Decke_Auswahl_zuweisen.Text = "Bauteilaufbau zuweisen"
        Me.Button_Decke_Auswahl_zuweisen.UseVisualStyleBackColor = True
        '
        'Auswahl_Decke_Bauteilaufbau_zuweisen
        '
        Me.Auswahl_Decke_Bauteilaufbau_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Decke_Bauteilaufbau_zuweisen.DropDownHeight = 250
        Me.Auswahl_Decke_Bauteilaufbau_zuweisen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Decke_Bauteilaufbau_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Decke_Bauteilaufbau_zuweisen.IntegralHeight = False
        Me.Auswahl_Decke_Bauteilaufbau_zuweisen.Location = New System.Drawing.Point(536, 43)
        Me.Auswahl_Decke_Bauteilaufbau_zuweisen.Name = "Auswahl_Decke_Bauteilaufbau_zuweisen"
        Me.Auswahl_Decke_Bauteilaufbau_zuweisen.Size = New System.Drawing.Size(171, 21)
        Me.Auswahl_Decke_Bauteilaufbau_zuweisen.TabIndex = 0
        '
        'Label34
        '
        Me.Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Location = New System.Drawing.Point(536, 24)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(171, 16)
        Me.Label34.TabIndex = 125
        Me.Label34.Text = "Bauteilaufbau"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Group_Decke_Einstellung
        '
        Me.Group_Decke_Einstellung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Decke_Einstellung.Controls.Add(Me.Auswahl_Decke_Bauteilaufbau)
        Me.Group_Decke_Einstellung.Controls.Add(Me.Label10)
        Me.Group_Decke_Einstellung.Controls.Add(Me.Text_Decke_Flaeche)
        Me.Group_Decke_Einstellung.Controls.Add(Me.Label11)
        Me.Group_Decke_Einstellung.Controls.Add(Me.Text_Decke_Bezeichnung)
        Me.Group_Decke_Einstellung.Controls.Add(Me.Label12)
        Me.Group_Decke_Einstellung.Controls.Add(Me.Button_Decke_Aendern)
        Me.Group_Decke_Einstellung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Decke_Einstellung.Location = New System.Drawing.Point(3, 270)
        Me.Group_Decke_Einstellung.Name = "Group_Decke_Einstellung"
        Me.Group_Decke_Einstellung.Size = New System.Drawing.Size(527, 109)
        Me.Group_Decke_Einstellung.TabIndex = 0
        Me.Group_Decke_Einstellung.Text = "Einstellungen"
        Me.Group_Decke_Einstellung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_Decke_Bauteilaufbau
        '
        Me.Auswahl_Decke_Bauteilaufbau.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Decke_Bauteilaufbau.DropDownHeight = 250
        Me.Auswahl_Decke_Bauteilaufbau.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Decke_Bauteilaufbau.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Decke_Bauteilaufbau.IntegralHeight = False
        Me.Auswahl_Decke_Bauteilaufbau.Location = New System.Drawing.Point(105, 79)
        Me.Auswahl_Decke_Bauteilaufbau.Name = "Auswahl_Decke_Bauteilaufbau"
        Me.Auswahl_Decke_Bauteilaufbau.Size = New System.Drawing.Size(299, 21)
        Me.Auswahl_Decke_Bauteilaufbau.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(12, 80)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 16)
        Me.Label10.TabIndex = 126
        Me.Label10.Text = "Bauteilaufbau"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Decke_Flaeche
        '
        Me.Text_Decke_Flaeche.DecimalPlaces = 2
        Me.Text_Decke_Flaeche.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Decke_Flaeche.Location = New System.Drawing.Point(105, 53)
        Me.Text_Decke_Flaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Decke_Flaeche.Name = "Text_Decke_Flaeche"
        Me.Text_Decke_Flaeche.Size = New System.Drawing.Size(78, 20)
        Me.Text_Decke_Flaeche.TabIndex = 1
        Me.Text_Decke_Flaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(12, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(84, 16)
        Me.Label11.TabIndex = 124
        Me.Label11.Text = "Fläche"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Decke_Bezeichnung
        '
        Me.Text_Decke_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Decke_Bezeichnung.Location = New System.Drawing.Point(105, 27)
        Me.Text_Decke_Bezeichnung.Name = "Text_Decke_Bezeichnung"
        Me.Text_Decke_Bezeichnung.Size = New System.Drawing.Size(299, 20)
        Me.Text_Decke_Bezeichnung.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(12, 30)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 13)
        Me.Label12.TabIndex = 122
        Me.Label12.Text = "Bezeichnung"
        '
        'Button_Decke_Aendern
        '
        Me.Button_Decke_Aendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Decke_Aendern.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Decke_Aendern.Location = New System.Drawing.Point(411, 72)
        Me.Button_Decke_Aendern.Name = "Button_Decke_Aendern"
        Me.Button_Decke_Aendern.Size = New System.Drawing.Size(110, 31)
        Me.Button_Decke_Aendern.TabIndex = 3
        Me.Button_Decke_Aendern.Text = "Übernehmen"
        Me.Button_Decke_Aendern.UseVisualStyleBackColor = True
        '
        'ListView_Decke
        '
        Me.ListView_Decke.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Decke.FullRowSelect = True
        Me.ListView_Decke.HideSelection = False
        Me.ListView_Decke.Location = New System.Drawing.Point(6, 24)
        Me.ListView_Decke.MultiSelect = False
        Me.ListView_Decke.Name = "ListView_Decke"
        Me.ListView_Decke.ShowGroups = False
        Me.ListView_Decke.Size = New System.Drawing.Size(524, 240)
        Me.ListView_Decke.TabIndex = 2
        Me.ListView_Decke.UseCompatibleStateImageBehavior = False
        Me.ListView_Decke.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.Group_Dach)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(716, 382)
        '
        'Group_Dach
        '
        Me.Group_Dach.Controls.Add(Me.Panel13)
        Me.Group_Dach.Controls.Add(Me.Panel5)
        Me.Group_Dach.Controls.Add(Me.Button_Dach_Loeschen_zuweisen)
        Me.Group_Dach.Controls.Add(Me.Button_Dach_Auswahl_zuweisen)
        Me.Group_Dach.Controls.Add(Me.Auswahl_Dach_Bauteilaufbau_zuweisen)
        Me.Group_Dach.Controls.Add(Me.Label35)
        Me.Group_Dach.Controls.Add(Me.Group_Dach_Einstellung)
        Me.Group_Dach.Controls.Add(Me.ListView_Dach)
        Me.Group_Dach.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Dach.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Dach.Location = New System.Drawing.Point(0, 0)
        Me.Group_Dach.Name = "Group_Dach"
        Me.Group_Dach.Size = New System.Drawing.Size(716, 382)
        Me.Group_Dach.TabIndex = 117
        Me.Group_Dach.Text = "Dach"
        Me.Group_Dach.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Panel13
        '
        Me.Panel13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel13.Location = New System.Drawing.Point(536, 154)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(171, 4)
        Me.Panel13.TabIndex = 128
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Location = New System.Drawing.Point(536, 107)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(171, 4)
        Me.Panel5.TabIndex = 127
        '
        'Button_Dach_Loeschen_zuweisen
        '
        Me.Button_Dach_Loeschen_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Dach_Loeschen_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Dach_Loeschen_zuweisen.Location = New System.Drawing.Point(536, 117)
        Me.Button_Dach_Loeschen_zuweisen.Name = "Button_Dach_Loeschen_zuweisen"
        Me.Button_Dach_Loeschen_zuweisen.Size = New System.Drawing.Size(171, 31)
        Me.Button_Dach_Loeschen_zuweisen.TabIndex = 2
        Me.Button_Dach_Loeschen_zuweisen.Text = "Bauteil löschen"
        Me.Button_Dach_Loeschen_zuweisen.UseVisualStyleBackColor = True
        '
        'Button_Dach_Auswahl_zuweisen
        '
        Me.Button_Dach_Auswahl_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Dach_Auswahl_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Dach_Auswahl_zuweisen.Location = New System.Drawing.Point(536, 70)
        Me.Button_Dach_Auswahl_zuweisen.Name = "Button_Dach_Auswahl_zuweisen"
        Me.Button_Dach_Auswahl_zuweisen.Size = New System.Drawing.Size(171, 31)
        Me.Button_Dach_Auswahl_zuweisen.TabIndex = 1
        Me.Button_Dach_Auswahl_zuweisen.Text = "Bauteilaufbau zuweisen"
        Me.Button_Dach_Auswahl_zuweisen.UseVisualStyleBackColor = True
        '
        'Auswahl_Dach_Bauteilaufbau_zuweisen
        '
        Me.Auswahl_Dach_Bauteilaufbau_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Dach_Bauteilaufbau_zuweisen.DropDownHeight = 250
        Me.Auswahl_Dach_Bauteilaufbau_zuweisen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Dach_Bauteilaufbau_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Dach_Bauteilaufbau_zuweisen.IntegralHeight = False
        Me.Auswahl_Dach_Bauteilaufbau_zuweisen.Location = New System.Drawing.Point(536, 43)
        Me.Auswahl_Dach_Bauteilaufbau_zuweisen.Name = "Auswahl_Dach_Bauteilaufbau_zuweisen"
        Me.Auswahl_Dach_Bauteilaufbau_zuweisen.Size = New System.Drawing.Size(171, 21)
        Me.Auswahl_Dach_Bauteilaufbau_zuweisen.TabIndex = 0
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(536, 24)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(171, 16)
        Me.Label35.TabIndex = 125
        Me.Label35.Text = "Bauteilaufbau"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Group_Dach_Einstellung
        '
        Me.Group_Dach_Einstellung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Dach_Einstellung.Controls.Add(Me.Auswahl_Dach_Bauteilaufbau)
        Me.Group_Dach_Einstellung.Controls.Add(Me.Label13)
        Me.Group_Dach_Einstellung.Controls.Add(Me.Text_Dach_Flaeche)
        Me.Group_Dach_Einstellung.Controls.Add(Me.Label14)
        Me.Group_Dach_Einstellung.Controls.Add(Me.Text_Dach_Bezeichnung)
        Me.Group_Dach_Einstellung.Controls.Add(Me.Label15)
        Me.Group_Dach_Einstellung.Controls.Add(Me.Button_Dach_Aendern)
        Me.Group_Dach_Einstellung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Dach_Einstellung.Location = New System.Drawing.Point(3, 270)
        Me.Group_Dach_Einstellung.Name = "Group_Dach_Einstellung"
        Me.Group_Dach_Einstellung.Size = New System.Drawing.Size(527, 109)
        Me.Group_Dach_Einstellung.TabIndex = 0
        Me.Group_Dach_Einstellung.Text = "Einstellungen"
        Me.Group_Dach_Einstellung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_Dach_Bauteilaufbau
        '
        Me.Auswahl_Dach_Bauteilaufbau.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Dach_Bauteilaufbau.DropDownHeight = 250
        Me.Auswahl_Dach_Bauteilaufbau.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Dach_Bauteilaufbau.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Dach_Bauteilaufbau.IntegralHeight = False
        Me.Auswahl_Dach_Bauteilaufbau.Location = New System.Drawing.Point(105, 79)
        Me.Auswahl_Dach_Bauteilaufbau.Name = "Auswahl_Dach_Bauteilaufbau"
        Me.Auswahl_Dach_Bauteilaufbau.Size = New System.Drawing.Size(299, 21)
        Me.Auswahl_Dach_Bauteilaufbau.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(12, 80)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 16)
        Me.Label13.TabIndex = 126
        Me.Label13.Text = "Bauteilaufbau"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Dach_Flaeche
        '
        Me.Text_Dach_Flaeche.DecimalPlaces = 2
        Me.Text_Dach_Flaeche.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Dach_Flaeche.Location = New System.Drawing.Point(105, 53)
        Me.Text_Dach_Flaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Dach_Flaeche.Name = "Text_Dach_Flaeche"
        Me.Text_Dach_Flaeche.Size = New System.Drawing.Size(78, 20)
        Me.Text_Dach_Flaeche.TabIndex = 1
        Me.Text_Dach_Flaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(12, 54)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(84, 16)
        Me.Label14.TabIndex = 124
        Me.Label14.Text = "Fläche"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Dach_Bezeichnung
        '
        Me.Text_Dach_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Dach_Bezeichnung.Location = New System.Drawing.Point(105, 27)
        Me.Text_Dach_Bezeichnung.Name = "Text_Dach_Bezeichnung"
        Me.Text_Dach_Bezeichnung.Size = New System.Drawing.Size(299, 20)
        Me.Text_Dach_Bezeichnung.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(12, 30)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(69, 13)
        Me.Label15.TabIndex = 122
        Me.Label15.Text = "Bezeichnung"
        '
        'Button_Dach_Aendern
        '
        Me.Button_Dach_Aendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Dach_Aendern.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Dach_Aendern.Location = New System.Drawing.Point(411, 72)
        Me.Button_Dach_Aendern.Name = "Button_Dach_Aendern"
        Me.Button_Dach_Aendern.Size = New System.Drawing.Size(110, 31)
        Me.Button_Dach_Aendern.TabIndex = 3
        Me.Button_Dach_Aendern.Text = "Übernehmen"
        Me.Button_Dach_Aendern.UseVisualStyleBackColor = True
        '
        'ListView_Dach
        '
        Me.ListView_Dach.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Dach.FullRowSelect = True
        Me.ListView_Dach.HideSelection = False
        Me.ListView_Dach.Location = New System.Drawing.Point(6, 24)
        Me.ListView_Dach.MultiSelect = False
        Me.ListView_Dach.Name = "ListView_Dach"
        Me.ListView_Dach.ShowGroups = False
        Me.ListView_Dach.Size = New System.Drawing.Size(524, 240)
        Me.ListView_Dach.TabIndex = 2
        Me.ListView_Dach.UseCompatibleStateImageBehavior = False
        Me.ListView_Dach.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl14
        '
        Me.UltraTabPageControl14.Controls.Add(Me.Group_Dachfenster)
        Me.UltraTabPageControl14.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl14.Name = "UltraTabPageControl14"
        Me.UltraTabPageControl14.Size = New System.Drawing.Size(716, 382)
        '
        'Group_Dachfenster
        '
        Me.Group_Dachfenster.Controls.Add(Me.Panel14)
        Me.Group_Dachfenster.Controls.Add(Me.Panel6)
        Me.Group_Dachfenster.Controls.Add(Me.Button_Dachfenster_Loeschen_zuweisen)
        Me.Group_Dachfenster.Controls.Add(Me.Label41)
        Me.Group_Dachfenster.Controls.Add(Me.Text_Dachfenster_GWert_zuweisen)
        Me.Group_Dachfenster.Controls.Add(Me.Text_Dachfenster_UWert_zuweisen)
        Me.Group_Dachfenster.Controls.Add(Me.Button_Dachfenster_Auswahl_zuweisen)
        Me.Group_Dachfenster.Controls.Add(Me.Label42)
        Me.Group_Dachfenster.Controls.Add(Me.Group_Dachfenster_Einstellung)
        Me.Group_Dachfenster.Controls.Add(Me.ListView_Dachfenster)
        Me.Group_Dachfenster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Dachfenster.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Dachfenster.Location = New System.Drawing.Point(0, 0)
        Me.Group_Dachfenster.Name = "Group_Dachfenster"
        Me.Group_Dachfenster.Size = New System.Drawing.Size(716, 382)
        Me.Group_Dachfenster.TabIndex = 118
        Me.Group_Dachfenster.Text = "Dachfenster"
        Me.Group_Dachfenster.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Panel14
        '
        Me.Panel14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel14.Location = New System.Drawing.Point(536, 202)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(171, 4)
        Me.Panel14.TabIndex = 138
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Location = New System.Drawing.Point(536, 155)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(171, 4)
        Me.Panel6.TabIndex = 137
        '
        'Button_Dachfenster_Loeschen_zuweisen
        '
        Me.Button_Dachfenster_Loeschen_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Dachfenster_Loeschen_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Dachfenster_Loeschen_zuweisen.Location = New System.Drawing.Point(536, 165)
        Me.Button_Dachfenster_Loeschen_zuweisen.Name = "Button_Dachfenster_Loeschen_zuweisen"
        Me.Button_Dachfenster_Loeschen_zuweisen.Size = New System.Drawing.Size(171, 31)
        Me.Button_Dachfenster_Loeschen_zuweisen.TabIndex = 3
        Me.Button_Dachfenster_Loeschen_zuweisen.Text = "Bauteil löschen"
        Me.Button_Dachfenster_Loeschen_zuweisen.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Location = New System.Drawing.Point(536, 69)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(91, 16)
        Me.Label41.TabIndex = 135
        Me.Label41.Text = "G-Wert"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Dachfenster_GWert_zuweisen
        '
        Me.Text_Dachfenster_GWert_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Dachfenster_GWert_zuweisen.DecimalPlaces = 2
        Me.Text_Dachfenster_GWert_zuweisen.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Text_Dachfenster_GWert_zuweisen.Location = New System.Drawing.Point(536, 88)
        Me.Text_Dachfenster_GWert_zuweisen.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Dachfenster_GWert_zuweisen.Name = "Text_Dachfenster_GWert_zuweisen"
        Me.Text_Dachfenster_GWert_zuweisen.Size = New System.Drawing.Size(78, 20)
        Me.Text_Dachfenster_GWert_zuweisen.TabIndex = 1
        Me.Text_Dachfenster_GWert_zuweisen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Dachfenster_UWert_zuweisen
        '
        Me.Text_Dachfenster_UWert_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Dachfenster_UWert_zuweisen.DecimalPlaces = 4
        Me.Text_Dachfenster_UWert_zuweisen.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Text_Dachfenster_UWert_zuweisen.Location = New System.Drawing.Point(536, 44)
        Me.Text_Dachfenster_UWert_zuweisen.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Text_Dachfenster_UWert_zuweisen.Name = "Text_Dachfenster_UWert_zuweisen"
        Me.Text_Dachfenster_UWert_zuweisen.Size = New System.Drawing.Size(78, 20)
        Me.Text_Dachfenster_UWert_zuweisen.TabIndex = 0
        Me.Text_Dachfenster_UWert_zuweisen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_Dachfenster_Auswahl_zuweisen
        '
        Me.Button_Dachfenster_Auswahl_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Dachfenster_Auswahl_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Dachfenster_Auswahl_zuweisen.Location = New System.Drawing.Point(536, 118)
        Me.Button_Dachfenster_Auswahl_zuweisen.Name = "Button_Dachfenster_Auswahl_zuweisen"
        Me.Button_Dachfenster_Auswahl_zuweisen.Size = New System.Drawing.Size(171, 31)
        Me.Button_Dachfenster_Auswahl_zuweisen.TabIndex = 2
        Me.Button_Dachfenster_Auswahl_zuweisen.Text = "Werte zuweisen"
        Me.Button_Dachfenster_Auswahl_zuweisen.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Location = New System.Drawing.Point(536, 24)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(171, 16)
        Me.Label42.TabIndex = 134
        Me.Label42.Text = "U-Wert"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Group_Dachfenster_Einstellung
        '
        Me.Group_Dachfenster_Einstellung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Dachfenster_Einstellung.Controls.Add(Me.Text_Dachfenster_GWert)
        Me.Group_Dachfenster_Einstellung.Controls.Add(Me.Label43)
        Me.Group_Dachfenster_Einstellung.Controls.Add(Me.Text_Dachfenster_UWert)
        Me.Group_Dachfenster_Einstellung.Controls.Add(Me.Label44)
        Me.Group_Dachfenster_Einstellung.Controls.Add(Me.Text_Dachfenster_Bruestung)
        Me.Group_Dachfenster_Einstellung.Controls.Add(Me.Label27)
        Me.Group_Dachfenster_Einstellung.Controls.Add(Me.Text_Dachfenster_Hoehe)
        Me.Group_Dachfenster_Einstellung.Controls.Add(Me.Label28)
        Me.Group_Dachfenster_Einstellung.Controls.Add(Me.Text_Dachfenster_Breite)
        Me.Group_Dachfenster_Einstellung.Controls.Add(Me.Label29)
        Me.Group_Dachfenster_Einstellung.Controls.Add(Me.Text_Dachfenster_Flaeche)
        Me.Group_Dachfenster_Einstellung.Controls.Add(Me.Label30)
        Me.Group_Dachfenster_Einstellung.Controls.Add(Me.Text_Dachfenster_Bezeichnung)
        Me.Group_Dachfenster_Einstellung.Controls.Add(Me.Label31)
        Me.Group_Dachfenster_Einstellung.Controls.Add(Me.Button_Dachfenster_Aendern)
        Me.Group_Dachfenster_Einstellung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Dachfenster_Einstellung.Location = New System.Drawing.Point(3, 217)
        Me.Group_Dachfenster_Einstellung.Name = "Group_Dachfenster_Einstellung"
        Me.Group_Dachfenster_Einstellung.Size = New System.Drawing.Size(527, 162)
        Me.Group_Dachfenster_Einstellung.TabIndex = 0
        Me.Group_Dachfenster_Einstellung.Text = "Einstellungen"
        Me.Group_Dachfenster_Einstellung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Text_Dachfenster_GWert
        '
        Me.Text_Dachfenster_GWert.DecimalPlaces = 2
        Me.Text_Dachfenster_GWert.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Dachfenster_GWert.Location = New System.Drawing.Point(302, 79)
        Me.Text_Dachfenster_GWert.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Dachfenster_GWert.Name = "Text_Dachfenster_GWert"
        Me.Text_Dachfenster_GWert.Size = New System.Drawing.Size(78, 20)
        Me.Text_Dachfenster_GWert.TabIndex = 6
        Me.Text_Dachfenster_GWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Location = New System.Drawing.Point(209, 80)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(84, 16)
        Me.Label43.TabIndex = 115
        Me.Label43.Text = "G-Wert"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Dachfenster_UWert
        '
        Me.Text_Dachfenster_UWert.DecimalPlaces = 4
        Me.Text_Dachfenster_UWert.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Dachfenster_UWert.Location = New System.Drawing.Point(302, 53)
        Me.Text_Dachfenster_UWert.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Dachfenster_UWert.Name = "Text_Dachfenster_UWert"
        Me.Text_Dachfenster_UWert.Size = New System.Drawing.Size(78, 20)
        Me.Text_Dachfenster_UWert.TabIndex = 5
        Me.Text_Dachfenster_UWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Location = New System.Drawing.Point(209, 54)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(84, 16)
        Me.Label44.TabIndex = 114
        Me.Label44.Text = "U-Wert"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Dachfenster_Bruestung
        '
        Me.Text_Dachfenster_Bruestung.DecimalPlaces = 2
        Me.Text_Dachfenster_Bruestung.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Dachfenster_Bruestung.Location = New System.Drawing.Point(105, 131)
        Me.Text_Dachfenster_Bruestung.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Dachfenster_Bruestung.Name = "Text_Dachfenster_Bruestung"
        Me.Text_Dachfenster_Bruestung.Size = New System.Drawing.Size(78, 20)
        Me.Text_Dachfenster_Bruestung.TabIndex = 4
        Me.Text_Dachfenster_Bruestung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(12, 132)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(84, 16)
        Me.Label27.TabIndex = 111
        Me.Label27.Text = "Brüstungshöhe"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Dachfenster_Hoehe
        '
        Me.Text_Dachfenster_Hoehe.DecimalPlaces = 2
        Me.Text_Dachfenster_Hoehe.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Dachfenster_Hoehe.Location = New System.Drawing.Point(105, 105)
        Me.Text_Dachfenster_Hoehe.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Dachfenster_Hoehe.Name = "Text_Dachfenster_Hoehe"
        Me.Text_Dachfenster_Hoehe.Size = New System.Drawing.Size(78, 20)
        Me.Text_Dachfenster_Hoehe.TabIndex = 3
        Me.Text_Dachfenster_Hoehe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(12, 106)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(84, 16)
        Me.Label28.TabIndex = 110
        Me.Label28.Text = "Höhe"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Dachfenster_Breite
        '
        Me.Text_Dachfenster_Breite.DecimalPlaces = 2
        Me.Text_Dachfenster_Breite.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Dachfenster_Breite.Location = New System.Drawing.Point(105, 79)
        Me.Text_Dachfenster_Breite.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Dachfenster_Breite.Name = "Text_Dachfenster_Breite"
        Me.Text_Dachfenster_Breite.Size = New System.Drawing.Size(78, 20)
        Me.Text_Dachfenster_Breite.TabIndex = 2
        Me.Text_Dachfenster_Breite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(12, 80)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(84, 16)
        Me.Label29.TabIndex = 109
        Me.Label29.Text = "Breite"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Dachfenster_Flaeche
        '
        Me.Text_Dachfenster_Flaeche.DecimalPlaces = 2
        Me.Text_Dachfenster_Flaeche.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Dachfenster_Flaeche.Location = New System.Drawing.Point(105, 53)
        Me.Text_Dachfenster_Flaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Dachfenster_Flaeche.Name = "Text_Dachfenster_Flaeche"
        Me.Text_Dachfenster_Flaeche.Size = New System.Drawing.Size(78, 20)
        Me.Text_Dachfenster_Flaeche.TabIndex = 1
        Me.Text_Dachfenster_Flaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(12, 54)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(84, 16)
        Me.Label30.TabIndex = 108
        Me.Label30.Text = "Fläche"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Dachfenster_Bezeichnung
        '
        Me.Text_Dachfenster_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Dachfenster_Bezeichnung.Location = New System.Drawing.Point(105, 27)
        Me.Text_Dachfenster_Bezeichnung.Name = "Text_Dachfenster_Bezeichnung"
        Me.Text_Dachfenster_Bezeichnung.Size = New System.Drawing.Size(299, 20)
        Me.Text_Dachfenster_Bezeichnung.TabIndex = 0
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(12, 30)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(69, 13)
        Me.Label31.TabIndex = 107
        Me.Label31.Text = "Bezeichnung"
        '
        'Button_Dachfenster_Aendern
        '
        Me.Button_Dachfenster_Aendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Dachfenster_Aendern.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Dachfenster_Aendern.Location = New System.Drawing.Point(411, 125)
        Me.Button_Dachfenster_Aendern.Name = "Button_Dachfenster_Aendern"
        Me.Button_Dachfenster_Aendern.Size = New System.Drawing.Size(110, 31)
        Me.Button_Dachfenster_Aendern.TabIndex = 7
        Me.Button_Dachfenster_Aendern.Text = "Übernehmen"
        Me.Button_Dachfenster_Aendern.UseVisualStyleBackColor = True
        '
        'ListView_Dachfenster
        '
        Me.ListView_Dachfenster.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Dachfenster.FullRowSelect = True
        Me.ListView_Dachfenster.HideSelection = False
        Me.ListView_Dachfenster.Location = New System.Drawing.Point(6, 24)
        Me.ListView_Dachfenster.MultiSelect = False
        Me.ListView_Dachfenster.Name = "ListView_Dachfenster"
        Me.ListView_Dachfenster.ShowGroups = False
        Me.ListView_Dachfenster.Size = New System.Drawing.Size(524, 187)
        Me.ListView_Dachfenster.TabIndex = 2
        Me.ListView_Dachfenster.UseCompatibleStateImageBehavior = False
        Me.ListView_Dachfenster.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl15
        '
        Me.UltraTabPageControl15.Controls.Add(Me.Group_Abseite)
        Me.UltraTabPageControl15.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl15.Name = "UltraTabPageControl15"
        Me.UltraTabPageControl15.Size = New System.Drawing.Size(716, 382)
        '
        'Group_Abseite
        '
        Me.Group_Abseite.Controls.Add(Me.Panel15)
        Me.Group_Abseite.Controls.Add(Me.Panel7)
        Me.Group_Abseite.Controls.Add(Me.Button_Abseite_Loeschen_zuweisen)
        Me.Group_Abseite.Controls.Add(Me.Button_Abseite_Auswahl_zuweisen)
        Me.Group_Abseite.Controls.Add(Me.Auswahl_Abseite_Bauteilaufbau_zuweisen)
        Me.Group_Abseite.Controls.Add(Me.Label36)
        Me.Group_Abseite.Controls.Add(Me.Group_Abseite_Einstellung)
        Me.Group_Abseite.Controls.Add(Me.ListView_Abseite)
        Me.Group_Abseite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Abseite.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Abseite.Location = New System.Drawing.Point(0, 0)
        Me.Group_Abseite.Name = "Group_Abseite"
        Me.Group_Abseite.Size = New System.Drawing.Size(716, 382)
        Me.Group_Abseite.TabIndex = 118
        Me.Group_Abseite.Text = "Abseite"
        Me.Group_Abseite.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Panel15
        '
        Me.Panel15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel15.Location = New System.Drawing.Point(536, 154)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(171, 4)
        Me.Panel15.TabIndex = 128
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Location = New System.Drawing.Point(536, 107)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(171, 4)
        Me.Panel7.TabIndex = 127
        '
        'Button_Abseite_Loeschen_zuweisen
        '
        Me.Button_Abseite_Loeschen_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abseite_Loeschen_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Abseite_Loeschen_zuweisen.Location = New System.Drawing.Point(536, 117)
        Me.Button_Abseite_Loeschen_zuweisen.Name = "Button_Abseite_Loeschen_zuweisen"
        Me.Button_Abseite_Loeschen_zuweisen.Size = New System.Drawing.Size(171, 31)
        Me.Button_Abseite_Loeschen_zuweisen.TabIndex = 2
        Me.Button_Abseite_Loeschen_zuweisen.Text = "Bauteil löschen"
        Me.Button_Abseite_Loeschen_zuweisen.UseVisualStyleBackColor = True
        '
        'Button_Abseite_Auswahl_zuweisen
        '
        Me.Button_Abseite_Auswahl_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abseite_Auswahl_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Abseite_Auswahl_zuweisen.Location = New System.Drawing.Point(536, 70)
        Me.Button_Abseite_Auswahl_zuweisen.Name = "Button_Abseite_Auswahl_zuweisen"
        Me.Button_Abseite_Auswahl_zuweisen.Size = New System.Drawing.Size(171, 31)
        Me.Button_Abseite_Auswahl_zuweisen.TabIndex = 1
        Me.Button_Abseite_Auswahl_zuweisen.Text = "Bauteilaufbau zuweisen"
        Me.Button_Abseite_Auswahl_zuweisen.UseVisualStyleBackColor = True
        '
        'Auswahl_Abseite_Bauteilaufbau_zuweisen
        '
        Me.Auswahl_Abseite_Bauteilaufbau_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Abseite_Bauteilaufbau_zuweisen.DropDownHeight = 250
        Me.Auswahl_Abseite_Bauteilaufbau_zuweisen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Abseite_Bauteilaufbau_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Abseite_Bauteilaufbau_zuweisen.IntegralHeight = False
        Me.Auswahl_Abseite_Bauteilaufbau_zuweisen.Location = New System.Drawing.Point(536, 43)
        Me.Auswahl_Abseite_Bauteilaufbau_zuweisen.Name = "Auswahl_Abseite_Bauteilaufbau_zuweisen"
        Me.Auswahl_Abseite_Bauteilaufbau_zuweisen.Size = New System.Drawing.Size(171, 21)
        Me.Auswahl_Abseite_Bauteilaufbau_zuweisen.TabIndex = 0
        '
        'Label36
        '
        Me.Label36.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Location = New System.Drawing.Point(536, 24)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(171, 16)
        Me.Label36.TabIndex = 125
        Me.Label36.Text = "Bauteilaufbau"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Group_Abseite_Einstellung
        '
        Me.Group_Abseite_Einstellung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Abseite_Einstellung.Controls.Add(Me.Auswahl_Abseite_Bauteilaufbau)
        Me.Group_Abseite_Einstellung.Controls.Add(Me.Label16)
        Me.Group_Abseite_Einstellung.Controls.Add(Me.Text_Abseite_Flaeche)
        Me.Group_Abseite_Einstellung.Controls.Add(Me.Label17)
        Me.Group_Abseite_Einstellung.Controls.Add(Me.Text_Abseite_Bezeichnung)
        Me.Group_Abseite_Einstellung.Controls.Add(Me.Label18)
        Me.Group_Abseite_Einstellung.Controls.Add(Me.Button_Abseite_Aendern)
        Me.Group_Abseite_Einstellung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Abseite_Einstellung.Location = New System.Drawing.Point(3, 270)
        Me.Group_Abseite_Einstellung.Name = "Group_Abseite_Einstellung"
        Me.Group_Abseite_Einstellung.Size = New System.Drawing.Size(527, 109)
        Me.Group_Abseite_Einstellung.TabIndex = 0
        Me.Group_Abseite_Einstellung.Text = "Einstellungen"
        Me.Group_Abseite_Einstellung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_Abseite_Bauteilaufbau
        '
        Me.Auswahl_Abseite_Bauteilaufbau.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Abseite_Bauteilaufbau.DropDownHeight = 250
        Me.Auswahl_Abseite_Bauteilaufbau.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Abseite_Bauteilaufbau.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Abseite_Bauteilaufbau.IntegralHeight = False
        Me.Auswahl_Abseite_Bauteilaufbau.Location = New System.Drawing.Point(105, 79)
        Me.Auswahl_Abseite_Bauteilaufbau.Name = "Auswahl_Abseite_Bauteilaufbau"
        Me.Auswahl_Abseite_Bauteilaufbau.Size = New System.Drawing.Size(299, 21)
        Me.Auswahl_Abseite_Bauteilaufbau.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(12, 80)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 16)
        Me.Label16.TabIndex = 126
        Me.Label16.Text = "Bauteilaufbau"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Abseite_Flaeche
        '
        Me.Text_Abseite_Flaeche.DecimalPlaces = 2
        Me.Text_Abseite_Flaeche.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Abseite_Flaeche.Location = New System.Drawing.Point(105, 53)
        Me.Text_Abseite_Flaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Abseite_Flaeche.Name = "Text_Abseite_Flaeche"
        Me.Text_Abseite_Flaeche.Size = New System.Drawing.Size(78, 20)
        Me.Text_Abseite_Flaeche.TabIndex = 1
        Me.Text_Abseite_Flaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(12, 54)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(84, 16)
        Me.Label17.TabIndex = 124
        Me.Label17.Text = "Fläche"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Abseite_Bezeichnung
        '
        Me.Text_Abseite_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Abseite_Bezeichnung.Location = New System.Drawing.Point(105, 27)
        Me.Text_Abseite_Bezeichnung.Name = "Text_Abseite_Bezeichnung"
        Me.Text_Abseite_Bezeichnung.Size = New System.Drawing.Size(299, 20)
        Me.Text_Abseite_Bezeichnung.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(12, 30)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(69, 13)
        Me.Label18.TabIndex = 122
        Me.Label18.Text = "Bezeichnung"
        '
        'Button_Abseite_Aendern
        '
        Me.Button_Abseite_Aendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abseite_Aendern.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Abseite_Aendern.Location = New System.Drawing.Point(411, 72)
        Me.Button_Abseite_Aendern.Name = "Button_Abseite_Aendern"
        Me.Button_Abseite_Aendern.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abseite_Aendern.TabIndex = 3
        Me.Button_Abseite_Aendern.Text = "Übernehmen"
        Me.Button_Abseite_Aendern.UseVisualStyleBackColor = True
        '
        'ListView_Abseite
        '
        Me.ListView_Abseite.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Abseite.FullRowSelect = True
        Me.ListView_Abseite.HideSelection = False
        Me.ListView_Abseite.Location = New System.Drawing.Point(6, 24)
        Me.ListView_Abseite.MultiSelect = False
        Me.ListView_Abseite.Name = "ListView_Abseite"
        Me.ListView_Abseite.ShowGroups = False
        Me.ListView_Abseite.Size = New System.Drawing.Size(524, 240)
        Me.ListView_Abseite.TabIndex = 2
        Me.ListView_Abseite.UseCompatibleStateImageBehavior = False
        Me.ListView_Abseite.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl16
        '
        Me.UltraTabPageControl16.Controls.Add(Me.Group_Keller)
        Me.UltraTabPageControl16.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl16.Name = "UltraTabPageControl16"
        Me.UltraTabPageControl16.Size = New System.Drawing.Size(716, 382)
        '
        'Group_Keller
        '
        Me.Group_Keller.Controls.Add(Me.Panel16)
        Me.Group_Keller.Controls.Add(Me.Panel8)
        Me.Group_Keller.Controls.Add(Me.Button_Keller_Loeschen_zuweisen)
        Me.Group_Keller.Controls.Add(Me.Button_Keller_Auswahl_zuweisen)
        Me.Group_Keller.Controls.Add(Me.Auswahl_Keller_Bauteilaufbau_zuweisen)
        Me.Group_Keller.Controls.Add(Me.Label37)
        Me.Group_Keller.Controls.Add(Me.Group_Keller_Einstellung)
        Me.Group_Keller.Controls.Add(Me.ListView_Keller)
        Me.Group_Keller.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Keller.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Keller.Location = New System.Drawing.Point(0, 0)
        Me.Group_Keller.Name = "Group_Keller"
        Me.Group_Keller.Size = New System.Drawing.Size(716, 382)
        Me.Group_Keller.TabIndex = 118
        Me.Group_Keller.Text = "Keller"
        Me.Group_Keller.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Panel16
        '
        Me.Panel16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel16.Location = New System.Drawing.Point(536, 154)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(171, 4)
        Me.Panel16.TabIndex = 128
        '
        'Panel8
        '
        Me.Panel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Location = New System.Drawing.Point(536, 107)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(171, 4)
        Me.Panel8.TabIndex = 127
        '
        'Button_Keller_Loeschen_zuweisen
        '
        Me.Button_Keller_Loeschen_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Keller_Loeschen_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Keller_Loeschen_zuweisen.Location = New System.Drawing.Point(536, 117)
        Me.Button_Keller_Loeschen_zuweisen.Name = "Button_Keller_Loeschen_zuweisen"
        Me.Button_Keller_Loeschen_zuweisen.Size = New System.Drawing.Size(171, 31)
        Me.Button_Keller_Loeschen_zuweisen.TabIndex = 2
        Me.Button_Keller_Loeschen_zuweisen.Text = "Bauteil löschen"
        Me.Button_Keller_Loeschen_zuweisen.UseVisualStyleBackColor = True
        '
        'Button_Keller_Auswahl_zuweisen
        '
        Me.Button_Keller_Auswahl_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Keller_Auswahl_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Keller_Auswahl_zuweisen.Location = New System.Drawing.Point(536, 70)
        Me.Button_Keller_Auswahl_zuweisen.Name = "Button_Keller_Auswahl_zuweisen"
        Me.Button_Keller_Auswahl_zuweisen.Size = New System.Drawing.Size(171, 31)
        Me.Button_Keller_Auswahl_zuweisen.TabIndex = 1
        Me.Button_Keller_Auswahl_zuweisen.Text = "Bauteilaufbau zuweisen"
        Me.Button_Keller_Auswahl_zuweisen.UseVisualStyleBackColor = True
        '
        'Auswahl_Keller_Bauteilaufbau_zuweisen
        '
        Me.Auswahl_Keller_Bauteilaufbau_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Keller_Bauteilaufbau_zuweisen.DropDownHeight = 250
        Me.Auswahl_Keller_Bauteilaufbau_zuweisen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Keller_Bauteilaufbau_zuweisen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Keller_Bauteilaufbau_zuweisen.IntegralHeight = False
        Me.Auswahl_Keller_Bauteilaufbau_zuweisen.Location = New System.Drawing.Point(536, 43)
        Me.Auswahl_Keller_Bauteilaufbau_zuweisen.Name = "Auswahl_Keller_Bauteilaufbau_zuweisen"
        Me.Auswahl_Keller_Bauteilaufbau_zuweisen.Size = New System.Drawing.Size(171, 21)
        Me.Auswahl_Keller_Bauteilaufbau_zuweisen.TabIndex = 0
        '
        'Label37
        '
        Me.Label37.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Location = New System.Drawing.Point(536, 24)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(171, 16)
        Me.Label37.TabIndex = 125
        Me.Label37.Text = "Bauteilaufbau"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Group_Keller_Einstellung
        '
        Me.Group_Keller_Einstellung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_Keller_Einstellung.Controls.Add(Me.Auswahl_Keller_Bauteilaufbau)
        Me.Group_Keller_Einstellung.Controls.Add(Me.Label19)
        Me.Group_Keller_Einstellung.Controls.Add(Me.Text_Keller_Flaeche)
        Me.Group_Keller_Einstellung.Controls.Add(Me.Label20)
        Me.Group_Keller_Einstellung.Controls.Add(Me.Text_Keller_Bezeichnung)
        Me.Group_Keller_Einstellung.Controls.Add(Me.Label21)
        Me.Group_Keller_Einstellung.Controls.Add(Me.Button_Keller_Aendern)
        Me.Group_Keller_Einstellung.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Keller_Einstellung.Location = New System.Drawing.Point(3, 270)
        Me.Group_Keller_Einstellung.Name = "Group_Keller_Einstellung"
        Me.Group_Keller_Einstellung.Size = New System.Drawing.Size(527, 109)
        Me.Group_Keller_Einstellung.TabIndex = 0
        Me.Group_Keller_Einstellung.Text = "Einstellungen"
        Me.Group_Keller_Einstellung.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Auswahl_Keller_Bauteilaufbau
        '
        Me.Auswahl_Keller_Bauteilaufbau.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Keller_Bauteilaufbau.DropDownHeight = 250
        Me.Auswahl_Keller_Bauteilaufbau.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Keller_Bauteilaufbau.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Keller_Bauteilaufbau.IntegralHeight = False
        Me.Auswahl_Keller_Bauteilaufbau.Location = New System.Drawing.Point(105, 79)
        Me.Auswahl_Keller_Bauteilaufbau.Name = "Auswahl_Keller_Bauteilaufbau"
        Me.Auswahl_Keller_Bauteilaufbau.Size = New System.Drawing.Size(299, 21)
        Me.Auswahl_Keller_Bauteilaufbau.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(12, 80)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(81, 16)
        Me.Label19.TabIndex = 126
        Me.Label19.Text = "Bauteilaufbau"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Keller_Flaeche
        '
        Me.Text_Keller_Flaeche.DecimalPlaces = 2
        Me.Text_Keller_Flaeche.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Text_Keller_Flaeche.Location = New System.Drawing.Point(105, 53)
        Me.Text_Keller_Flaeche.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.Text_Keller_Flaeche.Name = "Text_Keller_Flaeche"
        Me.Text_Keller_Flaeche.Size = New System.Drawing.Size(78, 20)
        Me.Text_Keller_Flaeche.TabIndex = 1
        Me.Text_Keller_Flaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(12, 54)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(84, 16)
        Me.Label20.TabIndex = 124
        Me.Label20.Text = "Fläche"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Keller_Bezeichnung
        '
        Me.Text_Keller_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Keller_Bezeichnung.Location = New System.Drawing.Point(105, 27)
        Me.Text_Keller_Bezeichnung.Name = "Text_Keller_Bezeichnung"
        Me.Text_Keller_Bezeichnung.Size = New System.Drawing.Size(299, 20)
        Me.Text_Keller_Bezeichnung.TabIndex = 0
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(12, 30)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(69, 13)
        Me.Label21.TabIndex = 122
        Me.Label21.Text = "Bezeichnung"
        '
        'Button_Keller_Aendern
        '
        Me.Button_Keller_Aendern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Keller_Aendern.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Keller_Aendern.Location = New System.Drawing.Point(411, 72)
        Me.Button_Keller_Aendern.Name = "Button_Keller_Aendern"
        Me.Button_Keller_Aendern.Size = New System.Drawing.Size(110, 31)
        Me.Button_Keller_Aendern.TabIndex = 3
        Me.Button_Keller_Aendern.Text = "Übernehmen"
        Me.Button_Keller_Aendern.UseVisualStyleBackColor = True
        '
        'ListView_Keller
        '
        Me.ListView_Keller.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Keller.FullRowSelect = True
        Me.ListView_Keller.HideSelection = False
        Me.ListView_Keller.Location = New System.Drawing.Point(6, 24)
        Me.ListView_Keller.MultiSelect = False
        Me.ListView_Keller.Name = "ListView_Keller"
        Me.ListView_Keller.ShowGroups = False
        Me.ListView_Keller.Size = New System.Drawing.Size(524, 240)
        Me.ListView_Keller.TabIndex = 2
        Me.ListView_Keller.UseCompatibleStateImageBehavior = False
        Me.ListView_Keller.View = System.Windows.Forms.View.Details
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Group_Sohle_xx)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(646, 334)
        '
        'Group_Sohle_xx
        '
        Me.Group_Sohle_xx.Controls.Add(Me.ListView3)
        Me.Group_Sohle_xx.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Sohle_xx.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopOutsideBorder
        Me.Group_Sohle_xx.Location = New System.Drawing.Point(0, 0)
        Me.Group_Sohle_xx.Name = "Group_Sohle_xx"
        Me.Group_Sohle_xx.Size = New System.Drawing.Size(646, 334)
        Me.Group_Sohle_xx.TabIndex = 117
        Me.Group_Sohle_xx.Text = "Sohle"
        Me.Group_Sohle_xx.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ListView3
        '
        Me.ListView3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView3.FullRowSelect = True
        Me.ListView3.HideSelection = False
        Me.ListView3.Location = New System.Drawing.Point(6, 24)
        Me.ListView3.MultiSelect = False
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(405, 304)
        Me.ListView3.TabIndex = 2
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.Details
        '
        'Button_Import
        '
        Me.Button_Import.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Import.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Import.Location = New System.Drawing.Point(640, 12)
        Me.Button_Import.Name = "Button_Import"
        Me.Button_Import.Size = New System.Drawing.Size(110, 31)
        Me.Button_Import.TabIndex = 5
        Me.Button_Import.Text = "Import"
        Me.Button_Import.UseVisualStyleBackColor = True
        '
        'Button_Abbrechen
        '
        Me.Button_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Abbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Abbrechen.Location = New System.Drawing.Point(524, 12)
        Me.Button_Abbrechen.Name = "Button_Abbrechen"
        Me.Button_Abbrechen.Size = New System.Drawing.Size(110, 31)
        Me.Button_Abbrechen.TabIndex = 4
        Me.Button_Abbrechen.Text = "Abbrechen"
        Me.Button_Abbrechen.UseVisualStyleBackColor = True
        '
        'Tabcontrol
        '
        Me.Tabcontrol.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tabcontrol.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tabcontrol.Controls.Add(Me.UltraTabPageControl1)
        Me.Tabcontrol.Controls.Add(Me.UltraTabPageControl4)
        Me.Tabcontrol.Controls.Add(Me.UltraTabPageControl2)
        Me.Tabcontrol.Controls.Add(Me.UltraTabPageControl3)
        Me.Tabcontrol.Controls.Add(Me.UltraTabPageControl6)
        Me.Tabcontrol.Controls.Add(Me.UltraTabPageControl7)
        Me.Tabcontrol.Controls.Add(Me.UltraTabPageControl8)
        Me.Tabcontrol.Controls.Add(Me.UltraTabPageControl13)
        Me.Tabcontrol.Controls.Add(Me.UltraTabPageControl14)
        Me.Tabcontrol.Controls.Add(Me.UltraTabPageControl15)
        Me.Tabcontrol.Controls.Add(Me.UltraTabPageControl16)
        Me.Tabcontrol.Controls.Add(Me.UltraTabPageControl17)
        Me.Tabcontrol.Location = New System.Drawing.Point(12, 49)
        Me.Tabcontrol.Name = "Tabcontrol"
        Me.Tabcontrol.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tabcontrol.Size = New System.Drawing.Size(738, 425)
        Me.Tabcontrol.TabIndex = 3
        Me.Tabcontrol.TabPageMargins.Bottom = 10
        Me.Tabcontrol.TabPageMargins.Left = 10
        Me.Tabcontrol.TabPageMargins.Right = 10
        Me.Tabcontrol.TabPageMargins.Top = 10
        UltraTab1.Key = "Projekt"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Projekt"
        UltraTab2.Key = "Bauteilaufbau"
        UltraTab2.TabPage = Me.UltraTabPageControl8
        UltraTab2.Text = "Bauteilaufbau"
        UltraTab3.Key = "Zone"
        UltraTab3.TabPage = Me.UltraTabPageControl17
        UltraTab3.Text = "Zone"
        UltraTab4.Key = "Raum"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Raum"
        UltraTab5.Key = "Wand"
        UltraTab5.TabPage = Me.UltraTabPageControl2
        UltraTab5.Text = "Wand"
        UltraTab6.Key = "Fenster"
        UltraTab6.TabPage = Me.UltraTabPageControl3
        UltraTab6.Text = "Fenster"
        UltraTab7.Key = "Sohle"
        UltraTab7.TabPage = Me.UltraTabPageControl13
        UltraTab7.Text = "Sohle"
        UltraTab8.Key = "Decke"
        UltraTab8.TabPage = Me.UltraTabPageControl6
        UltraTab8.Text = "Decke"
        UltraTab9.Key = "Dach"
        UltraTab9.TabPage = Me.UltraTabPageControl7
        UltraTab9.Text = "Dach"
        UltraTab10.Key = "Dachfenster"
        UltraTab10.TabPage = Me.UltraTabPageControl14
        UltraTab10.Text = "Dachfenster"
        UltraTab11.Key = "Abseite"
        UltraTab11.TabPage = Me.UltraTabPageControl15
        UltraTab11.Text = "Abseite"
        UltraTab12.Key = "Keller"
        UltraTab12.TabPage = Me.UltraTabPageControl16
        UltraTab12.Text = "Kellerbauteil"
        Me.Tabcontrol.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab7, UltraTab8, UltraTab9, UltraTab10, UltraTab11, UltraTab12})
        Me.Tabcontrol.TabStop = False
        Me.Tabcontrol.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(716, 382)
        '
        'Form_Arcon_XML_Import
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(762, 486)
        Me.Controls.Add(Me.Button_Import)
        Me.Controls.Add(Me.Button_Abbrechen)
        Me.Controls.Add(Me.Tabcontrol)
        Me.Name = "Form_Arcon_XML_Import"
        Me.Text = "CAD Import"
        Me.UltraTabPageControl9.ResumeLayout(False)
        Me.UltraTabPageControl10.ResumeLayout(False)
        Me.UltraTabPageControl11.ResumeLayout(False)
        Me.UltraTabPageControl12.ResumeLayout(False)
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.Group_Projekt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Projekt.ResumeLayout(False)
        Me.UltraTabPageControl8.ResumeLayout(False)
        CType(Me.Group_Bauteilaufbau, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Bauteilaufbau.ResumeLayout(False)
        Me.Group_Bauteilaufbau.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.TabMaterialdatenbank, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMaterialdatenbank.ResumeLayout(False)
        Me.UltraTabPageControl17.ResumeLayout(False)
        CType(Me.Group_Zone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Zone.ResumeLayout(False)
        CType(Me.Group_Zone_Einstellung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Zone_Einstellung.ResumeLayout(False)
        Me.Group_Zone_Einstellung.PerformLayout()
        CType(Me.Text_Zone_Bruttovolumen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Zone_Nettovolumen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Zone_Bruttoflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Zone_Nettoflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Group_Raum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Raum.ResumeLayout(False)
        CType(Me.Group_Raum_Einstellung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Raum_Einstellung.ResumeLayout(False)
        Me.Group_Raum_Einstellung.PerformLayout()
        CType(Me.Text_Raum_Bruttovolumen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Raum_Nettovolumen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Raum_Bruttoflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Raum_Nettoflaeche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Group_Wand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Wand.ResumeLayout(False)
        CType(Me.Group_Wand_Einstellung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Wand_Einstellung.ResumeLayout(False)
        Me.Group_Wand_Einstellung.PerformLayout()
        CType(Me.Text_Wand_Flaeche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.Group_Fenster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Fenster.ResumeLayout(False)
        CType(Me.Text_Fenster_GWert_zuweisen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Fenster_UWert_zuweisen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_Fenster_Einstellung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Fenster_Einstellung.ResumeLayout(False)
        Me.Group_Fenster_Einstellung.PerformLayout()
        CType(Me.Text_Fenster_GWert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Fenster_UWert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Fenster_Bruestung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Fenster_Hoehe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Fenster_Breite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Fenster_Flaeche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl13.ResumeLayout(False)
        CType(Me.Group_Sohle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Sohle.ResumeLayout(False)
        CType(Me.Group_Sohle_Einstellung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Sohle_Einstellung.ResumeLayout(False)
        Me.Group_Sohle_Einstellung.PerformLayout()
        CType(Me.Text_Sohle_Flaeche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.Group_Decke, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Decke.ResumeLayout(False)
        CType(Me.Group_Decke_Einstellung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Decke_Einstellung.ResumeLayout(False)
        Me.Group_Decke_Einstellung.PerformLayout()
        CType(Me.Text_Decke_Flaeche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        CType(Me.Group_Dach, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Dach.ResumeLayout(False)
        CType(Me.Group_Dach_Einstellung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Dach_Einstellung.ResumeLayout(False)
        Me.Group_Dach_Einstellung.PerformLayout()
        CType(Me.Text_Dach_Flaeche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl14.ResumeLayout(False)
        CType(Me.Group_Dachfenster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Dachfenster.ResumeLayout(False)
        CType(Me.Text_Dachfenster_GWert_zuweisen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Dachfenster_UWert_zuweisen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_Dachfenster_Einstellung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Dachfenster_Einstellung.ResumeLayout(False)
        Me.Group_Dachfenster_Einstellung.PerformLayout()
        CType(Me.Text_Dachfenster_GWert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Dachfenster_UWert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Dachfenster_Bruestung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Dachfenster_Hoehe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Dachfenster_Breite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Dachfenster_Flaeche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl15.ResumeLayout(False)
        CType(Me.Group_Abseite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Abseite.ResumeLayout(False)
        CType(Me.Group_Abseite_Einstellung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Abseite_Einstellung.ResumeLayout(False)
        Me.Group_Abseite_Einstellung.PerformLayout()
        CType(Me.Text_Abseite_Flaeche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl16.ResumeLayout(False)
        CType(Me.Group_Keller, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Keller.ResumeLayout(False)
        CType(Me.Group_Keller_Einstellung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Keller_Einstellung.ResumeLayout(False)
        Me.Group_Keller_Einstellung.PerformLayout()
        CType(Me.Text_Keller_Flaeche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.Group_Sohle_xx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Sohle_xx.ResumeLayout(False)
        CType(Me.Tabcontrol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tabcontrol.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
