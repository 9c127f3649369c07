Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports DLL_Structure.Class_Structure
Imports Start

''' <summary>
''' Components as the program edits them: a wall entered in its detail screen (area typed as a
''' formula), copied and deleted; a construction built from the material database with an air
''' layer; a CAD file imported into components; the building turned and mirrored. Beside them the
''' rules these jobs rest on: the U-value of a layer stack, the heat loss of a component and the
''' orientation after turning.
''' </summary>
<Collection("Formulare")>
Public Class Test_Bauteile

    Private Meldungen As New List(Of String)

    Public Sub New()
        Modul_Version.Version_Setzen()
        Variablen_Alle_Neu()
        VB_Version.Typ = 7
    End Sub

    ''' <summary>Answers each message box with Yes and keeps its text.</summary>
    Private Function Meldungen_beantworten() As Timer
        Dim Uhr As New Timer With {.Interval = 100}
        AddHandler Uhr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If f.Modal Then
                                         Dim t = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                         Meldungen.Add(If(t Is Nothing, f.Text, CStr(t.GetValue(f))))
                                         f.DialogResult = DialogResult.Yes
                                         f.Close()
                                     End If
                                 Next
                             End Sub
        Uhr.Start()
        Return Uhr
    End Function

    Private Shared Sub Warten()
        For i = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub

    Private Shared Function Feld(Of T)(o As Object, Name As String) As T
        Return CType(o.GetType().GetProperty(Name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(o), T)
    End Function

    Private Shared Sub Rufe(o As Object, Name As String, ParamArray Argumente() As Object)
        o.GetType().GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(o, Argumente)
        Warten()
    End Sub

    ''' <summary>Types a formula into the formula field and leaves it, as the user does.</summary>
    Private Shared Sub Formel_eingeben(Feld As Object, Formel As String)
        Feld.Formel = Formel
        Feld.GetType().GetMethod("Text_Formel_LostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Feld, {Nothing, EventArgs.Empty})
    End Sub

    Private Shared Sub Eintrag_waehlen(Liste As ComboBox, Text As String)
        Liste.SelectedIndex = Liste.FindStringExact(Text)
    End Sub

    Private Shared Function Ordner(Teil As String) As String
        Dim d As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While Not Directory.Exists(Path.Combine(d.FullName, Teil))
            d = d.Parent
        End While
        Return Path.Combine(d.FullName, Teil)
    End Function

    <Fact>
    Public Sub Wand_anlegen_kopieren_loeschen()
        Dim Uhr = Meldungen_beantworten()
        Try
            Dim f As New Form_Bauteil_Wand_Detail_WB_4108_18599(1)
            f.Show()
            Warten()
            ' A formula dividing by zero gives the program's message and 0, whatever the dividend's sign.
            For Each Formel In {"-1/0", "0/0"}
                Formel_eingeben(f.FormelControl_Flaeche, Formel)
                Assert.Contains("Ihre Formel enthält eine 'Division durch Null'! [ " & Formel & " ]", Meldungen)
                Assert.Equal(0.0F, f.FormelControl_Flaeche.Wert)
            Next
            Formel_eingeben(f.FormelControl_Flaeche, "12,5*2,75-1,5")
            Eintrag_waehlen(f.Auswahl_Himmelsrichtung, "Sued")
            f.Text_UWert.Text = "0,28"
            f.Button_OK.PerformClick()
            Warten()
            ' Without a name the wall is not taken over and the screen stays open.
            Assert.Contains("Die Bezeichnung fehlt, bitte geben Sie eine Bezeichnung ein.", Meldungen)
            Assert.True(f.Visible)
            Assert.Equal("", VB_BT_Wand(1).Bezeichnung)

            f.Text_Bezeichnung.Text = "Außenwand Süd"
            f.Button_OK.PerformClick()
            Warten()
            With VB_BT_Wand(1)
                Assert.Equal("Außenwand Süd", .Bezeichnung)
                Assert.Equal(32.88F, .Flaeche)
                Assert.Equal("12,5*2,75-1,5", .Flaeche_Formel)
                Assert.Equal(-5.0F, .Himmelsrichtung)
                Assert.Equal(0.28F, .UWert)
            End With

            Kopieren_Wand(1)
            Einfuegen_Wand(3)
            Assert.Equal("Außenwand Süd", VB_BT_Wand(3).Bezeichnung)
            Assert.Equal(32.88F, VB_BT_Wand(3).Flaeche)
            Loeschen_Wand(1)
            Assert.Equal("", VB_BT_Wand(1).Bezeichnung)
            Assert.Equal(0.0F, VB_BT_Wand(1).Flaeche)
            Assert.Equal("Außenwand Süd", VB_BT_Wand(3).Bezeichnung)

            ' A basement element under a law without a usage list is saved in full and closes.
            VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 2
            Dim k As New Form_Bauteil_Keller_Detail_WB_4108_18599(1)
            k.Show()
            Warten()
            k.Text_Bezeichnung.Text = "Kellerdecke"
            Formel_eingeben(k.FormelControl_Flaeche_Bodenplattenmass, "12*10")
            Meldungen.Clear()
            k.Button_OK.PerformClick()
            Warten()
            Assert.Empty(Meldungen)
            Assert.False(k.Visible)
            Assert.Equal(120.0F, VB_BT_Keller(1).Bodenplattenmass_Flaeche)

            ' An inner ceiling whose stored zone is inactive is not saved half: the error is shown,
            ' the screen stays open, and once a zone is chosen both zones are stored.
            VB_Zonen(1).Aktiv = False
            Dim d As New Form_Bauteil_Decke_Detail_NWB_18599(1)
            d.Show()
            Warten()
            d.Text_Bezeichnung.Text = "Zwischendecke"
            d.Button_Zone_Bauteillage2.PerformClick()
            d.Button_OK.PerformClick()
            Warten()
            Assert.NotEmpty(Meldungen)
            Assert.True(d.Visible)
            Eintrag_waehlen(d.Auswahl_Zone1, d.Auswahl_Zone1.Items(1).ToString())
            d.Button_OK.PerformClick()
            Warten()
            Assert.False(d.Visible)
            Assert.Equal(3.0F, VB_BT_Decke(1).Zone1)
            Assert.Equal(2.0F, VB_BT_Decke(1).Zone2)
        Finally
            Uhr.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Dach_im_Nichtwohnbau_anlegen()
        VB_Version.Typ = 6
        Dim f As New Form_Bauteil_Dach_Detail_NWB_18599(2)
        f.Show()
        Warten()
        f.Text_Bezeichnung.Text = "Flachdach"
        Formel_eingeben(f.FormelControl_Flaeche, "10*8")
        Eintrag_waehlen(f.Auswahl_Himmelsrichtung, "West")
        f.Text_UWert.Text = "0,2"
        f.Button_OK.PerformClick()
        Warten()
        With VB_BT_Dach(2)
            Assert.Equal("Flachdach", .Bezeichnung)
            Assert.Equal(80.0F, .Flaeche)
            Assert.Equal(-6.0F, .Himmelsrichtung)
            Assert.Equal(0.2F, .UWert)
        End With

        ' The roof's construction has since become a wall type and is no longer listed: OK shows
        ' the error and keeps the screen open instead of closing with the roof half saved.
        VB_Bauteilaufbauten(1).Typ = 1
        VB_BT_Dach(2).Bauteilaufbauten = 1
        Dim Uhr = Meldungen_beantworten()
        Try
            Dim g As New Form_Bauteil_Dach_Detail_NWB_18599(2)
            g.Show()
            Warten()
            g.Button_OK.PerformClick()
            Warten()
            Assert.True(g.Visible)
            g.Button_Abbrechen.PerformClick()
        Finally
            Uhr.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Keller_im_Nichtwohnbau_mit_Referenzbauteil()
        VB_Version.Typ = 6
        VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung = 14
        VB_Bauteilaufbauten(1).Typ = 11
        VB_Bauteilaufbauten(1).UWert = 0.35F
        Dim Uhr = Meldungen_beantworten()
        Try
            Dim f As New Form_Bauteil_Keller_Detail_NWB_18599(1)
            f.Show()
            Warten()
            f.Text_Bezeichnung.Text = "Kellerwand"
            f.Text_UWert.Text = "1"
            f.Button_Zone_Bauteillage1.PerformClick()
            f.Auswahl_Zone1.SelectedIndex = 0
            ' Choosing a reference construction takes over its U-value and locks the field.
            f.Auswahl_Referenzbauteil.SelectedIndex = 1
            Assert.False(f.Text_UWert.Enabled)
            f.Button_OK.PerformClick()
            Warten()
            Assert.Empty(Meldungen)
            Assert.Equal(0.35F, VB_BT_Keller(1).UWert)
            Assert.Equal(1.0F, VB_BT_Keller(1).Bauteilaufbauten)

            ' Once the construction is no longer listed, OK shows the error and keeps the screen
            ' open instead of closing as if saved.
            VB_Bauteilaufbauten(1).Typ = 1
            Dim g As New Form_Bauteil_Keller_Detail_NWB_18599(1)
            g.Show()
            Warten()
            g.Button_OK.PerformClick()
            Warten()
            Assert.True(g.Visible)
            g.Button_Abbrechen.PerformClick()
        Finally
            Uhr.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Bauteilaufbau_aus_Materialdatenbank_mit_Luftschicht()
        Dim Uhr = Meldungen_beantworten()
        Try
            VB_Version.DatenPfadVorlagen = Path.GetDirectoryName(Ordner(Path.Combine("Start", "src", "Material")))
            VB_Bauteilaufbauten(1).Typ = 1
            VB_Bauteilaufbauten(1).RSIWert = 0.13
            VB_Bauteilaufbauten(1).RSEWert = 0.04
            Dim f As New Form_Bauteil_Bauteilaufbauten_Detail(1)
            f.Show()
            Warten()
            Dim Baum As TreeView = f.TreeView_DIN
            Dim Knoten = Function(Text As String) Baum.Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode).Concat({n})).First(Function(n) n.Text = Text)
            Dim Waehlen = Sub(Text As String) Rufe(f, "TreeView_DIN_Auswahl", Baum, New TreeNodeMouseClickEventArgs(Knoten(Text), MouseButtons.Left, 1, 0, 0))

            f.Text_Bezeichnung.Text = "Außenwand"
            f.Button_1_1.PerformClick()
            Waehlen("Kalksandstein 1800")
            ' A layer without a thickness is not inserted; the database stays open.
            f.TextBox_Schichtauswahl_Dicke.Text = ""
            f.Button_Schicht_einfuegen.PerformClick()
            Assert.True(f.Frame_Materialdatenbank.Visible)
            f.TextBox_Schichtauswahl_Dicke.Text = "0,175"
            f.Button_Schicht_einfuegen.PerformClick()
            f.Button_1_1.PerformClick()
            Waehlen("Mineralwolle WLG 035")
            f.TextBox_Schichtauswahl_Dicke.Text = "0,14"
            f.Button_Schicht_einfuegen.PerformClick()
            ' A 40 mm air layer with horizontal heat flow counts R = 0.18 (DIN EN ISO 6946).
            f.Button_1_1.PerformClick()
            Waehlen(Baum.Nodes(0).Text)
            Assert.True(f.Panel_Schichtauswahl_Luftschicht.Visible)
            f.TextBox_Luftschichtauswahl_Dicke.Text = "0,04"
            f.Auswahl_Luftschicht_Luftstrom.SelectedIndex = 1
            f.Button_Luftschicht_einfuegen.PerformClick()
            Warten()
            ' 1 / (0.13 + 0.04 + 0.175 / 0.99 + 0.14 / 0.035 + 0.18) = 0.221
            Assert.Equal("0,221", f.Text_UWert.Text)
            Assert.Equal("Kalksandstein 1800", f.Schichtentabelle_Schichtbereich_1.TextMatrix(0, 1))

            ' The air layer is edited into a render layer, then the insulation is deleted.
            f.Schichtentabelle_Schichtbereich_1.Row = 2
            f.Button_1_2.PerformClick()
            Assert.True(f.Box_Schicht_editieren.Visible)
            f.TextBox_Schicht_Bezeichnung.Text = "Putz"
            f.TextBox_Schicht_Lambda.Value = 0.7D
            f.TextBox_Schicht_Dicke.Value = 0.015D
            f.Button_Schicht_OK.PerformClick()
            Assert.Equal("0,229", f.Text_UWert.Text)
            f.Schichtentabelle_Schichtbereich_1.Row = 1
            f.Button_1_3.PerformClick()
            Warten()
            Assert.Equal("Putz", f.Schichtentabelle_Schichtbereich_1.TextMatrix(1, 1))
            Assert.Equal("2,716", f.Text_UWert.Text)

            ' Sections 2 and 4 become copies of section 1. Shares above 100 % in total block OK;
            ' the empty section 3 without a share does not, and equal sections keep the U-value.
            Dim Kopieren = Sub(Tab As Integer, Schalter As Button)
                               f.TabSchichtbereiche.Tabs(Tab).Selected = True
                               Schalter.PerformClick()
                               f.Kopie_Schicht_1.PerformClick()
                               f.ContextMenuStrip1.Close()
                           End Sub
            Kopieren(1, f.Button_Schichtbereich_2)
            f.TextBox_Prozent_2.Value = 60
            Assert.True(f.Button_OK.Enabled)
            f.TextBox_Prozent_3.Value = 50
            Assert.False(f.Button_OK.Enabled)
            f.TextBox_Prozent_3.Value = 0
            Kopieren(3, f.Button_Schichtbereich_4)
            f.TextBox_Prozent_4.Value = 20
            Assert.True(f.Button_OK.Enabled)
            Assert.Equal("2,716", f.Text_UWert.Text)

            f.Button_OK.PerformClick()
            Warten()
            Assert.Equal("Außenwand", VB_Bauteilaufbauten(1).Bezeichnung)
            Assert.Equal(2.716F, VB_Bauteilaufbauten(1).UWert, 3)
        Finally
            Uhr.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub CAD_Datei_in_Bauteile_importieren()
        Dim f As New Form_Arcon_XML_Import(Path.Combine(Ordner(Path.Combine("tests", "Daten")), "CAD_Import.e41"))
        f.Show()
        Warten()
        Assert.Equal(1, f.ListView_Bauteilaufbau.Items.Count)
        Assert.Equal("0,230", f.ListView_Bauteilaufbau.Items(0).SubItems(2).Text)
        Assert.Equal(2, f.ListView_Wand.Items.Count)
        f.ListView_Bauteilaufbau.Items(0).Selected = False
        f.ListView_Bauteilaufbau.Items(0).Selected = True
        Warten()
        f.Button_Import.PerformClick()
        Warten()
        With VB_BT_Wand(1)
            Assert.Equal("Außenwand Süd", .Bezeichnung)
            Assert.Equal(27.5F, .Flaeche)
            Assert.Equal(-5.0F, .Himmelsrichtung)
            Assert.Equal(1.0F, .Bauteilaufbauten)
            Assert.Equal(0.23F, .UWert, 3)
        End With
        Assert.Equal("Außenwand Ost", VB_BT_Wand(2).Bezeichnung)
        Assert.Equal("Fenster Süd", VB_BT_Fenster(1).Bezeichnung)
        Assert.Equal(1.1F, VB_BT_Fenster(1).Herstellerwerte_UWert)
        Assert.Equal(1.0F, VB_BT_Fenster(1).Himmelsrichtung)
        Assert.Equal("Kalksandstein", VB_Bauteilaufbauten(1).Schichtaufbau(1, 14).Material)
        Assert.Equal("Wohnzimmer", VB_BT_Raum(1).Bezeichnung)

        ' A construction without an id ahead of the walls' one is left out of the packed list, and
        ' the walls link to the position their construction got there.
        Dim Datei = Path.Combine(Path.GetTempPath(), "CAD_Import_ohne_ID.e41")
        File.WriteAllText(Datei, File.ReadAllText(Path.Combine(Ordner(Path.Combine("tests", "Daten")), "CAD_Import.e41")).Replace(
            "<buildSuperstructure id=""501"">", "<buildSuperstructure><name>Innenwand</name></buildSuperstructure><buildSuperstructure id=""501"">"))
        f = New Form_Arcon_XML_Import(Datei)
        f.Show()
        Warten()
        f.Button_Import.PerformClick()
        Warten()
        File.Delete(Datei)
        Assert.Equal("Außenwand KS 17,5 + WDVS", VB_Bauteilaufbauten(1).Bezeichnung)
        Assert.Equal(1.0F, VB_BT_Wand(1).Bauteilaufbauten)
    End Sub

    <Fact>
    Public Sub Gebaeude_drehen()
        VB_BT_Wand(1).Bezeichnung = "Süd" : VB_BT_Wand(1).Aktiv = True : VB_BT_Wand(1).Flaeche = 10 : VB_BT_Wand(1).Himmelsrichtung = -5
        VB_BT_Wand(2).Bezeichnung = "Nordost" : VB_BT_Wand(2).Aktiv = True : VB_BT_Wand(2).Flaeche = 5 : VB_BT_Wand(2).Himmelsrichtung = -1
        Dim f As New Form_Energieberatung_Optimieren_Drehen()
        f.Show()
        Warten()
        Assert.Equal(2, f.ListView_Bauteile.Items.Count)
        Eintrag_waehlen(f.Auswahl_Drehung, f.Auswahl_Drehung.Items(6).ToString())
        f.Button_drehen.PerformClick()
        ' Turned 90 degrees to the right: south becomes west, north-east becomes south-east.
        Assert.Equal(-6.0F, VB_BT_Wand(1).Himmelsrichtung)
        Assert.Equal(0.0F, VB_BT_Wand(2).Himmelsrichtung)
        Assert.Equal(2, f.ListView_Bauteile.Items.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub Gebaeude_spiegeln()
        VB_BT_Wand(1).Bezeichnung = "Ost" : VB_BT_Wand(1).Aktiv = True : VB_BT_Wand(1).Flaeche = 10 : VB_BT_Wand(1).Himmelsrichtung = -4
        Dim f As New Form_Energieberatung_Optimieren_Spiegeln()
        f.Show()
        Warten()
        f.Auswahl_Spiegelachse.SelectedIndex = 0
        f.Button_spiegeln.PerformClick()
        ' Mirrored on the north-south axis, east becomes west.
        Assert.Equal(-6.0F, VB_BT_Wand(1).Himmelsrichtung)
        Assert.Equal(1, f.ListView_Bauteile.Items.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub Waermeverlust_einer_Wand_mit_Bauteilaufbau_und_Abminderung()
        VB_Bauteilaufbauten(2).UWert = 0.25
        VB_Allgemein.Wohnbau_18599.Waermebrueckenfaktor_Wert = 0.05
        With VB_BT_Wand(1)
            .Bezeichnung = "Wand zum Spitzboden"
            .Aktiv = True
            .Flaeche = 20
            .Abzugsflaeche = 4
            .UWert = 1.0
            .Bauteilaufbauten = 2
            .Nutzungsart = 1
        End With
        Bauteil_Wand_WB_18599_Berechnen()
        With VB_BT_Wand(1)
            ' The construction's U-value replaces the typed one; the net area is 16 m².
            Assert.Equal(0.25F, .UWert)
            Assert.Equal(4.0F, .UA, 4)
            Assert.Equal(4.8F, .UA_UWB, 4)
            Assert.Equal(0.5F, .FX)
            Assert.Equal(2.0F, .FXUA, 4)
        End With

        ' DIN 4108-6: a wall to a stairwell counts 0.35, and the thermal bridge share is added in
        ' full: 4.0 * 0.35 + 16 * 0.05 = 2.2.
        VB_Allgemein.Wohnbau.Waermebrueckenfaktor_Wert = 0.05
        VB_BT_Wand(1).Nutzungsart = 2
        Bauteil_Wand_WB_4108_Berechnen()
        With VB_BT_Wand(1)
            Assert.Equal(4.0F, .UA, 4)
            Assert.Equal(0.35F, .FX)
            Assert.Equal(2.2F, .FXUA_UWB, 4)
        End With
    End Sub

    <Fact>
    Public Sub Drehen_und_Spiegeln_der_Himmelsrichtungen()
        Dim d As New Form_Energieberatung_Optimieren_Drehen()
        Dim s As New Form_Energieberatung_Optimieren_Spiegeln()
        For Richtung As Single = -7 To 0
            ' Eight turns by 45 degrees, or one to the left and one to the right, lead back.
            Dim r As Single = Richtung
            For i = 1 To 8
                r = d.Function_Bauteil_drehen(r, 1)
            Next
            Assert.Equal(Richtung, r)
            Assert.Equal(Richtung, d.Function_Bauteil_drehen(d.Function_Bauteil_drehen(Richtung, 2), -2))
            Assert.Equal(d.Function_Bauteil_drehen(Richtung, 4), d.Function_Bauteil_drehen(Richtung, -4))
            ' Mirroring twice on the same axis gives the direction back.
            For Achse As Single = 0 To 3
                Assert.Equal(Richtung, s.Function_Bauteil_Spiegeln(s.Function_Bauteil_Spiegeln(Richtung, Achse), Achse))
            Next
        Next
        ' North (-7) turned 45 degrees to the right faces north-east (-1).
        Assert.Equal(-1.0F, d.Function_Bauteil_drehen(-7, 1))
    End Sub

End Class
