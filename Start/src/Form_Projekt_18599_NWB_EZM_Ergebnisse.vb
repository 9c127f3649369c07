' Shows the calculation results for a project and its reference building in tabs that hold charts
' and list views. The constructor styles the form, tabs and group boxes and sets tab and group
' captions through MySprache from settings keys. Each focus or activation starts Timer1. Its tick
' stops the timer, recalculates, fills the lists, draws six charts with one shared maximum and
' picture number, and finally adjusts the chart maxima. The OK button recalculates once more and
' closes the form.
Partial Public Class Form_Projekt_18599_NWB_EZM_Ergebnisse
    Inherits System.Windows.Forms.Form

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        ' Styling must come after InitializeComponent, because the controls it targets are only
        ' created there.
        TabStyle(VB_Version.Optik, UltraTabControl)
        TabStyle(VB_Version.Optik, UltraTabControl_Projekt)
        TabStyle(VB_Version.Optik, UltraTabControl_Referenzgebaeude)
        GroupBoxStyle(VB_Version.Optik, Group_Berechnungsergebnisse)
        GroupBoxStyle(VB_Version.Optik, Group_Projekt)
        GroupBoxStyle(VB_Version.Optik, Group_Referenzgebaeude)

        ' Tab indexes follow the designer's tab order, and each caption comes from a settings key
        ' translated by MySprache, so a reordered tab would get the wrong caption.
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Berechnungsergebnisse) 'Berechnungsergebnisse
        UltraTabControl.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Auswertung_Projekt) 'Auswertung Projekt (00_Projekt)
        UltraTabControl.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Auswertung_Referenzgebaeude) 'Auswertung Referenzgebäude (01_Referenzgebäude)

        UltraTabControl_Projekt.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Primaerenergie) 'Primärenergie (00_PE)
        UltraTabControl_Projekt.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Endenergie) 'Endenergie (00_EE)
        UltraTabControl_Projekt.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Energietraeger) 'Energieträger (00_ET)
        UltraTabControl_Projekt.Tabs(3).Text = MySprache(My.Settings.Beschriftung_Uebersicht) 'Übersicht (00_Übersicht)

        UltraTabControl_Referenzgebaeude.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Primaerenergie) 'Primärenergie (00_PE)
        UltraTabControl_Referenzgebaeude.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Endenergie) 'Endenergie (00_EE)
        UltraTabControl_Referenzgebaeude.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Energietraeger) 'Energieträger (00_ET)
        UltraTabControl_Referenzgebaeude.Tabs(3).Text = MySprache(My.Settings.Beschriftung_Uebersicht) 'Übersicht (00_Übersicht)

        Group_Berechnungsergebnisse.Text = MySprache(My.Settings.Beschriftung_Berechnungsergebnisse) 'Berechnungsergebnisse
        Group_Projekt.Text = MySprache(My.Settings.Beschriftung_Auswertung_Projekt) 'Auswertung Projekt (00_Projekt)
        ' The energy-demand and energy-carrier groups reuse the project caption, just as
        ' Group_Ref_EE and Group_Ref_ET reuse the reference-building caption below.
        Group_EE.Text = MySprache(My.Settings.Beschriftung_Auswertung_Projekt) 'Auswertung Projekt (00_Projekt)
        Group_ET.Text = MySprache(My.Settings.Beschriftung_Auswertung_Projekt) 'Auswertung Projekt (00_Projekt)
        Group_Referenzgebaeude.Text = MySprache(My.Settings.Beschriftung_Auswertung_Referenzgebaeude) 'Auswertung Referenzgebäude (01_Referenzgebäude)
        Group_Ref_EE.Text = MySprache(My.Settings.Beschriftung_Auswertung_Referenzgebaeude) 'Auswertung Referenzgebäude (01_Referenzgebäude)
        Group_Ref_ET.Text = MySprache(My.Settings.Beschriftung_Auswertung_Referenzgebaeude) 'Auswertung Referenzgebäude (01_Referenzgebäude)
    End Sub

    Private Sub Form_Projekt_18599_NWB_EZM_Ergebnisse_GotFocus(sender As Object, e As EventArgs) Handles MyBase.GotFocus, MyBase.Activated
        ' Both events can fire together, but starting a timer that is already running changes
        ' nothing, so they lead to a single refresh on the next tick, after the form has been
        ' shown.
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping first makes the timer one-shot, so the refresh does not repeat every interval.
        Timer1.Stop()

        'Berechnung aktualisieren
        Alles_Berechnen()
        Alles_Berechnen()

        ListView_Tabellen_Abmessung()
        ListView_Ergebnisse_fuellen()
        ' Computed once and passed to all six chart calls, so the project and reference charts
        ' share one value.
        Dim Hoechstwert_EZB As Single = Berechnung_NWB_18599_Hoechstwert_EZB()

        ' Incremented once per refresh, and all six charts receive the same new number.
        VB_Version.Bildnummer += 1

        Chart_Projekt_Primaerenergie_zeichnen(Chart_PE, 1, VB_Version.Bildnummer, Hoechstwert_EZB)
        Chart_Referenzgebaeude_Primaerenergie_zeichnen(Chart_Ref_PE, 1, VB_Version.Bildnummer, Hoechstwert_EZB)

        Chart_Projekt_Endenergie_zeichnen(Chart_EE, 1, VB_Version.Bildnummer, Hoechstwert_EZB)
        Chart_Referenzgebaeude_Endenergie_zeichnen(Chart_Ref_EE, 1, VB_Version.Bildnummer, Hoechstwert_EZB)

        Chart_Projekt_Energietraeger_zeichnen(Chart_ET, 1, VB_Version.Bildnummer, Hoechstwert_EZB)
        Chart_Referenzgebaeude_Energietraeger_zeichnen(Chart_Ref_ET, 1, VB_Version.Bildnummer, Hoechstwert_EZB)

        Listview_Projekt_vorbereiten(ListView_Projekt)
        Listview_Projekt_vorbereiten(ListView_Referenzgebaeude)

        ' The project and reference lists are filled by the same routine and differ only in the
        ' second argument, 2 or 3.
        Listview_Projekt_zeichnen(ListView_Projekt, 2, 0)
        Listview_Projekt_zeichnen(ListView_Referenzgebaeude, 3, 0)

        ' Runs after every chart has been drawn.
        Chart_Maximalwert_Anpassen()
    End Sub

    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        'Berechnung aktualisieren
        Alles_Berechnen()

        ' Only the recalculation happens here, and the lists and charts are not redrawn before
        ' closing.
        Me.Close()
    End Sub
End Class
