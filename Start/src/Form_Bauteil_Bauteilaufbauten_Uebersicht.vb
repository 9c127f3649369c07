''' <summary>
''' A window listing every component build-up in a grid, with one row per entry showing its
''' designation and U-value, and menu and context-menu commands that act on the entry in the
''' selected row. Row r holds entry r-1, because two fixed header rows come first, and the entry
''' number is read back from column 1. Commands pass that number to shared routines elsewhere in the
''' program and then rebuild the grid. Two one-shot timers defer column sizing and a full
''' recalculation and refresh until after loading or activation.
''' </summary>
Public Class Form_Bauteil_Bauteilaufbauten_Uebersicht

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        ' Add any initialization after the InitializeComponent() call.
        Tabellen_Vorbereiten()
        Tabellen_Abmessung()
        Tabelle_Aktualisieren()
    End Sub

    Dim Laden_Fertig As Single

    '---------------------
    Private Sub Form_Bauteil_Bauteilaufbauten_Uebersicht_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Column sizing runs on the timer tick rather than inside the load event.
        Timer1.Start()
    End Sub
    '---------------------
    Private Sub Form_Bauteil_Bauteilaufbauten_Uebersicht_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' Each activation schedules a column resize and a full recalculation and refresh, so the
        ' grid shows current values when the window comes back to the front.
        Timer1.Start()
        Timer2.Start()
    End Sub
    '---------------------
    Private Sub Form_Bauteil_Bauteilaufbauten_Uebersicht_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
    End Sub
    '---------------------
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' Stopping first makes the tick run only once per start.
        Timer1.Stop()
        Tabellen_Abmessung()
    End Sub
    '---------------------
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Tabelle_Aktualisieren()
    End Sub
    '---------------------
    Private Sub Tabellen_Vorbereiten()

        ' Sorting stays off because handlers map grid rows to entries by position.
        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None

        ' Two fixed rows hold the captions and the unit line, so there is one data row per entry,
        ' e.g. 10 entries give 12 rows.
        FlexGrid.Rows = VB_Anzahl_Bauteilaufbauten + 2
        FlexGrid.Cols = 4
        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 2

        FlexGrid.FixedAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.ColAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter

        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)
        FlexGrid.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_UWert)
        FlexGrid.TextMatrix(1, 3) = "[W/(m²K)]"

        Dim x As Single
        For x = 1 To VB_Anzahl_Bauteilaufbauten
            FlexGrid.TextMatrix(x + 1, 0) = MySprache(My.Settings.Beschriftung_Bauteil)
            ' Column 1 stores the entry number, which every command reads back as its position;
            ' entry 1 sits in row 2.
            FlexGrid.TextMatrix(x + 1, 1) = x
        Next

        MenuDatei.Text = MySprache(My.Settings.Beschriftung_Datei)
        MenuBauteilLaden.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_BauteilLaden)
        MenuBauteilSpeichern.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_BauteilSpeichern)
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
    '---------------------
    Private Sub Tabelle_Aktualisieren()
        Me.Cursor = Cursors.WaitCursor

        ' Values are recalculated before the grid is filled, so the U-values shown are current.
        Alles_Berechnen()

        Dim Gemerkt_Pos As Single = FlexGrid.Row

        Dim x As Single
        For x = 1 To VB_Anzahl_Bauteilaufbauten
            FlexGrid.TextMatrix(x + 1, 2) = VB_Bauteilaufbauten(x).Bezeichnung
            ' The U-value is shown with three decimals.
            FlexGrid.TextMatrix(x + 1, 3) = FormatNumber(VB_Bauteilaufbauten(x).UWert, 3)
        Next

        ' The remembered row is put back only when there is a current row and it still exists in
        ' the grid.
        If FlexGrid.Row > 0 Then
            If Gemerkt_Pos < FlexGrid.Rows Then
                FlexGrid.Row = Gemerkt_Pos
            End If
        End If
        Me.Cursor = Cursors.Default

    End Sub
    '---------------------
    Private Sub Tabellen_Abmessung()
        Try
            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25
            FlexGrid.ColWidth(3) = 60
            ' The designation column takes the remaining width: with MDI_Breite 800 it gets 800 -
            ' 190 = 610.
            FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 145
            ' The grid is made visible only after all widths are set; an exception before this
            ' point is caught and leaves visibility unchanged.
            FlexGrid.Visible = True
        Catch ex As Exception
        End Try
    End Sub
    '---------------------
    Private Sub Bearbeiten_Oeffnen(sender As System.Object, e As System.EventArgs) Handles MenuBearbeiten.Click, FlexGrid.DoubleClick, CMenuBearbeiten.Click

        ' The detail form is built for the entry number in column 1 of the selected row.
        Dim Form_Bauteil As New Form_Bauteil_Bauteilaufbauten_Detail(FlexGrid.TextMatrix(FlexGrid.Row, 1))

        ' The name, e.g. the label text plus "-3", serves as the key that formularoffen uses to
        ' find an open window.
        Form_Bauteil.Name = MySprache(My.Settings.Beschriftung_Bauteil) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)

        ' If that entry's window is already open, a message is shown and the new form is disposed
        ' without being shown.
        If formularoffen(Form_Bauteil.Name) = False Then
            Form_Bauteil.Text = Form_Bauteil.Name
            Form_Bauteil.MdiParent = VB_Version.Masterformular
            Form_Bauteil.Show()
            formularoeffnen(Form_Bauteil.Name)
        Else
            MsgBox("          " & MySprache(My.Settings.Meldung_Bauteil_ist_Geoeffnet) & "          ")
            Form_Bauteil.Dispose()
        End If
    End Sub
    '---------------------
    Private Sub Button_Loeschen_Click(sender As System.Object, e As System.EventArgs) Handles MenuLoeschen.Click, CMenuLoeschen.Click
        ' Rows 0 and 1 are headers, so only rows above 1 refer to an entry.
        If FlexGrid.Row > 1 Then
            Dim Position As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Loeschen_Bauteilaufbauten(Position)
            Tabelle_Aktualisieren()
        End If
    End Sub
    '---------------------
    Private Sub Button_Hochschieben_Click(sender As System.Object, e As System.EventArgs) Handles MenuHochschieben.Click, CMenuHochschieben.Click
        If FlexGrid.Row > 1 Then
            Dim Position As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Hochschieben_Bauteilaufbauten(Position)
            Tabelle_Aktualisieren()
            ' After moving up, entry p sits at position p-1, which is row p, so the selection
            ' follows it; e.g. entry 3 in row 4 goes to row 3.
            If FlexGrid.Row > 2 Then
                FlexGrid.Row = Position
            End If
        End If
    End Sub
    '---------------------
    Private Sub Button_Runterschieben_Click(sender As System.Object, e As System.EventArgs) Handles MenuRunterschieben.Click, CMenuRunterschieben.Click
        Try
            If FlexGrid.Row > 1 Then
                Dim Position As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
                Runterschieben_Bauteilaufbauten(Position)
                Tabelle_Aktualisieren()
                ' After moving down, entry p sits at position p+1, which is row p+2; e.g. entry 3
                ' in row 4 goes to row 5. Any exception in the move or the reselect is caught and
                ' ignored.
                FlexGrid.Row = Position + 2
            End If
        Catch ex As Exception
        End Try
    End Sub
    '---------------------
    Private Sub MenuKopieren_Click(sender As System.Object, e As System.EventArgs) Handles MenuKopieren.Click, CMenuKopieren.Click
        If FlexGrid.Row > 1 Then
            Dim Position As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Kopieren_Bauteilaufbauten(Position)
            ' Paste is enabled only after something has been copied.
            MenuEinfuegen.Enabled = True
            CMenuEinfuegen.Enabled = True
        End If
    End Sub
    '---------------------
    Private Sub MenuEinfuegen_Click(sender As System.Object, e As System.EventArgs) Handles MenuEinfuegen.Click, CMenuEinfuegen.Click
        If FlexGrid.Row > 1 Then
            Dim Position As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            ' The copied data is pasted into the selected entry's position, and the grid is then
            ' refreshed to show it.
            Einfuegen_Bauteilaufbauten(Position)
            Tabelle_Aktualisieren()
        End If
    End Sub
    '---------------------
    Private Sub MenuBauteilSpeichern_Click(sender As System.Object, e As System.EventArgs) Handles MenuBauteilSpeichern.Click
        If FlexGrid.Row > 1 Then
            Dim Position As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            ' Saving does not change the list, so the grid is not refreshed.
            BauteilSpeichern_Bauteilaufbauten(Position)
        End If
    End Sub
    '---------------------
    Private Sub MenuBauteilLaden_Click(sender As System.Object, e As System.EventArgs) Handles MenuBauteilLaden.Click
        Dim Position As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
        Dim Antwort As Single
        If VB_Bauteilaufbauten(Position).Bezeichnung <> "" Then
            ' An empty entry skips the question, so Antwort stays 0 and loading goes ahead.
            Antwort = MsgBox("                              " & MySprache(My.Settings.Meldung_Daten_Ueberschreiben) & "                              ", MsgBoxStyle.YesNo, MySprache(My.Settings.Meldung_Achtung))
        Else
        End If
        ' Only a No answer cancels; Yes, or a skipped question, goes on to load into the selected
        ' entry.
        If Antwort = MsgBoxResult.No Then

        Else
            If FlexGrid.Row > 1 Then
                BauteilLaden_Bauteilaufbauten(Position)
                Tabelle_Aktualisieren()
            End If
        End If
    End Sub

End Class
