''' <summary>
''' Shows all reference windows in a grid with name, U-value and g-value. It routes the main-menu
''' and context-menu commands for editing, deleting, moving, copying and pasting to shared routines,
''' and it refills the grid after each change. The grid has two fixed header rows, so reference
''' window i sits in row i + 1, and each handler reads the window number back from column 1 of the
''' selected row. The constructor builds, sizes and fills the grid. Load and Activated then start
''' one-shot timers: one re-applies the column widths, and on activation the other recalculates and
''' refills the grid.
''' </summary>
Public Class Form_Bauteil_Referenzfenster_Uebersicht

    Dim Laden_Fertig As Single

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        FormHintergrundFarbe(VB_Version.Optik, Me)

        TabStyle(VB_Version.Optik, UltraTabControl)

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Tabellen_Vorbereiten()
        ' Widths are set here before the first fill, and Timer1 sets them again once the form has
        ' loaded.
        Tabellen_Abmessung()

        Tabelle_Aktualisieren()

    End Sub


    Private Sub Form_Bauteil_Referenzfenster_Uebersicht_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Timer1.Start()

    End Sub

    Private Sub Form_Bauteil_Referenzfenster_Uebersicht_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        Me.Timer1.Start()
        ' Timer2 makes the grid be recalculated and refilled each time the form is activated.
        Me.Timer2.Start()

    End Sub

    Private Sub Form_Bauteil_Referenzfenster_Uebersicht_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Stopping first makes the timer fire only once per start.
        Timer1.Stop()

        Tabellen_Abmessung()

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Tabelle_Aktualisieren()
    End Sub

    Private Sub Tabellen_Vorbereiten()

        With FlexGrid
            .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
            ' The two extra rows hold the captions in row 0 and the units in row 1. Column 0 shows
            ' the localized window label, and column 1 shows the window number that the command
            ' handlers read back.
            .Rows = VB_Anzahl_Referenzfenster + 2
            .Cols = 5
            .FixedCols = 2
            .FixedRows = 2
            .FixedAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            .ColAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            .ColAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            .TextMatrix(0, 0) = ""
            .TextMatrix(0, 1) = ""
            .TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)
            .TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_UWert)
            .TextMatrix(1, 3) = "[W/(m²K)]"
            .TextMatrix(0, 4) = MySprache(My.Settings.Beschriftung_GWert)
            .TextMatrix(1, 4) = "[-]"

            ' Window i goes into row i + 1, so window 1 goes into row 2, the first non-fixed row.
            For i = 1 To VB_Anzahl_Referenzfenster
                .TextMatrix(i + 1, 0) = MySprache(My.Settings.Beschriftung_Fenster)
                .TextMatrix(i + 1, 1) = i
            Next i

        End With

        ' The main menu and the context menu entries get the same localized captions.
        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        MenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        MenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        MenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        MenuKopieren.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Kopieren)
        MenuEinfuegen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Einfuegen)

        CMenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        CMenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        CMenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        CMenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        CMenuKopieren.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Kopieren)
        CMenuEinfuegen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Einfuegen)

        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Bauteilaufbauten)

    End Sub

    Private Sub Tabelle_Aktualisieren()

        Me.Cursor = Cursors.WaitCursor

        ' Values are recalculated before the grid reads the U- and g-values from
        ' VB_Referenzfenster.
        Alles_Berechnen()

        ' The selected row is kept so that the selection survives the refill. It is restored only
        ' if it still lies within the grid.
        Dim Zeile_Alt As Single = FlexGrid.Row

        For i = 1 To VB_Anzahl_Referenzfenster
            FlexGrid.TextMatrix(i + 1, 2) = VB_Referenzfenster(i).Bezeichnung
            ' With -1 as the digit count, FormatNumber uses the regional default number of decimal
            ' places.
            FlexGrid.TextMatrix(i + 1, 3) = FormatNumber(VB_Referenzfenster(i).UWert, -1)
            FlexGrid.TextMatrix(i + 1, 4) = FormatNumber(VB_Referenzfenster(i).GWert, -1)
        Next i

        If FlexGrid.Row > 0 Then
            If Zeile_Alt < FlexGrid.Rows Then
                FlexGrid.Row = Zeile_Alt
            End If
        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Tabellen_Abmessung()

        Try
            ' The fixed columns get constant widths. Column 2 takes MDI_Breite minus 250, so an
            ' MDI width of 1000 leaves 750 for the name column.
            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25
            FlexGrid.ColWidth(3) = 60
            FlexGrid.ColWidth(4) = 60

            ' allgemeine Breitenangabe

            FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 205

            ' The grid becomes visible only after all widths are set. If any assignment throws,
            ' the empty handler skips the rest and leaves visibility as it was.
            FlexGrid.Visible = True

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Bearbeiten_Oeffnen(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlexGrid.DoubleClick, MenuBearbeiten.Click, CMenuBearbeiten.Click

        ' The detail form is created for the number in column 1 of the selected row.
        Dim Formular As New Form_Bauteil_Referenzfenster_Detail(FlexGrid.TextMatrix(FlexGrid.Row, 1))
        ' The form name, such as the window label plus "-3", is the key passed to formularoffen
        ' and formularoeffnen, so each window's detail form is shown once at a time.
        Formular.Name = MySprache(My.Settings.Beschriftung_Fenster) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)

        If formularoffen(Formular.Name) = False Then
            Formular.MdiParent = VB_Version.Masterformular
            Formular.Text = Formular.Name
            Formular.Show()
            formularoeffnen(Formular.Name)
        Else
            MsgBox("          " & MySprache(My.Settings.Meldung_Bauteil_ist_Geoeffnet) & "          ")
            ' The duplicate form is disposed instead of being shown.
            Formular.Dispose()
        End If

    End Sub

    Private Sub Button_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuLoeschen.Click, CMenuLoeschen.Click

        ' Row > 1 excludes the two fixed header rows.
        If FlexGrid.Row > 1 Then

            ' The number text from column 1 is converted implicitly to Single.
            Dim Bauteilnummer As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            Loeschen_Referenzfenster(Bauteilnummer)

            Tabelle_Aktualisieren()

        End If

    End Sub

    Private Sub Button_Hochschieben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuHochschieben.Click, CMenuHochschieben.Click

        If FlexGrid.Row > 1 Then

            Dim Bauteilnummer As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            Hochschieben_Referenzfenster(Bauteilnummer)

            Tabelle_Aktualisieren()

            ' Window n sits in row n + 1, so after moving up it sits in row n. For example, window
            ' 3 moves from row 4 to row 3. If row 2 was selected, the selection is left as it was
            ' restored.
            If FlexGrid.Row > 2 Then
                FlexGrid.Row = Bauteilnummer
            End If
        End If

    End Sub

    Private Sub Button_Runterschieben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRunterschieben.Click, CMenuRunterschieben.Click

        Try

            If FlexGrid.Row > 1 Then
                Dim Bauteilnummer As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)

                Runterschieben_Referenzfenster(Bauteilnummer)

                Tabelle_Aktualisieren()

                ' After moving down, window n takes position n + 1, which is row n + 2; window 3,
                ' for example, moves from row 4 to row 5. Any exception in this handler is caught
                ' and ignored.
                FlexGrid.Row = Bauteilnummer + 2
            End If

        Catch ex As Exception

        End Try

    End Sub


    Private Sub MenuKopieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuKopieren.Click, CMenuKopieren.Click

        If FlexGrid.Row > 1 Then

            Dim Bauteilnummer As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            Kopieren_Referenzfenster(Bauteilnummer)

            ' Both paste entries are enabled once a window has been copied.
            MenuEinfuegen.Enabled = True
            CMenuEinfuegen.Enabled = True

        End If

    End Sub
    Private Sub MenuEinfuegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEinfuegen.Click, CMenuEinfuegen.Click

        If FlexGrid.Row > 1 Then

            Dim Bauteilnummer As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            ' The selected window's number is passed to Einfuegen_Referenzfenster, and the grid is
            ' then refilled so the pasted values appear.
            Einfuegen_Referenzfenster(Bauteilnummer)

            Tabelle_Aktualisieren()

        End If

    End Sub
End Class
