Partial Class Form_Allgemeines_NWB_18599
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label_Maerz As System.Windows.Forms.Label
    Friend WithEvents Label_Oktober As System.Windows.Forms.Label
    Friend WithEvents Text_Strom_P5_April As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Strom_P5_Oktober As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_April As System.Windows.Forms.Label
    Friend WithEvents Label_September As System.Windows.Forms.Label
    Friend WithEvents Text_Strom_P5_Mai As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Strom_P5_September As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Mai As System.Windows.Forms.Label
    Friend WithEvents Label_August As System.Windows.Forms.Label
    Friend WithEvents Text_Strom_P5_Juni As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Strom_P5_August As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Juni As System.Windows.Forms.Label
    Friend WithEvents Label_Juli As System.Windows.Forms.Label
    Friend WithEvents Text_Strom_P5_Juli As System.Windows.Forms.NumericUpDown
    Friend WithEvents Group_Strom As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Button_PV_Anlage As System.Windows.Forms.Button
    Friend WithEvents Label_Rechtsgrund As System.Windows.Forms.Label
    Friend WithEvents Combo_Rechtsgrund As System.Windows.Forms.ComboBox
    Friend WithEvents Check_EE_Klasse As System.Windows.Forms.CheckBox
    Friend WithEvents Check_NH_Klasse As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Combo_U_Durchschnitt_Betrachtung As System.Windows.Forms.ComboBox
    Friend WithEvents Check_WPB_Klasse As System.Windows.Forms.CheckBox
    Friend WithEvents Check_KNN_Klasse As System.Windows.Forms.CheckBox
    Friend WithEvents Check_KFN_Klasse As System.Windows.Forms.CheckBox

End Class
