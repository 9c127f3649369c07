Partial Class Form_Projekt_4108_18599_WB_Drucken_EPass_2020
#Region "Steuerelemente deklarieren"
    Inherits System.Windows.Forms.Form

    Friend WithEvents Auswahl_Modernisierung_Massnahme_10 As System.Windows.Forms.ComboBox
    Friend WithEvents Text_Modernisierung_Kosten_10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Modernisierung_Bauteil_10 As System.Windows.Forms.ComboBox
    Friend WithEvents Text_Modernisierung_Amortisation_10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Modernisierung_Massnahmenbeschreibung_10 As System.Windows.Forms.TextBox
    Friend WithEvents Auswahl_Modernisierung_Massnahme_9 As System.Windows.Forms.ComboBox
    Friend WithEvents Text_Modernisierung_Kosten_9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Modernisierung_Bauteil_9 As System.Windows.Forms.ComboBox
    Friend WithEvents Text_Modernisierung_Amortisation_9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Modernisierung_Massnahmenbeschreibung_9 As System.Windows.Forms.TextBox
    Friend WithEvents Auswahl_Modernisierung_Massnahme_8 As System.Windows.Forms.ComboBox
    Friend WithEvents Text_Modernisierung_Kosten_8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Modernisierung_Bauteil_8 As System.Windows.Forms.ComboBox
    Friend WithEvents Text_Modernisierung_Amortisation_8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Group_EEWaermeG_bis_2023_1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label_EEWaermeG_1 As System.Windows.Forms.Label
    Friend WithEvents Text_Modernisierung_Massnahmenbeschreibung_8 As System.Windows.Forms.TextBox
    Friend WithEvents Group_Modernisierungsempfehlungen As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Modernisierung_Massnahme_7 As System.Windows.Forms.ComboBox
    Friend WithEvents Text_Modernisierung_Kosten_7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Modernisierung_Bauteil_7 As System.Windows.Forms.ComboBox
    Friend WithEvents Text_Modernisierung_Amortisation_7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Modernisierung_Massnahmenbeschreibung_7 As System.Windows.Forms.TextBox
    Friend WithEvents Auswahl_Modernisierung_Massnahme_6 As System.Windows.Forms.ComboBox
    Friend WithEvents Text_Modernisierung_Kosten_6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Modernisierung_Bauteil_6 As System.Windows.Forms.ComboBox
    Friend WithEvents Text_Modernisierung_Amortisation_6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Modernisierung_Massnahmenbeschreibung_6 As System.Windows.Forms.TextBox
    Friend WithEvents Auswahl_Modernisierung_Massnahme_5 As System.Windows.Forms.ComboBox
    Friend WithEvents Text_Modernisierung_Kosten_5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Modernisierung_Bauteil_5 As System.Windows.Forms.ComboBox
    Friend WithEvents Text_Modernisierung_Amortisation_5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Modernisierung_Massnahmenbeschreibung_5 As System.Windows.Forms.TextBox
    Friend WithEvents Auswahl_Modernisierung_Massnahme_4 As System.Windows.Forms.ComboBox
    Friend WithEvents Text_Modernisierung_Kosten_4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Modernisierung_Bauteil_4 As System.Windows.Forms.ComboBox
    Friend WithEvents Text_Modernisierung_Amortisation_4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Modernisierung_Massnahmenbeschreibung_4 As System.Windows.Forms.TextBox
    Friend WithEvents Auswahl_Modernisierung_Massnahme_3 As System.Windows.Forms.ComboBox
    Friend WithEvents Text_Modernisierung_Kosten_3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Modernisierung_Bauteil_3 As System.Windows.Forms.ComboBox
    Friend WithEvents Text_Modernisierung_Amortisation_3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Modernisierung_Massnahmenbeschreibung_3 As System.Windows.Forms.TextBox
    Friend WithEvents Auswahl_Modernisierung_Massnahme_2 As System.Windows.Forms.ComboBox
    Friend WithEvents Text_Modernisierung_Kosten_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Modernisierung_Bauteil_2 As System.Windows.Forms.ComboBox
    Friend WithEvents Text_Modernisierung_Amortisation_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Modernisierung_Massnahmenbeschreibung_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label_Modernisierung_Durchfuehrung As System.Windows.Forms.Label
    Friend WithEvents Label_Modernisierung_Kosten As System.Windows.Forms.Label
    Friend WithEvents Label_Modernisierung_Amortisationszeit As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Modernisierung_Massnahme_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Modernisierung_Massnahmebeschreibung As System.Windows.Forms.Label
    Friend WithEvents Text_Modernisierung_Kosten_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Modernisierung_Nr_1 As System.Windows.Forms.Label
    Friend WithEvents Label_Modernisierung_Bauteile As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Modernisierung_Bauteil_1 As System.Windows.Forms.ComboBox

#End Region

End Class
