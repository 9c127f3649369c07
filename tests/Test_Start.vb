Imports System.IO
Imports System.Windows.Forms
Imports Start
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' The program's start up to the demo decision, and its infrastructure: combo boxes keep the item
''' data that the screens set, and the INI class reads back what it wrote to a data file such as
''' Daten.dat.
''' </summary>
<Collection("Programm")>
Public Class Test_Start

    <Fact>
    Public Sub Start_bis_zur_Demoentscheidung()
        For Each Hersteller In {91, 90}
            Using P As New Laufendes_Programm(Hersteller, Demo_starten:=False)
                Assert.Equal(If(Hersteller = 91, 7.0F, 6.0F), VB_Version.Typ)
                Assert.Equal(2026, VB_Version.fuer_welche_GEG)
                Assert.StartsWith(VB_Version.Programmname, P.F.Text)
                ' No dongle and no licence file: the program runs as its demo version.
                Assert.True(VB_Version.Registrierung.Demo)
                Assert.Equal("Demoversion", P.F.UltraStatusBar.Panels("StatusLabelLizenz").Text)
                Assert.True(Laufendes_Programm.Feld(P.F, "PanelDemoversion").Visible)
                Assert.True(P.Werkzeug_aktiv("Menue_Daten_Laden"))
                Assert.Contains("Versionsnummer=", File.ReadAllText(VB_Version.Datendatei))
                P.Klick(P.F, "Button_Demo_starten")
                Assert.False(Laufendes_Programm.Feld(P.F, "PanelDemoversion").Visible)
                ' Ending asks whether to save; "No" closes the main window.
                P.Antworten.Enqueue("No")
                P.Werkzeug("Menue_Beenden")
                Assert.True(P.F.IsDisposed)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub ComboBox_gibt_die_gesetzten_ItemData_zurueck()
        Using Combo As New ComboBox
            Combo.Items.Add("keine")
            VB6.SetItemData(Combo, 0, 0)
            Combo.Items.Add("A2")
            VB6.SetItemData(Combo, 1, 2)
            ' Setting again on an entry that already is a ListItem replaces its data only.
            VB6.SetItemData(Combo, 1, 5)

            Assert.Equal(0, VB6.GetItemData(Combo, 0))
            Assert.Equal(5, VB6.GetItemData(Combo, 1))
            Assert.Equal(2, Combo.Items.Count)
            Assert.Equal("A2", Combo.Items(1).ToString())
            Assert.Throws(Of ArgumentOutOfRangeException)(Function() VB6.GetItemData(Combo, 2))
        End Using
        Using Liste As New ListBox
            Liste.Items.Add("Nord")
            VB6.SetItemData(Liste, 0, 7)
            Assert.Equal(7, VB6.GetItemData(Liste, 0))
        End Using
    End Sub

    <Fact>
    Public Sub INI_liest_zurueck_was_geschrieben_wurde()
        Dim Datei As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".dat")
        Try
            Dim INI As New Modul_INI(Datei)
            Assert.Equal(0.0F, INI.ReadSingle("Daten", "Hersteller", "0"))

            INI.Write("Daten", "Hersteller", 91)
            INI.Write("Firmendaten", "Name_1", "Planungsbüro")
            INI.Write("Daten", "Start", 1)
            INI.Write("Ausdruck", "Deckblatt", False)
            ' A key that exists is overwritten in its own section, whatever the case of the names.
            INI.Write("DATEN", "start", 2)

            Dim Neu As New Modul_INI(Datei)
            Assert.Equal(91.0F, Neu.ReadSingle("Daten", "Hersteller", "0"))
            Assert.Equal(2.0F, Neu.ReadSingle("Daten", "Start", "0"))
            Assert.Equal("Planungsbüro", Neu.ReadString("Firmendaten", "Name_1", ""))
            Assert.False(Neu.ReadBoolean("Ausdruck", "Deckblatt", True))
            Assert.True(Neu.ReadBoolean("Ausdruck", "Vorbemerkung", True))
            Assert.Equal("", Neu.ReadString("Firmendaten", "Start", ""))
            Assert.Single(File.ReadAllLines(Datei), Function(z) z.ToLower().StartsWith("start="))
        Finally
            File.Delete(Datei)
        End Try
    End Sub

    ''' <summary>
    ''' The 4108 results window, opened again from the main window after a change, refills its list:
    ''' the rows of the first fill are gone (Mono's list enumerator walks the live rows).
    ''' </summary>
    <Fact>
    Public Sub Ergebnisse_4108_zweimal_geoeffnet_zeigen_nur_die_neuen_Zeilen()
        Using P As New Laufendes_Programm(91)
            P.Werkzeug("Menue_Berechnungsverfahren_4108")
            P.Klick(P.Fenster(Of Form_Allgemeines_WB)(), "Berechnung_nach_4108")
            With VB_Allgemein.Wohnbau : .Bruttovolumen = 600 : .Nettovolumen = 456 : .Geschosshoehe = 2.75F : End With
            With VB_BT_Wand(1) : .Bezeichnung = "Außenwand" : .Aktiv = True : .Flaeche = 80 : .UWert = 0.24F : End With
            Dim Liste As ListView = Nothing
            Dim Zeilen As New List(Of String())
            For Each U In {0.24F, 0.5F}
                VB_BT_Wand(1).UWert = U
                P.Werkzeug("Menue_Wand")
                P.Werkzeug("Menue_Ergebnisse_4108")
                P.Warten(1500)
                Liste = CType(Laufendes_Programm.Feld(P.Fenster(Of Form_Projekt_4108_WB_Ergebnisse)(), "ListView_Ergebnisse"), ListView)
                Zeilen.Add(Liste.Items.Cast(Of ListViewItem)().Select(Function(z) String.Join("|", z.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(t) t.Text))).ToArray())
            Next
            Assert.NotEmpty(Zeilen(0))
            Assert.Equal(Zeilen(0).Length, Zeilen(1).Length)
            ' The project's H'T row follows the worse wall.
            Assert.NotEqual(Zeilen(0).First(Function(z) z.StartsWith("H`T vorhanden")), Zeilen(1).First(Function(z) z.StartsWith("H`T vorhanden")))
        End Using
    End Sub

End Class
