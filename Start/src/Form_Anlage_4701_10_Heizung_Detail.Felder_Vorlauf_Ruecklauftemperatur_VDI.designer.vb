Partial Class Form_Anlage_4701_10_Heizung_Detail
    Inherits System.Windows.Forms.Form

    Friend WithEvents Text_Detailwert_Erzeuger_Ruecklauftemperatur_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label_Detailwert_Erzeuger_Ruecklauftemperatur_1 As System.Windows.Forms.Label
    Friend WithEvents Check_Detailwert_Erzeuger_Vorlauftemperatur_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Detailwert_Erzeuger_Vorlauftemperatur_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label_Detailwert_Erzeuger_Vorlauftemperatur_1 As System.Windows.Forms.Label
    Friend WithEvents Button_VDI As System.Windows.Forms.Button

End Class
