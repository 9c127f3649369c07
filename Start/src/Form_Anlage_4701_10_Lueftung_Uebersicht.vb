' Shows a five-tab overview of the building's ventilation system: a system diagram, then heat and
' auxiliary-energy results for the project and for the reference building. Whenever the form gets
' focus or is activated, a timer runs the full calculation twice and then copies the stored
' results into the display controls. The data travel one way, from the shared VB_Allgemein.Wohnbau
' structures into the controls, and each control is redrawn only by its Aktualisieren call.
' Editing happens in a separate detail form opened from the menu.
Option Explicit On

Imports Infragistics.Win
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolbars

Public Class Form_Anlage_4701_10_Lueftung_Uebersicht

    Public Konstante As DLL_Structure.Class_Structure.VarKonstante



    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Call FormHintergrundFarbe(VB_Version.Optik, Me)
        ' The background colour and tab style both follow the same VB_Version.Optik setting, so
        ' this form matches the rest of the application.
        Call TabStyle(VB_Version.Optik, UltraTabControl)

        ' Tab captions are set by fixed index 0 to 4, so the designer must hold at least five tabs
        ' in this order; with fewer tabs, indexing throws here in the constructor.
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Anlagengrafik)
        ' Tabs 1 and 2 show project values and tabs 3 and 4 show reference values, matching the
        ' project and reference blocks filled in Grafik_Aktualisieren.
        UltraTabControl.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Waerme) & " (" & MySprache(My.Settings.Beschriftung_Projekt) & ")"
        UltraTabControl.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Projekt) & ")"
        UltraTabControl.Tabs(3).Text = MySprache(My.Settings.Beschriftung_Waerme) & " (" & MySprache(My.Settings.Beschriftung_Referenzgebaeude) & ")"
        UltraTabControl.Tabs(4).Text = MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Referenzgebaeude) & ")"

        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Bearbeiten)
    End Sub

    ''' <summary>
    ''' Both focus and activation only start the timer, so the recalculation runs on the next tick
    ''' instead of inside the focus event itself.
    ''' </summary>
    Private Sub Form_Anlage_4701_10_Lueftung_Uebersicht_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus, MyBase.Activated



        'Wenn Grafik aktiv, dann aktualsieren der Grafiken
        Timer1.Start()



    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping first makes each tick a one-shot: the form recalculates once per start rather
        ' than on every interval while it stays active.
        Timer1.Stop()

        Call Alles_Berechnen()
        Call Alles_Berechnen() '2. Mal Berechnen, da Tab-Reihenfolge in der Eingabe z.B. Heizung nach Warmwasser
        ' The redraw must come after both calculation passes, because Grafik_Aktualisieren only
        ' reads the stored results and computes nothing itself.
        Call Grafik_Aktualisieren()

    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)

        ' The event arguments go to the base class unchanged, so this override never cancels
        ' closing.
        MyBase.OnClosing(e)

    End Sub

    Private Sub MenuBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuBearbeiten.Click

        ' The detail form is used through its default instance and is re-attached to the main MDI
        ' window on every click; Select brings it to the front even if it is already open.
        ' Switching back to this form raises Activated, which refreshes the overview with any
        ' edits.
        Form_Anlage_4701_10_Lueftung_Detail.MdiParent = VB_Version.Masterformular
        Form_Anlage_4701_10_Lueftung_Detail.Text = MySprache(My.Settings.Beschriftung_Lueftung)
        Form_Anlage_4701_10_Lueftung_Detail.Show()
        Form_Anlage_4701_10_Lueftung_Detail.Select()

    End Sub

    ''' <summary>
    ''' Each control block sets every input property first, then DatenPfad, and calls Aktualisieren
    ''' last, so any new property must be assigned above that call to appear in the output. Only
    ''' element 0 of each result array is read.
    ''' </summary>
    Private Sub Grafik_Aktualisieren()

        'Lüftung
        With VB_Allgemein.Wohnbau.Lueftung(0)
            ' The diagram gets only on/off flags and the calculation method, with no numeric
            ' results, so it shows which components exist.
            Steuerelement_Lueftung_4701_Grafik1.Erzeuger_Berechnung = .q_l_verfahren
            Steuerelement_Lueftung_4701_Grafik1.Abluftanlage_vorhanden = .q_l_Abluftanlage
            Steuerelement_Lueftung_4701_Grafik1.WRG_vorhanden = .q_l_WRG
            Steuerelement_Lueftung_4701_Grafik1.WP_vorhanden = .q_l_WP
            Steuerelement_Lueftung_4701_Grafik1.HR_vorhanden = .q_l_HR
            Steuerelement_Lueftung_4701_Grafik1.Aktiv = True
            Steuerelement_Lueftung_4701_Grafik1.DatenPfad = VB_Version.DatenPfadTemp
            'Grafik erstellen
            Steuerelement_Lueftung_4701_Grafik1.Aktualisieren()
        End With

        'Projekt
        With VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_V(0)
            ' This label is a fixed German string and is not passed through MySprache like the tab
            ' captions.
            Steuerelement_Lueftung_4701_Waerme1.Bezeichnung = "Projekt"

            Steuerelement_Lueftung_4701_Waerme1.ANutz = .Nutzflaeche
            Steuerelement_Lueftung_4701_Waerme1.FGT = .FGT
            Steuerelement_Lueftung_4701_Waerme1.nA = .nA
            Steuerelement_Lueftung_4701_Waerme1.fG = .fG
            'Lüftungsanlage
            Steuerelement_Lueftung_4701_Waerme1.q_L_g_WRG = .q_L_g_WRG
            Steuerelement_Lueftung_4701_Waerme1.q_L_g_WP = .q_L_g_WP
            Steuerelement_Lueftung_4701_Waerme1.q_L_g_HR = .q_L_g_HR
            Steuerelement_Lueftung_4701_Waerme1.q_L_d = .q_L_d
            Steuerelement_Lueftung_4701_Waerme1.q_L_ce = .q_L_ce
            Steuerelement_Lueftung_4701_Waerme1.q_h_n = .q_h_n
            ' The source member is spelled q_H_L; Visual Basic identifiers ignore case, so it is
            ' the same name as the target property q_h_L.
            Steuerelement_Lueftung_4701_Waerme1.q_h_L = .q_H_L
            Steuerelement_Lueftung_4701_Waerme1.e_L_g_WRG = .e_L_g_WRG
            Steuerelement_Lueftung_4701_Waerme1.e_L_g_WP = .e_L_g_WP
            Steuerelement_Lueftung_4701_Waerme1.e_L_g_HR = .e_L_g_HR
            Steuerelement_Lueftung_4701_Waerme1.q_L_E_WP = .q_L_E_WP
            Steuerelement_Lueftung_4701_Waerme1.q_L_E_HR = .q_L_E_HR
            Steuerelement_Lueftung_4701_Waerme1.q_L_E = .q_L_E
            Steuerelement_Lueftung_4701_Waerme1.q_L_g_fP_WP = .q_L_g_fP_WP
            Steuerelement_Lueftung_4701_Waerme1.q_L_g_fP_HR = .q_L_g_fP_HR
            Steuerelement_Lueftung_4701_Waerme1.q_L_P_WP = .q_L_P_WP
            Steuerelement_Lueftung_4701_Waerme1.q_L_P_HR = .q_L_P_HR
            Steuerelement_Lueftung_4701_Waerme1.q_L_P = .q_L_P
            Steuerelement_Lueftung_4701_Waerme1.q_L_fP_Name_WP = .q_L_fP_Name_WP
            Steuerelement_Lueftung_4701_Waerme1.q_L_fP_Name_HR = .q_L_fP_Name_HR
            Steuerelement_Lueftung_4701_Waerme1.DatenPfad = VB_Version.DatenPfadTemp
            Steuerelement_Lueftung_4701_Waerme1.Aktualisieren()

            ' The auxiliary-energy control reads the same Q_V(0) record as the heat control above
            ' but takes only the HE values, with no label or area.
            Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_g_HE_WRG = .q_L_g_HE_WRG
            Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_g_HE_WP = .q_L_g_HE_WP
            Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_g_HE_HR = .q_L_g_HE_HR
            Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_d_HE = .q_L_d_HE
            Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_ce_HE = .q_L_ce_HE
            Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_HE_E = .q_L_HE_E
            Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_HE_fP = .q_L_HE_fP
            Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_HE_P = .q_L_HE_P
            Steuerelement_Lueftung_4701_Hilfsenergie1.q_L_fP_Name_HE = .q_L_fP_Name_HE
            Steuerelement_Lueftung_4701_Hilfsenergie1.DatenPfad = VB_Version.DatenPfadTemp
            Steuerelement_Lueftung_4701_Hilfsenergie1.Aktualisieren()
        End With

        'Referenz
        With VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_V(0)
            ' This block repeats the project block field for field, and only the label and the
            ' source record differ. A field added to one block has to be added to the other, or
            ' the project and reference tabs will show different sets of values.
            Steuerelement_Lueftung_4701_Waerme2.Bezeichnung = "Referenzgebäude"

            Steuerelement_Lueftung_4701_Waerme2.ANutz = .Nutzflaeche
            Steuerelement_Lueftung_4701_Waerme2.FGT = .FGT
            Steuerelement_Lueftung_4701_Waerme2.nA = .nA
            Steuerelement_Lueftung_4701_Waerme2.fG = .fG
            'Lüftungsanlage
            Steuerelement_Lueftung_4701_Waerme2.q_L_g_WRG = .q_L_g_WRG
            Steuerelement_Lueftung_4701_Waerme2.q_L_g_WP = .q_L_g_WP
            Steuerelement_Lueftung_4701_Waerme2.q_L_g_HR = .q_L_g_HR
            Steuerelement_Lueftung_4701_Waerme2.q_L_d = .q_L_d
            Steuerelement_Lueftung_4701_Waerme2.q_L_ce = .q_L_ce
            Steuerelement_Lueftung_4701_Waerme2.q_h_n = .q_h_n
            Steuerelement_Lueftung_4701_Waerme2.q_h_L = .q_H_L
            Steuerelement_Lueftung_4701_Waerme2.e_L_g_WRG = .e_L_g_WRG
            Steuerelement_Lueftung_4701_Waerme2.e_L_g_WP = .e_L_g_WP
            Steuerelement_Lueftung_4701_Waerme2.e_L_g_HR = .e_L_g_HR
            Steuerelement_Lueftung_4701_Waerme2.q_L_E_WP = .q_L_E_WP
            Steuerelement_Lueftung_4701_Waerme2.q_L_E_HR = .q_L_E_HR
            Steuerelement_Lueftung_4701_Waerme2.q_L_E = .q_L_E
            Steuerelement_Lueftung_4701_Waerme2.q_L_g_fP_WP = .q_L_g_fP_WP
            Steuerelement_Lueftung_4701_Waerme2.q_L_g_fP_HR = .q_L_g_fP_HR
            Steuerelement_Lueftung_4701_Waerme2.q_L_P_WP = .q_L_P_WP
            Steuerelement_Lueftung_4701_Waerme2.q_L_P_HR = .q_L_P_HR
            Steuerelement_Lueftung_4701_Waerme2.q_L_P = .q_L_P
            Steuerelement_Lueftung_4701_Waerme2.q_L_fP_Name_WP = .q_L_fP_Name_WP
            Steuerelement_Lueftung_4701_Waerme2.q_L_fP_Name_HR = .q_L_fP_Name_HR
            Steuerelement_Lueftung_4701_Waerme2.DatenPfad = VB_Version.DatenPfadTemp
            Steuerelement_Lueftung_4701_Waerme2.Aktualisieren()


            ' This mirrors the project auxiliary-energy block, fed from the reference result
            ' record.
            Steuerelement_Lueftung_4701_Hilfsenergie2.q_L_g_HE_WRG = .q_L_g_HE_WRG
            Steuerelement_Lueftung_4701_Hilfsenergie2.q_L_g_HE_WP = .q_L_g_HE_WP
            Steuerelement_Lueftung_4701_Hilfsenergie2.q_L_g_HE_HR = .q_L_g_HE_HR
            Steuerelement_Lueftung_4701_Hilfsenergie2.q_L_d_HE = .q_L_d_HE
            Steuerelement_Lueftung_4701_Hilfsenergie2.q_L_ce_HE = .q_L_ce_HE
            Steuerelement_Lueftung_4701_Hilfsenergie2.q_L_HE_E = .q_L_HE_E
            Steuerelement_Lueftung_4701_Hilfsenergie2.q_L_HE_fP = .q_L_HE_fP
            Steuerelement_Lueftung_4701_Hilfsenergie2.q_L_HE_P = .q_L_HE_P
            Steuerelement_Lueftung_4701_Hilfsenergie2.q_L_fP_Name_HE = .q_L_fP_Name_HE
            Steuerelement_Lueftung_4701_Hilfsenergie2.DatenPfad = VB_Version.DatenPfadTemp
            Steuerelement_Lueftung_4701_Hilfsenergie2.Aktualisieren()
        End With

    End Sub

End Class
