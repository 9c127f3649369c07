''' <summary>
''' Shows a grid listing each TWD component from the global VB_BT_TWD array, with localized captions
''' taken from MySprache. The constructor lays out the grid, sizes the columns and fills in the
''' values. Load and Activated start timers whose ticks redo the sizing and the refill, so the list
''' is rebuilt whenever the form is activated again. Double-click or the edit menus open a detail
''' form for the selected entry, and the delete menus remove it and refill the grid.
''' </summary>
Public Class Form_Bauteil_TWD_Uebersicht

    Private Laden_Fertig As Single

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        Modul_Version.FormHintergrundFarbe(VB_Version.Optik, Me)

        Modul_Version.TabStyle(VB_Version.Optik, UltraTabControl)

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Tabellen_Vorbereiten()

        Tabellen_Abmessung()

        Tabelle_Aktualisieren()

    End Sub

    Private Sub Form_Bauteil_TWD_Uebersicht_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        Timer1.Start()

    End Sub

    Private Sub Form_Bauteil_TWD_Uebersicht_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated

        Timer1.Start()

        Timer2.Start()

    End Sub

    Private Sub Form_Bauteil_TWD_Uebersicht_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize


    End Sub
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick

        ' Stopping the timer first makes each start produce exactly one tick.
        Timer1.Stop()

        Tabellen_Abmessung()

    End Sub

    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer2.Tick

        Timer2.Stop()

        Tabelle_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Alles_Berechnen runs before any values are read, so the shown values are recalculated ones.
    ''' Entry i is written to row i+1, below the two fixed header rows, so entry 1 lands in row 2.
    ''' </summary>
    Private Sub Tabelle_Aktualisieren()

        Cursor = Cursors.WaitCursor

        Alles_Berechnen()

        ' The selected row is saved so it can be restored after the refill. It is restored only if
        ' it still lies inside the grid. For example, a saved row 5 in a grid with Rows = 4 is
        ' dropped.
        Dim Speicher_Merker As Single = FlexGrid.Row

        Dim i As Single

        For i = 1 To VB_Anzahl_BT_TWD

            FlexGrid.TextMatrix(i + 1, 2) = VB_BT_TWD(i).Bezeichnung

            FlexGrid.TextMatrix(i + 1, 3) = VB_BT_TWD(i).Zone_Bauteillage_Lang

            FlexGrid.TextMatrix(i + 1, 4) = VB_BT_TWD(i).Himmelsrichtung_Lang

            FlexGrid.TextMatrix(i + 1, 5) = FormatNumber(VB_BT_TWD(i).Flaeche)

            FlexGrid.TextMatrix(i + 1, 6) = FormatNumber(VB_BT_TWD(i).UWert)

            ' FX is shown with 2 decimals, while area and U-value use FormatNumber's default
            ' digits.
            FlexGrid.TextMatrix(i + 1, 7) = FormatNumber(VB_BT_TWD(i).FX, 2)

        Next i

        If FlexGrid.Row > 0 Then

            If Speicher_Merker < FlexGrid.Rows Then

                FlexGrid.Row = Speicher_Merker

            End If

        End If

        Cursor = Cursors.Default

    End Sub

    Private Sub Tabellen_Vorbereiten()

        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None

        ' The two extra rows hold the fixed header rows. Rows are sized from the entry count at
        ' this point only.
        FlexGrid.Rows = VB_Anzahl_BT_TWD + 2

        FlexGrid.Cols = 8

        FlexGrid.FixedCols = 2

        ' Row 0 carries the captions and row 1 the units. Columns 0 and 1 carry the label and the
        ' entry number.
        FlexGrid.FixedRows = 2

        FlexGrid.FixedAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter

        FlexGrid.FixedAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter

        FlexGrid.FixedAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter

        FlexGrid.FixedAlignment(6) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter

        FlexGrid.FixedAlignment(7) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter

        FlexGrid.ColAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter

        FlexGrid.ColAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter

        FlexGrid.ColAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter

        FlexGrid.ColAlignment(6) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter

        FlexGrid.ColAlignment(7) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter

        FlexGrid.TextMatrix(0, 0) = ""

        FlexGrid.TextMatrix(0, 1) = ""

        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)

        FlexGrid.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Zone)

        FlexGrid.TextMatrix(0, 4) = MySprache(My.Settings.Beschriftung_Himmelsrichtung)

        FlexGrid.TextMatrix(0, 5) = MySprache(My.Settings.Beschriftung_Flaeche)

        FlexGrid.TextMatrix(0, 6) = MySprache(My.Settings.Beschriftung_UWert)

        FlexGrid.TextMatrix(0, 7) = MySprache(My.Settings.Beschriftung_FX)

        ' Only the area and U-value columns get a unit.
        FlexGrid.TextMatrix(1, 5) = "[m²]"

        FlexGrid.TextMatrix(1, 6) = "[W/(m²K)]"

        Dim i As Single

        For i = 1 To VB_Anzahl_BT_TWD

            FlexGrid.TextMatrix(i + 1, 0) = MySprache(My.Settings.Beschriftung_Bauteil)

            ' The entry number written here is what the edit and delete handlers read from column
            ' 1 to identify the entry.
            FlexGrid.TextMatrix(i + 1, 1) = i

        Next i

        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)

        MenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)

        CMenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)

        CMenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)

        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Wintergarten)

    End Sub

    Private Sub Tabellen_Abmessung()

        Try

            FlexGrid.ColWidth(0) = 60

            FlexGrid.ColWidth(1) = 25

            FlexGrid.ColWidth(3) = 80

            FlexGrid.ColWidth(4) = 80

            FlexGrid.ColWidth(5) = 60

            FlexGrid.ColWidth(6) = 60

            FlexGrid.ColWidth(7) = 60

            ' Column 2 takes the leftover width. The seven fixed widths above add up to 425, so
            ' with MDI_Breite = 1000 the column gets 1000 − 20 − 25 − 425 = 530. Any exception is
            ' swallowed, so a failure before the next line leaves the grid's visibility unchanged.
            FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 425

            FlexGrid.Visible = True

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Bearbeiten_Oeffnen(ByVal sender As Object, ByVal e As EventArgs) Handles MenuBearbeiten.Click, CMenuBearbeiten.Click, FlexGrid.DoubleClick


        ' Only version type 7 opens a detail form. Type 6 and all other types do nothing.
        Select Case VB_Version.Typ

            Case 6

            Case 7

                Dim Dialog As New Form_Bauteil_TWD_Detail_WB_4108(FlexGrid.TextMatrix(FlexGrid.Row, 1))
                ' The name combines the caption and the entry number, and formularoffen and
                ' formularoeffnen use it as the key that keeps the same entry from being opened
                ' twice.
                Dialog.Name = MySprache(My.Settings.Beschriftung_TWD) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)

                If formularoffen(Dialog.Name) = False Then

                    Dialog.MdiParent = VB_Version.Masterformular
                    Dialog.Text = Dialog.Name
                    Dialog.Show()
                    formularoeffnen(Dialog.Name)
                Else
                    MsgBox("          " & MySprache(My.Settings.Meldung_Bauteil_ist_Geoeffnet) & "          ")
                    ' The form created above is disposed here because it is never shown.
                    Dialog.Dispose()

                End If

        End Select

    End Sub
    Private Sub Button_Loeschen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuLoeschen.Click, CMenuLoeschen.Click

        ' Row > 1 excludes the two header rows, so only a data row's entry number is passed to
        ' Loeschen_TWD.
        If FlexGrid.Row > 1 Then

            Loeschen_TWD(FlexGrid.TextMatrix(FlexGrid.Row, 1))

            Tabelle_Aktualisieren()

        End If

    End Sub

End Class
