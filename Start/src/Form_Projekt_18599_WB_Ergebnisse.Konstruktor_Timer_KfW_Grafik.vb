' Shows the building-energy results form: the constructor applies the look chosen in
' VB_Version.Optik and sets every tab and group caption through MySprache from stored settings.
' Whenever the form gains focus or is activated, a timer is started, and its first tick does all
' the heavy work once the window is already visible. That tick runs the calculation, fills the
' lists, takes one maximum value from Berechnung_WB_18599_Hoechstwert and hands it to all six
' chart routines, draws the two overview lists, and finally loads the KfW graphic. The shared
' state is VB_Version.Bildnummer and the results held in VB_Allgemein.
Imports C1.Win.C1FlexGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win
Imports combit.ListLabel27
Imports Infragistics.Win.UltraWinExplorerBar

Partial Public Class Form_Projekt_18599_WB_Ergebnisse
    Inherits System.Windows.Forms.Form


#Region "Anfang"
    ' ******************************************************************************************************************
    ' ******************************************************************************************************************
    ' ************************************** Anfang ********************************************************************
    ' ******************************************************************************************************************
    ' ******************************************************************************************************************
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' These styling calls must follow InitializeComponent, because the controls they change
        ' only exist after it has run.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        TabStyle(VB_Version.Optik, UltraTabControl_Projekt)
        TabStyle(VB_Version.Optik, UltraTabControl_Referenzgebaeude)
        GroupBoxStyle(VB_Version.Optik, Group_Berechnungsergebnisse)
        GroupBoxStyle(VB_Version.Optik, Group_Projekt)
        GroupBoxStyle(VB_Version.Optik, Group_Referenzgebaeude)


        ' Tabs are addressed by fixed index, so this control must hold at least three tabs in this
        ' order, or the index access throws.
        With UltraTabControl

            .Tabs(0).Text = MySprache(My.Settings.Beschriftung_Berechnungsergebnisse)
            .Tabs(1).Text = MySprache(My.Settings.Beschriftung_Auswertung_Projekt)
            .Tabs(2).Text = MySprache(My.Settings.Beschriftung_Auswertung_Referenzgebaeude)
        End With
        ' The project and reference tab controls get identical captions for tabs 0 to 3, so both
        ' need at least four tabs in the same order.
        With UltraTabControl_Projekt
            .Tabs(0).Text = MySprache(My.Settings.Beschriftung_Primaerenergie)
            .Tabs(1).Text = MySprache(My.Settings.Beschriftung_Endenergie)
            .Tabs(2).Text = MySprache(My.Settings.Beschriftung_Energietraeger)
            .Tabs(3).Text = MySprache(My.Settings.Beschriftung_Uebersicht)
        End With
        With UltraTabControl_Referenzgebaeude
            .Tabs(0).Text = MySprache(My.Settings.Beschriftung_Primaerenergie)
            .Tabs(1).Text = MySprache(My.Settings.Beschriftung_Endenergie)
            .Tabs(2).Text = MySprache(My.Settings.Beschriftung_Energietraeger)
            .Tabs(3).Text = MySprache(My.Settings.Beschriftung_Uebersicht)
        End With
        With Group_Berechnungsergebnisse
            .Text = MySprache(My.Settings.Beschriftung_Berechnungsergebnisse)
        End With
        With Group_Projekt
            .Text = MySprache(My.Settings.Beschriftung_Auswertung_Projekt)
        End With
        ' The energy and carrier groups on the project side reuse the project-evaluation caption,
        ' so all project groups read the same.
        With Group_EE
            .Text = MySprache(My.Settings.Beschriftung_Auswertung_Projekt)
        End With
        With Group_ET
            .Text = MySprache(My.Settings.Beschriftung_Auswertung_Projekt)
        End With
        With Group_Referenzgebaeude
            .Text = MySprache(My.Settings.Beschriftung_Auswertung_Referenzgebaeude)
        End With
        ' The reference groups likewise share the reference-evaluation caption.
        With Group_Ref_EE
            .Text = MySprache(My.Settings.Beschriftung_Auswertung_Referenzgebaeude)
        End With
        With Group_Ref_ET
            .Text = MySprache(My.Settings.Beschriftung_Auswertung_Referenzgebaeude)
        End With


    End Sub

    ''' <summary>
    ''' One handler serves both GotFocus and Activated, so each return to the form re-arms the timer
    ''' and redraws the results from the current data.
    ''' </summary>
    Private Sub Form_Projekt_18599_WB_Ergebnisse_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus, Me.Activated
        Me.Timer1.Start()
    End Sub

    ''' <summary>
    ''' Runs from the timer rather than the constructor, so the form is shown before the calculation
    ''' and chart drawing start.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick


        ' Stopping first makes the refresh one-shot per activation; without it the whole
        ' calculation and redraw would repeat at every timer interval.
        Timer1.Stop()

        ' The calculation is run twice in a row before any display is filled.
        Alles_Berechnen()

        Alles_Berechnen()

        ' The list column sizes are set before filling, so the filled rows use the final layout.
        ListView_Tabellen_Abmessung()

        ListView_Ergebnisse_fuellen()

        ' Computed once and passed unchanged to all six chart calls below, so each chart of this
        ' refresh receives the same maximum.
        Dim Hoechstwert As Single = Berechnung_WB_18599_Hoechstwert()

        ' Incremented once per tick, so all six charts drawn in this refresh get the same image
        ' number, one higher than in the previous refresh. The overview lists then reuse one
        ' routine for both lists and differ only in the second argument, 4 versus 5.
        VB_Version.Bildnummer += 1

        ' ******************************************************************************************************************
        ' Projektgebäude--Primärenergie
        Chart_Projekt_Primaerenergie_zeichnen(Chart_PE, 2, VB_Version.Bildnummer, Hoechstwert)
        ' ******************************************************************************************************************
        ' Referenzgebäude--Primärenergie
        Chart_Referenzgebaeude_Primaerenergie_zeichnen(Chart_Ref_PE, 2, VB_Version.Bildnummer, Hoechstwert)
        ' ******************************************************************************************************************
        ' Projektgebäude--Endenergie
        Chart_Projekt_Endenergie_zeichnen(Chart_EE, 2, VB_Version.Bildnummer, Hoechstwert)
        ' ******************************************************************************************************************
        ' Referenzgebäude--Endenergie
        Chart_Referenzgebaeude_Endenergie_zeichnen(Chart_Ref_EE, 2, VB_Version.Bildnummer, Hoechstwert)
        ' ******************************************************************************************************************
        ' Projektgebäude--Energieträger
        Chart_Projekt_Energietraeger_zeichnen(Chart_ET, 2, VB_Version.Bildnummer, Hoechstwert)
        ' ******************************************************************************************************************
        ' Referenzgebäude--Energieträger
        Chart_Referenzgebaeude_Energietraeger_zeichnen(Chart_Ref_ET, 2, VB_Version.Bildnummer, Hoechstwert)
        ' ******************************************************************************************************************
        ' ******************************************************************************************************************


        '--------------------------------------------------------------------------------------------
        '-- Übersicht  Projektgebäude------------------------------------------------------------
        Listview_Projekt_vorbereiten(ListView_Projekt)
        '--------------------------------------------------------------------------------------------
        '-- Übersicht  Referenzgebäude------------------------------------------------------------
        Listview_Projekt_vorbereiten(ListView_Referenzgebaeude)
        '--------------------------------------------------------------------------------------------
        Listview_Projekt_zeichnen(ListView_Projekt, 4, 0)
        '--------------------------------------------------------------------------------------------
        '-- Übersicht  Referenzgebäude------------------------------------------------------------
        Listview_Projekt_zeichnen(ListView_Referenzgebaeude, 5, 0)
        '--------------------------------------------------------------------------------------------
        Chart_Maximalwert_Anpassen()
        '--------------------------------------------------------------------------------------------


        ' Auswertung Grafik KfW_WB
        Auswertung_KfW_Grafik()

    End Sub
#End Region

#Region "Button"
    ' ******************************************************************************************************************
    ' ******************************************************************************************************************
    ' ************************************** Button ********************************************************************
    ' ******************************************************************************************************************
    ' ******************************************************************************************************************
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        ' The results are recalculated once more before closing, so the stored values match the
        ' latest inputs even if no tick has run since they changed.
        Alles_Berechnen()
        Me.Close()
    End Sub
#End Region

    ' ******************************************************************************************************************
    ' ******************************************************************************************************************
    ' ************************************** Sub ***********************************************************************
    ' ******************************************************************************************************************
    ' ******************************************************************************************************************
#Region "Auswertung KfW Grafik"
    ''' <summary>
    ''' Copies the KfW assessment results from VB_Allgemein into Grafik_KfW_WB_4108 and redraws it.
    ''' It runs last in the tick, so it reads the values the calculation just produced.
    ''' </summary>
    Private Sub Auswertung_KfW_Grafik()
        With Grafik_KfW_WB_4108
            ' The calculation occasion and the energy-law setting are passed to the graphic as
            ' integer codes via CInt.
            .Art = CInt(VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung)
            .EnEV = CInt(VB_Allgemein.Wohnbau_Allgemein.Energiegesetz)
            ' The primary-energy pair is the actual (vorh) versus the permitted (zul) yearly
            ' value, taken from the same KfW result.
            .Wert_PE_vorh = VB_Allgemein.Bewertung.KfW.Q_p_vorh_Jahr
            .Wert_PE_zul = VB_Allgemein.Bewertung.KfW.Q_p_zul_Jahr
            ' The HT pair follows the same actual-versus-permitted pattern.
            .Wert_HT_vorh = VB_Allgemein.Bewertung.KfW.HT_vorh
            .Wert_HT_zul = VB_Allgemein.Bewertung.KfW.HT_zul
            ' The redraw is triggered only after all six properties are set, so it never draws a
            ' mix of old and new values.
            .Grafik_Aktualisieren()
        End With
    End Sub
#End Region

End Class
