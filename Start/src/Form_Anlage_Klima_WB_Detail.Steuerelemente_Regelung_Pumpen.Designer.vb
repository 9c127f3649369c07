Partial Class Form_Anlage_Klima_WB_Detail
    Inherits System.Windows.Forms.Form

    Friend WithEvents Einheit_Erzeugung_Aktiv_Regelung_Leistung_Standby As Label
    Friend WithEvents Check_Erzeugung_Aktiv_Regelung_vorhanden As CheckBox
    Friend WithEvents Label_Erzeugung_Aktiv_Regelung_vorhanden As Label
    Friend WithEvents Text_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit As NumericUpDown
    Friend WithEvents Label_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit As Label
    Friend WithEvents Einheit_Erzeugung_Aktiv_Regelung_Leistung_Betriebszeit As Label
    Friend WithEvents Check_Erzeuger_Aktiv_Pumpe_vorhanden As CheckBox
    Friend WithEvents Label_Erzeuger_Aktiv_Pumpe_vorhanden As Label
    Friend WithEvents Text_Erzeuger_Aktiv_Pumpenleistung As NumericUpDown
    Friend WithEvents Label_Erzeuger_Aktiv_Pumpenleistung As Label
    Friend WithEvents Einheit_Erzeuger_Aktiv_Pumpenleistung As Label
    Friend WithEvents Check_Erzeuger_Passiv_Ventilator_vorhanden As CheckBox
    Friend WithEvents Label_Erzeuger_Passiv_Ventilator_vorhanden As Label
    Friend WithEvents Text_Erzeuger_Passiv_Ventilatorleistung As NumericUpDown
    Friend WithEvents Label_Erzeuger_Passiv_Ventilatorleistung As Label
    Friend WithEvents Einheit_Erzeuger_Passiv_Ventilatorleistung As Label
    Friend WithEvents Check_Erzeuger_Passiv_Pumpe_vorhanden As CheckBox
    Friend WithEvents Label_Erzeuger_Passiv_Pumpe_vorhanden As Label
    Friend WithEvents Text_Erzeuger_Passiv_Pumpenleistung As NumericUpDown
    Friend WithEvents Label_Erzeuger_Passiv_Pumpenleistung As Label
    Friend WithEvents Einheit_Erzeuger_Passiv_Pumpenleistung As Label
    Friend WithEvents Text_Erzeugung_Passiv_Regelung_Leistung_Standby As NumericUpDown
    Friend WithEvents Label_Erzeugung_Passiv_Regelung_Leistung_Standby As Label
    Friend WithEvents Einheit_Erzeugung_Passiv_Regelung_Leistung_Standby As Label
    Friend WithEvents Check_Erzeugung_Passiv_Regelung_vorhanden As CheckBox
    Friend WithEvents Label_Erzeugung_Passiv_Regelung_vorhanden As Label
    Friend WithEvents Text_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit As NumericUpDown
    Friend WithEvents Label_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit As Label
    Friend WithEvents Einheit_Erzeugung_Passiv_Regelung_Leistung_Betriebszeit As Label
End Class
