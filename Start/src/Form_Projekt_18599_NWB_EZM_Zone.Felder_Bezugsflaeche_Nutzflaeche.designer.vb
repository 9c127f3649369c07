Partial Class Form_Projekt_18599_NWB_EZM_Zone
    Inherits System.Windows.Forms.Form

    Friend WithEvents Check_Bezugsflaeche_Aktiv As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Bezugsflaeche_Wert As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label_Bezugsflaeche_Wert As System.Windows.Forms.Label
    Friend WithEvents Text_Nutzflaeche As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label_Nutzflaeche As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
