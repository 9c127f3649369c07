Partial Class Form_Anlage_Heizung_Detail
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

    Friend WithEvents Frame_Allgemeines As Infragistics.Win.Misc.UltraGroupBox

    Friend WithEvents Check_Solaranlage_vorhanden As System.Windows.Forms.CheckBox

    Friend WithEvents Check_Speicher_vorhanden As System.Windows.Forms.CheckBox

    Friend WithEvents Label_Solaranlage_vorhanden As System.Windows.Forms.Label

    Friend WithEvents Label_Speicher_vorhanden As System.Windows.Forms.Label

    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl

    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl

    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl

    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl

    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl

    Friend WithEvents Frame_Uebergabe As Infragistics.Win.Misc.UltraGroupBox

    Friend WithEvents Frame_Verteilung As Infragistics.Win.Misc.UltraGroupBox

    Friend WithEvents Frame_Speicherung As Infragistics.Win.Misc.UltraGroupBox

    Friend WithEvents Frame_Erzeuger As Infragistics.Win.Misc.UltraGroupBox

    Friend WithEvents Frame_Solaranlage As Infragistics.Win.Misc.UltraGroupBox

    Friend WithEvents Check_Verteilung_vorhanden As System.Windows.Forms.CheckBox

    Friend WithEvents Label_Verteilung_vorhanden As System.Windows.Forms.Label

    Friend WithEvents Auswahl_Uebergabe_Typ As System.Windows.Forms.ComboBox

    Friend WithEvents Label_Uebergabe_Typ As System.Windows.Forms.Label

    Friend WithEvents Frame_Uebergabetyp_1 As Infragistics.Win.Misc.UltraGroupBox

    Friend WithEvents Frame_Uebergabetyp_2 As Infragistics.Win.Misc.UltraGroupBox

    Friend WithEvents Frame_Uebergabetyp_3 As Infragistics.Win.Misc.UltraGroupBox

    Friend WithEvents Frame_Uebergabetyp_4 As Infragistics.Win.Misc.UltraGroupBox

    Friend WithEvents Frame_Uebergabetyp_5 As Infragistics.Win.Misc.UltraGroupBox

    Friend WithEvents Auswahl_Regelung_Art_1 As System.Windows.Forms.ComboBox

    Friend WithEvents Label_Regelung_Art_1 As System.Windows.Forms.Label

    Friend WithEvents Auswahl_Heizkreisanordnung_1 As System.Windows.Forms.ComboBox

    Friend WithEvents Label_Heizkreisanordnung_1 As System.Windows.Forms.Label

    Friend WithEvents Text_Anzahl_Antriebe_1 As System.Windows.Forms.NumericUpDown

    Friend WithEvents Label_Anzahl_Antriebe_1 As System.Windows.Forms.Label

    Friend WithEvents Text_Anzahl_Antriebe_2 As System.Windows.Forms.NumericUpDown

    Friend WithEvents Label_Anzahl_Antriebe_2 As System.Windows.Forms.Label

    Friend WithEvents Auswahl_Regelung_Art_Wasser_2 As System.Windows.Forms.ComboBox

    Friend WithEvents Label_Regelung_Art_2 As System.Windows.Forms.Label

    Friend WithEvents Auswahl_Waermetraegermedium_2 As System.Windows.Forms.ComboBox

    Friend WithEvents Label_Waermetraegermedium_2 As System.Windows.Forms.Label

    Friend WithEvents Auswahl_Daemmung_Art_2 As System.Windows.Forms.ComboBox

    Friend WithEvents Label_Daemmung_Art_2 As System.Windows.Forms.Label

    Friend WithEvents Auswahl_Flaechenheizung_System_2 As System.Windows.Forms.ComboBox

    Friend WithEvents Label_Flaechenheizung_System_2 As System.Windows.Forms.Label

    Friend WithEvents Auswahl_Regelung_Art_Elektro_2 As System.Windows.Forms.ComboBox

    Friend WithEvents Auswahl_Regelung_Art_Direktheizung_3 As System.Windows.Forms.ComboBox

    Friend WithEvents Auswahl_Elektroheizung_Art_3 As System.Windows.Forms.ComboBox

    Friend WithEvents Label_Elektroheizung_Art_3 As System.Windows.Forms.Label

    Friend WithEvents Text_Anzahl_Antriebe_3 As System.Windows.Forms.NumericUpDown

    Friend WithEvents Label_Anzahl_Antriebe_3 As System.Windows.Forms.Label

    Friend WithEvents Label_Regelung_Art_3 As System.Windows.Forms.Label

    Friend WithEvents Auswahl_Heizkreisanordnung_3 As System.Windows.Forms.ComboBox

End Class
