Partial Class Form_Bauteil_Fenster_Detail_NWB_WB_18599
    Inherits System.Windows.Forms.Form

    Friend WithEvents Text_UWert_Rahmen As System.Windows.Forms.NumericUpDown
    Friend WithEvents Auswahl_Sonnenschutz_Typ As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Sonnenschutz_Typ As System.Windows.Forms.Label
    Friend WithEvents Check_Berechnung_Fensterflaechenanteil As System.Windows.Forms.CheckBox
    Friend WithEvents Frame_DIN10077 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Berechnungsart As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Berechnungsart As System.Windows.Forms.Label
    Friend WithEvents Frame_Herstellerwerte As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Einheit_Herstellerwerte_TD65 As System.Windows.Forms.Label
    Friend WithEvents Text_Herstellerwerte_TD65 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label_Herstellerwerte_Flaeche As System.Windows.Forms.Label
    Friend WithEvents Label_Herstellerwerte_GWert As System.Windows.Forms.Label
    Friend WithEvents Label_Herstellerwerte_UWert As System.Windows.Forms.Label
    Friend WithEvents Text_Herstellerwerte_GWert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Herstellerwerte_UWert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_D65 As System.Windows.Forms.Label
    Friend WithEvents Label_Teta As System.Windows.Forms.Label
    Friend WithEvents FormelControl_Flaeche As Steuerelement_Formelberechnung.FormelControl
    Friend WithEvents Check_Sonnenschutzverglasung As System.Windows.Forms.CheckBox
    Friend WithEvents UltraPanel1 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Text_gtot_14 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Text_gtot_15 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Text_gtot_16 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Text_gtot_17 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Glastyp As System.Windows.Forms.ComboBox
    Friend WithEvents Auswahl_Referenzbauteil As System.Windows.Forms.ComboBox

End Class
