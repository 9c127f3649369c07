Partial Class Form_Allgemeines_Nutzungsprofile_Detail
    Inherits System.Windows.Forms.Form

    Friend WithEvents Text_Belegungsdichte_mittel As NumericUpDown
    Friend WithEvents Text_Belegungsdichte_gering As NumericUpDown
    Friend WithEvents Text_Intern_Waermezufuhr_Arbeitshilfen_hoch As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Intern_Waermezufuhr_Arbeitshilfen_mittel As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Intern_Waermezufuhr_Arbeitshilfen_tief As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Intern_Waermezufuhr_Personen_hoch As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Intern_Waermezufuhr_Personen_mittel As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Intern_Waermezufuhr_Personen_tief As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Intern_Arbeitshilfen_Vollnutzung As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Intern_Personen_Vollnutzung As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Intern_Arbeitshilfen_hoch As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Intern_Arbeitshilfen_mittel As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Intern_Arbeitshilfen_tief As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Intern_Personen_hoch As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Intern_Personen_mittel As System.Windows.Forms.NumericUpDown
    Friend WithEvents Text_Intern_Personen_tief As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_DIN_Hinweis As System.Windows.Forms.Label
    Friend WithEvents Combo_Klimakennwerttabelle_2018 As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Klimakennwerttabelle As System.Windows.Forms.Label
    Friend WithEvents Label_keine_Kuehlfunktion_Referenzgebaeude As System.Windows.Forms.Label
    Friend WithEvents Check_keine_Kuehlfunktion_Referenzgebaeude As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Nummer_2018 As System.Windows.Forms.TextBox
    Friend WithEvents Text_Teilbetriebsfaktor_Gebaeudebetriebszeit As NumericUpDown
    Friend WithEvents Label_Teilbetriebsfaktor_Gebaeudebetriebszeit As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Text_Relative_Abwesenheit_RLT As NumericUpDown
    Friend WithEvents Label_Relative_Abwesenheit_RLT As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Text_Mindestaußenluftvolumenstrom_Gebaeude As NumericUpDown
    Friend WithEvents Label_Mindestaußenluftvolumenstrom_Gebaeude As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Group_Automationsgrad As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Text_Summand_Automationsgrad_B As NumericUpDown
    Friend WithEvents Text_Summand_Automationsgrad_C As NumericUpDown
    Friend WithEvents Text_Summand_Automationsgrad_D As NumericUpDown
    Friend WithEvents Label_Summand_Automation As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Text_f_adapt_A As NumericUpDown
    Friend WithEvents Text_f_adapt_B As NumericUpDown
    Friend WithEvents Text_f_adapt_C As NumericUpDown
End Class
