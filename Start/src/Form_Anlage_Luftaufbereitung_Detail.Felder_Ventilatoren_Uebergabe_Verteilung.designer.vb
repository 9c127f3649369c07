Partial Class Form_Anlage_Luftaufbereitung_Detail
    Inherits System.Windows.Forms.Form

    Friend WithEvents Check_Zuluftventilator_vorhanden As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Abluftventilator_vorhanden As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Referenzanlage_Beschreibung As Label
    Friend WithEvents Label_Referenzanlage_Beschreibung As Label
    Friend WithEvents Text_Gesamtdruckverlust_Zuluft As NumericUpDown
    Friend WithEvents Label7 As Label
    Friend WithEvents Label_Gesamtdruckverlust_Zuluft As Label
    Friend WithEvents Text_Gesamtwirkungsgrad_Zuluft As NumericUpDown
    Friend WithEvents Label3 As Label
    Friend WithEvents Label_Gesamtwirkungsgrad_Zuluft As Label
    Friend WithEvents Text_Gesamtwirkungsgrad_Abluft As NumericUpDown
    Friend WithEvents Label6 As Label
    Friend WithEvents Label_Gesamtwirkungsgrad_Abluft As Label
    Friend WithEvents Text_Gesamtdruckverlust_Abluft As NumericUpDown
    Friend WithEvents Label11 As Label
    Friend WithEvents Label_Gesamtdruckverlust_Abluft As Label
    Friend WithEvents Check_Leistungsaufnahme_Zuluft As CheckBox
    Friend WithEvents Text_Leistungsaufnahme_Zuluft As NumericUpDown
    Friend WithEvents Label10 As Label
    Friend WithEvents Label_Leistungsaufnahme_Zuluft As Label
    Friend WithEvents Check_Leistungsaufnahme_Abluft As CheckBox
    Friend WithEvents Text_Leistungsaufnahme_Abluft As NumericUpDown
    Friend WithEvents Label12 As Label
    Friend WithEvents Label_Leistungsaufnahme_Abluft As Label
    Friend WithEvents Auswahl_RLT_Deckung_Kuehlleistung As ComboBox
    Friend WithEvents Label_RLT_Deckung_Kuehlleistung As Label
    Friend WithEvents Auswahl_Energietraeger_h As ComboBox
    Friend WithEvents Label_Energietraeger_h As Label
    Friend WithEvents Auswahl_Energietraeger_c As ComboBox
    Friend WithEvents Label_Energietraeger_c As Label
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Uebergabe_Verteilung As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Text_Nutzungsgrad_Uebergabe_Kuehlen As NumericUpDown
    Friend WithEvents Label2 As Label
    Friend WithEvents Label_Nutzungsgrad_Uebergabe_Kuehlen As Label
    Friend WithEvents Text_Nutzungsgrad_Uebergabe_Heizen As NumericUpDown
    Friend WithEvents Label9 As Label
    Friend WithEvents Label_Nutzungsgrad_Uebergabe_Heizen As Label
    Friend WithEvents Text_Verteilung_Oberflaeche As NumericUpDown
    Friend WithEvents Label15 As Label
    Friend WithEvents Label_Verteilung_Oberflaeche As Label
    Friend WithEvents Auswahl_Verteilung_Lage As ComboBox
    Friend WithEvents Label_Verteilung_Lage As Label
End Class
