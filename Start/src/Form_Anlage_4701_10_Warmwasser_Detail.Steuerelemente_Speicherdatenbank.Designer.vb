Partial Class Form_Anlage_4701_10_Warmwasser_Detail
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label_Detailwert_Erzeuger_Bezeichnung_1 As System.Windows.Forms.Label
    Friend WithEvents Text_Erzeugung_Detail_2_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label_Erzeugung_Detail_2_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents Hersteller_Anzahl_Kollektoren As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1_Hersteller_Anzahl_Kollektoren As System.Windows.Forms.Label
    Friend WithEvents Frame_Speicherdatenbank As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel2 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents Button_Speicher_Herstellerdaten_Internet As System.Windows.Forms.Button
    Friend WithEvents TreeView_Speicher_Herstellerdatenbank_Detail As System.Windows.Forms.TreeView
    Friend WithEvents Button_Speicher_Herstellerdaten_Uebernehmen As System.Windows.Forms.Button
    Friend WithEvents TreeView_Speicher_Herstellerdatenbank As System.Windows.Forms.TreeView
    Friend WithEvents Text_Detailwert_Speicher_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label_Detailwert_Speicher_Bezeichnung As System.Windows.Forms.Label
    Friend WithEvents Button_VDI As System.Windows.Forms.Button
    Friend WithEvents UltraExpandableGroupBoxPanel3 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents UltraExpandableGroupBoxPanel4 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
End Class
