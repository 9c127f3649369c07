' Shows the usage profiles in a grid with one row per profile, and lets the user open, save,
' delete, copy and paste them. The constructor sets the captions, then builds the grid layout,
' sizes the columns and fills the descriptions, in that order. Load and Activated start one-shot
' timers that repeat the sizing and refresh once the form is on screen. The profile number in
' column 1 of the selected row is the key that every edit action passes on.
Option Explicit On
Option Strict On
Option Compare Binary

Public Class Form_Allgemeines_Nutzungsprofile_Uebersicht

    Private Laden_Fertig As Single

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FormHintergrundFarbe(VB_Version.Optik, Me)
        ' Styling and captions are set before the grid is built, so the form never shows default
        ' texts.
        TabStyle(VB_Version.Optik, UltraTabControl)
        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        MenuNutzungsprofile.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Nutzungsprofil_speichern)
        MenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        MenuKopieren.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Kopieren)
        MenuEinfuegen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Einfuegen)
        CMenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)


        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Nutzungsprofile)

        ' Row count and headers must exist before sizing and filling, because both write into rows
        ' 1 to VB_Anzahl_Nutzungsprofil.
        Tabellen_Vorbereiten()
        Tabellen_Abmessung()
        Tabelle_Aktualisieren()

    End Sub

    Private Sub Form_Allgemeines_Nutzungsprofile_Uebersicht_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Start()
    End Sub
    Private Sub Form_Allgemeines_Nutzungsprofile_Uebersicht_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Timer2 is started on every activation, so the descriptions are rebuilt each time the
        ' form regains focus.
        Timer1.Start()
        Timer2.Start()
    End Sub
    Private Sub Form_Allgemeines_Nutzungsprofile_Uebersicht_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize

    End Sub

    Private Sub Form_Allgemeines_Nutzungsprofile_Uebersicht_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    'Timer1 um nach dem entstehen nochmals die Tabellen  genau ausrichiten zu können
    '--------------------------------------------------------------------------------
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is stopped first, so each start gives exactly one tick.
        Timer1.Stop()
        Tabellen_Abmessung()
    End Sub
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Tabelle_Aktualisieren()
    End Sub


    ' ===================================================================================================================================
    ' Tabellen Aktualisieren
    ' ===================================================================================================================================

    'Tabellen_Aktualisieren
    '----------------------
    Private Sub Tabelle_Aktualisieren()

        ' The wait cursor covers Alles_Berechnen and the grid fill, and is reset at the end of
        ' this method.
        Me.Cursor = Cursors.WaitCursor
        Alles_Berechnen()

        Dim Zeile_Merken As Single
        Dim Z As Single

        'Angeklickte Zeile Merken
        Zeile_Merken = FlexGrid.Row


        For Z = 1 To VB_Anzahl_Nutzungsprofil
            ' The label prefix depends on the legislation setting. For 5, 6, 8, 10 or 12,
            ' Nummer_2018 is used, for 14 Nummer_2023. Any other value leaves column 2 unchanged.
            ' Example: Nummer_2018 "X" and Bezeichnung "Y" give "[X] Y".
            Select Case VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung
                Case Is = 5, 6, 8, 10, 12
                    FlexGrid.set_TextMatrix(CInt(Z), 2, "[" & VB_Zonen_Nutzungsprofil(CInt(Z)).Nummer_2018 & "] " & VB_Zonen_Nutzungsprofil(CInt(Z)).Bezeichnung)
                Case Is = 14
                    FlexGrid.set_TextMatrix(CInt(Z), 2, "[" & VB_Zonen_Nutzungsprofil(CInt(Z)).Nummer_2023 & "] " & VB_Zonen_Nutzungsprofil(CInt(Z)).Bezeichnung)
            End Select
        Next Z


        'altgeklickte Zelle setzen
        If FlexGrid.Row > 0 Then
            ' The remembered row is only restored while it is still below the grid's row count.
            If Zeile_Merken < FlexGrid.Rows Then
                FlexGrid.Row = CInt(Zeile_Merken)
            End If
        End If
        Cursor = Cursors.Default

    End Sub
    'Tabellen Vorbereiten
    Private Sub Tabellen_Vorbereiten()

        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None

        ' Row 0 is the header, so 50 profiles give 51 rows.
        FlexGrid.Rows = CInt(VB_Anzahl_Nutzungsprofil + 1)
        FlexGrid.Cols = 3
        ' Columns 0 and 1 are fixed, so only the description column is a normal cell.
        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 1

        FlexGrid.set_TextMatrix(0, 0, "")
        FlexGrid.set_TextMatrix(0, 1, "")
        FlexGrid.set_TextMatrix(0, 2, MySprache(My.Settings.Beschriftung_Bezeichnung))

        Dim Z As Single

        For Z = 1 To VB_Anzahl_Nutzungsprofil
            FlexGrid.set_TextMatrix(CInt(Z), 0, MySprache(My.Settings.Beschriftung_Profil))
            ' Column 1 holds the profile number. Bearbeiten_Oeffnen and the edit handlers read it
            ' back as the profile key.
            FlexGrid.set_TextMatrix(CInt(Z), 1, CStr(Z))
        Next Z


    End Sub
    Private Sub Tabellen_Abmessung()

        ' Any exception while sizing is swallowed. If it happens before Visible is set, the grid
        ' keeps its earlier visibility.
        Try
            FlexGrid.set_ColWidth(0, 60)
            FlexGrid.set_ColWidth(1, 25)
            ' Column 2 takes the MDI width less 130, e.g. 1000 gives 870.
            FlexGrid.set_ColWidth(2, CInt(VB_Version.MDI_Breite - 20 - 25 - 85))
            FlexGrid.Visible = True

        Catch ex As Exception
        End Try


    End Sub
    'Sub für Bearbeiten öffnen
    Private Sub Bearbeiten_Oeffnen(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMenuBearbeiten.Click, MenuBearbeiten.Click, FlexGrid.DoubleClick

        ' The detail form gets the profile number from column 1 of the selected row.
        Dim childform As New Form_Allgemeines_Nutzungsprofile_Detail(CSng(FlexGrid.get_TextMatrix(FlexGrid.Row, 1)))
        childform.Name = MySprache(My.Settings.Beschriftung_Profil) & "-" & FlexGrid.get_TextMatrix(FlexGrid.Row, 1)
        ' The name made of the profile caption and the number is the key for formularoffen, so a
        ' profile is opened at most once.
        If Not formularoffen(childform.Name) Then
            'form in MDI Container anzeigen
            childform.MdiParent = VB_Version.Masterformular
            childform.Text = childform.Name
            childform.Show()
            formularoeffnen(childform.Name)

        Else
            MsgBox(Space(10) & MySprache(My.Settings.Meldung_Nutzungsprofil_ist_Geoeffnet) & Space(10))
            ' A duplicate detail form is disposed without being shown.
            childform.Dispose()
        End If


    End Sub
    'Menüstrukturpunkt Speichern-Menü Button
    '---------------------------------------
    Private Sub MenuNutzungsprofile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuNutzungsprofile.Click
        Nutzungsprofile_XML_Speichern()
    End Sub
    'Löschen
    Private Sub MenuLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuLoeschen.Click
        ' Only rows above 43 can be deleted.
        If FlexGrid.Row > 43 Then

            Dim Nummer As Single

            'Angeklickte Zeile Merken für löschen
            Nummer = CSng(FlexGrid.get_TextMatrix(FlexGrid.Row, 1))
            Loeschen_Nutzungsprofile(Nummer)
            Tabelle_Aktualisieren()

        End If
    End Sub
    'Kopieren
    Private Sub MenuKopieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuKopieren.Click
        ' Copying works on any data row, but pasting is restricted like deleting.
        If FlexGrid.Row > 0 Then

            Dim Nummer As Single

            'Angeklickte Zeile Merken für kopieren
            Nummer = CSng(FlexGrid.get_TextMatrix(FlexGrid.Row, 1))
            Kopieren_Nutzungsprofile(Nummer)
            ' Paste becomes available only after a copy.
            MenuEinfuegen.Enabled = True
        End If
    End Sub
    'einfügen
    Private Sub MenuEinfuegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEinfuegen.Click
        ' Pasting overwrites the profile whose number is in the selected row, and the grid is
        ' refreshed afterwards.
        If FlexGrid.Row > 43 Then

            Dim Nummer As Single

            'Angeklickte Zeile Merken für einfügen
            Nummer = CSng(FlexGrid.get_TextMatrix(FlexGrid.Row, 1))
            Einfuegen_Nutzungsprofile(Nummer)
            Tabelle_Aktualisieren()

        End If
    End Sub

End Class
