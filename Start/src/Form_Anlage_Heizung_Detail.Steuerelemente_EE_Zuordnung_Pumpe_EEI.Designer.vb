Partial Class Form_Anlage_Heizung_Detail
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label_Erneuerbare_Energie_Heizwaermeerzeuger_2 As Label
    Friend WithEvents Auswahl_Erneuerbare_Energie_Zuordnung_2 As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Auswahl_Erneuerbare_Energie_Zuordnung_1 As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Check_Energieeffizienzindex_Pumpe_EEI As CheckBox
    Friend WithEvents Text_Energieeffizienzindex_Pumpe_EEI As NumericUpDown
    Friend WithEvents Label_Energieeffizienzindex_Pumpe_EEI As Label
    Friend WithEvents Auswahl_WP_Baujahr_Luft_Wasser As ComboBox
End Class
