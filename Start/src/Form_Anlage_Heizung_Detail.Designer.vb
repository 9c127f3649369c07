Partial Class Form_Anlage_Heizung_Detail
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Erzeuger = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Gleicher_Erzeuger_Warmwasser = New System.Windows.Forms.ComboBox()
        Me.Label_Gleicher_Erzeuger_Warmwasser = New System.Windows.Forms.Label()
        Me.Check_Kesselregulierung = New System.Windows.Forms.CheckBox()
        Me.Label_Kesselregulierung = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Check_Geblaeseunterstuetzte_Feuerung = New System.Windows.Forms.CheckBox()
        Me.Label_Geblaeseunterstuetzte_Feuerung = New System.Windows.Forms.Label()
        Me.Auswahl_Erzeuger_Zone = New System.Windows.Forms.ComboBox()
        Me.Label_Erzeuger_Zone = New System.Windows.Forms.Label()
        Me.Auswahl_Erzeuger_Brennstoff = New System.Windows.Forms.ComboBox()
        Me.Label_Erzeuger_Brennstoff = New System.Windows.Forms.Label()
        Me.Auswahl_Erzeuger_Typ = New System.Windows.Forms.ComboBox()
        Me.Label_Erzeuger_Typ = New System.Windows.Forms.Label()
        Me.Text_Ruecklauftemperatur = New System.Windows.Forms.NumericUpDown()
        Me.Label_Ruecklauftemperatur = New System.Windows.Forms.Label()
        Me.Text_Vorlauftemperatur = New System.Windows.Forms.NumericUpDown()
        Me.Label_Vorlauftemperatur = New System.Windows.Forms.Label()
        Me.Auswahl_Auslegungstemperaturen = New System.Windows.Forms.ComboBox()
        Me.Label_Auslegungstemperaturen = New System.Windows.Forms.Label()
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Erzeuger_Fernwaerme = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Vorlauftemperaturregelung = New System.Windows.Forms.Label()
        Me.Auswahl_Vorlauftemperaturregelung = New System.Windows.Forms.ComboBox()
        Me.Label_Hausuebergabestation = New System.Windows.Forms.Label()
        Me.Auswahl_Hausuebergabestation = New System.Windows.Forms.ComboBox()
        Me.Label_Fernwaerme_Hausstation = New System.Windows.Forms.Label()
        Me.Auswahl_Fernwaerme_Hausstation = New System.Windows.Forms.ComboBox()
        Me.Label_Fernwaerme_Daemmklasse = New System.Windows.Forms.Label()
        Me.Auswahl_Fernwaerme_Daemmklasse = New System.Windows.Forms.ComboBox()
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Erzeuger_Nachheizung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Einheit_WP_Abschalttemperatur = New System.Windows.Forms.Label()
        Me.Einheit_WP_Bivalenztemperatur = New System.Windows.Forms.Label()
        Me.Text_WP_Abschalttemperatur = New System.Windows.Forms.NumericUpDown()
        Me.Label_WP_Abschalttemperatur = New System.Windows.Forms.Label()
        Me.Text_WP_Bivalenztemperatur = New System.Windows.Forms.NumericUpDown()
        Me.Label_WP_Bivalenztemperatur = New System.Windows.Forms.Label()
        Me.Auswahl_WP_Betriebsart = New System.Windows.Forms.ComboBox()
        Me.Label_WP_Betriebsart = New System.Windows.Forms.Label()
        Me.Frame_Erzeuger_Waermepumpe = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_WP_Baujahr_Luft_Wasser = New System.Windows.Forms.ComboBox()
        Me.Label_Erzeuger_WP_Berechnungsart = New System.Windows.Forms.Label()
        Me.Auswahl_Erzeuger_WP_Berechnungsart = New System.Windows.Forms.ComboBox()
        Me.Auswahl_WP_Regelung = New System.Windows.Forms.ComboBox()
        Me.Label_WP_Regelung = New System.Windows.Forms.Label()
        Me.Check_WP_Heizleistung = New System.Windows.Forms.CheckBox()
        Me.Einheit_WP_Heizleistung = New System.Windows.Forms.Label()
        Me.Text_WP_Heizleistung = New System.Windows.Forms.NumericUpDown()
        Me.Label_WP_Heizleistung = New System.Windows.Forms.Label()
        Me.Auswahl_Erzeuger_WP_Betriebsmodus = New System.Windows.Forms.ComboBox()
        Me.Label_Erzeuger_WP_Betriebsmodus = New System.Windows.Forms.Label()
        Me.Auswahl_WP_Wassergehalt = New System.Windows.Forms.ComboBox()
        Me.Label_WP_Eigenschaften_Flaechenheizung = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Text_WP_EVU = New System.Windows.Forms.NumericUpDown()
        Me.Label_WP_EVU = New System.Windows.Forms.Label()
        Me.Label_WP_Wassergehalt = New System.Windows.Forms.Label()
        Me.Auswahl_WP_Verlegeabstand = New System.Windows.Forms.ComboBox()
        Me.Label_WP_Verlegeabstand = New System.Windows.Forms.Label()
        Me.Auswahl_WP_Eigenschaften_Flaechenheizung = New System.Windows.Forms.ComboBox()
        Me.Auswahl_WP_Warmeverteilsystem = New System.Windows.Forms.ComboBox()
        Me.Label_WP_Warmeverteilsystem = New System.Windows.Forms.Label()
        Me.Auswahl_WP_Baujahr = New System.Windows.Forms.ComboBox()
        Me.Label_WP_Baujahr = New System.Windows.Forms.Label()
        Me.Auswahl_WP_Heizgrenztemperatur = New System.Windows.Forms.ComboBox()
        Me.Label_WP_Heizgrenztemperatur = New System.Windows.Forms.Label()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Allgemeines = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Uebergabe_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Label_Uebergabe_vorhanden = New System.Windows.Forms.Label()
        Me.Check_Verteilung_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Label_Verteilung_vorhanden = New System.Windows.Forms.Label()
        Me.Check_Solaranlage_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Check_Speicher_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Label_Solaranlage_vorhanden = New System.Windows.Forms.Label()
        Me.Label_Speicher_vorhanden = New System.Windows.Forms.Label()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Uebergabe = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Uebergabe_Typ = New System.Windows.Forms.ComboBox()
        Me.Label_Uebergabe_Typ = New System.Windows.Forms.Label()
        Me.Frame_Uebergabetyp_4 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Text_Anzahl_Pumpen_4 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anzahl_Pumpen_4 = New System.Windows.Forms.Label()
        Me.Text_Anzahl_Ventilatoren_4 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anzahl_Ventilatoren_4 = New System.Windows.Forms.Label()
        Me.Auswahl_Antriebe_Art_4 = New System.Windows.Forms.ComboBox()
        Me.Label_Antriebe_Art_4 = New System.Windows.Forms.Label()
        Me.Auswahl_Regelguete_4 = New System.Windows.Forms.ComboBox()
        Me.Label_Regelguete_4 = New System.Windows.Forms.Label()
        Me.Text_Anzahl_Antriebe_4 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anzahl_Antriebe_4 = New System.Windows.Forms.Label()
        Me.Auswahl_Luftheizung_Art_4 = New System.Windows.Forms.ComboBox()
        Me.Label_Luftheizung_Art_4 = New System.Windows.Forms.Label()
        Me.Frame_Uebergabetyp_3 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Check_intermittierende_Betriebsweise_3 = New System.Windows.Forms.CheckBox()
        Me.Label_intermittierende_Betriebsweise_3 = New System.Windows.Forms.Label()
        Me.Text_Anzahl_Pumpen_3 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anzahl_Pumpen_3 = New System.Windows.Forms.Label()
        Me.Text_Anzahl_Ventilatoren_3 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anzahl_Ventilatoren_3 = New System.Windows.Forms.Label()
        Me.Auswahl_Antriebe_Art_3 = New System.Windows.Forms.ComboBox()
        Me.Label_Antriebe_Art_3 = New System.Windows.Forms.Label()
        Me.Auswahl_Regelung_Art_Speicherheizung_3 = New System.Windows.Forms.ComboBox()
        Me.Auswahl_Regelung_Art_Direktheizung_3 = New System.Windows.Forms.ComboBox()
        Me.Auswahl_Elektroheizung_Art_3 = New System.Windows.Forms.ComboBox()
        Me.Label_Elektroheizung_Art_3 = New System.Windows.Forms.Label()
        Me.Text_Anzahl_Antriebe_3 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anzahl_Antriebe_3 = New System.Windows.Forms.Label()
        Me.Label_Regelung_Art_3 = New System.Windows.Forms.Label()
        Me.Auswahl_Heizkreisanordnung_3 = New System.Windows.Forms.ComboBox()
        Me.Label_Heizkreisanordnung_3 = New System.Windows.Forms.Label()
        Me.Frame_Uebergabetyp_2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Zu_Abluft_vorhanden_FBH = New System.Windows.Forms.CheckBox()
        Me.Label_Zu_Abluft_vorhanden_FBH = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Check_Zertifizierte_Produkte_FBH = New System.Windows.Forms.CheckBox()
        Me.Label_Zertifizierte_Produkte_FBH = New System.Windows.Forms.Label()
        Me.Auswahl_Einzelraumregelsystem_FBH = New System.Windows.Forms.ComboBox()
        Me.Label_Einzelraumregelsystem_FBH = New System.Windows.Forms.Label()
        Me.Check_erhoehte_Strahlung_FBH = New System.Windows.Forms.CheckBox()
        Me.Label_erhoehte_Strahlung_FBH = New System.Windows.Forms.Label()
        Me.Check_intermittierende_Betriebsweise_2 = New System.Windows.Forms.CheckBox()
        Me.Label_intermittierende_Betriebsweise_2 = New System.Windows.Forms.Label()
        Me.Text_Anzahl_Pumpen_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anzahl_Pumpen_2 = New System.Windows.Forms.Label()
        Me.Text_Anzahl_Ventilatoren_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anzahl_Ventilatoren_2 = New System.Windows.Forms.Label()
        Me.Auswahl_Antriebe_Art_2 = New System.Windows.Forms.ComboBox()
        Me.Label_Antriebe_Art_2 = New System.Windows.Forms.Label()
        Me.Auswahl_Regelung_Art_Elektro_2 = New System.Windows.Forms.ComboBox()
        Me.Auswahl_Daemmung_Art_2 = New System.Windows.Forms.ComboBox()
        Me.Label_Daemmung_Art_2 = New System.Windows.Forms.Label()
        Me.Auswahl_Flaechenheizung_System_2 = New System.Windows.Forms.ComboBox()
        Me.Label_Flaechenheizung_System_2 = New System.Windows.Forms.Label()
        Me.Text_Anzahl_Antriebe_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anzahl_Antriebe_2 = New System.Windows.Forms.Label()
        Me.Auswahl_Regelung_Art_Wasser_2 = New System.Windows.Forms.ComboBox()
        Me.Label_Regelung_Art_2 = New System.Windows.Forms.Label()
        Me.Auswahl_Waermetraegermedium_2 = New System.Windows.Forms.ComboBox()
        Me.Label_Waermetraegermedium_2 = New System.Windows.Forms.Label()
        Me.Frame_Uebergabetyp_1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Induktionsgeraete_vorhanden_HK = New System.Windows.Forms.CheckBox()
        Me.Label_Induktionsgeraete_vorhanden_HK = New System.Windows.Forms.Label()
        Me.Check_Zu_Abluft_vorhanden_HK = New System.Windows.Forms.CheckBox()
        Me.Label_Zu_Abluft_vorhanden_HK = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Check_Zertifizierte_Produkte_HK = New System.Windows.Forms.CheckBox()
        Me.Label_Zertifizierte_Produkte_HK = New System.Windows.Forms.Label()
        Me.Auswahl_Einzelraumregelsystem_HK = New System.Windows.Forms.ComboBox()
        Me.Label_Einzelraumregelsystem_HK = New System.Windows.Forms.Label()
        Me.Check_erhoehte_Strahlung_HK = New System.Windows.Forms.CheckBox()
        Me.Label_erhoehte_Strahlung_HK = New System.Windows.Forms.Label()
        Me.Auswahl_Uebertemperatur = New System.Windows.Forms.ComboBox()
        Me.Label_Uebertemperatur = New System.Windows.Forms.Label()
        Me.Check_intermittierende_Betriebsweise_1 = New System.Windows.Forms.CheckBox()
        Me.Label_intermittierende_Betriebsweise_1 = New System.Windows.Forms.Label()
        Me.Text_Anzahl_Pumpen_1 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anzahl_Pumpen_1 = New System.Windows.Forms.Label()
        Me.Text_Anzahl_Ventilatoren_1 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anzahl_Ventilatoren_1 = New System.Windows.Forms.Label()
        Me.Auswahl_Antriebe_Art_1 = New System.Windows.Forms.ComboBox()
        Me.Label_Antriebe_Art_1 = New System.Windows.Forms.Label()
        Me.Text_Anzahl_Antriebe_1 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anzahl_Antriebe_1 = New System.Windows.Forms.Label()
        Me.Auswahl_Regelung_Art_1 = New System.Windows.Forms.ComboBox()
        Me.Label_Regelung_Art_1 = New System.Windows.Forms.Label()
        Me.Auswahl_Heizkreisanordnung_1 = New System.Windows.Forms.ComboBox()
        Me.Label_Heizkreisanordnung_1 = New System.Windows.Forms.Label()
        Me.Frame_Uebergabetyp_5 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5 = New System.Windows.Forms.ComboBox()
        Me.Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5 = New System.Windows.Forms.ComboBox()
        Me.Label_Hallenheizung_Hilfsenergie_Art_System_5 = New System.Windows.Forms.Label()
        Me.Auswahl_Hallenheizung_Hilfsenergie_System_5 = New System.Windows.Forms.ComboBox()
        Me.Label_Hallenheizung_Hilfsenergie_System_5 = New System.Windows.Forms.Label()
        Me.Label_Hallenheizung_Hilfsenergie = New System.Windows.Forms.Label()
        Me.Check_Zertifizierte_Produkte_5 = New System.Windows.Forms.CheckBox()
        Me.Label_Zertifizierte_Produkte_HH = New System.Windows.Forms.Label()
        Me.Auswahl_Regelung_Art_5 = New System.Windows.Forms.ComboBox()
        Me.Label_Regelung_Art_5 = New System.Windows.Forms.Label()
        Me.Auswahl_Raumhoehe_5 = New System.Windows.Forms.ComboBox()
        Me.Label_Raumhoehe_5 = New System.Windows.Forms.Label()
        Me.Auswahl_Hallenheizung_Art_5 = New System.Windows.Forms.ComboBox()
        Me.Label_Hallenheizung_Art_5 = New System.Windows.Forms.Label()
        Me.Frame_Heizungstyp_1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_indirektes_System_Art_5 = New System.Windows.Forms.ComboBox()
        Me.Label_System_Art_5 = New System.Windows.Forms.Label()
        Me.Auswahl_Luftverteilung_Art_5 = New System.Windows.Forms.ComboBox()
        Me.Auswahl_direktes_System_Art_5 = New System.Windows.Forms.ComboBox()
        Me.Label_Luftverteilung_Art_5 = New System.Windows.Forms.Label()
        Me.Label_Hallenheizung_System_5 = New System.Windows.Forms.Label()
        Me.Auswahl_Anordnung_Luftauslaesse_5 = New System.Windows.Forms.ComboBox()
        Me.Auswahl_Hallenheizung_System_5 = New System.Windows.Forms.ComboBox()
        Me.Label_Anordnung_Luftauslaesse_5 = New System.Windows.Forms.Label()
        Me.Frame_Heizungstyp_2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Anzahl_Ventilatoren_5 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Anzahl_Ventilatoren_5 = New System.Windows.Forms.Label()
        Me.Label_Waermestrahlers_Art_5 = New System.Windows.Forms.Label()
        Me.Auswahl_Waermestrahlers_Art_5 = New System.Windows.Forms.ComboBox()
        Me.Frame_Heizungstyp_3 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label_Fussbodenheizung_Art_5 = New System.Windows.Forms.Label()
        Me.Auswahl_Fussbodenheizung_Art_5 = New System.Windows.Forms.ComboBox()
        Me.Frame_Heizungstyp_4 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Verteilung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Check_Energieeffizienzindex_Pumpe_EEI = New System.Windows.Forms.CheckBox()
        Me.Text_Energieeffizienzindex_Pumpe_EEI = New System.Windows.Forms.NumericUpDown()
        Me.Label_Energieeffizienzindex_Pumpe_EEI = New System.Windows.Forms.Label()
        Me.Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System = New System.Windows.Forms.ComboBox()
        Me.Auswahl_Anzahl_Heizkoerper = New System.Windows.Forms.ComboBox()
        Me.Label_Anzahl_Heizkoerper = New System.Windows.Forms.Label()
        Me.Auswahl_hydraulischer_Abgleich_Ein_Rohr_System = New System.Windows.Forms.ComboBox()
        Me.Auswahl_intermittierende_Betriebsweise = New System.Windows.Forms.ComboBox()
        Me.Check_Strangamaturen_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Label_Strangamaturen_vorhanden = New System.Windows.Forms.Label()
        Me.Check_Waermemengenzaehler_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Label_Waermemengenzaehler_vorhanden = New System.Windows.Forms.Label()
        Me.Auswahl_hydraulischer_Abgleich = New System.Windows.Forms.ComboBox()
        Me.Label_hydraulischer_Abgleich = New System.Windows.Forms.Label()
        Me.Auswahl_Gruppe_Berechnung = New System.Windows.Forms.ComboBox()
        Me.Label_Gruppe_Verteilung = New System.Windows.Forms.Label()
        Me.Auswahl_Art_Berechnung = New System.Windows.Forms.ComboBox()
        Me.Label_Art_Verteilung = New System.Windows.Forms.Label()
        Me.Text_Heizkoerpermassestrom = New System.Windows.Forms.NumericUpDown()
        Me.Label_Heizkoerpermassestrom = New System.Windows.Forms.Label()
        Me.Auswahl_Verteilleitungen_Zone = New System.Windows.Forms.ComboBox()
        Me.Label_Verteilleitungen_Zone = New System.Windows.Forms.Label()
        Me.Auswahl_Pumpenmanagement = New System.Windows.Forms.ComboBox()
        Me.Label_Pumpenmanagement = New System.Windows.Forms.Label()
        Me.Check_Wasserinhalt_kleiner_150 = New System.Windows.Forms.CheckBox()
        Me.Label_Wasserinhalt_kleiner_150 = New System.Windows.Forms.Label()
        Me.Check_intermittierende_Betriebsweise = New System.Windows.Forms.CheckBox()
        Me.Label_intermittierende_Betriebsweise = New System.Windows.Forms.Label()
        Me.Auswahl_Pumpenregelung = New System.Windows.Forms.ComboBox()
        Me.Label_Pumpenregelung = New System.Windows.Forms.Label()
        Me.Auswahl_Auslegung_Heizungspumpe = New System.Windows.Forms.ComboBox()
        Me.Label_Auslegung_Heizungspumpe = New System.Windows.Forms.Label()
        Me.Check_Ueberstromventiele_vorhanden = New System.Windows.Forms.CheckBox()
        Me.Label_Ueberstromventiele_vorhanden = New System.Windows.Forms.Label()
        Me.Auswahl_Anbindeleitungen = New System.Windows.Forms.ComboBox()
        Me.Label_Anbindeleitungen = New System.Windows.Forms.Label()
        Me.Auswahl_Verteilleitungen = New System.Windows.Forms.ComboBox()
        Me.Label_Verteilleitungen = New System.Windows.Forms.Label()
        Me.Auswahl_Strangleitungen = New System.Windows.Forms.ComboBox()
        Me.Label_Strangleitungen = New System.Windows.Forms.Label()
        Me.Auswahl_Netzform = New System.Windows.Forms.ComboBox()
        Me.Label_Netzform = New System.Windows.Forms.Label()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Speicherung = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Speichertyp = New System.Windows.Forms.ComboBox()
        Me.Label_Speichertyp = New System.Windows.Forms.Label()
        Me.Auswahl_Speicher_Zone = New System.Windows.Forms.ComboBox()
        Me.Label_Speicher_Zone = New System.Windows.Forms.Label()
        Me.Check_Speicher_selber_Raum = New System.Windows.Forms.CheckBox()
        Me.Label_Speicher_selber_Raum = New System.Windows.Forms.Label()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Solaranlage = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Solar_Anlagenart = New System.Windows.Forms.ComboBox()
        Me.Label_Solar_Anlagenart = New System.Windows.Forms.Label()
        Me.Auswahl_Solar_Baujahr = New System.Windows.Forms.ComboBox()
        Me.Label_Solar_Baujahr = New System.Windows.Forms.Label()
        Me.Auswahl_Solar_Kollektortyp = New System.Windows.Forms.ComboBox()
        Me.Label_Solar_Kollektortyp = New System.Windows.Forms.Label()
        Me.Auswahl_Solar_Ausrichtung = New System.Windows.Forms.ComboBox()
        Me.Label_Solar_Ausrichtung = New System.Windows.Forms.Label()
        Me.Auswahl_Solar_Neigung = New System.Windows.Forms.ComboBox()
        Me.Label_Solar_Neigung = New System.Windows.Forms.Label()
        Me.Auswahl_Solar_Anlagengroesse = New System.Windows.Forms.ComboBox()
        Me.Label_Solar_Anlagengroesse = New System.Windows.Forms.Label()
        Me.UltraTabPageControl12 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_EE2024 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_2 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Auswahl_Erneuerbare_Energie_Zuordnung_1 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Check_Erneuerbare_Energie_Aktiv_2 = New System.Windows.Forms.CheckBox()
        Me.Label_Erneuerbare_Energie_Aktiv_2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Erneuerbare_Energie_Energietraeger_Anteil_2 = New System.Windows.Forms.Label()
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_2 = New System.Windows.Forms.ComboBox()
        Me.Label_Erneuerbare_Energie_Energietraeger_2 = New System.Windows.Forms.Label()
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2 = New System.Windows.Forms.ComboBox()
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_2 = New System.Windows.Forms.Label()
        Me.Check_Erneuerbare_Energie_Aktiv_1 = New System.Windows.Forms.CheckBox()
        Me.Label_Erneuerbare_Energie_Aktiv_1 = New System.Windows.Forms.Label()
        Me.Auswahl_Erneuerbare_Energie_Energietraeger_1 = New System.Windows.Forms.ComboBox()
        Me.Label_Erneuerbare_Energie_Energietraeger_1 = New System.Windows.Forms.Label()
        Me.Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1 = New System.Windows.Forms.ComboBox()
        Me.Label_Erneuerbare_Energie_Heizwaermeerzeuger_1 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Frame_Referenzanlage = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Text_Referenzanlage_Beschreibung = New System.Windows.Forms.Label()
        Me.Label_Referenzanlage_Beschreibung = New System.Windows.Forms.Label()
        Me.Auswahl_Referenzanlage = New System.Windows.Forms.ComboBox()
        Me.Label_Referenzanlage = New System.Windows.Forms.Label()
        Me.CheckAktiv = New System.Windows.Forms.CheckBox()
        Me.Text_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label_Bezeichnung = New System.Windows.Forms.Label()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Abbrechen = New System.Windows.Forms.Button()
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Text_Flaeche = New System.Windows.Forms.TextBox()
        Me.Label_Flaeche = New System.Windows.Forms.Label()
        Me.Einheit_Flaeche = New System.Windows.Forms.Label()
        Me.UltraTabPageControl11 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraGroupBox4 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.Frame_Erzeuger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Erzeuger.SuspendLayout()
        CType(Me.Text_Ruecklauftemperatur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Vorlauftemperatur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl9.SuspendLayout()
        CType(Me.Frame_Erzeuger_Fernwaerme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Erzeuger_Fernwaerme.SuspendLayout()
        Me.UltraTabPageControl10.SuspendLayout()
        CType(Me.Frame_Erzeuger_Nachheizung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Erzeuger_Nachheizung.SuspendLayout()
        CType(Me.Text_WP_Abschalttemperatur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_WP_Bivalenztemperatur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame_Erzeuger_Waermepumpe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Erzeuger_Waermepumpe.SuspendLayout()
        CType(Me.Text_WP_Heizleistung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_WP_EVU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Frame_Allgemeines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Allgemeines.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Frame_Uebergabe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Uebergabe.SuspendLayout()
        CType(Me.Frame_Uebergabetyp_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Uebergabetyp_4.SuspendLayout()
        CType(Me.Text_Anzahl_Pumpen_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anzahl_Ventilatoren_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anzahl_Antriebe_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame_Uebergabetyp_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Uebergabetyp_3.SuspendLayout()
        CType(Me.Text_Anzahl_Pumpen_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anzahl_Ventilatoren_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anzahl_Antriebe_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame_Uebergabetyp_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Uebergabetyp_2.SuspendLayout()
        CType(Me.Text_Anzahl_Pumpen_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anzahl_Ventilatoren_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anzahl_Antriebe_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame_Uebergabetyp_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Uebergabetyp_1.SuspendLayout()
        CType(Me.Text_Anzahl_Pumpen_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anzahl_Ventilatoren_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Anzahl_Antriebe_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame_Uebergabetyp_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Uebergabetyp_5.SuspendLayout()
        CType(Me.Frame_Heizungstyp_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Heizungstyp_1.SuspendLayout()
        CType(Me.Frame_Heizungstyp_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Heizungstyp_2.SuspendLayout()
        CType(Me.Text_Anzahl_Ventilatoren_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame_Heizungstyp_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Heizungstyp_3.SuspendLayout()
        CType(Me.Frame_Heizungstyp_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.Frame_Verteilung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Verteilung.SuspendLayout()
        CType(Me.Text_Energieeffizienzindex_Pumpe_EEI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Heizkoerpermassestrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Frame_Speicherung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Speicherung.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.Frame_Solaranlage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Solaranlage.SuspendLayout()
        Me.UltraTabPageControl12.SuspendLayout()
        CType(Me.Frame_EE2024, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_EE2024.SuspendLayout()
        CType(Me.Text_Erneuerbare_Energie_Energietraeger_Anteil_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.Frame_Referenzanlage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame_Referenzanlage.SuspendLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        Me.UltraTabPageControl11.SuspendLayout()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.Frame_Erzeuger)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(623, 476)
        '
        'Frame_Erzeuger
        '
        Me.Frame_Erzeuger.Controls.Add(Me.Auswahl_Gleicher_Erzeuger_Warmwasser)
        Me.Frame_Erzeuger.Controls.Add(Me.Label_Gleicher_Erzeuger_Warmwasser)
        Me.Frame_Erzeuger.Controls.Add(Me.Check_Kesselregulierung)
        Me.Frame_Erzeuger.Controls.Add(Me.Label_Kesselregulierung)
        Me.Frame_Erzeuger.Controls.Add(Me.Label2)
        Me.Frame_Erzeuger.Controls.Add(Me.Label1)
        Me.Frame_Erzeuger.Controls.Add(Me.Check_Geblaeseunterstuetzte_Feuerung)
        Me.Frame_Erzeuger.Controls.Add(Me.Label_Geblaeseunterstuetzte_Feuerung)
        Me.Frame_Erzeuger.Controls.Add(Me.Auswahl_Erzeuger_Zone)
        Me.Frame_Erzeuger.Controls.Add(Me.Label_Erzeuger_Zone)
        Me.Frame_Erzeuger.Controls.Add(Me.Auswahl_Erzeuger_Brennstoff)
        Me.Frame_Erzeuger.Controls.Add(Me.Label_Erzeuger_Brennstoff)
        Me.Frame_Erzeuger.Controls.Add(Me.Auswahl_Erzeuger_Typ)
        Me.Frame_Erzeuger.Controls.Add(Me.Label_Erzeuger_Typ)
        Me.Frame_Erzeuger.Controls.Add(Me.Text_Ruecklauftemperatur)
        Me.Frame_Erzeuger.Controls.Add(Me.Label_Ruecklauftemperatur)
        Me.Frame_Erzeuger.Controls.Add(Me.Text_Vorlauftemperatur)
        Me.Frame_Erzeuger.Controls.Add(Me.Label_Vorlauftemperatur)
        Me.Frame_Erzeuger.Controls.Add(Me.Auswahl_Auslegungstemperaturen)
        Me.Frame_Erzeuger.Controls.Add(Me.Label_Auslegungstemperaturen)
        Me.Frame_Erzeuger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Erzeuger.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Erzeuger.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Erzeuger.Name = "Frame_Erzeuger"
        Me.Frame_Erzeuger.Size = New System.Drawing.Size(623, 476)
        Me.Frame_Erzeuger.TabIndex = 0
        Me.Frame_Erzeuger.Text = "Erzeuger"
        Me.Frame_Erzeuger.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Auswahl_Gleicher_Erzeuger_Warmwasser
        '
        Me.Auswahl_Gleicher_Erzeuger_Warmwasser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Gleicher_Erzeuger_Warmwasser.DropDownHeight = 250
        Me.Auswahl_Gleicher_Erzeuger_Warmwasser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Gleicher_Erzeuger_Warmwasser.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Gleicher_Erzeuger_Warmwasser.IntegralHeight = False
        Me.Auswahl_Gleicher_Erzeuger_Warmwasser.Location = New System.Drawing.Point(239, 194)
        Me.Auswahl_Gleicher_Erzeuger_Warmwasser.Name = "Auswahl_Gleicher_Erzeuger_Warmwasser"
        Me.Auswahl_Gleicher_Erzeuger_Warmwasser.Size = New System.Drawing.Size(366, 21)
        Me.Auswahl_Gleicher_Erzeuger_Warmwasser.TabIndex = 6
        '
        'Label_Gleicher_Erzeuger_Warmwasser
        '
        Me.Label_Gleicher_Erzeuger_Warmwasser.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gleicher_Erzeuger_Warmwasser.Location = New System.Drawing.Point(23, 195)
        Me.Label_Gleicher_Erzeuger_Warmwasser.Name = "Label_Gleicher_Erzeuger_Warmwasser"
        Me.Label_Gleicher_Erzeuger_Warmwasser.Size = New System.Drawing.Size(216, 16)
        Me.Label_Gleicher_Erzeuger_Warmwasser.TabIndex = 204
        Me.Label_Gleicher_Erzeuger_Warmwasser.Text = "Gleicher Erzeuger wie Warmwasser"
        Me.Label_Gleicher_Erzeuger_Warmwasser.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Kesselregulierung
        '
        Me.Check_Kesselregulierung.AutoSize = True
        Me.Check_Kesselregulierung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Kesselregulierung.Location = New System.Drawing.Point(239, 259)
        Me.Check_Kesselregulierung.Name = "Check_Kesselregulierung"
        Me.Check_Kesselregulierung.Size = New System.Drawing.Size(15, 14)
        Me.Check_Kesselregulierung.TabIndex = 8
        Me.Check_Kesselregulierung.UseVisualStyleBackColor = False
        '
        'Label_Kesselregulierung
        '
        Me.Label_Kesselregulierung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Kesselregulierung.Location = New System.Drawing.Point(23, 258)
        Me.Label_Kesselregulierung.Name = "Label_Kesselregulierung"
        Me.Label_Kesselregulierung.Size = New System.Drawing.Size(216, 15)
        Me.Label_Kesselregulierung.TabIndex = 202
        Me.Label_Kesselregulierung.Text = "Elektrisch betriebene Kesselregulierung"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(203, 168)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 16)
        Me.Label2.TabIndex = 200
        Me.Label2.Text = "[C°]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(203, 142)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 16)
        Me.Label1.TabIndex = 199
        Me.Label1.Text = "[C°]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Check_Geblaeseunterstuetzte_Feuerung
        '
        Me.Check_Geblaeseunterstuetzte_Feuerung.AutoSize = True
        Me.Check_Geblaeseunterstuetzte_Feuerung.BackColor = System.Drawing.Color.Transparent
        Me.Check_Geblaeseunterstuetzte_Feuerung.Location = New System.Drawing.Point(239, 228)
        Me.Check_Geblaeseunterstuetzte_Feuerung.Name = "Check_Geblaeseunterstuetzte_Feuerung"
        Me.Check_Geblaeseunterstuetzte_Feuerung.Size = New System.Drawing.Size(15, 14)
        Me.Check_Geblaeseunterstuetzte_Feuerung.TabIndex = 7
        Me.Check_Geblaeseunterstuetzte_Feuerung.UseVisualStyleBackColor = False
        '
        'Label_Geblaeseunterstuetzte_Feuerung
        '
        Me.Label_Geblaeseunterstuetzte_Feuerung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Geblaeseunterstuetzte_Feuerung.Location = New System.Drawing.Point(23, 227)
        Me.Label_Geblaeseunterstuetzte_Feuerung.Name = "Label_Geblaeseunterstuetzte_Feuerung"
        Me.Label_Geblaeseunterstuetzte_Feuerung.Size = New System.Drawing.Size(216, 15)
        Me.Label_Geblaeseunterstuetzte_Feuerung.TabIndex = 198
        Me.Label_Geblaeseunterstuetzte_Feuerung.Text = "Gebläsegestützte Feuerung"
        '
        'Auswahl_Erzeuger_Zone
        '
        Me.Auswahl_Erzeuger_Zone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erzeuger_Zone.DropDownHeight = 250
        Me.Auswahl_Erzeuger_Zone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erzeuger_Zone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erzeuger_Zone.IntegralHeight = False
        Me.Auswahl_Erzeuger_Zone.Location = New System.Drawing.Point(239, 88)
        Me.Auswahl_Erzeuger_Zone.Name = "Auswahl_Erzeuger_Zone"
        Me.Auswahl_Erzeuger_Zone.Size = New System.Drawing.Size(370, 21)
        Me.Auswahl_Erzeuger_Zone.TabIndex = 2
        '
        'Label_Erzeuger_Zone
        '
        Me.Label_Erzeuger_Zone.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeuger_Zone.Location = New System.Drawing.Point(23, 89)
        Me.Label_Erzeuger_Zone.Name = "Label_Erzeuger_Zone"
        Me.Label_Erzeuger_Zone.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erzeuger_Zone.TabIndex = 192
        Me.Label_Erzeuger_Zone.Text = "Aufstellungsort (Zone)"
        Me.Label_Erzeuger_Zone.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Erzeuger_Brennstoff
        '
        Me.Auswahl_Erzeuger_Brennstoff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erzeuger_Brennstoff.DropDownHeight = 250
        Me.Auswahl_Erzeuger_Brennstoff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erzeuger_Brennstoff.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erzeuger_Brennstoff.IntegralHeight = False
        Me.Auswahl_Erzeuger_Brennstoff.Location = New System.Drawing.Point(239, 61)
        Me.Auswahl_Erzeuger_Brennstoff.Name = "Auswahl_Erzeuger_Brennstoff"
        Me.Auswahl_Erzeuger_Brennstoff.Size = New System.Drawing.Size(370, 21)
        Me.Auswahl_Erzeuger_Brennstoff.TabIndex = 1
        '
        'Label_Erzeuger_Brennstoff
        '
        Me.Label_Erzeuger_Brennstoff.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeuger_Brennstoff.Location = New System.Drawing.Point(23, 62)
        Me.Label_Erzeuger_Brennstoff.Name = "Label_Erzeuger_Brennstoff"
        Me.Label_Erzeuger_Brennstoff.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erzeuger_Brennstoff.TabIndex = 191
        Me.Label_Erzeuger_Brennstoff.Text = "Brennstoff"
        Me.Label_Erzeuger_Brennstoff.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Erzeuger_Typ
        '
        Me.Auswahl_Erzeuger_Typ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Erzeuger_Typ.DropDownHeight = 250
        Me.Auswahl_Erzeuger_Typ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Erzeuger_Typ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Erzeuger_Typ.IntegralHeight = False
        Me.Auswahl_Erzeuger_Typ.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Erzeuger_Typ.Name = "Auswahl_Erzeuger_Typ"
        Me.Auswahl_Erzeuger_Typ.Size = New System.Drawing.Size(370, 21)
        Me.Auswahl_Erzeuger_Typ.TabIndex = 0
        '
        'Label_Erzeuger_Typ
        '
        Me.Label_Erzeuger_Typ.BackColor = System.Drawing.Color.Transparent
        Me.Label_Erzeuger_Typ.Location = New System.Drawing.Point(23, 35)
        Me.Label_Erzeuger_Typ.Name = "Label_Erzeuger_Typ"
        Me.Label_Erzeuger_Typ.Size = New System.Drawing.Size(216, 16)
        Me.Label_Erzeuger_Typ.TabIndex = 190
        Me.Label_Erzeuger_Typ.Text = "Erzeugertyp"
        Me.Label_Erzeuger_Typ.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Ruecklauftemperatur
        '
        Me.Text_Ruecklauftemperatur.Enabled = False
        Me.Text_Ruecklauftemperatur.Location = New System.Drawing.Point(239, 168)
        Me.Text_Ruecklauftemperatur.Name = "Text_Ruecklauftemperatur"
        Me.Text_Ruecklauftemperatur.ReadOnly = True
        Me.Text_Ruecklauftemperatur.Size = New System.Drawing.Size(88, 20)
        Me.Text_Ruecklauftemperatur.TabIndex = 5
        Me.Text_Ruecklauftemperatur.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Ruecklauftemperatur
        '
        Me.Label_Ruecklauftemperatur.BackColor = System.Drawing.Color.Transparent
        Me.Label_Ruecklauftemperatur.Location = New System.Drawing.Point(23, 168)
        Me.Label_Ruecklauftemperatur.Name = "Label_Ruecklauftemperatur"
        Me.Label_Ruecklauftemperatur.Size = New System.Drawing.Size(216, 16)
        Me.Label_Ruecklauftemperatur.TabIndex = 184
        Me.Label_Ruecklauftemperatur.Text = "Rücklauftemperatur"
        Me.Label_Ruecklauftemperatur.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Text_Vorlauftemperatur
        '
        Me.Text_Vorlauftemperatur.Enabled = False
        Me.Text_Vorlauftemperatur.Location = New System.Drawing.Point(239, 142)
        Me.Text_Vorlauftemperatur.Name = "Text_Vorlauftemperatur"
        Me.Text_Vorlauftemperatur.ReadOnly = True
        Me.Text_Vorlauftemperatur.Size = New System.Drawing.Size(88, 20)
        Me.Text_Vorlauftemperatur.TabIndex = 4
        Me.Text_Vorlauftemperatur.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Vorlauftemperatur
        '
        Me.Label_Vorlauftemperatur.BackColor = System.Drawing.Color.Transparent
        Me.Label_Vorlauftemperatur.Location = New System.Drawing.Point(23, 142)
        Me.Label_Vorlauftemperatur.Name = "Label_Vorlauftemperatur"
        Me.Label_Vorlauftemperatur.Size = New System.Drawing.Size(216, 16)
        Me.Label_Vorlauftemperatur.TabIndex = 183
        Me.Label_Vorlauftemperatur.Text = "Vorlauftemperatur"
        Me.Label_Vorlauftemperatur.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Auslegungstemperaturen
        '
        Me.Auswahl_Auslegungstemperaturen.DropDownHeight = 250
        Me.Auswahl_Auslegungstemperaturen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Auslegungstemperaturen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Auslegungstemperaturen.IntegralHeight = False
        Me.Auswahl_Auslegungstemperaturen.Location = New System.Drawing.Point(239, 115)
        Me.Auswahl_Auslegungstemperaturen.Name = "Auswahl_Auslegungstemperaturen"
        Me.Auswahl_Auslegungstemperaturen.Size = New System.Drawing.Size(88, 21)
        Me.Auswahl_Auslegungstemperaturen.TabIndex = 3
        '
        'Label_Auslegungstemperaturen
        '
        Me.Label_Auslegungstemperaturen.BackColor = System.Drawing.Color.Transparent
        Me.Label_Auslegungstemperaturen.Location = New System.Drawing.Point(23, 116)
        Me.Label_Auslegungstemperaturen.Name = "Label_Auslegungstemperaturen"
        Me.Label_Auslegungstemperaturen.Size = New System.Drawing.Size(216, 16)
        Me.Label_Auslegungstemperaturen.TabIndex = 182
        Me.Label_Auslegungstemperaturen.Text = "Auslegungstemperaturen"
        Me.Label_Auslegungstemperaturen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.Frame_Erzeuger_Fernwaerme)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(623, 476)
        '
        'Frame_Erzeuger_Fernwaerme
        '
        Me.Frame_Erzeuger_Fernwaerme.Controls.Add(Me.Label_Vorlauftemperaturregelung)
        Me.Frame_Erzeuger_Fernwaerme.Controls.Add(Me.Auswahl_Vorlauftemperaturregelung)
        Me.Frame_Erzeuger_Fernwaerme.Controls.Add(Me.Label_Hausuebergabestation)
        Me.Frame_Erzeuger_Fernwaerme.Controls.Add(Me.Auswahl_Hausuebergabestation)
        Me.Frame_Erzeuger_Fernwaerme.Controls.Add(Me.Label_Fernwaerme_Hausstation)
        Me.Frame_Erzeuger_Fernwaerme.Controls.Add(Me.Auswahl_Fernwaerme_Hausstation)
        Me.Frame_Erzeuger_Fernwaerme.Controls.Add(Me.Label_Fernwaerme_Daemmklasse)
        Me.Frame_Erzeuger_Fernwaerme.Controls.Add(Me.Auswahl_Fernwaerme_Daemmklasse)
        Me.Frame_Erzeuger_Fernwaerme.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame_Erzeuger_Fernwaerme.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Erzeuger_Fernwaerme.Location = New System.Drawing.Point(0, 0)
        Me.Frame_Erzeuger_Fernwaerme.Name = "Frame_Erzeuger_Fernwaerme"
        Me.Frame_Erzeuger_Fernwaerme.Size = New System.Drawing.Size(623, 476)
        Me.Frame_Erzeuger_Fernwaerme.TabIndex = 0
        Me.Frame_Erzeuger_Fernwaerme.Text = "Fernwärme"
        Me.Frame_Erzeuger_Fernwaerme.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Label_Vorlauftemperaturregelung
        '
        Me.Label_Vorlauftemperaturregelung.BackColor = System.Drawing.Color.Transparent
        Me.Label_Vorlauftemperaturregelung.Location = New System.Drawing.Point(23, 116)
        Me.Label_Vorlauftemperaturregelung.Name = "Label_Vorlauftemperaturregelung"
        Me.Label_Vorlauftemperaturregelung.Size = New System.Drawing.Size(216, 16)
        Me.Label_Vorlauftemperaturregelung.TabIndex = 200
        Me.Label_Vorlauftemperaturregelung.Text = "Vorlauftemperaturregelung"
        Me.Label_Vorlauftemperaturregelung.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Vorlauftemperaturregelung
        '
        Me.Auswahl_Vorlauftemperaturregelung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Vorlauftemperaturregelung.DropDownHeight = 250
        Me.Auswahl_Vorlauftemperaturregelung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Vorlauftemperaturregelung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Vorlauftemperaturregelung.IntegralHeight = False
        Me.Auswahl_Vorlauftemperaturregelung.Location = New System.Drawing.Point(239, 115)
        Me.Auswahl_Vorlauftemperaturregelung.Name = "Auswahl_Vorlauftemperaturregelung"
        Me.Auswahl_Vorlauftemperaturregelung.Size = New System.Drawing.Size(370, 21)
        Me.Auswahl_Vorlauftemperaturregelung.TabIndex = 199
        '
        'Label_Hausuebergabestation
        '
        Me.Label_Hausuebergabestation.BackColor = System.Drawing.Color.Transparent
        Me.Label_Hausuebergabestation.Location = New System.Drawing.Point(23, 89)
        Me.Label_Hausuebergabestation.Name = "Label_Hausuebergabestation"
        Me.Label_Hausuebergabestation.Size = New System.Drawing.Size(216, 16)
        Me.Label_Hausuebergabestation.TabIndex = 198
        Me.Label_Hausuebergabestation.Text = "Aufstellung Hausübergabestation"
        Me.Label_Hausuebergabestation.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Hausuebergabestation
        '
        Me.Auswahl_Hausuebergabestation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Hausuebergabestation.DropDownHeight = 250
        Me.Auswahl_Hausuebergabestation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Hausuebergabestation.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Hausuebergabestation.IntegralHeight = False
        Me.Auswahl_Hausuebergabestation.Location = New System.Drawing.Point(239, 88)
        Me.Auswahl_Hausuebergabestation.Name = "Auswahl_Hausuebergabestation"
        Me.Auswahl_Hausuebergabestation.Size = New System.Drawing.Size(370, 21)
        Me.Auswahl_Hausuebergabestation.TabIndex = 197
        '
        'Label_Fernwaerme_Hausstation
        '
        Me.Label_Fernwaerme_Hausstation.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fernwaerme_Hausstation.Location = New System.Drawing.Point(23, 35)
        Me.Label_Fernwaerme_Hausstation.Name = "Label_Fernwaerme_Hausstation"
        Me.Label_Fernwaerme_Hausstation.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fernwaerme_Hausstation.TabIndex = 194
        Me.Label_Fernwaerme_Hausstation.Text = "Art der Fernwärme-Hausstation"
        Me.Label_Fernwaerme_Hausstation.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Fernwaerme_Hausstation
        '
        Me.Auswahl_Fernwaerme_Hausstation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Fernwaerme_Hausstation.DropDownHeight = 250
        Me.Auswahl_Fernwaerme_Hausstation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Fernwaerme_Hausstation.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Fernwaerme_Hausstation.IntegralHeight = False
        Me.Auswahl_Fernwaerme_Hausstation.Location = New System.Drawing.Point(239, 34)
        Me.Auswahl_Fernwaerme_Hausstation.Name = "Auswahl_Fernwaerme_Hausstation"
        Me.Auswahl_Fernwaerme_Hausstation.Size = New System.Drawing.Size(370, 21)
        Me.Auswahl_Fernwaerme_Hausstation.TabIndex = 0
        '
        'Label_Fernwaerme_Daemmklasse
        '
        Me.Label_Fernwaerme_Daemmklasse.BackColor = System.Drawing.Color.Transparent
        Me.Label_Fernwaerme_Daemmklasse.Location = New System.Drawing.Point(23, 62)
        Me.Label_Fernwaerme_Daemmklasse.Name = "Label_Fernwaerme_Daemmklasse"
        Me.Label_Fernwaerme_Daemmklasse.Size = New System.Drawing.Size(216, 16)
        Me.Label_Fernwaerme_Daemmklasse.TabIndex = 196
        Me.Label_Fernwaerme_Daemmklasse.Text = "Dämmklasse nach DIN EN 12828"
        Me.Label_Fernwaerme_Daemmklasse.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Auswahl_Fernwaerme_Daemmklasse
        '
        Me.Auswahl_Fernwaerme_Daemmklasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auswahl_Fernwaerme_Daemmklasse.DropDownHeight = 250
        Me.Auswahl_Fernwaerme_Daemmklasse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Auswahl_Fernwaerme_Daemmklasse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Auswahl_Fernwaerme_Daemmklasse.IntegralHeight = False
        Me.Auswahl_Fernwaerme_Daemmklasse.Location = New System.Drawing.Point(239, 61)
        Me.Auswahl_Fernwaerme_Daemmklasse.Name = "Auswahl_Fernwaerme_Daemmklasse"
        Me.Auswahl_Fernwaerme_Daemmklasse.Size = New System.Drawing.Size(370, 21)
        Me.Auswahl_Fernwaerme_Daemmklasse.TabIndex = 1
        '
        'UltraTabPageControl10
        '
        Me.UltraTabPageControl10.Controls.Add(Me.Frame_Erzeuger_Nachheizung)
        Me.UltraTabPageControl10.Controls.Add(Me.Frame_Erzeuger_Waermepumpe)
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(12, 31)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(623, 476)
        '
        'Frame_Erzeuger_Nachheizung
        '
        Me.Frame_Erzeuger_Nachheizung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame_Erzeuger_Nachheizung.Controls.Add(Me.Einheit_WP_Abschalttemperatur)
        Me.Frame_Erzeuger_Nachheizung.Controls.Add(Me.Einheit_WP_Bivalenztemperatur)
        Me.Frame_Erzeuger_Nachheizung.Controls.Add(Me.Text_WP_Abschalttemperatur)
        Me.Frame_Erzeuger_Nachheizung.Controls.Add(Me.Label_WP_Abschalttemperatur)
        Me.Frame_Erzeuger_Nachheizung.Controls.Add(Me.Text_WP_Bivalenztemperatur)
        Me.Frame_Erzeuger_Nachheizung.Controls.Add(Me.Label_WP_Bivalenztemperatur)
        Me.Frame_Erzeuger_Nachheizung.Controls.Add(Me.Auswahl_WP_Betriebsart)
        Me.Frame_Erzeuger_Nachheizung.Controls.Add(Me.Label_WP_Betriebsart)
        Me.Frame_Erzeuger_Nachheizung.HeaderPosition = CType(3, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.Frame_Erzeuger_Nachheizung.Location = New System.Drawing.Point(0, 362)
        Me.Frame_Erzeuger_Nachheizung.Name = "Frame_Erzeuger_Nachheizung"
        Me.Frame_Erzeuger_Nachheizung.Size = New System.Drawing.Size(624, 129)
        Me.Frame_Erzeuger_Nachheizung.TabIndex = 1
        Me.Frame_Erzeuger_Nachheizung.Text = "Nachheizung"
        Me.Frame_Erzeuger_Nachheizung.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
