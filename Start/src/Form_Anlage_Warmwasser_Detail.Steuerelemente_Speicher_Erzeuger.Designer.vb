Partial Class Form_Anlage_Warmwasser_Detail
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckAktiv As System.Windows.Forms.CheckBox

    Friend WithEvents Text_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button

    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Text_Flaeche As System.Windows.Forms.TextBox
    Friend WithEvents Label_Flaeche As System.Windows.Forms.Label
    Friend WithEvents Einheit_Flaeche As System.Windows.Forms.Label

    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Speicherung As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Frame_Erzeuger As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Speicher_Aufstellung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Speicher_Aufstellung As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Speicher_Baujahr_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Speicher_Baujahr As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Speicher_Typ As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Speicher_Typ As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Speicher_Elektrospeichertyp As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Speicher_Elektrospeichertyp As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Speicher_Baujahr_3 As System.Windows.Forms.ComboBox
    Friend WithEvents Auswahl_Speicher_Baujahr_2 As System.Windows.Forms.ComboBox
    Friend WithEvents Auswahl_Speicher_Zone As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Speicher_Zone As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Allgemeines As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Check_Speicher_vorhanden As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Solaranlage_vorhanden As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Solaranlage_vorhanden As System.Windows.Forms.Label
    Friend WithEvents Label_Speicher_vorhanden As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Solaranlage_1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Erzeuger_Brennstoff As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Erzeuger_Brennstoff As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Erzeuger_Typ As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Erzeuger_Typ As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Erzeuger_Zone As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Erzeuger_Zone As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Solar_Kollektortyp As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Solar_Kollektortyp As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Solar_Anlagentyp As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Solar_Anlagentyp As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Solar_Ausrichtung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Solar_Ausrichtung As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Solar_Neigung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Solar_Neigung As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Solar_Baujahr As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Solar_Baujahr As System.Windows.Forms.Label
    Friend WithEvents Check_Speicher_selber_Raum As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Speicher_selber_Raum As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Verteilung As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Zirkulationspumpe As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Zirkulationspumpe As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Zirkulation As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Zirkulation As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Art_Berechnung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Art_Verteilung As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Stichleitungen As System.Windows.Forms.ComboBox
End Class
