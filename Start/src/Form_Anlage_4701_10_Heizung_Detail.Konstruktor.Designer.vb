Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Class Form_Anlage_4701_10_Heizung_Detail
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        'Formularhintergrundfarbe einstellen
        Try

            'Hintergrundfarbe der Steuerelemente festlegen
            FormHintergrundFarbe(VB_Version.Optik, Me) 'Allgemein

            'Hintergrundfarbe der Tabstrips einstellen
            TabStyle(VB_Version.Optik, UltraTabControl)
            TabStyle(VB_Version.Optik, UltraTabControl_Uebergabe)
            TabStyle(VB_Version.Optik, UltraTabControl_Verteilung)
            TabStyle(VB_Version.Optik, UltraTabControl_Verteilung_Detailwerte_Leitungen)
            TabStyle(VB_Version.Optik, UltraTabControl_Speicherung)
            TabStyle(VB_Version.Optik, UltraTabControl_Erzeugung)

            'Gruppenfelder stylen
            'Allgemein
            GroupBoxStyle(VB_Version.Optik, Frame_Allgemein)
            'Übergabe
            GroupBoxStyle(VB_Version.Optik, Frame_Uebergabe_Allgemeines)
            GroupBoxStyle(VB_Version.Optik, Frame_Uebergabe_Herstellerwerte)
            'Verteilung
            GroupBoxStyle(VB_Version.Optik, Frame_Verteilung_Allgemeines)
            GroupBoxStyle(VB_Version.Optik, Frame_Verteilung_Zentrales_System)
            GroupBoxStyle(VB_Version.Optik, Frame_Verteilung_Bestandsberechnung)
            GroupBoxStyle(VB_Version.Optik, Frame_Verteilung_Herstellerwerte)
            GroupBoxStyle(VB_Version.Optik, Frame_Verteilung_Detailwerte_Zirkulationspumpe)
            GroupBoxStyle(VB_Version.Optik, Frame_Verteilung_Detailwerte_Horizontale_Verteilung)
            GroupBoxStyle(VB_Version.Optik, Frame_Verteilung_Detailwerte_Strangleitungen)
            GroupBoxStyle(VB_Version.Optik, Frame_Verteilung_Detailwerte_Stichleitungen)
            'Speicherung
            GroupBoxStyle(VB_Version.Optik, Frame_Speicherung_Allgemeines)
            GroupBoxStyle(VB_Version.Optik, Frame_Speicherung_Herstellerwerte)
            GroupBoxStyle(VB_Version.Optik, Frame_Speicherung_Detailwerte)
            'Erzeugung
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Allgemeines)
            'Erzeuger 1
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Erzeuger_1)
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Detailwerte_1_1)
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Detailwerte_1_2)
            'Erzeuger 2
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Erzeuger_2)
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Detailwerte_2_1)
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Detailwerte_2_2)
            'Erzeuger 3
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Erzeuger_3)
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Detailwerte_3)
            'Hersteller_Werte
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Herstellerwerte_1)
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Herstellerwerte_2)
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Herstellerwerte_3)

            'Übergabesystem
            Auswahl_Uebergabe_Berechnungsverfahren.Items.Add(MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_1))
            VB6.SetItemData(Auswahl_Uebergabe_Berechnungsverfahren, 0, 0)
            Auswahl_Uebergabe_Berechnungsverfahren.Items.Add(MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_2))
            VB6.SetItemData(Auswahl_Uebergabe_Berechnungsverfahren, 1, 1)
            Auswahl_Uebergabe_Berechnungsverfahren.Items.Add(MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_3))
            VB6.SetItemData(Auswahl_Uebergabe_Berechnungsverfahren, 2, 2)
            Auswahl_Uebergabe_Berechnungsverfahren.Items.Add(MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_4))
            VB6.SetItemData(Auswahl_Uebergabe_Berechnungsverfahren, 3, 3)

            Auswahl_Uebergabe_Uebergabesystem.Items.Add(MySprache(My.Settings.Beschriftung_Freie_Heizflaeche))
            VB6.SetItemData(Auswahl_Uebergabe_Uebergabesystem, 0, 0)
            Auswahl_Uebergabe_Uebergabesystem.Items.Add(MySprache(My.Settings.Beschriftung_Integrierte_Heizflaeche))
            VB6.SetItemData(Auswahl_Uebergabe_Uebergabesystem, 1, 1)
            Auswahl_Uebergabe_Uebergabesystem.Items.Add(MySprache(My.Settings.Beschriftung_Elektroheizung))
            VB6.SetItemData(Auswahl_Uebergabe_Uebergabesystem, 2, 2)
            Auswahl_Uebergabe_Uebergabesystem.Items.Add(MySprache(My.Settings.Beschriftung_Einzelfeuerstaette))
            VB6.SetItemData(Auswahl_Uebergabe_Uebergabesystem, 3, 3)

            Auswahl_Uebergabe_Anordnung.Items.Add(MySprache(My.Settings.Beschriftung_Anordnung_Aussenwand))
            VB6.SetItemData(Auswahl_Uebergabe_Anordnung, 0, 0)
            Auswahl_Uebergabe_Anordnung.Items.Add(MySprache(My.Settings.Beschriftung_Anordnung_Innenwand))
            VB6.SetItemData(Auswahl_Uebergabe_Anordnung, 1, 1)

            'Verteilung
            Auswahl_Verteilung_Berechnungsverfahren.Items.Add(MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_1))
            VB6.SetItemData(Auswahl_Verteilung_Berechnungsverfahren, 0, 0)
            Auswahl_Verteilung_Berechnungsverfahren.Items.Add(MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_2))
            VB6.SetItemData(Auswahl_Verteilung_Berechnungsverfahren, 1, 1)
            Auswahl_Verteilung_Berechnungsverfahren.Items.Add(MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_3))
            VB6.SetItemData(Auswahl_Verteilung_Berechnungsverfahren, 2, 2)
            Auswahl_Verteilung_Berechnungsverfahren.Items.Add(MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_4))
            VB6.SetItemData(Auswahl_Verteilung_Berechnungsverfahren, 3, 3)

            Auswahl_Verteilung_Versorgung.Items.Add(MySprache(My.Settings.Beschriftung_Zentrales_System))
            VB6.SetItemData(Auswahl_Verteilung_Versorgung, 0, 0)
            Auswahl_Verteilung_Versorgung.Items.Add(MySprache(My.Settings.Beschriftung_Dezentrales_System))
            VB6.SetItemData(Auswahl_Verteilung_Versorgung, 1, 1)

            Auswahl_Verteilung_Verteilung.Items.Add(MySprache(My.Settings.Beschriftung_ausserhalb_thermische_Huelle))
            VB6.SetItemData(Auswahl_Verteilung_Verteilung, 0, 0)
            Auswahl_Verteilung_Verteilung.Items.Add(MySprache(My.Settings.Beschriftung_innerhalb_thermische_Huelle))
            VB6.SetItemData(Auswahl_Verteilung_Verteilung, 1, 1)

            Auswahl_Verteilung_Verteilungsstraenge.Items.Add(MySprache(My.Settings.Beschriftung_ausserhalb_Verteilungsstraenge))
            VB6.SetItemData(Auswahl_Verteilung_Verteilungsstraenge, 0, 0)
            Auswahl_Verteilung_Verteilungsstraenge.Items.Add(MySprache(My.Settings.Beschriftung_innerhalb_Verteilungsstraenge))
            VB6.SetItemData(Auswahl_Verteilung_Verteilungsstraenge, 1, 1)

            Auswahl_Verteilung_Systemtemperatur.Items.Add("90°C/70°C")
            VB6.SetItemData(Auswahl_Verteilung_Systemtemperatur, 0, 0)
            Auswahl_Verteilung_Systemtemperatur.Items.Add("70°C/55°C")
            VB6.SetItemData(Auswahl_Verteilung_Systemtemperatur, 1, 1)
            Auswahl_Verteilung_Systemtemperatur.Items.Add("55°C/45°C")
            VB6.SetItemData(Auswahl_Verteilung_Systemtemperatur, 2, 2)
            Auswahl_Verteilung_Systemtemperatur.Items.Add("35°C/28°C")
            VB6.SetItemData(Auswahl_Verteilung_Systemtemperatur, 3, 3)

            Auswahl_Verteilung_Pumpenregelung_Art.Items.Add(MySprache(My.Settings.Beschriftung_geregelte_Pumpe))
            VB6.SetItemData(Auswahl_Verteilung_Pumpenregelung_Art, 0, 0)
            Auswahl_Verteilung_Pumpenregelung_Art.Items.Add(MySprache(My.Settings.Beschriftung_ungeregelte_Pumpe))
            VB6.SetItemData(Auswahl_Verteilung_Pumpenregelung_Art, 1, 1)

            Auswahl_Verteilung_Bestand_Baujahr_Umwaelzpumpe.Items.Add(MySprache(My.Settings.Beschriftung_Zeit_vor_1987))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Baujahr_Umwaelzpumpe, 0, 0)
            Auswahl_Verteilung_Bestand_Baujahr_Umwaelzpumpe.Items.Add(MySprache(My.Settings.Beschriftung_Zeit_1987_bis_1994))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Baujahr_Umwaelzpumpe, 1, 1)

            Auswahl_Verteilung_Bestand_Zustand_Verteilung.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Zustand_Verteilung_0))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Zustand_Verteilung, 0, 0)
            Auswahl_Verteilung_Bestand_Zustand_Verteilung.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Zustand_Verteilung_1))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Zustand_Verteilung, 1, 1)
            Auswahl_Verteilung_Bestand_Zustand_Verteilung.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Zustand_Verteilung_2))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Zustand_Verteilung, 2, 2)
            Auswahl_Verteilung_Bestand_Zustand_Verteilung.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Zustand_Verteilung_3))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Zustand_Verteilung, 3, 3)
            Auswahl_Verteilung_Bestand_Zustand_Verteilung.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Zustand_Verteilung_4))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Zustand_Verteilung, 4, 4)

            Auswahl_Verteilung_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_1))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_V, 0, 0)
            Auswahl_Verteilung_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_2))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_V, 1, 1)
            Auswahl_Verteilung_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_3))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_V, 2, 2)
            Auswahl_Verteilung_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_4))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_V, 3, 3)
            Auswahl_Verteilung_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_5))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_V, 4, 4)
            Auswahl_Verteilung_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_6))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_V, 5, 5)
            Auswahl_Verteilung_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_7))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_V, 6, 6)
            Auswahl_Verteilung_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_8))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_V, 7, 7)
            Auswahl_Verteilung_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_9))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_V, 8, 8)
            Auswahl_Verteilung_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_10))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_V, 9, 9)
            Auswahl_Verteilung_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_11))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_V, 10, 10)
            Auswahl_Verteilung_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_12))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_V, 11, 11)
            Auswahl_Verteilung_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_13))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_V, 12, 12)

            Auswahl_Verteilung_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_1))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_S, 0, 0)
            Auswahl_Verteilung_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_2))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_S, 1, 1)
            Auswahl_Verteilung_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_3))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_S, 2, 2)
            Auswahl_Verteilung_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_4))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_S, 3, 3)
            Auswahl_Verteilung_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_5))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_S, 4, 4)
            Auswahl_Verteilung_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_6))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_S, 5, 5)
            Auswahl_Verteilung_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_7))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_S, 6, 6)
            Auswahl_Verteilung_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_8))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_S, 7, 7)
            Auswahl_Verteilung_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_9))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_S, 8, 8)
            Auswahl_Verteilung_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_10))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_S, 9, 9)
            Auswahl_Verteilung_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_11))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_S, 10, 10)
            Auswahl_Verteilung_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_12))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_S, 11, 11)
            Auswahl_Verteilung_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_13))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_S, 12, 12)

            Auswahl_Verteilung_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_1))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_SL, 0, 0)
            Auswahl_Verteilung_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_2))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_SL, 1, 1)
            Auswahl_Verteilung_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_3))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_SL, 2, 2)
            Auswahl_Verteilung_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_4))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_SL, 3, 3)
            Auswahl_Verteilung_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_5))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_SL, 4, 4)
            Auswahl_Verteilung_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_6))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_SL, 5, 5)
            Auswahl_Verteilung_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_7))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_SL, 6, 6)
            Auswahl_Verteilung_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_8))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_SL, 7, 7)
            Auswahl_Verteilung_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_9))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_SL, 8, 8)
            Auswahl_Verteilung_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_10))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_SL, 9, 9)
            Auswahl_Verteilung_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_11))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_SL, 10, 10)
            Auswahl_Verteilung_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_12))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_SL, 11, 11)
            Auswahl_Verteilung_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.Settings.Beschriftung_Bestand_Verteilsysteme_13))
            VB6.SetItemData(Auswahl_Verteilung_Bestand_Verteilsysteme_SL, 12, 12)

            'Speicherung
            Auswahl_Speicherung_Berechnungsverfahren.Items.Add(MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_1))
            VB6.SetItemData(Auswahl_Speicherung_Berechnungsverfahren, 0, 0)
            Auswahl_Speicherung_Berechnungsverfahren.Items.Add(MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_2))
            VB6.SetItemData(Auswahl_Speicherung_Berechnungsverfahren, 1, 1)
            Auswahl_Speicherung_Berechnungsverfahren.Items.Add(MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_3))
            VB6.SetItemData(Auswahl_Speicherung_Berechnungsverfahren, 2, 2)
            Auswahl_Speicherung_Berechnungsverfahren.Items.Add(MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_4))
            VB6.SetItemData(Auswahl_Speicherung_Berechnungsverfahren, 3, 3)

            Auswahl_Speicherung_Aufstellung.Items.Add(MySprache(My.Settings.Beschriftung_ausserhalb_thermische_Huelle))
            VB6.SetItemData(Auswahl_Speicherung_Aufstellung, 0, 0)
            Auswahl_Speicherung_Aufstellung.Items.Add(MySprache(My.Settings.Beschriftung_innerhalb_thermische_Huelle))
            VB6.SetItemData(Auswahl_Speicherung_Aufstellung, 1, 1)

            Auswahl_Speicherung_Systemtemperatur.Items.Add("55°C/45°C")
            VB6.SetItemData(Auswahl_Speicherung_Systemtemperatur, 0, 0)
            Auswahl_Speicherung_Systemtemperatur.Items.Add("35°C/28°C")
            VB6.SetItemData(Auswahl_Speicherung_Systemtemperatur, 1, 1)

            'Erzeugung
            Auswahl_Erzeugung_Berechnungsverfahren.Items.Add(MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_1))
            VB6.SetItemData(Auswahl_Erzeugung_Berechnungsverfahren, 0, 0)
            Auswahl_Erzeugung_Berechnungsverfahren.Items.Add(MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_2))
            VB6.SetItemData(Auswahl_Erzeugung_Berechnungsverfahren, 1, 1)
            Auswahl_Erzeugung_Berechnungsverfahren.Items.Add(MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_3))
            VB6.SetItemData(Auswahl_Erzeugung_Berechnungsverfahren, 2, 2)
            Auswahl_Erzeugung_Berechnungsverfahren.Items.Add(MySprache(My.Settings.Beschriftung_4701_Berechnungsverfahren_4))
            VB6.SetItemData(Auswahl_Erzeugung_Berechnungsverfahren, 3, 3)

            'Energieträger
            Dim i As Single
            Dim j As Single = 0
            For i = 0 To VB_Anzahl_Primaerenergiefaktoren ' alle Energieträger auslesen
                'Erzeugung Erzeuger 1
                Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(i).Name)
                VB6.SetItemData(Auswahl_Erzeugung_Energietraeger_1, j, i)
                'Erzeugung Erzeuger 2
                Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(i).Name)
                VB6.SetItemData(Auswahl_Erzeugung_Energietraeger_2, j, i)
                'Erzeugung Erzeuger 3
                Auswahl_Erzeugung_Energietraeger_3.Items.Add(VB_Konstante.Primaerenergiefaktor(i).Name)
                VB6.SetItemData(Auswahl_Erzeugung_Energietraeger_3, j, i)
                'Erzeugung Erzeuger 1 Hersteller
                Auswahl_Erzeugung_Herstellerwerte_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(i).Name)
                VB6.SetItemData(Auswahl_Erzeugung_Herstellerwerte_Energietraeger_1, j, i)
                'Erzeugung Erzeuger 2 Hersteller
                Auswahl_Erzeugung_Herstellerwerte_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(i).Name)
                VB6.SetItemData(Auswahl_Erzeugung_Herstellerwerte_Energietraeger_2, j, i)
                'Erzeugung Erzeuger 3 Hersteller
                Auswahl_Erzeugung_Herstellerwerte_Energietraeger_3.Items.Add(VB_Konstante.Primaerenergiefaktor(i).Name)
                VB6.SetItemData(Auswahl_Erzeugung_Herstellerwerte_Energietraeger_3, j, i)

                j = j + 1
            Next
            Auswahl_Erzeugung_Berechnung_Deckungsanteil_2.Items.Add(MySprache(My.Settings.Beschriftung_Berechnung_Deckungsanteil_1))
            VB6.SetItemData(Auswahl_Erzeugung_Berechnung_Deckungsanteil_2, 0, 0)
            Auswahl_Erzeugung_Berechnung_Deckungsanteil_2.Items.Add(MySprache(My.Settings.Beschriftung_Berechnung_Deckungsanteil_2))
            VB6.SetItemData(Auswahl_Erzeugung_Berechnung_Deckungsanteil_2, 1, 1)
            Auswahl_Erzeugung_Berechnung_Deckungsanteil_2.Items.Add(MySprache(My.Settings.Beschriftung_Berechnung_Deckungsanteil_3))
            VB6.SetItemData(Auswahl_Erzeugung_Berechnung_Deckungsanteil_2, 2, 2)

            Auswahl_Erzeugung_Bivalenztemperatur_2.Items.Add("-10°C")
            VB6.SetItemData(Auswahl_Erzeugung_Bivalenztemperatur_2, 0, -10)
            Auswahl_Erzeugung_Bivalenztemperatur_2.Items.Add("-9°C")
            VB6.SetItemData(Auswahl_Erzeugung_Bivalenztemperatur_2, 1, -9)
            Auswahl_Erzeugung_Bivalenztemperatur_2.Items.Add("-8°C")
            VB6.SetItemData(Auswahl_Erzeugung_Bivalenztemperatur_2, 2, -8)
            Auswahl_Erzeugung_Bivalenztemperatur_2.Items.Add("-7°C")
            VB6.SetItemData(Auswahl_Erzeugung_Bivalenztemperatur_2, 3, -7)
            Auswahl_Erzeugung_Bivalenztemperatur_2.Items.Add("-6°C")
            VB6.SetItemData(Auswahl_Erzeugung_Bivalenztemperatur_2, 4, -6)
            Auswahl_Erzeugung_Bivalenztemperatur_2.Items.Add("-5°C")
            VB6.SetItemData(Auswahl_Erzeugung_Bivalenztemperatur_2, 5, -5)
            Auswahl_Erzeugung_Bivalenztemperatur_2.Items.Add("-4°C")
            VB6.SetItemData(Auswahl_Erzeugung_Bivalenztemperatur_2, 6, -4)
            Auswahl_Erzeugung_Bivalenztemperatur_2.Items.Add("-3°C")
            VB6.SetItemData(Auswahl_Erzeugung_Bivalenztemperatur_2, 7, -3)
            Auswahl_Erzeugung_Bivalenztemperatur_2.Items.Add("-2°C")
            VB6.SetItemData(Auswahl_Erzeugung_Bivalenztemperatur_2, 8, -2)
            Auswahl_Erzeugung_Bivalenztemperatur_2.Items.Add("-1°C")
            VB6.SetItemData(Auswahl_Erzeugung_Bivalenztemperatur_2, 9, -1)
            Auswahl_Erzeugung_Bivalenztemperatur_2.Items.Add("0°C")
            VB6.SetItemData(Auswahl_Erzeugung_Bivalenztemperatur_2, 10, 0)
            Auswahl_Erzeugung_Bivalenztemperatur_2.Items.Add("1°C")
            VB6.SetItemData(Auswahl_Erzeugung_Bivalenztemperatur_2, 11, 1)
            Auswahl_Erzeugung_Bivalenztemperatur_2.Items.Add("2°C")
            VB6.SetItemData(Auswahl_Erzeugung_Bivalenztemperatur_2, 12, 2)
            Auswahl_Erzeugung_Bivalenztemperatur_2.Items.Add("3°C")
            VB6.SetItemData(Auswahl_Erzeugung_Bivalenztemperatur_2, 13, 3)
            Auswahl_Erzeugung_Bivalenztemperatur_2.Items.Add("4°C")
            VB6.SetItemData(Auswahl_Erzeugung_Bivalenztemperatur_2, 14, 4)
            Auswahl_Erzeugung_Bivalenztemperatur_2.Items.Add("5°C")
            VB6.SetItemData(Auswahl_Erzeugung_Bivalenztemperatur_2, 15, 5)

            'Fenstertitel
            Me.Text = MySprache(My.Settings.Beschriftung_Warmwasser)

            'Formularbeschriftung
            Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)

            'Übergabe-Tabstrip
            UltraTabControl.Tabs("Allgemeines").Text = MySprache(My.Settings.Beschriftung_Allgemeines) 'Allgemein
            UltraTabControl.Tabs("Allgemeines").Visible = False 'erstmal ausblenden, funktioniert noch nicht
            UltraTabControl.Tabs("Verteilung").Text = MySprache(My.Settings.Beschriftung_Verteilung) 'Verteilung
            UltraTabControl.Tabs("Uebergabe").Text = MySprache(My.Settings.Beschriftung_Uebergabe) 'Übergabe
            UltraTabControl.Tabs("Speicherung").Text = MySprache(My.Settings.Beschriftung_Speicherung) 'Speicherung
            UltraTabControl.Tabs("Erzeugung").Text = MySprache(My.Settings.Beschriftung_Erzeugung) 'Erzeugung

            'Übergabe-Übergabe-Tabstrip
            UltraTabControl_Uebergabe.Tabs("Allgemeines").Text = MySprache(My.Settings.Beschriftung_Allgemeines) 'Allgemein
            UltraTabControl_Uebergabe.Tabs("Herstellerwerte").Text = MySprache(My.Settings.Beschriftung_Herstellerwerte) 'Herstellerwerte

            'Übergabe-Verteilung-Tabstrip
            UltraTabControl_Verteilung.Tabs("Allgemeines").Text = MySprache(My.Settings.Beschriftung_Allgemeines) 'Allgemein
            UltraTabControl_Verteilung.Tabs("Bestandsberechnung").Text = MySprache(My.Settings.Beschriftung_Bestandsberechnung) 'Bestandsberechnung
            UltraTabControl_Verteilung.Tabs("Detailwerte").Text = MySprache(My.Settings.Beschriftung_Detailwerte) 'Detailwerte
            UltraTabControl_Verteilung.Tabs("Herstellerwerte").Text = MySprache(My.Settings.Beschriftung_Herstellerwerte) 'Herstellerwerte

            'Übergabe-Verteilung-Leitungen-Tabstrip
            UltraTabControl_Verteilung_Detailwerte_Leitungen.Tabs("Horizontal").Text = MySprache(My.Settings.Beschriftung_horizontale_Verteilung)
            UltraTabControl_Verteilung_Detailwerte_Leitungen.Tabs("Strangleitungen").Text = MySprache(My.Settings.Beschriftung_Strangleitungen)
            UltraTabControl_Verteilung_Detailwerte_Leitungen.Tabs("Stichleitungen").Text = MySprache(My.Settings.Beschriftung_Stichleitungen)

            'Übergabe-Speicherung-Tabstrip
            UltraTabControl_Speicherung.Tabs("Allgemeines").Text = MySprache(My.Settings.Beschriftung_Allgemeines)
            UltraTabControl_Speicherung.Tabs("Detailwerte").Text = MySprache(My.Settings.Beschriftung_Detailwerte)
            UltraTabControl_Speicherung.Tabs("Herstellerwerte").Text = MySprache(My.Settings.Beschriftung_Herstellerwerte)

            'Übergabe-Erzeugung-Tabstrip
            UltraTabControl_Erzeugung.Tabs("Allgemeines").Text = MySprache(My.Settings.Beschriftung_Allgemeines)
            UltraTabControl_Erzeugung.Tabs("Detailwerte1").Text = MySprache(My.Settings.Beschriftung_Detailwerte) & " " & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1"
            UltraTabControl_Erzeugung.Tabs("Detailwerte2").Text = MySprache(My.Settings.Beschriftung_Detailwerte) & " " & MySprache(My.Settings.Beschriftung_Erzeuger) & " 2"
            UltraTabControl_Erzeugung.Tabs("Detailwerte3").Text = MySprache(My.Settings.Beschriftung_Detailwerte) & " " & MySprache(My.Settings.Beschriftung_Erzeuger) & " 3"
            UltraTabControl_Erzeugung.Tabs("Herstellerwerte").Text = MySprache(My.Settings.Beschriftung_Herstellerwerte)

            'Allgemeines
            Frame_Allgemein.Text = MySprache(My.Settings.Beschriftung_Allgemeines)

            'Übergabe-Allgemeines
            Frame_Uebergabe_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
            'Übergabe-Herstellerwerte
            Frame_Uebergabe_Herstellerwerte.Text = MySprache(My.Settings.Beschriftung_Herstellerwerte)

            'Verteilung-Allgemeines
            Frame_Verteilung_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
            'Verteilung-Zentrales System
            Frame_Verteilung_Zentrales_System.Text = MySprache(My.Settings.Beschriftung_Verteilung_Zentrales_System)
            'Verteilung-Bestandsberechnung
            Frame_Verteilung_Bestandsberechnung.Text = MySprache(My.Settings.Beschriftung_Bestandsberechnung)
            'Verteilung-Herstellerwerte
            Frame_Verteilung_Herstellerwerte.Text = MySprache(My.Settings.Beschriftung_Herstellerwerte)
            'Verteilung-Horizontale Verteilung
            Frame_Verteilung_Detailwerte_Zirkulationspumpe.Text = MySprache(My.Settings.Beschriftung_Zirkulationspumpe)
            Frame_Verteilung_Detailwerte_Horizontale_Verteilung.Text = MySprache(My.Settings.Beschriftung_horizontale_Verteilung)
            Frame_Verteilung_Detailwerte_Strangleitungen.Text = MySprache(My.Settings.Beschriftung_Strangleitungen)
            Frame_Verteilung_Detailwerte_Stichleitungen.Text = MySprache(My.Settings.Beschriftung_Stichleitungen)

            'Speicherung-Allgemeines
            Frame_Speicherung_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
            'Speicherung-Herstellerwerte
            Frame_Speicherung_Herstellerwerte.Text = MySprache(My.Settings.Beschriftung_Herstellerwerte)
            'Speicherung-Detailwerte
            Frame_Speicherung_Detailwerte.Text = MySprache(My.Settings.Beschriftung_Detailwerte)

            'Erzeugung-Allgemeines
            Frame_Erzeugung_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
            'Erzeugung-Erzeuger
            Frame_Erzeugung_Erzeuger_1.Text = MySprache(My.Settings.Beschriftung_Erzeuger) & " 1"
            Frame_Erzeugung_Erzeuger_2.Text = MySprache(My.Settings.Beschriftung_Erzeuger) & " 2"
            Frame_Erzeugung_Erzeuger_3.Text = MySprache(My.Settings.Beschriftung_Erzeuger) & " 3"
            'Erzeugung-Detailwerte
            Frame_Erzeugung_Detailwerte_1_1.Text = MySprache(My.Settings.Beschriftung_Detailwerte) & " " & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1"
            Frame_Erzeugung_Detailwerte_1_2.Text = MySprache(My.Settings.Beschriftung_Detailwerte) & " " & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1"
            Frame_Erzeugung_Detailwerte_2_1.Text = MySprache(My.Settings.Beschriftung_Detailwerte) & " " & MySprache(My.Settings.Beschriftung_Erzeuger) & " 2"
            Frame_Erzeugung_Detailwerte_2_2.Text = MySprache(My.Settings.Beschriftung_Detailwerte) & " " & MySprache(My.Settings.Beschriftung_Erzeuger) & " 2"
            Frame_Erzeugung_Detailwerte_3.Text = MySprache(My.Settings.Beschriftung_Detailwerte) & " " & MySprache(My.Settings.Beschriftung_Erzeuger) & " 3"
            'Erzeugung-Herstellerwerte
            Frame_Erzeugung_Herstellerwerte_1.Text = MySprache(My.Settings.Beschriftung_Herstellerwerte) & " " & MySprache(My.Settings.Beschriftung_Erzeuger) & " 1"
            Frame_Erzeugung_Herstellerwerte_2.Text = MySprache(My.Settings.Beschriftung_Herstellerwerte) & " " & MySprache(My.Settings.Beschriftung_Erzeuger) & " 2"
            Frame_Erzeugung_Herstellerwerte_3.Text = MySprache(My.Settings.Beschriftung_Herstellerwerte) & " " & MySprache(My.Settings.Beschriftung_Erzeuger) & " 3"

            'Berechnungsverfahren
            Label_Uebergabe_Berechnungsverfahren.Text = MySprache(My.Settings.Beschriftung_Berechnungsart)
            Label_Uebergabe_Uebergabesystem.Text = MySprache(My.Settings.Beschriftung_Uebergabesystem)
            Label_Uebergabe_Regelung.Text = MySprache(My.Settings.Beschriftung_Regelung)
            Label_Uebergabe_Anordnung.Text = MySprache(My.Settings.Beschriftung_Anordnung)

            'Ventilator
            Label_Uebergabe_Ventilator.Text = MySprache(My.Settings.Beschriftung_Ventilator)

            'Herstellerwerte
            Label_Uebergabe_Herstellerwerte_Verlust.Text = MySprache(My.Settings.Beschriftung_Verlust)
            Label_Uebergabe_Herstellerwerte_Hilfsenergie.Text = MySprache(My.Settings.Beschriftung_Hilfsenergie)

            'Verteilung
            Label_Verteilung_Berechnungsverfahren.Text = MySprache(My.Settings.Beschriftung_Berechnungsart)
            Label_Verteilung_Versorgung.Text = MySprache(My.Settings.Beschriftung_Versorgung)
            Label_Verteilung_Verteilung.Text = MySprache(My.Settings.Beschriftung_Verteilung)
            Label_Verteilung_Verteilungsstraenge.Text = MySprache(My.Settings.Beschriftung_Verteilungsstraenge)
            Label_Verteilung_Systemtemperatur.Text = MySprache(My.Settings.Beschriftung_Systemtemperatur)

            'Verteilung-Bestand
            Label_Verteilung_Pumpenregelung_Art.Text = MySprache(My.Settings.Beschriftung_Pumpenregelung_Art)
            Label_Verteilung_Bestand_Baujahr_Umwaelzpumpe.Text = MySprache(My.Settings.Beschriftung_Bestand_Baujahr_Umwaelzpumpe)
            Label_Verteilung_Bestand_Zustand_Verteilung.Text = MySprache(My.Settings.Beschriftung_Verteilung_Zustand_Verteilung)
            Label_Verteilung_Zustand_Rohrleitungen.Text = MySprache(My.Settings.Beschriftung_Verteilung_Zustand_Rohrleitungen)
            Label_Verteilung_Bestand_Verteilsysteme_V.Text = MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_V)
            Label_Verteilung_Bestand_Verteilsysteme_S.Text = MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_S)
            Label_Verteilung_Bestand_Verteilsysteme_SL.Text = MySprache(My.Settings.Beschriftung_Verteilung_Verteilsysteme_SL)

            'Verteilung-Herstellerwerte
            Label_Verteilung_Herstellerwerte_Verlust.Text = MySprache(My.Settings.Beschriftung_Verlust)
            Label_Verteilung_Herstellerwerte_Hilfsenergie.Text = MySprache(My.Settings.Beschriftung_Hilfsenergie)

            'Zirkulationspumpe
            Label_Zirkulationspumpe.Text = MySprache(My.Settings.Beschriftung_Zirkulationspumpe)
            Label_Detailwert_Verteilung_Leistungsaufnahme.Text = MySprache(My.Settings.Beschriftung_mittlere_Leistungsaufnahme)
            Label_Detailwert_Verteilung_Laufzeit.Text = MySprache(My.Settings.Beschriftung_Laufzeit)

            'Horizontale Verteilung
            Label_Detailwert_Verteilung_Horizontal_Laenge.Text = MySprache(My.Settings.Beschriftung_Leitungslaenge)
            Label_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient.Text = MySprache(My.Settings.Beschriftung_Waermedurchgangskoeffizient)
            Label_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur.Text = MySprache(My.Settings.Beschriftung_mittl_Umgebungstemperatur)
            Label_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor.Text = MySprache(My.Settings.Beschriftung_Waermeverlustfaktor)
            'Strangleitung
            Label_Detailwert_Verteilung_Strangleitung_Laenge.Text = MySprache(My.Settings.Beschriftung_Leitungslaenge)
            Label_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient.Text = MySprache(My.Settings.Beschriftung_Waermedurchgangskoeffizient)
            Label_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur.Text = MySprache(My.Settings.Beschriftung_mittl_Umgebungstemperatur)
            Label_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor.Text = MySprache(My.Settings.Beschriftung_Waermeverlustfaktor)
            'Stichleitung
            Label_Detailwert_Verteilung_Stichleitung_Laenge.Text = MySprache(My.Settings.Beschriftung_Leitungslaenge)
            Label_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient.Text = MySprache(My.Settings.Beschriftung_Waermedurchgangskoeffizient)
            Label_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur.Text = MySprache(My.Settings.Beschriftung_mittl_Umgebungstemperatur)
            Label_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor.Text = MySprache(My.Settings.Beschriftung_Waermeverlustfaktor)

            'Speicherung
            Label_Speicherung_vorhanden.Text = MySprache(My.Settings.Beschriftung_Speicherung_vorhanden)
            Label_Speicherung_Berechnungsverfahren.Text = MySprache(My.Settings.Beschriftung_Berechnungsart)
            Label_Speicherung_Aufstellung.Text = MySprache(My.Settings.Beschriftung_Aufstellung)
            Label_Speicherung_Systemtemperatur.Text = MySprache(My.Settings.Beschriftung_Systemtemperatur)
            Label_Speicherung_Reihenschaltung_Pufferspeicher.Text = MySprache(My.Settings.Beschriftung_Reihenschaltung_Pufferspeicher)
            Meldung_Speicherung_Bestandsberechnung.Text = MySprache(My.Settings.Meldung_Speicherung_Bestandsberechnung)
            'Herstellerwerte
            Label_Speicherung_Herstellerwerte_Verlust.Text = MySprache(My.Settings.Beschriftung_Verlust)
            Label_Speicherung_Herstellerwerte_Hilfsenergie.Text = MySprache(My.Settings.Beschriftung_Hilfsenergie)
            'Detailwerte
            Label_Detailwert_Speicher_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
            Label_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = MySprache(My.Settings.Beschriftung_Bereitschaftswaermeverlust)
            Label_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = MySprache(My.Settings.Beschriftung_Speicherinhalt_Hauptteil)
            Label_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = MySprache(My.Settings.Beschriftung_Nennleistungsaufnahme_Pumpe)

            'Erzeugung
            Label_Erzeugung_Berechnungsverfahren.Text = MySprache(My.Settings.Beschriftung_Berechnungsart)
            Label_Raumluftunabhaengige_Betriebsweise.Text = MySprache(My.Settings.Beschriftung_Raumluftunabhaengige_Betriebsweise)
            'Erzeuger
            Label_Erzeugung_Erzeuger_1.Text = MySprache(My.Settings.Beschriftung_Erzeuger)
            Label_Erzeugung_Erzeuger_2.Text = MySprache(My.Settings.Beschriftung_Erzeuger)
            Label_Erzeugung_Erzeuger_3.Text = MySprache(My.Settings.Beschriftung_Erzeuger)
            'Energieträger
            Label_Erzeugung_Energietraeger_1.Text = MySprache(My.Settings.Beschriftung_Energietraeger)
            Label_Erzeugung_Energietraeger_2.Text = MySprache(My.Settings.Beschriftung_Energietraeger)
            Label_Erzeugung_Energietraeger_3.Text = MySprache(My.Settings.Beschriftung_Energietraeger)
            'Deckungsanteil Berechnung
            Label_Erzeugung_Berechnung_Deckungsanteil_2.Text = MySprache(My.Settings.Beschriftung_Berechnung_Deckungsanteil)
            'Bivalenztemperatur
            Label_Erzeugung_Bivalenztemperatur_2.Text = MySprache(My.Settings.Beschriftung_Bivalenztemperatur)
            'Deckungsanteil
            Label_Erzeugung_Deckungsanteil_2.Text = MySprache(My.Settings.Beschriftung_Deckungsanteil)
            Label_Erzeugung_Deckungsanteil_3.Text = MySprache(My.Settings.Beschriftung_Deckungsanteil)
            'Herstellerwerte
            Label_Erzeugung_Herstellerwerte_Deckungsgrad_1.Text = MySprache(My.Settings.Beschriftung_Deckungsgrad)
            Label_Erzeugung_Herstellerwerte_Deckungsgrad_2.Text = MySprache(My.Settings.Beschriftung_Deckungsgrad)
            Label_Erzeugung_Herstellerwerte_Deckungsgrad_3.Text = MySprache(My.Settings.Beschriftung_Deckungsgrad)
            Label_Erzeugung_Herstellerwerte_Aufwandszahl_1.Text = MySprache(My.Settings.Beschriftung_Aufwandszahl)
            Label_Erzeugung_Herstellerwerte_Aufwandszahl_2.Text = MySprache(My.Settings.Beschriftung_Aufwandszahl)
            Label_Erzeugung_Herstellerwerte_Aufwandszahl_3.Text = MySprache(My.Settings.Beschriftung_Aufwandszahl)
            Label_Erzeugung_Herstellerwerte_Hilfsenergie_1.Text = MySprache(My.Settings.Beschriftung_Hilfsenergie)
            Label_Erzeugung_Herstellerwerte_Hilfsenergie_2.Text = MySprache(My.Settings.Beschriftung_Hilfsenergie)
            Label_Erzeugung_Herstellerwerte_Hilfsenergie_3.Text = MySprache(My.Settings.Beschriftung_Hilfsenergie)
            Label_Erzeugung_Herstellerwerte_Energietraeger_1.Text = MySprache(My.Settings.Beschriftung_Energietraeger)
            Label_Erzeugung_Herstellerwerte_Energietraeger_2.Text = MySprache(My.Settings.Beschriftung_Energietraeger)
            Label_Erzeugung_Herstellerwerte_Energietraeger_3.Text = MySprache(My.Settings.Beschriftung_Energietraeger)
            'Detailwerte
            Label_Detailwert_Erzeuger_Bezeichnung_1.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
            Label_Detailwert_Erzeuger_Bezeichnung_2.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
            Label_Detailwert_Erzeuger_Nennwaermeleistung_1.Text = MySprache(My.Settings.Beschriftung_Kessel_Nennwaermeleistung)
            Label_Detailwert_Erzeuger_Nennwaermeleistung_2.Text = MySprache(My.Settings.Beschriftung_Kessel_Nennwaermeleistung)
            Label_Detailwert_Erzeuger_Vorlauftemperatur_1.Text = MySprache(My.Settings.Beschriftung_Vorlauftemperatur)
            Label_Detailwert_Erzeuger_Ruecklauftemperatur_1.Text = MySprache(My.Settings.Beschriftung_Ruecklauftemperatur)
            Label_Detailwert_Erzeuger_Teillastwirkungsgrad_1.Text = MySprache(My.Settings.Beschriftung_Teillastwirkungsgrad_30)
            Label_Detailwert_Erzeuger_Teillastwirkungsgrad_2.Text = MySprache(My.Settings.Beschriftung_Teillastwirkungsgrad_30)
            Label_Detailwert_Erzeuger_Bereitschaftswaermeverlust_1.Text = MySprache(My.Settings.Beschriftung_Bereitschaftswaermeverlust_70)
            Label_Detailwert_Erzeuger_Bereitschaftswaermeverlust_2.Text = MySprache(My.Settings.Beschriftung_Bereitschaftswaermeverlust_70)
            Label_Detailwert_Erzeuger_Jahresarbeitszahl_1.Text = MySprache(My.Settings.Beschriftung_Jahresarbeitszahl)
            Label_Detailwert_Erzeuger_Jahresarbeitszahl_2.Text = MySprache(My.Settings.Beschriftung_Jahresarbeitszahl)
            Label_Detailwert_Erzeuger_WP_Leistungsaufnahme_1.Text = MySprache(My.Settings.Beschriftung_WP_Leistungsaufnahme)
            Label_Detailwert_Erzeuger_WP_Leistungsaufnahme_2.Text = MySprache(My.Settings.Beschriftung_WP_Leistungsaufnahme)

            'Allgemein
            Label_Anteil.Text = MySprache(My.Settings.Beschriftung_Anteil)

            'Buttons
            Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
            Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        Catch ex As System.Exception
            MsgBox(ex.Message & "/" & ex.StackTrace)
        End Try
    End Sub

#Region "Variablen"
    Dim Sofortbeenden As Single = 0
    Private Internetseite As String = ""
#End Region

End Class
