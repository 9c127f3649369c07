Partial Class Form_Bauteil_Dachfenster_Detail_18599_ALT
    Inherits System.Windows.Forms.Form

    Friend WithEvents Text_Verschmutzungsfaktor As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Rahmenanteil As System.Windows.Forms.NumericUpDown
    Friend WithEvents Auswahl_Sonnenschutz_Typ As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Sonnenschutz_Typ As System.Windows.Forms.Label
    Friend WithEvents Check_Berechnung_Fensterflaechenanteil As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Neigung As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label_Neigung As System.Windows.Forms.Label
End Class
