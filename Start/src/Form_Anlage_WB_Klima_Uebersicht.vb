' Lists the configured climate (cooling) systems in a grid and shows the monthly energy results of
' the selected system for the project building and the reference building in two grouped list
' views. The constructor lays out and fills the grid, then builds the list view columns and
' groups, and that step fills the views for the first time. Three one-shot timers defer later
' work: Load starts Timer1, which sizes the grid and then starts Timer3. Activated starts Timer2,
' which refreshes the grid and the views, and Resize starts Timer3, which refreshes the views.
' Every action reads the system number from column 1 of the selected grid row, and results come
' from global structures that Alles_Berechnen recalculates before they are read.
Imports DLL_Structure.Class_Structure

Public Class Form_Anlage_WB_Klima_Uebersicht

    Private Laden_Fertig As Single

#Region "Events Form"

    ''' <summary>
    ''' Steps run in a fixed order. Tabellen_Vorbereiten creates the grid rows before
    ''' Tabelle_Aktualisieren writes names into them. ListView_Abmessung creates the three groups
    ''' before any item is assigned to Groups(0..2), and it also performs the first fill of the list
    ''' views.
    ''' </summary>
    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FormHintergrundFarbe(VB_Version.Optik, Me)

        TabStyle(VB_Version.Optik, UltraTabControl)
        TabStyle(VB_Version.Optik, UltraTabControl2)

        ' The upper grid pane gets 30 % of the form height; for a height of 600 the splitter sits
        ' at 180.
        SplitContainer.SplitterDistance = CInt(Me.Height * 0.3)

        Tabellen_Vorbereiten()
        Tabellen_Abmessung()
        Tabelle_Aktualisieren()
        ListView_Abmessung()

    End Sub

    ''' <summary>
    ''' Sizing is not done here directly but on the first Timer1 tick, so it runs after the load
    ''' event has finished.
    ''' </summary>
    Private Sub Form_Anlage_WB_Klima_Uebersicht_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Timer1.Start()
    End Sub

    ''' <summary>
    ''' Runs every time the form becomes active again, so names and results changed elsewhere (for
    ''' example in a detail window opened by Bearbeiten_Oeffnen) are reread on return.
    ''' </summary>
    Private Sub Form_Anlage_WB_Klima_Uebersicht_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.Timer2.Start()
    End Sub

    ''' <summary>
    ''' The list view refresh is deferred to Timer3 instead of running inside every Resize event.
    ''' </summary>
    Private Sub Form_Anlage_WB_Klima_Uebersicht_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.Timer3.Start()
    End Sub

    ''' <summary>
    ''' Each timer stops itself first, so every Start yields at most one tick. Timer1 sizes the grid
    ''' columns and then hands over to Timer3 for the list view refresh.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Timer1.Stop()

        Tabellen_Abmessung()
        Me.Timer3.Start()
    End Sub

    ''' <summary>
    ''' Timer2 refreshes the grid first, so the names and the restored selection are current before
    ''' the views read the selected system number.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Me.Timer2.Stop()

        Tabelle_Aktualisieren()
        ListView_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Timer3 only rebuilds the two list views; the grid is left as it is.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Me.Timer3.Stop()

        ListView_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Recalculates all results, then rewrites only the name column (2) for rows
    ''' 1..VB_Anzahl_Anlage_Klima, using row i for VB_Klima(i). The row count itself is set only in
    ''' Tabellen_Vorbereiten; this method never changes it.
    ''' </summary>
    Private Sub Tabelle_Aktualisieren()

        Me.Cursor = Cursors.WaitCursor
        Alles_Berechnen()

        ' Zeile in der Tabelle
        Dim Laufindex_Zeile As Single
        ' The selected row is saved before the loop and restored afterwards, so actions that call
        ' this method keep the user on the same row when possible.
        Dim Zeile As Single = FlexGrid.Row

        ' Loop counter and index are Single and are converted implicitly. With zero systems the
        ' loop body never runs.
        For Laufindex_Zeile = 1 To VB_Anzahl_Anlage_Klima
            FlexGrid.TextMatrix(Laufindex_Zeile, 2) = VB_Klima(Laufindex_Zeile).Bezeichnung
        Next

        ' Restores only if a data row (not the header row 0) is selected and the saved row still
        ' exists. Example: Rows = 4 (three systems) and Zeile = 3 gives 3 < 4, so row 3 is
        ' selected again.
        If FlexGrid.Row > 0 Then
            If Zeile < FlexGrid.Rows Then
                FlexGrid.Row = Zeile
            End If
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds the fixed grid layout: one header row plus one row per system. Column 0 holds a
    ''' label, column 1 the 1-based system number, and column 2 the name. Sorting is off, so row i
    ''' always matches VB_Klima(i) and column 1 always holds i. Every handler relies on this when it
    ''' reads column 1 back as the system number.
    ''' </summary>
    Private Sub Tabellen_Vorbereiten()

        ' Tabelle vorbereiten
        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        ' Example: three systems give four rows, with row 0 as the header.
        FlexGrid.Rows = CInt(VB_Anzahl_Anlage_Klima + 1)
        FlexGrid.Cols = 3
        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 1

        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)

        Dim Laufindex_A As Single

        ' The number is stored as text; the action handlers and ListView_Aktualisieren convert it
        ' back with CSng or CInt.
        For Laufindex_A = 1 To VB_Anzahl_Anlage_Klima
            FlexGrid.TextMatrix(CInt(Laufindex_A), 0) = MySprache(My.Settings.Beschriftung_Tabelle_Anlage)
            FlexGrid.TextMatrix(CInt(Laufindex_A), 1) = CStr(Laufindex_A)
        Next

        ' The main menu and the context menu get the same localized captions, because each pair is
        ' wired to a shared handler below.
        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        MenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        MenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        MenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)

        CMenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        CMenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        CMenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        CMenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)

        UltraTabPageControl1.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Klima)

        UltraTabControl2.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Projekt)
        UltraTabControl2.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Referenz)

    End Sub

    ''' <summary>
    ''' Columns 0 and 1 have fixed widths of 60 and 25. The name column takes the rest of the MDI
    ''' width minus 130 (20 + 25 + 85); for MDI_Breite = 1000 it is 870 wide.
    ''' </summary>
    Private Sub Tabellen_Abmessung()
        Try
            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25
            FlexGrid.ColWidth(2) = CInt(VB_Version.MDI_Breite - 20 - 25 - 85)

            ' Reached only if all three widths were set without an exception.
            FlexGrid.Visible = True
        Catch ex As Exception
            ' Tabelle zu diesem Zeitpunkt nicht aktiv
        End Try

    End Sub

    ''' <summary>
    ''' Shared by the edit menu, the context menu and a double click on the grid. The detail form is
    ''' built with the selected system number. Its name, the localized label plus "-" plus the
    ''' number (for example "&lt;label&gt;-2"), is the key that formularopen and formularoeffnen use
    ''' to allow only one window per system.
    ''' </summary>
    Private Sub Bearbeiten_Oeffnen(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuBearbeiten.Click, CMenuBearbeiten.Click, FlexGrid.DoubleClick

        Dim Child As System.Windows.Forms.Form
        ' The detail form is constructed before the duplicate check, so its constructor runs even
        ' when an identical window is already open.
        Child = New Form_Anlage_Klima_WB_Detail(CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1)))
        Child.Name = MySprache(My.Settings.Beschriftung_Klimaanlage) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)

        If formularoffen(Child.Name) = False Then
            ' Not yet open: the form is shown as an MDI child of the master form and then
            ' registered under its name, so the next request for the same system is caught.
            Child.MdiParent = VB_Version.Masterformular
            Child.Text = Child.Name
            Child.Show()
            formularoeffnen(Child.Name)
        Else
            ' Already open: the user is told, and the unused instance is disposed instead of being
            ' shown.
            MsgBox("          " & MySprache(My.Settings.Meldung_Anlage_ist_Geoeffnet) & "          ")
            Child.Dispose()
            Child = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected system through Loeschen_Klima and then rewrites the names. The row
    ''' count is not changed here, because only Tabellen_Vorbereiten sets it.
    ''' </summary>
    Private Sub Button_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuLoeschen.Click, CMenuLoeschen.Click

        Dim Anlage_Nr As Single = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

        Loeschen_Klima(Anlage_Nr)
        Tabelle_Aktualisieren()

    End Sub

    ''' <summary>
    ''' The guard skips the header row 0. Tabelle_Aktualisieren first restores the old row, and the
    ''' move then selects Anlage_Nr - 1, so the selection follows the moved system. Example: row 3
    ''' moved up selects row 2.
    ''' </summary>
    Private Sub Button_Hochschieben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuHochschieben.Click, CMenuHochschieben.Click

        If FlexGrid.Row > 0 Then

            Dim Anlage_Nr As Single = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

            Hochschieben_Klima(Anlage_Nr)
            Tabelle_Aktualisieren()

            ' For row 1, Anlage_Nr - 1 would be the header row 0, so the selection is moved only
            ' when the row is greater than 1.
            If FlexGrid.Row > 1 Then FlexGrid.Row = CInt(Anlage_Nr - 1)

        End If

    End Sub

    ''' <summary>
    ''' Mirrors Hochschieben but selects Anlage_Nr + 1 after the move; for row 2 that is row 3. Any
    ''' exception thrown here, from reading the number through to setting the row, is swallowed by
    ''' the Catch.
    ''' </summary>
    Private Sub Button_Runterschieben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRunterschieben.Click, CMenuRunterschieben.Click

        Try

            If FlexGrid.Row > 0 Then

                Dim Anlage_Nr As Single = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))

                Runterschieben_Klima(Anlage_Nr)
                Tabelle_Aktualisieren()
                FlexGrid.Row = CInt(Anlage_Nr + 1)

            End If

        Catch ex As Exception
            ' Raum ausgeblendet > Fehler beim Auslesen Raumnummer >  Ignorieren
        End Try

    End Sub

    ''' <summary>
    ''' Click and SelChange both rebuild the list views, so the results always follow the selected
    ''' system.
    ''' </summary>
    Private Sub FlexGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlexGrid.SelChange, FlexGrid.Click
        ListView_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Passes the selected system number to Anlage_Speichern_Klima; unlike loading, no grid refresh
    ''' follows.
    ''' </summary>
    Private Sub MenuSpeichern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuSpeichern.Click

        If FlexGrid.Row > 0 Then

            Dim Anlage_Nr As Single = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))
            Anlage_Speichern_Klima(Anlage_Nr)

        End If

    End Sub

    ''' <summary>
    ''' Loads data into the selected system slot through Anlage_Laden_Klima, then rewrites the names
    ''' so a loaded name appears in the grid.
    ''' </summary>
    Private Sub MenuLaden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuLaden.Click

        If FlexGrid.Row > 0 Then

            Dim Anlage_Nr As Single = CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1))
            Anlage_Laden_Klima(Anlage_Nr)
            Tabelle_Aktualisieren()

        End If

    End Sub

