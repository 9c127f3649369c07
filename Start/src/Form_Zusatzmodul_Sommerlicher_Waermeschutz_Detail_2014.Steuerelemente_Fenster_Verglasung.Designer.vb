Partial Class Form_Zusatzmodul_Sommerlicher_Waermeschutz_Detail_2014
    Inherits System.Windows.Forms.Form

#Region "Automatisch generierter Code"

    Friend WithEvents Check_Fenster_1_Aktiv As System.Windows.Forms.CheckBox
    Friend WithEvents FormelControl_Flaeche_1 As Steuerelement_Formelberechnung.FormelControl
    Friend WithEvents Label_Fenster_1_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents Text_Fenster_1_g_Wert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Fenster_1_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Text_Fenster_1_Neigung As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Fenster_1_Himmelsrichtung As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Fenster_1_Himmelsrichtung As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label_Fenster_1_Flaeche As System.Windows.Forms.Label
    Friend WithEvents Label_Fenster_1_g_Wert As System.Windows.Forms.Label
    Friend WithEvents Label_Fenster_1_Neigung As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Fenster_3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Fenster_2_Sonnenschutz As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Fenster_2_Sonnenschutz As System.Windows.Forms.Label
    Friend WithEvents Check_Fenster_2_Aktiv As System.Windows.Forms.CheckBox
    Friend WithEvents FormelControl_Flaeche_2 As Steuerelement_Formelberechnung.FormelControl
    Friend WithEvents Label_Fenster_2_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents Text_Fenster_2_g_Wert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Fenster_2_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Text_Fenster_2_Neigung As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Fenster_2_Himmelsrichtung As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Fenster_2_Himmelsrichtung As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label_Fenster_2_Flaeche As System.Windows.Forms.Label
    Friend WithEvents Label_Fenster_2_g_Wert As System.Windows.Forms.Label
    Friend WithEvents Label_Fenster_2_Neigung As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Fenster_4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label_Fenster_3_Himmelsrichtung As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Fenster_3_Himmelsrichtung As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label_Fenster_3_Flaeche As System.Windows.Forms.Label
    Friend WithEvents Label_Fenster_3_g_Wert As System.Windows.Forms.Label
    Friend WithEvents Label_Fenster_3_Neigung As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Fenster_Allgemeines As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Check_Sonnenschutzverglasung As System.Windows.Forms.CheckBox
    Friend WithEvents Check_passive_Kuehlung As System.Windows.Forms.CheckBox
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents Button_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Frame_Bauteile As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CheckAktiv As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Nachtlueftung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Fenster_0_Verglasung As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Fenster_0_Verglasung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Fenster_1_Verglasung As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Fenster_1_Verglasung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Fenster_2_Verglasung As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Fenster_2_Verglasung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Fenster_3_Verglasung As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Fenster_3_Verglasung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Fenster_4_Verglasung As System.Windows.Forms.Label
#End Region

End Class
