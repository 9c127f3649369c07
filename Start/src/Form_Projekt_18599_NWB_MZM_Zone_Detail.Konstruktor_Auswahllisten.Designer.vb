Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Class Form_Projekt_18599_NWB_MZM_Zone_Detail
    Inherits System.Windows.Forms.Form

#Region "Windows Form-Designer benötigt"
    Public Sub New(ByVal Nummer_Zonen As Single)
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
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
            UltraTabControl1.Tabs.Item("Luftaustausch").Visible = False

            VB_Nummer_Zonen = Nummer_Zonen

            Call FormHintergrundFarbe(VB_Version.Optik, Me)
            Call TabStyle(VB_Version.Optik, UltraTabControl1)
            Call TabStyle(VB_Version.Optik, UltraTabControl2)
            Call GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
            Call GroupBoxStyle(VB_Version.Optik, Frame_Anlagentechnik)
            Call GroupBoxStyle(VB_Version.Optik, Frame_Nachtabschaltung)
            Call GroupBoxStyle(VB_Version.Optik, Frame_Fensterlueftung)
            Call GroupBoxStyle(VB_Version.Optik, Frame_Luftaustausch)
            Call GroupBoxStyle(VB_Version.Optik, Frame_Warmwasser)
            Call GroupBoxStyle(VB_Version.Optik, Frame_Wochenende)
            Call GroupBoxStyle(VB_Version.Optik, Group_Beleuchtung)
            Call GroupBoxStyle(VB_Version.Optik, Group_Warmwasser)
            Call GroupBoxStyle(VB_Version.Optik, Group_Heizung)
            Call GroupBoxStyle(VB_Version.Optik, Group_Luftaufbereitung)
            Call GroupBoxStyle(VB_Version.Optik, Group_Klima)
            Call GroupBoxStyle(VB_Version.Optik, Group_KWK)
            Dim Index As Single
            Dim Nummer As Single

            Nummer = 0
            For Index = 1 To VB_Anzahl_Nutzungsprofil
                If VB_Zonen_Nutzungsprofil(Index).Aktiv = True Then
                    Auswahl_Nutzungsprofil_Normal.Items.Add(MySprache(My.Settings.Beschriftung_Randbedingung) & " " & Index & " (" & VB_Zonen_Nutzungsprofil(Index).Bezeichnung & ")")
                    SetItemData(Auswahl_Nutzungsprofil_Normal, Nummer, Index)
                    Nummer = Nummer + 1
                End If
            Next Index

            Nummer = 0
            For Index = 1 To VB_Anzahl_Nutzungsprofil
                If VB_Zonen_Nutzungsprofil(Index).Aktiv = True Then
                    Auswahl_Nutzungsprofil_WE.Items.Add(MySprache(My.Settings.Beschriftung_Randbedingung) & " " & Index & " (" & VB_Zonen_Nutzungsprofil(Index).Bezeichnung & ")")
                    SetItemData(Auswahl_Nutzungsprofil_WE, Nummer, Index)
                    Nummer = Nummer + 1
                End If
            Next Index

            ' Auswahl_Raum_Solltemperatur

            Auswahl_Raum_Solltemperatur.Items.Add(MySprache(My.Settings.Beschriftung_Raum_Solltemperatur_1))
            SetItemData(Auswahl_Raum_Solltemperatur, 0, 0)
            Auswahl_Raum_Solltemperatur.Items.Add(MySprache(My.Settings.Beschriftung_Raum_Solltemperatur_3))
            SetItemData(Auswahl_Raum_Solltemperatur, 1, 2)
            Auswahl_Raum_Solltemperatur.Items.Add(MySprache(My.Settings.Beschriftung_Raum_Solltemperatur_2))
            SetItemData(Auswahl_Raum_Solltemperatur, 2, 1)

            ' Auswahl_Mindestaussenluftvolumenstrom

            Auswahl_Mindestaussenluftvolumenstrom.Items.Add(MySprache(My.Settings.Beschriftung_Flaechenbezogen))
            SetItemData(Auswahl_Mindestaussenluftvolumenstrom, 0, 0)
            Auswahl_Mindestaussenluftvolumenstrom.Items.Add(MySprache(My.Settings.Beschriftung_personenbezogen))
            SetItemData(Auswahl_Mindestaussenluftvolumenstrom, 1, 1)

            ' Auswahl_Personenbelegung

            Auswahl_Personenbelegung.Items.Add(MySprache(My.Settings.Beschriftung_Personenbelegung_1))
            SetItemData(Auswahl_Personenbelegung, 0, 0)
            Auswahl_Personenbelegung.Items.Add(MySprache(My.Settings.Beschriftung_Personenbelegung_2))
            SetItemData(Auswahl_Personenbelegung, 1, 1)
            Auswahl_Personenbelegung.Items.Add(MySprache(My.Settings.Beschriftung_Personenbelegung_3))
            SetItemData(Auswahl_Personenbelegung, 2, 2)

            ' Auswahl_Waermezufuhr

            Auswahl_Waermezufuhr.Items.Add(MySprache(My.Settings.Beschriftung_tief))
            SetItemData(Auswahl_Waermezufuhr, 0, 0)
            Auswahl_Waermezufuhr.Items.Add(MySprache(My.Settings.Beschriftung_mittel))
            SetItemData(Auswahl_Waermezufuhr, 1, 1)
            Auswahl_Waermezufuhr.Items.Add(MySprache(My.Settings.Beschriftung_hoch))
            SetItemData(Auswahl_Waermezufuhr, 2, 2)

            ' Auswahl_Bauart

            Auswahl_Bauart.Items.Add(MySprache(My.Settings.Beschriftung_Bauart_1))
            SetItemData(Auswahl_Bauart, 0, 0)
            Auswahl_Bauart.Items.Add(MySprache(My.Settings.Beschriftung_Bauart_2))
            SetItemData(Auswahl_Bauart, 1, 1)
            Auswahl_Bauart.Items.Add(MySprache(My.Settings.Beschriftung_Bauart_3))
            SetItemData(Auswahl_Bauart, 2, 2)
            Auswahl_Bauart.Items.Add(MySprache(My.Settings.Beschriftung_Bauart_4))
            SetItemData(Auswahl_Bauart, 3, 3)

            ' Fensterlueftung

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

            ' Luftaustausch

            Auswahl_Luftaustausch_Zone.Items.Add("-kein Luftaustausch-")
            SetItemData(Auswahl_Luftaustausch_Zone, 0, 0)
            Nummer = 1
            For Index = 1 To VB_Anzahl_Zonen
                If VB_Zonen(Index).Aktiv = True Then
                    Auswahl_Luftaustausch_Zone.Items.Add(MySprache(My.Settings.Beschriftung_Zone) & " " & Index & " (" & VB_Zonen(Index).Bezeichnung & ")")
                    SetItemData(Auswahl_Luftaustausch_Zone, Nummer, Index)
                    Nummer = Nummer + 1
                End If
            Next Index

            ' Nachtabschaltung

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
            ' Auswahl_RichtwerteWW_Nutzung

            Nummer = 0
            For Index = 1 To VB_Anzahl_RichtwerteWW
                Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                    Case 5, 6, 8, 10, 12
                        If VB_Richtwerte_WW_2018(Index).Aktiv = True Then
                            Auswahl_RichtwerteWW_Nutzung.Items.Add(VB_Richtwerte_WW_2018(Index).Bezeichnung)
                            SetItemData(Auswahl_RichtwerteWW_Nutzung, Nummer, Index)
                            Nummer = Nummer + 1
                        End If
                    Case 14
                        If VB_Richtwerte_WW_2023(Index).Aktiv = True Then
                            Auswahl_RichtwerteWW_Nutzung.Items.Add(VB_Richtwerte_WW_2023(Index).Bezeichnung)
                            SetItemData(Auswahl_RichtwerteWW_Nutzung, Nummer, Index)
                            Nummer = Nummer + 1
                        End If
                End Select

            Next Index
            Auswahl_RichtwerteWW_Bezug.Items.Add(MySprache(My.Settings.Beschriftung_Nutzungsbezogen))
            SetItemData(Auswahl_RichtwerteWW_Bezug, 0, 0)
            Auswahl_RichtwerteWW_Bezug.Items.Add(MySprache(My.Settings.Beschriftung_Flaechenbezogen))
            SetItemData(Auswahl_RichtwerteWW_Bezug, 1, 1)


            ' Lueftung
            Auswahl_Konditonierung.Items.Add(MySprache(My.Settings.Beschriftung_Konditonierung_1))
            SetItemData(Auswahl_Konditonierung, 0, 0)
            Auswahl_Konditonierung.Items.Add(MySprache(My.Settings.Beschriftung_Konditonierung_2))
            SetItemData(Auswahl_Konditonierung, 1, 1)
            Auswahl_Konditonierung.Items.Add(MySprache(My.Settings.Beschriftung_Konditonierung_3))
            SetItemData(Auswahl_Konditonierung, 2, 2)
            Auswahl_Konditonierung.Items.Add(MySprache(My.Settings.Beschriftung_Konditonierung_4))
            SetItemData(Auswahl_Konditonierung, 3, 3)

            ' Warmwasser
            Auswahl_Warmwasser_1.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
            SetItemData(Auswahl_Warmwasser_1, 0, 0)
            Nummer = 1
            For Index = 1 To VB_Anzahl_Anlage_Warmwasser
                If VB_Warmwasser(Index).Aktiv = True Then
                    Auswahl_Warmwasser_1.Items.Add(MySprache(My.Settings.Beschriftung_Warmwasser) & " " & Index & " (" & VB_Warmwasser(Index).Bezeichnung & ")")
                    SetItemData(Auswahl_Warmwasser_1, Nummer, Index)
                    Nummer = Nummer + 1
                End If
            Next Index

            Auswahl_Warmwasser_2.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
            SetItemData(Auswahl_Warmwasser_2, 0, 0)
            Nummer = 1
            For Index = 1 To VB_Anzahl_Anlage_Warmwasser
                If VB_Warmwasser(Index).Aktiv = True Then
                    Auswahl_Warmwasser_2.Items.Add(MySprache(My.Settings.Beschriftung_Warmwasser) & " " & Index & " (" & VB_Warmwasser(Index).Bezeichnung & ")")
                    SetItemData(Auswahl_Warmwasser_2, Nummer, Index)
                    Nummer = Nummer + 1
                End If
            Next Index

            Auswahl_Warmwasser_3.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
            SetItemData(Auswahl_Warmwasser_3, 0, 0)
            Nummer = 1
            For Index = 1 To VB_Anzahl_Anlage_Warmwasser
                If VB_Warmwasser(Index).Aktiv = True Then
                    Auswahl_Warmwasser_3.Items.Add(MySprache(My.Settings.Beschriftung_Warmwasser) & " " & Index & " (" & VB_Warmwasser(Index).Bezeichnung & ")")
                    SetItemData(Auswahl_Warmwasser_3, Nummer, Index)
                    Nummer = Nummer + 1
                End If
            Next Index

            Auswahl_Warmwasser_4.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
            SetItemData(Auswahl_Warmwasser_4, 0, 0)
            Nummer = 1
            For Index = 1 To VB_Anzahl_Anlage_Warmwasser
                If VB_Warmwasser(Index).Aktiv = True Then
                    Auswahl_Warmwasser_4.Items.Add(MySprache(My.Settings.Beschriftung_Warmwasser) & " " & Index & " (" & VB_Warmwasser(Index).Bezeichnung & ")")
                    SetItemData(Auswahl_Warmwasser_4, Nummer, Index)
                    Nummer = Nummer + 1
                End If
            Next Index

            Auswahl_Warmwasser_5.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
            SetItemData(Auswahl_Warmwasser_5, 0, 0)
            Nummer = 1
            For Index = 1 To VB_Anzahl_Anlage_Warmwasser
                If VB_Warmwasser(Index).Aktiv = True Then
                    Auswahl_Warmwasser_5.Items.Add(MySprache(My.Settings.Beschriftung_Warmwasser) & " " & Index & " (" & VB_Warmwasser(Index).Bezeichnung & ")")
                    SetItemData(Auswahl_Warmwasser_5, Nummer, Index)
                    Nummer = Nummer + 1
                End If
            Next Index

            ' Heizung
            Auswahl_Heizung_1.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
            SetItemData(Auswahl_Heizung_1, 0, 0)
            Nummer = 1
            For Index = 1 To VB_Anzahl_Anlage_Heizung

                If VB_Heizung(Index).Aktiv = True Then
                    Auswahl_Heizung_1.Items.Add(MySprache(My.Settings.Beschriftung_Heizung) & " " & Index & " (" & VB_Heizung(Index).Bezeichnung & ")")
                    SetItemData(Auswahl_Heizung_1, Nummer, Index)
                    Nummer = Nummer + 1
                End If
            Next Index

            Auswahl_Heizung_2.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
            SetItemData(Auswahl_Heizung_2, 0, 0)
            Nummer = 1
            For Index = 1 To VB_Anzahl_Anlage_Heizung
                If VB_Heizung(Index).Aktiv = True Then
                    Auswahl_Heizung_2.Items.Add(MySprache(My.Settings.Beschriftung_Heizung) & " " & Index & " (" & VB_Heizung(Index).Bezeichnung & ")")
                    SetItemData(Auswahl_Heizung_2, Nummer, Index)
                    Nummer = Nummer + 1
                End If
            Next Index

            Auswahl_Heizung_3.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
            SetItemData(Auswahl_Heizung_3, 0, 0)
            Nummer = 1
            For Index = 1 To VB_Anzahl_Anlage_Heizung
                If VB_Heizung(Index).Aktiv = True Then
                    Auswahl_Heizung_3.Items.Add(MySprache(My.Settings.Beschriftung_Heizung) & " " & Index & " (" & VB_Heizung(Index).Bezeichnung & ")")
                    SetItemData(Auswahl_Heizung_3, Nummer, Index)
                    Nummer = Nummer + 1
                End If
            Next Index

            Auswahl_Heizung_4.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
            SetItemData(Auswahl_Heizung_4, 0, 0)
            Nummer = 1
            For Index = 1 To VB_Anzahl_Anlage_Heizung
                If VB_Heizung(Index).Aktiv = True Then
                    Auswahl_Heizung_4.Items.Add(MySprache(My.Settings.Beschriftung_Heizung) & " " & Index & " (" & VB_Heizung(Index).Bezeichnung & ")")
                    SetItemData(Auswahl_Heizung_4, Nummer, Index)
                    Nummer = Nummer + 1
                End If
            Next Index

            Auswahl_Heizung_5.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
            SetItemData(Auswahl_Heizung_5, 0, 0)
            Nummer = 1
            For Index = 1 To VB_Anzahl_Anlage_Heizung
                If VB_Heizung(Index).Aktiv = True Then
                    Auswahl_Heizung_5.Items.Add(MySprache(My.Settings.Beschriftung_Heizung) & " " & Index & " (" & VB_Heizung(Index).Bezeichnung & ")")
                    SetItemData(Auswahl_Heizung_5, Nummer, Index)
                    Nummer = Nummer + 1
                End If
            Next Index

            ' Luftaufbereitung

            Auswahl_Luftaufbereitung_1.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
            SetItemData(Auswahl_Luftaufbereitung_1, 0, 0)
            Nummer = 1
            For Index = 1 To VB_Anzahl_Anlage_Luftaufbereitung
                If VB_Luftaufbereitung(Index).Aktiv = True Then
                    Auswahl_Luftaufbereitung_1.Items.Add(MySprache(My.Settings.Beschriftung_Luftaufbereitung) & " " & Index & " (" & VB_Luftaufbereitung(Index).Bezeichnung & ")")
                    SetItemData(Auswahl_Luftaufbereitung_1, Nummer, Index)
                    Nummer = Nummer + 1
                End If
            Next Index

            ' Beleuchtung
            Auswahl_Beleuchtung_1.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
            SetItemData(Auswahl_Beleuchtung_1, 0, 0)
            Nummer = 1
            For Index = 1 To VB_Anzahl_Anlage_Beleuchtung
                If VB_Beleuchtung(Index).Aktiv = True Then
                    Auswahl_Beleuchtung_1.Items.Add(MySprache(My.Settings.Beschriftung_Beleuchtung) & " " & Index & " (" & VB_Beleuchtung(Index).Bezeichnung & ")")
                    SetItemData(Auswahl_Beleuchtung_1, Nummer, Index)
                    Nummer = Nummer + 1
                End If
            Next Index

            ' Klima

            Auswahl_Klima_1.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
            SetItemData(Auswahl_Klima_1, 0, 0)
            Nummer = 1
            For Index = 1 To VB_Anzahl_Anlage_Klima
                If VB_Klima(Index).Aktiv = True Then
                    Auswahl_Klima_1.Items.Add(MySprache(My.Settings.Beschriftung_Klima) & " " & Index & " (" & VB_Klima(Index).Bezeichnung & ")")
                    SetItemData(Auswahl_Klima_1, Nummer, Index)
                    Nummer = Nummer + 1
                End If
            Next Index

            ' KWK

            Auswahl_KWK_1.Items.Add(MySprache(My.Settings.Beschriftung_Nicht_vorhanden))
            SetItemData(Auswahl_KWK_1, 0, 0)
            Nummer = 1
            For Index = 1 To VB_Anzahl_Anlage_KWK
                If VB_KWK(Index).Aktiv = True Then
                    Auswahl_KWK_1.Items.Add(MySprache(My.Settings.Beschriftung_KWK) & " " & Index & " (" & VB_KWK(Index).Bezeichnung & ")")
                    SetItemData(Auswahl_KWK_1, Nummer, Index)
                    Nummer = Nummer + 1
                End If
            Next Index

            ' Label_Bezeichnung

            Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
            CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)

            UltraTabControl1.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
            UltraTabControl1.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Anlagentechnik)
            UltraTabControl1.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Nachtabschaltung)
            UltraTabControl1.Tabs(3).Text = MySprache(My.Settings.Beschriftung_Fensterlueftung)
            UltraTabControl1.Tabs(4).Text = MySprache(My.Settings.Beschriftung_Luftaustausch)
            UltraTabControl1.Tabs(5).Text = MySprache(My.Settings.Beschriftung_Warmwasser)
            UltraTabControl1.Tabs(6).Text = MySprache(My.Settings.Beschriftung_Wochenende)

            UltraTabControl2.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Beleuchtung)
            UltraTabControl2.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Warmwasser)
            UltraTabControl2.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Heizung)
            UltraTabControl2.Tabs(3).Text = MySprache(My.Settings.Beschriftung_Luftaufbereitung)
            UltraTabControl2.Tabs(4).Text = MySprache(My.Settings.Beschriftung_Klima)
            UltraTabControl2.Tabs(5).Text = MySprache(My.Settings.Beschriftung_KWK)

            Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
            Frame_Anlagentechnik.Text = MySprache(My.Settings.Beschriftung_Anlagentechnik)
            Frame_Nachtabschaltung.Text = MySprache(My.Settings.Beschriftung_Nachtabschaltung)
            Frame_Fensterlueftung.Text = MySprache(My.Settings.Beschriftung_Fensterlueftung)
            Frame_Luftaustausch.Text = MySprache(My.Settings.Beschriftung_Luftaustausch)
            Frame_Warmwasser.Text = MySprache(My.Settings.Beschriftung_Warmwasser)
            Frame_Wochenende.Text = MySprache(My.Settings.Beschriftung_Wochenende)

            Group_Beleuchtung.Text = MySprache(My.Settings.Beschriftung_Beleuchtung)
            Group_Warmwasser.Text = MySprache(My.Settings.Beschriftung_Warmwasser)
            Group_Heizung.Text = MySprache(My.Settings.Beschriftung_Heizung)
            Group_Luftaufbereitung.Text = MySprache(My.Settings.Beschriftung_Luftaufbereitung)
            Group_Klima.Text = MySprache(My.Settings.Beschriftung_Klima)
            Group_KWK.Text = MySprache(My.Settings.Beschriftung_KWK)


            Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Bruttoflaeche)
            Label_Nettogrundflaeche.Text = MySprache(My.Settings.Beschriftung_Nettogrundflaeche)
            Label_Nutzflaeche.Text = MySprache(My.Settings.Beschriftung_Nutzflaeche)
            Label_Bruttovolumen.Text = MySprache(My.Settings.Beschriftung_Bruttovolumen)
            Label_Lueftungsvolumen.Text = MySprache(My.Settings.Beschriftung_Lueftungsvolumen)
            Check_Flaeche_Volumen.Text = MySprache(My.Settings.Beschriftung_Volumen_Flaeche_Raumdaten)

            Label_Nutzungsprofil_Normal.Text = MySprache(My.Settings.Beschriftung_Nutzungsprofil_Normal)
            Label_Nutzungsprofil_WE.Text = MySprache(My.Settings.Beschriftung_Nutzungsprofil_WE)

            Label_Raum_Solltemperatur.Text = MySprache(My.Settings.Beschriftung_Raum_Solltemperatur)
            Label_Mindestaussenluftvolumenstrom.Text = MySprache(My.Settings.Beschriftung_Mindestaussenluftvolumenstrom)
            Label_Personenbelegung.Text = MySprache(My.Settings.Beschriftung_Personenbelegung)
            Label_Anzahl_Personen.Text = MySprache(My.Settings.Beschriftung_Anzahl_Personen) & " [Stk]"
            Label_Waermezufuhr.Text = MySprache(My.Settings.Beschriftung_Waermezufuhr)


            Label_Konditonierung.Text = MySprache(My.Settings.Beschriftung_Konditonierung)


            Label_Beleuchtung_1.Text = MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " 1"

            Label_Warmwasser_1.Text = MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " 1"
            Label_Warmwasser_2.Text = MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " 2"
            Label_Warmwasser_3.Text = MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " 3"
            Label_Warmwasser_4.Text = MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " 4"
            Label_Warmwasser_5.Text = MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " 5"

            Label_Heizung_1.Text = MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " 1"
            Label_Heizung_2.Text = MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " 2"
            Label_Heizung_3.Text = MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " 3"
            Label_Heizung_4.Text = MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " 4"
            Label_Heizung_5.Text = MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " 5"
            Label_Luftaufbereitung_1.Text = MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " 1"
            Label_Klima_1.Text = MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " 1"
            Label_KWK_1.Text = MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " 1"
            Label_WE_Ferien.Text = MySprache(My.Settings.Beschriftung_WE_Ferien)
            Check_Wochenendnutzung.Text = MySprache(My.Settings.Beschriftung_eingeschaltet)
            Check_WE_Luftaufbereitung.Text = MySprache(My.Settings.Beschriftung_eingeschaltet)
            Check_WE_Beleuchtung.Text = MySprache(My.Settings.Beschriftung_eingeschaltet)
            Check_WE_Heizung.Text = MySprache(My.Settings.Beschriftung_eingeschaltet)
            Check_WE_Klima.Text = MySprache(My.Settings.Beschriftung_eingeschaltet)
            Check_WE_Warmwasser.Text = MySprache(My.Settings.Beschriftung_eingeschaltet)
            Check_WE_KWK.Text = MySprache(My.Settings.Beschriftung_eingeschaltet)


            Auswahl_Luftaufbereitung_Detailwerte.Text = MySprache(My.Settings.Beschriftung_Detailwerte)
            Auswahl_Beleuchtung_Detailwerte.Text = MySprache(My.Settings.Beschriftung_Detailwerte)
            Auswahl_Heizung_Detailwerte.Text = MySprache(My.Settings.Beschriftung_Detailwerte)
            Auswahl_Klima_Detailwerte.Text = MySprache(My.Settings.Beschriftung_Detailwerte)
            Auswahl_Warmwasser_Detailwerte.Text = MySprache(My.Settings.Beschriftung_Detailwerte)
            Auswahl_KWK_Detailwerte.Text = MySprache(My.Settings.Beschriftung_Detailwerte)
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
            Label_Luftaustausch_vorhanden.Text = MySprache(My.Settings.Beschriftung_Luftaustausch_vorhanden)
            Label_Luftaustausch_Zone.Text = MySprache(My.Settings.Beschriftung_Luftaustausch_Zone)
            Label_Zuluftvolumen.Text = MySprache(My.Settings.Beschriftung_Zuluftvolumen)
            Label_Abluftvolumen.Text = MySprache(My.Settings.Beschriftung_Abluftvolumen)
            Label_Nachtabschaltung_Nutzungstage.Text = MySprache(My.Settings.Beschriftung_Nachtabschaltung_Nutzungstage)
            Label_Nachtabschaltung_Nicht_Nutzungstage.Text = MySprache(My.Settings.Beschriftung_Nachtabschaltung_Nicht_Nutzungstage)

            Label_RichtwerteWW_Nutzung.Text = MySprache(My.Settings.Beschriftung_Nutzungsprofil)
            Label_RichtwerteWW_Bezug.Text = MySprache(My.Settings.Beschriftung_RichtwerteWW_Bezug)
            Label_Menge_Nutzungsbezug.Text = MySprache(My.Settings.Beschriftung_RichtwerteWW_Menge_Nutzungsbezug)

            Label_Nutzungsbezogen.Text = MySprache(My.Settings.Beschriftung_Nutzungsbezogen)
            Label_Flaechenbezogen.Text = MySprache(My.Settings.Beschriftung_Flaechenbezogen)

            Label_Waermequelle_Personen.Text = MySprache(My.Settings.Beschriftung_Waermequelle_Personen)
            Label_Waermequelle_Geraete.Text = MySprache(My.Settings.Beschriftung_Waermequelle_Geraete)
            Label_Waermequelle_Stofftransport.Text = MySprache(My.Settings.Beschriftung_Waermequelle_Stofftransport)
            Label_Waermequelle_Normalbetrieb.Text = MySprache(My.Settings.Beschriftung_Normalbetrieb)
            Label_Waermequelle_WE_Betrieb.Text = MySprache(My.Settings.Beschriftung_Wochenende)

            Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
            Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)
        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

#End Region

End Class
