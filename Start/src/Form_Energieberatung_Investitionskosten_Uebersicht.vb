''' <summary>
''' Lists the investment cost items held in the global array VB_EB_Investitionskosten (1-based,
''' VB_Anzahl_EB_Investitionskosten entries) in a grid with designation, area and total cost, plus a
''' grand total label. The constructor labels the grid and menus, sizes the columns and fills the
''' rows. On Load and Activated the timers defer resizing and refilling, so changes made in detail
''' windows show up when the form is activated again. Menu and context-menu handlers read the
''' position number from column 1 of the selected row, pass it to shared routines that delete, move,
''' copy or insert items, and then refill the grid. Rows 0 and 1 are header rows, so item i sits in
''' grid row i+1.
''' </summary>
Public Class Form_Energieberatung_Investitionskosten_Uebersicht
    Inherits System.Windows.Forms.Form
    Dim Laden_Fertig As Single

    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        GroupBoxStyle(VB_Version.Optik, BoxBauteilueberblick)
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Tabellen_Vorbereiten()
        Tabellen_Abmessung()

        Tabelle_Aktualisieren()
    End Sub

    Private Sub Form_Energieberatung_Investitionskosten_Uebersicht_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Column widths depend on the MDI width, so they are applied again shortly after the form
        ' is shown.
        Timer1.Start()

    End Sub

    Private Sub Form_Energieberatung_Investitionskosten_Uebersicht_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Timer1.Start()
        Timer2.Start()
    End Sub


    Private Sub Form_Energieberatung_Investitionskosten_Uebersicht_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping first makes each Start produce a single tick.
        Timer1.Stop()
        Tabellen_Abmessung()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Tabelle_Aktualisieren()
    End Sub

    Private Sub Tabelle_Aktualisieren()
        Cursor = Cursors.WaitCursor
        ' Alles_Berechnen runs before the array is read, so the grid shows the values it leaves
        ' behind.
        Alles_Berechnen()

        ' The selected row is remembered because rewriting cells can move the selection.
        Dim Speicher_Zeile As Single = FlexGrid.Row
        Dim i As Single = 0

        For i = 1 To VB_Anzahl_EB_Investitionskosten
            FlexGrid.TextMatrix(i + 1, 2) = VB_EB_Investitionskosten(i).Bezeichnung
            FlexGrid.TextMatrix(i + 1, 3) = VB_EB_Investitionskosten(i).Bereich_Lang
            FlexGrid.TextMatrix(i + 1, 4) = FormatNumber(VB_EB_Investitionskosten(i).Gesamtkosten, 2)
        Next
        If FlexGrid.Row > 0 Then
            ' The old row is restored only while it still exists in the grid.
            If Speicher_Zeile < FlexGrid.Rows Then
                FlexGrid.Row = Speicher_Zeile
            End If
        End If

        ' Passing -1 as the digit count lets FormatNumber use the regional default number of
        ' decimals.
        Label_Gesamt_Flaeche_Wert.Text = FormatNumber(VB_Allgemein.Investitionskosten.Gesamtkosten, -1)

        Cursor = Cursors.Default
    End Sub

    Private Sub Tabellen_Vorbereiten()
        Dim i As Single

        FlexGrid.AllowSorting = False
        ' There are two header rows plus one row per item. For example, 3 items give 5 rows, and
        ' the items sit in rows 2 to 4.
        FlexGrid.Rows = VB_Anzahl_EB_Investitionskosten + 2

        FlexGrid.Cols = 5


        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 2
        FlexGrid.FixedAlignment(3) = 4
        FlexGrid.FixedAlignment(4) = 4

        FlexGrid.ColAlignment(3) = 4
        FlexGrid.ColAlignment(4) = 4

        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)
        FlexGrid.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Bereich)
        FlexGrid.TextMatrix(0, 4) = MySprache(My.Settings.Beschriftung_Kosten)
        FlexGrid.TextMatrix(1, 4) = "[Euro]"

        For i = 1 To VB_Anzahl_EB_Investitionskosten
            FlexGrid.TextMatrix(i + 1, 0) = MySprache(My.Settings.Beschriftung_Position)
            ' This position number in column 1 is what every handler later reads back as the item
            ' index.
            FlexGrid.TextMatrix(i + 1, 1) = i
        Next

        'Tabs Beschriften
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Investitionen)

        'Toolbar Beschriften
        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        MenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        MenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        MenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        MenuKopieren.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Kopieren)
        MenuEinfuegen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Einfuegen)

        'Kontextmenü Beschriften
        CMenu.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        CMenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        CMenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        CMenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        CMenuKopieren.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Kopieren)
        CMenuEinfuegen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Einfuegen)

        Label_Gesamt_Flaeche.Text = MySprache(My.Settings.Beschriftung_Gesamtinvestitionskosten)
    End Sub

    Private Sub Tabellen_Abmessung()
        Try
            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25
            FlexGrid.ColWidth(3) = 180
            FlexGrid.ColWidth(4) = 80
            ' Column 2 takes the remaining width. 60+25+180+80 is 345, so an MDI width of 1000
            ' gives 1000-20-25-345 = 610.
            FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 345
            ' The grid is made visible only if every width assignment succeeds, because an
            ' exception skips this line and is ignored.
            FlexGrid.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Bearbeiten_Oeffnen(sender As Object, e As EventArgs) Handles MenuBearbeiten.Click, FlexGrid.DoubleClick, CMenuBearbeiten.Click
        ' The detail form receives the position number taken from column 1 of the selected row.
        Dim Form_Investitionskosten As New Form_Energieberatung_Investitionskosten_Detail(FlexGrid.TextMatrix(FlexGrid.Row, 1))
        Form_Investitionskosten.Name = MySprache(My.Settings.Beschriftung_Investitionskosten) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)
        ' The name, built from a label and the position number, is the key used to detect an
        ' already open window for the same item. In that case the new instance is disposed and
        ' never shown.
        If formularoffen(Form_Investitionskosten.Name) = False Then
            Form_Investitionskosten.MdiParent = VB_Version.Masterformular
            Form_Investitionskosten.Text = Form_Investitionskosten.Name

            Form_Investitionskosten.Show()
            ' The name is registered after Show so that later opens of the same position are
            ' refused.
            formularoeffnen(Form_Investitionskosten.Name)
        Else
            MsgBox(MySprache(My.Settings.Meldung_Position_ist_Geoeffnet))
            Form_Investitionskosten.Dispose()
            Exit Sub
        End If

    End Sub

    Private Sub Button_Loeschen_Click(sender As Object, e As EventArgs) Handles MenuLoeschen.Click, CMenuLoeschen.Click
        ' The cell text is converted to Single. The grid is refilled afterwards because the
        ' remaining items change.
        Dim Speicher_Nummer As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
        Loeschen_Investitionskosten(Speicher_Nummer)
        Tabelle_Aktualisieren()
    End Sub

    Private Sub Button_Hochschieben_Click(sender As Object, e As EventArgs) Handles MenuHochschieben.Click, CMenuHochschieben.Click
        ' A row above 1 is a data row, so header rows 0 and 1 are excluded.
        If FlexGrid.Row > 1 Then
            Dim Speicher_Nummer As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Hochschieben_Investitionskosten(Speicher_Nummer)
            Tabelle_Aktualisieren()
            If (FlexGrid.Row > 2) Then
                ' After moving up, position n becomes n-1, which sits in row n. For example,
                ' position 3 in row 4 becomes position 2 in row 3.
                FlexGrid.Row = Speicher_Nummer
            End If
        End If
    End Sub

    Private Sub Button_Runterschieben_Click(sender As Object, e As EventArgs) Handles MenuRunterschieben.Click, CMenuRunterschieben.Click
        Try
            If FlexGrid.Row > 1 Then
                Dim Speicher_Nummer As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
                Runterschieben_Investitionskosten(Speicher_Nummer)
                Tabelle_Aktualisieren()
                ' After moving down, position n becomes n+1, which sits in row n+2. For example,
                ' position 3 in row 4 moves to row 5. Any exception in this block is ignored.
                FlexGrid.Row = Speicher_Nummer + 2
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button_Kopieren_Click(sender As Object, e As EventArgs) Handles MenuKopieren.Click, CMenuKopieren.Click
        If FlexGrid.Row > 1 Then
            Dim Speicher_Nummer As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Kopieren_Investitionskosten(Speicher_Nummer)
            ' Paste becomes available only after something has been copied.
            MenuEinfuegen.Enabled = True
            CMenuEinfuegen.Enabled = True
        End If
    End Sub

    Private Sub Button_Einfuegen_Click(sender As Object, e As EventArgs) Handles MenuEinfuegen.Click, CMenuEinfuegen.Click
        If FlexGrid.Row > 1 Then
            Dim Speicher_Nummer As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            ' The insert happens at the position of the selected row, and the grid is then
            ' refilled to show the result.
            Einfuegen_Investitionskosten(Speicher_Nummer)
            Tabelle_Aktualisieren()
        End If
    End Sub

End Class
