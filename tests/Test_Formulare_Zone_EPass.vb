Imports System.Windows.Forms
Imports Start

''' <summary>
''' The zone editor of the multi-zone model and the two energy-certificate screens of 2020, opened
''' as the program opens them: what is typed in and saved lands in the project data, a zone without
''' an area is not saved, and the demo version refuses to create a certificate.
''' </summary>
<Collection("Formulare")>
Public Class Test_Formulare_Zone_EPass

    ''' <summary>
    ''' Texts of the message boxes caught by the timer, in the order they were closed; each test
    ''' starts its own capture with Meldungen_abfangen.
    ''' </summary>
    Private Meldungen As New List(Of String)
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread, so it only fires while messages are pumped,
    ''' either by Warten or by the message loop of an open modal box.
    ''' </summary>
    Private Wache As Timer

    ''' <summary>A control of the form by its name, also on a tab that is hidden.</summary>
    Private Shared Function C(F As Form, Name As String) As Control
        Return CType(F.GetType().GetProperty(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F), Control)
    End Function

    ''' <summary>Closes each message box the form opens and keeps its text.</summary>
    Private Sub Meldungen_abfangen()
        Wache = New Timer With {.Interval = 100}
        AddHandler Wache.Tick, Sub()
                                   ' The list is copied first because closing a form removes it
                                   ' from Application.OpenForms during the loop.
                                   For Each Fenster As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       ' A form counts as a message box by its type name; its text
                                       ' comes from the private field msgbox_text if that exists,
                                       ' otherwise from the window title.
                                       If Fenster.GetType().Name.Contains("MessageBox") Then
                                           Dim Feld = Fenster.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                           Meldungen.Add(If(Feld Is Nothing, Fenster.Text, CStr(Feld.GetValue(Fenster))))
                                           Fenster.Close()
                                       End If
                                   Next
                               End Sub
        Wache.Start()
    End Sub

    Private Shared Sub Warten()
        ' This pumps messages for about 10 × 20 ms = 200 ms, long enough for Show, Load and at
        ' least one tick of the 100 ms timer.
        For i = 1 To 10
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub

    Private Shared Function Neue_Zone() As Form_Projekt_18599_NWB_MZM_Zone_Detail
        ' Resets the shared usage-profile, standard-value and zone tables and activates only
        ' profiles 1 and 3, so every test starts from the same global state.
        Variablen_Nutzungsprofil_Neu(0, VB_Anzahl_Nutzungsprofil)
        VB_Zonen_Nutzungsprofil(1).Aktiv = True
        VB_Zonen_Nutzungsprofil(1).Bezeichnung = "Einzelbüro"
        VB_Zonen_Nutzungsprofil(3).Aktiv = True
        VB_Zonen_Nutzungsprofil(3).Bezeichnung = "Großraumbüro"
        VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung = 14
        VB_Richtwerte_WW_2023(1).Aktiv = True
        VB_Richtwerte_WW_2023(1).Bezeichnung = "Bürogebäude"
        Variablen_Zonen_Neu(0, VB_Anzahl_Zonen)
        ' The argument is the zone index; the assertions read VB_Zonen(2).
        Dim F As New Form_Projekt_18599_NWB_MZM_Zone_Detail(2)
        F.Show()
        Warten()
        Return F
    End Function

    <Fact>
    Public Sub Zone_eingeben_und_speichern()
        Meldungen_abfangen()
        Dim F = Neue_Zone()
        C(F, "Text_Bezeichnung").Text = "Büro EG"
        ' Only profiles 1 and 3 are active, so index 1 is expected to store profile number 3, as
        ' checked below.
        CType(C(F, "Auswahl_Nutzungsprofil_Normal"), ComboBox).SelectedIndex = 1
        C(F, "Text_Bruttoflaeche").Text = "250"
        C(F, "Text_Nettoflaeche").Text = "220"
        C(F, "Text_Bruttovolumen").Text = "800"
        C(F, "Text_Lueftungsvolumen").Text = "640"
        CType(C(F, "Button_OK"), Button).PerformClick()
        Warten()
        ' The timer is stopped before the assertions so that no later tick changes Meldungen.
        Wache.Stop()

        Assert.Empty(Meldungen)
        With VB_Zonen(2)
            Assert.Equal("Büro EG", .Bezeichnung)
            Assert.Equal(3.0F, .Nutzungsprofil_Normal_Nr)
            Assert.Equal(250.0F, .Bruttoflaeche)
            Assert.Equal(220.0F, .Nettoflaeche)
            Assert.Equal(800.0F, .Bruttovolumen)
            Assert.Equal(640.0F, .Lueftungsvolumen)
        End With
        ' After a successful save, OK closes and disposes the form.
        Assert.True(F.IsDisposed)
    End Sub

    <Fact>
    Public Sub Zone_ohne_Flaeche_bleibt_offen_und_ungespeichert()
        Meldungen_abfangen()
        Dim F = Neue_Zone()
        C(F, "Text_Bezeichnung").Text = "Lager"
        CType(C(F, "Check_Flaeche_Volumen"), CheckBox).Checked = False
        ' With the checkbox cleared and a gross area of 0, OK shows one message and writes
        ' nothing.
        C(F, "Text_Bruttoflaeche").Text = "0"
        CType(C(F, "Button_OK"), Button).PerformClick()
        Warten()
        Wache.Stop()

        Assert.Single(Meldungen)
        Assert.False(F.IsDisposed)
        Assert.Equal("", VB_Zonen(2).Bezeichnung)

        ' A value that does not convert stops OK before anything is written; the zone stays open.
        Wache.Start()
        CType(C(F, "Check_Flaeche_Volumen"), CheckBox).Checked = True
        C(F, "Text_Bauart_Wert").Text = ""
        CType(C(F, "Button_OK"), Button).PerformClick()
        Warten()
        Wache.Stop()

        Assert.Equal(2, Meldungen.Count)
        Assert.True(F.Visible)
        Assert.Equal("", VB_Zonen(2).Bezeichnung)
        ' The form is still open and is disposed here so that it does not remain among the open
        ' forms for later tests.
        F.Dispose()
    End Sub

    Private Shared Sub Projekt_Neu()
        ' A fresh GUID gives each test its own data file in the temp folder;
        ' Erzeugen_und_Speichern deletes it at the end.
        VB_Version.Datendatei = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".dat")
        Variablen_Konstante_Neu()
        Variablen_Allgemein_Neu()
        Variablen_Allgemein_18599_Neu()
        Variablen_Allgemein_4108_Neu()
        Variablen_Allgemein_Energieausweis_Neu()
        VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung = 14
        VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 14
    End Sub

    ''' <summary>Fills what saving the certificate data asks for, then creates the certificate and saves.</summary>
    Private Sub Erzeugen_und_Speichern(F As Form)
        ' Every text field that saving requires gets the same value; postal codes and Bauvorhaben
        ' are overwritten right after the loop.
        For Each Name In {"Text_Bauvorhaben", "Text_Wesentliche_Energietraeger_Heizung", "Text_Wesentliche_Energietraeger_Warmwasser", "Text_Strasse", "Text_Hausnummer", "Text_Ort",
                          "Text_Firma_Name_1", "Text_Firma_Name_2", "Text_Firma_Name_3", "Text_Firma_Strasse", "Text_Firma_Ort", "Text_Zugangskennung", "Text_Passwort"}
            C(F, Name).Text = "Erdgas"
        Next
        C(F, "Text_PLZ").Text = "12345"
        C(F, "Text_Firma_PLZ").Text = "12345"
        C(F, "Text_Bauvorhaben").Text = "Bürohaus"
        ' Button.PerformClick only clicks a button that can be selected, so the tab holding the
        ' create button is brought to the front first.
        CType(C(F, "TabControl"), Infragistics.Win.UltraWinTabControl.UltraTabControl).Tabs("Energieausweis_2025").Selected = True
        ' In the demo version this click only produces the refusal message, which the timer
        ' catches.
        CType(C(F, "Button_Energieausweis_erzeugen_2025"), Button).PerformClick()
        Warten()
        ' OK writes the screen into VB_Allgemein and closes the form, even though creating the
        ' certificate was refused.
        CType(C(F, "Button_OK"), Button).PerformClick()
        Warten()
        Wache.Stop()
        IO.File.Delete(VB_Version.Datendatei)
    End Sub

    <Fact>
    Public Sub Energieausweis_NWB_2020_speichert_und_bleibt_in_der_Demo_verweigert()
        Meldungen_abfangen()
        Projekt_Neu()
        ' The demo flag makes creating the certificate fail with exactly the message checked
        ' below.
        VB_Version.Registrierung.Demo = True
        Dim F As New Form_Projekt_18599_NWB_Drucken_EPass_2020(0)
        F.Show()
        Warten()
        ' An unused modernisation row with an empty cost field is saved as 0.
        VB_Allgemein.Modernisierungsempfehlungen(2).Kosten = 5000
        ' The cost of 5000 set just above means the check for 0 can only pass if the empty field
        ' overwrote it.
        C(F, "Text_Modernisierung_Kosten_2").Text = ""
        Erzeugen_und_Speichern(F)

        ' The sequence compare checks that the refusal was the only message box shown.
        Assert.Equal({"Mit der Demoversion können Sie keinen Energieausweis erstellen."}, Meldungen)
        Assert.Equal("Bürohaus", VB_Allgemein.Projektadressen.Bauvorhaben)
        ' The non-residential screen is checked through the heating carrier field.
        Assert.Equal("Erdgas", VB_Allgemein.Energieausweis.Wesentliche_Energietraeger_Heizung)
        Assert.Equal(0, VB_Allgemein.Modernisierungsempfehlungen(2).Kosten)
        Assert.True(F.IsDisposed)
    End Sub

    <Fact>
    Public Sub Energieausweis_WB_2020_speichert_und_bleibt_in_der_Demo_verweigert()
        Meldungen_abfangen()
        Projekt_Neu()
        VB_Version.Registrierung.Demo = True
        Dim F As New Form_Projekt_4108_18599_WB_Drucken_EPass_2020(18599)
        F.Show()
        Warten()
        ' An unused modernisation row with an empty cost field is saved as 0.
        VB_Allgemein.Modernisierungsempfehlungen(2).Kosten = 5000
        C(F, "Text_Modernisierung_Kosten_2").Text = ""
        Erzeugen_und_Speichern(F)

        Assert.Equal({"Mit der Demoversion können Sie keinen Energieausweis erstellen."}, Meldungen)
        Assert.Equal("Bürohaus", VB_Allgemein.Projektadressen.Bauvorhaben)
        ' The residential screen is checked through the hot-water carrier field.
        Assert.Equal("Erdgas", VB_Allgemein.Energieausweis.Wesentliche_Energietraeger_Warmwasser)
        Assert.Equal(0, VB_Allgemein.Modernisierungsempfehlungen(2).Kosten)
        Assert.True(F.IsDisposed)
    End Sub

End Class
