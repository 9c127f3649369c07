Imports Microsoft.VisualBasic.Compatibility.VB6.Support

Partial Class Form_Projekt_18599_NWB_EZM_Zone
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        Try
            Label_Charakteristische_Angaben.Enabled = True
            Label_Charakteristische_Angaben_Laenge.Enabled = True
            Label_Charakteristische_Angaben_Breite.Enabled = True
            Label_Charakteristische_Angaben_Hoehe.Enabled = True
            Label_Charakteristische_Angaben_Geschosse.Enabled = True
            Text_Laenge.Enabled = True
            Text_Breite.Enabled = True
            Text_Hoehe.Enabled = True
            Text_Geschosse.Enabled = True


            FormHintergrundFarbe(VB_Version.Optik, Me)
            TabStyle(VB_Version.Optik, UltraTabControl1)
            GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
            GroupBoxStyle(VB_Version.Optik, Frame_Anlagentechnik)
            GroupBoxStyle(VB_Version.Optik, Frame_Nachtabschaltung)
            GroupBoxStyle(VB_Version.Optik, Frame_Fensterlueftung)
            GroupBoxStyle(VB_Version.Optik, Frame_Warmwasser)

            Select Case VB_Version.Typ
                Case 6
                    Auswahl_Nutzungsprofil_Normal.Items.Add(MySprache(My.Settings.Beschriftung_Ein_Zonen_Modell_Zonentyp_1))
                    SetItemData(Auswahl_Nutzungsprofil_Normal, 0, 0)
                    Auswahl_Nutzungsprofil_Normal.Items.Add(MySprache(My.Settings.Beschriftung_Ein_Zonen_Modell_Zonentyp_2))
                    SetItemData(Auswahl_Nutzungsprofil_Normal, 1, 1)
                    Auswahl_Nutzungsprofil_Normal.Items.Add(MySprache(My.Settings.Beschriftung_Ein_Zonen_Modell_Zonentyp_3))
                    SetItemData(Auswahl_Nutzungsprofil_Normal, 2, 2)
                    Auswahl_Nutzungsprofil_Normal.Items.Add(MySprache(My.Settings.Beschriftung_Ein_Zonen_Modell_Zonentyp_4))
                    SetItemData(Auswahl_Nutzungsprofil_Normal, 3, 3)
                    Auswahl_Nutzungsprofil_Normal.Items.Add(MySprache(My.Settings.Beschriftung_Ein_Zonen_Modell_Zonentyp_6))
                    SetItemData(Auswahl_Nutzungsprofil_Normal, 4, 5)
                    Auswahl_Nutzungsprofil_Normal.Items.Add(MySprache(My.Settings.Beschriftung_Ein_Zonen_Modell_Zonentyp_7))
                    SetItemData(Auswahl_Nutzungsprofil_Normal, 5, 6)
                    Auswahl_Nutzungsprofil_Normal.Items.Add(MySprache(My.Settings.Beschriftung_Ein_Zonen_Modell_Zonentyp_8))
                    SetItemData(Auswahl_Nutzungsprofil_Normal, 6, 7)
                    Auswahl_Nutzungsprofil_Normal.Items.Add(MySprache(My.Settings.Beschriftung_Ein_Zonen_Modell_Zonentyp_9))
                    SetItemData(Auswahl_Nutzungsprofil_Normal, 7, 8)
                    Auswahl_Nutzungsprofil_Normal.Items.Add(MySprache(My.Settings.Beschriftung_Ein_Zonen_Modell_Zonentyp_10))
                    SetItemData(Auswahl_Nutzungsprofil_Normal, 8, 9)
            End Select

            Auswahl_Raum_Solltemperatur.Items.Add(MySprache(My.Settings.Beschriftung_Raum_Solltemperatur_1))
            SetItemData(Auswahl_Raum_Solltemperatur, 0, 0)
            Auswahl_Raum_Solltemperatur.Items.Add(MySprache(My.Settings.Beschriftung_Raum_Solltemperatur_2))
            SetItemData(Auswahl_Raum_Solltemperatur, 1, 1)

            Auswahl_Mindestaussenluftvolumenstrom.Items.Add(MySprache(My.Settings.Beschriftung_Flaechenbezogen))
            SetItemData(Auswahl_Mindestaussenluftvolumenstrom, 0, 0)
            Auswahl_Mindestaussenluftvolumenstrom.Items.Add(MySprache(My.Settings.Beschriftung_personenbezogen))
            SetItemData(Auswahl_Mindestaussenluftvolumenstrom, 1, 1)

            Auswahl_Personenbelegung.Items.Add(MySprache(My.Settings.Beschriftung_Personenbelegung_1))
            SetItemData(Auswahl_Personenbelegung, 0, 0)
            Auswahl_Personenbelegung.Items.Add(MySprache(My.Settings.Beschriftung_Personenbelegung_2))
            SetItemData(Auswahl_Personenbelegung, 1, 1)
            Auswahl_Personenbelegung.Items.Add(MySprache(My.Settings.Beschriftung_Personenbelegung_3))
            SetItemData(Auswahl_Personenbelegung, 2, 2)

            Auswahl_Waermezufuhr.Items.Add(MySprache(My.Settings.Beschriftung_tief))
            SetItemData(Auswahl_Waermezufuhr, 0, 0)
            Auswahl_Waermezufuhr.Items.Add(MySprache(My.Settings.Beschriftung_mittel))
            SetItemData(Auswahl_Waermezufuhr, 1, 1)
            Auswahl_Waermezufuhr.Items.Add(MySprache(My.Settings.Beschriftung_hoch))
            SetItemData(Auswahl_Waermezufuhr, 2, 2)

            Auswahl_Bauart.Items.Add(MySprache(My.Settings.Beschriftung_Bauart_1))
            SetItemData(Auswahl_Bauart, 0, 0)
            Auswahl_Bauart.Items.Add(MySprache(My.Settings.Beschriftung_Bauart_2))
            SetItemData(Auswahl_Bauart, 1, 1)
            Auswahl_Bauart.Items.Add(MySprache(My.Settings.Beschriftung_Bauart_3))
            SetItemData(Auswahl_Bauart, 2, 2)
            Auswahl_Bauart.Items.Add(MySprache(My.Settings.Beschriftung_Bauart_4))
            SetItemData(Auswahl_Bauart, 3, 3)

            Auswahl_Fensterlueftung_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fensterlueftung_Art_1))
            SetItemData(Auswahl_Fensterlueftung_Art, 0, 0)
            Auswahl_Fensterlueftung_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fensterlueftung_Art_2))
            SetItemData(Auswahl_Fensterlueftung_Art, 1, 1)
            Auswahl_Fensterlueftung_Art.Items.Add(MySprache(My.Settings.Beschriftung_Fensterlueftung_Art_3))
            SetItemData(Auswahl_Fensterlueftung_Art, 2, 2)

            Auswahl_Windabschirmungsklasse.Items.Add(MySprache(My.Settings.Beschriftung_Windabschirmungsklasse_1))
            SetItemData(Auswahl_Windabschirmungsklasse, 0, 0)
            Auswahl_Windabschirmungsklasse.Items.Add(MySprache(My.Settings.Beschriftung_Windabschirmungsklasse_2))
            SetItemData(Auswahl_Windabschirmungsklasse, 1, 1)
            Auswahl_Windabschirmungsklasse.Items.Add(MySprache(My.Settings.Beschriftung_Windabschirmungsklasse_3))
            SetItemData(Auswahl_Windabschirmungsklasse, 2, 2)

            Auswahl_Einstufung_der_Dichtheit.Items.Add(MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_1))
            SetItemData(Auswahl_Einstufung_der_Dichtheit, 0, 0)
            Auswahl_Einstufung_der_Dichtheit.Items.Add(MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_2))
            SetItemData(Auswahl_Einstufung_der_Dichtheit, 1, 1)
            Auswahl_Einstufung_der_Dichtheit.Items.Add(MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_3))
            SetItemData(Auswahl_Einstufung_der_Dichtheit, 2, 2)
            Auswahl_Einstufung_der_Dichtheit.Items.Add(MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_4))
            SetItemData(Auswahl_Einstufung_der_Dichtheit, 3, 3)

            Auswahl_Nachtabschaltung_Nutzungstage.Items.Add(MySprache(My.Settings.Beschriftung_Nachtabschaltung_Nutzungstage_1))
            SetItemData(Auswahl_Nachtabschaltung_Nutzungstage, 0, 0)
            Auswahl_Nachtabschaltung_Nutzungstage.Items.Add(MySprache(My.Settings.Beschriftung_Nachtabschaltung_Nutzungstage_2))
            SetItemData(Auswahl_Nachtabschaltung_Nutzungstage, 1, 1)
            Auswahl_Nachtabschaltung_Nutzungstage.Items.Add(MySprache(My.Settings.Beschriftung_Nachtabschaltung))
            SetItemData(Auswahl_Nachtabschaltung_Nutzungstage, 2, 2)

            Auswahl_Nachtabschaltung_Nicht_Nutzungstage.Items.Add(MySprache(My.Settings.Beschriftung_Nachtabschaltung_Nicht_Nutzungstage_1))
            SetItemData(Auswahl_Nachtabschaltung_Nicht_Nutzungstage, 0, 0)
            Auswahl_Nachtabschaltung_Nicht_Nutzungstage.Items.Add(MySprache(My.Settings.Beschriftung_Nachtabschaltung_Nicht_Nutzungstage_2))
            SetItemData(Auswahl_Nachtabschaltung_Nicht_Nutzungstage, 1, 1)
            Auswahl_Nachtabschaltung_Nicht_Nutzungstage.Items.Add(MySprache(My.Settings.Beschriftung_Nachtabschaltung_Nicht_Nutzungstage_3))
            SetItemData(Auswahl_Nachtabschaltung_Nicht_Nutzungstage, 2, 2)

            Auswahl_Konditonierung.Items.Add(MySprache(My.Settings.Beschriftung_Konditonierung_1))
            SetItemData(Auswahl_Konditonierung, 0, 0)
            Auswahl_Konditonierung.Items.Add(MySprache(My.Settings.Beschriftung_Konditonierung_2))
            SetItemData(Auswahl_Konditonierung, 1, 1)
            Auswahl_Konditonierung.Items.Add(MySprache(My.Settings.Beschriftung_Konditonierung_3))
            SetItemData(Auswahl_Konditonierung, 2, 2)
            Auswahl_Konditonierung.Items.Add(MySprache(My.Settings.Beschriftung_Konditonierung_4))
            SetItemData(Auswahl_Konditonierung, 3, 3)

            Auswahl_Teil8.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
            SetItemData(Auswahl_Teil8, 0, 0)
            Dim Zeiger As Single = 1
            For Netz As Single = 1 To VB_Anzahl_Anlage_Warmwasser
                If VB_Warmwasser(Netz).Aktiv = True Then
                    Auswahl_Teil8.Items.Add(MySprache(My.Settings.Beschriftung_Warmwasser) & " " & Netz & " (" & VB_Warmwasser(Netz).Bezeichnung & ")")
                    SetItemData(Auswahl_Teil8, Zeiger, Netz)
                    Zeiger = Zeiger + 1
                End If
            Next
            Auswahl_Teil5.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
            SetItemData(Auswahl_Teil5, 0, 0)
            Zeiger = 1
            For Netz As Single = 1 To VB_Anzahl_Anlage_Heizung
                If VB_Heizung(Netz).Aktiv = True Then
                    Auswahl_Teil5.Items.Add(MySprache(My.Settings.Beschriftung_Heizung) & " " & Netz & " (" & VB_Heizung(Netz).Bezeichnung & ")")
                    SetItemData(Auswahl_Teil5, Zeiger, Netz)
                    Zeiger = Zeiger + 1
                End If
            Next

            Auswahl_Teil4.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
            SetItemData(Auswahl_Teil4, 0, 0)
            Zeiger = 1
            For Netz As Single = 1 To VB_Anzahl_Anlage_Beleuchtung
                If VB_Beleuchtung(Netz).Aktiv = True Then
                    Auswahl_Teil4.Items.Add(MySprache(My.Settings.Beschriftung_Beleuchtung) & " " & Netz & " (" & VB_Beleuchtung(Netz).Bezeichnung & ")")
                    SetItemData(Auswahl_Teil4, Zeiger, Netz)
                    Zeiger = Zeiger + 1
                End If
            Next

            Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
            CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)

            UltraTabControl1.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
            UltraTabControl1.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Anlagentechnik)
            UltraTabControl1.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Nachtabschaltung)
            UltraTabControl1.Tabs(3).Text = MySprache(My.Settings.Beschriftung_Fensterlueftung)
            UltraTabControl1.Tabs(4).Text = MySprache(My.Settings.Beschriftung_Warmwasser)

            Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
            Frame_Anlagentechnik.Text = MySprache(My.Settings.Beschriftung_Anlagentechnik)
            Frame_Nachtabschaltung.Text = MySprache(My.Settings.Beschriftung_Nachtabschaltung)
            Frame_Fensterlueftung.Text = MySprache(My.Settings.Beschriftung_Fensterlueftung)
            Frame_Warmwasser.Text = MySprache(My.Settings.Beschriftung_Warmwasser)

            Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Bruttoflaeche)
            Label_Nettogrundflaeche.Text = MySprache(My.Settings.Beschriftung_Nettogrundflaeche)
            Label_Nutzflaeche.Text = MySprache(My.Settings.Beschriftung_Nutzflaeche)
            Label_Volumen.Text = MySprache(My.Settings.Beschriftung_Volumen)
            Label_Lueftungsvolumen.Text = MySprache(My.Settings.Beschriftung_Lueftungsvolumen)
            Check_Flaeche_Volumen.Text = MySprache(My.Settings.Beschriftung_Volumen_Flaeche_Raumdaten)
            Label_Nutzungsprofil_Normal.Text = MySprache(My.Settings.Beschriftung_Nutzungsprofil)
            Label_Raum_Solltemperatur.Text = MySprache(My.Settings.Beschriftung_Raum_Solltemperatur)
            Label_Waermezufuhr.Text = MySprache(My.Settings.Beschriftung_Waermezufuhr)
            Label_Mindestaussenluftvolumenstrom.Text = MySprache(My.Settings.Beschriftung_Mindestaussenluftvolumenstrom)
            Label_Personenbelegung.Text = MySprache(My.Settings.Beschriftung_Personenbelegung)
            Label_Anzahl_Personen.Text = MySprache(My.Settings.Beschriftung_Anzahl_Personen) & " [Stk]"
            Label_Konditonierung.Text = MySprache(My.Settings.Beschriftung_Konditonierung)
            Label_Teil8.Text = MySprache(My.Settings.Beschriftung_Warmwasser)
            Label_Teil5.Text = MySprache(My.Settings.Beschriftung_Heizung)
            Label_Teil4.Text = MySprache(My.Settings.Beschriftung_Beleuchtung)
            Label_WE_Ferien.Text = MySprache(My.Settings.Beschriftung_WE_Ferien)
            Check_Wochenendnutzung.Text = MySprache(My.Settings.Beschriftung_eingeschaltet)
            Check_WE_Teil3.Text = MySprache(My.Settings.Beschriftung_eingeschaltet)
            Check_WE_Teil4.Text = MySprache(My.Settings.Beschriftung_eingeschaltet)
            Check_WE_Teil5.Text = MySprache(My.Settings.Beschriftung_eingeschaltet)
            Check_WE_Teil8.Text = MySprache(My.Settings.Beschriftung_eingeschaltet)

            Label_Serverraum_vorhanden.Text = MySprache(My.Settings.Beschriftung_Serverraum_vorhanden)
            Hinweis_Serverraum_vorhanden.Text = MySprache(My.Settings.Beschriftung_Hinweis_Serverraum_vorhanden)
            Label_Serverraum_Flaeche.Text = MySprache(My.Settings.Beschriftung_Serverraum_Flaeche)
            Label_Gewerberaum_vorhanden.Text = MySprache(My.Settings.Beschriftung_Gewerberaum_vorhanden)
            Hinweis_Gewerberaum_vorhanden.Text = MySprache(My.Settings.Beschriftung_Hinweis_Gewerberaum_vorhanden)
            Label_Gewerberaum_Flaeche.Text = MySprache(My.Settings.Beschriftung_Gewerberaum_Flaeche)

            Label_Bauart.Text = MySprache(My.Settings.Beschriftung_Bauart)

            Label_Charakteristische_Angaben.Text = MySprache(My.Settings.Beschriftung_Charakteristische_Angaben)
            Label_Charakteristische_Angaben_Laenge.Text = MySprache(My.Settings.Beschriftung_Laenge)
            Label_Charakteristische_Angaben_Breite.Text = MySprache(My.Settings.Beschriftung_Breite)
            Label_Charakteristische_Angaben_Hoehe.Text = MySprache(My.Settings.Beschriftung_Geschosshoehe)
            Label_Charakteristische_Angaben_Geschosse.Text = MySprache(My.Settings.Beschriftung_Geschosse) & " [Stk]"
            Label_Sohlenumfang.Text = MySprache(My.Settings.Beschriftung_Sohlenumfang)

            Label_Fensterlueftung_Art.Text = MySprache(My.Settings.Beschriftung_Fensterlueftung_Art)
            Label_Fassaden_Wind.Text = MySprache(My.Settings.Beschriftung_Fassaden_Wind)
            Label_Windabschirmungsklasse.Text = MySprache(My.Settings.Beschriftung_Windabschirmungsklasse)
            Label_Dichtheitspruefung_erfolgt.Text = MySprache(My.Settings.Beschriftung_Dichtheitspruefung_erfolgt)
            Label_Einstufung_der_Dichtheit.Text = MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit)
            Label_Einstufung_der_Dichtheit_Wert.Text = MySprache(My.Settings.Beschriftung_Einstufung_der_Dichtheit_Wert)

            Label_Personenbezogen_Volumenstrom.Text = MySprache(My.Settings.Beschriftung_personenbezogen)
            Label_Flaechenbezogen_Volumenstrom.Text = MySprache(My.Settings.Beschriftung_Flaechenbezogen)

            Label_Nachtabschaltung_Nutzungstage.Text = MySprache(My.Settings.Beschriftung_Nachtabschaltung_Nutzungstage)
            Label_Nachtabschaltung_Nicht_Nutzungstage.Text = MySprache(My.Settings.Beschriftung_Nachtabschaltung_Nicht_Nutzungstage)

            Label_Menge_Nutzungsbezug.Text = MySprache(My.Settings.Beschriftung_RichtwerteWW_Menge_Nutzungsbezug)
            Label_Einheit_Nutzungsbezug.Text = "[" & MySprache(My.Settings.Beschriftung_Anzahl_Personen) & "]"

            Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
            Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)


        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

End Class
