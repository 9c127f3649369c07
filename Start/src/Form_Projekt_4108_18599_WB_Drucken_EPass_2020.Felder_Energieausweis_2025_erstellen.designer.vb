Partial Class Form_Projekt_4108_18599_WB_Drucken_EPass_2020
    Inherits System.Windows.Forms.Form

    Friend WithEvents Combo_EE_Art_2 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo_EE_Art_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Check_verschaerft_nach_GEG_34_nicht_eingehalten As System.Windows.Forms.CheckBox
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Energieausweis_erstellen As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_EEWaermeG_ab_2024_1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Button_EE_ab_2024_Erfuellung_Berechnung_Liste As System.Windows.Forms.Button
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Energieausweis_2025_erstellen As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Button_Registriernummer_2025 As System.Windows.Forms.Button
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Button_Vorschau_Energieausweis_erzeugen_2025 As System.Windows.Forms.Button
    Friend WithEvents Button_Ausgabeordner_oeffnen_2025 As System.Windows.Forms.Button
    Friend WithEvents Button_Energieausweis_erzeugen_2025 As System.Windows.Forms.Button
    Friend WithEvents Check_Registriernummer_Laden As System.Windows.Forms.CheckBox
    Friend WithEvents Box_Ergebnisprotokoll As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Browser_Ergebnisprotokoll As System.Windows.Forms.WebBrowser

    Friend WithEvents Button_Box_Ergebnisprotokoll As Button
End Class
