Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Class Form_Anlage_Heizung_Detail
    Inherits System.Windows.Forms.Form

    Public Sub New(Nummer_Anlage As Single)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        TabStyle(VB_Version.Optik, UltraTabControl1)
        GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
        GroupBoxStyle(VB_Version.Optik, Frame_Uebergabe)
        GroupBoxStyle(VB_Version.Optik, Frame_Verteilung)
        GroupBoxStyle(VB_Version.Optik, Frame_Speicherung)
        GroupBoxStyle(VB_Version.Optik, Frame_Erzeuger)
        GroupBoxStyle(VB_Version.Optik, Frame_Erzeuger_Fernwaerme)
        GroupBoxStyle(VB_Version.Optik, Frame_Erzeuger_Waermepumpe)
        GroupBoxStyle(VB_Version.Optik, Frame_Erzeuger_Nachheizung)
        GroupBoxStyle(VB_Version.Optik, Frame_Solaranlage)
        GroupBoxStyle(VB_Version.Optik, Frame_Uebergabetyp_1)
        GroupBoxStyle(VB_Version.Optik, Frame_Uebergabetyp_2)
        GroupBoxStyle(VB_Version.Optik, Frame_Uebergabetyp_3)
        GroupBoxStyle(VB_Version.Optik, Frame_Uebergabetyp_4)
        GroupBoxStyle(VB_Version.Optik, Frame_Uebergabetyp_5)
        GroupBoxStyle(VB_Version.Optik, Frame_EE2024)
        GroupBoxStyle(VB_Version.Optik, Frame_Referenzanlage)

        VB_Nummer_Anlage = Nummer_Anlage


        Dim i, j As Single

        Select Case VB_Version.Typ

            Case 6
                EnEV = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung

            Case 7
                EnEV = CInt(VB_Allgemein.Wohnbau_Allgemein.Energiegesetz)

        End Select

        ' Übergabetyp 
        Select Case VB_Version.Typ

            Case 6
                Auswahl_Uebergabe_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Uebergabe_Typ_1))
                SetItemData(Auswahl_Uebergabe_Typ, 0, 0)
                Auswahl_Uebergabe_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Uebergabe_Typ_2))
                SetItemData(Auswahl_Uebergabe_Typ, 1, 1)
                Auswahl_Uebergabe_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Uebergabe_Typ_3))
                SetItemData(Auswahl_Uebergabe_Typ, 2, 2)
                Auswahl_Uebergabe_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Uebergabe_Typ_4))
                SetItemData(Auswahl_Uebergabe_Typ, 3, 3)
                Auswahl_Uebergabe_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Uebergabe_Typ_5))
                SetItemData(Auswahl_Uebergabe_Typ, 4, 4)

            Case 7
                Auswahl_Uebergabe_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Uebergabe_Typ_1))
                SetItemData(Auswahl_Uebergabe_Typ, 0, 0)
                Auswahl_Uebergabe_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Uebergabe_Typ_2))
                SetItemData(Auswahl_Uebergabe_Typ, 1, 1)
                Auswahl_Uebergabe_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Uebergabe_Typ_3))
                SetItemData(Auswahl_Uebergabe_Typ, 2, 2)
                Auswahl_Uebergabe_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Uebergabe_Typ_4))
                SetItemData(Auswahl_Uebergabe_Typ, 3, 3)
                Select Case EnEV
                    Case 14
                        Auswahl_Uebergabe_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Uebergabe_Typ_7))
                        SetItemData(Auswahl_Uebergabe_Typ, 4, 6)
                End Select
        End Select


        ' Heizkreisanordnung 
        Auswahl_Heizkreisanordnung_1.Items.Add(MySprache(My.Settings.Beschriftung_Heizkreisanordnung_1))
        SetItemData(Auswahl_Heizkreisanordnung_1, 0, 0)
        Auswahl_Heizkreisanordnung_1.Items.Add(MySprache(My.Settings.Beschriftung_Heizkreisanordnung_2))
        SetItemData(Auswahl_Heizkreisanordnung_1, 1, 1)
        Auswahl_Heizkreisanordnung_1.Items.Add(MySprache(My.Settings.Beschriftung_Heizkreisanordnung_3))
        SetItemData(Auswahl_Heizkreisanordnung_1, 2, 2)
        Auswahl_Heizkreisanordnung_1.Items.Add(MySprache(My.Settings.Beschriftung_Heizkreisanordnung_4))
        SetItemData(Auswahl_Heizkreisanordnung_1, 3, 3)

        ' Regelung 
        Auswahl_Regelung_Art_1.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_1))
        SetItemData(Auswahl_Regelung_Art_1, 0, 0)
        Auswahl_Regelung_Art_1.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_2))
        SetItemData(Auswahl_Regelung_Art_1, 1, 1)
        Auswahl_Regelung_Art_1.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_13))
        SetItemData(Auswahl_Regelung_Art_1, 2, 6)
        Auswahl_Regelung_Art_1.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_3))
        SetItemData(Auswahl_Regelung_Art_1, 3, 2)
        Auswahl_Regelung_Art_1.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_4))
        SetItemData(Auswahl_Regelung_Art_1, 4, 3)
        Auswahl_Regelung_Art_1.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_5))
        SetItemData(Auswahl_Regelung_Art_1, 5, 4)
        Auswahl_Regelung_Art_1.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_6))
        SetItemData(Auswahl_Regelung_Art_1, 6, 5)

        Select Case EnEV
            Case 5, 6, 8, 10, 12
                Label_Zu_Abluft_vorhanden_HK.Visible = True
                Label_Induktionsgeraete_vorhanden_HK.Visible = True
                Check_Zu_Abluft_vorhanden_HK.Visible = False
                Check_Induktionsgeraete_vorhanden_HK.Visible = False
            Case 14
                Label_Zu_Abluft_vorhanden_HK.Visible = True
                Label_Induktionsgeraete_vorhanden_HK.Visible = True
                Check_Zu_Abluft_vorhanden_HK.Visible = True
                Check_Induktionsgeraete_vorhanden_HK.Visible = True
        End Select

        Auswahl_Einzelraumregelsystem_HK.Items.Add(MySprache(My.Settings.Beschriftung_Einzelraumregelsystem_HK_1))
        SetItemData(Auswahl_Einzelraumregelsystem_HK, 0, 0)
        Auswahl_Einzelraumregelsystem_HK.Items.Add(MySprache(My.Settings.Beschriftung_Einzelraumregelsystem_HK_2))
        SetItemData(Auswahl_Einzelraumregelsystem_HK, 1, 1)
        Auswahl_Einzelraumregelsystem_HK.Items.Add(MySprache(My.Settings.Beschriftung_Einzelraumregelsystem_HK_3))
        SetItemData(Auswahl_Einzelraumregelsystem_HK, 2, 2)
        Auswahl_Einzelraumregelsystem_HK.Items.Add(MySprache(My.Settings.Beschriftung_Einzelraumregelsystem_HK_4))
        SetItemData(Auswahl_Einzelraumregelsystem_HK, 3, 3)

        ' Antriebe 
        Auswahl_Antriebe_Art_1.Items.Add(MySprache(My.Settings.Beschriftung_Antriebe_Art_1))
        SetItemData(Auswahl_Antriebe_Art_1, 0, 0)
        Auswahl_Antriebe_Art_1.Items.Add(MySprache(My.Settings.Beschriftung_Antriebe_Art_2))
        SetItemData(Auswahl_Antriebe_Art_1, 1, 1)
        Auswahl_Antriebe_Art_1.Items.Add(MySprache(My.Settings.Beschriftung_Antriebe_Art_3))
        SetItemData(Auswahl_Antriebe_Art_1, 2, 2)

        ' Übertemperaturen 
        Auswahl_Uebertemperatur.Items.Add("60 K")
        SetItemData(Auswahl_Uebertemperatur, 0, 0)
        Auswahl_Uebertemperatur.Items.Add("42.5 K")
        SetItemData(Auswahl_Uebertemperatur, 1, 1)
        Auswahl_Uebertemperatur.Items.Add("30 K")
        SetItemData(Auswahl_Uebertemperatur, 2, 2)

        Select Case EnEV
            Case 5, 6
                ' Wärmeträgermedium SysNo1
                Auswahl_Waermetraegermedium_2.Items.Add(MySprache(My.Settings.Beschriftung_Waermetraegermedium_1))
                SetItemData(Auswahl_Waermetraegermedium_2, 0, 0)
                Auswahl_Waermetraegermedium_2.Items.Add(MySprache(My.Settings.Beschriftung_Waermetraegermedium_2))
                SetItemData(Auswahl_Waermetraegermedium_2, 1, 1)
                Label_Zu_Abluft_vorhanden_FBH.Visible = True
                Check_Zu_Abluft_vorhanden_FBH.Visible = True
            Case 8, 10, 12, 14
                Label_Waermetraegermedium_2.Visible = False
                Auswahl_Waermetraegermedium_2.Visible = False
                Auswahl_Regelung_Art_Wasser_2.Visible = True
                Auswahl_Regelung_Art_Elektro_2.Visible = False
                Label_Zu_Abluft_vorhanden_FBH.Visible = True
                Check_Zu_Abluft_vorhanden_FBH.Visible = True
        End Select

        ' Flaechenheizung_System: FBH reversibel
        Auswahl_Flaechenheizung_System_2.Items.Add(MySprache(My.Settings.Beschriftung_Flaechenheizung_System_1))
        SetItemData(Auswahl_Flaechenheizung_System_2, 0, 0)
        Auswahl_Flaechenheizung_System_2.Items.Add(MySprache(My.Settings.Beschriftung_Flaechenheizung_System_2))
        SetItemData(Auswahl_Flaechenheizung_System_2, 1, 1)
        Auswahl_Flaechenheizung_System_2.Items.Add(MySprache(My.Settings.Beschriftung_Flaechenheizung_System_3))
        SetItemData(Auswahl_Flaechenheizung_System_2, 2, 2)
        Auswahl_Flaechenheizung_System_2.Items.Add(MySprache(My.Settings.Beschriftung_Flaechenheizung_System_4))
        SetItemData(Auswahl_Flaechenheizung_System_2, 3, 3)
        Auswahl_Flaechenheizung_System_2.Items.Add(MySprache(My.Settings.Beschriftung_Flaechenheizung_System_5))
        SetItemData(Auswahl_Flaechenheizung_System_2, 4, 4)

        ' Regelung 
        Select Case EnEV
            Case 5, 6
                Auswahl_Regelung_Art_Wasser_2.Items.Add(MySprache(My.Settings.Beschriftung_ungeregelt))
                SetItemData(Auswahl_Regelung_Art_Wasser_2, 0, 0)
                Auswahl_Regelung_Art_Wasser_2.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_1))
                SetItemData(Auswahl_Regelung_Art_Wasser_2, 1, 1)
                Auswahl_Regelung_Art_Wasser_2.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_8))
                SetItemData(Auswahl_Regelung_Art_Wasser_2, 2, 2)
                Auswahl_Regelung_Art_Wasser_2.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_2))
                SetItemData(Auswahl_Regelung_Art_Wasser_2, 3, 3)
                Auswahl_Regelung_Art_Wasser_2.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_9))
                SetItemData(Auswahl_Regelung_Art_Wasser_2, 4, 4)
                Auswahl_Regelung_Art_Wasser_2.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_12))
                SetItemData(Auswahl_Regelung_Art_Wasser_2, 5, 7)
                Auswahl_Regelung_Art_Wasser_2.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_5))
                SetItemData(Auswahl_Regelung_Art_Wasser_2, 6, 5)
                Auswahl_Regelung_Art_Wasser_2.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_11))
                SetItemData(Auswahl_Regelung_Art_Wasser_2, 7, 6)
                Auswahl_Regelung_Art_Wasser_2.SelectedIndex = 6
            Case 8, 10, 12, 14
                Auswahl_Regelung_Art_Wasser_2.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_1))
                SetItemData(Auswahl_Regelung_Art_Wasser_2, 0, 1)
                Auswahl_Regelung_Art_Wasser_2.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_2))
                SetItemData(Auswahl_Regelung_Art_Wasser_2, 1, 3)
                Auswahl_Regelung_Art_Wasser_2.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_13))
                SetItemData(Auswahl_Regelung_Art_Wasser_2, 2, 8)
                Auswahl_Regelung_Art_Wasser_2.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_3))
                SetItemData(Auswahl_Regelung_Art_Wasser_2, 3, 9)
                Auswahl_Regelung_Art_Wasser_2.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_9))
                SetItemData(Auswahl_Regelung_Art_Wasser_2, 4, 4)
                Auswahl_Regelung_Art_Wasser_2.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_5))
                SetItemData(Auswahl_Regelung_Art_Wasser_2, 5, 5)
                Auswahl_Regelung_Art_Wasser_2.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_11))
                SetItemData(Auswahl_Regelung_Art_Wasser_2, 6, 6)
                Auswahl_Regelung_Art_Wasser_2.SelectedIndex = 5
        End Select

        Auswahl_Regelung_Art_Elektro_2.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_10))
        SetItemData(Auswahl_Regelung_Art_Elektro_2, 0, 0)
        Auswahl_Regelung_Art_Elektro_2.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_5))
        SetItemData(Auswahl_Regelung_Art_Elektro_2, 1, 1)

        ' Art der Einzelraumregelung: FBH 
        Auswahl_Einzelraumregelsystem_FBH.Items.Add(MySprache(My.Settings.Beschriftung_Einzelraumregelsystem_HK_1))
        SetItemData(Auswahl_Einzelraumregelsystem_FBH, 0, 0)
        Auswahl_Einzelraumregelsystem_FBH.Items.Add(MySprache(My.Settings.Beschriftung_Einzelraumregelsystem_HK_2))
        SetItemData(Auswahl_Einzelraumregelsystem_FBH, 1, 1)
        Auswahl_Einzelraumregelsystem_FBH.Items.Add(MySprache(My.Settings.Beschriftung_Einzelraumregelsystem_HK_3))
        SetItemData(Auswahl_Einzelraumregelsystem_FBH, 2, 2)
        Auswahl_Einzelraumregelsystem_FBH.Items.Add(MySprache(My.Settings.Beschriftung_Einzelraumregelsystem_HK_4))
        SetItemData(Auswahl_Einzelraumregelsystem_FBH, 3, 3)

        ' Daemmung_Art: FBH 
        Auswahl_Daemmung_Art_2.Items.Add(MySprache(My.Settings.Beschriftung_Daemmung_Art_1))
        SetItemData(Auswahl_Daemmung_Art_2, 0, 0)
        Auswahl_Daemmung_Art_2.Items.Add(MySprache(My.Settings.Beschriftung_Daemmung_Art_2))
        SetItemData(Auswahl_Daemmung_Art_2, 1, 1)
        Auswahl_Daemmung_Art_2.Items.Add(MySprache(My.Settings.Beschriftung_Daemmung_Art_3))
        SetItemData(Auswahl_Daemmung_Art_2, 2, 2)

        ' Antriebe 
        Auswahl_Antriebe_Art_2.Items.Add(MySprache(My.Settings.Beschriftung_Antriebe_Art_1))
        SetItemData(Auswahl_Antriebe_Art_2, 0, 0)
        Auswahl_Antriebe_Art_2.Items.Add(MySprache(My.Settings.Beschriftung_Antriebe_Art_2))
        SetItemData(Auswahl_Antriebe_Art_2, 1, 1)
        Auswahl_Antriebe_Art_2.Items.Add(MySprache(My.Settings.Beschriftung_Antriebe_Art_3))
        SetItemData(Auswahl_Antriebe_Art_2, 2, 2)

        ' Heizkreisanordnung 
        Auswahl_Heizkreisanordnung_3.Items.Add(MySprache(My.Settings.Beschriftung_Heizkreisanordnung_1))
        SetItemData(Auswahl_Heizkreisanordnung_3, 0, 0)
        Auswahl_Heizkreisanordnung_3.Items.Add(MySprache(My.Settings.Beschriftung_Heizkreisanordnung_2))
        SetItemData(Auswahl_Heizkreisanordnung_3, 1, 1)

        ' Art Elektroheizung 
        Auswahl_Elektroheizung_Art_3.Items.Add(MySprache(My.Settings.Beschriftung_Elektroheizung_Art_1))
        SetItemData(Auswahl_Elektroheizung_Art_3, 0, 0)
        Auswahl_Elektroheizung_Art_3.Items.Add(MySprache(My.Settings.Beschriftung_Elektroheizung_Art_2))
        SetItemData(Auswahl_Elektroheizung_Art_3, 1, 1)

        Auswahl_Regelung_Art_Direktheizung_3.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_Direktheizung_1))
        SetItemData(Auswahl_Regelung_Art_Direktheizung_3, 0, 0)
        Auswahl_Regelung_Art_Direktheizung_3.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_Direktheizung_2))
        SetItemData(Auswahl_Regelung_Art_Direktheizung_3, 1, 1)

        Auswahl_Regelung_Art_Speicherheizung_3.Items.Add(MySprache(My.Settings.Beschriftung_ungeregelt))
        SetItemData(Auswahl_Regelung_Art_Speicherheizung_3, 0, 0)
        Auswahl_Regelung_Art_Speicherheizung_3.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_Speicherheizung_2))
        SetItemData(Auswahl_Regelung_Art_Speicherheizung_3, 1, 1)
        Auswahl_Regelung_Art_Speicherheizung_3.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_Speicherheizung_3))
        SetItemData(Auswahl_Regelung_Art_Speicherheizung_3, 2, 2)

        ' Antriebe 
        Auswahl_Antriebe_Art_3.Items.Add(MySprache(My.Settings.Beschriftung_Antriebe_Art_1))
        SetItemData(Auswahl_Antriebe_Art_3, 0, 0)
        Auswahl_Antriebe_Art_3.Items.Add(MySprache(My.Settings.Beschriftung_Antriebe_Art_2))
        SetItemData(Auswahl_Antriebe_Art_3, 1, 1)
        Auswahl_Antriebe_Art_3.Items.Add(MySprache(My.Settings.Beschriftung_Antriebe_Art_3))
        SetItemData(Auswahl_Antriebe_Art_3, 2, 2)

        ' Art Luftheizung 
        Select Case EnEV
            Case 5, 6, 8, 10, 12
                ' Art Luftheizung 
                Auswahl_Luftheizung_Art_4.Items.Add(MySprache(My.Settings.Beschriftung_Luftheizung_Art_1))
                SetItemData(Auswahl_Luftheizung_Art_4, 0, 0)
                Auswahl_Luftheizung_Art_4.Items.Add(MySprache(My.Settings.Beschriftung_Luftheizung_Art_2))
                SetItemData(Auswahl_Luftheizung_Art_4, 1, 1)
                Auswahl_Luftheizung_Art_4.Items.Add(MySprache(My.Settings.Beschriftung_Luftheizung_Art_3))
                SetItemData(Auswahl_Luftheizung_Art_4, 2, 2)
                Auswahl_Luftheizung_Art_4.Items.Add(MySprache(My.Settings.Beschriftung_Luftheizung_Art_4))
                SetItemData(Auswahl_Luftheizung_Art_4, 3, 3)
            Case 14
                Auswahl_Luftheizung_Art_4.Items.Add(MySprache(My.Settings.Beschriftung_Luftheizung_Art_1))
                SetItemData(Auswahl_Luftheizung_Art_4, 0, 0)
                Auswahl_Luftheizung_Art_4.Items.Add(MySprache(My.Settings.Beschriftung_Luftheizung_Art_2))
                SetItemData(Auswahl_Luftheizung_Art_4, 1, 1)
                Auswahl_Luftheizung_Art_4.Items.Add(MySprache(My.Settings.Beschriftung_Luftheizung_Art_3))
                SetItemData(Auswahl_Luftheizung_Art_4, 2, 2)
                Auswahl_Luftheizung_Art_4.Items.Add(MySprache(My.Settings.Beschriftung_Luftheizung_Art_4))
                SetItemData(Auswahl_Luftheizung_Art_4, 3, 3)
                Auswahl_Luftheizung_Art_4.SelectedIndex = 0
        End Select

        ' Regelguete 
        Auswahl_Regelguete_4.Items.Add(MySprache(My.Settings.Beschriftung_Regelguete_1))
        SetItemData(Auswahl_Regelguete_4, 0, 0)
        Auswahl_Regelguete_4.Items.Add(MySprache(My.Settings.Beschriftung_Regelguete_2))
        SetItemData(Auswahl_Regelguete_4, 1, 1)

        ' Antriebe 
        Auswahl_Antriebe_Art_4.Items.Add(MySprache(My.Settings.Beschriftung_Antriebe_Art_1))
        SetItemData(Auswahl_Antriebe_Art_4, 0, 0)
        Auswahl_Antriebe_Art_4.Items.Add(MySprache(My.Settings.Beschriftung_Antriebe_Art_2))
        SetItemData(Auswahl_Antriebe_Art_4, 1, 1)
        Auswahl_Antriebe_Art_4.Items.Add(MySprache(My.Settings.Beschriftung_Antriebe_Art_3))
        SetItemData(Auswahl_Antriebe_Art_4, 2, 2)

        Select Case EnEV
            Case 8, 10, 12, 14
                ' Hallenheizung_Art 
                Auswahl_Hallenheizung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Warmluftheizung))
                SetItemData(Auswahl_Hallenheizung_Art_5, 0, 0)
                Auswahl_Hallenheizung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallenheizung_Art_2))
                SetItemData(Auswahl_Hallenheizung_Art_5, 1, 1)
                Auswahl_Hallenheizung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallenheizung_Art_3))
                SetItemData(Auswahl_Hallenheizung_Art_5, 2, 2)
                Auswahl_Hallenheizung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallenheizung_Art_4))
                SetItemData(Auswahl_Hallenheizung_Art_5, 3, 3)

                ' Regelung 
                Auswahl_Regelung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_ungeregelt))
                SetItemData(Auswahl_Regelung_Art_5, 0, 0)
                Auswahl_Regelung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_10))
                SetItemData(Auswahl_Regelung_Art_5, 1, 1)
                Auswahl_Regelung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_4))
                SetItemData(Auswahl_Regelung_Art_5, 2, 3)
                Auswahl_Regelung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_5))
                SetItemData(Auswahl_Regelung_Art_5, 3, 4)
                Auswahl_Regelung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_6))
                SetItemData(Auswahl_Regelung_Art_5, 4, 5)

                ' Raumhoehe auswahl
                Auswahl_Raumhoehe_5.Items.Add("4 m")
                SetItemData(Auswahl_Raumhoehe_5, 0, 4)
                Auswahl_Raumhoehe_5.Items.Add("5 m")
                SetItemData(Auswahl_Raumhoehe_5, 1, 5)
                Auswahl_Raumhoehe_5.Items.Add("6 m")
                SetItemData(Auswahl_Raumhoehe_5, 2, 6)
                Auswahl_Raumhoehe_5.Items.Add("7 m")
                SetItemData(Auswahl_Raumhoehe_5, 3, 7)
                Auswahl_Raumhoehe_5.Items.Add("8 m")
                SetItemData(Auswahl_Raumhoehe_5, 4, 8)
                Auswahl_Raumhoehe_5.Items.Add("9 m")
                SetItemData(Auswahl_Raumhoehe_5, 5, 9)
                Auswahl_Raumhoehe_5.Items.Add("10 m")
                SetItemData(Auswahl_Raumhoehe_5, 6, 10)
                Auswahl_Raumhoehe_5.Items.Add("11 m")
                SetItemData(Auswahl_Raumhoehe_5, 7, 11)
                Auswahl_Raumhoehe_5.Items.Add("12 m")
                SetItemData(Auswahl_Raumhoehe_5, 8, 12)
                Auswahl_Raumhoehe_5.Items.Add("13 m")
                SetItemData(Auswahl_Raumhoehe_5, 9, 13)
                Auswahl_Raumhoehe_5.Items.Add("14 m")
                SetItemData(Auswahl_Raumhoehe_5, 10, 14)
                Auswahl_Raumhoehe_5.Items.Add("15 m")
                SetItemData(Auswahl_Raumhoehe_5, 11, 15)
                Auswahl_Raumhoehe_5.Items.Add("16 m")
                SetItemData(Auswahl_Raumhoehe_5, 12, 16)
                Auswahl_Raumhoehe_5.Items.Add("17 m")
                SetItemData(Auswahl_Raumhoehe_5, 13, 17)
                Auswahl_Raumhoehe_5.Items.Add("18 m")
                SetItemData(Auswahl_Raumhoehe_5, 14, 18)
                Auswahl_Raumhoehe_5.Items.Add("19 m")
                SetItemData(Auswahl_Raumhoehe_5, 15, 19)
                Auswahl_Raumhoehe_5.Items.Add("20 m")
                SetItemData(Auswahl_Raumhoehe_5, 16, 20)

                ' Hallenart 
                Auswahl_Hallenheizung_Hilfsenergie_System_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallensystem_1))
                SetItemData(Auswahl_Hallenheizung_Hilfsenergie_System_5, 0, 0)
                Auswahl_Hallenheizung_Hilfsenergie_System_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallensystem_2))
                SetItemData(Auswahl_Hallenheizung_Hilfsenergie_System_5, 1, 1)

                Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallensystem_dezentral_0))
                SetItemData(Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5, 0, 0)
                Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallensystem_dezentral_1))
                SetItemData(Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5, 1, 1)
                Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallensystem_dezentral_2))
                SetItemData(Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5, 2, 2)
                Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallensystem_dezentral_3))
                SetItemData(Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5, 3, 3)
                Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallensystem_dezentral_4))
                SetItemData(Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5, 4, 4)
                Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallensystem_dezentral_5))
                SetItemData(Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5, 5, 5)
                Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallensystem_dezentral_6))
                SetItemData(Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5, 6, 6)
                Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallensystem_dezentral_7))
                SetItemData(Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5, 7, 7)
                Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallensystem_dezentral_8))
                SetItemData(Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5, 8, 8)
                Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallensystem_zentral_0))
                SetItemData(Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5, 0, 0)
                Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallensystem_zentral_1))
                SetItemData(Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5, 1, 1)
                Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallensystem_zentral_2))
                SetItemData(Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5, 2, 2)
                Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallensystem_zentral_3))
                SetItemData(Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5, 3, 3)
                Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallensystem_zentral_4))
                SetItemData(Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5, 4, 4)

                ' Hallenheizung_system
                Auswahl_Hallenheizung_System_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallenheizung_Warmluftheizung_1))
                SetItemData(Auswahl_Hallenheizung_System_5, 0, 0)
                Auswahl_Hallenheizung_System_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallenheizung_Warmluftheizung_2))
                SetItemData(Auswahl_Hallenheizung_System_5, 1, 1)

                ' Verteilung indirektes system 
                Auswahl_indirektes_System_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallenheizung_Warmluftheizung_System_1))
                SetItemData(Auswahl_indirektes_System_Art_5, 0, 0)
                Auswahl_indirektes_System_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallenheizung_Warmluftheizung_System_2))
                SetItemData(Auswahl_indirektes_System_Art_5, 1, 1)
                Auswahl_indirektes_System_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallenheizung_Warmluftheizung_System_3))
                SetItemData(Auswahl_indirektes_System_Art_5, 2, 2)
                Auswahl_indirektes_System_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallenheizung_Warmluftheizung_System_4))
                SetItemData(Auswahl_indirektes_System_Art_5, 3, 3)

                ' Verteilung Direktes system 
                Auswahl_direktes_System_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallenheizung_Warmluftheizung_System_5))
                SetItemData(Auswahl_direktes_System_Art_5, 0, 0)
                Auswahl_direktes_System_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallenheizung_Warmluftheizung_System_6))
                SetItemData(Auswahl_direktes_System_Art_5, 1, 1)

                ' Strahlungsheizung 
                ' Anordnung der Luftauslaesse 
                Label_Anordnung_Luftauslaesse_5.Visible = False
                Auswahl_Anordnung_Luftauslaesse_5.Visible = False

                ' Luftverteilung Art 
                Label_Luftverteilung_Art_5.Visible = False
                Auswahl_Luftverteilung_Art_5.Visible = False

                ' WaermestrahlersArt
                Select Case EnEV
                    Case 8, 10, 12
                        Auswahl_Waermestrahlers_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Waermestrahlers_Art_4))
                        SetItemData(Auswahl_Waermestrahlers_Art_5, 0, 0)
                        Auswahl_Waermestrahlers_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Waermestrahlers_Art_5))
                        SetItemData(Auswahl_Waermestrahlers_Art_5, 1, 1)
                        Auswahl_Waermestrahlers_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Waermestrahlers_Art_6))
                        SetItemData(Auswahl_Waermestrahlers_Art_5, 2, 2)
                        Auswahl_Waermestrahlers_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Waermestrahlers_Art_7))
                        SetItemData(Auswahl_Waermestrahlers_Art_5, 3, 3)
                        Auswahl_Waermestrahlers_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Waermestrahlers_Art_8))
                        SetItemData(Auswahl_Waermestrahlers_Art_5, 4, 4)
                        Auswahl_Waermestrahlers_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Waermestrahlers_Art_9))
                        SetItemData(Auswahl_Waermestrahlers_Art_5, 5, 5)
                        Auswahl_Waermestrahlers_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Waermestrahlers_Art_10))
                        SetItemData(Auswahl_Waermestrahlers_Art_5, 6, 6)
                    Case 14
                        Auswahl_Waermestrahlers_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Waermestrahlers_Art_4))
                        SetItemData(Auswahl_Waermestrahlers_Art_5, 0, 0)
                        Auswahl_Waermestrahlers_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Waermestrahlers_Art_11))
                        SetItemData(Auswahl_Waermestrahlers_Art_5, 1, 7)
                        Auswahl_Waermestrahlers_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Waermestrahlers_Art_12))
                        SetItemData(Auswahl_Waermestrahlers_Art_5, 2, 8)
                        Auswahl_Waermestrahlers_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Waermestrahlers_Art_5))
                        SetItemData(Auswahl_Waermestrahlers_Art_5, 3, 1)
                        Auswahl_Waermestrahlers_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Waermestrahlers_Art_6))
                        SetItemData(Auswahl_Waermestrahlers_Art_5, 4, 2)
                        Auswahl_Waermestrahlers_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Waermestrahlers_Art_7))
                        SetItemData(Auswahl_Waermestrahlers_Art_5, 5, 3)
                        Auswahl_Waermestrahlers_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Waermestrahlers_Art_8))
                        SetItemData(Auswahl_Waermestrahlers_Art_5, 6, 4)
                        Auswahl_Waermestrahlers_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Waermestrahlers_Art_9))
                        SetItemData(Auswahl_Waermestrahlers_Art_5, 7, 5)
                        Auswahl_Waermestrahlers_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Waermestrahlers_Art_10))
                        SetItemData(Auswahl_Waermestrahlers_Art_5, 8, 6)
                End Select

                ' Fussbodenheizung 
                Auswahl_Fussbodenheizung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Fussbodenheizung_Art_3))
                SetItemData(Auswahl_Fussbodenheizung_Art_5, 0, 0)
                Auswahl_Fussbodenheizung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Fussbodenheizung_Art_4))
                SetItemData(Auswahl_Fussbodenheizung_Art_5, 1, 1)
                Auswahl_Fussbodenheizung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Fussbodenheizung_Art_5))
                SetItemData(Auswahl_Fussbodenheizung_Art_5, 2, 2)
                Auswahl_Fussbodenheizung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Fussbodenheizung_Art_6))
                SetItemData(Auswahl_Fussbodenheizung_Art_5, 3, 3)
                Auswahl_Fussbodenheizung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Fussbodenheizung_Art_7))
                SetItemData(Auswahl_Fussbodenheizung_Art_5, 4, 4)
                Auswahl_Fussbodenheizung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Fussbodenheizung_Art_8))
                SetItemData(Auswahl_Fussbodenheizung_Art_5, 5, 5)
                Auswahl_Fussbodenheizung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Fussbodenheizung_Art_9))
                SetItemData(Auswahl_Fussbodenheizung_Art_5, 6, 6)

            Case 5, 6
                ' Waermeheizung neu mit alter Version .. !
                ' Hallenheizung_Art 
                Auswahl_Hallenheizung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Warmluftheizung))
                SetItemData(Auswahl_Hallenheizung_Art_5, 0, 0)
                Auswahl_Hallenheizung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallenheizung_Art_2))
                SetItemData(Auswahl_Hallenheizung_Art_5, 1, 1)
                Auswahl_Hallenheizung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallenheizung_Art_3))
                SetItemData(Auswahl_Hallenheizung_Art_5, 2, 2)
                Auswahl_Hallenheizung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallenheizung_Art_4))
                SetItemData(Auswahl_Hallenheizung_Art_5, 3, 3)

                ' Regelung 
                Auswahl_Regelung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_ungeregelt))
                SetItemData(Auswahl_Regelung_Art_5, 0, 0)
                Auswahl_Regelung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_10))
                SetItemData(Auswahl_Regelung_Art_5, 1, 1)
                Auswahl_Regelung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_3))
                SetItemData(Auswahl_Regelung_Art_5, 2, 2)
                Auswahl_Regelung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_4))
                SetItemData(Auswahl_Regelung_Art_5, 3, 3)
                Auswahl_Regelung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_5))
                SetItemData(Auswahl_Regelung_Art_5, 4, 4)
                Auswahl_Regelung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Regelung_Art_6))
                SetItemData(Auswahl_Regelung_Art_5, 5, 5)

                ' Raumhoehe auswahl
                Auswahl_Raumhoehe_5.Items.Add("4.0 m")
                SetItemData(Auswahl_Raumhoehe_5, 0, 4)
                Auswahl_Raumhoehe_5.Items.Add("6.0 m")
                SetItemData(Auswahl_Raumhoehe_5, 1, 6)
                Auswahl_Raumhoehe_5.Items.Add("8.0 m")
                SetItemData(Auswahl_Raumhoehe_5, 2, 8)
                Auswahl_Raumhoehe_5.Items.Add("10.0 m")
                SetItemData(Auswahl_Raumhoehe_5, 3, 10)
                Auswahl_Raumhoehe_5.Items.Add("12.0 m")
                SetItemData(Auswahl_Raumhoehe_5, 4, 12)
                Auswahl_Raumhoehe_5.Items.Add("15.0 m")
                SetItemData(Auswahl_Raumhoehe_5, 5, 15)
                Auswahl_Raumhoehe_5.Items.Add("20.0 m")
                SetItemData(Auswahl_Raumhoehe_5, 6, 20)

                ' Hallenart 
                Label_Hallenheizung_Hilfsenergie.Visible = False
                Label_Hallenheizung_Hilfsenergie_System_5.Visible = False
                Auswahl_Hallenheizung_Hilfsenergie_System_5.Visible = False

                Label_Hallenheizung_Hilfsenergie_Art_System_5.Visible = False
                Auswahl_Hallenheizung_Hilfsenergie_Art_System_dezentral_5.Visible = False
                Auswahl_Hallenheizung_Hilfsenergie_Art_System_zentral_5.Visible = False

                ' Hallenheizung_system
                Auswahl_Hallenheizung_System_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallenheizung_System_1))
                SetItemData(Auswahl_Hallenheizung_System_5, 0, 0)
                Auswahl_Hallenheizung_System_5.Items.Add(MySprache(My.Settings.Beschriftung_Hallenheizung_System_2))
                SetItemData(Auswahl_Hallenheizung_System_5, 1, 1)

                ' Verteilung indirektes system 
                Auswahl_Anordnung_Luftauslaesse_5.Items.Add(MySprache(My.Settings.Beschriftung_Anordnung_Luftauslaesse_1))
                SetItemData(Auswahl_Anordnung_Luftauslaesse_5, 0, 0)
                Auswahl_Anordnung_Luftauslaesse_5.Items.Add(MySprache(My.Settings.Beschriftung_Anordnung_Luftauslaesse_2))
                SetItemData(Auswahl_Anordnung_Luftauslaesse_5, 1, 1)

                ' Verteilung indirektes system 
                Auswahl_Luftverteilung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Luftverteilung_Art_1))
                SetItemData(Auswahl_Luftverteilung_Art_5, 0, 0)
                Auswahl_Luftverteilung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Luftverteilung_Art_2))
                SetItemData(Auswahl_Luftverteilung_Art_5, 1, 1)

                ' Verteilung indirektes system 
                Auswahl_indirektes_System_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_indirektes_System_Art_1))
                SetItemData(Auswahl_indirektes_System_Art_5, 0, 0)
                Auswahl_indirektes_System_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_indirektes_System_Art_2))
                SetItemData(Auswahl_indirektes_System_Art_5, 1, 1)

                ' Verteilung Direktes system 
                Auswahl_direktes_System_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_direktes_System_Art_1))
                SetItemData(Auswahl_direktes_System_Art_5, 0, 0)
                Auswahl_direktes_System_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_direktes_System_Art_2))
                SetItemData(Auswahl_direktes_System_Art_5, 1, 1)

                ' Strahlungsheizung 
                ' Waermestrahlers_Art 
                Auswahl_Waermestrahlers_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Waermestrahlers_Art_1))
                SetItemData(Auswahl_Waermestrahlers_Art_5, 0, 0)
                Auswahl_Waermestrahlers_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Waermestrahlers_Art_2))
                SetItemData(Auswahl_Waermestrahlers_Art_5, 1, 1)
                Auswahl_Waermestrahlers_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Waermestrahlers_Art_3))
                SetItemData(Auswahl_Waermestrahlers_Art_5, 2, 2)

                ' Fussbodenheizung 
                Auswahl_Fussbodenheizung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Fussbodenheizung_Art_1))
                SetItemData(Auswahl_Fussbodenheizung_Art_5, 0, 0)
                Auswahl_Fussbodenheizung_Art_5.Items.Add(MySprache(My.Settings.Beschriftung_Fussbodenheizung_Art_2))
                SetItemData(Auswahl_Fussbodenheizung_Art_5, 1, 1)
        End Select

        ' Auswahl Art der Berechnung -----------------------------------------------------------
        ' Verteilung Heizung 
        Select Case EnEV
            Case 5, 6
                Auswahl_Art_Berechnung.Items.Add("I Etagenringtyp")
                SetItemData(Auswahl_Art_Berechnung, 0, 0)
                Auswahl_Art_Berechnung.Items.Add("II Etagenverteilertyp")
                SetItemData(Auswahl_Art_Berechnung, 1, 1)
                Auswahl_Art_Berechnung.Items.Add("III Steigestrangtyp")
                SetItemData(Auswahl_Art_Berechnung, 2, 2)
                Auswahl_Art_Berechnung.Items.Add("IV Strahlungs- und Luftheizung")
                SetItemData(Auswahl_Art_Berechnung, 3, 3)
            Case 8, 10, 12, 14
                Auswahl_Art_Berechnung.Items.Add("I Etagenringtyp")
                SetItemData(Auswahl_Art_Berechnung, 0, 0)
                Auswahl_Art_Berechnung.Items.Add("IIa Etagenverteilertyp (HK)")
                SetItemData(Auswahl_Art_Berechnung, 1, 1)
                Auswahl_Art_Berechnung.Items.Add("IIb Etagenverteilertyp (FBH)")
                SetItemData(Auswahl_Art_Berechnung, 2, 4)
                Auswahl_Art_Berechnung.Items.Add("III Steigestrangtyp")
                SetItemData(Auswahl_Art_Berechnung, 3, 2)
                Auswahl_Art_Berechnung.Items.Add("IV Strahlungs- und Luftheizung")
                SetItemData(Auswahl_Art_Berechnung, 4, 3)
        End Select

        Auswahl_Gruppe_Berechnung.Items.Add(MySprache(My.Settings.Beschriftung_Verteilung_HZ_Gruppe_1))
        SetItemData(Auswahl_Gruppe_Berechnung, 0, 0)
        Auswahl_Gruppe_Berechnung.Items.Add(MySprache(My.Settings.Beschriftung_Verteilung_HZ_Gruppe_2))
        SetItemData(Auswahl_Gruppe_Berechnung, 1, 1)
        Auswahl_Gruppe_Berechnung.Items.Add(MySprache(My.Settings.Beschriftung_Verteilung_HZ_Gruppe_3))
        SetItemData(Auswahl_Gruppe_Berechnung, 2, 2)
        Auswahl_Gruppe_Berechnung.Items.Add(MySprache(My.Settings.Beschriftung_Verteilung_HZ_Gruppe_4))
        SetItemData(Auswahl_Gruppe_Berechnung, 3, 3)
        Auswahl_Gruppe_Berechnung.Items.Add(MySprache(My.Settings.Beschriftung_Verteilung_HZ_Gruppe_5))
        SetItemData(Auswahl_Gruppe_Berechnung, 4, 4)

        ' Auswahl Art der Netzform ----------------------------------------------------------
        Auswahl_Netzform.Items.Add(MySprache(My.Settings.Beschriftung_Netzform_1))
        SetItemData(Auswahl_Netzform, 0, 0)
        Auswahl_Netzform.Items.Add(MySprache(My.Settings.Beschriftung_Netzform_2))
        SetItemData(Auswahl_Netzform, 1, 1)
        Auswahl_Netzform.Items.Add(MySprache(My.Settings.Beschriftung_Netzform_3))
        SetItemData(Auswahl_Netzform, 2, 2)

        ' Auswahl hydraulischer Abzugleich ************
        Auswahl_hydraulischer_Abgleich.Items.Add(MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_3))
        SetItemData(Auswahl_hydraulischer_Abgleich, 0, 0)
        Auswahl_hydraulischer_Abgleich.Items.Add(MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_4))
        SetItemData(Auswahl_hydraulischer_Abgleich, 1, 1)
        Auswahl_hydraulischer_Abgleich.Items.Add(MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_5))
        SetItemData(Auswahl_hydraulischer_Abgleich, 2, 2)
        Auswahl_hydraulischer_Abgleich.Items.Add(MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_6))
        SetItemData(Auswahl_hydraulischer_Abgleich, 3, 3)
        Auswahl_hydraulischer_Abgleich.Items.Add(MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_7))
        SetItemData(Auswahl_hydraulischer_Abgleich, 4, 4)

        ' Auswahl hydraulischer Abzugleich: 1-Rohr-Kasten System ************
        Auswahl_hydraulischer_Abgleich_Ein_Rohr_System.Items.Add(MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_1))
        SetItemData(Auswahl_hydraulischer_Abgleich_Ein_Rohr_System, 0, 0)
        Auswahl_hydraulischer_Abgleich_Ein_Rohr_System.Items.Add(MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_2))
        SetItemData(Auswahl_hydraulischer_Abgleich_Ein_Rohr_System, 1, 1)
        Auswahl_hydraulischer_Abgleich_Ein_Rohr_System.Items.Add(MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_3))
        SetItemData(Auswahl_hydraulischer_Abgleich_Ein_Rohr_System, 2, 2)
        Auswahl_hydraulischer_Abgleich_Ein_Rohr_System.Items.Add(MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_4))
        SetItemData(Auswahl_hydraulischer_Abgleich_Ein_Rohr_System, 3, 3)
        Auswahl_hydraulischer_Abgleich_Ein_Rohr_System.Items.Add(MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_Ein_Rohr_System_5))
        SetItemData(Auswahl_hydraulischer_Abgleich_Ein_Rohr_System, 4, 4)

        ' Auswahl hydraulischer Abzugleich: 2-Rohr-Kasten System ************
        Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System.Items.Add(MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_1))
        SetItemData(Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System, 0, 0)
        Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System.Items.Add(MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_2))
        SetItemData(Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System, 1, 1)
        Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System.Items.Add(MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_3))
        SetItemData(Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System, 2, 2)
        Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System.Items.Add(MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_4))
        SetItemData(Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System, 3, 3)
        Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System.Items.Add(MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich_Zwei_Rohr_System_5))
        SetItemData(Auswahl_hydraulischer_Abgleich_Zwei_Rohr_System, 4, 4)

        ' Anzahl der Heizkörper je Zone ************
        Auswahl_Anzahl_Heizkoerper.Items.Add(MySprache(My.Settings.Beschriftung_Anzahl_Heizkoerper_1))
        SetItemData(Auswahl_Anzahl_Heizkoerper, 0, 0)
        Auswahl_Anzahl_Heizkoerper.Items.Add(MySprache(My.Settings.Beschriftung_Anzahl_Heizkoerper_2))
        SetItemData(Auswahl_Anzahl_Heizkoerper, 1, 1)

        ' Art der Verteilleitung *********
        Auswahl_Verteilleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Verteilleitungen_1))
        SetItemData(Auswahl_Verteilleitungen, 0, 0)
        Auswahl_Verteilleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Verteilleitungen_2))
        SetItemData(Auswahl_Verteilleitungen, 1, 1)
        Auswahl_Verteilleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Verteilleitungen_3))
        SetItemData(Auswahl_Verteilleitungen, 2, 2)
        Auswahl_Verteilleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Verteilleitungen_4))
        SetItemData(Auswahl_Verteilleitungen, 3, 3)

        ' Art der Verteilleitung *********
        Auswahl_Verteilleitungen_Zone.Items.Add(MySprache(My.Settings.Beschriftung_Verteilleitungen_Zone_1))
        SetItemData(Auswahl_Verteilleitungen_Zone, 0, 0)
        Auswahl_Verteilleitungen_Zone.Items.Add(MySprache(My.Settings.Beschriftung_Verteilleitungen_Zone_2))
        SetItemData(Auswahl_Verteilleitungen_Zone, 1, 1)
        Auswahl_Verteilleitungen_Zone.Items.Add(MySprache(My.Settings.Beschriftung_Verteilleitungen_Zone_3))
        SetItemData(Auswahl_Verteilleitungen_Zone, 2, 2)


        ' Art der Strangleitung *********
        Auswahl_Strangleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Strangleitungen_1))
        SetItemData(Auswahl_Strangleitungen, 0, 0)
        Auswahl_Strangleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Strangleitungen_2))
        SetItemData(Auswahl_Strangleitungen, 1, 1)
        Auswahl_Strangleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Strangleitungen_3))
        SetItemData(Auswahl_Strangleitungen, 2, 2)
        Auswahl_Strangleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Strangleitungen_4))
        SetItemData(Auswahl_Strangleitungen, 3, 3)
        Auswahl_Strangleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Strangleitungen_5))
        SetItemData(Auswahl_Strangleitungen, 4, 4)
        Auswahl_Strangleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Strangleitungen_6))
        SetItemData(Auswahl_Strangleitungen, 5, 5)
        Auswahl_Strangleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Strangleitungen_7))
        SetItemData(Auswahl_Strangleitungen, 6, 6)
        Auswahl_Strangleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Strangleitungen_8))
        SetItemData(Auswahl_Strangleitungen, 7, 7)
        Auswahl_Strangleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Strangleitungen_9))
        SetItemData(Auswahl_Strangleitungen, 8, 8)
        Auswahl_Strangleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Strangleitungen_10))
        SetItemData(Auswahl_Strangleitungen, 9, 9)
        Auswahl_Strangleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Strangleitungen_11))
        SetItemData(Auswahl_Strangleitungen, 10, 10)


        ' Art der Anbindeleitung an dem Verteilsystem *********
        Auswahl_Anbindeleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Stichleitungen_1))
        SetItemData(Auswahl_Anbindeleitungen, 0, 0)
        Auswahl_Anbindeleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Stichleitungen_2))
        SetItemData(Auswahl_Anbindeleitungen, 1, 1)
        Auswahl_Anbindeleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Stichleitungen_3))
        SetItemData(Auswahl_Anbindeleitungen, 2, 2)
        Auswahl_Anbindeleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Stichleitungen_4))
        SetItemData(Auswahl_Anbindeleitungen, 3, 3)
        Auswahl_Anbindeleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Stichleitungen_5))
        SetItemData(Auswahl_Anbindeleitungen, 4, 4)
        Auswahl_Anbindeleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Stichleitungen_6))
        SetItemData(Auswahl_Anbindeleitungen, 5, 5)
        Auswahl_Anbindeleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Stichleitungen_7))
        SetItemData(Auswahl_Anbindeleitungen, 6, 6)
        Auswahl_Anbindeleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Stichleitungen_8))
        SetItemData(Auswahl_Anbindeleitungen, 7, 7)

        ' Art der Heizungspumpe *********
        Auswahl_Auslegung_Heizungspumpe.Items.Add(MySprache(My.Settings.Beschriftung_Auslegung_Heizungspumpe_1))
        SetItemData(Auswahl_Auslegung_Heizungspumpe, 0, 0)
        Auswahl_Auslegung_Heizungspumpe.Items.Add(MySprache(My.Settings.Beschriftung_Auslegung_Heizungspumpe_2))
        SetItemData(Auswahl_Auslegung_Heizungspumpe, 1, 1)

        ' Pumpenregelung *********
        Auswahl_Pumpenregelung.Items.Add(MySprache(My.Settings.Beschriftung_ungeregelt))
        SetItemData(Auswahl_Pumpenregelung, 0, 0)
        Auswahl_Pumpenregelung.Items.Add(MySprache(My.Settings.Beschriftung_Pumpenregelung_2))
        SetItemData(Auswahl_Pumpenregelung, 1, 1)
        Auswahl_Pumpenregelung.Items.Add(MySprache(My.Settings.Beschriftung_Pumpenregelung_3))
        SetItemData(Auswahl_Pumpenregelung, 2, 2)

        ' Art der Pumpenmanagement *********
        Auswahl_Pumpenmanagement.Items.Add(MySprache(My.Settings.Beschriftung_Pumpenmanagement_1))
        SetItemData(Auswahl_Pumpenmanagement, 0, 0)
        Auswahl_Pumpenmanagement.Items.Add(MySprache(My.Settings.Beschriftung_Pumpenmanagement_2))
        SetItemData(Auswahl_Pumpenmanagement, 1, 1)
        Auswahl_Pumpenmanagement.Items.Add(MySprache(My.Settings.Beschriftung_Pumpenmanagement_3))
        SetItemData(Auswahl_Pumpenmanagement, 2, 2)

        ' durchgehende Betriebsweise *********
        Auswahl_intermittierende_Betriebsweise.Items.Add(MySprache(My.Settings.Beschriftung_intermittierende_Betriebsweise_1))
        SetItemData(Auswahl_intermittierende_Betriebsweise, 0, 0)
        Auswahl_intermittierende_Betriebsweise.Items.Add(MySprache(My.Settings.Beschriftung_intermittierende_Betriebsweise_2))
        SetItemData(Auswahl_intermittierende_Betriebsweise, 1, 1)

        Select Case EnEV
            Case 5, 6
                Label_Wasserinhalt_kleiner_150.Visible = True
                Check_Wasserinhalt_kleiner_150.Visible = True
            Case 8, 10, 12, 14
                Label_Wasserinhalt_kleiner_150.Visible = False
                Check_Wasserinhalt_kleiner_150.Visible = False
        End Select

        Select Case EnEV
            Case 5, 6, 8, 10, 12
                Label_Energieeffizienzindex_Pumpe_EEI.Visible = False
                Check_Energieeffizienzindex_Pumpe_EEI.Visible = False
                Text_Energieeffizienzindex_Pumpe_EEI.Visible = False
            Case 14
                Label_Energieeffizienzindex_Pumpe_EEI.Visible = True
                Check_Energieeffizienzindex_Pumpe_EEI.Visible = True
                Text_Energieeffizienzindex_Pumpe_EEI.Visible = True
        End Select

        'Art Speicherung **************************************************************
        Auswahl_Speichertyp.Items.Add(MySprache(My.Settings.Beschriftung_Speichertyp_Hz_1))
        SetItemData(Auswahl_Speichertyp, 0, 0)
        Auswahl_Speichertyp.Items.Add(MySprache(My.Settings.Beschriftung_Speichertyp_Hz_2))
        SetItemData(Auswahl_Speichertyp, 1, 1)

        ' Zone auswaehlen fuer den Speicher 
        j = 0
        Auswahl_Speicher_Zone.Items.Add(MySprache(My.Settings.Beschriftung_Aufstellung_unbeheizte_Bereich))
        SetItemData(Auswahl_Speicher_Zone, j, 0)
        j = 1
        For i = 1 To VB_Anzahl_Zonen
            If VB_Zonen(i).Aktiv = True Then
                Auswahl_Speicher_Zone.Items.Add(MySprache(My.Settings.Beschriftung_Zone) & " " & i & " (" & VB_Zonen(i).Bezeichnung & ")")
                SetItemData(Auswahl_Speicher_Zone, j, i)
                j = j + 1
            End If
        Next i

        ' Anlagengroesse
        Auswahl_Solar_Anlagengroesse.Items.Add(MySprache(My.Settings.Beschriftung_Solar_Anlagengroesse_1))
        SetItemData(Auswahl_Solar_Anlagengroesse, 0, 0)
        Auswahl_Solar_Anlagengroesse.Items.Add(MySprache(My.Settings.Beschriftung_Solar_Anlagengroesse_2))
        SetItemData(Auswahl_Solar_Anlagengroesse, 1, 1)

        ' Kollektortyp
        Auswahl_Solar_Kollektortyp.Items.Add(MySprache(My.Settings.Beschriftung_Solar_Kollektortyp_1))
        SetItemData(Auswahl_Solar_Kollektortyp, 0, 0)
        Auswahl_Solar_Kollektortyp.Items.Add(MySprache(My.Settings.Beschriftung_Solar_Kollektortyp_2))
        SetItemData(Auswahl_Solar_Kollektortyp, 1, 1)

        ' Anlagenart
        Auswahl_Solar_Anlagenart.Items.Add(MySprache(My.Settings.Beschriftung_Solar_Anlagenart_3))
        SetItemData(Auswahl_Solar_Anlagenart, 0, 0)

        ' Baujahr
        Auswahl_Solar_Baujahr.Items.Add("vor 1990")
        SetItemData(Auswahl_Solar_Baujahr, 0, 0)
        Auswahl_Solar_Baujahr.Items.Add("1990-1998")
        SetItemData(Auswahl_Solar_Baujahr, 1, 1)
        Auswahl_Solar_Baujahr.Items.Add("nach 1998")
        SetItemData(Auswahl_Solar_Baujahr, 2, 2)

        ' Neigung
        Auswahl_Solar_Neigung.Items.Add("0°")
        SetItemData(Auswahl_Solar_Neigung, 0, 0)
        Auswahl_Solar_Neigung.Items.Add("15°")
        SetItemData(Auswahl_Solar_Neigung, 1, 15)
        Auswahl_Solar_Neigung.Items.Add("25°")
        SetItemData(Auswahl_Solar_Neigung, 2, 25)
        Auswahl_Solar_Neigung.Items.Add("30°")
        SetItemData(Auswahl_Solar_Neigung, 3, 30)
        Auswahl_Solar_Neigung.Items.Add("45°")
        SetItemData(Auswahl_Solar_Neigung, 4, 45)
        Auswahl_Solar_Neigung.Items.Add("60°")
        SetItemData(Auswahl_Solar_Neigung, 5, 60)
        Auswahl_Solar_Neigung.Items.Add("75°")
        SetItemData(Auswahl_Solar_Neigung, 6, 75)
        Auswahl_Solar_Neigung.Items.Add("90°")
        SetItemData(Auswahl_Solar_Neigung, 7, 90)

        ' Ausrichtung
        Auswahl_Solar_Ausrichtung.Items.Add("-90° (Ost)")
        SetItemData(Auswahl_Solar_Ausrichtung, 0, -90)
        Auswahl_Solar_Ausrichtung.Items.Add("-67.5°")
        SetItemData(Auswahl_Solar_Ausrichtung, 1, -68)
        Auswahl_Solar_Ausrichtung.Items.Add("-60°")
        SetItemData(Auswahl_Solar_Ausrichtung, 2, -60)
        Auswahl_Solar_Ausrichtung.Items.Add("-45° (Süd-Ost)")
        SetItemData(Auswahl_Solar_Ausrichtung, 3, -45)
        Auswahl_Solar_Ausrichtung.Items.Add("-40°")
        SetItemData(Auswahl_Solar_Ausrichtung, 4, -40)
        Auswahl_Solar_Ausrichtung.Items.Add("-22.5°")
        SetItemData(Auswahl_Solar_Ausrichtung, 5, -22)
        Auswahl_Solar_Ausrichtung.Items.Add("-20°")
        SetItemData(Auswahl_Solar_Ausrichtung, 6, -20)
        Auswahl_Solar_Ausrichtung.Items.Add("0° (Süd)")
        SetItemData(Auswahl_Solar_Ausrichtung, 7, 0)
        Auswahl_Solar_Ausrichtung.Items.Add("20°")
        SetItemData(Auswahl_Solar_Ausrichtung, 8, 20)
        Auswahl_Solar_Ausrichtung.Items.Add("22.5°")
        SetItemData(Auswahl_Solar_Ausrichtung, 9, 22)
        Auswahl_Solar_Ausrichtung.Items.Add("40°")
        SetItemData(Auswahl_Solar_Ausrichtung, 10, 40)
        Auswahl_Solar_Ausrichtung.Items.Add("45° (Süd/West)")
        SetItemData(Auswahl_Solar_Ausrichtung, 11, 45)
        Auswahl_Solar_Ausrichtung.Items.Add("60°")
        SetItemData(Auswahl_Solar_Ausrichtung, 12, 60)
        Auswahl_Solar_Ausrichtung.Items.Add("67.5°")
        SetItemData(Auswahl_Solar_Ausrichtung, 13, 68)
        Auswahl_Solar_Ausrichtung.Items.Add("90° (West)")
        SetItemData(Auswahl_Solar_Ausrichtung, 14, 90)

        '----------------------------------------------
        Auswahl_Auslegungstemperaturen.Items.Add("70/55 °C")
        SetItemData(Auswahl_Auslegungstemperaturen, 0, 0)
        Auswahl_Auslegungstemperaturen.Items.Add("55/45 °C")
        SetItemData(Auswahl_Auslegungstemperaturen, 1, 1)
        Auswahl_Auslegungstemperaturen.Items.Add("35/28 °C")
        SetItemData(Auswahl_Auslegungstemperaturen, 2, 2)
        '----------------------------------------------

        'Art WW -Erzeuger **************************************************************
        i = 0
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_1))
        SetItemData(Auswahl_Erzeuger_Typ, i, 1)
        i = i + 1
        ' Wasserheizer gas/oel 
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_2))
        SetItemData(Auswahl_Erzeuger_Typ, i, 2)
        i = i + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_3))
        SetItemData(Auswahl_Erzeuger_Typ, i, 3)
        i = i + 1
        ' elektrischer Durchlauhferhitzer bis 3.5 kW 
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4))
        SetItemData(Auswahl_Erzeuger_Typ, i, 4)
        i = i + 1
        ' Waermepumpen 
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_5))
        SetItemData(Auswahl_Erzeuger_Typ, i, 5)
        i = i + 1
        ' Anschluss an den Heizkesseln 
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_6))
        SetItemData(Auswahl_Erzeuger_Typ, i, 6)
        i = i + 1
        ' direkt beheizter Warmwasserspeicher/ Brenner 
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_7))
        SetItemData(Auswahl_Erzeuger_Typ, i, 7)
        i = i + 1
        '  Kombi Heizung Wasserheizung 
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_8))
        SetItemData(Auswahl_Erzeuger_Typ, i, 8)
        i = i + 1
        '  Elektrowärmeerzeuger 
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_9))
        SetItemData(Auswahl_Erzeuger_Typ, i, 9)
        i = i + 1
        '  Gasfarmen Nennleistung 4-50 kW 
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_10))
        SetItemData(Auswahl_Erzeuger_Typ, i, 10)
        i = i + 1
        '  Gasfarmen mit Kraftwaermekopplung 
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_11))
        SetItemData(Auswahl_Erzeuger_Typ, i, 11)
        i = i + 1
        ' EnEV 2016 
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_13))
        SetItemData(Auswahl_Erzeuger_Typ, i, 13)
        i = i + 1
        '  externe Warmwasserbereitung 
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_14))
        SetItemData(Auswahl_Erzeuger_Typ, i, 14)
        i = i + 1
        '  Holzvergaserkessel 
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_15))
        SetItemData(Auswahl_Erzeuger_Typ, i, 15)
        i = i + 1
        '  Gasfarmen mit Wasserheizer 
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_16))
        SetItemData(Auswahl_Erzeuger_Typ, i, 16)
        i = i + 1
        '  Gasfarmen Nennleistung 4-50 kW  *******************
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_30))
        SetItemData(Auswahl_Erzeuger_Typ, i, 30)
        i = i + 1
        '  Gasfarmen Nennleistung 4-70 kW  *******************
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_31))
        SetItemData(Auswahl_Erzeuger_Typ, i, 31)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_32))
        SetItemData(Auswahl_Erzeuger_Typ, i, 32)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_33))
        SetItemData(Auswahl_Erzeuger_Typ, i, 33)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_34))
        SetItemData(Auswahl_Erzeuger_Typ, i, 34)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_35))
        SetItemData(Auswahl_Erzeuger_Typ, i, 35)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_36))
        SetItemData(Auswahl_Erzeuger_Typ, i, 36)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_37))
        SetItemData(Auswahl_Erzeuger_Typ, i, 37)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_38))
        SetItemData(Auswahl_Erzeuger_Typ, i, 38)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_40))
        SetItemData(Auswahl_Erzeuger_Typ, i, 40)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_41))
        SetItemData(Auswahl_Erzeuger_Typ, i, 41)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_42))
        SetItemData(Auswahl_Erzeuger_Typ, i, 42)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_43))
        SetItemData(Auswahl_Erzeuger_Typ, i, 43)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_44))
        SetItemData(Auswahl_Erzeuger_Typ, i, 44)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_20))
        SetItemData(Auswahl_Erzeuger_Typ, i, 20)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_23))
        SetItemData(Auswahl_Erzeuger_Typ, i, 23)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_50))
        SetItemData(Auswahl_Erzeuger_Typ, i, 50)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_51))
        SetItemData(Auswahl_Erzeuger_Typ, i, 51)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_52))
        SetItemData(Auswahl_Erzeuger_Typ, i, 52)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_53))
        SetItemData(Auswahl_Erzeuger_Typ, i, 53)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_54))
        SetItemData(Auswahl_Erzeuger_Typ, i, 54)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_55))
        SetItemData(Auswahl_Erzeuger_Typ, i, 55)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_56))
        SetItemData(Auswahl_Erzeuger_Typ, i, 56)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_57))
        SetItemData(Auswahl_Erzeuger_Typ, i, 57)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_62))
        SetItemData(Auswahl_Erzeuger_Typ, i, 62)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_63))
        SetItemData(Auswahl_Erzeuger_Typ, i, 63)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_64))
        SetItemData(Auswahl_Erzeuger_Typ, i, 64)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_75))
        SetItemData(Auswahl_Erzeuger_Typ, i, 75)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_76))
        SetItemData(Auswahl_Erzeuger_Typ, i, 76)
        i = i + 1

        ' Nutzfläche kleiner 2000 m2 
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_77))
        SetItemData(Auswahl_Erzeuger_Typ, i, 77)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_80))
        SetItemData(Auswahl_Erzeuger_Typ, i, 80)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_81))
        SetItemData(Auswahl_Erzeuger_Typ, i, 81)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_82))
        SetItemData(Auswahl_Erzeuger_Typ, i, 82)
        i = i + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_85))
        SetItemData(Auswahl_Erzeuger_Typ, i, 85)
        i = i + 1

        ' H-Wert bei Blockheiz.  
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_100))
        SetItemData(Auswahl_Erzeuger_Typ, i, 100)
        i = i + 1

        Select Case EnEV
            Case 5, 6, 8, 10, 12
                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_125))
                SetItemData(Auswahl_Erzeuger_Typ, i, 125)
                i = i + 1

                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_126))
                SetItemData(Auswahl_Erzeuger_Typ, i, 126)
                i = i + 1

                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_127))
                SetItemData(Auswahl_Erzeuger_Typ, i, 127)
                i = i + 1

                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_128))
                SetItemData(Auswahl_Erzeuger_Typ, i, 128)
            Case 14
                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_125))
                SetItemData(Auswahl_Erzeuger_Typ, i, 125)
                i = i + 1

                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_126))
                SetItemData(Auswahl_Erzeuger_Typ, i, 126)
                i = i + 1

                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_127))
                SetItemData(Auswahl_Erzeuger_Typ, i, 127)
                i = i + 1

                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_133))
                SetItemData(Auswahl_Erzeuger_Typ, i, 133)
                i = i + 1

                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_128))
                SetItemData(Auswahl_Erzeuger_Typ, i, 128)
                i = i + 1

                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_134))
                SetItemData(Auswahl_Erzeuger_Typ, i, 134)
                i = i + 1

                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_129))
                SetItemData(Auswahl_Erzeuger_Typ, i, 129)
                i = i + 1

                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_130))
                SetItemData(Auswahl_Erzeuger_Typ, i, 130)
                i = i + 1

                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_131))
                SetItemData(Auswahl_Erzeuger_Typ, i, 131)
                i = i + 1

                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_132))
                SetItemData(Auswahl_Erzeuger_Typ, i, 132)
        End Select

        ' Art des Brennstoffe  
        j = 0
        For i = 0 To VB_Anzahl_Primaerenergiefaktoren
            If VB_Konstante.Primaerenergiefaktor(i).Anzeigen Then
                Auswahl_Erzeuger_Brennstoff.Items.Add(VB_Konstante.Primaerenergiefaktor(i).Name)
                SetItemData(Auswahl_Erzeuger_Brennstoff, j, i)
                j = j + 1
            End If
        Next i

        ' Speicheraufstellung Zone auswaehlen 
        j = 0
        Auswahl_Erzeuger_Zone.Items.Add(MySprache(My.Settings.Beschriftung_Aufstellung_unbeheizte_Bereich))
        SetItemData(Auswahl_Erzeuger_Zone, j, 0)
        j = 1
        For i = 1 To VB_Anzahl_Zonen
            If VB_Zonen(i).Aktiv = True Then
                Auswahl_Erzeuger_Zone.Items.Add(MySprache(My.Settings.Beschriftung_Zone) & " " & i & " (" & VB_Zonen(i).Bezeichnung & ")")
                SetItemData(Auswahl_Erzeuger_Zone, j, i)
                j = j + 1
            End If
        Next i

        ' Gleicher Erzeuger fuer Warmwasser und Heizung
        Auswahl_Gleicher_Erzeuger_Warmwasser.Items.Add(MySprache(My.Settings.Beschriftung_Gleicher_Erzeuger_1))
        SetItemData(Auswahl_Gleicher_Erzeuger_Warmwasser, 0, 0)
        Auswahl_Gleicher_Erzeuger_Warmwasser.Items.Add(MySprache(My.Settings.Beschriftung_Gleicher_Erzeuger_2))
        SetItemData(Auswahl_Gleicher_Erzeuger_Warmwasser, 1, 1)
        Auswahl_Gleicher_Erzeuger_Warmwasser.Items.Add(MySprache(My.Settings.Beschriftung_Gleicher_Erzeuger_3))
        SetItemData(Auswahl_Gleicher_Erzeuger_Warmwasser, 2, 2)

        ' Hausstation 
        Auswahl_Fernwaerme_Hausstation.Items.Add(MySprache(My.Settings.Beschriftung_Fernwaerme_Hausstation_1))
        SetItemData(Auswahl_Fernwaerme_Hausstation, 0, 0)
        Auswahl_Fernwaerme_Hausstation.Items.Add(MySprache(My.Settings.Beschriftung_Fernwaerme_Hausstation_2))
        SetItemData(Auswahl_Fernwaerme_Hausstation, 1, 1)
        Auswahl_Fernwaerme_Hausstation.Items.Add(MySprache(My.Settings.Beschriftung_Fernwaerme_Hausstation_3))
        SetItemData(Auswahl_Fernwaerme_Hausstation, 2, 2)
        Auswahl_Fernwaerme_Hausstation.Items.Add(MySprache(My.Settings.Beschriftung_Fernwaerme_Hausstation_4))
        SetItemData(Auswahl_Fernwaerme_Hausstation, 3, 3)

        ' Daemmklasse 
        Auswahl_Fernwaerme_Daemmklasse.Items.Add(MySprache(My.Settings.Beschriftung_Fernwaerme_Daemmklasse_1))
        SetItemData(Auswahl_Fernwaerme_Daemmklasse, 0, 0)
        Auswahl_Fernwaerme_Daemmklasse.Items.Add(MySprache(My.Settings.Beschriftung_Fernwaerme_Daemmklasse_2))
        SetItemData(Auswahl_Fernwaerme_Daemmklasse, 1, 1)
        Auswahl_Fernwaerme_Daemmklasse.Items.Add(MySprache(My.Settings.Beschriftung_Fernwaerme_Daemmklasse_3))
        SetItemData(Auswahl_Fernwaerme_Daemmklasse, 2, 2)
        Auswahl_Fernwaerme_Daemmklasse.Items.Add(MySprache(My.Settings.Beschriftung_Fernwaerme_Daemmklasse_4))
        SetItemData(Auswahl_Fernwaerme_Daemmklasse, 3, 3)

        ' Hausuebergabestation 
        Auswahl_Hausuebergabestation.Items.Add(MySprache(My.Settings.Beschriftung_Hausuebergabestation_1))
        SetItemData(Auswahl_Hausuebergabestation, 0, 0)
        Auswahl_Hausuebergabestation.Items.Add(MySprache(My.Settings.Beschriftung_Hausuebergabestation_2))
        SetItemData(Auswahl_Hausuebergabestation, 1, 1)

        ' Vorlauftemperaturregelung 
        Auswahl_Vorlauftemperaturregelung.Items.Add(MySprache(My.Settings.Beschriftung_Vorlauftemperaturregelung_1))
        SetItemData(Auswahl_Vorlauftemperaturregelung, 0, 0)
        Auswahl_Vorlauftemperaturregelung.Items.Add(MySprache(My.Settings.Beschriftung_Vorlauftemperaturregelung_2))
        SetItemData(Auswahl_Vorlauftemperaturregelung, 1, 1)

        ' Waermepumpe ***************************************************************************
        ' Betriebsmodus 
        Select Case EnEV
            Case 5, 6, 8, 10, 12
                Auswahl_Erzeuger_WP_Betriebsmodus.Items.Add(MySprache(My.Settings.Beschriftung_Erzeuger_WP_Betriebsmodus_4))
                SetItemData(Auswahl_Erzeuger_WP_Betriebsmodus, 0, 0)
                Auswahl_Erzeuger_WP_Betriebsmodus.Items.Add(MySprache(My.Settings.Beschriftung_Erzeuger_WP_Betriebsmodus_2))
                SetItemData(Auswahl_Erzeuger_WP_Betriebsmodus, 1, 1)

                '  Berechnungsart bivalent-alternativ 
                Auswahl_Erzeuger_WP_Berechnungsart.Visible = False
                Auswahl_Erzeuger_WP_Berechnungsart.Items.Add(MySprache(My.Settings.Beschriftung_Erzeuger_WP_Berechnungsart_0))
                SetItemData(Auswahl_Erzeuger_WP_Berechnungsart, 0, 0)
                Auswahl_Erzeuger_WP_Berechnungsart.SelectedIndex = 0
            Case 14
                Auswahl_Erzeuger_WP_Betriebsmodus.Items.Add(MySprache(My.Settings.Beschriftung_Erzeuger_WP_Betriebsmodus_4))
                SetItemData(Auswahl_Erzeuger_WP_Betriebsmodus, 0, 0)
                Auswahl_Erzeuger_WP_Betriebsmodus.Items.Add(MySprache(My.Settings.Beschriftung_Erzeuger_WP_Betriebsmodus_2))
                SetItemData(Auswahl_Erzeuger_WP_Betriebsmodus, 1, 1)

                '  Berechnungsart bivalent-alternativ 
                Auswahl_Erzeuger_WP_Berechnungsart.Items.Add(MySprache(My.Settings.Beschriftung_Erzeuger_WP_Berechnungsart_0))
                SetItemData(Auswahl_Erzeuger_WP_Berechnungsart, 0, 0)
                Auswahl_Erzeuger_WP_Berechnungsart.Items.Add(MySprache(My.Settings.Beschriftung_Erzeuger_WP_Berechnungsart_1))
                SetItemData(Auswahl_Erzeuger_WP_Berechnungsart, 1, 1)
        End Select

        ' Wärmepumpenheizgrenztemperatur ************************************************
        Select Case EnEV
            Case 5, 6, 8, 10, 12
                Auswahl_WP_Heizgrenztemperatur.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Heizgrenztemperatur_1))
                SetItemData(Auswahl_WP_Heizgrenztemperatur, 0, 10)
                Auswahl_WP_Heizgrenztemperatur.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Heizgrenztemperatur_2))
                SetItemData(Auswahl_WP_Heizgrenztemperatur, 1, 12)
                Auswahl_WP_Heizgrenztemperatur.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Heizgrenztemperatur_3))
                SetItemData(Auswahl_WP_Heizgrenztemperatur, 2, 15)
                Auswahl_WP_Heizgrenztemperatur.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Heizgrenztemperatur_4))
                SetItemData(Auswahl_WP_Heizgrenztemperatur, 3, 0)

            Case 14
                Auswahl_WP_Heizgrenztemperatur.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Heizgrenztemperatur_1))
                SetItemData(Auswahl_WP_Heizgrenztemperatur, 0, 10)
                Auswahl_WP_Heizgrenztemperatur.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Heizgrenztemperatur_2))
                SetItemData(Auswahl_WP_Heizgrenztemperatur, 1, 12)
                Auswahl_WP_Heizgrenztemperatur.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Heizgrenztemperatur_3))
                SetItemData(Auswahl_WP_Heizgrenztemperatur, 2, 15)
                Auswahl_WP_Heizgrenztemperatur.SelectedIndex = 1
        End Select


        ' Waermepumpenregelung ***********************************************************
        Select Case EnEV
            Case 5, 6, 8, 10, 12
                Auswahl_WP_Regelung.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Regelung_1))
                SetItemData(Auswahl_WP_Regelung, 0, 0)
                Auswahl_WP_Regelung.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Regelung_2))
                SetItemData(Auswahl_WP_Regelung, 1, 1)
                Auswahl_WP_Regelung.SelectedIndex = 0
            Case 14
                Auswahl_WP_Regelung.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Regelung_1))
                SetItemData(Auswahl_WP_Regelung, 0, 0)
                Auswahl_WP_Regelung.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Regelung_2))
                SetItemData(Auswahl_WP_Regelung, 1, 1)
        End Select

        ' Waermepumpenbaujahr **************************************************************
        Select Case EnEV
            Case 5, 6, 8, 10, 12
                Auswahl_WP_Baujahr.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Baujahr_1))
                SetItemData(Auswahl_WP_Baujahr, 0, 0)
                Auswahl_WP_Baujahr.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Baujahr_2))
                SetItemData(Auswahl_WP_Baujahr, 1, 1)
                Auswahl_WP_Baujahr.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Baujahr_3))
                SetItemData(Auswahl_WP_Baujahr, 2, 2)
                Auswahl_WP_Baujahr.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Baujahr_4))
                SetItemData(Auswahl_WP_Baujahr, 3, 3)
            Case 14
                Auswahl_WP_Baujahr.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Baujahr_5))
                SetItemData(Auswahl_WP_Baujahr, 0, 0)
                Auswahl_WP_Baujahr.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Baujahr_6))
                SetItemData(Auswahl_WP_Baujahr, 1, 1)
                Auswahl_WP_Baujahr.SelectedIndex = 1

                Auswahl_WP_Baujahr_Luft_Wasser.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Baujahr_7))
                SetItemData(Auswahl_WP_Baujahr_Luft_Wasser, 0, 0)
                Auswahl_WP_Baujahr_Luft_Wasser.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Baujahr_8))
                SetItemData(Auswahl_WP_Baujahr_Luft_Wasser, 1, 1)
                Auswahl_WP_Baujahr_Luft_Wasser.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Baujahr_9))
                SetItemData(Auswahl_WP_Baujahr_Luft_Wasser, 2, 2)
                Auswahl_WP_Baujahr_Luft_Wasser.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Baujahr_10))
                SetItemData(Auswahl_WP_Baujahr_Luft_Wasser, 3, 3)
                Auswahl_WP_Baujahr_Luft_Wasser.SelectedIndex = 3
        End Select

        ' Waermeverteilsystem ***************************************************************
        Select Case EnEV
            Case 5, 6
                Auswahl_WP_Warmeverteilsystem.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Warmeverteilsystem_1))
                SetItemData(Auswahl_WP_Warmeverteilsystem, 0, 0)
                Auswahl_WP_Warmeverteilsystem.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Warmeverteilsystem_2))
                SetItemData(Auswahl_WP_Warmeverteilsystem, 1, 1)

                ' Flaechenheizung Waermeverteilsystem **************
                Auswahl_WP_Eigenschaften_Flaechenheizung.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Eigenschaften_Flaechenheizung_1))
                SetItemData(Auswahl_WP_Eigenschaften_Flaechenheizung, 0, 0)
                Auswahl_WP_Eigenschaften_Flaechenheizung.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Eigenschaften_Flaechenheizung_2))
                SetItemData(Auswahl_WP_Eigenschaften_Flaechenheizung, 1, 1)

                ' Verlegeabstand **********************************
                Auswahl_WP_Verlegeabstand.Items.Add("10 cm")
                SetItemData(Auswahl_WP_Verlegeabstand, 0, 10)
                Auswahl_WP_Verlegeabstand.Items.Add("20 cm")
                SetItemData(Auswahl_WP_Verlegeabstand, 1, 20)
                Auswahl_WP_Verlegeabstand.Items.Add("30 cm")
                SetItemData(Auswahl_WP_Verlegeabstand, 2, 30)

                ' Wassergehalt **************************************
                Auswahl_WP_Wassergehalt.Items.Add("5 l/kW")
                SetItemData(Auswahl_WP_Wassergehalt, 0, 5)
                Auswahl_WP_Wassergehalt.Items.Add("10 l/kW")
                SetItemData(Auswahl_WP_Wassergehalt, 1, 10)
                Auswahl_WP_Wassergehalt.Items.Add("15 l/kW")
                SetItemData(Auswahl_WP_Wassergehalt, 2, 15)
                Auswahl_WP_Wassergehalt.Items.Add("20 l/kW")
                SetItemData(Auswahl_WP_Wassergehalt, 3, 20)
            Case 8, 10, 12, 14
                Auswahl_WP_Warmeverteilsystem.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Warmeverteilsystem_1))
                SetItemData(Auswahl_WP_Warmeverteilsystem, 0, 0)
                Auswahl_WP_Warmeverteilsystem.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Warmeverteilsystem_2))
                SetItemData(Auswahl_WP_Warmeverteilsystem, 1, 1)
                Auswahl_WP_Warmeverteilsystem.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Warmeverteilsystem_3))
                SetItemData(Auswahl_WP_Warmeverteilsystem, 2, 2)

                ' Flaechenheizung Waermeverteilsystem ***************************************************************
                Auswahl_WP_Eigenschaften_Flaechenheizung.Items.Add("--")
                SetItemData(Auswahl_WP_Eigenschaften_Flaechenheizung, 0, 0)
                Auswahl_WP_Eigenschaften_Flaechenheizung.SelectedIndex = 0
                Label_WP_Eigenschaften_Flaechenheizung.Visible = False
                Auswahl_WP_Eigenschaften_Flaechenheizung.Visible = False

                ' Verlegeabstand ***************************************************************
                Auswahl_WP_Verlegeabstand.Items.Add("--")
                SetItemData(Auswahl_WP_Verlegeabstand, 0, 0)
                Auswahl_WP_Verlegeabstand.SelectedIndex = 0
                Label_WP_Wassergehalt.Visible = False
                Auswahl_WP_Wassergehalt.Visible = False

                ' Wassergehalt ************************************************
                Auswahl_WP_Wassergehalt.Items.Add("--")
                SetItemData(Auswahl_WP_Wassergehalt, 0, 0)
                Auswahl_WP_Wassergehalt.SelectedIndex = 0
                Label_WP_Verlegeabstand.Visible = False
                Auswahl_WP_Verlegeabstand.Visible = False
        End Select

        ' Waermepumpe Art Betriebsart ***********************************************************
        Select Case EnEV
            Case 5, 6, 8, 10, 12
                Auswahl_WP_Betriebsart.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Betriebsart_1))
                SetItemData(Auswahl_WP_Betriebsart, 0, 0)
                Auswahl_WP_Betriebsart.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Betriebsart_2))
                SetItemData(Auswahl_WP_Betriebsart, 1, 1)
                Auswahl_WP_Betriebsart.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Betriebsart_3))
                SetItemData(Auswahl_WP_Betriebsart, 2, 2)
                Auswahl_WP_Betriebsart.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Betriebsart_4))
                SetItemData(Auswahl_WP_Betriebsart, 3, 3)

            Case 14
                Auswahl_WP_Betriebsart.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Betriebsart_1))
                SetItemData(Auswahl_WP_Betriebsart, 0, 0)
                Auswahl_WP_Betriebsart.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Betriebsart_2))
                SetItemData(Auswahl_WP_Betriebsart, 1, 1)
                Auswahl_WP_Betriebsart.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Betriebsart_3))
                SetItemData(Auswahl_WP_Betriebsart, 2, 2)
                Auswahl_WP_Betriebsart.Items.Add(MySprache(My.Settings.Beschriftung_Waermepumpe_Betriebsart_4))
                SetItemData(Auswahl_WP_Betriebsart, 3, 3)

                Label_WP_Heizleistung.Visible = False
                Einheit_WP_Heizleistung.Visible = False
                Text_WP_Heizleistung.Visible = False
                Check_WP_Heizleistung.Visible = False

                Label_WP_Bivalenztemperatur.Visible = False
                Einheit_WP_Bivalenztemperatur.Visible = False
                Text_WP_Bivalenztemperatur.Visible = False

                Label_WP_Abschalttemperatur.Visible = False
                Einheit_WP_Abschalttemperatur.Visible = False
                Text_WP_Abschalttemperatur.Visible = False

        End Select

        ' Erneuerbare Energien
        Auswahl_Erzeuger_EE2024_fuellen(Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1, True)
        Auswahl_Energietraeger_EE2024_fuellen(Auswahl_Erneuerbare_Energie_Energietraeger_1, True)
        Auswahl_Zuordnung_EE2024_fuellen(Auswahl_Erneuerbare_Energie_Zuordnung_1, True)

        Auswahl_Erzeuger_EE2024_fuellen(Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2, False)
        Auswahl_Energietraeger_EE2024_fuellen(Auswahl_Erneuerbare_Energie_Energietraeger_2, False)
        Auswahl_Zuordnung_EE2024_fuellen(Auswahl_Erneuerbare_Energie_Zuordnung_2, False)

        Auswahl_Referenzanlage.Items.Add(MySprache(My.Settings.Beschriftung_Referenzanlage) & " Nr. 1")
        SetItemData(Auswahl_Referenzanlage, 0, 1)
        Auswahl_Referenzanlage.Items.Add(MySprache(My.Settings.Beschriftung_Referenzanlage) & " Nr. 2")
        SetItemData(Auswahl_Referenzanlage, 1, 2)
        Auswahl_Referenzanlage.Items.Add(MySprache(My.Settings.Beschriftung_Referenzanlage) & " Nr. 3")
        SetItemData(Auswahl_Referenzanlage, 2, 5)

        ' Beschriftung
        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)

        ' Allgemeines
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        UltraTabControl.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Uebergabe)
        UltraTabControl.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Verteilung)
        UltraTabControl.Tabs(3).Text = MySprache(My.Settings.Beschriftung_Speicherung)
        UltraTabControl.Tabs(4).Text = MySprache(My.Settings.Beschriftung_Erzeuger)
        UltraTabControl.Tabs(5).Text = MySprache(My.Settings.Beschriftung_Solaranlage)
        UltraTabControl.Tabs("EE2024").Text = MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)
        UltraTabControl.Tabs("Referenzanlage").Text = MySprache(My.Settings.Beschriftung_Referenzanlage)

        ' WP
        UltraTabControl1.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        UltraTabControl1.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Erzeuger_Fernwaerme)
        UltraTabControl1.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Erzeuger_Waermepumpe)

        Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Frame_Uebergabe.Text = MySprache(My.Settings.Beschriftung_Uebergabe)
        Frame_Verteilung.Text = MySprache(My.Settings.Beschriftung_Verteilung)
        Frame_Speicherung.Text = MySprache(My.Settings.Beschriftung_Speicherung)
        Frame_Erzeuger.Text = MySprache(My.Settings.Beschriftung_Erzeuger)
        Frame_Erzeuger_Fernwaerme.Text = MySprache(My.Settings.Beschriftung_Erzeuger_Fernwaerme)
        Frame_Erzeuger_Waermepumpe.Text = MySprache(My.Settings.Beschriftung_Erzeuger_Waermepumpe)
        Frame_Erzeuger_Nachheizung.Text = MySprache(My.Settings.Beschriftung_Erzeuger_Nachheizung)
        Frame_Solaranlage.Text = MySprache(My.Settings.Beschriftung_Solaranlage)

        Frame_Uebergabetyp_1.Text = MySprache(My.Settings.Beschriftung_Uebergabe_Typ_1)
        Frame_Uebergabetyp_2.Text = MySprache(My.Settings.Beschriftung_Uebergabe_Typ_2)
        Frame_Uebergabetyp_3.Text = MySprache(My.Settings.Beschriftung_Uebergabe_Typ_3)
        Frame_Uebergabetyp_4.Text = MySprache(My.Settings.Beschriftung_Uebergabe_Typ_4)
        Frame_Uebergabetyp_5.Text = MySprache(My.Settings.Beschriftung_Uebergabe_Typ_5)

        Frame_Heizungstyp_1.Text = MySprache(My.Settings.Beschriftung_Warmluftheizung)
        Frame_Heizungstyp_2.Text = MySprache(My.Settings.Beschriftung_Strahlungsheizung)
        Frame_Heizungstyp_3.Text = MySprache(My.Settings.Beschriftung_Fußbodenheizung)
        Frame_Heizungstyp_4.Text = MySprache(My.Settings.Beschriftung_Heizkoerper)
        Frame_EE2024.Text = MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)
        Frame_Referenzanlage.Text = MySprache(My.Settings.Beschriftung_Referenzanlage)

        ' Label
        Label_Uebergabe_vorhanden.Text = MySprache(My.Settings.Beschriftung_Uebergabe_vorhanden)
        Label_Verteilung_vorhanden.Text = MySprache(My.Settings.Beschriftung_Verteilung_vorhanden)
        Label_Speicher_vorhanden.Text = MySprache(My.Settings.Beschriftung_Speicher_vorhanden)
        Label_Solaranlage_vorhanden.Text = MySprache(My.Settings.Beschriftung_Solaranlage_vorhanden)
        Label_Uebergabe_Typ.Text = MySprache(My.Settings.Beschriftung_Uebergabe_Typ)

        Label_Heizkreisanordnung_1.Text = MySprache(My.Settings.Beschriftung_Heizkreisanordnung)
        Label_Uebertemperatur.Text = MySprache(My.Settings.Beschriftung_Uebertemperatur)
        Label_Regelung_Art_1.Text = MySprache(My.Settings.Beschriftung_Regelung_Art)
        Label_Anzahl_Antriebe_1.Text = MySprache(My.Settings.Beschriftung_Anzahl_Antriebe)
        Label_Antriebe_Art_1.Text = MySprache(My.Settings.Beschriftung_Antriebe_Art)
        Label_Anzahl_Ventilatoren_1.Text = MySprache(My.Settings.Beschriftung_Anzahl_Ventilatoren)
        Label_Anzahl_Pumpen_1.Text = MySprache(My.Settings.Beschriftung_Anzahl_Pumpen)
        Label_intermittierende_Betriebsweise_1.Text = MySprache(My.Settings.Beschriftung_intermittierende_Betriebsweise)

        Label_Waermetraegermedium_2.Text = MySprache(My.Settings.Beschriftung_Waermetraegermedium)
        Label_Flaechenheizung_System_2.Text = MySprache(My.Settings.Beschriftung_Flaechenheizung_System)
        Label_Regelung_Art_2.Text = MySprache(My.Settings.Beschriftung_Regelung_Art)
        Label_Daemmung_Art_2.Text = MySprache(My.Settings.Beschriftung_Daemmung_Art)
        Label_Anzahl_Antriebe_2.Text = MySprache(My.Settings.Beschriftung_Anzahl_Antriebe)
        Label_Antriebe_Art_2.Text = MySprache(My.Settings.Beschriftung_Antriebe_Art)
        Label_Anzahl_Ventilatoren_2.Text = MySprache(My.Settings.Beschriftung_Anzahl_Ventilatoren)
        Label_Anzahl_Pumpen_2.Text = MySprache(My.Settings.Beschriftung_Anzahl_Pumpen)
        Label_intermittierende_Betriebsweise_2.Text = MySprache(My.Settings.Beschriftung_intermittierende_Betriebsweise)

        Label_Heizkreisanordnung_3.Text = MySprache(My.Settings.Beschriftung_Heizkreisanordnung)
        Label_Elektroheizung_Art_3.Text = MySprache(My.Settings.Beschriftung_Elektroheizung_Art)
        Label_Regelung_Art_3.Text = MySprache(My.Settings.Beschriftung_Regelung_Art)
        Label_Anzahl_Antriebe_3.Text = MySprache(My.Settings.Beschriftung_Anzahl_Antriebe)
        Label_Antriebe_Art_3.Text = MySprache(My.Settings.Beschriftung_Antriebe_Art)
        Label_Anzahl_Ventilatoren_3.Text = MySprache(My.Settings.Beschriftung_Anzahl_Ventilatoren)
        Label_Anzahl_Pumpen_3.Text = MySprache(My.Settings.Beschriftung_Anzahl_Pumpen)
        Label_intermittierende_Betriebsweise_3.Text = MySprache(My.Settings.Beschriftung_intermittierende_Betriebsweise)

        Label_Luftheizung_Art_4.Text = MySprache(My.Settings.Beschriftung_Luftheizung_Art)
        Label_Regelguete_4.Text = MySprache(My.Settings.Beschriftung_Regelguete)
        Label_Anzahl_Antriebe_4.Text = MySprache(My.Settings.Beschriftung_Anzahl_Antriebe)
        Label_Antriebe_Art_4.Text = MySprache(My.Settings.Beschriftung_Antriebe_Art)
        Label_Anzahl_Ventilatoren_4.Text = MySprache(My.Settings.Beschriftung_Anzahl_Ventilatoren)
        Label_Anzahl_Pumpen_4.Text = MySprache(My.Settings.Beschriftung_Anzahl_Pumpen)

        Label_Hallenheizung_Art_5.Text = MySprache(My.Settings.Beschriftung_Hallenheizung_Art)
        Label_Regelung_Art_5.Text = MySprache(My.Settings.Beschriftung_Regelung_Art)
        Label_Raumhoehe_5.Text = MySprache(My.Settings.Beschriftung_Raumhoehe)
        Label_Hallenheizung_System_5.Text = MySprache(My.Settings.Beschriftung_Hallenheizung_System)
        Label_Anordnung_Luftauslaesse_5.Text = MySprache(My.Settings.Beschriftung_Anordnung_Luftauslaesse)
        Label_Luftverteilung_Art_5.Text = MySprache(My.Settings.Beschriftung_Luftverteilung_Art)
        Label_System_Art_5.Text = MySprache(My.Settings.Beschriftung_System_Art)
        Label_Anzahl_Ventilatoren_5.Text = MySprache(My.Settings.Beschriftung_Anzahl_Ventilatoren)
        Label_Waermestrahlers_Art_5.Text = MySprache(My.Settings.Beschriftung_Waermestrahlers_Art)
        Label_Fussbodenheizung_Art_5.Text = MySprache(My.Settings.Beschriftung_Fussbodenheizung_Art)

        Label_Netzform.Text = MySprache(My.Settings.Beschriftung_Netzform)
        Label_Heizkoerpermassestrom.Text = MySprache(My.Settings.Beschriftung_Heizkoerpermassestrom)
        Label_Verteilleitungen.Text = MySprache(My.Settings.Beschriftung_Verteilleitungen)
        Label_Verteilleitungen_Zone.Text = MySprache(My.Settings.Beschriftung_Verteilleitungen_Zone)
        Label_Strangleitungen.Text = MySprache(My.Settings.Beschriftung_Strangleitungen)
        Label_Anbindeleitungen.Text = MySprache(My.Settings.Beschriftung_Anbindeleitungen)
        Label_Auslegung_Heizungspumpe.Text = MySprache(My.Settings.Beschriftung_Auslegung_Heizungspumpe)
        Label_Pumpenmanagement.Text = MySprache(My.Settings.Beschriftung_Pumpenmanagement)
        Label_Pumpenregelung.Text = MySprache(My.Settings.Beschriftung_Pumpenregelung)
        Label_Ueberstromventiele_vorhanden.Text = MySprache(My.Settings.Beschriftung_Ueberstromventiele_vorhanden)
        Label_hydraulischer_Abgleich.Text = MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich)
        Label_intermittierende_Betriebsweise.Text = MySprache(My.Settings.Beschriftung_intermittierende_Betriebsweise)
        Label_Wasserinhalt_kleiner_150.Text = MySprache(My.Settings.Beschriftung_Wasserinhalt_kleiner_150)
        Label_Waermemengenzaehler_vorhanden.Text = MySprache(My.Settings.Beschriftung_Waermemengenzaehler_vorhanden)
        Label_Strangamaturen_vorhanden.Text = MySprache(My.Settings.Beschriftung_Strangamaturen_vorhanden)
        Label_Speicher_selber_Raum.Text = MySprache(My.Settings.Beschriftung_Speicher_selber_Raum)
        Label_Speicher_Zone.Text = MySprache(My.Settings.Beschriftung_Speicher_Zone)
        Label_Solar_Anlagengroesse.Text = MySprache(My.Settings.Beschriftung_Solar_Anlagengroesse)
        Label_Solar_Kollektortyp.Text = MySprache(My.Settings.Beschriftung_Solar_Kollektortyp)
        Label_Solar_Baujahr.Text = MySprache(My.Settings.Beschriftung_Baujahr)
        Label_Solar_Neigung.Text = MySprache(My.Settings.Beschriftung_Neigung)
        Label_Solar_Ausrichtung.Text = MySprache(My.Settings.Beschriftung_Solar_Ausrichtung)
        Label_Auslegungstemperaturen.Text = MySprache(My.Settings.Beschriftung_Auslegungstemperaturen)
        Label_Vorlauftemperatur.Text = MySprache(My.Settings.Beschriftung_Vorlauftemperatur)
        Label_Ruecklauftemperatur.Text = MySprache(My.Settings.Beschriftung_Ruecklauftemperatur)
        Label_Erzeuger_Typ.Text = MySprache(My.Settings.Beschriftung_Erzeugertyp)
        Label_Erzeuger_Brennstoff.Text = MySprache(My.Settings.Beschriftung_Brennstoff)
        Label_Erzeuger_Zone.Text = MySprache(My.Settings.Beschriftung_Speicher_Zone)
        Label_Geblaeseunterstuetzte_Feuerung.Text = MySprache(My.Settings.Beschriftung_Geblaeseunterstuetzte_Feuerung)
        Label_Fernwaerme_Hausstation.Text = MySprache(My.Settings.Beschriftung_Fernwaerme_Hausstation)
        Label_Fernwaerme_Daemmklasse.Text = MySprache(My.Settings.Beschriftung_Fernwaerme_Daemmklasse)
        Label_Erzeuger_WP_Betriebsmodus.Text = MySprache(My.Settings.Beschriftung_WP_Betriebsmodus)
        Label_WP_Heizgrenztemperatur.Text = MySprache(My.Settings.Beschriftung_WP_Heizgrenztemperatur)
        Label_WP_Baujahr.Text = MySprache(My.Settings.Beschriftung_WP_Baujahr)
        Label_WP_Warmeverteilsystem.Text = MySprache(My.Settings.Beschriftung_WP_Warmeverteilsystem)
        Label_WP_Eigenschaften_Flaechenheizung.Text = MySprache(My.Settings.Beschriftung_WP_Eigenschaften_Flaechenheizung)
        Label_WP_Verlegeabstand.Text = MySprache(My.Settings.Beschriftung_WP_Verlegeabstand)
        Label_WP_Betriebsart.Text = MySprache(My.Settings.Beschriftung_WP_Betriebsart)
        Label_WP_Bivalenztemperatur.Text = MySprache(My.Settings.Beschriftung_WP_Bivalenztemperatur)
        Label_WP_Wassergehalt.Text = MySprache(My.Settings.Beschriftung_WP_Wassergehalt)
        Label_Erneuerbare_Energie_Aktiv_1.Text = MySprache(My.Settings.Beschriftung_Solaranlage_beruecksichtigen)
        Label_Erneuerbare_Energie_Heizwaermeerzeuger_1.Text = MySprache(My.Settings.Beschriftung_Solaranlage)
        Label_Erneuerbare_Energie_Energietraeger_1.Text = MySprache(My.Settings.Beschriftung_Energietraeger)
        Label_Erneuerbare_Energie_Aktiv_2.Text = MySprache(My.Settings.Beschriftung_Waermeerzeuger_beruecksichtigen)
        Label_Erneuerbare_Energie_Heizwaermeerzeuger_2.Text = MySprache(My.Settings.Beschriftung_Waermeerzeuger)
        Label_Erneuerbare_Energie_Energietraeger_2.Text = MySprache(My.Settings.Beschriftung_Energietraeger)
        Label_Erneuerbare_Energie_Energietraeger_Anteil_2.Text = MySprache(My.Settings.Beschriftung_EE_Anteil)
        Frame_Referenzanlage.Text = MySprache(My.Settings.Beschriftung_Referenzanlage)
        Label_Referenzanlage.Text = MySprache(My.Settings.Beschriftung_Referenzanlage)

        Label_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Beschriftung_Anlagenbeschreibung)
        Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)

        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then 'EnEV 2009
            Label_Flaeche.Visible = False
            Text_Flaeche.Visible = False
            Einheit_Flaeche.Visible = False
        End If

        ' Bei Altanlagen keine Solaranlage möglich!
        Label_Solaranlage_vorhanden.Enabled = False
        Check_Solaranlage_vorhanden.Enabled = False
        Select Case VB_Version.Typ
            Case 6
            Case 7
                Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                    Case 2, 3, 7, 9
                    Case 4, 5, 8, 10, 12, 14
                        Label_Solaranlage_vorhanden.Enabled = True
                        Check_Solaranlage_vorhanden.Enabled = True
                        UltraTabControl.Tabs("Referenzanlage").Visible = False
                End Select
        End Select

        Select Case EnEV
            Case 5, 6, 8, 10
                UltraTabControl.Tabs("EE2024").Visible = False
            Case 12, 14
                UltraTabControl.Tabs("EE2024").Visible = True
        End Select

    End Sub

End Class
