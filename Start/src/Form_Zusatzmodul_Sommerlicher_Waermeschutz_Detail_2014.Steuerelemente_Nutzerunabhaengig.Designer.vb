Partial Class Form_Zusatzmodul_Sommerlicher_Waermeschutz_Detail_2014
    Inherits System.Windows.Forms.Form

    Friend WithEvents Auswahl_Fenster_4_Verglasung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_passive_Kuehlung As System.Windows.Forms.Label
    Friend WithEvents Check_Fenster_0_Nutzerunabhaengig As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Fenster_1_Nutzerunabhaengig As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Fenster_2_Nutzerunabhaengig As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Fenster_3_Nutzerunabhaengig As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Fenster_4_Nutzerunabhaengig As System.Windows.Forms.CheckBox
End Class
