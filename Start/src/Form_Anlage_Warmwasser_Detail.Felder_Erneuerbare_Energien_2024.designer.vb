Partial Class Form_Anlage_Warmwasser_Detail
    Inherits System.Windows.Forms.Form

    Friend WithEvents Check_Erneuerbare_Energie_Aktiv_2 As CheckBox
    Friend WithEvents Label_Erneuerbare_Energie_Aktiv_2 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Text_Erneuerbare_Energie_Energietraeger_Anteil_2 As NumericUpDown
    Friend WithEvents Label_Erneuerbare_Energie_Energietraeger_Anteil_2 As Label
    Friend WithEvents Auswahl_Erneuerbare_Energie_Energietraeger_2 As ComboBox
    Friend WithEvents Label_Erneuerbare_Energie_Energietraeger_2 As Label
    Friend WithEvents Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2 As ComboBox
    Friend WithEvents Label_Erneuerbare_Energie_Heizwaermeerzeuger_2 As Label
    Friend WithEvents Check_Erneuerbare_Energie_Aktiv_1 As CheckBox
    Friend WithEvents Label_Erneuerbare_Energie_Aktiv_1 As Label
    Friend WithEvents Auswahl_Erneuerbare_Energie_Energietraeger_1 As ComboBox
    Friend WithEvents Label_Erneuerbare_Energie_Energietraeger_1 As Label
    Friend WithEvents Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1 As ComboBox
    Friend WithEvents Label_Erneuerbare_Energie_Heizwaermeerzeuger_1 As Label
    Friend WithEvents Auswahl_Erneuerbare_Energie_Zuordnung_2 As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Auswahl_Erneuerbare_Energie_Zuordnung_1 As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Auswahl_WP_Baujahr_Luft_Wasser As ComboBox
End Class
