Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Start
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' The building services screens as the program opens them: a detail form is filled and closed
''' with OK, the system is saved and loaded again and the DIN 4701-10 step computes its energy.
''' </summary>
<Collection("Formulare")>
Public Class Test_Anlagen

    ''' <summary>
    ''' Texts of the dialogs closed by the timer from Meldungen_schliessen. Several tests assert
    ''' Assert.Single on it. That works because xUnit creates a new instance for each test, so the
    ''' list starts empty, and the one test that reuses it in a loop clears it between rounds.
    ''' </summary>
    Private Meldungen As New List(Of String)

    ''' <summary>
    ''' Runs before every test and resets the shared global model: version, all variables and the
    ''' primary energy factor table. It sets Energiegesetz to 13, so tests that need 14 set it again
    ''' themselves.
    ''' </summary>
    Public Sub New()
        Modul_Version.Version_Setzen()
        Variablen_Alle_Neu()
        PE_Faktoren_Konstante_Laden()
        VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 13
    End Sub

    ''' <summary>Closes each message box the form shows and keeps its text.</summary>
    Private Function Meldungen_schliessen() As Timer
        ' This is a Windows Forms timer, so Tick runs on the UI thread. It also fires inside the
        ' message loop of a modal dialog, which is what lets it close a box that Klick is waiting
        ' on. The caller must Stop the returned timer, or it keeps closing modal forms in later
        ' steps.
        Dim Uhr As New Timer With {.Interval = 100}
        AddHandler Uhr.Tick, Sub()
                                 ' ToList takes a snapshot, because closing a form changes
                                 ' Application.OpenForms during the loop.
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If f.Modal Then
                                         ' Reads the private field msgbox_text if the modal form's
                                         ' type has one; any other modal form is recorded by its
                                         ' title bar text.
                                         Dim t = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                         Meldungen.Add(If(t Is Nothing, f.Text, CStr(t.GetValue(f))))
                                         f.Close()
                                     End If
                                 Next
                             End Sub
        Uhr.Start()
        Return Uhr
    End Function

    Private Shared Function Feld(Of T)(f As Form, Name As String) As T
        ' Looks up a property, not a field, public or not. A wrong name makes GetProperty return
        ' Nothing, so GetValue throws; a wrong T throws on the CType.
        Return CType(f.GetType().GetProperty(Name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(f), T)
    End Function

    Private Shared Sub Klick(f As Form, Name As String)
        ' Calls the protected OnClick of the named control through reflection, which raises its
        ' Click event as a real click would. DoEvents then handles the messages posted by the
        ' handler before the test goes on.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Feld(Of Control)(f, Name), {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    Private Shared Function Code(Liste As ComboBox) As Integer
        ' Returns the number stored with the selected entry, not its position. The asserts
        ' therefore compare program codes such as 8 or 19, whatever the list order.
        Return VB6.GetItemData(Liste, Liste.SelectedIndex)
    End Function

    Private Shared Sub Code_waehlen(Liste As ComboBox, Wert As Integer)
        ' Selects by stored code. If no entry matches, the selection stays as it was; if several
        ' match, the last one wins. Changing SelectedIndex raises SelectedIndexChanged, so the
        ' form's own handlers run as for a user choice.
        For i = 0 To Liste.Items.Count - 1
            If VB6.GetItemData(Liste, i) = Wert Then Liste.SelectedIndex = i
        Next
    End Sub

    ''' <summary>Each detail-value field of the distribution stays greyed until its box is ticked.</summary>
    Private Shared Sub Detailwerte_der_Verteilung_gesperrt(f As Form)
        ' Gathers every non-public property whose name has the prefix. The count check makes the
        ' test fail if a field is added or renamed on either form that uses this helper.
        Dim Felder = f.GetType().GetProperties(BindingFlags.NonPublic Or BindingFlags.Instance).Where(Function(p) p.Name.StartsWith("Text_Detailwert_Verteilung_")).Select(Function(p) CType(p.GetValue(f), Control)).ToList()
        Assert.Equal(14, Felder.Count)
        Assert.All(Felder, Sub(c) Assert.False(c.Enabled, c.Name))
    End Sub

    <Fact>
    Public Sub PV_leeres_Feld_wird_gemeldet_und_nichts_gespeichert()
        ' The photovoltaic dialog of the older and of the 2020 regulations.
        For Each f In New Form() {New Form_DIN_EN_15316_4_6(), New Form_Anlage_PV_Detail(0, 2020)}
            ' Emptied first, so the check after the rejected OK proves that nothing was stored.
            VB_Allgemein.Photovoltaikanlage.Bezeichnung = ""
            f.Show()
            Feld(Of TextBox)(f, "Text_Bezeichnung").Text = "PV Süd"
            Dim Flaeche = Feld(Of NumericUpDown)(f, "Text_Flaeche_Modul")
            ' Empties the inner text box of the NumericUpDown. The control then shows no text
            ' while its Value keeps the old number, which is the case the OK check must catch.
            Flaeche.Controls.OfType(Of TextBox)().First().Text = ""
            ' Started only after Show, so just the message raised by OK is captured.
            Dim Uhr = Meldungen_schliessen()
            Try
                Klick(f, "Button_OK")
            Finally
                Uhr.Stop()
            End Try
            Assert.Single(Meldungen)
            Assert.True(f.Visible)
            Assert.Equal("", VB_Allgemein.Photovoltaikanlage.Bezeichnung)
            ' Cleared for the second form in the loop. The OK at the next Klick has no timer
            ' running, so a message there would block the test.
            Meldungen.Clear()
            Flaeche.Text = "2"
            Klick(f, "Button_OK")
            Assert.Equal("PV Süd", VB_Allgemein.Photovoltaikanlage.Bezeichnung)
            Assert.Equal(2.0F, VB_Allgemein.Photovoltaikanlage.Flaeche_Modul)
        Next
    End Sub

    <Fact>
    Public Sub Heizung_4701_Herstellerdaten_uebernehmen_speichern_laden_berechnen()
        Dim f As New Form_Anlage_4701_10_Heizung_Detail()
        f.Show()
        Detailwerte_der_Verteilung_gesperrt(f)
        Feld(Of TextBox)(f, "Text_Bezeichnung").Text = "Erdwärme EG"
        ' A unit of the manufacturer tree: Thermia Diplomat in the 35/28 brine group.
        Dim Baum = Feld(Of TreeView)(f, "TreeView_Erzeuger_Herstellerdatenbank_Detail")
        ' Path into the manufacturer tree: second top node, then the first child twice.
        Baum.SelectedNode = Baum.Nodes(1).Nodes(0).Nodes(0)
        Klick(f, "Button_Erzeuger_Herstellerdaten_Uebernehmen")
        Assert.Equal(8, Code(Feld(Of ComboBox)(f, "Auswahl_Erzeugung_Erzeuger_1")))
        Assert.StartsWith("Sole/Wasser Wärmepumpe 35/28 / Thermia Diplomat / ", Feld(Of TextBox)(f, "Text_Detailwert_Erzeuger_Bezeichnung_1").Text)
        ' An emptied field is reported and the window stays open for correction.
        Dim JAZ = Feld(Of NumericUpDown)(f, "Text_Detailwert_Erzeuger_Jahresarbeitszahl_1")
        ' Kept so the field can be restored after the rejection.
        Dim JAZ_Text = JAZ.Text
        JAZ.Controls.OfType(Of TextBox)().First().Text = ""
        Dim Uhr = Meldungen_schliessen()
        Klick(f, "Button_OK")
        Uhr.Stop()
        Assert.Single(Meldungen)
        Assert.True(f.Visible)
        JAZ.Text = JAZ_Text
        Klick(f, "Button_OK")
        Assert.Equal("Erdwärme EG", VB_Allgemein.Wohnbau.Heizung(0).Bezeichnung)
        ' The stored generator value is the list code 8 from above, held as a Single.
        Assert.Equal(8.0F, VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Erzeuger_1)

        ' A GUID name avoids clashes with other runs; the Finally deletes the file even if loading
        ' throws.
        Dim Datei = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".EnHZ")
        Try
            Heizung_4108_XML_Speichern(Datei, 0)
            ' Both values are wiped between save and load, so the asserts that follow can only
            ' pass if they came back from the file.
            VB_Allgemein.Wohnbau.Heizung(0).Bezeichnung = ""
            VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Erzeuger_1 = 0
            Heizung_4108_XML_Laden(Datei, 0)
        Finally
            File.Delete(Datei)
        End Try
        Assert.Equal("Erdwärme EG", VB_Allgemein.Wohnbau.Heizung(0).Bezeichnung)
        Assert.Equal(8.0F, VB_Allgemein.Wohnbau.Heizung(0).q_h_g_Erzeuger_1)

        ' Inputs for the calculation: 150 as floor area and 60 as the area-related heat demand.
        VB_Allgemein.Wohnbau.ANutz = 150
        VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_h_m2 = 60
        Berechnen_WB_4701()
        With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(0)
            ' A heat pump delivers more heat than it draws.
            Assert.InRange(.q_H_E, 0.01F, .q_H_Outg)
            Assert.True(.Q_p > 0 And .q_H_HE_E > 0)
        End With
    End Sub

    <Fact>
    Public Sub Warmwasser_4701_Erzeuger_zeigt_seine_Detailwerte()
        Dim f As New Form_Anlage_4701_10_Warmwasser_Detail()
        f.Show()
        Dim Tabs = Feld(Of Infragistics.Win.UltraWinTabControl.UltraTabControl)(f, "UltraTabControl_Erzeugung").Tabs
        Dim Verfahren = Feld(Of ComboBox)(f, "Auswahl_Erzeugung_Berechnungsverfahren")
        Dim Erzeuger_1 = Feld(Of ComboBox)(f, "Auswahl_Erzeugung_Erzeuger_1")
        Dim JAZ = Feld(Of CheckBox)(f, "Check_Detailwert_Erzeuger_Jahresarbeitszahl_1")

        ' Detail values belong to method 1 only.
        Code_waehlen(Verfahren, 0)
        Code_waehlen(Erzeuger_1, 7)
        Assert.False(Tabs("Detailwerte1").Visible)
        Code_waehlen(Verfahren, 1)
        ' Chosen again after the method change, so the generator's handler evaluates the tab for
        ' method 1.
        Code_waehlen(Erzeuger_1, 7)
        Assert.True(Tabs("Detailwerte1").Visible)
        JAZ.Checked = True
        Assert.True(Feld(Of Control)(f, "Text_Detailwert_Erzeuger_Jahresarbeitszahl_1").Enabled)
        ' Another generator drops the heat pump's value; electric heaters have none.
        Code_waehlen(Erzeuger_1, 16)
        Assert.False(Tabs("Detailwerte1").Visible)
        Assert.False(JAZ.Checked)

        ' Generators 2 and 3 each control their own detail tab.
        Code_waehlen(Feld(Of ComboBox)(f, "Auswahl_Erzeugung_Erzeuger_2"), 1)
        Assert.True(Tabs("Detailwerte2").Visible)
        Code_waehlen(Feld(Of ComboBox)(f, "Auswahl_Erzeugung_Erzeuger_3"), 1)
        Assert.True(Tabs("Detailwerte3").Visible)

        ' The hot water form has the same 14 locked distribution fields as the heating form.
        Detailwerte_der_Verteilung_gesperrt(f)
        Dim Strang = Feld(Of CheckBox)(f, "Check_Detailwert_Verteilung_Strangleitung_Laenge")
        Strang.Checked = True
        Feld(Of NumericUpDown)(f, "Text_Detailwert_Verteilung_Strangleitung_Laenge").Value = 25
        Assert.True(Feld(Of Control)(f, "Text_Detailwert_Verteilung_Strangleitung_Laenge").Enabled)
        Klick(f, "Button_OK")
        With VB_Allgemein.Wohnbau.Warmwasser(0)
            ' Both stored values are the list codes chosen above: method 1 and generator 16.
            Assert.Equal(1.0F, .q_tw_g_verfahren)
            Assert.Equal(16.0F, .q_tw_g_Erzeuger_1)
            Assert.True(.q_tw_d_Detailwert_Check_Strangleitung_Laenge)
            Assert.Equal(25.0F, .q_tw_d_Detailwert_Strangleitung_Laenge)
        End With
    End Sub

    <Fact>
    Public Sub Lueftung_4701_Heizregister_allein_wird_abgewiesen_dann_gespeichert()
        ' Started before the form, since the rejection can come from the first OK. The Try/Finally
        ' stops it even when an assert fails.
        Dim Uhr = Meldungen_schliessen()
        Try
            Dim f As New Form_Anlage_4701_10_Lueftung_Detail()
            f.Show()
            Feld(Of TextBox)(f, "Text_Bezeichnung").Text = "KWL Nord"
            ' Only the heating register is ticked, with neither heat recovery nor heat pump, which
            ' OK must refuse.
            Feld(Of CheckBox)(f, "Check_Lueftung_WRG").Checked = False
            Feld(Of CheckBox)(f, "Check_Lueftung_WP").Checked = False
            Feld(Of CheckBox)(f, "Check_Lueftung_HR").Checked = True
            Klick(f, "Button_OK")
            Assert.Single(Meldungen)
            Assert.True(f.Visible)
            Assert.NotEqual("KWL Nord", VB_Allgemein.Wohnbau.Lueftung(0).Bezeichnung)

            Feld(Of CheckBox)(f, "Check_Lueftung_WRG").Checked = True
            ' No Single check follows, because Meldungen still holds the first message; the saved
            ' values show this OK passed.
            Klick(f, "Button_OK")
            Assert.Equal("KWL Nord", VB_Allgemein.Wohnbau.Lueftung(0).Bezeichnung)
            Assert.True(VB_Allgemein.Wohnbau.Lueftung(0).q_l_WRG)
        Finally
            Uhr.Stop()
        End Try

        ' The whole plant file carries heating, hot water and ventilation.
        VB_Allgemein.Wohnbau.Heizung(0).Bezeichnung = "Kessel"
        Dim Datei = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".EnAN")
        Try
            Anlage_4108_XML_Speichern(Datei, 0)
            ' All three values are cleared before loading, so each assert below checks data read
            ' back from the file.
            VB_Allgemein.Wohnbau.Lueftung(0).Bezeichnung = ""
            VB_Allgemein.Wohnbau.Lueftung(0).q_l_WRG = False
            VB_Allgemein.Wohnbau.Heizung(0).Bezeichnung = ""
            Anlage_4108_XML_Laden(Datei, 0)
        Finally
            File.Delete(Datei)
        End Try
        Assert.Equal("KWL Nord", VB_Allgemein.Wohnbau.Lueftung(0).Bezeichnung)
        Assert.True(VB_Allgemein.Wohnbau.Lueftung(0).q_l_WRG)
        Assert.Equal("Kessel", VB_Allgemein.Wohnbau.Heizung(0).Bezeichnung)

        VB_Allgemein.Wohnbau.ANutz = 150
        Berechnen_WB_4701()
        With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_V(0)
            Assert.True(.Q_f > 0 And .Q_p > 0 And .q_L_HE_E > 0)
        End With

        ' Manufacturer values (procedure 3) name the manufacturer's carrier while the heating
        ' keeps its table procedure; a limit temperature of exactly 1 °C lies in the 1 to 2 range.
        With VB_Allgemein.Wohnbau.Lueftung(0)
            ' Procedure 3 with manufacturer figures; carrier index 1 is the entry the next assert
            ' looks up.
            .q_l_verfahren = 3 : .q_L_g_Hersteller_WP = 10 : .e_L_g_Hersteller_WP = 0.5 : .q_L_g_Hersteller_Energietraeger_WP = 1
        End With
        Berechnen_WB_4701()
        ' The result names the carrier through the short name of Primaerenergiefaktor entry 1, the
        ' index given in q_L_g_Hersteller_Energietraeger_WP.
        Assert.Equal(VB_Konstante.Primaerenergiefaktor(1).Name_Kurz, VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_V(0).q_L_fP_Name_WP)
        Assert.Equal(4.13F, New DLL_4108.Class_4701_Lueftung().Berechnung_q_L_Gradtagszahl(1))
    End Sub

    <Fact>
    Public Sub VDI_3805_Import_uebernimmt_den_Kessel_in_die_Heizung()
        ' Uses the default instance from My.Forms, because the assertions read the imported values
        ' from that instance.
        Dim Heizung = Global.Start.My.MyProject.Forms.Form_Anlage_4701_10_Heizung_Detail
        Heizung.Show()
        Using f As New Form_Anlage_4701_10_VDI_3805(1)
            f.Show()
            Klick(f, "Button_Auswahl_1")
            Dim Baum = Feld(Of TreeView)(f, "TreeView_Detail")
            ' Third level of the imported tree: first group, first series, second unit.
            Dim Kessel = Baum.Nodes(0).Nodes(0).Nodes(1)
            Assert.Equal("BW 25", Kessel.Text)
            ' Calls the private NodeMouseClick handler directly with a left click on the node,
            ' since Klick only raises Click.
            f.GetType().GetMethod("TreeView_Detail_NodeMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Baum, New TreeNodeMouseClickEventArgs(Kessel, MouseButtons.Left, 1, 0, 0)})
            Assert.Equal(25D, CDec(Feld(Of Control)(f, "Text_Waermeerzeuger_Nennwaermeleistung").Text))
            ' Condensing boiler at 35/28.
            Feld(Of ComboBox)(f, "Auswahl_Waermeerzeuger_Systemtemperatur").SelectedIndex = 2
            Klick(f, "Button_OK")
        End Using
        ' After the import the heating form shows generator code 19 and marks its rated output as
        ' a detail value.
        Assert.Equal(19, Code(Feld(Of ComboBox)(Heizung, "Auswahl_Erzeugung_Erzeuger_1")))
        Assert.Equal("Herstellerdaten - BW 25", Feld(Of TextBox)(Heizung, "Text_Detailwert_Erzeuger_Bezeichnung_1").Text)
        Assert.True(Feld(Of CheckBox)(Heizung, "Check_Detailwert_Erzeuger_Nennwaermeleistung_1").Checked)
        ' Disposing the default instance makes My.Forms build a new one on its next access.
        Heizung.Dispose()
    End Sub

    <Fact>
    Public Sub Heizung_18599_zwei_Anlagen_speichern_laden_verschieben()
        ' These dialogs are used with Energiegesetz 14 here, not the 13 set by the constructor.
        VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 14
        Dim Uhr = Meldungen_schliessen()
        For Nummer = 1 To 2
            Dim f As New Form_Anlage_Heizung_Detail(Nummer)
            f.Show()
            Feld(Of TextBox)(f, "Text_Bezeichnung").Text = "Heizung " & Nummer
            Klick(f, "Button_OK")
        Next
        Uhr.Stop()
        ' Joining the texts makes any unexpected message appear in the failure output instead of
        ' just a count.
        Assert.Equal("", String.Join(" | ", Meldungen))
        Assert.Equal("Heizung 1", VB_Heizung(1).Bezeichnung)
        Assert.Equal("Heizung 2", VB_Heizung(2).Bezeichnung)

        Dim Datei = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".NWBH")
        Try
            ' Saves and reloads only record 2, the index passed to both calls.
            Heizung_XML_Speichern(Datei, 2)
            VB_Heizung(2).Bezeichnung = ""
            Heizung_XML_Laden(Datei, 2)
        Finally
            File.Delete(Datei)
        End Try
        Assert.Equal("Heizung 2", VB_Heizung(2).Bezeichnung)

        ' Moving system 2 up swaps it with system 1, as the overview's arrow does.
        Hochschieben_Heizung(2)
        Assert.Equal("Heizung 2", VB_Heizung(1).Bezeichnung)
        Assert.Equal("Heizung 1", VB_Heizung(2).Bezeichnung)

        ' A list left without a choice stops OK with a message: the dialog stays open and the
        ' record keeps its old values.
        Uhr = Meldungen_schliessen()
        Dim h As New Form_Anlage_Heizung_Detail(1)
        h.Show()
        Feld(Of TextBox)(h, "Text_Bezeichnung").Text = "Heizung neu"
        ' An index of -1 leaves the list with no choice.
        Feld(Of ComboBox)(h, "Auswahl_Daemmung_Art_2").SelectedIndex = -1
        Klick(h, "Button_OK")
        Uhr.Stop()
        Assert.Single(Meldungen)
        Assert.True(h.Visible)
        ' Record 1 still holds the name it got from the swap, so the rejected OK wrote nothing.
        Assert.Equal("Heizung 2", VB_Heizung(1).Bezeichnung)
        h.Dispose()
    End Sub

    <Fact>
    Public Sub Klima_18599_ohne_Auswahl_abgewiesen_dann_gespeichert()
        Dim Uhr = Meldungen_schliessen()
        Try
            Dim f As New Form_Anlage_Klima_Detail(1)
            f.Show()
            Feld(Of TextBox)(f, "Text_Bezeichnung").Text = "Kälte Nord"
            Dim Ventile = Feld(Of ComboBox)(f, "Auswahl_Druckverluste_Ventile")
            ' An index of -1 leaves the valve list with no choice, which the first OK must reject.
            Ventile.SelectedIndex = -1
            Klick(f, "Button_OK")
            Assert.Single(Meldungen)
            Assert.True(f.Visible)
            Assert.NotEqual("Kälte Nord", VB_Klima(1).Bezeichnung)

            Ventile.SelectedIndex = 0
            Klick(f, "Button_OK")
            ' Still one message after the second OK, so the accepted save raised none.
            Assert.Single(Meldungen)
            Assert.Equal("Kälte Nord", VB_Klima(1).Bezeichnung)
        Finally
            Uhr.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Heizung_4701_Detailwerte_des_Erzeugers_1_folgen_dem_Erzeugerwechsel()
        Dim f As New Form_Anlage_4701_10_Heizung_Detail()
        f.Show()
        Dim Erzeuger_1 = Feld(Of ComboBox)(f, "Auswahl_Erzeugung_Erzeuger_1")
        Dim Nennleistung = Feld(Of CheckBox)(f, "Check_Detailwert_Erzeuger_Nennwaermeleistung_1")
        Dim JAZ = Feld(Of CheckBox)(f, "Check_Detailwert_Erzeuger_Jahresarbeitszahl_1")
        ' Method code 1 first, so the generator's detail values apply.
        Code_waehlen(Feld(Of ComboBox)(f, "Auswahl_Erzeugung_Berechnungsverfahren"), 1)
        Code_waehlen(Erzeuger_1, 2)
        Assert.Equal(2, Code(Erzeuger_1))

        ' The boiler's own return temperature is typed into a box that stays in sight.
        Dim Ruecklauf = Feld(Of Control)(f, "Text_Detailwert_Erzeuger_Ruecklauftemperatur_1")
        ' Walks up the parent chain and selects each enclosing TabPage in its TabControl. A
        ' control on an unselected page reports Visible as False.
        Dim c As Control = Ruecklauf
        Do While c IsNot Nothing
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
            c = c.Parent
        Loop
        Feld(Of CheckBox)(f, "Check_Detailwert_Erzeuger_Ruecklauftemperatur_1").Checked = True
        ' And, not AndAlso, so both properties are read even when the first is False.
        Assert.True(Ruecklauf.Enabled And Ruecklauf.Visible)

        ' A value checked for one kind of generator is dropped when the other kind is chosen.
        Nennleistung.Checked = True
        ' Code 6 is the other kind of generator, so the rated output checked for code 2 must be
        ' cleared. Switching back to 2 clears the annual performance factor in the same way.
        Code_waehlen(Erzeuger_1, 6)
        Assert.False(Nennleistung.Checked)
        JAZ.Checked = True
        Code_waehlen(Erzeuger_1, 2)
        Assert.False(JAZ.Checked)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Heizung_18599_Solaranlage_nach_Fernwaerme_wieder_waehlbar()
        ' Version type and regulation are set before the form is built, because the form reads
        ' them when it is created.
        VB_Version.Typ = 7
        VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 14
        Dim f As New Form_Anlage_Heizung_Detail(1)
        f.Show()
        Dim Typ = Feld(Of ComboBox)(f, "Auswahl_Erzeuger_Typ")
        Dim Solar = Feld(Of CheckBox)(f, "Check_Solaranlage_vorhanden")
        Assert.True(Solar.Enabled)
        ' Code 100 disables the solar option, and choosing code 1 again must enable it once more.
        Code_waehlen(Typ, 100)
        Assert.False(Solar.Enabled)
        Code_waehlen(Typ, 1)
        Assert.Equal(1, Code(Typ))
        Assert.True(Solar.Enabled)
        f.Dispose()
    End Sub

End Class
