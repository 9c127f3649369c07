Partial Class Form_Projekt_18599_NWB_Drucken_EPass_2020
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label15 As Label
    Friend WithEvents Text_Anforderung_nach_GEG_19_unterschritten As NumericUpDown
    Friend WithEvents Label7 As Label
    Friend WithEvents Check_verschaerft_nach_GEG_45_eingehalten As CheckBox
    Friend WithEvents Label_EEWaermeG_2 As Label
    Friend WithEvents Check_Anforderung_nach_GEG_52_Renovierung_eingehalten As CheckBox
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Energieausweis_erstellen As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_EEWaermeG_ab_2024_1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Button_EE_ab_2024_Erfuellung_Berechnung_Liste As Button
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Energieausweis_2025_erstellen As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Button_Registriernummer_2025 As Button
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents Button_Vorschau_Energieausweis_erzeugen_2025 As Button
    Friend WithEvents Button_Ausgabeordner_oeffnen_2025 As Button
    Friend WithEvents Button_Energieausweis_erzeugen_2025 As Button
    Friend WithEvents Check_Registriernummer_Laden As CheckBox
    Friend WithEvents Box_Ergebnisprotokoll As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Button_Box_Ergebnisprotokoll As Button
    Friend WithEvents Browser_Ergebnisprotokoll As WebBrowser
End Class
