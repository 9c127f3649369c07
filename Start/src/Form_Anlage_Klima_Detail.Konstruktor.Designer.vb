Imports Microsoft.VisualBasic.Compatibility

Partial Class Form_Anlage_Klima_Detail
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal Nummer_Anlage As Single)
        MyBase.New()

        'Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        VB_Nummer_Anlage = Nummer_Anlage


        Call Modul_Version.FormHintergrundFarbe(Modul_Variablen.VB_Version.Optik, Me)

        Call Modul_Version.TabStyle(Modul_Variablen.VB_Version.Optik, UltraTabControl)

        Call Modul_Version.GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Frame_Allgemeines)
        Call Modul_Version.GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Frame_Uebergabe_Verteilung)
        Call Modul_Version.GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Frame_Druckverluste)
        Call Modul_Version.GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Frame_Erzeuger_Indirekt)
        Call Modul_Version.GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Frame_Erzeuger_Direkt)
        Call Modul_Version.GroupBoxStyle(Modul_Variablen.VB_Version.Optik, Frame_Referenzanlage)

        Auswahl_Kuehlsystem_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Kuehlsystem_Art_0))
        VB6.SetItemData(Auswahl_Kuehlsystem_Art, 0, 0)
        Auswahl_Kuehlsystem_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Kuehlsystem_Art_1))
        VB6.SetItemData(Auswahl_Kuehlsystem_Art, 1, 1)

        Dim Zone As Single
        Dim i As Single = 0
        Auswahl_Erzeuger_Zone.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Aufstellung_unbeheizte_Bereich))
        VB6.SetItemData(Auswahl_Erzeuger_Zone, i, 0)
        i = 1

        For Zone = 1 To VB_Anzahl_Zonen

            If VB_Zonen(Zone).Aktiv = True Then
                Auswahl_Erzeuger_Zone.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Zone) & " " & Zone & " (" & VB_Zonen(Zone).Bezeichnung & ")")
                VB6.SetItemData(Auswahl_Erzeuger_Zone, i, Zone)
                i = i + 1
            End If

        Next Zone

        Auswahl_Baujahr.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Zeit_nach_1990))
        VB6.SetItemData(Auswahl_Baujahr, 0, 0)
        Auswahl_Baujahr.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Zeit_1985_bis_1990))
        VB6.SetItemData(Auswahl_Baujahr, 1, 1)
        Auswahl_Baujahr.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Zeit_1980_bis_1985))
        VB6.SetItemData(Auswahl_Baujahr, 2, 2)
        Auswahl_Baujahr.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Zeit_vor_1980))
        VB6.SetItemData(Auswahl_Baujahr, 3, 3)


        Auswahl_Kaeltemaschine_Art_Direkt.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Kaeltemaschine_Art_3))
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Direkt, 0, 3)
        Auswahl_Kaeltemaschine_Art_Direkt.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Kaeltemaschine_Art_4))
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Direkt, 1, 4)
        Auswahl_Kaeltemaschine_Art_Direkt.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Kaeltemaschine_Art_5))
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Direkt, 2, 5)
        Auswahl_Kaeltemaschine_Art_Direkt.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Kaeltemaschine_Art_6))
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Direkt, 3, 6)
        Auswahl_Kaeltemaschine_Art_Direkt.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Kaeltemaschine_Art_1))
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Direkt, 4, 1)
        Auswahl_Kaeltemaschine_Art_Direkt.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Kaeltemaschine_Art_2))
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Direkt, 5, 2)

        Auswahl_Kaeltemaschine_Art_Indirekt.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Kaeltemaschine_Art_7))
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Indirekt, 0, 7)
        Auswahl_Kaeltemaschine_Art_Indirekt.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Kaeltemaschine_Art_8))
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Indirekt, 1, 8)
        Auswahl_Kaeltemaschine_Art_Indirekt.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Kaeltemaschine_Art_9))
        VB6.SetItemData(Auswahl_Kaeltemaschine_Art_Indirekt, 2, 9)

        Auswahl_Uebergabe_Verteilung_Kaeltesystem.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Uebergabe_Verteilung_Kaeltesystem_0))
        VB6.SetItemData(Auswahl_Uebergabe_Verteilung_Kaeltesystem, 0, 0)
        Auswahl_Uebergabe_Verteilung_Kaeltesystem.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Uebergabe_Verteilung_Kaeltesystem_1))
        VB6.SetItemData(Auswahl_Uebergabe_Verteilung_Kaeltesystem, 1, 1)
        Auswahl_Uebergabe_Verteilung_Kaeltesystem.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Uebergabe_Verteilung_Kaeltesystem_2))
        VB6.SetItemData(Auswahl_Uebergabe_Verteilung_Kaeltesystem, 2, 2)
        Auswahl_Uebergabe_Verteilung_Kaeltesystem.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Uebergabe_Verteilung_Kaeltesystem_3))
        VB6.SetItemData(Auswahl_Uebergabe_Verteilung_Kaeltesystem, 3, 3)
        Auswahl_Uebergabe_Verteilung_Kaeltesystem.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Uebergabe_Verteilung_Kaeltesystem_4))
        VB6.SetItemData(Auswahl_Uebergabe_Verteilung_Kaeltesystem, 4, 4)
        Auswahl_Uebergabe_Verteilung_Kaeltesystem.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Uebergabe_Verteilung_Kaeltesystem_5))
        VB6.SetItemData(Auswahl_Uebergabe_Verteilung_Kaeltesystem, 5, 5)
        Auswahl_Uebergabe_Verteilung_Kaeltesystem.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Uebergabe_Verteilung_Kaeltesystem_6))
        VB6.SetItemData(Auswahl_Uebergabe_Verteilung_Kaeltesystem, 6, 6)

        Auswahl_Uebergabe_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Uebergabe_Art_0))
        VB6.SetItemData(Auswahl_Uebergabe_Art, 0, 0)
        Auswahl_Uebergabe_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Uebergabe_Art_1))
        VB6.SetItemData(Auswahl_Uebergabe_Art, 1, 1)
        Auswahl_Uebergabe_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Uebergabe_Art_2))
        VB6.SetItemData(Auswahl_Uebergabe_Art, 2, 2)
        Auswahl_Uebergabe_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Uebergabe_Art_3))
        VB6.SetItemData(Auswahl_Uebergabe_Art, 3, 3)
        Auswahl_Uebergabe_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Uebergabe_Art_4))
        VB6.SetItemData(Auswahl_Uebergabe_Art, 4, 4)
        Auswahl_Uebergabe_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Uebergabe_Art_5))
        VB6.SetItemData(Auswahl_Uebergabe_Art, 5, 5)

        Auswahl_Adaption_Pumpen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Adaption_Pumpen_1))
        VB6.SetItemData(Auswahl_Adaption_Pumpen, 0, 0)
        Auswahl_Adaption_Pumpen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Adaption_Pumpen_2))
        VB6.SetItemData(Auswahl_Adaption_Pumpen, 1, 1)
        Auswahl_Adaption_Pumpen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Adaption_Pumpen_3))
        VB6.SetItemData(Auswahl_Adaption_Pumpen, 2, 2)

        Auswahl_Hydraulischer_Abgleich.Items.Add(MySprache(My.MySettings.Default.Beschriftung_hydraulischer_Abgleich_1))
        VB6.SetItemData(Auswahl_Hydraulischer_Abgleich, 0, 0)
        Auswahl_Hydraulischer_Abgleich.Items.Add(MySprache(My.MySettings.Default.Beschriftung_hydraulischer_Abgleich_2))
        VB6.SetItemData(Auswahl_Hydraulischer_Abgleich, 1, 1)

        Auswahl_Ueberstromeinrichtung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_vorhanden))
        VB6.SetItemData(Auswahl_Ueberstromeinrichtung, 0, 0)
        Auswahl_Ueberstromeinrichtung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Nicht_vorhanden))
        VB6.SetItemData(Auswahl_Ueberstromeinrichtung, 1, 1)

        Auswahl_Hydraulische_Entkopplung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_vorhanden))
        VB6.SetItemData(Auswahl_Hydraulische_Entkopplung, 0, 0)
        Auswahl_Hydraulische_Entkopplung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Nicht_vorhanden))
        VB6.SetItemData(Auswahl_Hydraulische_Entkopplung, 1, 1)

        Auswahl_Pumpe_Neu_Altbau.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Pumpe_Neu_Altbau_1))
        VB6.SetItemData(Auswahl_Pumpe_Neu_Altbau, 0, 0)
        Auswahl_Pumpe_Neu_Altbau.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Pumpe_Neu_Altbau_2))
        VB6.SetItemData(Auswahl_Pumpe_Neu_Altbau, 1, 1)

        Auswahl_Kaeltetraeger.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Kaeltetraeger_1))
        VB6.SetItemData(Auswahl_Kaeltetraeger, 0, 0)
        Auswahl_Kaeltetraeger.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Kaeltetraeger_2))
        VB6.SetItemData(Auswahl_Kaeltetraeger, 1, 1)

        Auswahl_Druckverluste_Erzeuger.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Erzeuger_1))
        VB6.SetItemData(Auswahl_Druckverluste_Erzeuger, 0, 0)
        Auswahl_Druckverluste_Erzeuger.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Erzeuger_2))
        VB6.SetItemData(Auswahl_Druckverluste_Erzeuger, 1, 1)
        Auswahl_Druckverluste_Erzeuger.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Erzeuger_3))
        VB6.SetItemData(Auswahl_Druckverluste_Erzeuger, 2, 2)
        Auswahl_Druckverluste_Erzeuger.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Erzeuger_4))
        VB6.SetItemData(Auswahl_Druckverluste_Erzeuger, 3, 3)

        Auswahl_Druckverluste_Verbraucher.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Verbraucher_1))
        VB6.SetItemData(Auswahl_Druckverluste_Verbraucher, 0, 0)
        Auswahl_Druckverluste_Verbraucher.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Verbraucher_2))
        VB6.SetItemData(Auswahl_Druckverluste_Verbraucher, 1, 1)
        Auswahl_Druckverluste_Verbraucher.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Verbraucher_3))
        VB6.SetItemData(Auswahl_Druckverluste_Verbraucher, 2, 2)
        Auswahl_Druckverluste_Verbraucher.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Verbraucher_4))
        VB6.SetItemData(Auswahl_Druckverluste_Verbraucher, 3, 3)
        Auswahl_Druckverluste_Verbraucher.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Verbraucher_5))
        VB6.SetItemData(Auswahl_Druckverluste_Verbraucher, 4, 4)

        Auswahl_Druckverluste_Uebergabe.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Uebergabe_1))
        VB6.SetItemData(Auswahl_Druckverluste_Uebergabe, 0, 0)
        Auswahl_Druckverluste_Uebergabe.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Uebergabe_2))
        VB6.SetItemData(Auswahl_Druckverluste_Uebergabe, 1, 1)

        Auswahl_Druckverluste_Uebergabeart.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Uebergabeart_1))
        VB6.SetItemData(Auswahl_Druckverluste_Uebergabeart, 0, 0)
        Auswahl_Druckverluste_Uebergabeart.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Uebergabeart_2))
        VB6.SetItemData(Auswahl_Druckverluste_Uebergabeart, 1, 1)

        Auswahl_Druckverluste_Kuehlturm.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Kuehlturm_1))
        VB6.SetItemData(Auswahl_Druckverluste_Kuehlturm, 0, 0)
        Auswahl_Druckverluste_Kuehlturm.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Kuehlturm_2))
        VB6.SetItemData(Auswahl_Druckverluste_Kuehlturm, 1, 1)
        Auswahl_Druckverluste_Kuehlturm.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Kuehlturm_3))
        VB6.SetItemData(Auswahl_Druckverluste_Kuehlturm, 2, 2)

        Auswahl_Druckverluste_Ventile.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Ventile_1))
        VB6.SetItemData(Auswahl_Druckverluste_Ventile, 0, 0)
        Auswahl_Druckverluste_Ventile.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Ventile_2))
        VB6.SetItemData(Auswahl_Druckverluste_Ventile, 1, 1)

        Auswahl_Druckverluste_Regelventile.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Regelventile_1))
        VB6.SetItemData(Auswahl_Druckverluste_Regelventile, 0, 0)
        Auswahl_Druckverluste_Regelventile.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Regelventile_2))
        VB6.SetItemData(Auswahl_Druckverluste_Regelventile, 1, 1)
        Auswahl_Druckverluste_Regelventile.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Regelventile_3))
        VB6.SetItemData(Auswahl_Druckverluste_Regelventile, 2, 2)
        Auswahl_Druckverluste_Regelventile.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Regelventile_4))
        VB6.SetItemData(Auswahl_Druckverluste_Regelventile, 3, 3)

        Auswahl_Kuehlwassereintritt_Direkt.Items.Add(MySprache(My.MySettings.Default.Beschriftung_konstant))
        VB6.SetItemData(Auswahl_Kuehlwassereintritt_Direkt, 0, 0)
        Auswahl_Kuehlwassereintritt_Direkt.Items.Add(MySprache(My.MySettings.Default.Beschriftung_variabel))
        VB6.SetItemData(Auswahl_Kuehlwassereintritt_Direkt, 1, 1)

        Auswahl_Kuehlwassereintritt_Indirekt.Items.Add(MySprache(My.MySettings.Default.Beschriftung_konstant))
        VB6.SetItemData(Auswahl_Kuehlwassereintritt_Indirekt, 0, 0)
        Auswahl_Kuehlwassereintritt_Indirekt.Items.Add(MySprache(My.MySettings.Default.Beschriftung_variabel))
        VB6.SetItemData(Auswahl_Kuehlwassereintritt_Indirekt, 1, 1)

        Auswahl_Kaeltemittel_Direkt.Items.Add("R134a")
        VB6.SetItemData(Auswahl_Kaeltemittel_Direkt, 0, 0)
        Auswahl_Kaeltemittel_Indirekt.Items.Add("R134a")
        VB6.SetItemData(Auswahl_Kaeltemittel_Indirekt, 0, 0)

        Auswahl_Kuehlwasser_Ein_Austritt_Direkt.Items.Add("27°C/33°C")
        VB6.SetItemData(Auswahl_Kuehlwasser_Ein_Austritt_Direkt, 0, 0)
        Auswahl_Kuehlwasser_Ein_Austritt_Direkt.Items.Add("40°C/45°C")
        VB6.SetItemData(Auswahl_Kuehlwasser_Ein_Austritt_Direkt, 1, 1)

        Auswahl_Kuehlwasser_Ein_Austritt_Indirekt.Items.Add("27°C/33°C")
        VB6.SetItemData(Auswahl_Kuehlwasser_Ein_Austritt_Indirekt, 0, 0)
        Auswahl_Kuehlwasser_Ein_Austritt_Indirekt.Items.Add("40°C/45°C")
        VB6.SetItemData(Auswahl_Kuehlwasser_Ein_Austritt_Indirekt, 1, 1)

        Auswahl_Kaltwasseraustrittstemperatur_Direkt.Items.Add("6°C")
        VB6.SetItemData(Auswahl_Kaltwasseraustrittstemperatur_Direkt, 0, 0)
        Auswahl_Kaltwasseraustrittstemperatur_Direkt.Items.Add("14°C")
        VB6.SetItemData(Auswahl_Kaltwasseraustrittstemperatur_Direkt, 1, 1)
        Auswahl_Kaltwasseraustrittstemperatur_Indirekt.Items.Add("6°C")
        VB6.SetItemData(Auswahl_Kaltwasseraustrittstemperatur_Indirekt, 0, 0)
        Auswahl_Kaltwasseraustrittstemperatur_Indirekt.Items.Add("14°C")
        VB6.SetItemData(Auswahl_Kaltwasseraustrittstemperatur_Indirekt, 1, 1)

        Auswahl_Heizmedientemperatur_Indirekt.Items.Add("80°C/70°C")
        VB6.SetItemData(Auswahl_Heizmedientemperatur_Indirekt, 0, 0)
        Auswahl_Heizmedientemperatur_Indirekt.Items.Add("90°C/75°C")
        VB6.SetItemData(Auswahl_Heizmedientemperatur_Indirekt, 1, 1)
        Auswahl_Heizmedientemperatur_Indirekt.Items.Add("110°C/95°C")
        VB6.SetItemData(Auswahl_Heizmedientemperatur_Indirekt, 2, 2)
        Auswahl_Heizmedientemperatur_Indirekt.Items.Add("130°C/110°C")
        VB6.SetItemData(Auswahl_Heizmedientemperatur_Indirekt, 3, 3)

        Auswahl_Betriebszeit_Pumpen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Betriebszeit_Pumpen_1))
        VB6.SetItemData(Auswahl_Betriebszeit_Pumpen, 0, 0)
        Auswahl_Betriebszeit_Pumpen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Betriebszeit_Pumpen_4))
        VB6.SetItemData(Auswahl_Betriebszeit_Pumpen, 1, 3)


        Auswahl_Betriebsart_Pumpen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_ungeregelt))
        VB6.SetItemData(Auswahl_Betriebsart_Pumpen, 0, 0)
        Auswahl_Betriebsart_Pumpen.Items.Add(MySprache(My.MySettings.Default.Beschriftung_geregelt))
        VB6.SetItemData(Auswahl_Betriebsart_Pumpen, 1, 1)

        Auswahl_Kreislauf_Direkt.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Kreislauf_1))
        VB6.SetItemData(Auswahl_Kreislauf_Direkt, 0, 0)
        Auswahl_Kreislauf_Direkt.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Kreislauf_2))
        VB6.SetItemData(Auswahl_Kreislauf_Direkt, 1, 1)
        Auswahl_Kreislauf_Direkt.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Kreislauf_3))
        VB6.SetItemData(Auswahl_Kreislauf_Direkt, 2, 2)
        Auswahl_Kreislauf_Direkt.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Kreislauf_4))
        VB6.SetItemData(Auswahl_Kreislauf_Direkt, 3, 3)

        Auswahl_Kreislauf_Indirekt.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Kreislauf_1))
        VB6.SetItemData(Auswahl_Kreislauf_Indirekt, 0, 0)
        Auswahl_Kreislauf_Indirekt.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Kreislauf_2))
        VB6.SetItemData(Auswahl_Kreislauf_Indirekt, 1, 1)
        Auswahl_Kreislauf_Indirekt.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Kreislauf_3))
        VB6.SetItemData(Auswahl_Kreislauf_Indirekt, 2, 2)
        Auswahl_Kreislauf_Indirekt.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Kreislauf_4))
        VB6.SetItemData(Auswahl_Kreislauf_Indirekt, 3, 3)

        Auswahl_Referenzanlage.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Referenzanlage) & " Nr. 1")
        VB6.SetItemData(Auswahl_Referenzanlage, 0, 1)

        Label_Bezeichnung.Text = MySprache(My.MySettings.Default.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.MySettings.Default.Beschriftung_Aktiv)

        UltraTabControl.Tabs(0).Text = MySprache(My.MySettings.Default.Beschriftung_Allgemeines)
        UltraTabControl.Tabs(1).Text = MySprache(My.MySettings.Default.Beschriftung_Uebergabe_Verteilung)
        UltraTabControl.Tabs(2).Text = MySprache(My.MySettings.Default.Beschriftung_Druckverluste)
        UltraTabControl.Tabs(3).Text = MySprache(My.MySettings.Default.Beschriftung_Erzeuger_Indirekt)
        UltraTabControl.Tabs(4).Text = MySprache(My.MySettings.Default.Beschriftung_Erzeuger_Direkt)
        UltraTabControl.Tabs(5).Text = MySprache(My.MySettings.Default.Beschriftung_Referenzanlage)

        Frame_Allgemeines.Text = MySprache(My.MySettings.Default.Beschriftung_Allgemeines)
        Frame_Uebergabe_Verteilung.Text = MySprache(My.MySettings.Default.Beschriftung_Uebergabe_Verteilung)
        Frame_Druckverluste.Text = MySprache(My.MySettings.Default.Beschriftung_Druckverluste)
        Frame_Erzeuger_Indirekt.Text = MySprache(My.MySettings.Default.Beschriftung_Erzeuger_Indirekt)
        Frame_Erzeuger_Direkt.Text = MySprache(My.MySettings.Default.Beschriftung_Erzeuger_Direkt)
        Frame_Referenzanlage.Text = MySprache(My.MySettings.Default.Beschriftung_Referenzanlage_Klima)

        Label_Kuehlsystem_Art.Text = MySprache(My.MySettings.Default.Beschriftung_Kuehlsystem_Art)
        Label_Erzeuger_Zone.Text = MySprache(My.MySettings.Default.Beschriftung_Erzeuger_Zone)
        Label_Baujahr.Text = MySprache(My.MySettings.Default.Beschriftung_Baujahr)
        Label_Uebergabe_Verteilung_Kaeltesystem.Text = MySprache(My.MySettings.Default.Beschriftung_Uebergabe_Verteilung_Kaeltesystem)
        Label_Uebergabe_Art.Text = MySprache(My.MySettings.Default.Beschriftung_Uebergabe_Art)
        Label_Betriebsart_Pumpen.Text = MySprache(My.MySettings.Default.Beschriftung_Pumpenregelung)
        Label_Betriebszeit_Pumpen.Text = MySprache(My.MySettings.Default.Beschriftung_Betriebszeit_Pumpe)
        Label_Adaption_Pumpen.Text = MySprache(My.MySettings.Default.Beschriftung_Adaption_Pumpen)
        Label_Hydraulischer_Abgleich.Text = MySprache(My.MySettings.Default.Beschriftung_hydraulischer_Abgleich)
        Label_Ueberstromeinrichtung.Text = MySprache(My.MySettings.Default.Beschriftung_Ueberstromeinrichtung)
        Label_Hydraulische_Entkopplung.Text = MySprache(My.MySettings.Default.Beschriftung_Hydraulische_Entkopplung)
        Label_Pumpe_Neu_Altbau.Text = MySprache(My.MySettings.Default.Beschriftung_Pumpe_Neu_Altbau)
        Label_Kaeltetraeger.Text = MySprache(My.MySettings.Default.Beschriftung_Kaeltetraeger)
        Label_Temperaturspreizung.Text = MySprache(My.MySettings.Default.Beschriftung_Temperaturspreizung)
        Label_Druckverluste_Erzeuger.Text = MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Erzeuger)
        Label_Druckverluste_Verbraucher.Text = MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Verbraucher)
        Label_Druckverluste_Uebergabe.Text = MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Uebergabe)
        Label_Druckverluste_Uebergabeart.Text = MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Uebergabeart)
        Label_Druckverluste_Kuehlturm.Text = MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Kuehlturm)
        Label_Druckverluste_Ventile.Text = MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Ventile)
        Label_Druckverluste_Regelventile.Text = MySprache(My.MySettings.Default.Beschriftung_Druckverluste_Regelventile)
        Label_Kaeltemaschine_Art_Indirekt.Text = MySprache(My.MySettings.Default.Beschriftung_Kaeltemaschine_Art)
        Label_Teillastregelung_Indirekt.Text = MySprache(My.MySettings.Default.Beschriftung_Teillastregelung)
        Label_Kuehlwassereintritt_Direkt.Text = MySprache(My.MySettings.Default.Beschriftung_Kuehlwassereintritt)
        Label_Kaeltemittel_Direkt.Text = MySprache(My.MySettings.Default.Beschriftung_Kaeltemittel)
        Label_Kuehlwasser_Ein_Austritt_Direkt.Text = MySprache(My.MySettings.Default.Beschriftung_Kuehlwasser_Ein_Austritt)
        Label_Kaltwasseraustrittstemperatur_Direkt.Text = MySprache(My.MySettings.Default.Beschriftung_Kaltwasseraustrittstemperatur)
        Label_Kreislauf_Direkt.Text = MySprache(My.MySettings.Default.Beschriftung_Kreislauf)
        Label_Kaeltemaschine_Art_Direkt.Text = MySprache(My.MySettings.Default.Beschriftung_Kaeltemaschine_Art)
        Label_Teillastregelung_Direkt.Text = MySprache(My.MySettings.Default.Beschriftung_Teillastregelung)
        Label_Kuehlwassereintritt_Indirekt.Text = MySprache(My.MySettings.Default.Beschriftung_Kuehlwassereintritt)
        Label_Kaeltemittel_Indirekt.Text = MySprache(My.MySettings.Default.Beschriftung_Kaeltemittel)
        Label_Kuehlwasser_Ein_Austritt_Indirekt.Text = MySprache(My.MySettings.Default.Beschriftung_Kuehlwasser_Ein_Austritt)
        Label_Kaltwasseraustrittstemperatur_Indirekt.Text = MySprache(My.MySettings.Default.Beschriftung_Kaltwasseraustrittstemperatur)
        Label_Heizmedientemperatur_Indirekt.Text = MySprache(My.MySettings.Default.Beschriftung_Heizmedientemperatur)
        Label_Kreislauf_Indirekt.Text = MySprache(My.MySettings.Default.Beschriftung_Kreislauf)
        Label_Flaeche.Text = MySprache(My.MySettings.Default.Beschriftung_Flaeche)

        Button_Abbrechen.Text = MySprache(My.MySettings.Default.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.MySettings.Default.Beschriftung_Speichern)

        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then
            Label_Flaeche.Visible = False
            Text_Flaeche.Visible = False
            Einheit_Flaeche.Visible = False
        End If

    End Sub


End Class
