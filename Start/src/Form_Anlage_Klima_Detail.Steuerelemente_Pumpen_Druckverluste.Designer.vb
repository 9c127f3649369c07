Partial Class Form_Anlage_Klima_Detail
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label_Erzeuger_Zone As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Baujahr As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Baujahr As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Betriebsart_Pumpen As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Betriebsart_Pumpen As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Betriebszeit_Pumpen As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Betriebszeit_Pumpen As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Kreislauf_Direkt As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Kreislauf_Direkt As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Kreislauf_Indirekt As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Kreislauf_Indirekt As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Pumpe_Neu_Altbau As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Pumpe_Neu_Altbau As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Hydraulische_Entkopplung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Hydraulische_Entkopplung As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Ueberstromeinrichtung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Ueberstromeinrichtung As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Hydraulischer_Abgleich As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Hydraulischer_Abgleich As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Adaption_Pumpen As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Adaption_Pumpen As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Druckverluste As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Druckverluste_Regelventile As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Druckverluste_Regelventile As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Druckverluste_Ventile As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Druckverluste_Ventile As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Druckverluste_Kuehlturm As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Druckverluste_Kuehlturm As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Druckverluste_Uebergabeart As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Druckverluste_Uebergabeart As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Druckverluste_Uebergabe As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Druckverluste_Uebergabe As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Druckverluste_Verbraucher As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Druckverluste_Verbraucher As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Druckverluste_Erzeuger As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Druckverluste_Erzeuger As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Kaeltetraeger As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Kaeltetraeger As System.Windows.Forms.Label
    Friend WithEvents Text_Temperaturspreizung As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Temperaturspreizung As System.Windows.Forms.Label
End Class
