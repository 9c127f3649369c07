Partial Class Form_Anlage_4701_10_Lueftung_Detail
    Inherits System.Windows.Forms.Form

    Friend WithEvents Text_Lueftung_Herstellerwerte_HR_Heizarbeit As NumericUpDown
    Friend WithEvents Label35 As Label
    Friend WithEvents Label_Lueftung_Herstellerwerte_HR_Heizarbeit As Label
    Friend WithEvents Label_Lueftung_Herstellerwerte_HR As Label
    Friend WithEvents Auswahl_Lueftung_Herstellerwerte_HR_Energietraeger As ComboBox
    Friend WithEvents Label_Lueftung_Herstellerwerte_HR_Energietraeger As Label
    Friend WithEvents Text_Lueftung_Waermebereitstellungsgrad As NumericUpDown
    Friend WithEvents Text_Lueftung_Anlagenluftwechsel As NumericUpDown
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabControl_Detailwerte As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage7 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage8 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage9 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Detailwerte_WRG As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Detailwerte_Ventilator As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Text_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung As NumericUpDown
    Friend WithEvents Label39 As Label
    Friend WithEvents Label_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung As Label
    Friend WithEvents UltraTabPageControl10 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Detailwerte_WP As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabPageControl11 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Detailwerte_HR As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Check_Lueftung_Detailwerte_Frostbetrieb_beruecksichtigt As CheckBox
    Friend WithEvents Text_Lueftung_Detailwerte_Leistungsbedarf_Regelung As NumericUpDown
    Friend WithEvents Einheit_Lueftung_Detailwerte_Leistungsbedarf_Regelung As Label
    Friend WithEvents Label_Lueftung_Detailwerte_Leistungsbedarf_Regelung As Label
    Friend WithEvents Check_Lueftung_Detailwerte_Leistungsbedarf_Regelung_beruecksichtigt As CheckBox
    Friend WithEvents Auswahl_Lueftung_Detailwerte_Schutz_Einfrieren As ComboBox
    Friend WithEvents Label_Lueftung_Detailwerte_Schutz_Einfrieren As Label
    Friend WithEvents Text_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator As NumericUpDown
    Friend WithEvents Einheit_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator As Label
    Friend WithEvents Label_Lueftung_Detailwerte_Korrekturfaktor_Laufzeit_Ventilator As Label
    Friend WithEvents Text_Lueftung_Detailwerte_Grenz_Temperatur As NumericUpDown
    Friend WithEvents Einheit_Lueftung_Detailwerte_Grenz_Temperatur As Label
    Friend WithEvents Label_Lueftung_Detailwerte_Grenz_Temperatur As Label
    Friend WithEvents Check_Lueftung_Detailwerte_Volumenbezogene_Ventilatorleistung As CheckBox
    Friend WithEvents Check_Lueftung_Detailwerte_Grenz_Temperatur As CheckBox
    Friend WithEvents Button_VDI As Button
    Friend WithEvents Text_Detailwert_Lueftung_Bezeichnung As TextBox
    Friend WithEvents Label_Detailwert_Lueftung_Bezeichnung As Label
End Class
