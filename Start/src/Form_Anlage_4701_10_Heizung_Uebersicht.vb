' Shows a heating overview in five tabs: the system graphic, then heat and auxiliary energy for
' the project and for the reference building. When the form is focused or activated, a timer
' starts. Its tick stops the timer, runs Alles_Berechnen twice, then calls Grafik_Aktualisieren.
' That method copies fields from the shared VB_Allgemein.Wohnbau data into five user controls and
' calls Aktualisieren on each one. Data only flows from the shared model into the controls;
' nothing shown here writes back. The Edit menu opens the detail form, where the inputs are
' edited.
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Win.UltraWinGrid
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports DLL_Structure
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid
Imports System.Data
Imports System.Drawing.Printing


Public Class Form_Anlage_4701_10_Heizung_Uebersicht

    Public Konstante As Class_Structure.VarKonstante

    ''' <summary>
    ''' InitializeComponent has to run first, because the tab control and the menu exist only after
    ''' it. The tab labels then index Tabs(0) to Tabs(4), so the designer must provide at least five
    ''' tabs or the constructor throws.
    ''' </summary>
    Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        FormHintergrundFarbe(VB_Version.Optik, Me) ' Startet die Prozedur zum Setzen der Hintergrundfarbe des Formulars
        TabStyle(VB_Version.Optik, UltraTabControl) ' Startet die Prozedur zum Setzen der Hintergrundfarbe der Registerkarte
        ' Each label is looked up through MySprache from a settings key. Tabs 1 and 2 add the
        ' project key in parentheses and tabs 3 and 4 add the reference-building key, giving for
        ' example "<heat> (<project>)".
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Anlagengrafik)
        UltraTabControl.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Waerme) & " (" & MySprache(My.Settings.Beschriftung_Projekt) & ")"
        UltraTabControl.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Projekt) & ")"
        UltraTabControl.Tabs(3).Text = MySprache(My.Settings.Beschriftung_Waerme) & " (" & MySprache(My.Settings.Beschriftung_Referenzgebaeude) & ")"
        UltraTabControl.Tabs(4).Text = MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Referenzgebaeude) & ")"
        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Bearbeiten)

    End Sub

    ''' <summary>
    ''' Handles both GotFocus and Activated, and only starts the timer. The recalculation is
    ''' therefore deferred to a later tick instead of running inside the activation event. Returning
    ''' from the detail form re-activates this form, which refreshes the results.
    ''' </summary>
    Private Sub Form_Anlage_4701_10_Heizung_Uebersicht_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.GotFocus, MyBase.Activated

        Timer1.Start() ' Zeitschaltuhr startet

    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Stopping first makes the timer a one-shot. Without this, calculation and redraw would
        ' repeat on every interval until the form lost focus.
        Timer1.Stop()

        ' The full calculation runs twice in a row before anything is displayed, so the controls
        ' read the results left by the second pass.
        Alles_Berechnen()

        '--------------------------------------------------------
        Alles_Berechnen()

        ' Has to follow the calculation, because Grafik_Aktualisieren only copies finished results
        ' and computes nothing.
        Grafik_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Only forwards to the base class; closing is never cancelled or extended here.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As CancelEventArgs)
        MyBase.OnClosing(e)

    End Sub

    ''' <summary>
    ''' Uses the default instance of the detail form as an MDI child of the master form, with a
    ''' caption taken from the language settings. Show followed by Select brings it to the front
    ''' even if it is already open.
    ''' </summary>
    Private Sub MenuBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuBearbeiten.Click
        Form_Anlage_4701_10_Heizung_Detail.MdiParent = VB_Version.Masterformular
        Form_Anlage_4701_10_Heizung_Detail.Text = MySprache(My.Settings.Beschriftung_Heizung)
        Form_Anlage_4701_10_Heizung_Detail.Show()
        Form_Anlage_4701_10_Heizung_Detail.Select()
    End Sub


    ''' <summary>
    ''' Fills the three groups of controls in a fixed order: the graphic from Heizung(0), the
    ''' project controls from Ergebnisse_Projekt.Q_H(0) and the reference controls from
    ''' Ergebnisse_Referenzgebaeude.Q_H(0). Only index 0 of each array is read, so any further
    ''' entries are never displayed.
    ''' </summary>
    Private Sub Grafik_Aktualisieren()

        With VB_Allgemein.Wohnbau.Heizung(0)

            '-----------------Grafik Bestand-----------------------------------------------
            Steuerelement_Heizung_4701_Grafik1.Uebergabe_Berechnung = .q_h_ce_verfahren
            ' The graphic receives the chosen method and options for each stage: transfer (ce),
            ' distribution (d), storage (s) and generation (g), with up to three generators.
            Steuerelement_Heizung_4701_Grafik1.Uebergabe_System = .q_h_ce_Uebergabesystem
            Steuerelement_Heizung_4701_Grafik1.Uebergabe_Regelung = .q_h_ce_Regelung


            Steuerelement_Heizung_4701_Grafik1.Verteilung_Berechnung = .q_h_d_verfahren
            Steuerelement_Heizung_4701_Grafik1.Verteilung_Versorgung = .q_h_d_Versorgung
            Steuerelement_Heizung_4701_Grafik1.Verteilung_Systemtemperatur = .q_h_d_Systemtemperatur

            Steuerelement_Heizung_4701_Grafik1.Speicherung_vorhanden = .q_h_s_kein_Speicher
            Steuerelement_Heizung_4701_Grafik1.Speicherung_Berechnung = .q_h_s_verfahren

            Steuerelement_Heizung_4701_Grafik1.Erzeuger_Berechnung = .q_h_g_verfahren
            Steuerelement_Heizung_4701_Grafik1.Erzeuger_3 = .q_h_g_Erzeuger_3
            Steuerelement_Heizung_4701_Grafik1.Erzeuger_2 = .q_h_g_Erzeuger_2
            Steuerelement_Heizung_4701_Grafik1.Erzeuger_1 = .q_h_g_Erzeuger_1

            ' All properties are set before Aktualisieren, so the control redraws once with a
            ' complete set of values.
            Steuerelement_Heizung_4701_Grafik1.Aktiv = True

            ' Every control gets the same temporary data path just before its Aktualisieren call.
            Steuerelement_Heizung_4701_Grafik1.DatenPfad = VB_Version.DatenPfadTemp
            Steuerelement_Heizung_4701_Grafik1.Aktualisieren()
            '-----------------Grafik Bestand-----------------------------------------------

        End With

        '-----------------Steuerelement Heizung-----------------------------------------------
        With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_H(0)

            ' A fixed German label that does not go through MySprache, unlike the tab captions.
            Steuerelement_Heizung_4701_Waerme1.Bezeichnung = "Projekt"

            Steuerelement_Heizung_4701_Waerme1.ANutz = .Nutzflaeche
            ' Q_h and Q_h_m2 come from the result object itself rather than from Q_H(0). q_H_TW
            ' and q_H_L are taken from the first Q_W and Q_V entries, so this control combines
            ' data from three result arrays.
            Steuerelement_Heizung_4701_Waerme1.Q_h = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_h_a
            Steuerelement_Heizung_4701_Waerme1.Q_h_m2 = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_h_m2
            Steuerelement_Heizung_4701_Waerme1.q_H_TW = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(0).q_H_TW
            Steuerelement_Heizung_4701_Waerme1.q_H_L = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_V(0).q_H_L

            ' The loss or demand value for each stage, in the same ce, d, s order as the graphic,
            ' plus q_H_Outg.
            Steuerelement_Heizung_4701_Waerme1.q_H_ce = .q_H_ce
            Steuerelement_Heizung_4701_Waerme1.q_H_d = .q_H_d
            Steuerelement_Heizung_4701_Waerme1.q_H_s = .q_H_s
            Steuerelement_Heizung_4701_Waerme1.q_H_Outg = .q_H_Outg

            ' Generator values come in matching triples indexed 1 to 3: share, expenditure factor,
            ' final energy, factor and primary energy. Each index has to stay aligned with the
            ' same generator across every group.
            Steuerelement_Heizung_4701_Waerme1.Anteil_H_g_1 = .Anteil_H_g_1
            Steuerelement_Heizung_4701_Waerme1.Anteil_H_g_2 = .Anteil_H_g_2
            Steuerelement_Heizung_4701_Waerme1.Anteil_H_g_3 = .Anteil_H_g_3

            Steuerelement_Heizung_4701_Waerme1.e_H_g_1 = .e_H_g_1
            Steuerelement_Heizung_4701_Waerme1.e_H_g_2 = .e_H_g_2
            Steuerelement_Heizung_4701_Waerme1.e_H_g_3 = .e_H_g_3
            '------------------------
            Steuerelement_Heizung_4701_Waerme1.q_H_E = .q_H_E
            Steuerelement_Heizung_4701_Waerme1.q_H_E_1 = .q_H_E_1
            Steuerelement_Heizung_4701_Waerme1.q_H_E_2 = .q_H_E_2
            Steuerelement_Heizung_4701_Waerme1.q_H_E_3 = .q_H_E_3

            Steuerelement_Heizung_4701_Waerme1.q_H_fP_1 = .q_H_fP_1
            Steuerelement_Heizung_4701_Waerme1.q_H_fP_2 = .q_H_fP_2
            Steuerelement_Heizung_4701_Waerme1.q_H_fP_3 = .q_H_fP_3

            Steuerelement_Heizung_4701_Waerme1.q_H_P = .q_H_P
            Steuerelement_Heizung_4701_Waerme1.q_H_P_1 = .q_H_P_1
            Steuerelement_Heizung_4701_Waerme1.q_H_P_2 = .q_H_P_2
            Steuerelement_Heizung_4701_Waerme1.q_H_P_3 = .q_H_P_3

            ' The factor names are passed as text so the control can label the three generator
            ' rows.
            Steuerelement_Heizung_4701_Waerme1.q_H_fP_Name_1 = .q_H_fP_Name_1
            Steuerelement_Heizung_4701_Waerme1.q_H_fP_Name_2 = .q_H_fP_Name_2
            Steuerelement_Heizung_4701_Waerme1.q_H_fP_Name_3 = .q_H_fP_Name_3

            Steuerelement_Heizung_4701_Waerme1.DatenPfad = VB_Version.DatenPfadTemp
            Steuerelement_Heizung_4701_Waerme1.Aktualisieren()

            '-----------------Steuerelement Hilfsenergie-----------------------------------------------
            Steuerelement_Heizung_4701_Hilfsenergie1.q_H_ce_HE = .q_H_ce_HE
            Steuerelement_Heizung_4701_Hilfsenergie1.q_H_d_HE = .q_H_d_HE
            Steuerelement_Heizung_4701_Hilfsenergie1.q_H_s_HE = .q_H_s_HE

            Steuerelement_Heizung_4701_Hilfsenergie1.Anteil_H_g_1 = .Anteil_H_g_1
            Steuerelement_Heizung_4701_Hilfsenergie1.Anteil_H_g_2 = .Anteil_H_g_2
            Steuerelement_Heizung_4701_Hilfsenergie1.Anteil_H_g_3 = .Anteil_H_g_3

            Steuerelement_Heizung_4701_Hilfsenergie1.q_H_g_HE_1 = .q_H_g_HE_1
            Steuerelement_Heizung_4701_Hilfsenergie1.q_H_g_HE_2 = .q_H_g_HE_2
            Steuerelement_Heizung_4701_Hilfsenergie1.q_H_g_HE_3 = .q_H_g_HE_3
            '------------------------
            Steuerelement_Heizung_4701_Hilfsenergie1.q_H_HE_E = .q_H_HE_E
            Steuerelement_Heizung_4701_Hilfsenergie1.q_H_HE_fP = .q_H_HE_fP
            Steuerelement_Heizung_4701_Hilfsenergie1.q_H_HE_P = .q_H_HE_P

            Steuerelement_Heizung_4701_Hilfsenergie1.q_H_fP_Name_HE = .q_H_fP_Name_HE
            Steuerelement_Heizung_4701_Hilfsenergie1.DatenPfad = VB_Version.DatenPfadTemp
            Steuerelement_Heizung_4701_Hilfsenergie1.Aktualisieren()
            '-----------------Steuerelement Heizung-----------------------------------------------

        End With

        '-----------------Steuerelement Heizung-----------------------------------------------
        With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_H(0)

            ' The reference-building block mirrors the project block field by field, differing
            ' only in the source object and the label. Any mapping change in one block needs the
            ' same change in the other, or the two tabs stop being comparable.
            Steuerelement_Heizung_4701_Waerme2.Bezeichnung = "Referenzgebäude"

            Steuerelement_Heizung_4701_Waerme2.ANutz = .Nutzflaeche
            Steuerelement_Heizung_4701_Waerme2.Q_h = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_h_a
            Steuerelement_Heizung_4701_Waerme2.Q_h_m2 = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_h_m2
            Steuerelement_Heizung_4701_Waerme2.q_H_TW = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_W(0).q_H_TW
            Steuerelement_Heizung_4701_Waerme2.q_H_L = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_V(0).q_H_L

            Steuerelement_Heizung_4701_Waerme2.q_H_ce = .q_H_ce
            Steuerelement_Heizung_4701_Waerme2.q_H_d = .q_H_d
            Steuerelement_Heizung_4701_Waerme2.q_H_s = .q_H_s
            Steuerelement_Heizung_4701_Waerme2.q_H_Outg = .q_H_Outg

            Steuerelement_Heizung_4701_Waerme2.Anteil_H_g_1 = .Anteil_H_g_1
            Steuerelement_Heizung_4701_Waerme2.Anteil_H_g_2 = .Anteil_H_g_2
            Steuerelement_Heizung_4701_Waerme2.Anteil_H_g_3 = .Anteil_H_g_3

            Steuerelement_Heizung_4701_Waerme2.e_H_g_1 = .e_H_g_1
            Steuerelement_Heizung_4701_Waerme2.e_H_g_2 = .e_H_g_2
            Steuerelement_Heizung_4701_Waerme2.e_H_g_3 = .e_H_g_3
            '------------------------
            Steuerelement_Heizung_4701_Waerme2.q_H_E = .q_H_E
            Steuerelement_Heizung_4701_Waerme2.q_H_E_1 = .q_H_E_1
            Steuerelement_Heizung_4701_Waerme2.q_H_E_2 = .q_H_E_2
            Steuerelement_Heizung_4701_Waerme2.q_H_E_3 = .q_H_E_3

            Steuerelement_Heizung_4701_Waerme2.q_H_fP_1 = .q_H_fP_1
            Steuerelement_Heizung_4701_Waerme2.q_H_fP_2 = .q_H_fP_2
            Steuerelement_Heizung_4701_Waerme2.q_H_fP_3 = .q_H_fP_3

            Steuerelement_Heizung_4701_Waerme2.q_H_P = .q_H_P
            Steuerelement_Heizung_4701_Waerme2.q_H_P_1 = .q_H_P_1
            Steuerelement_Heizung_4701_Waerme2.q_H_P_2 = .q_H_P_2
            Steuerelement_Heizung_4701_Waerme2.q_H_P_3 = .q_H_P_3

            Steuerelement_Heizung_4701_Waerme2.q_H_fP_Name_1 = .q_H_fP_Name_1
            Steuerelement_Heizung_4701_Waerme2.q_H_fP_Name_2 = .q_H_fP_Name_2
            Steuerelement_Heizung_4701_Waerme2.q_H_fP_Name_3 = .q_H_fP_Name_3

            Steuerelement_Heizung_4701_Waerme2.DatenPfad = VB_Version.DatenPfadTemp
            Steuerelement_Heizung_4701_Waerme2.Aktualisieren()

            '-----------------Steuerelement Hilfsenergie-----------------------------------------------
            Steuerelement_Heizung_4701_Hilfsenergie2.q_H_ce_HE = .q_H_ce_HE
            Steuerelement_Heizung_4701_Hilfsenergie2.q_H_d_HE = .q_H_d_HE
            Steuerelement_Heizung_4701_Hilfsenergie2.q_H_s_HE = .q_H_s_HE

            Steuerelement_Heizung_4701_Hilfsenergie2.Anteil_H_g_1 = .Anteil_H_g_1
            Steuerelement_Heizung_4701_Hilfsenergie2.Anteil_H_g_2 = .Anteil_H_g_2
            Steuerelement_Heizung_4701_Hilfsenergie2.Anteil_H_g_3 = .Anteil_H_g_3

            Steuerelement_Heizung_4701_Hilfsenergie2.q_H_g_HE_1 = .q_H_g_HE_1
            Steuerelement_Heizung_4701_Hilfsenergie2.q_H_g_HE_2 = .q_H_g_HE_2
            Steuerelement_Heizung_4701_Hilfsenergie2.q_H_g_HE_3 = .q_H_g_HE_3
            '------------------------
            Steuerelement_Heizung_4701_Hilfsenergie2.q_H_HE_E = .q_H_HE_E
            Steuerelement_Heizung_4701_Hilfsenergie2.q_H_HE_fP = .q_H_HE_fP
            Steuerelement_Heizung_4701_Hilfsenergie2.q_H_HE_P = .q_H_HE_P

            Steuerelement_Heizung_4701_Hilfsenergie2.q_H_fP_Name_HE = .q_H_fP_Name_HE
            Steuerelement_Heizung_4701_Hilfsenergie2.DatenPfad = VB_Version.DatenPfadTemp
            ' This is the last refresh, so once the method returns, all five tabs reflect the same
            ' calculation pass.
            Steuerelement_Heizung_4701_Hilfsenergie2.Aktualisieren()
            '-----------------Steuerelement Heizung-----------------------------------------------

        End With

    End Sub

End Class
