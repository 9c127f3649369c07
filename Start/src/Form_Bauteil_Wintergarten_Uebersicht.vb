''' <summary>
''' Shows the stored winter-garden entries in a grid and opens or deletes single entries from it.
''' The constructor lays out the grid, sets column widths and fills it; the Load and Activated
''' events start timers whose ticks re-apply the widths and refill the grid once the form is on
''' screen. Grid rows 0 and 1 are fixed headers, so entry x sits in row x+1, with its number in
''' column 1. The edit actions (double-click or menu) and the delete menu both read the entry number
''' from column 1 of the selected row.
''' </summary>
Public Class Form_Bauteil_Wintergarten_Uebersicht

    Dim Laden_Fertig As Single
    Sub New()
        InitializeComponent()
        Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)
        Modul_Version.TabStyle(VB_Version.Optik, Me.UltraTabControl)

        ' Must come before the first refill, because it sets the row count that the rows written
        ' there rely on.
        Call Tabellen_Vorbereiten()
        Call Tabellen_Abmessung()

        Call Tabelle_Aktualisieren()

    End Sub
    Private Sub Form_Bauteil_Wintergarten_Uebersicht_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Timer1.Start()
    End Sub
    Private Sub Form_Bauteil_Wintergarten_Uebersicht_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' Restarting both timers on every activation refreshes widths and names each time the form
        ' regains focus, after the event itself has returned.
        Timer1.Start()
        Timer2.Start()
    End Sub
    Private Sub Form_Bauteil_Wintergarten_Uebersicht_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping first makes each start produce exactly one tick.
        Timer1.Stop()
        Call Tabellen_Abmessung()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick

        Timer2.Stop()
        Call Tabelle_Aktualisieren()

    End Sub
    Private Sub Tabelle_Aktualisieren()
        Dim x As Single
        Dim Zeile_1 As Single

        Cursor = Cursors.WaitCursor

        Call Alles_Berechnen()

        ' The selected row is remembered and restored after the refill, but only when it still
        ' lies within the grid's row count.
        Zeile_1 = FlexGrid.Row
        ' Data index x maps to grid row x+1 because two header rows come first, so entry 1 lands
        ' in row 2.
        For x = 1 To VB_Anzahl_BT_Wintergarten
            ' Anlage aktuell
            FlexGrid.TextMatrix(x + 1, 2) = VB_BT_Wintergarten(x).Bezeichnung
        Next

        If FlexGrid.Row > 0 Then
            If Zeile_1 < FlexGrid.Rows Then
                FlexGrid.Row = Zeile_1
            End If
        End If

        Cursor = Cursors.Default

    End Sub

    Private Sub Tabellen_Vorbereiten()

        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None

        ' Two header rows plus one per entry: 3 entries give 5 rows, with data in rows 2 to 4.
        FlexGrid.Rows = VB_Anzahl_BT_Wintergarten + 2
        FlexGrid.Cols = 3
        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 2

        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)


        Dim x As Single
        For x = 1 To VB_Anzahl_BT_Wintergarten
            FlexGrid.TextMatrix(x + 1, 0) = MySprache(My.Settings.Beschriftung_Wintergarten)
            FlexGrid.TextMatrix(x + 1, 1) = x
        Next


        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        MenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)

        CMenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        CMenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)

        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Wintergarten)

    End Sub
    Private Sub Tabellen_Abmessung()
        Try
            FlexGrid.ColWidth(0) = 100
            FlexGrid.ColWidth(1) = 25
            ' Subtracts 170 in total from the MDI width, so a width of 1000 gives 830 for the name
            ' column.
            FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 125

            FlexGrid.Visible = True

        Catch ex As Exception
        End Try
    End Sub

    Private Sub Bearbeiten_Oeffnen(sender As Object, e As EventArgs) Handles MenuBearbeiten.Click, FlexGrid.DoubleClick, CMenuBearbeiten.Click

        ' Only type 7 opens a detail form; type 6 and all other values do nothing.
        Select Case VB_Version.Typ
            Case 6
            Case 7
                Dim f1 = New Form_Bauteil_Wintergarten_Detail_WB_4108(FlexGrid.TextMatrix(FlexGrid.Row, 1))

                f1.Name = MySprache(My.Settings.Beschriftung_Wintergarten) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)
                ' The form name is label plus number, so a second open of the same entry is
                ' refused and the new instance disposed.
                If formularoffen(f1.Name) = True Then
                    MsgBox("          " & MySprache(My.Settings.Meldung_Bauteil_ist_Geoeffnet) & "          ")
                    f1.Dispose()
                    Exit Sub
                End If

                f1.MdiParent = VB_Version.Masterformular
                f1.Text = f1.Name
                f1.Show()
                Call formularoeffnen(f1.Name)
        End Select


    End Sub

    Private Sub Button_Loeschen_Click(sender As Object, e As EventArgs) Handles MenuLoeschen.Click, CMenuLoeschen.Click
        ' Loeschen der Anlage
        Dim Zeile_GW_Nr As Single
        ' Löschen
        If FlexGrid.Row > 1 Then
            Zeile_GW_Nr = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Call Loeschen_Wintergarten(Zeile_GW_Nr)

            Call Tabelle_Aktualisieren()
        End If
    End Sub

End Class
