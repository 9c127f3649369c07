' Sets up the print preview form. The constructor adapts the toolbar and menus to demo or
' development mode and fills the style list with stored style codes. Form_Load selects the code
' read from the data INI file and starts Timer1. Timer1's single tick asks whether to create the
' printout and, on Yes, shows the progress panel and starts Timer3; Button_Aktualisieren does the
' same without asking. Closing disposes the ListLabel objects and writes the selected style code
' back to the same INI key.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Projekt_4108_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    Private Druck_4108(0) As Class_Druck_4108
    ''' <summary>
    ''' These parallel arrays have an upper bound of 100, so each holds 101 entries, indexes 0 to
    ''' 100.
    ''' </summary>
    Private Datei_Vorlage(100) As String
    Private Datei_Ausgabe(100) As String
    Private Datei_Seitenzahl(100) As String
    Private Datei_Seitennummer(100) As String
    Private Datei_Bezeichnung(100) As String

    Private List_Label_Lizenz As String = "<PdbbG>"


    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.


        Me.Text = MySprache(My.Settings.Beschriftung_Drucken)

        Drucken_LL_Strings.Speicher_zuruecksetzen()
        PreviewControl_Zwischenspeicher.Visible() = False

        ' Demo builds lose the save and print buttons and the template and export menus, but
        ' development mode keeps them even when the registration says demo.
        If VB_Version.Registrierung.Demo = True And VB_Version.Entwicklung = False Then

            PreviewControl.ToolbarButtons.SaveAs = combit.Reporting.LlButtonState.Invisible
            PreviewControl.ToolbarButtons.PrintAllPages = combit.Reporting.LlButtonState.Invisible
            PreviewControl.ToolbarButtons.PrintCurrentPage = combit.Reporting.LlButtonState.Invisible
            Obermenu_Vorlage.Enabled() = False
            Obermenu_Export.Enabled() = False
        Else
        End If

        ''Entwicklungsmodus
        If VB_Version.Entwicklung = True Then
            Menu_Vorlage_Deckblatt.Visible() = True
            Menu_Vorlage_Deckblatt_Anbau.Visible() = True
            Menu_Vorlage_Deckblatt_Bauteilnachweis.Visible() = True
            Menu_Vorlage_Inhaltsverzeichnis.Visible() = True
            Menu_Vorlage_Vorbemerkung.Visible() = True
            Menu_Vorlage_Projektdaten.Visible() = True
            Menu_Vorlage_Ergebnisse.Visible() = True
            Menu_Vorlage_Ergebnisse_Anbau.Visible() = True
            Menu_Vorlage_Auswertung.Visible() = True
            Menu_Vorlage_Strom_P5.Visible() = True
            Menu_Vorlage_Bauteile_Uebersicht.Visible() = True
            Menu_Vorlage_Bauteile_Detail.Visible() = True
            Menu_Vorlage_Bauteile_Mindestwaermeschutz.Visible() = True
            Menu_Vorlage_Warmwasser.Visible() = True
            Menu_Vorlage_Heizung.Visible() = True
            Menu_Vorlage_Lueftung.Visible() = True
            Menu_Vorlage_Klima.Visible() = True
            Menu_Vorlage_EEWärmG.Visible() = True
            Menu_Vorlage_SommerlicherWaermeschutz.Visible() = True
            Menu_Vorlage_Bauteilnachweis.Visible() = True
            Menu_Vorlage_Normen.Visible() = True
            Menu_Vorlage_Energieausweis.Visible() = True
        Else
        End If

        ' Item data holds the stored style code, which differs from the list position: index 0
        ' carries code 1, index 1 code 0 and index 2 code 2, so a stored 0 selects Style 1.
        Auswahl_Style.Items.Add("ohne Kopfzeile")
        SetItemData(Auswahl_Style, 0, 1)
        Auswahl_Style.Items.Add("Style 1")
        SetItemData(Auswahl_Style, 1, 0)
        Auswahl_Style.Items.Add("Style 2")
        SetItemData(Auswahl_Style, 2, 2)

        ListView_fuellen()

        FormHintergrundFarbe(VB_Version.Optik, Me)
    End Sub


    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        Me.Visible = True
        Cursor.Current = System.Windows.Forms.Cursors.Default

        Dim datei_ini As New Modul_INI(VB_Version.Datendatei)
        ' When the key is missing this defaults to 0, which maps to the Style 1 entry.
        VB_Version.Style = datei_ini.ReadSingle("Daten", "Style", "0")

        ' If no item carries the stored code, the selection stays unset.
        For i = 0 To Auswahl_Style.Items.Count - 1
            If GetItemData(Auswahl_Style, i) = VB_Version.Style Then
                Auswahl_Style.SelectedIndex() = i
            End If
        Next
        ' Starting the prompt from a timer lets the form appear before the message box opens.
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The timer is stopped first so the prompt appears only once.
        Timer1.Stop()

        Dim Ergebnis As Single

        Ergebnis = MsgBox(MySprache(My.Settings.Meldung_Ausdruck_erstellen), MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))

        If Ergebnis = MsgBoxResult.No Then

        Else
            Panel_Druckvorgang.Visible = True
            Text_Druckvorgang.Text = "Ausdruck wird erstellt."
            Circular_Druckvorgang.IsRunning() = True
            Timer3.Start()

        End If
    End Sub


    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)

        ' Objekte vom Typ ListLabel und ListLabelPreviewControl dispozieren
        ListLabel_SE.Dispose()
        PreviewControl.Dispose()

        ' This reads the code from item data, not the index, so the value written matches what
        ' Form_Load looks up.
        VB_Version.Style = GetItemData(Auswahl_Style, Auswahl_Style.SelectedIndex)
        Dim datei_ini As New Modul_INI(VB_Version.Datendatei)
        datei_ini.Write("Daten", "Style", VB_Version.Style.ToString)
    End Sub

    Private Sub Button_Aktualisieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Aktualisieren.Click
        ' These are the same steps as answering Yes in Timer1_Tick, without the question, and the
        ' cursor returns to default as soon as Timer3 is started.
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Panel_Druckvorgang.Visible = True
        Text_Druckvorgang.Text = "Ausdruck wird erstellt."
        Circular_Druckvorgang.IsRunning() = True
        Timer3.Start()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

End Class
