Imports System.Reflection
Imports System.Windows.Forms
Imports Start
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' The results of the program as its screens compute them: zones entered in the zone form of the
''' non-residential multi-zone model, the building and the reference building, the requirement
''' check, the summer heat protection check and the results windows that show them.
''' </summary>
<Collection("Formulare")>
Public Class Test_Ergebnisse

    Private Meldungen As New List(Of String)

    Public Sub New()
        Modul_Version.Version_Setzen()
        ' The non-residential edition: its reference systems are read by Variablen_Alle_Neu.
        VB_Version.Typ = 6
        Variablen_Alle_Neu()
        VB_Version.Onlineberechnung = True
        VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung = 14
        VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0
    End Sub

    ''' <summary>Closes each message box the form shows and keeps its text.</summary>
    Private Function Meldungen_schliessen() As Timer
        Dim Uhr As New Timer With {.Interval = 100}
        AddHandler Uhr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If f.Modal OrElse f.GetType().Name = "MessageBoxForm" Then
                                         Dim t = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                         Meldungen.Add(If(t Is Nothing, f.Text, CStr(t.GetValue(f))))
                                         f.Close()
                                     End If
                                 Next
                             End Sub
        Uhr.Start()
        Return Uhr
    End Function

    Private Shared Sub Wert(Feld As NumericUpDown, Zahl As Decimal)
        If Zahl > Feld.Maximum Then Feld.Maximum = Zahl
        Feld.Value = Zahl
        Feld.Text = Zahl.ToString()
    End Sub

    ''' <summary>Enters a heated zone in the zone form as a user does and closes it with OK.</summary>
    Private Sub Zone_eingeben(Nr As Integer, Name As String, Profil As Integer, Netto As Decimal, Volumen As Decimal)
        Dim f As New Form_Projekt_18599_NWB_MZM_Zone_Detail(Nr)
        f.Show()
        f.Text_Bezeichnung.Text = Name
        f.CheckAktiv.Checked = True
        f.Auswahl_Nutzungsprofil_Normal.SelectedIndex = Profil
        f.Auswahl_Konditonierung.SelectedIndex = 1
        Wert(f.Text_Bruttoflaeche, Netto * 1.1D)
        Wert(f.Text_Nettoflaeche, Netto)
        Wert(f.Text_Nutzflaeche, Netto * 0.8D)
        Wert(f.Text_Bruttovolumen, Volumen * 1.3D)
        Wert(f.Text_Lueftungsvolumen, Volumen)
        f.Auswahl_Heizung_1.SelectedIndex = 1
        Wert(f.Text_Anteil_Heizung_1, 100)
        f.Auswahl_Beleuchtung_1.SelectedIndex = 1
        Wert(f.Text_Anteil_Beleuchtung_1, 100)
        Wert(f.Text_Laenge, 20)
        Wert(f.Text_Breite, Netto / 20)
        Wert(f.Text_Hoehe, 3)
        f.Button_OK.PerformClick()
    End Sub

    ''' <summary>Shows a results window, activates it as the window manager does and returns the rows of its list.</summary>
    Private Shared Function Zeilen(Fenster As Form, Liste As ListView) As List(Of String)
        Fenster.Show()
        ' The window fills its lists on the first timer tick after it is activated.
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Fenster, {EventArgs.Empty})
        Dim Ende = DateTime.Now.AddSeconds(10)
        While Liste.Items.Count = 0 And DateTime.Now < Ende
            Application.DoEvents()
        End While
        Dim Ergebnis = Liste.Items.Cast(Of ListViewItem).Select(Function(z) String.Join("|", z.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(t) t.Text))).ToList()
        Fenster.Close()
        Return Ergebnis
    End Function

    Private Shared Sub Wand(Nr As Integer, Zone As Integer, Flaeche As Single, Aufbau As Integer)
        With VB_BT_Wand(Nr)
            .Bezeichnung = "Außenwand " & Nr
            .Aktiv = True
            .Zone1 = Zone
            .Flaeche = Flaeche
            .Bauteilaufbauten = Aufbau
        End With
    End Sub

    Private Shared Sub Aufbau(Nr As Integer, U As Single)
        With VB_Bauteilaufbauten(Nr)
            .Bezeichnung = "Aufbau " & Nr
            .UWert = U
            .RSIWert = 0.13
            .RSEWert = 0.04
        End With
    End Sub

    ''' <summary>A residential building of 600 m³ with two outside walls, after the given law.</summary>
    Private Shared Sub Wohnbau(Gesetz As Integer)
        VB_Version.Typ = 7
        VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = Gesetz
        With VB_Allgemein.Wohnbau
            .Bruttovolumen = 600 : .Nettovolumen = 456 : .ANutz = 192 : .Wohnflaeche = 150 : .Geschosshoehe = 2.75F
        End With
        Aufbau(1, 0.24F)
        Wand(1, 0, 80, 1)
        Wand(2, 0, 80, 1)
    End Sub

    ''' <summary>Two office zones with three outside walls, as the zone form stores them.</summary>
    Private Sub Projekt_zwei_Zonen()
        Zone_eingeben(1, "Büro", 1, 480, 1440)
        Zone_eingeben(2, "Besprechung", 2, 200, 600)
        Aufbau(1, 0.24F)
        Aufbau(2, 0.24F)
        Wand(1, 1, 120, 1)
        Wand(2, 1, 120, 1)
        Wand(3, 2, 60, 2)
    End Sub

    <Fact>
    Public Sub MZM_Zonen_eingeben_und_Ergebnisse_anzeigen()
        Dim Uhr = Meldungen_schliessen()
        Try
            ' A zone without a name is refused with a message and nothing is stored.
            Dim Leer As New Form_Projekt_18599_NWB_MZM_Zone_Detail(1)
            Leer.Show()
            Leer.Text_Bezeichnung.Text = ""
            Leer.Button_OK.PerformClick()
            Assert.Contains(Meldungen, Function(m) m.Contains("Bezeichnung fehlt"))
            Assert.Equal("", VB_Zonen(1).Bezeichnung)
            Leer.Close()

            Projekt_zwei_Zonen()
            Assert.Equal("Büro", VB_Zonen(1).Bezeichnung)
            Assert.Equal(480.0F, VB_Zonen(1).Nettoflaeche)
            Assert.Equal(600.0F, VB_Zonen(2).Lueftungsvolumen)

            Alles_Berechnen()
            Assert.True(VB_Zonen(1).Q_h_b.Jahr > 0)
            Assert.True(VB_Zonen(2).Q_h_b.Jahr > 0)
            ' The building's heating demand is the sum of its zones'.
            Assert.Equal(VB_Zonen(1).Q_h_b.Jahr + VB_Zonen(2).Q_h_b.Jahr, VB_Allgemein.Nichtwohnbau.Q_h_b.Jahr, 0)
            With VB_Allgemein.Bewertung
                Assert.True(.Q_p_vorh_Jahr > 0)
                Assert.True(.Q_p_zul_Jahr > 0)
            End With

            ' The results window lists what the calculation stored.
            Dim Fenster As New Form_Projekt_18599_NWB_MZM_Ergebnisse()
            Dim Liste = Zeilen(Fenster, Fenster.ListView_Ergebnisse)
            Assert.Contains(Liste, Function(z) z.Contains(FormatNumber(VB_Allgemein.Bewertung.Q_p_vorh_Jahr, 2)))
            Assert.Contains(Liste, Function(z) z.Contains(FormatNumber(VB_Allgemein.Bewertung.Q_p_zul_Jahr, 2)))
            ' The per-m² rows divide by the net floor area, as the rating does, not by the useful area.
            With VB_Allgemein.Nichtwohnbau
                Assert.Equal(.Q_p.Jahr / .Gesamtnettoflaeche, VB_Allgemein.Bewertung.Q_p_vorh_Jahr, 2)
                Assert.Contains(MySprache(Global.Start.My.MySettingsProperty.Settings.Beschriftung_Primaerenergie) & "||" & FormatNumber(VB_Allgemein.Bewertung.Q_p_vorh_Jahr, 2) & "|kWh/m²a", Liste)
                Assert.Contains(MySprache(Global.Start.My.MySettingsProperty.Settings.Beschriftung_CO2) & "||" & FormatNumber(VB_Allgemein.Bewertung.CO2_vorh_Jahr, 2) & "|kg/(m²a)", Liste)
            End With
        Finally
            Uhr.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Each zone's heat balance takes only its own components: a worse wall of zone 2 raises zone
    ''' 2's heating demand and leaves zone 1's as it was.
    ''' </summary>
    <Fact>
    Public Sub Zonenbilanz_nimmt_nur_die_eigenen_Bauteile()
        Projekt_zwei_Zonen()
        Alles_Berechnen()
        Dim Zone1 = VB_Zonen(1).Q_h_b.Jahr
        Dim Zone2 = VB_Zonen(2).Q_h_b.Jahr

        Aufbau(2, 1.2F)
        Alles_Berechnen()

        Assert.Equal(Zone1, VB_Zonen(1).Q_h_b.Jahr, 1)
        Assert.True(VB_Zonen(2).Q_h_b.Jahr > Zone2)
    End Sub

    ''' <summary>
    ''' The reference building takes the reference U-values, not the project's: a worse wall raises
    ''' the building's primary energy and leaves the allowed value as it was.
    ''' </summary>
    <Fact>
    Public Sub Referenzgebaeude_haengt_nicht_an_den_eigenen_U_Werten()
        Projekt_zwei_Zonen()
        Alles_Berechnen()
        Dim Vorhanden = VB_Allgemein.Bewertung.Q_p_vorh_Jahr
        Dim Zulaessig = VB_Allgemein.Bewertung.Q_p_zul_Jahr

        Aufbau(1, 1.2F)
        Alles_Berechnen()

        Assert.True(VB_Allgemein.Bewertung.Q_p_vorh_Jahr > Vorhanden)
        Assert.Equal(Zulaessig, VB_Allgemein.Bewertung.Q_p_zul_Jahr, 2)
    End Sub

    ''' <summary>
    ''' The mean U-value of the opaque components is weighted by area and checked against its
    ''' limit: within it the requirement is met, above it it is not.
    ''' </summary>
    <Fact>
    Public Sub Anforderung_mittlerer_U_Wert_opak()
        Projekt_zwei_Zonen()
        Aufbau(2, 0.15F)
        Alles_Berechnen()
        With VB_Allgemein.Bewertung
            ' (240 m² · 0.24 + 60 m² · 0.15) / 300 m²
            Assert.Equal(0.222F, .U_Durchschnitt_Solltemp_1_Opak_vorh, 3)
            Assert.True(.U_Durchschnitt_Solltemp_1_Opak_vorh <= .U_Durchschnitt_Solltemp_1_Opak_zul)
            Assert.Equal(MySprache(Global.Start.My.MySettingsProperty.Settings.Beschriftung_Bewertung_Anforderung_erfuellt), .U_Durchschnitt_Solltemp_1_Opak_Bewertung_Text)
        End With

        Aufbau(1, 0.6F)
        Alles_Berechnen()
        With VB_Allgemein.Bewertung
            Assert.True(.U_Durchschnitt_Solltemp_1_Opak_vorh > .U_Durchschnitt_Solltemp_1_Opak_zul)
            Assert.Equal(MySprache(Global.Start.My.MySettingsProperty.Settings.Beschriftung_Bewertung_Anforderung_nicht_erfuellt), .U_Durchschnitt_Solltemp_1_Opak_Bewertung_Text)
        End With
    End Sub

    <Fact>
    Public Sub EZM_Zone_eingeben_und_Ergebnisse_anzeigen()
        VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1
        Dim f As New Form_Projekt_18599_NWB_EZM_Zone()
        f.Show()
        f.Text_Bezeichnung.Text = "Bürogebäude"
        f.CheckAktiv.Checked = True
        f.Auswahl_Nutzungsprofil_Normal.SelectedIndex = 0
        f.Auswahl_Konditonierung.SelectedIndex = 1
        Wert(f.Text_Bruttoflaeche, 750)
        Wert(f.Text_Nettoflaeche, 680)
        Wert(f.Text_Nutzflaeche, 0)
        Wert(f.Text_Bruttovolumen, 2700)
        Wert(f.Text_Lueftungsvolumen, 2040)
        f.Button_OK.PerformClick()
        Assert.Equal("Bürogebäude", VB_Einzonengebaeude.Bezeichnung)
        Assert.Equal(2040.0F, VB_Einzonengebaeude.Lueftungsvolumen)

        Aufbau(1, 0.24F)
        Wand(1, 1, 300, 1)
        Alles_Berechnen()
        Assert.True(VB_Einzonengebaeude.Q_h_b.Jahr > 0)

        Dim Fenster As New Form_Projekt_18599_NWB_EZM_Ergebnisse()
        Dim Liste = Zeilen(Fenster, Fenster.ListView_Ergebnisse)
        Assert.Contains(Liste, Function(z) z.Contains(FormatNumber(VB_Allgemein.Bewertung.Q_p_vorh_Jahr, 2)))
        ' With the useful area left 0 the per-m² row still divides by the net floor area.
        Assert.Contains(MySprache(Global.Start.My.MySettingsProperty.Settings.Beschriftung_Primaerenergie) & "||" & FormatNumber(VB_Allgemein.Bewertung.Q_p_vorh_Jahr, 2) & "|kWh/m²a", Liste)

        ' A value that does not convert keeps the zone screen open for correcting.
        Dim Uhr = Meldungen_schliessen()
        Dim Erneut As New Form_Projekt_18599_NWB_EZM_Zone()
        Erneut.Show()
        Erneut.Text_Bauart_Wert.Text = ""
        Erneut.Button_OK.PerformClick()
        Uhr.Stop()
        Assert.Single(Meldungen)
        Assert.True(Erneut.Visible)
        Erneut.Close()
    End Sub

    ''' <summary>
    ''' Residential building after DIN 4108-6 / 4701-10: the requirement check compares H'T with
    ''' the allowed value, and a better wall lowers H'T.
    ''' </summary>
    <Fact>
    Public Sub WB_4108_Ergebnisse_und_HT_Anforderung()
        Wohnbau(13)
        Alles_Berechnen()
        With VB_Allgemein.Bewertung
            Assert.True(.HT_vorh > 0)
            Assert.True(.HT_zul > 0)
            Assert.True(.Q_p_vorh_Jahr > 0)
            Assert.True(.Q_p_zul_Jahr > 0)
            Assert.Equal(.HT_vorh <= .HT_zul, .HT_Bewertung_Text = MySprache(Global.Start.My.MySettingsProperty.Settings.Beschriftung_Bewertung_Anforderung_erfuellt))
        End With
        Dim HT = VB_Allgemein.Bewertung.HT_vorh

        Aufbau(1, 0.12F)
        Alles_Berechnen()
        Assert.True(VB_Allgemein.Bewertung.HT_vorh < HT)

        Dim Fenster As New Form_Projekt_4108_WB_Ergebnisse()
        Dim Liste = Zeilen(Fenster, Fenster.ListView_Ergebnisse)
        Assert.Contains(Liste, Function(z) z.Contains(FormatNumber(VB_Allgemein.Bewertung.Q_p_vorh_Jahr, 2)))

        ' With opaque gains the reference walls count theirs with the reference U-value, so a
        ' worse wall leaves the allowed value as it was.
        VB_BT_Wand(1).Opak = 1 : VB_BT_Wand(2).Opak = 1
        Alles_Berechnen()
        Dim Zulaessig = VB_Allgemein.Bewertung.Q_p_zul_Jahr
        Aufbau(1, 0.6F)
        Alles_Berechnen()
        Assert.Equal(Zulaessig, VB_Allgemein.Bewertung.Q_p_zul_Jahr, 2)

        ' The 2016 certificate file names 140 % of the new-building limit as the existing one.
        VB_Allgemein.Wohnbau.Anlass_der_Berechnung = 1
        Alles_Berechnen()
        Dim Datei = IO.Path.GetTempFileName()
        Daten_EnEV_WB_4108_XML_2016_speichern(Datei)
        Dim Bestand = Val(Text.RegularExpressions.Regex.Match(IO.File.ReadAllText(Datei), "Hoechstwert-Bestand>([\d.]+)<").Groups(1).Value)
        IO.File.Delete(Datei)
        Assert.InRange(Bestand, VB_Allgemein.Bewertung.Q_p_Neubau_Jahr * 1.4 - 0.06, VB_Allgemein.Bewertung.Q_p_Neubau_Jahr * 1.4 + 0.06)
    End Sub

    <Fact>
    Public Sub WB_18599_Ergebnisse_und_Energieklassenskala()
        Wohnbau(14)
        With VB_Wohnbau_18599
            .Bezeichnung = "EFH" : .Aktiv = True
            .Bruttoflaeche = 192 : .Nettoflaeche = 150 : .Nutzflaeche = 192 : .Bruttovolumen = 600 : .Lueftungsvolumen = 456
            .Heizung_Nr(0) = 1 : .Heizung_Anteil(0) = 100 : .Warmwasser_Nr(0) = 1 : .Warmwasser_Anteil(0) = 100
        End With
        Alles_Berechnen()
        Assert.True(VB_Wohnbau_18599.Q_h_b.Jahr > 0)
        Assert.True(VB_Allgemein.Bewertung.Q_p_vorh_Jahr > 0)
        Assert.True(VB_Allgemein.Bewertung.Q_p_zul_Jahr > 0)
        ' A recalculation replaces the building's demand totals of the first run.
        Dim Warmwasser = VB_Allgemein.Wohnbau_18599.Q_w_b.Januar, Heizung = VB_Allgemein.Wohnbau_18599.Q_h_b.Januar
        Alles_Berechnen()
        Assert.Equal(Warmwasser, VB_Allgemein.Wohnbau_18599.Q_w_b.Januar)
        Assert.Equal(Heizung, VB_Allgemein.Wohnbau_18599.Q_h_b.Januar)

        Dim Fenster As New Form_Projekt_18599_WB_Ergebnisse()
        Dim Liste = Zeilen(Fenster, Fenster.ListView_Ergebnisse)
        Assert.Contains(Liste, Function(z) z.Contains(FormatNumber(VB_Allgemein.Bewertung.Q_p_vorh_Jahr, 2)))

        ' The energy class scale of the main window shows the computed primary and final energy.
        VB_Version.DatenPfadTemp = IO.Path.GetTempPath()
        Dim Zentrale As New Form_Zentrale_2()
        Zentrale.Aktion_Skala_Energie_WB()
        Assert.Equal(VB_Allgemein.Bewertung.Q_p_vorh_Jahr, Zentrale.Steuerelement_WB_Label.Wert_vorh)
        Assert.Equal(VB_Allgemein.Bewertung.Q_f_vorh_Jahr, Zentrale.Steuerelement_WB_Label.Wert_EE)
        Zentrale.Dispose()
    End Sub

    ''' <summary>
    ''' The 2014 reference building iterates until its own totals settle: its third pass still moves
    ''' them by several percent, so with the usual pass limit it ends elsewhere than after three.
    ''' </summary>
    <Fact>
    Public Sub WB_18599_2014_Referenzgebaeude_iteriert_bis_zur_eigenen_Konvergenz()
        Wohnbau(5)
        With VB_Wohnbau_18599
            .Bezeichnung = "EFH" : .Aktiv = True
            .Bruttoflaeche = 192 : .Nettoflaeche = 150 : .Nutzflaeche = 192 : .Bruttovolumen = 600 : .Lueftungsvolumen = 456
            .Heizung_Nr(0) = 1 : .Heizung_Anteil(0) = 100 : .Warmwasser_Nr(0) = 1 : .Warmwasser_Anteil(0) = 100
        End With
        Try
            VB_Anzahl_Iteration = 2
            Alles_Berechnen()
            Dim Drei_Durchlaeufe = VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p.Jahr
            VB_Anzahl_Iteration = 10
            Alles_Berechnen()
            Assert.True(Math.Abs(VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_p.Jahr / Drei_Durchlaeufe - 1) > 0.01)
        Finally
            VB_Anzahl_Iteration = 10
        End Try
    End Sub

    ''' <summary>
    ''' The summer heat protection screens: the conditions switch the check on, and a room with a
    ''' south window entered in the room form gets its solar input value and verdict.
    ''' </summary>
    <Fact>
    Public Sub Sommerlicher_Waermeschutz_Randbedingungen_und_Raum()
        Dim Uhr = Meldungen_schliessen()
        Try
            Dim Rb As New Form_Zusatzmodul_Sommerlicher_Waermeschutz_Randbedingungen()
            Rb.Show()
            Rb.Check_Berechnung_durchfuehren.Checked = True
            Rb.Auswahl_Region.SelectedIndex = 1
            Rb.Button_OK.PerformClick()
            Assert.True(VB_Sommerlicher_Waermeschutz.Aktiv)
            Assert.Equal(CSng(VB6.GetItemData(Rb.Auswahl_Region, 1)), VB_Sommerlicher_Waermeschutz.Klimaregion)

            ' A room without a name is refused.
            Dim Leer As New Form_Zusatzmodul_Sommerlicher_Waermeschutz_Detail_2014(1)
            Leer.Show()
            Leer.Text_Bezeichnung.Text = ""
            Leer.Button_OK.PerformClick()
            Assert.Contains(Meldungen, Function(m) m.Contains("Bezeichnung fehlt"))
            Assert.Equal("", VB_Sommerlicher_Waermeschutz.Raum(1).Bezeichnung)
            Leer.Close()

            Dim Raum As New Form_Zusatzmodul_Sommerlicher_Waermeschutz_Detail_2014(1)
            Raum.Show()
            Raum.Text_Bezeichnung.Text = "Büro Süd"
            Raum.FormelControl_Grundflaeche.Wert = 20
            Raum.Check_Fenster_0_Aktiv.Checked = True
            Raum.FormelControl_Flaeche_0.Wert = 3
            Raum.Text_Fenster_0_g_Wert.Text = "0,6"
            Raum.Text_Fenster_0_Neigung.Text = "90"
            Raum.Button_OK.PerformClick()
            Assert.Equal("Büro Süd", VB_Sommerlicher_Waermeschutz.Raum(1).Bezeichnung)

            Sommerliche_Waermeschutz_Berechnen(2020)
            With VB_Sommerlicher_Waermeschutz.Raum(1)
                Assert.True(.S_vorh > 0)
                Assert.True(.S_zul > 0)
                Assert.NotEqual("", .S_Erfuellt)
            End With
        Finally
            Uhr.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Investitionskosten_eingeben_und_summieren()
        Dim f As New Form_Energieberatung_Investitionskosten_Einfach()
        f.Show()
        f.Text_Bauteil_Wand.Text = "12000"
        f.Text_Bauteil_Fenster.Text = "8000"
        f.Text_Anlage_Heizung.Text = "15000"
        f.Button_OK.PerformClick()
        Wohnbau(13)
        Alles_Berechnen()
        Assert.Equal(35000.0F, VB_Allgemein.Investitionskosten.Gesamtkosten)
    End Sub

    <Fact>
    Public Sub Investitionskosten_Position_eingeben_und_auflisten()
        Dim Uhr = Meldungen_schliessen()
        Try
            Dim f As New Form_Energieberatung_Investitionskosten_Detail(1)
            f.Show()
            f.Text_Bezeichnung.Text = "Dämmung Außenwand"
            f.CheckAktiv.Checked = True
            f.FormelControl_Menge.Wert = 240
            f.Button_OK.PerformClick()
            Assert.Equal("Dämmung Außenwand", VB_EB_Investitionskosten(1).Bezeichnung)
            Assert.Equal(240.0F, VB_EB_Investitionskosten(1).Menge_Zusatz)

            Dim Liste As New Form_Energieberatung_Investitionskosten_Uebersicht()
            Liste.Show()
            GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Liste, {EventArgs.Empty})
            Dim Ende = DateTime.Now.AddSeconds(10)
            While Liste.FlexGrid.TextMatrix(2, 2) = "" And DateTime.Now < Ende
                Application.DoEvents()
            End While
            Assert.Equal("Dämmung Außenwand", Liste.FlexGrid.TextMatrix(2, 2))
            Liste.Close()
        Finally
            Uhr.Stop()
        End Try
    End Sub

    ''' <summary>The category tree of the cost positions lists the first category of the file too.</summary>
    <Fact>
    Public Sub Investitionskosten_Bereiche_zeigen_auch_den_ersten()
        Dim Datei = IO.Path.Combine(VB_Version.DatenPfadVorlagen, "Daten", "LB.xml")
        Dim Vorher = IO.File.ReadAllBytes(Datei)
        Dim Uhr = Meldungen_schliessen()
        Try
            IO.File.WriteAllText(Datei, "<LB><LBTyp><Bezeichnung>Gerüst</Bezeichnung><Aktiv>1</Aktiv></LBTyp>" &
                                 "<LBTyp><Bezeichnung>Wärmedämmung</Bezeichnung><Aktiv>1</Aktiv></LBTyp></LB>")
            Dim f As New Form_Energieberatung_Investitionskosten_Detail(1)
            f.Show()
            Assert.Equal({"Gerüst", "Wärmedämmung"}, f.TreeView_Datenbank_Bereich.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            f.Button_Abbrechen.PerformClick()
        Finally
            Uhr.Stop()
            IO.File.WriteAllBytes(Datei, Vorher)
        End Try
    End Sub

    ''' <summary>A manual indoor temperature replaces the standard one in the residential calculation.</summary>
    <Fact>
    Public Sub Manuelle_Werte_Innentemperatur()
        Wohnbau(13)
        Alles_Berechnen()
        Dim Primaerenergie = VB_Allgemein.Bewertung.Q_p_vorh_Jahr

        Dim f As New Form_Manuelle_Werte()
        f.Show()
        f.Check_Innentemperatur.Checked = True
        f.Text_Innentemperatur.Text = "22"
        f.Button_OK.PerformClick()
        Alles_Berechnen()

        Assert.Equal(22.0F, VB_Konstante.Klimazone.Innentemperatur.Januar)
        Assert.True(VB_Allgemein.Bewertung.Q_p_vorh_Jahr > Primaerenergie)
    End Sub

    <Fact>
    Public Sub Anbau_Daten_eingeben_und_Ergebnisse_anzeigen()
        Dim Uhr = Meldungen_schliessen()
        Try
            VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 3
            Aufbau(1, 0.24F)
            Wand(1, 1, 150, 1)
            Dim f As New Form_Projekt_18599_NWB_Anbau_Daten()
            f.Show()
            f.Text_Bezeichnung.Text = "Anbau Ost"
            f.CheckAktiv.Checked = True
            f.Check_Flaeche_Volumen.Checked = False
            Wert(f.Text_Bruttoflaeche, 220)
            Wert(f.Text_Nettoflaeche, 200)
            Wert(f.Text_Nutzflaeche, 200)
            Wert(f.Text_Bruttovolumen, 0)
            Wert(f.Text_Lueftungsvolumen, 600)
            ' A gross volume of 0 is refused with a message and nothing is stored.
            f.Button_OK.PerformClick()
            Assert.Contains(Meldungen, Function(m) m <> "")
            Assert.NotEqual("Anbau Ost", VB_Anbau.Bezeichnung)

            Wert(f.Text_Bruttovolumen, 800)
            f.Button_OK.PerformClick()
            Assert.Equal("Anbau Ost", VB_Anbau.Bezeichnung)
            Assert.Equal(800.0F, VB_Anbau.Bruttovolumen)
            ' OK recalculates: the wall's U-value is the mean U-value of the extension.
            Assert.Equal(0.24F, VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_vorh, 3)

            Dim Fenster As New Form_Projekt_18599_NWB_Anbau_Ergebnisse()
            Dim Liste = Zeilen(Fenster, Fenster.ListView_Ergebnisse)
            Assert.Contains(Liste, Function(z) z.Contains(FormatNumber(0.24, 2)))
        Finally
            Uhr.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' The funding-bank export of a new residential 18599 building: the savings follow that
    ''' model's calculation reason, and "Effizienzhaus 40 mit NH-Klasse" is saved as the NH level.
    ''' </summary>
    <Fact>
    Public Sub KfW_Export_uebernimmt_die_Einsparungen_und_speichert_das_NH_Niveau()
        Dim Uhr = Meldungen_schliessen()
        Try
            VB_Allgemein.Wohnbau_18599.Foerderbedingungen = 8
            VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung = 0
            VB_Allgemein.Wohnbau.Anlass_der_Berechnung = 1
            VB_Allgemein.Bewertung.KfW.Q_f_zul = 100
            VB_Allgemein.Bewertung.KfW.Q_f_vorh = 60
            VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr = 50
            Dim f As New Form_Export_KfW(2)
            f.Show()
            GetType(Form_Export_KfW).GetMethod("Daten_einlesen", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
            f.Button_OK.PerformClick()
            ' A second after opening, the dialog checks whether the results changed; they did not,
            ' so it asks nothing.
            Dim Ende = DateTime.Now.AddSeconds(3)
            While f.Timer1.Enabled And DateTime.Now < Ende
                Application.DoEvents()
            End While
            Assert.Empty(Meldungen)
            Assert.Equal(40.0F, VB_Allgemein.KfW.Einsparungen_Endenergie)
            Dim Export As New IO.StringWriter()
            Using Xw = Xml.XmlWriter.Create(Export, New Xml.XmlWriterSettings With {.ConformanceLevel = Xml.ConformanceLevel.Fragment})
                XML_KfW_2020_effizienzhausniveau_Schreiben(Xw, 2)
            End Using
            Assert.Contains(">EH_40_NH<", Export.ToString())
        Finally
            Uhr.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Erneuerbare_Energien_2024_eingeben_und_wieder_anzeigen()
        Dim f As New Form_EE2024()
        f.Show()
        f.Auswahl_Art_der_Erfuellung.SelectedIndex = 1
        f.Check_EE_ab_2024_fuer_Heizung.Checked = True
        f.Check_EE_ab_2024_Waermepumpe.Checked = True
        f.Button_OK.PerformClick()
        With VB_Allgemein.ErneuerbareEnergien_ab_2024
            Assert.Equal(CInt(VB6.GetItemData(f.Auswahl_Art_der_Erfuellung, 1)), .Art_der_Erfuellung)
            Assert.True(.fuer_Heizung)
            Assert.True(.Waermepumpe)
            Assert.False(.Solarthermische_Anlage)
        End With

        Dim Wieder As New Form_EE2024()
        Wieder.Show()
        Assert.True(Wieder.Check_EE_ab_2024_Waermepumpe.Checked)
        Wieder.Close()
    End Sub

    ''' <summary>The gauge of the main window marks the primary energy red above the allowed value and green within it.</summary>
    <Fact>
    Public Sub Gauge_Primaerenergie_nach_Anforderung()
        Projekt_zwei_Zonen()
        Alles_Berechnen()
        Dim Zentrale As New Form_Zentrale_2()
        Dim Rot = Drawing.Color.FromArgb(255, 99, 49)
        Dim Gruen = Drawing.Color.FromArgb(49, 255, 49)
        Dim Zeiger = Zentrale.getGaugeData18599()(0).Elements(0)
        Assert.Equal(CDbl(VB_Allgemein.Bewertung.Q_p_vorh_Jahr), Zeiger.YValue, 3)
        Assert.Equal(If(VB_Allgemein.Bewertung.Q_p_vorh_Jahr > VB_Allgemein.Bewertung.Q_p_zul_Jahr, Rot, Gruen), Zeiger.Color)
        Assert.Equal(CDbl(VB_Allgemein.Bewertung.Q_p_zul_Jahr), Zentrale.getGaugeData18599()(0).Elements(1).YValue, 3)
        Zentrale.Dispose()
    End Sub

    ''' <summary>
    ''' The online-calculation switch: while it is off a change leaves the results as they were,
    ''' switching it on recalculates. The display switch picks final or primary energy.
    ''' </summary>
    <Fact>
    Public Sub Schalter_Onlineberechnung_und_Anzeige()
        Projekt_zwei_Zonen()
        Alles_Berechnen()
        Dim Vorher = VB_Allgemein.Bewertung.Q_p_vorh_Jahr
        Dim Zentrale As New Form_Zentrale_2()
        ' The main window marks itself loaded at the end of its start sequence.
        GetType(Form_Zentrale_2).GetField("Laden_Fertig", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Zentrale, True)
        Dim Online As Object = GetType(Form_Zentrale_2).GetProperty("SwitchButton_Onlineberechnung", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Zentrale)
        Dim Anzeige As Object = GetType(Form_Zentrale_2).GetProperty("SwitchButton_EnEV_KfW", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Zentrale)

        Online.Value = False
        Assert.False(VB_Version.Onlineberechnung)
        Aufbau(1, 1.2F)
        Alles_Berechnen()
        Assert.Equal(Vorher, VB_Allgemein.Bewertung.Q_p_vorh_Jahr)

        Online.Value = True
        Assert.True(VB_Allgemein.Bewertung.Q_p_vorh_Jahr > Vorher)

        Anzeige.Value = False
        Assert.Equal(1.0F, VB_Version.Charttyp)
        Anzeige.Value = True
        Assert.Equal(0.0F, VB_Version.Charttyp)
        Zentrale.Dispose()
    End Sub

    ''' <summary>
    ''' Summer heat protection: the solar input of a room is the sum of g_total · A_w / A_G of its
    ''' windows; more window area turns a room that meets the limit into one that does not.
    ''' </summary>
    <Fact>
    Public Sub Sommerlicher_Waermeschutz_Sonneneintragskennwert()
        VB_Sommerlicher_Waermeschutz.Aktiv = True
        VB_Sommerlicher_Waermeschutz.Klimaregion = 1
        With VB_Sommerlicher_Waermeschutz.Raum(1)
            .Bezeichnung = "Büro Süd"
            .Grundflaeche = 20
            .Bauart_Typ_Auswahl = 1
            .Fenster(0).Aktiv = True
            .Fenster(0).Flaeche = 3
            .Fenster(0).g_Wert = 0.6
            .Fenster(0).Neigung = 90
            .Fenster(0).Himmelsrichtung = 4
        End With
        Sommerliche_Waermeschutz_Berechnen(2020)
        With VB_Sommerlicher_Waermeschutz.Raum(1)
            Assert.Equal(.Fenster(0).Fenster_Fc * 0.6F * 3 / 20, .S_vorh, 4)
            Assert.True(.S_vorh <= .S_zul)
            Assert.Equal(MySprache(Global.Start.My.MySettingsProperty.Settings.Beschriftung_Anforderung_Erfuellt), .S_Erfuellt)
        End With

        VB_Sommerlicher_Waermeschutz.Raum(1).Fenster(0).Flaeche = 12
        Sommerliche_Waermeschutz_Berechnen(2020)
        With VB_Sommerlicher_Waermeschutz.Raum(1)
            Assert.True(.S_vorh > .S_zul)
            Assert.Equal(MySprache(Global.Start.My.MySettingsProperty.Settings.Beschriftung_Anforderung_Nicht_Erfuellt), .S_Erfuellt)
        End With
    End Sub

    ''' <summary>
    ''' A room whose only window is ticked, with outside shading, but has no area yet: in every
    ''' edition its limit stays a number and the room meets it.
    ''' </summary>
    <Fact>
    Public Sub Sommerlicher_Waermeschutz_Fenster_ohne_Flaeche()
        VB_Sommerlicher_Waermeschutz.Aktiv = True
        VB_Sommerlicher_Waermeschutz.Klimaregion = 1
        With VB_Sommerlicher_Waermeschutz.Raum(1)
            .Bezeichnung = "Büro Nord"
            .Grundflaeche = 20
            .Aussenwandflaeche = 15
            .Fenster(0).Aktiv = True
            .Fenster(0).g_Wert = 0.3
            .Fenster(0).Neigung = 90
            .Fenster(0).Sonnenschutz = 1
            .Fenster(0).Nutzerunabhaengig = True
        End With
        For Each Ausgabe In {2009, 2014, 2020}
            Sommerliche_Waermeschutz_Berechnen(Ausgabe)
            With VB_Sommerlicher_Waermeschutz.Raum(1)
                Assert.False(Single.IsNaN(.S_zul))
                Assert.Equal(MySprache(Global.Start.My.MySettingsProperty.Settings.Beschriftung_Anforderung_Erfuellt), .S_Erfuellt)
            End With
        Next
    End Sub

    ''' <summary>
    ''' PV credit of a residential building after DIN 4108-6: a storage of 1 kWh per kWp, the
    ''' least the rule asks for, earns the same credit as a larger one.
    ''' </summary>
    <Fact>
    Public Sub PV_Speicher_von_1_kWh_je_kWp_wird_angerechnet()
        Wohnbau(11)
        With VB_Allgemein.Photovoltaikanlage
            .Aktiv = True
            .Flaeche_Modul = 1.7
            .Peakleistung_Modul = 300
            .Anzahl_Module_1 = 20
            .Speicher_vorhanden = True
            .Speicherleistung = 100
        End With
        Alles_Berechnen()
        Dim Mit_Speicher = VB_Allgemein.Photovoltaikanlage.delta_Q_P
        Assert.True(Mit_Speicher > 0)

        VB_Allgemein.Photovoltaikanlage.Speicherleistung = VB_Allgemein.Photovoltaikanlage.P_peak
        Alles_Berechnen()
        Assert.Equal(Mit_Speicher, VB_Allgemein.Photovoltaikanlage.delta_Q_P)
    End Sub

End Class
