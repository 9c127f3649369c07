Partial Class Form_Allgemeines_Nutzungsprofile_Detail
    Inherits System.Windows.Forms.Form

    Friend WithEvents Text_f_adapt_D As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_f_adapt As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Text_Summand_Automationsgrad_A As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Text_Nutzungsprofil_XML_2018 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Check_Uebergeordnete_Nutzung As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Anpassungsfaktor_vertikaler_Flaechen As System.Windows.Forms.NumericUpDown
    Friend WithEvents Einheit_Anpassungsfaktor_vertikaler_Flaechen As System.Windows.Forms.Label
    Friend WithEvents Label_Anpassungsfaktor_vertikaler_Flaechen As System.Windows.Forms.Label
    Friend WithEvents Text_Wartungswert_der_Beleuchtung_plus_2_Stufe As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Wartungswert_der_Beleuchtung_plus_1_Stufe As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Wartungswert_der_Beleuchtung_minus_1_Stufe As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_plus_2_Stufe As System.Windows.Forms.Label
    Friend WithEvents Label_plus_1_Stufe As System.Windows.Forms.Label
    Friend WithEvents Label_minus_1_Stufe As System.Windows.Forms.Label
    Friend WithEvents Label_Erforderlich As System.Windows.Forms.Label
    Friend WithEvents Combo_Klimakennwerttabelle_2_2023 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo_Klimakennwerttabelle_1_2023 As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Klima_Kennwerttabelle_2023 As System.Windows.Forms.Label
    Friend WithEvents Text_Luftvolumenstrom_Luftwechsel_Luft_bis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Luftvolumenstrom_Luftwechsel_Luft_von As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Luftvolumenstrom_Luftwechsel_bis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Luftvolumenstrom_Luftwechsel_von As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Luftwechsel As System.Windows.Forms.Label
    Friend WithEvents Label_von_2 As System.Windows.Forms.Label
    Friend WithEvents Label_Luftwechsel_nur_Luft As System.Windows.Forms.Label
    Friend WithEvents Label_bis_2 As System.Windows.Forms.Label
    Friend WithEvents Label_mechanischer_Aussenluftvolumenstrom As System.Windows.Forms.Label
    Friend WithEvents Text_Intern_Waermezufuhr_hoch As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Intern_Waermezufuhr_mittel As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Intern_Waermezufuhr_tief As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Waermezufuhr_je_Tag As System.Windows.Forms.Label
    Friend WithEvents Einheit_Waermezufuhr_je_Tag As System.Windows.Forms.Label
    Friend WithEvents Label_Waermezufuhr As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Check_Nutzung_niedrige_Innentemperatur As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Nutzungsprofil_XML_2023 As System.Windows.Forms.TextBox
    Friend WithEvents Text_Nummer_2023 As System.Windows.Forms.TextBox
End Class
