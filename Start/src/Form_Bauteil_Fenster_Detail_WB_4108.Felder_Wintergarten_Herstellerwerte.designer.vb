Partial Class Form_Bauteil_Fenster_Detail_WB_4108
    Inherits System.Windows.Forms.Form

    Friend WithEvents Auswahl_Seitenwinkel As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Auswahl_Horizontwinkel As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Ueberhangwinkel_2 As System.Windows.Forms.Label
    Friend WithEvents Label_Horizontwinkel_2 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Ueberhangwinkel As System.Windows.Forms.ComboBox
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents CheckAktiv As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents Label_Flaeche As System.Windows.Forms.Label
    Friend WithEvents Text_Neigung As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label_Neigung As System.Windows.Forms.Label

    Friend WithEvents Frame_DIN10077 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Berechnungsart As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Berechnungsart As System.Windows.Forms.Label
    Friend WithEvents Frame_Herstellerwerte As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label_Herstellerwerte_Flaeche As System.Windows.Forms.Label
    Friend WithEvents Label_Herstellerwerte_GWert As System.Windows.Forms.Label
    Friend WithEvents Label_Herstellerwerte_UWert As System.Windows.Forms.Label

    Friend WithEvents Text_Herstellerwerte_GWert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Herstellerwerte_UWert As System.Windows.Forms.NumericUpDown

    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Wintergarten_1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label_Wintergarten_Hinweis_1 As System.Windows.Forms.Label
    Friend WithEvents Label_Wintergarten_Verschattung_1 As System.Windows.Forms.Label
    Friend WithEvents Label_Wintergarten_Abminderungsfaktor_1 As System.Windows.Forms.Label

    Friend WithEvents Text_Wintergarten_Strahlungseinfall_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Wintergarten_Strahlungseinfall_1 As System.Windows.Forms.Label
    Friend WithEvents Text_Wintergarten_Rahmenanteil_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Wintergarten_Rahmenanteil_1 As System.Windows.Forms.Label
    Friend WithEvents Text_Wintergarten_Sonnenschutz_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Wintergarten_Sonnenschutz_1 As System.Windows.Forms.Label
    Friend WithEvents Text_Wintergarten_Verschattung_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Frame_Wintergarten_Allgemeines As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Wintergarten As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Wintergarten As System.Windows.Forms.Label

    Friend WithEvents Frame_Wintergarten_2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Text_Wintergarten_Strahlungseinfall_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Wintergarten_Strahlungseinfall_2 As System.Windows.Forms.Label
    Friend WithEvents Text_Wintergarten_Rahmenanteil_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Wintergarten_Rahmenanteil_2 As System.Windows.Forms.Label
    Friend WithEvents Text_Wintergarten_Sonnenschutz_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Wintergarten_Sonnenschutz_2 As System.Windows.Forms.Label
    Friend WithEvents Text_Wintergarten_Verschattung_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Wintergarten_Hinweis_2 As System.Windows.Forms.Label
    Friend WithEvents Label_Wintergarten_Verschattung_2 As System.Windows.Forms.Label
    Friend WithEvents Label_Wintergarten_Abminderungsfaktor_2 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
End Class
