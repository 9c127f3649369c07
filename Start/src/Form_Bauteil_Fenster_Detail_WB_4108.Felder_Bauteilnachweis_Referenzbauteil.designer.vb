Partial Class Form_Bauteil_Fenster_Detail_WB_4108
    Inherits System.Windows.Forms.Form

    Friend WithEvents Text_Wintergarten_Energiedurchlassgrad_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Wintergarten_Energiedurchlassgrad_2 As System.Windows.Forms.Label
    Friend WithEvents Text_Rahmenanteil As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label_Rahmenanteil As System.Windows.Forms.Label
    Friend WithEvents FormelControl_Flaeche As Steuerelement_Formelberechnung.FormelControl
    Friend WithEvents UltraPanel1 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents Auswahl_Referenzbauteil As System.Windows.Forms.ComboBox
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Bauteilnachweis As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Bauteilnachweis As System.Windows.Forms.ListBox
    Friend WithEvents Label_Bauteilnachweis As System.Windows.Forms.Label

End Class
