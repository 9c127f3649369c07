Partial Class Form_Anlage_4701_10_Heizung_Detail
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur As System.Windows.Forms.Label
    Friend WithEvents Frame_Speicherung_Detailwerte As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Vorgabe_Detailwert_Speicherung_Bereitschaftswaermeverlust As System.Windows.Forms.Label
    Friend WithEvents Vorgabe_Detailwert_Speicherung_Speicherinhalt_Hauptteil As System.Windows.Forms.Label
    Friend WithEvents Check_Detailwert_Speicherung_Speicherinhalt_Hauptteil As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Detailwert_Speicherung_Bereitschaftswaermeverlust As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Detailwert_Speicherung_Speicherinhalt_Hauptteil As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label_Detailwert_Speicherung_Speicherinhalt_Hauptteil As System.Windows.Forms.Label
    Friend WithEvents Text_Detailwert_Speicherung_Bereitschaftswaermeverlust As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label_Detailwert_Speicherung_Bereitschaftswaermeverlust As System.Windows.Forms.Label
    Friend WithEvents Vorgabe_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe As System.Windows.Forms.Label
    Friend WithEvents Check_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe As System.Windows.Forms.Label
    Friend WithEvents Wert_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1 As System.Windows.Forms.Label
    Friend WithEvents Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1 As System.Windows.Forms.Label
    Friend WithEvents Wert_Detailwert_Erzeuger_Nennwaermeleistung_1 As System.Windows.Forms.Label
    Friend WithEvents Wert_Detailwert_Erzeuger_Teillastwirkungsgrad_1 As System.Windows.Forms.Label
    Friend WithEvents Check_Detailwert_Erzeuger_Teillastwirkungsgrad_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Detailwert_Erzeuger_Nennwaermeleistung_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Detailwert_Erzeuger_Teillastwirkungsgrad_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label_Detailwert_Erzeuger_Teillastwirkungsgrad_1 As System.Windows.Forms.Label
    Friend WithEvents Text_Detailwert_Erzeuger_Nennwaermeleistung_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label_Detailwert_Erzeuger_Nennwaermeleistung_1 As System.Windows.Forms.Label
    Friend WithEvents Wert_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2 As System.Windows.Forms.Label
    Friend WithEvents Check_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2 As System.Windows.Forms.Label
    Friend WithEvents Wert_Detailwert_Erzeuger_Nennwaermeleistung_2 As System.Windows.Forms.Label
    Friend WithEvents Wert_Detailwert_Erzeuger_Teillastwirkungsgrad_2 As System.Windows.Forms.Label
    Friend WithEvents Check_Detailwert_Erzeuger_Teillastwirkungsgrad_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Detailwert_Erzeuger_Nennwaermeleistung_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Detailwert_Erzeuger_Teillastwirkungsgrad_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label_Detailwert_Erzeuger_Teillastwirkungsgrad_2 As System.Windows.Forms.Label
End Class
