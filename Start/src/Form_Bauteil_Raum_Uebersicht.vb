''' <summary>
''' Lists the building's rooms in a grid with their name, gross area, gross volume and ventilation
''' volume, and lets the user edit, delete, move, copy and paste rooms from the menu, the context
''' menu or by double-clicking. The grid puts captions in row 0 and units in row 1, so room i sits
''' in grid row i+1, and column 1 holds the room number. Every row action reads that number back,
''' passes it to a shared room routine and then refills the grid. The constructor builds headers,
''' sets widths and fills the data. Load and Activated start one-shot timers that reapply the widths
''' and refill the grid after the form is shown.
''' </summary>
Public Class Form_Bauteil_Raum_Uebersicht

    Dim Laden_Fertig As Single

    Public Sub New()
        InitializeComponent()
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        ' Tabellen_Vorbereiten sets the row count from VB_Anzahl_BT_Raum, so it must run before
        ' Tabelle_Aktualisieren writes to rows up to VB_Anzahl_BT_Raum+1.
        Tabellen_Vorbereiten()
        Tabellen_Abmessung()
        Tabelle_Aktualisieren()
    End Sub
    Private Sub Form_Bauteil_Raum_Uebersicht_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Deferring the width layout to a timer tick lets it run after the form has been shown
        ' rather than during loading.
        Timer1.Start()
    End Sub
    Private Sub Form_Bauteil_Raum_Uebersicht_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Timer1.Start()
        ' Each activation refills the grid, so values that changed while another window was active
        ' are recalculated and shown.
        Timer2.Start()
    End Sub
    Private Sub Form_Bauteil_Raum_Uebersicht_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
    End Sub
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping first makes each timer fire only once per Start.
        Timer1.Stop()
        Tabellen_Abmessung()
    End Sub
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Tabelle_Aktualisieren()
    End Sub
    Private Sub Tabelle_Aktualisieren()
        Me.Cursor = Cursors.WaitCursor
        ' All values are recalculated before they are read, so the area and volume columns match
        ' the current room data.
        Alles_Berechnen()

        Dim VB_Row As Single
        ' The selected row is saved so the selection can be put back after the cells are
        ' rewritten.
        VB_Row = FlexGrid.Row
        ' Room 1 goes to grid row 2 and room 2 to row 3, directly below the caption and unit rows.
        For Index As Single = 1 To VB_Anzahl_BT_Raum
            FlexGrid.TextMatrix(Index + 1, 2) = VB_BT_Raum(Index).Bezeichnung
            FlexGrid.TextMatrix(Index + 1, 3) = FormatNumber(VB_BT_Raum(Index).Bruttoflaeche)
            FlexGrid.TextMatrix(Index + 1, 4) = FormatNumber(VB_BT_Raum(Index).Bruttovolumen)
            FlexGrid.TextMatrix(Index + 1, 5) = FormatNumber(VB_BT_Raum(Index).Lueftungsvolumen)
        Next
        If FlexGrid.Row > 0 Then
            ' The saved row is restored only if it still lies within the grid's current row count.
            If VB_Row < FlexGrid.Rows Then FlexGrid.Row = VB_Row
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Tabellen_Vorbereiten()
        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        ' The grid has two fixed rows plus one row per room; for example, 3 rooms give 5 rows.
        FlexGrid.Rows = VB_Anzahl_BT_Raum + 2
        FlexGrid.Cols = 6
        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 2
        FlexGrid.FixedAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.FixedAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.FixedAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.ColAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.ColAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.ColAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)
        FlexGrid.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Flaeche)
        FlexGrid.TextMatrix(0, 4) = MySprache(My.Settings.Beschriftung_Bruttovolumen)
        FlexGrid.TextMatrix(0, 5) = MySprache(My.Settings.Beschriftung_Lueftungsvolumen)
        FlexGrid.TextMatrix(1, 3) = "[m²]"
        FlexGrid.TextMatrix(1, 4) = "[m³]"
        FlexGrid.TextMatrix(1, 5) = "[m³]"
        For Index As Single = 1 To VB_Anzahl_BT_Raum
            FlexGrid.TextMatrix(Index + 1, 0) = MySprache(My.Settings.Beschriftung_Raum)
            ' This room number is the ID that the edit, delete, move, copy and paste handlers read
            ' back.
            FlexGrid.TextMatrix(Index + 1, 1) = Index
        Next

        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        MenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        MenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        MenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        MenuKopieren.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Kopieren)
        MenuEinfuegen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Einfuegen)

        CMenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        CMenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        CMenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        CMenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        CMenuKopieren.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Kopieren)
        CMenuEinfuegen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Einfuegen)

        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Raum)
    End Sub
    Private Sub Tabellen_Abmessung()
        Try
            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25
            FlexGrid.ColWidth(3) = 90
            FlexGrid.ColWidth(4) = 90
            FlexGrid.ColWidth(5) = 90
            ' The other columns add up to 60+25+90+90+90 = 355, so the name column fills the
            ' remaining width; for example, MDI_Breite 1000 gives 1000-20-25-355 = 600.
            FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 355
            ' Any exception in this block is ignored, so when an assignment fails, the grid may
            ' stay hidden.
            FlexGrid.Visible = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Bearbeiten_Oeffnen(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuBearbeiten.Click, CMenuBearbeiten.Click, FlexGrid.DoubleClick
        ' Opens the detail form for the room number in column 1 of the selected row.
        Dim form_neu As New Form_Bauteil_Raum_NWB_Detail(FlexGrid.TextMatrix(FlexGrid.Row, 1))
        form_neu.Name = MySprache(My.Settings.Beschriftung_Raum) & "-" & (FlexGrid.TextMatrix(FlexGrid.Row, 1))
        ' The window name is the room caption plus the room number, for example "<caption>-3". It
        ' keys the open-window check, so a room is only open once and a duplicate instance is
        ' disposed.
        If formularoffen(form_neu.Name) = False Then
            form_neu.MdiParent = VB_Version.Masterformular
            form_neu.Text = form_neu.Name
            form_neu.Show()
            formularoeffnen(form_neu.Name)
        Else
            MsgBox("          " & MySprache(My.Settings.Meldung_Raum_ist_Geoeffnet) & "          ")
            form_neu.Dispose()
        End If
    End Sub
    Private Sub Button_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuLoeschen.Click, CMenuLoeschen.Click
        ' Row > 1 skips the caption and unit rows, so only room rows can be deleted.
        If FlexGrid.Row > 1 Then
            Dim VB_ID As Single
            VB_ID = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Loeschen_Raum(VB_ID)

            Tabelle_Aktualisieren()
        End If
    End Sub
    Private Sub Button_Hochschieben_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuHochschieben.Click, CMenuHochschieben.Click
        If FlexGrid.Row > 1 Then
            Dim VB_ID As Single
            VB_ID = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            Hochschieben_Raum(VB_ID)
            Tabelle_Aktualisieren()
            ' A room moved up from number n becomes n-1, which lies in grid row n, so row VB_ID
            ' selects it again; for example, room 3 in row 4 becomes room 2 in row 3.
            If FlexGrid.Row > 2 Then FlexGrid.Row = VB_ID
        End If
    End Sub
    Private Sub Button_Runterschieben_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuRunterschieben.Click, CMenuRunterschieben.Click
        Try
            If FlexGrid.Row > 1 Then
                Dim VB_ID As Single
                VB_ID = FlexGrid.TextMatrix(FlexGrid.Row, 1)
                Runterschieben_Raum(VB_ID)
                Tabelle_Aktualisieren()
                ' A room moved down from number n becomes n+1 in grid row n+2; any exception here,
                ' such as from an out-of-range row, is ignored.
                FlexGrid.Row = VB_ID + 2
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Button_Kopieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuKopieren.Click, CMenuKopieren.Click
        If FlexGrid.Row > 1 Then
            Dim VB_ID As Single
            VB_ID = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Kopieren_Raum(VB_ID)
            ' Paste becomes available in both menus only after a room has been copied.
            MenuEinfuegen.Enabled = True
            CMenuEinfuegen.Enabled = True
        End If
    End Sub
    Private Sub Button_Einfuegen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuEinfuegen.Click, CMenuEinfuegen.Click
        If FlexGrid.Row > 1 Then
            Dim VB_ID As Single
            VB_ID = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            ' The selected room number is passed to the paste routine, and the grid is refilled
            ' afterwards to show the result.
            Einfuegen_Raum(VB_ID)
            Tabelle_Aktualisieren()
        End If
    End Sub

End Class