#End Region


#Region "Events Listview"

    ''' <summary>
    ''' Both list views get the same layout. Column 0 holds the text (195), column 1 the formula
    ''' symbol (100), then the annual total and twelve months. These 13 value columns share
    ''' MDI_Breite - 370 evenly; for MDI_Breite = 1000 that is 630 / 13 ≈ 48.5, and CInt makes it
    ''' 48.
    ''' </summary>
    Private Sub ListView_Abmessung()

        With ListView
            ' BeginUpdate and EndUpdate suppress repainting while columns and groups are rebuilt.
            .BeginUpdate()

            With .Columns
                .Clear()
                .Add("", 195, HorizontalAlignment.Left)
                .Add("", 100, HorizontalAlignment.Left)
                ' The column order (total, then January to December) must match the order in which
                ' the ListViewItem functions add subitems.
                .Add(MySprache(My.Settings.Beschriftung_View_Gesamt), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jan), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Feb), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mrz), CInt((VB_Version.MDI_Breite - (370)) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Apr), CInt((VB_Version.MDI_Breite - (370)) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mai), CInt((VB_Version.MDI_Breite - (370)) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jun), CInt((VB_Version.MDI_Breite - (370)) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jul), CInt((VB_Version.MDI_Breite - (370)) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Aug), CInt((VB_Version.MDI_Breite - (370)) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Sep), CInt((VB_Version.MDI_Breite - (370)) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Okt), CInt((VB_Version.MDI_Breite - (370)) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Nov), CInt((VB_Version.MDI_Breite - (370)) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Dez), CInt((VB_Version.MDI_Breite - (370)) / 13), HorizontalAlignment.Center)
            End With

            ' The group order fixes the indices the item builders use: 0 = overall results, 1 =
            ' normal use times, 2 = weekend. The keys are not used for lookup in this form.
            With .Groups
                .Clear()
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Versorgungsbereich) & " - [kWh]")
                .Add("KeyNormal", MySprache(My.Settings.Beschriftung_Nutzungszeiten) & " - [kWh]")
                .Add("KeyWE", MySprache(My.Settings.Beschriftung_Wochenende) & " - [kWh]")

            End With
            .EndUpdate()
        End With

        ' The reference view gets an identical layout, so ListViewItem_Ref* can fill it with the
        ' same subitem order.
        With ListView_Ref
            .BeginUpdate()

            With .Columns
                .Clear()
                .Add("", 195, HorizontalAlignment.Left)
                .Add("", 100, HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_View_Gesamt), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jan), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Feb), CInt((VB_Version.MDI_Breite - 370) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mrz), CInt((VB_Version.MDI_Breite - (370)) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Apr), CInt((VB_Version.MDI_Breite - (370)) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mai), CInt((VB_Version.MDI_Breite - (370)) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jun), CInt((VB_Version.MDI_Breite - (370)) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jul), CInt((VB_Version.MDI_Breite - (370)) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Aug), CInt((VB_Version.MDI_Breite - (370)) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Sep), CInt((VB_Version.MDI_Breite - (370)) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Okt), CInt((VB_Version.MDI_Breite - (370)) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Nov), CInt((VB_Version.MDI_Breite - (370)) / 13), HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Dez), CInt((VB_Version.MDI_Breite - (370)) / 13), HorizontalAlignment.Center)
            End With

            With .Groups
                .Clear()
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Versorgungsbereich) & " - [kWh]")
                .Add("KeyNormal", MySprache(My.Settings.Beschriftung_Nutzungszeiten) & " - [kWh]")
                .Add("KeyWE", MySprache(My.Settings.Beschriftung_Wochenende) & " - [kWh]")

            End With
            .EndUpdate()
        End With

        ' The first fill happens here, once the groups exist.
        ListView_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Rebuilds both views from the global results. For both the project and the reference building
    ''' it adds three overall rows (group 0). If that building's climate number equals the selected
    ''' system, it also adds 17 rows for normal use (group 1) and, when weekend use is active, 17
    ''' weekend rows (group 2). The Catch swallows any exception; one raised before the items are
    ''' cleared leaves the old content in place.
    ''' </summary>
    Private Sub ListView_Aktualisieren()

        Try

            ' Static locals are created once per form instance and reused, so repeated refreshes
            ' do not allocate new fonts.
            Static Schriftart As New Drawing.Font("Arial", 8)
            Static Schriftart_gross As New Drawing.Font("Arial", 9)

            With ListView
                ' Font size depends on the MDI width: up to and including 1000 it uses Arial 8,
                ' above it Arial 9 (1000 gives 8, 1001 gives 9).
                Select Case VB_Version.MDI_Breite
                    Case Is <= 1000
                        .Font = Schriftart
                    Case Else
                        .Font = Schriftart_gross
                End Select
            End With

            With ListView_Ref
                Select Case VB_Version.MDI_Breite
                    Case Is <= 1000
                        .Font = Schriftart
                    Case Else
                        .Font = Schriftart_gross
                End Select
            End With

            ' Recalculation comes before any results are read, so the rows show current values.
            Alles_Berechnen()

            ' Reads the system number of the selected row; it is compared with Klima_Nr of each
            ' building further down.
            Dim Anlage_Nr As Integer = CInt(FlexGrid.TextMatrix(FlexGrid.Row, 1))

            Dim Farbe_Schwarz As Color = Color.Black
            Dim Farbe_Grun As Color = Color.Green
            Dim Farbe_blau As Color = Color.SteelBlue

            ' Projekt - Übersicht
            With ListView

                .BeginUpdate()
                ' The items are copied into an array first, because removing items while
                ' enumerating the live Items collection would modify it during the enumeration.
                For Each Eintrag As ListViewItem In .Items.Cast(Of ListViewItem)().ToArray()
                    Eintrag.Remove()
                Next

                ' Projekt - Zeile 1
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_c_f", "a", VB_Allgemein.Wohnbau_18599.Q_c_f_BW, Farbe_blau, 0))
                ' Projekt - Zeile 2
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_c_f", "a", VB_Allgemein.Wohnbau_18599.Q_c_f_HW, Farbe_blau, 0))
                ' Projekt - Zeile 3
                .Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_c_p", "a", VB_Allgemein.Wohnbau_18599.Q_c_p, Farbe_blau, 0))

                ' Klimaanlage

                If VB_Wohnbau_18599.Klima_Nr = Anlage_Nr Then
                    ' Detail rows appear only when the selected system is the one assigned to the
                    ' project building. They always come from the first entry of
                    ' VB_Zonen_Ergebnisse_Klima, with the *_Normal fields going to group 1.
                    ' Colours come from the passed parameter: green for the individual stages,
                    ' black for demand, generator output and the final totals.
                    With VB_Zonen_Ergebnisse_Klima(1)
                        ' Klima -  Zeile 1
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_View_Kuehlbedarf), "Q_c_b", "a", .Q_c_b_Normal, Farbe_Schwarz, 1))
                        ' Klima - Zeile 2
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Uebergabe), "Q_c_ce", "a", .Q_c_ce_Normal, Farbe_Grun, 1))
                        ' Klima - Zeile 3 - Hilfsenergie
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Uebergabe), "Q_c_ce_aux", "a", .Q_c_ce_aux_Normal, Farbe_Grun, 1))
                        ' Klima - Zeile 4
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Verteilung), "Q_c_d", "a", .Q_c_d_Normal, Farbe_Grun, 1))
                        ' Klima - Zeile 5 - Hilfsenergie
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Verteilung), "Q_c_d_aux", "a", .Q_c_d_aux_Normal, Farbe_Grun, 1))
                        ' Klima - Zeile 6
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Speicherung), "Q_c_s", "a", .Q_c_s_Normal, Farbe_Grun, 1))
                        ' Klima - Zeile 7 - Hilfsenergie
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Speicherung), "Q_c_s_aux", "a", .Q_c_s_aux_Normal, Farbe_Grun, 1))
                        ' Klima - Zeile 8
                        ListView.Items.Add(ListViewItem2("Erzeugernutzkälteabgabe", "Q_c_outg", "a", .Q_c_outg_Normal, Farbe_Schwarz, 1))
                        ' Klima - Zeile 9
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_c_g", "a", .Q_c_g_Normal, Farbe_Grun, 1))
                        ' Klima - Zeile 10 - Hilfsenergie
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_c_g_aux", "a", .Q_c_g_aux_Normal, Farbe_Grun, 1))
                        ' Klima - Zeile 11
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_zugefuehrte_Endenergie), "Q_c_f_in", "a", .Q_c_f_in_Normal, Farbe_Grun, 1))
                        ' Klima - Zeile 12
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_c_f", "a", .Q_c_f_BW_Normal, Farbe_Schwarz, 1))
                        ' Klima - Zeile 13
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_c_f", "a", .Q_c_f_HW_Normal, Farbe_Schwarz, 1))
                        ' Klima - Zeile 14
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_c_p", "a", .Q_c_p_Normal, Farbe_Schwarz, 1))
                        ' Klima - Zeile 15 - Hilfsenergie
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_c_f_aux", "a", .Q_c_f_BW_aux_Normal, Farbe_Schwarz, 1))
                        ' Klima - Zeile 16 - Hilfsenergie
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_c_f_aux", "a", .Q_c_f_HW_aux_Normal, Farbe_Schwarz, 1))
                        ' Klima - Zeile 17 - Hilfsenergie
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_c_p_aux", "a", .Q_c_p_aux_Normal, Farbe_Schwarz, 1))

                        ' The weekend block repeats the same 17 quantities from the *_WE fields
                        ' into group 2, only when Wochenendnutzung is set.
                        If VB_Wohnbau_18599.Wochenendnutzung = True Then
                            ' WE
                            ' WE - Zeile 1
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_View_Kuehlbedarf), "Q_c_b", "a", .Q_c_b_WE, Farbe_Schwarz, 2))
                            ' WE - Zeile 2
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Uebergabe), "Q_c_ce", "a", .Q_c_ce_WE, Farbe_Grun, 2))
                            ' WE - Zeile 3 - Hilfsenergie
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Uebergabe), "Q_c_ce_aux", "a", .Q_c_ce_aux_WE, Farbe_Grun, 2))
                            ' WE - Zeile 4
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Verteilung), "Q_c_d", "a", .Q_c_d_WE, Farbe_Grun, 2))
                            ' WE - Zeile 5 - Hilfsenergie
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Verteilung), "Q_c_d_aux", "a", .Q_c_d_aux_WE, Farbe_Grun, 2))
                            ' WE - Zeile 6
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Speicherung), "Q_c_s", "a", .Q_c_s_WE, Farbe_Grun, 2))
                            ' WE - Zeile 7 - Hilfsenergie
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Speicherung), "Q_c_s_aux", "a", .Q_c_s_aux_WE, Farbe_Grun, 2))
                            ' WE - Zeile 8
                            ListView.Items.Add(ListViewItem2("Erzeugernutzkälteabgabe", "Q_c_outg", "a", .Q_c_outg_WE, Farbe_Schwarz, 2))
                            ' WE - Zeile 9
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_c_g", "a", .Q_c_g_WE, Farbe_Grun, 2))
                            ' WE - Zeile 10 - Hilfsenergie
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_c_g_aux", "a", .Q_c_g_aux_WE, Farbe_Grun, 2))
                            ' WE - Zeile 11
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_zugefuehrte_Endenergie), "Q_c_f_in", "a", .Q_c_f_in_WE, Farbe_Grun, 2))
                            ' WE - Zeile 12
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_c_f", "a", .Q_c_f_BW_WE, Farbe_Schwarz, 2))
                            ' WE - Zeile 13
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_c_f", "a", .Q_c_f_HW_WE, Farbe_Schwarz, 2))
                            ' WE - Zeile 14
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_c_p", "a", .Q_c_p_WE, Farbe_Schwarz, 2))
                            ' WE - Zeile 15 - Hilfsenergie
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_c_f_aux", "a", .Q_c_f_BW_aux_WE, Farbe_Schwarz, 2))
                            ' WE - Zeile 16 - Hilfsenergie
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_c_f_aux", "a", .Q_c_f_HW_aux_WE, Farbe_Schwarz, 2))
                            ' WE - Zeile 17 - Hilfsenergie
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_c_p_aux", "a", .Q_c_p_aux_WE, Farbe_Schwarz, 2))
                        End If

                    End With
                End If

                ' Closes the BeginUpdate above so the project view repaints once with all rows.
                .EndUpdate()

            End With

            ' Same structure for the reference building, filled from the *_Referenzgebaeude
            ' globals and built with the ListViewItem_Ref builders, which attach items to
            ' ListView_Ref groups.
            With ListView_Ref

                .BeginUpdate()
                For Each Eintrag As ListViewItem In .Items.Cast(Of ListViewItem)().ToArray()
                    Eintrag.Remove()
                Next

                ' Projekt - Zeile 1
                .Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_c_f", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_f_BW, Farbe_blau, 0))
                ' Projekt - Zeile 2
                .Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_c_f", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_f_HW, Farbe_blau, 0))
                ' Projekt - Zeile 3
                .Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_c_p", "a", VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Q_c_p, Farbe_blau, 0))

                ' Klimaanlage

                If VB_Wohnbau_18599_Referenzgebaeude.Klima_Nr = Anlage_Nr Then
                    ' Here the match uses the reference building's own Klima_Nr, and the first
                    ' entry of VB_Zonen_Referenzgebaeude_Ergebnisse_Klima supplies the values.
                    With VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1)
                        ' Klima -  Zeile 1
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_View_Kuehlbedarf), "Q_c_b", "a", .Q_c_b_Normal, Farbe_Schwarz, 1))
                        ' Klima - Zeile 2
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Uebergabe), "Q_c_ce", "a", .Q_c_ce_Normal, Farbe_Grun, 1))
                        ' Klima - Zeile 3 - Hilfsenergie
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Uebergabe), "Q_c_ce_aux", "a", .Q_c_ce_aux_Normal, Farbe_Grun, 1))
                        ' Klima - Zeile 4
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Verteilung), "Q_c_d", "a", .Q_c_d_Normal, Farbe_Grun, 1))
                        ' Klima - Zeile 5 - Hilfsenergie
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Verteilung), "Q_c_d_aux", "a", .Q_c_d_aux_Normal, Farbe_Grun, 1))
                        ' Klima - Zeile 6
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Speicherung), "Q_c_s", "a", .Q_c_s_Normal, Farbe_Grun, 1))
                        ' Klima - Zeile 7 - Hilfsenergie
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Speicherung), "Q_c_s_aux", "a", .Q_c_s_aux_Normal, Farbe_Grun, 1))
                        ' Klima - Zeile 8
                        ListView_Ref.Items.Add(ListViewItem_Ref2("Erzeugernutzkälteabgabe", "Q_c_outg", "a", .Q_c_outg_Normal, Farbe_Schwarz, 1))
                        ' Klima - Zeile 9
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_c_g", "a", .Q_c_g_Normal, Farbe_Grun, 1))
                        ' Klima - Zeile 10 - Hilfsenergie
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_c_g_aux", "a", .Q_c_g_aux_Normal, Farbe_Grun, 1))
                        ' Klima - Zeile 11
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_zugefuehrte_Endenergie), "Q_c_f_in", "a", .Q_c_f_in_Normal, Farbe_Grun, 1))
                        ' Klima - Zeile 12
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_c_f", "a", .Q_c_f_BW_Normal, Farbe_Schwarz, 1))
                        ' Klima - Zeile 13
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_c_f", "a", .Q_c_f_HW_Normal, Farbe_Schwarz, 1))
                        ' Klima - Zeile 14
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_c_p", "a", .Q_c_p_Normal, Farbe_Schwarz, 1))
                        ' Klima - Zeile 15 - Hilfsenergie
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_c_f_aux", "a", .Q_c_f_BW_aux_Normal, Farbe_Schwarz, 1))
                        ' Klima - Zeile 16 - Hilfsenergie
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_c_f_aux", "a", .Q_c_f_HW_aux_Normal, Farbe_Schwarz, 1))
                        ' Klima - Zeile 17 - Hilfsenergie
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_c_p_aux", "a", .Q_c_p_aux_Normal, Farbe_Schwarz, 1))

                        ' This reads the same weekend flag as the project view (VB_Wohnbau_18599),
                        ' so both views show or hide their weekend groups together.
                        If VB_Wohnbau_18599.Wochenendnutzung = True Then
                            ' WE
                            ' WE - Zeile 1
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_View_Kuehlbedarf), "Q_c_b", "a", .Q_c_b_WE, Farbe_Schwarz, 2))
                            ' WE - Zeile 2
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Uebergabe), "Q_c_ce", "a", .Q_c_ce_WE, Farbe_Grun, 2))
                            ' WE - Zeile 3 - Hilfsenergie
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Uebergabe), "Q_c_ce_aux", "a", .Q_c_ce_aux_WE, Farbe_Grun, 2))
                            ' WE - Zeile 4
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Verteilung), "Q_c_d", "a", .Q_c_d_WE, Farbe_Grun, 2))
                            ' WE - Zeile 5 - Hilfsenergie
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Verteilung), "Q_c_d_aux", "a", .Q_c_d_aux_WE, Farbe_Grun, 2))
                            ' WE - Zeile 6
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Speicherung), "Q_c_s", "a", .Q_c_s_WE, Farbe_Grun, 2))
                            ' WE - Zeile 7 - Hilfsenergie
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Speicherung), "Q_c_s_aux", "a", .Q_c_s_aux_WE, Farbe_Grun, 2))
                            ' WE - Zeile 8
                            ListView_Ref.Items.Add(ListViewItem_Ref2("Erzeugernutzkälteabgabe", "Q_c_outg", "a", .Q_c_outg_WE, Farbe_Schwarz, 2))
                            ' WE - Zeile 9
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_c_g", "a", .Q_c_g_WE, Farbe_Grun, 2))
                            ' WE - Zeile 10 - Hilfsenergie
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_c_g_aux", "a", .Q_c_g_aux_WE, Farbe_Grun, 2))
                            ' WE - Zeile 11
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_zugefuehrte_Endenergie), "Q_c_f_in", "a", .Q_c_f_in_WE, Farbe_Grun, 2))
                            ' WE - Zeile 12
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_c_f", "a", .Q_c_f_BW_WE, Farbe_Schwarz, 2))
                            ' WE - Zeile 13
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_c_f", "a", .Q_c_f_HW_WE, Farbe_Schwarz, 2))
                            ' WE - Zeile 14
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_c_p", "a", .Q_c_p_WE, Farbe_Schwarz, 2))
                            ' WE - Zeile 15 - Hilfsenergie
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_c_f_aux", "a", .Q_c_f_BW_aux_WE, Farbe_Schwarz, 2))
                            ' WE - Zeile 16 - Hilfsenergie
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_c_f_aux", "a", .Q_c_f_HW_aux_WE, Farbe_Schwarz, 2))
                            ' WE - Zeile 17 - Hilfsenergie
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_c_p_aux", "a", .Q_c_p_aux_WE, Farbe_Schwarz, 2))
                        End If

                    End With
                End If

                ' Ends the batch update of the reference view.
                .EndUpdate()

            End With

        Catch exc As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds one project-view row. The text goes in the first column, then the formula symbol, the
    ''' annual total from Jahressumme, and January to December in column order. All values are
    ''' formatted with 0 decimals using the current culture's separators. Gruppe indexes
    ''' ListView.Groups, so the groups from ListView_Abmessung must already exist. Tag receives the
    ''' passed string, which is "a" in every call shown.
    ''' </summary>
    Function ListViewItem(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        Dim myListviewItem As New ListViewItem

        myListviewItem.Text = Text
        With myListviewItem.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), 0))
            .Add(FormatNumber(Werte.Januar, 0))
            .Add(FormatNumber(Werte.Februar, 0))
            .Add(FormatNumber(Werte.Maerz, 0))
            .Add(FormatNumber(Werte.April, 0))
            .Add(FormatNumber(Werte.Mai, 0))
            .Add(FormatNumber(Werte.Juni, 0))
            .Add(FormatNumber(Werte.Juli, 0))
            .Add(FormatNumber(Werte.August, 0))
            .Add(FormatNumber(Werte.September, 0))
            .Add(FormatNumber(Werte.Oktober, 0))
            .Add(FormatNumber(Werte.November, 0))
            .Add(FormatNumber(Werte.Dezember, 0))
        End With
        myListviewItem.ForeColor = Farbe
        myListviewItem.Tag = Tag
        myListviewItem.Group = ListView.Groups(Gruppe)

        Return myListviewItem

    End Function

    ''' <summary>
    ''' Same as ListViewItem, but the months get 1 decimal while the annual total stays at 0; a
    ''' month value of 12.34 shows as 12.3 (decimal separator per culture), and a total of 123.4
    ''' shows as 123.
    ''' </summary>
    Function ListViewItem2(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        Dim myListviewItem As New ListViewItem

        myListviewItem.Text = Text
        With myListviewItem.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), 0))
            .Add(FormatNumber(Werte.Januar, 1))
            .Add(FormatNumber(Werte.Februar, 1))
            .Add(FormatNumber(Werte.Maerz, 1))
            .Add(FormatNumber(Werte.April, 1))
            .Add(FormatNumber(Werte.Mai, 1))
            .Add(FormatNumber(Werte.Juni, 1))
            .Add(FormatNumber(Werte.Juli, 1))
            .Add(FormatNumber(Werte.August, 1))
            .Add(FormatNumber(Werte.September, 1))
            .Add(FormatNumber(Werte.Oktober, 1))
            .Add(FormatNumber(Werte.November, 1))
            .Add(FormatNumber(Werte.Dezember, 1))
        End With
        myListviewItem.ForeColor = Farbe
        myListviewItem.Tag = Tag
        myListviewItem.Group = ListView.Groups(Gruppe)

        Return myListviewItem

    End Function

    ''' <summary>
    ''' Variant with 2 decimals for the months; the total is still formatted with 0 decimals.
    ''' </summary>
    Function ListViewItem3(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        Dim myListviewItem As New ListViewItem

        myListviewItem.Text = Text
        With myListviewItem.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), 0))
            .Add(FormatNumber(Werte.Januar, 2))
            .Add(FormatNumber(Werte.Februar, 2))
            .Add(FormatNumber(Werte.Maerz, 2))
            .Add(FormatNumber(Werte.April, 2))
            .Add(FormatNumber(Werte.Mai, 2))
            .Add(FormatNumber(Werte.Juni, 2))
            .Add(FormatNumber(Werte.Juli, 2))
            .Add(FormatNumber(Werte.August, 2))
            .Add(FormatNumber(Werte.September, 2))
            .Add(FormatNumber(Werte.Oktober, 2))
            .Add(FormatNumber(Werte.November, 2))
            .Add(FormatNumber(Werte.Dezember, 2))
        End With
        myListviewItem.ForeColor = Farbe
        myListviewItem.Tag = Tag
        myListviewItem.Group = ListView.Groups(Gruppe)

        Return myListviewItem

    End Function

    ''' <summary>
    ''' Same as ListViewItem (0 decimals), but the item is attached to a group of ListView_Ref, so
    ''' it must be added to that view.
    ''' </summary>
    Function ListViewItem_Ref(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        Dim myListviewItem As New ListViewItem

        myListviewItem.Text = Text
        With myListviewItem.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), 0))
            .Add(FormatNumber(Werte.Januar, 0))
            .Add(FormatNumber(Werte.Februar, 0))
            .Add(FormatNumber(Werte.Maerz, 0))
            .Add(FormatNumber(Werte.April, 0))
            .Add(FormatNumber(Werte.Mai, 0))
            .Add(FormatNumber(Werte.Juni, 0))
            .Add(FormatNumber(Werte.Juli, 0))
            .Add(FormatNumber(Werte.August, 0))
            .Add(FormatNumber(Werte.September, 0))
            .Add(FormatNumber(Werte.Oktober, 0))
            .Add(FormatNumber(Werte.November, 0))
            .Add(FormatNumber(Werte.Dezember, 0))
        End With
        myListviewItem.ForeColor = Farbe
        myListviewItem.Tag = Tag
        myListviewItem.Group = ListView_Ref.Groups(Gruppe)

        Return myListviewItem

    End Function

    ''' <summary>
    ''' Reference-view counterpart of ListViewItem2: months with 1 decimal, total with 0, group
    ''' taken from ListView_Ref.
    ''' </summary>
    Function ListViewItem_Ref2(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        Dim myListviewItem As New ListViewItem

        myListviewItem.Text = Text
        With myListviewItem.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), 0))
            .Add(FormatNumber(Werte.Januar, 1))
            .Add(FormatNumber(Werte.Februar, 1))
            .Add(FormatNumber(Werte.Maerz, 1))
            .Add(FormatNumber(Werte.April, 1))
            .Add(FormatNumber(Werte.Mai, 1))
            .Add(FormatNumber(Werte.Juni, 1))
            .Add(FormatNumber(Werte.Juli, 1))
            .Add(FormatNumber(Werte.August, 1))
            .Add(FormatNumber(Werte.September, 1))
            .Add(FormatNumber(Werte.Oktober, 1))
            .Add(FormatNumber(Werte.November, 1))
            .Add(FormatNumber(Werte.Dezember, 1))
        End With
        myListviewItem.ForeColor = Farbe
        myListviewItem.Tag = Tag
        myListviewItem.Group = ListView_Ref.Groups(Gruppe)

        Return myListviewItem

    End Function

    ''' <summary>
    ''' Reference-view counterpart of ListViewItem3: months with 2 decimals, total with 0, group
    ''' taken from ListView_Ref.
    ''' </summary>
    Function ListViewItem_Ref3(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        Dim myListviewItem As New ListViewItem

        myListviewItem.Text = Text
        With myListviewItem.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), 0))
            .Add(FormatNumber(Werte.Januar, 2))
            .Add(FormatNumber(Werte.Februar, 2))
            .Add(FormatNumber(Werte.Maerz, 2))
            .Add(FormatNumber(Werte.April, 2))
            .Add(FormatNumber(Werte.Mai, 2))
            .Add(FormatNumber(Werte.Juni, 2))
            .Add(FormatNumber(Werte.Juli, 2))
            .Add(FormatNumber(Werte.August, 2))
            .Add(FormatNumber(Werte.September, 2))
            .Add(FormatNumber(Werte.Oktober, 2))
            .Add(FormatNumber(Werte.November, 2))
            .Add(FormatNumber(Werte.Dezember, 2))
        End With
        myListviewItem.ForeColor = Farbe
        myListviewItem.Tag = Tag
        myListviewItem.Group = ListView_Ref.Groups(Gruppe)

        Return myListviewItem

    End Function


#End Region

End Class
