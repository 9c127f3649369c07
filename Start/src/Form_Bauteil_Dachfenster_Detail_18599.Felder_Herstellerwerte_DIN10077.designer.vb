Partial Class Form_Bauteil_Dachfenster_Detail_18599
  Inherits System.Windows.Forms.Form

  Friend WithEvents Label20 As System.Windows.Forms.Label
  Friend WithEvents Label_Rahmen As System.Windows.Forms.Label
  Friend WithEvents Label18 As System.Windows.Forms.Label
  Friend WithEvents Auswahl_Rahmen As System.Windows.Forms.ComboBox
  Friend WithEvents Label_UWert_Abstandshalter As System.Windows.Forms.Label
  Friend WithEvents Label_Abstandshalter As System.Windows.Forms.Label
  Friend WithEvents Auswahl_Abstandshalter As System.Windows.Forms.ComboBox
  Friend WithEvents Frame_Herstellerwerte As Infragistics.Win.Misc.UltraGroupBox
  Friend WithEvents FormelControl_Flaeche As Steuerelement_Formelberechnung.FormelControl
  Friend WithEvents Label_D65 As System.Windows.Forms.Label
  Friend WithEvents Label_Teta As System.Windows.Forms.Label
  Friend WithEvents Einheit_Herstellerwerte_TD65 As System.Windows.Forms.Label
  Friend WithEvents Text_Herstellerwerte_TD65 As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label21 As System.Windows.Forms.Label
  Friend WithEvents Label24 As System.Windows.Forms.Label
  Friend WithEvents Label25 As System.Windows.Forms.Label
  Friend WithEvents Label_Herstellerwerte_Flaeche As System.Windows.Forms.Label
  Friend WithEvents Label_Herstellerwerte_GWert As System.Windows.Forms.Label
  Friend WithEvents Text_Bezeichnung As System.Windows.Forms.TextBox
  Friend WithEvents Check_Berechnung_Fensterflaechenanteil As System.Windows.Forms.CheckBox
  Friend WithEvents Text_Neigung As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label28 As System.Windows.Forms.Label
  Friend WithEvents Label_Neigung As System.Windows.Forms.Label
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents Text_gtot_14 As System.Windows.Forms.TextBox
  Friend WithEvents Label29 As System.Windows.Forms.Label
  Friend WithEvents Text_gtot_15 As System.Windows.Forms.TextBox
  Friend WithEvents Label30 As System.Windows.Forms.Label
  Friend WithEvents Text_gtot_16 As System.Windows.Forms.TextBox
  Friend WithEvents Label31 As System.Windows.Forms.Label
  Friend WithEvents Text_gtot_17 As System.Windows.Forms.TextBox
  Friend WithEvents Label32 As System.Windows.Forms.Label
  Friend WithEvents Auswahl_Glastyp As System.Windows.Forms.ComboBox
End Class
