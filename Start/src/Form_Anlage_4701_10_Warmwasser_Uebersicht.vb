''' <summary>
''' Shows the hot water results in five tabs: a system graphic, then heat and auxiliary energy
''' panels for the project and for the reference building. Whenever the form gains focus or is
''' activated, a timer is started. Its tick stops the timer, runs the full calculation twice and
''' then calls Grafik_Aktualisieren. Grafik_Aktualisieren copies values from the shared
''' VB_Allgemein.Wohnbau data into each panel control and makes each panel redraw. Only entry 0 of
''' the hot water input array and of both result arrays is read. The edit menu opens the separate
''' detail form inside the master window.
''' </summary>
Public Class Form_Anlage_4701_10_Warmwasser_Uebersicht
    Public Konstante As DLL_Structure.Class_Structure.VarKonstante

    ''' <summary>
    ''' Applies the version-dependent look and sets the tab captions from translated labels. Tab
    ''' indices 0 to 4 must match the designer's tab order: graphic, heat (project), auxiliary
    ''' energy (project), heat (reference building), auxiliary energy (reference building).
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)
        ' Uses the same VB_Version.Optik value as the background colour, so the tabs follow the
        ' form's style.
        Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl)

        UltraTabControl.Tabs(0).Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Anlagengrafik)
        ' Each caption joins two translated labels. For example, if the labels translate to "Heat"
        ' and "Project", tab 1 reads "Heat (Project)".
        UltraTabControl.Tabs(1).Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Waerme) & " (" & Modul_Sprache.MySprache(My.Settings.Beschriftung_Projekt) & ")"
        UltraTabControl.Tabs(2).Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & Modul_Sprache.MySprache(My.Settings.Beschriftung_Projekt) & ")"
        UltraTabControl.Tabs(3).Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Waerme) & " (" & Modul_Sprache.MySprache(My.Settings.Beschriftung_Referenzgebaeude) & ")"
        UltraTabControl.Tabs(4).Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & Modul_Sprache.MySprache(My.Settings.Beschriftung_Referenzgebaeude) & ")"

        MenuBearbeiten.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Bearbeiten)

    End Sub


    ''' <summary>
    ''' Handles both GotFocus and Activated, so the timer may be started twice in a row. Starting a
    ''' timer that is already running does not add a second tick, so one recalculation follows. The
    ''' work runs on the later tick instead of inside the focus event.
    ''' </summary>
    Private Sub Form_Anlage_4701_10_Warmwasser_Uebersicht_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus, MyBase.Activated
        'Bericht Echtdaten aktualisieren
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping first makes each activation give exactly one recalculation. Without it the tick
        ' would repeat at the timer interval.
        Timer1.Stop()
        ' The panels read the results only after both passes have finished.
        Modul_Berechnung.Alles_Berechnen()
        'Dieses zweite Mal ausführen!!!!
        Modul_Berechnung.Alles_Berechnen()

        ' Reads the values just produced by the two calculation passes.
        Grafik_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Adds nothing to the base behaviour, so the form closes unless another handler cancels e.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)

    End Sub

    Private Sub MenuBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuBearbeiten.Click
        ' Uses the form's default instance, so repeated clicks reuse one detail window. Setting
        ' MdiParent before Show opens it as a child of the master form, and Select brings it to
        ' the front if it is already open.
        Form_Anlage_4701_10_Warmwasser_Detail.MdiParent = VB_Version.Masterformular
        Form_Anlage_4701_10_Warmwasser_Detail.Text = Modul_Sprache.MySprache(My.Settings.Beschriftung_Warmwasser)
        Form_Anlage_4701_10_Warmwasser_Detail.Show()
        Form_Anlage_4701_10_Warmwasser_Detail.Select()
    End Sub

    ''' <summary>
    ''' Fills five panel controls one after another. For each panel, every property, including
    ''' DatenPfad, is assigned first and Aktualisieren is called last, so the panel redraws with the
    ''' current values. Moving a property after its Aktualisieren call would leave that value out of
    ''' the next redraw.
    ''' </summary>
    Private Sub Grafik_Aktualisieren()

        'Steuerelement 1
        With VB_Allgemein.Wohnbau.Warmwasser(0)
            ' The graphic takes its values from the hot water input record Warmwasser(0), not from
            ' the result arrays used by the other four panels.
            Steuerelement_Warmwasser_4701_Grafik1.Verteilung_Berechnung = .q_tw_d_verfahren
            Steuerelement_Warmwasser_4701_Grafik1.Verteilung_System = .q_tw_d_system
            Steuerelement_Warmwasser_4701_Grafik1.Verteilung_Zirkulation = .q_tw_d_Zirkulation
            Steuerelement_Warmwasser_4701_Grafik1.Speicherung_Berechnung = .q_tw_s_verfahren
            Steuerelement_Warmwasser_4701_Grafik1.Speicherung_vorhanden = .q_tw_s_kein_Speicher
            Steuerelement_Warmwasser_4701_Grafik1.Erzeuger_Berechnung = .q_tw_g_verfahren
            Steuerelement_Warmwasser_4701_Grafik1.Erzeuger_3 = .q_tw_g_Erzeuger_3
            Steuerelement_Warmwasser_4701_Grafik1.Erzeuger_2 = .q_tw_g_Erzeuger_2
            Steuerelement_Warmwasser_4701_Grafik1.Erzeuger_1 = .q_tw_g_Erzeuger_1

            ' Aktiv is set before Aktualisieren, so the refresh below runs with the control
            ' switched on.
            Steuerelement_Warmwasser_4701_Grafik1.Aktiv = True

            ' Every panel gets the same temporary data path, VB_Version.DatenPfadTemp, before its
            ' refresh.
            Steuerelement_Warmwasser_4701_Grafik1.DatenPfad = VB_Version.DatenPfadTemp

            Steuerelement_Warmwasser_4701_Grafik1.Aktualisieren()

        End With

        With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(0)
            ' Bezeichnung is a fixed literal and is not passed through Modul_Sprache.MySprache
            ' like the tab captions. It therefore reads the same in every language.
            Steuerelement_Warmwasser_4701_Waerme1.Bezeichnung = "Projekt"

            Steuerelement_Warmwasser_4701_Waerme1.ANutz = .Nutzflaeche
            Steuerelement_Warmwasser_4701_Waerme1.Q_tw = .q_TW
            Steuerelement_Warmwasser_4701_Waerme1.Q_tw_m2 = .q_TW_m2
            Steuerelement_Warmwasser_4701_Waerme1.q_TW_ce = .q_TW_ce
            Steuerelement_Warmwasser_4701_Waerme1.q_TW_d = .q_TW_d
            Steuerelement_Warmwasser_4701_Waerme1.q_TW_s = .q_TW_s
            Steuerelement_Warmwasser_4701_Waerme1.q_TW_Outg = .q_TW_Outg

            ' There are three generator slots. Share, e value, E, fP, P and name with the same
            ' suffix 1, 2 or 3 belong to the same generator, so the suffixes must stay aligned.
            Steuerelement_Warmwasser_4701_Waerme1.Anteil_TW_g_1 = .Anteil_TW_g_1
            Steuerelement_Warmwasser_4701_Waerme1.Anteil_TW_g_2 = .Anteil_TW_g_2
            Steuerelement_Warmwasser_4701_Waerme1.Anteil_TW_g_3 = .Anteil_TW_g_3
            Steuerelement_Warmwasser_4701_Waerme1.e_TW_g_1 = .e_TW_g_1
            Steuerelement_Warmwasser_4701_Waerme1.e_TW_g_2 = .e_TW_g_2
            Steuerelement_Warmwasser_4701_Waerme1.e_TW_g_3 = .e_TW_g_3

            Steuerelement_Warmwasser_4701_Waerme1.q_TW_E_1 = .q_TW_E_1
            Steuerelement_Warmwasser_4701_Waerme1.q_TW_E_2 = .q_TW_E_2
            Steuerelement_Warmwasser_4701_Waerme1.q_TW_E_3 = .q_TW_E_3

            Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_1 = .q_TW_fP_1
            Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_2 = .q_TW_fP_2
            Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_3 = .q_TW_fP_3

            Steuerelement_Warmwasser_4701_Waerme1.q_TW_P_1 = .q_TW_P_1
            Steuerelement_Warmwasser_4701_Waerme1.q_TW_P_2 = .q_TW_P_2
            Steuerelement_Warmwasser_4701_Waerme1.q_TW_P_3 = .q_TW_P_3

            Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_Name_1 = .q_TW_fP_Name_1
            Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_Name_2 = .q_TW_fP_Name_2
            Steuerelement_Warmwasser_4701_Waerme1.q_TW_fP_Name_3 = .q_TW_fP_Name_3

            ' The control's property names use a lowercase h while the source fields use an
            ' uppercase H. The pairs are matched by name here.
            Steuerelement_Warmwasser_4701_Waerme1.q_h_TW_d = .q_H_TW_d
            Steuerelement_Warmwasser_4701_Waerme1.q_h_TW_s = .q_H_TW_s
            Steuerelement_Warmwasser_4701_Waerme1.q_h_TW = .q_H_TW

            Steuerelement_Warmwasser_4701_Waerme1.q_TW_E = .q_TW_E
            Steuerelement_Warmwasser_4701_Waerme1.q_TW_P = .q_TW_P

            Steuerelement_Warmwasser_4701_Waerme1.DatenPfad = VB_Version.DatenPfadTemp
            Steuerelement_Warmwasser_4701_Waerme1.Aktualisieren()

        End With


        ' Reads the same project record Q_W(0) as the heat panel, so both project tabs show one
        ' consistent calculation state.
        With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(0)

            Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_ce_HE = .q_TW_ce_HE
            Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_d_HE = .q_TW_d_HE
            Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_s_HE = .q_TW_s_HE

            Steuerelement_Warmwasser_4701_Hilfsenergie1.Anteil_TW_g_1 = .Anteil_TW_g_1
            Steuerelement_Warmwasser_4701_Hilfsenergie1.Anteil_TW_g_2 = .Anteil_TW_g_2
            Steuerelement_Warmwasser_4701_Hilfsenergie1.Anteil_TW_g_3 = .Anteil_TW_g_3
            Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_g_HE_1 = .q_TW_g_HE_1
            Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_g_HE_2 = .q_TW_g_HE_2
            Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_g_HE_3 = .q_TW_g_HE_3
            Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_HE_E = .q_TW_HE_E
            Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_HE_fP = .q_TW_HE_fP
            Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_HE_P = .q_TW_HE_P

            Steuerelement_Warmwasser_4701_Hilfsenergie1.q_TW_fP_Name_HE = .q_TW_fP_Name_HE

            Steuerelement_Warmwasser_4701_Hilfsenergie1.DatenPfad = VB_Version.DatenPfadTemp
            Steuerelement_Warmwasser_4701_Hilfsenergie1.Aktualisieren()
        End With

        ' Mirrors the project heat block field by field, but reads the reference building results.
        ' A field added to one block needs the same line in the other to keep tabs 1 and 3
        ' comparable.
        With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_W(0)
            Steuerelement_Warmwasser_4701_Waerme2.Bezeichnung = "Referenzgebäude"

            Steuerelement_Warmwasser_4701_Waerme2.ANutz = .Nutzflaeche
            Steuerelement_Warmwasser_4701_Waerme2.Q_tw = .q_TW
            Steuerelement_Warmwasser_4701_Waerme2.Q_tw_m2 = .q_TW_m2
            Steuerelement_Warmwasser_4701_Waerme2.q_TW_ce = .q_TW_ce
            Steuerelement_Warmwasser_4701_Waerme2.q_TW_d = .q_TW_d
            Steuerelement_Warmwasser_4701_Waerme2.q_TW_s = .q_TW_s
            Steuerelement_Warmwasser_4701_Waerme2.q_TW_Outg = .q_TW_Outg

            Steuerelement_Warmwasser_4701_Waerme2.Anteil_TW_g_1 = .Anteil_TW_g_1
            Steuerelement_Warmwasser_4701_Waerme2.Anteil_TW_g_2 = .Anteil_TW_g_2
            Steuerelement_Warmwasser_4701_Waerme2.Anteil_TW_g_3 = .Anteil_TW_g_3
            Steuerelement_Warmwasser_4701_Waerme2.e_TW_g_1 = .e_TW_g_1
            Steuerelement_Warmwasser_4701_Waerme2.e_TW_g_2 = .e_TW_g_2
            Steuerelement_Warmwasser_4701_Waerme2.e_TW_g_3 = .e_TW_g_3

            Steuerelement_Warmwasser_4701_Waerme2.q_TW_E_1 = .q_TW_E_1
            Steuerelement_Warmwasser_4701_Waerme2.q_TW_E_2 = .q_TW_E_2
            Steuerelement_Warmwasser_4701_Waerme2.q_TW_E_3 = .q_TW_E_3

            Steuerelement_Warmwasser_4701_Waerme2.q_TW_fP_1 = .q_TW_fP_1
            Steuerelement_Warmwasser_4701_Waerme2.q_TW_fP_2 = .q_TW_fP_2
            Steuerelement_Warmwasser_4701_Waerme2.q_TW_fP_3 = .q_TW_fP_3

            Steuerelement_Warmwasser_4701_Waerme2.q_TW_P_1 = .q_TW_P_1
            Steuerelement_Warmwasser_4701_Waerme2.q_TW_P_2 = .q_TW_P_2
            Steuerelement_Warmwasser_4701_Waerme2.q_TW_P_3 = .q_TW_P_3

            Steuerelement_Warmwasser_4701_Waerme2.q_TW_fP_Name_1 = .q_TW_fP_Name_1
            Steuerelement_Warmwasser_4701_Waerme2.q_TW_fP_Name_2 = .q_TW_fP_Name_2
            Steuerelement_Warmwasser_4701_Waerme2.q_TW_fP_Name_3 = .q_TW_fP_Name_3

            Steuerelement_Warmwasser_4701_Waerme2.q_h_TW_d = .q_H_TW_d
            Steuerelement_Warmwasser_4701_Waerme2.q_h_TW_s = .q_H_TW_s
            Steuerelement_Warmwasser_4701_Waerme2.q_h_TW = .q_H_TW

            Steuerelement_Warmwasser_4701_Waerme2.q_TW_E = .q_TW_E
            Steuerelement_Warmwasser_4701_Waerme2.q_TW_P = .q_TW_P

            Steuerelement_Warmwasser_4701_Waerme2.DatenPfad = VB_Version.DatenPfadTemp
            Steuerelement_Warmwasser_4701_Waerme2.Aktualisieren()

        End With

        ' Mirrors the project auxiliary energy block for the reference building results.
        With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_W(0)

            Steuerelement_Warmwasser_4701_Hilfsenergie2.q_TW_ce_HE = .q_TW_ce_HE
            Steuerelement_Warmwasser_4701_Hilfsenergie2.q_TW_d_HE = .q_TW_d_HE
            Steuerelement_Warmwasser_4701_Hilfsenergie2.q_TW_s_HE = .q_TW_s_HE

            Steuerelement_Warmwasser_4701_Hilfsenergie2.Anteil_TW_g_1 = .Anteil_TW_g_1
            Steuerelement_Warmwasser_4701_Hilfsenergie2.Anteil_TW_g_2 = .Anteil_TW_g_2
            Steuerelement_Warmwasser_4701_Hilfsenergie2.Anteil_TW_g_3 = .Anteil_TW_g_3
            Steuerelement_Warmwasser_4701_Hilfsenergie2.q_TW_g_HE_1 = .q_TW_g_HE_1
            Steuerelement_Warmwasser_4701_Hilfsenergie2.q_TW_g_HE_2 = .q_TW_g_HE_2
            Steuerelement_Warmwasser_4701_Hilfsenergie2.q_TW_g_HE_3 = .q_TW_g_HE_3
            Steuerelement_Warmwasser_4701_Hilfsenergie2.q_TW_HE_E = .q_TW_HE_E
            Steuerelement_Warmwasser_4701_Hilfsenergie2.q_TW_HE_fP = .q_TW_HE_fP
            Steuerelement_Warmwasser_4701_Hilfsenergie2.q_TW_HE_P = .q_TW_HE_P
            Steuerelement_Warmwasser_4701_Hilfsenergie2.q_TW_fP_Name_HE = .q_TW_fP_Name_HE

            Steuerelement_Warmwasser_4701_Hilfsenergie2.DatenPfad = VB_Version.DatenPfadTemp
            ' The last refresh. After it, all five tabs show the state of the second calculation
            ' pass.
            Steuerelement_Warmwasser_4701_Hilfsenergie2.Aktualisieren()

        End With

    End Sub
    
End Class
