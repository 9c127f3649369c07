' Shows the calculation results for a project and its reference building as list views and six
' charts covering primary energy, final energy and energy carriers. The constructor only styles
' the controls and sets localized captions, and it leaves the wait cursor on. Each focus or
' activation starts Timer1. Its tick runs the full calculation, fills the list views, draws all
' six charts against one shared maximum and then rescales their y axes. The refresh button repeats
' the calculation but redraws only the two primary energy charts before rescaling.
' VB_Version.Bildnummer is incremented before each drawing round and passed to every chart drawn
' in that round.
Imports System.Math
Partial Public Class Form_Projekt_18599_NWB_MZM_Ergebnisse
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Only sets up appearance and captions; no results are calculated until Timer1 first ticks.
    ''' </summary>
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me) ' Hintergrundfarbe des Formulares ändern
        Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl) 'Tabstyle für das Formular "Projekt" festlegen
        Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl_Projekt) 'Tabstyle für "Projekt" festlegen
        Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl_Referenzgebaeude) 'Tabstyle für "Referenzgebäude" festlegen

        Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Berechnungsergebnisse) ' Groupboxstyle für Berechnungsergebnisse festlegen
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Projekt) ' Groupboxstyle für Projekt festlegen
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_EE) ' Groupboxstyle für EE festlegen
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_ET) ' Groupboxstyle für ET festlegen
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Referenzgebaeude) ' Groupboxstyle für Referenzgebäude festlegen
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Ref_EE) ' Groupboxstyle für EE festlegen
        Modul_Version.GroupBoxStyle(VB_Version.Optik, Group_Ref_ET) ' Groupboxstyle für ET festlegen


        '------------------------------------------------ Alle Formularbeschriftungen anpassen---------------------------------
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Berechnungsergebnisse)
        ' Tab indices 0 to 2 require each tab control to have at least three tabs; captions come
        ' from settings keys translated through MySprache.
        UltraTabControl.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Auswertung_Projekt)
        UltraTabControl.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Auswertung_Referenzgebaeude)

        '------------------------------------------------ Beschriftung Projekt ---------------------------------
        UltraTabControl_Projekt.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Primaerenergie)
        UltraTabControl_Projekt.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Endenergie)
        UltraTabControl_Projekt.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Energietraeger)

        '------------------------------------------------ Beschriftung Referenzgebäude-------------------------------
        UltraTabControl_Referenzgebaeude.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Primaerenergie)
        UltraTabControl_Referenzgebaeude.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Endenergie)
        UltraTabControl_Referenzgebaeude.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Energietraeger)


        '---------------------------------------------------------------------------------------------------------------------
        Group_Berechnungsergebnisse.Text = MySprache(My.Settings.Beschriftung_Berechnungsergebnisse)
        Group_Projekt.Text = MySprache(My.Settings.Beschriftung_Auswertung_Projekt)
        ' The final energy and energy carrier groups reuse the caption of their parent evaluation
        ' instead of having their own.
        Group_EE.Text = MySprache(My.Settings.Beschriftung_Auswertung_Projekt)
        Group_ET.Text = MySprache(My.Settings.Beschriftung_Auswertung_Projekt)
        Group_Referenzgebaeude.Text = MySprache(My.Settings.Beschriftung_Auswertung_Referenzgebaeude)
        Group_Ref_EE.Text = MySprache(My.Settings.Beschriftung_Auswertung_Referenzgebaeude)
        Group_Ref_ET.Text = MySprache(My.Settings.Beschriftung_Auswertung_Referenzgebaeude)

        ' The wait cursor stays on until the end of Timer1_Tick, the only place that resets it.
        Me.Cursor = Cursors.WaitCursor

    End Sub


    ''' <summary>
    ''' Handles both GotFocus and Activated, so one return to the form can start the timer more than
    ''' once. The work runs from the timer rather than here, so this handler returns at once.
    ''' </summary>
    Private Sub Form_Projekt_18599_NWB_MZM_Ergebnisse_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus, MyBase.Activated
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping first means one start of the timer leads to one round of calculation and
        ' drawing, even if both events fired before the tick.
        Timer1.Stop()
        Me.Cursor = Cursors.WaitCursor


        Call Alles_Berechnen() ' Gesamte Berechnung aufrufen
        Call Alles_Berechnen() ' Gesamte Berechnung aufrufen

        ' Column sizes are set before the rows are filled.
        Call ListView_Tabellen_Abmessung()
        Call ListView_Ergebnisse_fuellen()


        Dim Hoechstwert As Single

        ' One increment per drawing round, so all six charts of this round receive the same
        ' number.
        VB_Version.Bildnummer += 1
        ' Computed once and passed to all six draw calls so the project and reference charts start
        ' on a common scale.
        Hoechstwert = Berechnung_NWB_18599_Hoechstwert_MZB()
        '-----------------------------------------------------Chart erstellen--------------------------------------------------------------------------------------------------------------------
        Chart_Projekt_Primaerenergie_zeichnen(Chart_PE, 0, VB_Version.Bildnummer, Hoechstwert)
        '-----------------------------------------------------Chart erstellen--------------------------------------------------------------------------------------------------------------------
        Chart_Referenzgebaeude_Primaerenergie_zeichnen(Chart_Ref_PE, 0, VB_Version.Bildnummer, Hoechstwert)

        '-----------------------------------------------------Chart erstellen--------------------------------------------------------------------------------------------------------------------
        Chart_Projekt_Endenergie_zeichnen(Chart_EE, 0, VB_Version.Bildnummer, Hoechstwert)
        '-----------------------------------------------------Chart erstellen--------------------------------------------------------------------------------------------------------------------
        Chart_Referenzgebaeude_Endenergie_zeichnen(Chart_Ref_EE, 0, VB_Version.Bildnummer, Hoechstwert)

        '-----------------------------------------------------Chart erstellen--------------------------------------------------------------------------------------------------------------------
        Chart_Projekt_Energietraeger_zeichnen(Chart_ET, 0, VB_Version.Bildnummer, Hoechstwert)
        '-----------------------------------------------------Chart erstellen--------------------------------------------------------------------------------------------------------------------
        Chart_Referenzgebaeude_Energietraeger_zeichnen(Chart_Ref_ET, 0, VB_Version.Bildnummer, Hoechstwert)

        ' Overwrites each chart's y axis maximum with a freshly computed peak plus five percent.
        Chart_Maximalwert_Anpassen()

        ' The cursor is reset only on this path; the refresh button never changes it.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Recalculates without the timer and redraws only the two primary energy charts, passing 0 as
    ''' the maximum. The final energy and energy carrier charts keep their earlier drawing, but
    ''' their axes are still rescaled below.
    ''' </summary>
    Private Sub Button_Aktualisieren_Click(sender As Object, e As EventArgs) Handles Button_Aktualisieren.Click
        Call Alles_Berechnen() ' Gesamte Berechnung aufrufen
        Call ListView_Tabellen_Abmessung()
        Call ListView_Ergebnisse_fuellen()
        ' Incremented once here too, so the two redrawn charts share a new number.
        VB_Version.Bildnummer += 1

        '-----------------------------------------------------Diagramm erstellen--------------------------------------------------------------------------------------------------------------------
        Chart_Projekt_Primaerenergie_zeichnen(Chart_PE, 0, VB_Version.Bildnummer, 0)
        '-----------------------------------------------------Diagramm erstellen--------------------------------------------------------------------------------------------------------------------
        Chart_Referenzgebaeude_Primaerenergie_zeichnen(Chart_Ref_PE, 0, VB_Version.Bildnummer, 0)

        Chart_Maximalwert_Anpassen()
    End Sub

    ''' <summary>
    ''' Gives all six charts the same y axis maximum, 5 percent above the peak value. For example, a
    ''' peak of 200 gives 200 + 10 = 210. A peak of 0 gives a maximum of 0.
    ''' </summary>
    Public Sub Chart_Maximalwert_Anpassen()

        Dim Hoechstwert As Single

        ' Read again rather than passed in, so the value reflects whatever was last calculated by
        ' either caller.
        Hoechstwert = Berechnung_NWB_18599_Hoechstwert_MZB()
        '------------------------------------------------------------- Chart anpassen ------------------------------------------------------------------------------
        Chart_PE.YAxis.Maximum = Hoechstwert + Hoechstwert * 0.05
        Chart_Ref_PE.YAxis.Maximum = Hoechstwert + Hoechstwert * 0.05
        Chart_EE.YAxis.Maximum = Hoechstwert + Hoechstwert * 0.05
        Chart_Ref_EE.YAxis.Maximum = Hoechstwert + Hoechstwert * 0.05
        Chart_ET.YAxis.Maximum = Hoechstwert + Hoechstwert * 0.05
        Chart_Ref_ET.YAxis.Maximum = Hoechstwert + Hoechstwert * 0.05

    End Sub
End Class
