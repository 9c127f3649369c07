Partial Class Form_Allgemeines_WB_18599
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label_Juli As System.Windows.Forms.Label
    Friend WithEvents Text_Strom_P5_Juli As System.Windows.Forms.NumericUpDown
    Friend WithEvents Group_Strom As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Button_PV_Anlage As System.Windows.Forms.Button
    Friend WithEvents Label_Rechtsgrund As System.Windows.Forms.Label
    Friend WithEvents Combo_Rechtsgrund As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Teil7 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Teil7 As System.Windows.Forms.ComboBox
    Friend WithEvents Check_EE_Klasse As System.Windows.Forms.CheckBox
    Friend WithEvents Check_NH_Klasse As System.Windows.Forms.CheckBox
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Unterer_Gebaeudeabschluss As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Check_DIN13370 As System.Windows.Forms.CheckBox
    Friend WithEvents Button_Test_DIN13370 As System.Windows.Forms.Button
    Friend WithEvents Check_WPB_Klasse As System.Windows.Forms.CheckBox
    Friend WithEvents Check_KNN_Klasse As System.Windows.Forms.CheckBox
    Friend WithEvents Check_KFN_Klasse As System.Windows.Forms.CheckBox
End Class
