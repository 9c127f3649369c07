Partial Class Form_Bauteil_Bauteilaufbauten_Detail
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button_Klima_Abbrechen As Button
    Friend WithEvents Button_Klima_OK As Button
    Friend WithEvents Text_Dunst_Wasserdampfteildruck_Innen As NumericUpDown
    Friend WithEvents Text_Dunst_Wasserdampfteildruck_Aussen As NumericUpDown
    Friend WithEvents Text_Tau_Feucht_Aussen As NumericUpDown
    Friend WithEvents Text_Tau_Feucht_Innen As NumericUpDown
    Friend WithEvents Text_Dunst_Feucht_Innen As NumericUpDown
    Friend WithEvents Text_Dunst_Feucht_Aussen As NumericUpDown
    Friend WithEvents Label_Klima_Saettigungsdampfdruck_Dach As Label
    Friend WithEvents Label_Klima_Saettigungsdampfdruck_Wand As Label
    Friend WithEvents Label_Klima_Wasserdampfteildruck As Label
    Friend WithEvents Label_Klima_Feucht As Label
    Friend WithEvents Label_Klima_Stunden As Label
    Friend WithEvents Text_Tau_Stunden As NumericUpDown
    Friend WithEvents Text_Dunst_Stunden As NumericUpDown
    Friend WithEvents Text_Dunst_Saettigungsdampfdruck_Taubereich_Dach As NumericUpDown
    Friend WithEvents Text_Dunst_Saettigungsdampfdruck_Taubereich_Wand As NumericUpDown
    Friend WithEvents Button_Klimadaten_bearbeiten As Button
    Friend WithEvents Button_Klima_DIN As Button
End Class
