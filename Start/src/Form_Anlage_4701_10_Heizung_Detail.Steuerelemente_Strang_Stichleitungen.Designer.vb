Partial Public Class Form_Anlage_4701_10_Heizung_Detail
    Inherits System.Windows.Forms.Form

    Friend WithEvents Vorgabe_Detailwert_Verteilung_Laufzeit As Label
    Friend WithEvents Vorgabe_Detailwert_Verteilung_Horizontal_Laenge As Label
    Friend WithEvents Vorgabe_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor As Label
    Friend WithEvents Vorgabe_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient As Label
    Friend WithEvents Vorgabe_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur As Label
    Friend WithEvents Vorgabe_Detailwert_Verteilung_Strangleitung_Laenge As Label
    Friend WithEvents Vorgabe_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor As Label
    Friend WithEvents Vorgabe_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient As Label
    Friend WithEvents Vorgabe_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur As Label
    Friend WithEvents Check_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor As CheckBox
    Friend WithEvents Check_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur As CheckBox
    Friend WithEvents Check_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient As CheckBox
    Friend WithEvents Check_Detailwert_Verteilung_Strangleitung_Laenge As CheckBox
    Friend WithEvents Label_Detailwert_Verteilung_Strangleitung_Laenge As Label
    Friend WithEvents Text_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor As NumericUpDown
    Friend WithEvents Label39 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Text_Detailwert_Verteilung_Strangleitung_Laenge As NumericUpDown
    Friend WithEvents Label_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor As Label
    Friend WithEvents Label_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient As Label
    Friend WithEvents Text_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur As NumericUpDown
    Friend WithEvents Label45 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Text_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient As NumericUpDown
    Friend WithEvents Label_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur As Label
    Friend WithEvents Vorgabe_Detailwert_Verteilung_Stichleitung_Laenge As Label
    Friend WithEvents Vorgabe_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor As Label
    Friend WithEvents Vorgabe_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient As Label
    Friend WithEvents Vorgabe_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur As Label
    Friend WithEvents Check_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor As CheckBox
    Friend WithEvents Check_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur As CheckBox
    Friend WithEvents Check_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient As CheckBox
    Friend WithEvents Check_Detailwert_Verteilung_Stichleitung_Laenge As CheckBox
    Friend WithEvents Label_Detailwert_Verteilung_Stichleitung_Laenge As Label
    Friend WithEvents Text_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor As NumericUpDown
    Friend WithEvents Label53 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents Text_Detailwert_Verteilung_Stichleitung_Laenge As NumericUpDown
    Friend WithEvents Label_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor As Label
    Friend WithEvents Label_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient As Label
    Friend WithEvents Text_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur As NumericUpDown
    Friend WithEvents Label57 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents Text_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient As NumericUpDown
End Class
