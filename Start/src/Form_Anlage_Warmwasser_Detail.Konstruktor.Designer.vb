Partial Class Form_Anlage_Warmwasser_Detail
    Inherits System.Windows.Forms.Form

    Public Sub New(Nummer_Anlage As Single)
        MyBase.New()

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Hintergrundfarbe und Style einstellen
        Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)
        Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Allgemeines)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Uebergabe)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Verteilung)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Speicherung)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Erzeuger)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Solaranlage_1)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_EE2024)
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Frame_Referenzanlage)

        Dim i, j As Single
        Dim k As Integer
        Select Case VB_Version.Typ
            Case 6
                EnEV = VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
            Case 7
                EnEV = CInt(VB_Allgemein.Wohnbau_Allgemein.Energiegesetz)
        End Select

        VB_Nummer_Anlage = Nummer_Anlage

        ' Auswahlliste Berechnungsart
        Auswahl_Korrektur_Waermebedarf.Items.Add(MySprache(My.Settings.Beschriftung_Korrektur_Waermebedarf_1))
        SetItemData(Auswahl_Korrektur_Waermebedarf, 0, 0)
        Auswahl_Korrektur_Waermebedarf.Items.Add(MySprache(My.Settings.Beschriftung_Korrektur_Waermebedarf_2))
        SetItemData(Auswahl_Korrektur_Waermebedarf, 1, 1)
        Auswahl_Korrektur_Waermebedarf.Items.Add(MySprache(My.Settings.Beschriftung_Korrektur_Waermebedarf_3))
        SetItemData(Auswahl_Korrektur_Waermebedarf, 2, 2)
        Auswahl_Korrektur_Waermebedarf.Items.Add(MySprache(My.Settings.Beschriftung_Korrektur_Waermebedarf_4))
        SetItemData(Auswahl_Korrektur_Waermebedarf, 3, 3)

        ' Art der Warmwasserberechnung
        Auswahl_Art_Berechnung.Items.Add("I Steigstrangtyp")
        SetItemData(Auswahl_Art_Berechnung, 0, 0)
        Auswahl_Art_Berechnung.Items.Add("II Ebenentyp")
        SetItemData(Auswahl_Art_Berechnung, 1, 2)
        Auswahl_Art_Berechnung.Items.Add("III Dezentrale Versorgung")
        SetItemData(Auswahl_Art_Berechnung, 2, 1)

        ' Gruppenbezeichnung Verteilnetz
        Auswahl_Gruppe_Berechnung.Items.Add(MySprache(My.Settings.Beschriftung_Verteilung_Gruppe_1))
        SetItemData(Auswahl_Gruppe_Berechnung, 0, 0)
        Auswahl_Gruppe_Berechnung.Items.Add(MySprache(My.Settings.Beschriftung_Verteilung_Gruppe_2))
        SetItemData(Auswahl_Gruppe_Berechnung, 1, 1)
        Auswahl_Gruppe_Berechnung.Items.Add(MySprache(My.Settings.Beschriftung_Verteilung_Gruppe_3))
        SetItemData(Auswahl_Gruppe_Berechnung, 2, 2)
        Auswahl_Gruppe_Berechnung.Items.Add(MySprache(My.Settings.Beschriftung_Verteilung_Gruppe_4))
        SetItemData(Auswahl_Gruppe_Berechnung, 3, 3)

        Auswahl_Gruppe_Dezentral_Berechnung.Items.Add(MySprache(My.Settings.Beschriftung_Verteilung_Gruppe_5))
        SetItemData(Auswahl_Gruppe_Dezentral_Berechnung, 0, 0)
        Auswahl_Gruppe_Dezentral_Berechnung.Items.Add(MySprache(My.Settings.Beschriftung_Verteilung_Gruppe_6))
        SetItemData(Auswahl_Gruppe_Dezentral_Berechnung, 1, 1)
        Auswahl_Gruppe_Dezentral_Berechnung.Items.Add(MySprache(My.Settings.Beschriftung_Verteilung_Gruppe_7))
        SetItemData(Auswahl_Gruppe_Dezentral_Berechnung, 2, 2)
        Auswahl_Gruppe_Dezentral_Berechnung.Items.Add(MySprache(My.Settings.Beschriftung_Verteilung_Gruppe_8))
        SetItemData(Auswahl_Gruppe_Dezentral_Berechnung, 3, 3)

        Auswahl_Gruppe_Dezentral_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Dezentral_1))
        SetItemData(Auswahl_Gruppe_Dezentral_Typ, 0, 0)
        Auswahl_Gruppe_Dezentral_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Dezentral_2))
        SetItemData(Auswahl_Gruppe_Dezentral_Typ, 1, 1)
        Auswahl_Gruppe_Dezentral_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Dezentral_3))
        SetItemData(Auswahl_Gruppe_Dezentral_Typ, 2, 2)
        Auswahl_Gruppe_Dezentral_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Dezentral_4))
        SetItemData(Auswahl_Gruppe_Dezentral_Typ, 3, 3)

        ' Zirkulation
        Auswahl_Zirkulation.Items.Add(MySprache(My.Settings.Beschriftung_Verteilung_Zirkulation_1))
        SetItemData(Auswahl_Zirkulation, 0, 0)
        Auswahl_Zirkulation.Items.Add(MySprache(My.Settings.Beschriftung_Verteilung_Zirkulation_2))
        SetItemData(Auswahl_Zirkulation, 1, 1)
        Auswahl_Zirkulation.Items.Add(MySprache(My.Settings.Beschriftung_Verteilung_Zirkulation_3))
        SetItemData(Auswahl_Zirkulation, 2, 2)
        Auswahl_Zirkulationspumpe.Items.Add(MySprache(My.Settings.Beschriftung_Verteilung_Zirkulationspumpe_1))
        SetItemData(Auswahl_Zirkulationspumpe, 0, 0)
        Auswahl_Zirkulationspumpe.Items.Add(MySprache(My.Settings.Beschriftung_Verteilung_Zirkulationspumpe_2))
        SetItemData(Auswahl_Zirkulationspumpe, 1, 1)
        Auswahl_Zirkulationspumpe.Items.Add(MySprache(My.Settings.Beschriftung_Verteilung_Zirkulationspumpe_3))
        SetItemData(Auswahl_Zirkulationspumpe, 2, 2)
        Auswahl_Zirkulationspumpe.Items.Add(MySprache(My.Settings.Beschriftung_Verteilung_Zirkulationspumpe_4))
        SetItemData(Auswahl_Zirkulationspumpe, 3, 3)

        ' Verteilleitungen
        Auswahl_Verteilleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Verteilleitungen_1))
        SetItemData(Auswahl_Verteilleitungen, 0, 0)
        Auswahl_Verteilleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Verteilleitungen_2))
        SetItemData(Auswahl_Verteilleitungen, 1, 1)
        Auswahl_Verteilleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Verteilleitungen_3))
        SetItemData(Auswahl_Verteilleitungen, 2, 2)
        Auswahl_Verteilleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Verteilleitungen_4))
        SetItemData(Auswahl_Verteilleitungen, 3, 3)

        ' Strangleitungen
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

        ' Stichleitungen
        Auswahl_Stichleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Stichleitungen_1))
        SetItemData(Auswahl_Stichleitungen, 0, 0)
        Auswahl_Stichleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Stichleitungen_2))
        SetItemData(Auswahl_Stichleitungen, 1, 1)
        Auswahl_Stichleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Stichleitungen_3))
        SetItemData(Auswahl_Stichleitungen, 2, 2)
        Auswahl_Stichleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Stichleitungen_4))
        SetItemData(Auswahl_Stichleitungen, 3, 3)
        Auswahl_Stichleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Stichleitungen_5))
        SetItemData(Auswahl_Stichleitungen, 4, 4)
        Auswahl_Stichleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Stichleitungen_6))
        SetItemData(Auswahl_Stichleitungen, 5, 5)
        Auswahl_Stichleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Stichleitungen_7))
        SetItemData(Auswahl_Stichleitungen, 6, 6)
        Auswahl_Stichleitungen.Items.Add(MySprache(My.Settings.Beschriftung_Stichleitungen_8))
        SetItemData(Auswahl_Stichleitungen, 7, 7)

        ' Leitungsverlegung
        Auswahl_Leitungsverlegung.Items.Add(MySprache(My.Settings.Beschriftung_Leitungsverlegung_1))
        SetItemData(Auswahl_Leitungsverlegung, 0, 0)
        Auswahl_Leitungsverlegung.Items.Add(MySprache(My.Settings.Beschriftung_Leitungsverlegung_2))
        SetItemData(Auswahl_Leitungsverlegung, 1, 1)

        ' Speicher
        ' Speichertyp
        Auswahl_Speicher_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Speicher_Typ_1))
        SetItemData(Auswahl_Speicher_Typ, 0, 0)
        Auswahl_Speicher_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Speicher_Typ_2))
        SetItemData(Auswahl_Speicher_Typ, 1, 1)
        Auswahl_Speicher_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Speicher_Typ_3))
        SetItemData(Auswahl_Speicher_Typ, 2, 2)
        Auswahl_Speicher_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Speicher_Typ_4))
        SetItemData(Auswahl_Speicher_Typ, 3, 3)

        ' Speicherzone
        j = 0
        Auswahl_Speicher_Zone.Items.Add(MySprache(My.Settings.Beschriftung_Aufstellung_unbeheizte_Bereich))
        SetItemData(Auswahl_Speicher_Zone, CInt(j), 0)

        j = j + 1
        For i = 1 To VB_Anzahl_Zonen
            If VB_Zonen(CInt(i)).Aktiv Then
                Auswahl_Speicher_Zone.Items.Add(MySprache(My.Settings.Beschriftung_Zone) & " " & CStr(i) & " (" & VB_Zonen(CInt(i)).Bezeichnung & ")")
                SetItemData(Auswahl_Speicher_Zone, CInt(j), CInt(i))
                j = j + 1
            End If
        Next

        ' Baujahr_1
        Auswahl_Speicher_Baujahr_1.Items.Add("vor 1978")
        SetItemData(Auswahl_Speicher_Baujahr_1, 0, 0)
        Auswahl_Speicher_Baujahr_1.Items.Add("1978-1986")
        SetItemData(Auswahl_Speicher_Baujahr_1, 1, 1)
        Auswahl_Speicher_Baujahr_1.Items.Add("1987-1994")
        SetItemData(Auswahl_Speicher_Baujahr_1, 2, 2)
        Auswahl_Speicher_Baujahr_1.Items.Add("nach 1994")
        SetItemData(Auswahl_Speicher_Baujahr_1, 3, 3)

        ' Baujahr_2
        Auswahl_Speicher_Baujahr_2.Items.Add("vor 1989")
        SetItemData(Auswahl_Speicher_Baujahr_2, 0, 0)
        Auswahl_Speicher_Baujahr_2.Items.Add("1989-1994")
        SetItemData(Auswahl_Speicher_Baujahr_2, 1, 1)
        Auswahl_Speicher_Baujahr_2.Items.Add("nach 1994")
        SetItemData(Auswahl_Speicher_Baujahr_2, 2, 2)

        ' Baujahr_3
        Auswahl_Speicher_Baujahr_3.Items.Add("vor 1985")
        SetItemData(Auswahl_Speicher_Baujahr_3, 0, 0)
        Auswahl_Speicher_Baujahr_3.Items.Add("1985-1994")
        SetItemData(Auswahl_Speicher_Baujahr_3, 1, 1)
        Auswahl_Speicher_Baujahr_3.Items.Add("nach 1994")
        SetItemData(Auswahl_Speicher_Baujahr_3, 2, 2)

        ' Aufstellung
        Auswahl_Speicher_Aufstellung.Items.Add(MySprache(My.Settings.Beschriftung_Speicher_Aufstellung_1))
        SetItemData(Auswahl_Speicher_Aufstellung, 0, 0)
        Auswahl_Speicher_Aufstellung.Items.Add(MySprache(My.Settings.Beschriftung_Speicher_Aufstellung_2))
        SetItemData(Auswahl_Speicher_Aufstellung, 1, 1)

        ' Elektrospeichertyp
        Auswahl_Speicher_Elektrospeichertyp.Items.Add(MySprache(My.Settings.Beschriftung_Elektrospeichertyp_1))
        SetItemData(Auswahl_Speicher_Elektrospeichertyp, 0, 0)
        Auswahl_Speicher_Elektrospeichertyp.Items.Add(MySprache(My.Settings.Beschriftung_Elektrospeichertyp_2))
        SetItemData(Auswahl_Speicher_Elektrospeichertyp, 1, 1)


        ' Erzeuger
        k = 0
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_1))
        SetItemData(Auswahl_Erzeuger_Typ, k, 1)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_2))
        SetItemData(Auswahl_Erzeuger_Typ, k, 2)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_3))
        SetItemData(Auswahl_Erzeuger_Typ, k, 3)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_4))
        SetItemData(Auswahl_Erzeuger_Typ, k, 4)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_5))
        SetItemData(Auswahl_Erzeuger_Typ, k, 5)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_6))
        SetItemData(Auswahl_Erzeuger_Typ, k, 6)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_7))
        SetItemData(Auswahl_Erzeuger_Typ, k, 7)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_8))
        SetItemData(Auswahl_Erzeuger_Typ, k, 8)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_9))
        SetItemData(Auswahl_Erzeuger_Typ, k, 9)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_10))
        SetItemData(Auswahl_Erzeuger_Typ, k, 10)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_11))
        SetItemData(Auswahl_Erzeuger_Typ, k, 11)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_12))
        SetItemData(Auswahl_Erzeuger_Typ, k, 12)
        k = k + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_30))
        SetItemData(Auswahl_Erzeuger_Typ, k, 30)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_31))
        SetItemData(Auswahl_Erzeuger_Typ, k, 31)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_32))
        SetItemData(Auswahl_Erzeuger_Typ, k, 32)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_33))
        SetItemData(Auswahl_Erzeuger_Typ, k, 33)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_34))
        SetItemData(Auswahl_Erzeuger_Typ, k, 34)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_35))
        SetItemData(Auswahl_Erzeuger_Typ, k, 35)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_36))
        SetItemData(Auswahl_Erzeuger_Typ, k, 36)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_37))
        SetItemData(Auswahl_Erzeuger_Typ, k, 37)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_38))
        SetItemData(Auswahl_Erzeuger_Typ, k, 38)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_39))
        SetItemData(Auswahl_Erzeuger_Typ, k, 39)
        k = k + 1

        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_20))
        SetItemData(Auswahl_Erzeuger_Typ, k, 20)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_23))
        SetItemData(Auswahl_Erzeuger_Typ, k, 23)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_60))
        SetItemData(Auswahl_Erzeuger_Typ, k, 60)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_61))
        SetItemData(Auswahl_Erzeuger_Typ, k, 61)
        k = k + 1
        Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_100))
        SetItemData(Auswahl_Erzeuger_Typ, k, 100)
        k = k + 1

        Select Case EnEV
            Case 5, 6, 8, 10, 12
                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_125))
                SetItemData(Auswahl_Erzeuger_Typ, k, 125)
                k = k + 1
                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_126))
                SetItemData(Auswahl_Erzeuger_Typ, k, 126)
                k = k + 1
                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_127))
                SetItemData(Auswahl_Erzeuger_Typ, k, 127)
                k = k + 1
                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_128))
                SetItemData(Auswahl_Erzeuger_Typ, k, 128)
            Case 14
                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_125))
                SetItemData(Auswahl_Erzeuger_Typ, k, 125)
                k = k + 1
                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_126))
                SetItemData(Auswahl_Erzeuger_Typ, k, 126)
                k = k + 1
                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_127))
                SetItemData(Auswahl_Erzeuger_Typ, k, 127)
                k = k + 1
                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_133))
                SetItemData(Auswahl_Erzeuger_Typ, k, 133)
                k = k + 1
                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_128))
                SetItemData(Auswahl_Erzeuger_Typ, k, 128)
                k = k + 1
                Auswahl_Erzeuger_Typ.Items.Add(MySprache(My.Settings.Beschriftung_Erzeugertyp_134))
                SetItemData(Auswahl_Erzeuger_Typ, k, 134)
        End Select

        j = 0
        For i = 0 To VB_Anzahl_Primaerenergiefaktoren
            If VB_Konstante.Primaerenergiefaktor(CInt(i)).Anzeigen Then
                Auswahl_Erzeuger_Brennstoff.Items.Add(VB_Konstante.Primaerenergiefaktor(CInt(i)).Name)
                SetItemData(Auswahl_Erzeuger_Brennstoff, CInt(j), CInt(i))
                j = j + 1
            End If
        Next

        j = 0
        Auswahl_Erzeuger_Zone.Items.Add(MySprache(My.Settings.Beschriftung_ausserhalb_thermische_Huelle))
        SetItemData(Auswahl_Erzeuger_Zone, CInt(j), 0)
        j = j + 1
        For i = 1 To VB_Anzahl_Zonen
            If VB_Zonen(CInt(i)).Aktiv Then
                Auswahl_Erzeuger_Zone.Items.Add(MySprache(My.Settings.Beschriftung_Zone) & " " & CStr(i) & " (" & VB_Zonen(CInt(i)).Bezeichnung & ")")
                SetItemData(Auswahl_Erzeuger_Zone, CInt(j), CInt(i))
                j = j + 1
            End If
        Next

        Auswahl_Gleicher_Erzeuger_Heizung.Items.Add(MySprache(My.Settings.Beschriftung_Gleicher_Erzeuger_1))
        SetItemData(Auswahl_Gleicher_Erzeuger_Heizung, 0, 0)
        Auswahl_Gleicher_Erzeuger_Heizung.Items.Add(MySprache(My.Settings.Beschriftung_Gleicher_Erzeuger_2))
        SetItemData(Auswahl_Gleicher_Erzeuger_Heizung, 1, 1)
        Auswahl_Gleicher_Erzeuger_Heizung.Items.Add(MySprache(My.Settings.Beschriftung_Gleicher_Erzeuger_3))
        SetItemData(Auswahl_Gleicher_Erzeuger_Heizung, 2, 2)

        ' WP Betriebsmodus
        Auswahl_Erzeuger_WP_Betriebsmodus.Items.Add(MySprache(My.Settings.Beschriftung_Erzeuger_WP_Betriebsmodus_1))
        SetItemData(Auswahl_Erzeuger_WP_Betriebsmodus, 0, 0)
        Auswahl_Erzeuger_WP_Betriebsmodus.Items.Add(MySprache(My.Settings.Beschriftung_Erzeuger_WP_Betriebsmodus_2))
        SetItemData(Auswahl_Erzeuger_WP_Betriebsmodus, 1, 1)

        ' WP Baujahr ab 2024
        Select Case EnEV
            Case 5, 6, 8, 10, 12
                Auswahl_WP_Baujahr.Items.Add(MySprache(My.Settings.Beschriftung_Erzeuger_WP_Baujahr_1))
                SetItemData(Auswahl_WP_Baujahr, 0, 0)
                Auswahl_WP_Baujahr.Items.Add(MySprache(My.Settings.Beschriftung_Erzeuger_WP_Baujahr_2))
                SetItemData(Auswahl_WP_Baujahr, 1, 1)
                Auswahl_WP_Baujahr.Items.Add(MySprache(My.Settings.Beschriftung_Erzeuger_WP_Baujahr_3))
                SetItemData(Auswahl_WP_Baujahr, 2, 2)
                Auswahl_WP_Baujahr.Items.Add(MySprache(My.Settings.Beschriftung_Erzeuger_WP_Baujahr_4))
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

                Label_WP_Heizleistung.Visible = False
                Einheit_WP_Heizleistung.Visible = False
                Text_WP_Heizleistung.Visible = False
                Check_WP_Heizleistung.Visible = False
        End Select

        ' Fernwaerme
        ' Hausstation Baujahr
        Auswahl_Fernwaerme_Hausstation.Items.Add(MySprache(My.Settings.Beschriftung_Fernwaerme_Hausstation_1))
        SetItemData(Auswahl_Fernwaerme_Hausstation, 0, 0)
        Auswahl_Fernwaerme_Hausstation.Items.Add(MySprache(My.Settings.Beschriftung_Fernwaerme_Hausstation_2))
        SetItemData(Auswahl_Fernwaerme_Hausstation, 1, 1)
        Auswahl_Fernwaerme_Hausstation.Items.Add(MySprache(My.Settings.Beschriftung_Fernwaerme_Hausstation_3))
        SetItemData(Auswahl_Fernwaerme_Hausstation, 2, 2)
        Auswahl_Fernwaerme_Hausstation.Items.Add(MySprache(My.Settings.Beschriftung_Fernwaerme_Hausstation_4))
        SetItemData(Auswahl_Fernwaerme_Hausstation, 3, 3)
        ' Fernwaerme Daemmklasse
        Auswahl_Fernwaerme_Daemmklasse.Items.Add(MySprache(My.Settings.Beschriftung_Fernwaerme_Daemmklasse_1))
        SetItemData(Auswahl_Fernwaerme_Daemmklasse, 0, 0)
        Auswahl_Fernwaerme_Daemmklasse.Items.Add(MySprache(My.Settings.Beschriftung_Fernwaerme_Daemmklasse_2))
        SetItemData(Auswahl_Fernwaerme_Daemmklasse, 1, 1)
        Auswahl_Fernwaerme_Daemmklasse.Items.Add(MySprache(My.Settings.Beschriftung_Fernwaerme_Daemmklasse_3))
        SetItemData(Auswahl_Fernwaerme_Daemmklasse, 2, 2)
        Auswahl_Fernwaerme_Daemmklasse.Items.Add(MySprache(My.Settings.Beschriftung_Fernwaerme_Daemmklasse_4))
        SetItemData(Auswahl_Fernwaerme_Daemmklasse, 3, 3)

        ' Erzeuger Fernwärme
        Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung.Items.Add(MySprache(My.Settings.Beschriftung_innerhalb_thermische_Huelle))
        SetItemData(Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung, 0, 0)
        Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung.Items.Add(MySprache(My.Settings.Beschriftung_ausserhalb_thermische_Huelle))
        SetItemData(Auswahl_Erzeuger_Fernwaerme_Hausstation_Aufstellung, 1, 1)
        Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.Items.Add(MySprache(My.Settings.Beschriftung_innerhalb_Hauszentrale))
        SetItemData(Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung, 0, 0)
        Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung.Items.Add(MySprache(My.Settings.Beschriftung_ausserhalb_Hauszentrale))
        SetItemData(Auswahl_Erzeuger_Fernwaerme_Vorlauftemperaturregelung, 1, 1)

        ' Solaranlage
        Auswahl_Solar_Anlagentyp.Items.Add(MySprache(My.Settings.Beschriftung_Solar_Anlagentyp_1))
        SetItemData(Auswahl_Solar_Anlagentyp, 0, 0)
        Auswahl_Solar_Kollektortyp.Items.Add(MySprache(My.Settings.Beschriftung_Solar_Kollektortyp_1))
        SetItemData(Auswahl_Solar_Kollektortyp, 0, 0)
        Auswahl_Solar_Kollektortyp.Items.Add(MySprache(My.Settings.Beschriftung_Solar_Kollektortyp_2))
        SetItemData(Auswahl_Solar_Kollektortyp, 1, 1)
        Auswahl_Solar_Anlagenart.Items.Add(MySprache(My.Settings.Beschriftung_Solar_Anlagenart_1))
        SetItemData(Auswahl_Solar_Anlagenart, 0, 0)
        Auswahl_Solar_Anlagenart.Items.Add(MySprache(My.Settings.Beschriftung_Solar_Anlagenart_2))
        SetItemData(Auswahl_Solar_Anlagenart, 1, 1)
        Auswahl_Solar_Baujahr.Items.Add("vor 1990")
        SetItemData(Auswahl_Solar_Baujahr, 0, 0)
        Auswahl_Solar_Baujahr.Items.Add("1990-1998")
        SetItemData(Auswahl_Solar_Baujahr, 1, 1)
        Auswahl_Solar_Baujahr.Items.Add("nach 1998")
        SetItemData(Auswahl_Solar_Baujahr, 2, 2)

        ' Solar Neigung
        Select Case EnEV
            Case 5, 6
                Auswahl_Solar_Neigung.Items.Add("0°")
                SetItemData(Auswahl_Solar_Neigung, 0, 0)
                Auswahl_Solar_Neigung.Items.Add("15°")
                SetItemData(Auswahl_Solar_Neigung, 1, 15)
                Auswahl_Solar_Neigung.Items.Add("25°")
                SetItemData(Auswahl_Solar_Neigung, 2, 25)
                Auswahl_Solar_Neigung.Items.Add("30°")
                SetItemData(Auswahl_Solar_Neigung, 3, 30)
                Auswahl_Solar_Neigung.Items.Add("40°")
                SetItemData(Auswahl_Solar_Neigung, 4, 40)
                Auswahl_Solar_Neigung.Items.Add("45°")
                SetItemData(Auswahl_Solar_Neigung, 5, 45)
                Auswahl_Solar_Neigung.Items.Add("50°")
                SetItemData(Auswahl_Solar_Neigung, 6, 50)
                Auswahl_Solar_Neigung.Items.Add("60°")
                SetItemData(Auswahl_Solar_Neigung, 7, 60)
                Auswahl_Solar_Neigung.Items.Add("75°")
                SetItemData(Auswahl_Solar_Neigung, 8, 75)
                Auswahl_Solar_Neigung.Items.Add("90°")
                SetItemData(Auswahl_Solar_Neigung, 9, 90)
                Auswahl_Solar_Neigung.SelectedIndex = 5

            Case 8, 10, 12, 14
                Auswahl_Solar_Neigung.Items.Add("0°")
                SetItemData(Auswahl_Solar_Neigung, 0, 0)
                Auswahl_Solar_Neigung.Items.Add("15°")
                SetItemData(Auswahl_Solar_Neigung, 1, 15)
                Auswahl_Solar_Neigung.Items.Add("25°")
                SetItemData(Auswahl_Solar_Neigung, 2, 25)
                Auswahl_Solar_Neigung.Items.Add("30°")
                SetItemData(Auswahl_Solar_Neigung, 3, 30)
                Auswahl_Solar_Neigung.Items.Add("35°")
                SetItemData(Auswahl_Solar_Neigung, 4, 35)
                Auswahl_Solar_Neigung.Items.Add("40°")
                SetItemData(Auswahl_Solar_Neigung, 5, 40)
                Auswahl_Solar_Neigung.Items.Add("45°")
                SetItemData(Auswahl_Solar_Neigung, 6, 45)
                Auswahl_Solar_Neigung.Items.Add("50°")
                SetItemData(Auswahl_Solar_Neigung, 7, 50)
                Auswahl_Solar_Neigung.Items.Add("60°")
                SetItemData(Auswahl_Solar_Neigung, 8, 60)
                Auswahl_Solar_Neigung.Items.Add("75°")
                SetItemData(Auswahl_Solar_Neigung, 9, 75)
                Auswahl_Solar_Neigung.Items.Add("90°")
                SetItemData(Auswahl_Solar_Neigung, 10, 90)
                Auswahl_Solar_Neigung.SelectedIndex = 6
        End Select

        ' Solar Richtung
        Select Case EnEV
            Case 5, 6
                Auswahl_Solar_Ausrichtung.Items.Add("-90° (Ost)")
                SetItemData(Auswahl_Solar_Ausrichtung, 0, -90)
                Auswahl_Solar_Ausrichtung.Items.Add("-60°")
                SetItemData(Auswahl_Solar_Ausrichtung, 1, -60)
                Auswahl_Solar_Ausrichtung.Items.Add("-40°")
                SetItemData(Auswahl_Solar_Ausrichtung, 2, -40)
                Auswahl_Solar_Ausrichtung.Items.Add("-20°")
                SetItemData(Auswahl_Solar_Ausrichtung, 3, -20)
                Auswahl_Solar_Ausrichtung.Items.Add("0° (Süd)")
                SetItemData(Auswahl_Solar_Ausrichtung, 4, 0)
                Auswahl_Solar_Ausrichtung.Items.Add("20°")
                SetItemData(Auswahl_Solar_Ausrichtung, 5, 20)
                Auswahl_Solar_Ausrichtung.Items.Add("40°")
                SetItemData(Auswahl_Solar_Ausrichtung, 6, 40)
                Auswahl_Solar_Ausrichtung.Items.Add("60°")
                SetItemData(Auswahl_Solar_Ausrichtung, 7, 60)
                Auswahl_Solar_Ausrichtung.Items.Add("90° (West)")
                SetItemData(Auswahl_Solar_Ausrichtung, 8, 90)
                Auswahl_Solar_Ausrichtung.SelectedIndex = 4

            Case 8, 10, 12
                Auswahl_Solar_Ausrichtung.Items.Add("-135° (Nord/Ost)")
                SetItemData(Auswahl_Solar_Ausrichtung, 0, -135)
                Auswahl_Solar_Ausrichtung.Items.Add("-90° (Ost)")
                SetItemData(Auswahl_Solar_Ausrichtung, 1, -90)
                Auswahl_Solar_Ausrichtung.Items.Add("-60°")
                SetItemData(Auswahl_Solar_Ausrichtung, 2, -60)
                Auswahl_Solar_Ausrichtung.Items.Add("-45° (Süd/Ost)")
                SetItemData(Auswahl_Solar_Ausrichtung, 3, -45)
                Auswahl_Solar_Ausrichtung.Items.Add("-40°")
                SetItemData(Auswahl_Solar_Ausrichtung, 4, -40)
                Auswahl_Solar_Ausrichtung.Items.Add("-20°")
                SetItemData(Auswahl_Solar_Ausrichtung, 5, -20)
                Auswahl_Solar_Ausrichtung.Items.Add("0° (Süd)")
                SetItemData(Auswahl_Solar_Ausrichtung, 6, 0)
                Auswahl_Solar_Ausrichtung.Items.Add("20°")
                SetItemData(Auswahl_Solar_Ausrichtung, 7, 20)
                Auswahl_Solar_Ausrichtung.Items.Add("40°")
                SetItemData(Auswahl_Solar_Ausrichtung, 8, 40)
                Auswahl_Solar_Ausrichtung.Items.Add("45° (Süd/West)")
                SetItemData(Auswahl_Solar_Ausrichtung, 9, 45)
                Auswahl_Solar_Ausrichtung.Items.Add("60°")
                SetItemData(Auswahl_Solar_Ausrichtung, 10, 60)
                Auswahl_Solar_Ausrichtung.Items.Add("90° (West)")
                SetItemData(Auswahl_Solar_Ausrichtung, 11, 90)
                Auswahl_Solar_Ausrichtung.Items.Add("135° (Nord/West)")
                SetItemData(Auswahl_Solar_Ausrichtung, 12, 135)
                Auswahl_Solar_Ausrichtung.SelectedIndex = 6

            Case 14
                Auswahl_Solar_Ausrichtung.Items.Add("-135° (Nord/Ost)")
                SetItemData(Auswahl_Solar_Ausrichtung, 0, -135)
                Auswahl_Solar_Ausrichtung.Items.Add("-90° (Ost)")
                SetItemData(Auswahl_Solar_Ausrichtung, 1, -90)
                Auswahl_Solar_Ausrichtung.Items.Add("-60°")
                SetItemData(Auswahl_Solar_Ausrichtung, 2, -60)
                Auswahl_Solar_Ausrichtung.Items.Add("-45° (Süd/Ost)")
                SetItemData(Auswahl_Solar_Ausrichtung, 3, -45)
                Auswahl_Solar_Ausrichtung.Items.Add("-40°")
                SetItemData(Auswahl_Solar_Ausrichtung, 4, -40)
                Auswahl_Solar_Ausrichtung.Items.Add("-20°")
                SetItemData(Auswahl_Solar_Ausrichtung, 5, -20)
                Auswahl_Solar_Ausrichtung.Items.Add("0° (Süd)")
                SetItemData(Auswahl_Solar_Ausrichtung, 6, 0)
                Auswahl_Solar_Ausrichtung.Items.Add("20°")
                SetItemData(Auswahl_Solar_Ausrichtung, 7, 20)
                Auswahl_Solar_Ausrichtung.Items.Add("40°")
                SetItemData(Auswahl_Solar_Ausrichtung, 8, 40)
                Auswahl_Solar_Ausrichtung.Items.Add("45° (Süd/West)")
                SetItemData(Auswahl_Solar_Ausrichtung, 9, 45)
                Auswahl_Solar_Ausrichtung.Items.Add("60°")
                SetItemData(Auswahl_Solar_Ausrichtung, 10, 60)
                Auswahl_Solar_Ausrichtung.Items.Add("90° (West)")
                SetItemData(Auswahl_Solar_Ausrichtung, 11, 90)
                Auswahl_Solar_Ausrichtung.Items.Add("135° (Nord/West)")
                SetItemData(Auswahl_Solar_Ausrichtung, 12, 135)
                Auswahl_Solar_Ausrichtung.Items.Add("Horizontal")
                SetItemData(Auswahl_Solar_Ausrichtung, 13, 1000)
                Auswahl_Solar_Ausrichtung.SelectedIndex = 6
        End Select

        ' Erneuerbare Energien Erzeuger-Auswahl ab 2024
        Auswahl_Erzeuger_EE2024_fuellen(Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_1, True)
        Auswahl_Energietraeger_EE2024_fuellen(Auswahl_Erneuerbare_Energie_Energietraeger_1, True)
        Auswahl_Zuordnung_EE2024_fuellen(Auswahl_Erneuerbare_Energie_Zuordnung_1, True)

        Auswahl_Erzeuger_EE2024_fuellen(Auswahl_Erneuerbare_Energie_Heizwaermeerzeuger_2, False)
        Auswahl_Energietraeger_EE2024_fuellen(Auswahl_Erneuerbare_Energie_Energietraeger_2, False)
        Auswahl_Zuordnung_EE2024_fuellen(Auswahl_Erneuerbare_Energie_Zuordnung_2, False)

        ' Auswahl Referenzanlage
        Auswahl_Referenzanlage.Items.Add(MySprache(My.Settings.Beschriftung_Referenzanlage) & " Nr. 1")
        SetItemData(Auswahl_Referenzanlage, 0, 1)
        Auswahl_Referenzanlage.Items.Add(MySprache(My.Settings.Beschriftung_Referenzanlage) & " Nr. 2")
        SetItemData(Auswahl_Referenzanlage, 1, 2)

        ' Beschriftungen einstellen
        Label_Bezeichnung.Text = MySprache(My.Settings.Beschriftung_Bezeichnung)
        CheckAktiv.Text = MySprache(My.Settings.Beschriftung_Aktiv)
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        UltraTabControl.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Uebergabe)
        UltraTabControl.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Verteilung)
        UltraTabControl.Tabs(3).Text = MySprache(My.Settings.Beschriftung_Speicherung)
        UltraTabControl.Tabs(4).Text = MySprache(My.Settings.Beschriftung_Erzeuger)
        UltraTabControl.Tabs(5).Text = MySprache(My.Settings.Beschriftung_Solaranlage)
        UltraTabControl.Tabs("EE2024").Text = MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)
        UltraTabControl.Tabs("Referenzanlage").Text = MySprache(My.Settings.Beschriftung_Referenzanlage)

        Frame_Allgemeines.Text = MySprache(My.Settings.Beschriftung_Allgemeines)
        Frame_Uebergabe.Text = MySprache(My.Settings.Beschriftung_Uebergabe)
        Frame_Verteilung.Text = MySprache(My.Settings.Beschriftung_Verteilung)
        Frame_Speicherung.Text = MySprache(My.Settings.Beschriftung_Speicherung)
        Frame_Erzeuger.Text = MySprache(My.Settings.Beschriftung_Erzeuger)
        Frame_Solaranlage_0.Text = MySprache(My.Settings.Beschriftung_Solaranlage)
        Frame_Solaranlage_1.Text = MySprache(My.Settings.Beschriftung_Solar_Anlagentyp_1)
        Frame_EE2024.Text = MySprache(My.Settings.Beschriftung_Erneuerbare_Energien)
        Frame_Referenzanlage.Text = MySprache(My.Settings.Beschriftung_Referenzanlage)

        Label_Speicher_vorhanden.Text = MySprache(My.Settings.Beschriftung_Speicher_vorhanden)
        Label_Solaranlage_vorhanden.Text = MySprache(My.Settings.Beschriftung_Solaranlage_vorhanden)
        Label_Korrektur_Waermebedarf.Text = MySprache(My.Settings.Beschriftung_Korrektur_Waermebedarf)
        Label_Art_Verteilung.Text = MySprache(My.Settings.Beschriftung_Art_Verteilung)
        Label_Gruppe_Verteilung.Text = MySprache(My.Settings.Beschriftung_Gruppe)
        Label_Gruppe_Dezentral_Typ.Text = MySprache(My.Settings.Beschriftung_Dezentral_Typ)
        Check_Dezentral_Regelung.Text = MySprache(My.Settings.Beschriftung_Dezentral_Regelung)
        Label_Zirkulation.Text = MySprache(My.Settings.Beschriftung_Zirkulation)
        Label_Zirkulationspumpe.Text = MySprache(My.Settings.Beschriftung_Zirkulationspumpe)
        Label_Verteilleitungen.Text = MySprache(My.Settings.Beschriftung_Verteilleitungen)
        Label_Strangleitungen.Text = MySprache(My.Settings.Beschriftung_Strangleitungen)
        Label_Stichleitungen.Text = MySprache(My.Settings.Beschriftung_Stichleitungen)
        Label_Leitungsverlegung.Text = MySprache(My.Settings.Beschriftung_Leitungsverlegung)
        Label_Speicher_Typ.Text = MySprache(My.Settings.Beschriftung_Speicher_Typ)
        Label_Speicher_Zone.Text = MySprache(My.Settings.Beschriftung_Speicher_Zone)
        Label_Speicher_Baujahr.Text = MySprache(My.Settings.Beschriftung_Baujahr)
        Label_Speicher_Aufstellung.Text = MySprache(My.Settings.Beschriftung_Aufstellung)
        Label_Speicher_Elektrospeichertyp.Text = MySprache(My.Settings.Beschriftung_Elektrospeichertyp)
        Label_Speicher_selber_Raum.Text = MySprache(My.Settings.Beschriftung_Speicher_selber_Raum)
        Label_Erzeuger_Typ.Text = MySprache(My.Settings.Beschriftung_Erzeugertyp)
        Label_Erzeuger_Brennstoff.Text = MySprache(My.Settings.Beschriftung_Brennstoff)
        Label_Erzeuger_Zone.Text = MySprache(My.Settings.Beschriftung_Speicher_Zone)
        Label_Fernwaerme_Hausstation.Text = MySprache(My.Settings.Beschriftung_Fernwaerme_Hausstation)
        Label_Fernwaerme_Daemmklasse.Text = MySprache(My.Settings.Beschriftung_Fernwaerme_Daemmklasse)

        Label_Solar_Anlagentyp.Text = MySprache(My.Settings.Beschriftung_Solar_Anlagentyp)
        Label_Solar_Kollektortyp.Text = MySprache(My.Settings.Beschriftung_Solar_Kollektortyp)
        Label_Solar_Baujahr.Text = MySprache(My.Settings.Beschriftung_Baujahr)
        Label_Solar_Neigung.Text = MySprache(My.Settings.Beschriftung_Neigung)
        Label_Solar_Ausrichtung.Text = MySprache(My.Settings.Beschriftung_Solar_Ausrichtung)
        Label_Solar_Manuell_Kollektorflaeche.Text = MySprache(My.Settings.Beschriftung_Kollektorflaeche)
        Label_Solar_Manuell_Speichervolumen_Bereitschaftsteil.Text = MySprache(My.Settings.Beschriftung_Speichervolumen_Bereitschaftsteil)
        Label_Solar_Manuell_Speichervolumen_Solarteil.Text = MySprache(My.Settings.Beschriftung_Speichervolumen_Solarteil)
        Frame_Referenzanlage.Text = MySprache(My.Settings.Beschriftung_Referenzanlage)
        Label_Referenzanlage.Text = MySprache(My.Settings.Beschriftung_Referenzanlage)
        Label_Referenzanlage_Beschreibung.Text = MySprache(My.Settings.Beschriftung_Anlagenbeschreibung)

        Label_Erneuerbare_Energie_Aktiv_1.Text = MySprache(My.Settings.Beschriftung_Solaranlage_beruecksichtigen)
        Label_Erneuerbare_Energie_Heizwaermeerzeuger_1.Text = MySprache(My.Settings.Beschriftung_Solaranlage)
        Label_Erneuerbare_Energie_Energietraeger_1.Text = MySprache(My.Settings.Beschriftung_Energietraeger)
        Label_Erneuerbare_Energie_Aktiv_2.Text = MySprache(My.Settings.Beschriftung_Waermeerzeuger_beruecksichtigen)
        Label_Erneuerbare_Energie_Heizwaermeerzeuger_2.Text = MySprache(My.Settings.Beschriftung_Waermeerzeuger)
        Label_Erneuerbare_Energie_Energietraeger_2.Text = MySprache(My.Settings.Beschriftung_Energietraeger)
        Label_Erneuerbare_Energie_Energietraeger_Anteil_2.Text = MySprache(My.Settings.Beschriftung_EE_Anteil)
        Label_Flaeche.Text = MySprache(My.Settings.Beschriftung_Flaeche)
        Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
        Button_OK.Text = MySprache(My.Settings.Beschriftung_Speichern)

        If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then
            Label_Flaeche.Visible = False
            Text_Flaeche.Visible = False
            Einheit_Flaeche.Visible = False
        End If

        ' Nicht relevante Eingabepunkte/Tasks deaktivieren
        Select Case VB_Version.Typ
            Case 7
                Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                    Case 4, 5, 8, 10, 12, 14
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
