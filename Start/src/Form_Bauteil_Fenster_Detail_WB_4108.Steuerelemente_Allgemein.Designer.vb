Partial Class Form_Bauteil_Fenster_Detail_WB_4108
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button_Berechnen As System.Windows.Forms.Button
    Friend WithEvents Check_Berechnung_Fensterflaechenanteil As System.Windows.Forms.CheckBox
    Friend WithEvents Label_UWert As System.Windows.Forms.Label
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Allgemeines As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Text_UWert_Abstandshalter As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_UWert_Rahmen As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_GWert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_UWert_Verglasung As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Rahmendicke As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Anzahl As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Hoehe As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Breite As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Anzahl As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label_Rahmenbreite As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label_UWert_Abstandshalter As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Abstandshalter As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Abstandshalter As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Rahmen As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Rahmen As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Verglasung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Verglasung As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label_UWert_Rahmen As System.Windows.Forms.Label
    Friend WithEvents Label_Hoehe As System.Windows.Forms.Label
    Friend WithEvents Label_Breite As System.Windows.Forms.Label
    Friend WithEvents Label_Zuordnung As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label_UWert_Verglasung As System.Windows.Forms.Label
    Friend WithEvents Label_GWert As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Himmelsrichtung As System.Windows.Forms.ComboBox
    Friend WithEvents Auswahl_Nutzungsart As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Nutzungsart As System.Windows.Forms.Label
    Friend WithEvents Label_Geometrie As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Abminderungsfaktor As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label_Verschattung_Standard As System.Windows.Forms.Label
    Friend WithEvents Check_Verschattung_Standard As System.Windows.Forms.CheckBox
    Friend WithEvents Auswahl_Sonnenschutz_Art As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Seitenwinkel As System.Windows.Forms.Label
    Friend WithEvents Label_Horizontwinkel As System.Windows.Forms.Label
    Friend WithEvents Label_Seitenwinkel_2 As System.Windows.Forms.Label
    Friend WithEvents Label_Ueberhangwinkel As System.Windows.Forms.Label
    Friend WithEvents Label_Sonnenschutz_Art As System.Windows.Forms.Label

End Class
