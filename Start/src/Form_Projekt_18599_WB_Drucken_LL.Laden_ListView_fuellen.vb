' Sets up a print dialog for a residential building report that uses the combit reporting preview
' control. The constructor hides or enables toolbar buttons and template menus according to the
' demo and development flags, fills the style combo box and builds the checklist of report
' sections. Form_Load restores the saved style from the INI data file. When the net floor area is
' positive, it starts Timer1, which asks once whether a printout should be made and then hands
' over to Timer3. The refresh button starts Timer3 the same way, and closing the form writes the
' chosen style back to the same INI file through VB_Version.Style.
Imports combit.Reporting
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each file array below has upper bound 100, so it has 101 slots, indexed 0 to 100.
    ''' </summary>
    Private Druck_18599_WB(0) As Class_Druck_18599_WB
    Private Datei_Vorlage(100) As String
    Private Datei_Ausgabe(100) As String
    Private Datei_Seitenzahl(100) As String
    Private Datei_Seitennummer(100) As String
    Private Datei_Bezeichnung(100) As String
    Private List_Label_Lizenz As String = "<LIZENZSCHLUESSEL>"

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        Me.Text = MySprache(My.Settings.Beschriftung_Drucken)


        Speicher_zuruecksetzen()

        PreviewControl_Zwischenspeicher.Visible = False
        ' Demo builds hide the save and print buttons and disable the template and export menus,
        ' unless the development flag is also set. The else branch resets only the two print
        ' buttons, so SaveAs keeps its designer state there.
        If VB_Version.Registrierung.Demo And Not VB_Version.Entwicklung Then
            PreviewControl.ToolbarButtons.SaveAs = LlButtonState.Hidden
            PreviewControl.ToolbarButtons.PrintAllPages = LlButtonState.Hidden
            PreviewControl.ToolbarButtons.PrintCurrentPage = LlButtonState.Hidden
            Obermenu_Vorlage.Enabled = False
            Obermenu_Export.Enabled = False
        Else
            PreviewControl.ToolbarButtons.PrintAllPages = LlButtonState.Default
            PreviewControl.ToolbarButtons.PrintCurrentPage = LlButtonState.Default
        End If

        ' The template menu entries are shown only in development mode and are hidden in every
        ' other case.
        If VB_Version.Entwicklung = True Then
            Menu_Vorlage_Deckblatt.Visible = True
            Menu_Vorlage_Deckblatt_Bauteilnachweis.Visible = True
            Menu_Vorlage_Inhaltsverzeichnis.Visible = True
            Menu_Vorlage_Vorbemerkung.Visible = True
            Menu_Vorlage_Projektdaten.Visible = True
            Menu_Vorlage_Ergebnisse.Visible = True
            Menu_Vorlage_Zonen_Uebersicht.Visible = True
            Menu_Vorlage_Zonen_Detail.Visible = True
            Menu_Vorlage_Auswertung.Visible = True
            Menu_Vorlage_Strom_P5.Visible = True
            Menu_Vorlage_Bauteile_Uebersicht.Visible = True
            Menu_Vorlage_Bauteile_Detail.Visible = True
            Menu_Vorlage_Bauteile_Mindestwaermeschutz.Visible = True
            Menu_Vorlage_Beleuchtung.Visible = True
            Menu_Vorlage_Warmwasser.Visible = True
            Menu_Vorlage_Heizung.Visible = True
            Menu_Vorlage_Lueftung.Visible = True
            Menu_Vorlage_Klima.Visible = True
            Menu_Vorlage_EEWärmG.Visible = True
            Menu_Vorlage_SommerlicherWaermeschutz.Visible = True
            Menu_Vorlage_Bauteilnachweis.Visible = True
            Menu_Vorlage_Nutzungsrandbedingungen.Visible = True
            Menu_Vorlage_Normen.Visible = True
        Else
            Menu_Vorlage_Deckblatt.Visible = False
            Menu_Vorlage_Deckblatt_Bauteilnachweis.Visible = False
            Menu_Vorlage_Inhaltsverzeichnis.Visible = False
            Menu_Vorlage_Vorbemerkung.Visible = False
            Menu_Vorlage_Projektdaten.Visible = False
            Menu_Vorlage_Ergebnisse.Visible = False
            Menu_Vorlage_Zonen_Uebersicht.Visible = False
            Menu_Vorlage_Zonen_Detail.Visible = False
            Menu_Vorlage_Auswertung.Visible = False
            Menu_Vorlage_Strom_P5.Visible = False
            Menu_Vorlage_Bauteile_Uebersicht.Visible = False
            Menu_Vorlage_Bauteile_Detail.Visible = False
            Menu_Vorlage_Bauteile_Mindestwaermeschutz.Visible = False
            Menu_Vorlage_Beleuchtung.Visible = False
            Menu_Vorlage_Warmwasser.Visible = False
            Menu_Vorlage_Heizung.Visible = False
            Menu_Vorlage_Lueftung.Visible = False
            Menu_Vorlage_Klima.Visible = False
            Menu_Vorlage_EEWärmG.Visible = False
            Menu_Vorlage_SommerlicherWaermeschutz.Visible = False
            Menu_Vorlage_Bauteilnachweis.Visible = False
            Menu_Vorlage_Nutzungsrandbedingungen.Visible = False
            Menu_Vorlage_Normen.Visible = False
        End If

        'Style
        Auswahl_Style.Items.Add("ohne Kopfzeile")
        ' The ItemData values do not follow the list order: index 0 ("ohne Kopfzeile") stores 1,
        ' index 1 ("Style 1") stores 0 and index 2 ("Style 2") stores 2. The INI file holds these
        ' ItemData values, not list indexes.
        VB6.SetItemData(Auswahl_Style, 0, 1)
        Auswahl_Style.Items.Add("Style 1")
        VB6.SetItemData(Auswahl_Style, 1, 0)
        Auswahl_Style.Items.Add("Style 2")
        VB6.SetItemData(Auswahl_Style, 2, 2)
        'Style

        ListView_fuellen()

        FormHintergrundFarbe(VB_Version.Optik, Me)

    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Ini As Modul_INI
        Dim Zeile As Integer

        ' The form is made visible here, during Load, so that the prompt raised later by Timer1
        ' appears over a form that is already shown.
        Me.Visible = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Ini = New Modul_INI(VB_Version.Datendatei)

        ' The default "0" matches the ItemData of "Style 1". If the stored value matches no entry,
        ' the loop selects nothing and SelectedIndex keeps its earlier value.
        VB_Version.Style = Ini.ReadSingle("Daten", "Style", "0")
        For Zeile = 0 To Auswahl_Style.Items.Count - 1
            If VB6.GetItemData(Auswahl_Style, Zeile) = VB_Version.Style Then
                Auswahl_Style.SelectedIndex = Zeile
            End If
        Next Zeile

        ' A positive net floor area is the only condition for offering a printout. With zero or
        ' less, the refresh button is disabled and a warning is shown instead.
        If VB_Allgemein.Wohnbau_18599.Gesamtnettoflaeche > 0 Then
            Timer1.Start()
        Else
            Button_Aktualisieren.Enabled = False
            MsgBox(MySprache(My.Settings.Meldung_zu_wenig_Angaben), , MySprache(My.Settings.Meldung_Achtung))
        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim Ausgabe As Single

        ' The timer is stopped first, so the question is asked only once per start, even though
        ' the message box blocks the handler.
        Timer1.Stop()
        ' The MsgBox result is stored in a Single and then compared with vbNo. Answering No ends
        ' the handler and leaves the busy panel hidden.
        Ausgabe = MsgBox(MySprache(My.Settings.Meldung_Ausdruck_erstellen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
        If Ausgabe = vbNo Then Exit Sub

        Panel_Druckvorgang.Visible = True
        Text_Druckvorgang.Text = "Ausdruck wird erstellt."
        Circular_Druckvorgang.IsRunning = True
        ' Timer3 continues the printout after this handler returns, while the busy panel and
        ' spinner stay visible.
        Timer3.Start()

    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)

        Dim Ini As Modul_INI

        ' The base OnClosing runs first, then the style is saved.
        MyBase.OnClosing(e)

        ' The saved value is the ItemData of the selected entry, not its index. For example,
        ' selecting "ohne Kopfzeile" stores 1.
        VB_Version.Style = VB6.GetItemData(Auswahl_Style, Auswahl_Style.SelectedIndex)

        Ini = New Modul_INI(VB_Version.Datendatei)
        Ini.Write("Daten", "Style", VB_Version.Style.ToString)


    End Sub

    Private Sub Button_Aktualisieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Aktualisieren.Click
        ' The wait cursor is reset at the end of this same handler. The printout itself only
        ' begins later on Timer3's tick, so the cursor does not cover that work.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Panel_Druckvorgang.Visible = True
        Text_Druckvorgang.Text = "Ausdruck wird erstellt."
        Circular_Druckvorgang.IsRunning = True
        Timer3.Start()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Loads every section flag from the "Ausdruck" section of the INI file, using True as the
    ''' default, into VB_Version.Ausdruck. It then rebuilds the checklist, with one item per offered
    ''' section and each checkbox set from its flag.
    ''' </summary>
    Private Sub ListView_fuellen()
        Dim Ini As Modul_INI

        ' The splitter is placed at a tenth of the form width. For example, a width of 1200 gives
        ' 120.
        SplitContainer1.SplitterDistance = Me.Width * 0.1

        Obermenu_Export.Visible = True

        Ini = New Modul_INI(VB_Version.Datendatei)

        ' Deckblatt is read here, but no list item for it is added below.
        VB_Version.Ausdruck.Deckblatt = Ini.ReadBoolean("Ausdruck", "Deckblatt", True)
        VB_Version.Ausdruck.Vorbemerkung = Ini.ReadBoolean("Ausdruck", "Vorbemerkung", True)
        VB_Version.Ausdruck.Projektdaten = Ini.ReadBoolean("Ausdruck", "Projektdaten", True)
        VB_Version.Ausdruck.Ergebnisse = Ini.ReadBoolean("Ausdruck", "Ergebnisse", True)
        VB_Version.Ausdruck.Ergebnisgrafiken = Ini.ReadBoolean("Ausdruck", "Ergebnisgrafiken", True)
        VB_Version.Ausdruck.Strom_P5 = Ini.ReadBoolean("Ausdruck", "Strom_P5", True)
        VB_Version.Ausdruck.Warmwasser = Ini.ReadBoolean("Ausdruck", "Warmwasser", True)
        VB_Version.Ausdruck.Heizung = Ini.ReadBoolean("Ausdruck", "Heizung", True)
        VB_Version.Ausdruck.Lueftung = Ini.ReadBoolean("Ausdruck", "Lueftung", True)
        VB_Version.Ausdruck.Klima = Ini.ReadBoolean("Ausdruck", "Klima", True)
        VB_Version.Ausdruck.Bauteile_Uebersicht = Ini.ReadBoolean("Ausdruck", "Bauteile_Uebersicht", True)
        VB_Version.Ausdruck.Bauteile_Detail = Ini.ReadBoolean("Ausdruck", "Bauteile_Detail", True)
        VB_Version.Ausdruck.Mindestwaermeschutz = Ini.ReadBoolean("Ausdruck", "Mindestwaermeschutz", True)
        ' Bauteilnachweis is set to False every time and is not read from the INI file. It also
        ' gets no list item.
        VB_Version.Ausdruck.Bauteilnachweis = False
        VB_Version.Ausdruck.Nutzungsrandbedingungen = Ini.ReadBoolean("Ausdruck", "Nutzungsrandbedingungen", True)
        VB_Version.Ausdruck.EEWarmeG = Ini.ReadBoolean("Ausdruck", "EEWarmeG", True)
        VB_Version.Ausdruck.Sommerlicher_Waermeschutz = Ini.ReadBoolean("Ausdruck", "Sommerlicher_Waermeschutz", True)
        VB_Version.Ausdruck.Uebersicht_der_Normen = Ini.ReadBoolean("Ausdruck", "Uebersicht_der_Normen", True)

        ' The items and columns are cleared first, so that rebuilding does not add duplicate
        ' entries.
        ListView_Auswahl.Clear()
        ListView_Auswahl.Columns.Clear()
        ListView_Auswahl.Columns.Add(MySprache(My.Settings.Beschriftung_Auswahl), 250, HorizontalAlignment.Left)

        ListView_Auswahl.Groups.Clear()
        ' The group must exist before any item is added, because Eintrag_setzen assigns Groups(0)
        ' to every entry.
        ListView_Auswahl.Groups.Add("Key1", MySprache(My.Settings.Beschriftung_Auswahl))

        ' Each Tag holds a short code that identifies the section, for example "V" or "PD". These
        ' codes are what separate entries that share a caption.
        ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Vorbemerkung), "V", VB_Version.Ausdruck.Vorbemerkung))
        ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Projektdaten), "PD", VB_Version.Ausdruck.Projektdaten))
        ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Ergebnisse), "EG", VB_Version.Ausdruck.Ergebnisse))
        ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Auswertungen), "GR", VB_Version.Ausdruck.Ergebnisgrafiken))
        ' This entry reuses the renewable-energy caption with "Strom aus " in front. The EEWG
        ' entry further down uses the same caption without a prefix.
        ListView_Auswahl.Items.Add(Eintrag_setzen("Strom aus " & MySprache(My.Settings.Beschriftung_Erneuerbare_Energien), "P5", VB_Version.Ausdruck.Strom_P5))
        ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Warmwasser), "VW", VB_Version.Ausdruck.Warmwasser))
        ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Heizung), "VH", VB_Version.Ausdruck.Heizung))
        ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Luftaufbereitung), "VL", VB_Version.Ausdruck.Lueftung))
        ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Kuehlung), "VK", VB_Version.Ausdruck.Klima))
        ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Bauteile_Uebersicht), "BÜ", VB_Version.Ausdruck.Bauteile_Uebersicht))
        ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Bauteile_Details), "BD", VB_Version.Ausdruck.Bauteile_Detail))
        ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Mindestwaermeschutz), "MWS", VB_Version.Ausdruck.Mindestwaermeschutz))
        ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Nutzungsrandbedingungen), "NRB", VB_Version.Ausdruck.Nutzungsrandbedingungen))
        ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Erneuerbare_Energien), "EEWG", VB_Version.Ausdruck.EEWarmeG))
        ' nur anzeigen wenn WB_Sommerlicher_Waermeschutz.Aktiv = True
        If VB_Sommerlicher_Waermeschutz.Aktiv Then ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Sommerlicher_Waermeschutz), "SW", VB_Version.Ausdruck.Sommerlicher_Waermeschutz))
        ' Because the summer heat protection entry is conditional, the list holds 14 or 15 items.
        ' The norms entry is last in both cases.
        ListView_Auswahl.Items.Add(Eintrag_setzen(MySprache(My.Settings.Beschriftung_Uebersicht_Normen), "NO", VB_Version.Ausdruck.Uebersicht_der_Normen))

    End Sub

    ''' <summary>
    ''' Builds one checklist entry with the given caption, tag and check state, coloured dark blue.
    ''' It assumes ListView_Auswahl already has at least one group, because Groups.Item(0) fails on
    ''' an empty group collection.
    ''' </summary>
    Function Eintrag_setzen(ByVal Text As String, ByVal Tag As String, ByVal Checked As Boolean) As ListViewItem
        Dim Neu As ListViewItem
        Neu = New ListViewItem
        Neu.Text = Text
        Neu.Tag = Tag
        Neu.Group = ListView_Auswahl.Groups.Item(0)
        Neu.ForeColor = System.Drawing.Color.DarkBlue
        Neu.Checked = Checked

        Return Neu

    End Function

End Class
