Partial Class Form_Bauteil_Bauteilaufbauten_Detail
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button_4_8 As System.Windows.Forms.Button
    Friend WithEvents Button_4_3 As System.Windows.Forms.Button
    Friend WithEvents Button_4_7 As System.Windows.Forms.Button

    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Typ As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label_UWert As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label_Typ As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GridZuweisung As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents Box_Schicht_editieren As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Button_Schicht_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents TextBox_Schicht_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label_Schicht_Dicke As System.Windows.Forms.Label
    Friend WithEvents Label_Schicht_Schraffur As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label_Schicht_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents Combo_Schicht_Schraffur As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label_Schicht_Dichte As System.Windows.Forms.Label
    Friend WithEvents Label_Schicht_C As System.Windows.Forms.Label
    Friend WithEvents Button_Schicht_OK As System.Windows.Forms.Button
    Friend WithEvents Label_Schicht_Diffussionswiderstand As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label_Schicht_Lambda As System.Windows.Forms.Label
    Friend WithEvents TextBox_Prozent_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox_Prozent_3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox_Prozent_4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox_Schicht_MueMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox_Schicht_MueMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox_Schicht_Dicke As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox_Schicht_C As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox_Schicht_Lambda As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox_Schicht_Dichte As System.Windows.Forms.NumericUpDown
    Friend WithEvents TreeView_DIN As System.Windows.Forms.TreeView
    Friend WithEvents TreeView_Hersteller As System.Windows.Forms.TreeView
    Friend WithEvents Kopie_Schicht_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Kopie_Schicht_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Kopie_Schicht_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button_Schichtbereich_1 As System.Windows.Forms.Button
    Friend WithEvents Button_Schichtbereich_2 As System.Windows.Forms.Button
End Class
