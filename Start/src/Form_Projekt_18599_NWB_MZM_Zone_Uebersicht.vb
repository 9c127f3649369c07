' Shows every zone of the project in a grid and, for the zone selected there, fills project,
' reference and component lists. Grid rows from 2 onward map one-to-one to
' VB_Zonen(1..VB_Anzahl_Zonen), and column 1 holds the zone number that every handler reads to
' know which zone to act on. Edits go through Loeschen_Zone, Hochschieben_Zone,
' Runterschieben_Zone, Kopieren_Zone and Einfuegen_Zone. After each edit, Alles_Berechnen
' recomputes the shared zone data before the grid and lists are redrawn from it. Three one-shot
' timers put off re-measuring and redrawing until after load, activation and resizing.
Imports DLL_Structure.Class_Structure

Public Class Form_Projekt_18599_NWB_MZM_Zone_Uebersicht
    Dim Laden_Fertig As Single

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        TabStyle(VB_Version.Optik, UltraTabControl2)

        ' The splitter starts at 30 % of the form height at construction time. For example, a
        ' height of 600 gives a distance of 180.
        SplitContainer.SplitterDistance = Me.Height * 0.3

    End Sub

    ''' <summary>
    ''' The order matters. The grid must have its rows (one per zone) before Tabelle_Aktualisieren
    ''' writes into them. Alles_Berechnen must run before any values are shown. ListView_Abmessung
    ''' creates the list groups that ListView_Aktualisieren later indexes by number.
    ''' </summary>
    Private Sub Form_Projekt_18599_NWB_MZM_Zone_Uebersicht_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Called once here because it sizes the grid from VB_Anzahl_Zonen.
        Call Tabellen_Vorbereiten()
        Call Tabellen_Abmessung()
        ' Computes before the first fill so that the grid and lists show current values rather
        ' than stale ones.
        Call Alles_Berechnen()
        Call Tabelle_Aktualisieren()
        Call ListView_Abmessung()
        ' Timer1 re-applies the column widths once the form has been laid out, and then hands over
        ' to Timer3.
        Timer1.Start()

    End Sub
    ''' <summary>
    ''' Each activation, for example on returning from a zone detail form, schedules a full
    ''' recompute and redraw through Timer2 rather than doing it inside the event.
    ''' </summary>
    Private Sub Form_Projekt_18599_NWB_MZM_Zone_Uebersicht_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

        Timer2.Start()

    End Sub
    ''' <summary>
    ''' Resizing only starts Timer3. The recompute and list redraw run later, on its tick.
    ''' </summary>
    Private Sub Form_Projekt_18599_NWB_MZM_Zone_Uebersicht_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize

        Timer3.Start()

    End Sub
    ''' <summary>
    ''' One-shot: the timer stops itself first, so each start yields a single run.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Timer1.Stop()
        Call Tabellen_Abmessung()
        ' Chains to Timer3 so that the lists are rebuilt after the widths are set.
        Timer3.Start()

    End Sub
    ''' <summary>
    ''' Full refresh of computed data, grid values and lists. The grid layout itself (rows, headers)
    ''' is left untouched.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick

        Timer2.Stop()
        Call Alles_Berechnen()
        Call Tabelle_Aktualisieren()
        Call ListView_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Refreshes only the computed data and the lists. The grid text is not rewritten here.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick

        Timer3.Stop()
        Call Alles_Berechnen()
        Call ListView_Aktualisieren()

    End Sub
    ''' <summary>
    ''' Builds the grid skeleton. Row 0 holds the captions, row 1 the units, and rows 2 onward one
    ''' zone each. Column 0 holds the zone label and column 1 the zone number, both fixed. For
    ''' example, with 3 zones the grid gets 5 rows and zone 2 sits at row 3.
    ''' </summary>
    Private Sub Tabellen_Vorbereiten()

        ' Sorting is switched off because the handlers rely on grid row i + 1 always showing zone
        ' i.
        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None

        ' The two extra rows are the caption and unit header rows, which are also the two fixed
        ' rows below.
        FlexGrid.Rows = VB_Anzahl_Zonen + 2
        FlexGrid.Cols = 9

        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 2

        ' Columns 3 to 6 hold the numeric values and are centred both in the header rows and in
        ' the data rows.
        FlexGrid.FixedAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.FixedAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.FixedAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.FixedAlignment(6) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter

        FlexGrid.ColAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.ColAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.ColAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
        FlexGrid.ColAlignment(6) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter

        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)
        FlexGrid.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Fensterflaeche)
        FlexGrid.TextMatrix(0, 4) = MySprache(My.Settings.Beschriftung_Flaeche)
        FlexGrid.TextMatrix(0, 5) = MySprache(My.Settings.Beschriftung_Anteil)
        FlexGrid.TextMatrix(0, 6) = MySprache(My.Settings.Beschriftung_Lueftungsvolumen)

        FlexGrid.TextMatrix(1, 3) = "[%]"
        FlexGrid.TextMatrix(1, 4) = "[m²]"
        FlexGrid.TextMatrix(1, 5) = "[%]"
        FlexGrid.TextMatrix(1, 6) = "[m³]"

        ' Column 1 receives the plain index i. Every handler later converts this cell back into
        ' the zone position, so it must stay numeric.
        For i = 1 To VB_Anzahl_Zonen
            FlexGrid.TextMatrix(i + 1, 0) = MySprache(My.Settings.Beschriftung_Zone)
            FlexGrid.TextMatrix(i + 1, 1) = i
        Next

        ' The remaining lines only localise tab captions and menu texts through MySprache.
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Zonen)
        UltraTabControl2.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Projekt)
        UltraTabControl2.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Referenz)
        UltraTabControl2.Tabs(2).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Bauteile)

        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        MenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        MenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        MenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        MenuKopieren.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Kopieren)
        MenuEinfuegen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Einfuegen)

        ' The context menu mirrors the main menu, and both are wired to the same handlers.
        CMenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        CMenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        CMenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        CMenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        CMenuKopieren.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Kopieren)
        CMenuEinfuegen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Einfuegen)

    End Sub

    ''' <summary>
    ''' Sets fixed column widths only when VB_Version.Typ is 6. For any other value the widths stay
    ''' as they are and the grid is just made visible.
    ''' </summary>
    Private Sub Tabellen_Abmessung()

        Try

            Select Case VB_Version.Typ

                Case Is = 6

                    FlexGrid.ColWidth(0) = 60
                    FlexGrid.ColWidth(1) = 25
                    FlexGrid.ColWidth(3) = 80
                    FlexGrid.ColWidth(4) = 80
                    FlexGrid.ColWidth(5) = 80
                    FlexGrid.ColWidth(6) = 80
                    ' Column 2 takes the space left over from the MDI width after subtracting 455.
                    ' The fixed columns together take 60 + 25 + 4 × 80 = 405. For example,
                    ' MDI_Breite 1200 gives column 2 a width of 745.
                    FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 45 - 410

            End Select

            ' Reached for every VB_Version.Typ. Any exception while sizing skips this line, so the
            ' grid stays in its previous visibility state.
            FlexGrid.Visible = True

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Rewrites columns 2 to 6 for every zone from VB_Zonen and keeps the selected row. It assumes
    ''' the grid still has VB_Anzahl_Zonen + 2 rows.
    ''' </summary>
    Private Sub Tabelle_Aktualisieren()
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' The current row is saved because rewriting cells can move the selection, and it is
        ' restored afterwards.
        Dim Ausgewaehlte_Zeile As Single = FlexGrid.Row

        For i = 1 To VB_Anzahl_Zonen

            FlexGrid.TextMatrix(i + 1, 2) = VB_Zonen(i).Bezeichnung
            ' FormatPercent takes a fraction. For example, 0.253 with one decimal becomes 25.3 %
            ' (the exact text depends on the regional settings).
            FlexGrid.TextMatrix(i + 1, 3) = FormatPercent(VB_Zonen(i).Fensterflaechenanteil, 1)
            ' A digit count of -1 tells FormatNumber to use the regional default number of
            ' decimals.
            FlexGrid.TextMatrix(i + 1, 4) = FormatNumber(VB_Zonen(i).Nettoflaeche, -1)
            FlexGrid.TextMatrix(i + 1, 5) = FormatPercent(VB_Zonen(i).Flaeche_Anteil, 1)
            FlexGrid.TextMatrix(i + 1, 6) = FormatNumber(VB_Zonen(i).Lueftungsvolumen, -1)

        Next

        If FlexGrid.Row > 0 Then
            ' The saved row is restored only if it still exists. This guards against a shorter
            ' grid, where an out-of-range row would not be set.
            If Ausgewaehlte_Zeile < FlexGrid.Rows Then FlexGrid.Row = Ausgewaehlte_Zeile
        End If

        Cursor = System.Windows.Forms.Cursors.Default


    End Sub
    ''' <summary>
    ''' Opens the detail form for the selected zone. It runs from both menus and from a double-click
    ''' on the grid.
    ''' </summary>
    Private Sub Bearbeiten_Oeffnen(ByVal sender As Object, ByVal e As EventArgs) Handles MenuBearbeiten.Click, CMenuBearbeiten.Click, FlexGrid.DoubleClick

        Try

            ' The zone number comes from column 1 of the current row. On a header row this cell
            ' holds no number, the conversion fails, and the catch shows the message.
            Dim Neue_Zone As New Form_Projekt_18599_NWB_MZM_Zone_Detail(CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1)))
            ' The form name, made of the localised zone label, a hyphen and the number, is the key
            ' used to detect an already open detail form for the same zone.
            Neue_Zone.Name = MySprache(My.Settings.Beschriftung_Zone) + "-" + FlexGrid.TextMatrix(FlexGrid.Row, 1)

            ' A second window for the same zone is not opened. The instance built just above is
            ' then disposed, because it was created before the check.
            If formularoffen(Neue_Zone.Name) = False Then
                Neue_Zone.MdiParent = VB_Version.Masterformular
                Neue_Zone.Text = Neue_Zone.Name
                Neue_Zone.Show()
                ' Registers the name after showing the form, so that the next formularoffen check
                ' for this zone finds it.
                formularoeffnen(Neue_Zone.Name)
            Else
                MsgBox(MySprache(My.Settings.Meldung_Zone_ist_Geoeffnet))
                Neue_Zone.Dispose()
            End If

        Catch ex As Exception
            MsgBox(ex.Message + "-" + ex.StackTrace)
        End Try

    End Sub
    ''' <summary>
    ''' Deletes the selected zone and then recomputes and redraws everything that depends on the
    ''' zone list.
    ''' </summary>
    Private Sub Button_Loeschen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuLoeschen.Click, CMenuLoeschen.Click

        ' Rows 0 and 1 are header rows, so a header selection does nothing.
        If FlexGrid.Row <= 1 Then Exit Sub

        Dim Position As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)

        Call Loeschen_Zone(Position)
        Call Alles_Berechnen()
        Call Tabelle_Aktualisieren()
        Call ListView_Aktualisieren()

    End Sub
    ''' <summary>
    ''' Moves the selected zone one place up and then keeps the selection on it.
    ''' </summary>
    Private Sub Button_Hochschieben_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuHochschieben.Click, CMenuHochschieben.Click

        If FlexGrid.Row <= 1 Then Exit Sub

        Dim Position As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
        Call Hochschieben_Zone(Position)

        Call Alles_Berechnen()
        Call Tabelle_Aktualisieren()

        ' After the move, zone n sits at index n - 1, whose grid row is n. Setting Row to Position
        ' therefore follows the moved zone. For example, zone 3 at row 4 moves to row 3. At row 2
        ' (zone 1) there is nothing above, so the selection is left alone.
        If FlexGrid.Row <= 2 Then Exit Sub Else FlexGrid.Row = Position

    End Sub

    ''' <summary>
    ''' Moves the selected zone one place down. Any exception is caught and ignored, so a failed
    ''' move leaves the form without a message.
    ''' </summary>
    Private Sub Button_Runterschieben_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuRunterschieben.Click, CMenuRunterschieben.Click

        Try

            If FlexGrid.Row <= 1 Then Exit Sub

            Dim Position As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Call Runterschieben_Zone(Position)

            Call Alles_Berechnen()
            Call Tabelle_Aktualisieren()
            ' After the move, zone n sits at index n + 1, whose grid row is n + 2. For example,
            ' zone 2 at row 3 moves to row 4.
            FlexGrid.Row = Position + 2

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Fires on every click and on every selection change, so the lists always show the zone of the
    ''' current row. Alles_Berechnen runs first so that the lists use fresh values.
    ''' </summary>
    Private Sub FlexGrid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FlexGrid.Click, FlexGrid.SelChange

        Alles_Berechnen()
        Call ListView_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Copies the selected zone through Kopieren_Zone. Pasting becomes possible only after this,
    ''' which is why both paste menu items are enabled here.
    ''' </summary>
    Private Sub Button_Kopieren_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuKopieren.Click, CMenuKopieren.Click

        If FlexGrid.Row <= 1 Then Exit Sub

        Dim Position As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
        Call Kopieren_Zone(Position)

        MenuEinfuegen.Enabled = True
        CMenuEinfuegen.Enabled = True

    End Sub

    ''' <summary>
    ''' Pastes at the position of the selected zone through Einfuegen_Zone and refreshes the
    ''' computed data and the grid. Header rows are excluded by the same guard used by the other
    ''' handlers.
    ''' </summary>
    Private Sub Button_Einfuegen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuEinfuegen.Click, CMenuEinfuegen.Click

        If FlexGrid.Row <= 1 Then Exit Sub

        Dim Position As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
        Call Einfuegen_Zone(Position)

        Call Alles_Berechnen()
        Call Tabelle_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Sets up the columns and groups of all three lists once, and then fills them. It must run
    ''' before ListView_Aktualisieren, which addresses groups by index.
    ''' </summary>
    Private Sub ListView_Abmessung()

        ' The same routine prepares the project list and the reference list.
        Call Listview_Projekt_vorbereiten(ListView)
        Call Listview_Projekt_vorbereiten(ListView_Ref)

        With ListView_Bauteile
            .BeginUpdate()

            ' These nine columns match, in order, the text and the eight subitems built by
            ' ListViewItem_Bauteile. Adding or removing a column means changing that function too.
            With .Columns
                .Clear()
                .Add("Nr.", 30, HorizontalAlignment.Center)
                ' The label column fills what remains of the MDI width after subtracting 695. The
                ' other columns together take 620. For example, MDI_Breite 1200 gives it a width
                ' of 505.
                .Add(MySprache(My.Settings.Beschriftung_Bezeichnung), VB_Version.MDI_Breite - 680 - 15, HorizontalAlignment.Left)
                .Add("", 100, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Flaeche), 80, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Bruttovolumen), 80, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Lueftungsvolumen), 90, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_UWert), 80, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_GWert), 80, HorizontalAlignment.Center)
                .Add("Fx", 80, HorizontalAlignment.Center)
            End With

            ' The order of these eleven groups fixes their indexes 0 to 10. ListView_Aktualisieren
            ' selects groups by those numbers through Gruppe, so inserting a group here shifts
            ' every later one.
            With .Groups
                .Clear()
                .Add("Key0", MySprache(My.Settings.Beschriftung_U_Durchschnitt))
                .Add("Key1", MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW))
                .Add("Key2", MySprache(My.Settings.Beschriftung_Raum))
                .Add("Key3", MySprache(My.Settings.Beschriftung_Wand))
                .Add("Key4", MySprache(My.Settings.Beschriftung_Oeffnung))
                .Add("Key5", MySprache(My.Settings.Beschriftung_Sohle))
                .Add("Key6", MySprache(My.Settings.Beschriftung_Decke))
                .Add("Key7", MySprache(My.Settings.Beschriftung_Dach))
                .Add("Key8", MySprache(My.Settings.Beschriftung_Dachfenster))
                .Add("Key9", MySprache(My.Settings.Beschriftung_Abseitenwand))
                .Add("Key10", MySprache(My.Settings.Beschriftung_Kellerbauteil))
            End With

            .EndUpdate()
        End With

        Call ListView_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Redraws the three lists for the zone in the current grid row. Group 0 compares each mean
    ''' U-value with its permitted maximum. Group 1 checks the same value against each of several
    ''' further limits. Groups 2 to 10 list the components belonging to the zone.
    ''' </summary>
    Private Sub ListView_Aktualisieren()

        ' Records whether BeginUpdate was called, so that the catch ends the update only when one
        ' is actually open.
        Dim Bauteile_Update As Boolean = False

        Try

            ' On a header row column 1 holds no zone number. The conversion then fails before
            ' BeginUpdate, and the lists keep their old contents.
            Dim Zone As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            ' Both project lists are filled by the same routine, told apart by its second
            ' argument, 0 or 1.
            Call Listview_Projekt_zeichnen(ListView, 0, Zone)
            Call Listview_Projekt_zeichnen(ListView_Ref, 1, Zone)

            With ListView_Bauteile
                .BeginUpdate()
                Bauteile_Update = True

                ' The items are copied to an array first, so that removing them does not change
                ' the collection being iterated.
                For Each item As ListViewItem In ListView_Bauteile.Items.Cast(Of ListViewItem)().ToArray()
                    item.Remove()
                Next

                Dim Gruppe As Single = 0

                ' A category appears only when its computed mean value is greater than zero. With
                ' no such components in the zone, the lines are skipped.
                If VB_Zonen(Zone).U_Durchschnitt_Opake_vorh > 0 Then
                    ' Green means the value meets the limit, including equality; red means it
                    ' exceeds the limit. For example, 0.30 against 0.35 is green, while 0.40
                    ' against 0.35 is red.
                    If VB_Zonen(Zone).U_Durchschnitt_Opake_vorh <= VB_Zonen(Zone).U_Durchschnitt_Opake_zul Then
                        .Items.Add(ListViewItem_U_Durchschnitt_Gruen(MySprache(My.Settings.Beschriftung_U_Durchschnitt_Opak), VB_Zonen(Zone).U_Durchschnitt_Opake_vorh, Gruppe))
                    Else
                        .Items.Add(ListViewItem_U_Durchschnitt_Rot(MySprache(My.Settings.Beschriftung_U_Durchschnitt_Opak), VB_Zonen(Zone).U_Durchschnitt_Opake_vorh, Gruppe))
                    End If
                    ' The permitted maximum is shown uncoloured beneath the coloured actual value.
                    .Items.Add(ListViewItem_U_Durchschnitt(MySprache(My.Settings.Beschriftung_U_Durchschnitt_Opak) & " max.", VB_Zonen(Zone).U_Durchschnitt_Opake_zul, Gruppe))
                End If

                If VB_Zonen(Zone).U_Durchschnitt_Transparent_vorh > 0 Then
                    If VB_Zonen(Zone).U_Durchschnitt_Transparent_vorh <= VB_Zonen(Zone).U_Durchschnitt_Transparent_zul Then
                        .Items.Add(ListViewItem_U_Durchschnitt_Gruen(MySprache(My.Settings.Beschriftung_U_Durchschnitt_Transparent), VB_Zonen(Zone).U_Durchschnitt_Transparent_vorh, Gruppe))
                    Else
                        .Items.Add(ListViewItem_U_Durchschnitt_Rot(MySprache(My.Settings.Beschriftung_U_Durchschnitt_Transparent), VB_Zonen(Zone).U_Durchschnitt_Transparent_vorh, Gruppe))
                    End If
                    .Items.Add(ListViewItem_U_Durchschnitt(MySprache(My.Settings.Beschriftung_U_Durchschnitt_Transparent) & " max.", VB_Zonen(Zone).U_Durchschnitt_Transparent_zul, Gruppe))
                End If

                If VB_Zonen(Zone).U_Durchschnitt_Lichtband_vorh > 0 Then
                    If VB_Zonen(Zone).U_Durchschnitt_Lichtband_vorh <= VB_Zonen(Zone).U_Durchschnitt_Lichtband_zul Then
                        .Items.Add(ListViewItem_U_Durchschnitt_Gruen(MySprache(My.Settings.Beschriftung_U_Durchschnitt_Lichtband), VB_Zonen(Zone).U_Durchschnitt_Lichtband_vorh, Gruppe))
                    Else
                        .Items.Add(ListViewItem_U_Durchschnitt_Rot(MySprache(My.Settings.Beschriftung_U_Durchschnitt_Lichtband), VB_Zonen(Zone).U_Durchschnitt_Lichtband_vorh, Gruppe))
                    End If
                    .Items.Add(ListViewItem_U_Durchschnitt(MySprache(My.Settings.Beschriftung_U_Durchschnitt_Lichtband) & " max.", VB_Zonen(Zone).U_Durchschnitt_Lichtband_zul, Gruppe))
                End If

                ' In this group the actual value is shown once, uncoloured, and each limit line is
                ' coloured by whether that value meets that particular limit.
                Gruppe = 1

                If VB_Zonen(Zone).U_Durchschnitt_Opake_vorh > 0 Then

                    .Items.Add(ListViewItem_U_Durchschnitt(MySprache(My.Settings.Beschriftung_U_Durchschnitt_Opak) & " vorh.", VB_Zonen(Zone).U_Durchschnitt_Opake_vorh, Gruppe))

                    If VB_Zonen(Zone).U_Durchschnitt_Opake_vorh <= VB_Zonen(Zone).U_Durchschnitt_BEG_40_Opake_zul Then
                        .Items.Add(ListViewItem_U_Durchschnitt_Gruen(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_40_Opake_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_40_Opake_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_40_Opake_zul, Gruppe))
                    Else
                        .Items.Add(ListViewItem_U_Durchschnitt_Rot(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_40_Opake_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_40_Opake_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_40_Opake_zul, Gruppe))
                    End If

                    If VB_Zonen(Zone).U_Durchschnitt_Opake_vorh <= VB_Zonen(Zone).U_Durchschnitt_BEG_55_Opake_zul Then
                        .Items.Add(ListViewItem_U_Durchschnitt_Gruen(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_55_Opake_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_55_Opake_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_55_Opake_zul, Gruppe))
                    Else
                        .Items.Add(ListViewItem_U_Durchschnitt_Rot(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_55_Opake_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_55_Opake_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_55_Opake_zul, Gruppe))
                    End If

                    ' The two further limit lines (70 and 100) are added only when
                    ' Anlass_der_Berechnung is 1. With any other value the group ends after the 40
                    ' and 55 lines.
                    If VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung = 1 Then

                        If VB_Zonen(Zone).U_Durchschnitt_Opake_vorh <= VB_Zonen(Zone).U_Durchschnitt_BEG_70_Opake_zul Then
                            .Items.Add(ListViewItem_U_Durchschnitt_Gruen(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_70_Opake_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_70_Opake_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_70_Opake_zul, Gruppe))
                        Else
                            .Items.Add(ListViewItem_U_Durchschnitt_Rot(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_70_Opake_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_70_Opake_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_70_Opake_zul, Gruppe))
                        End If

                        If VB_Zonen(Zone).U_Durchschnitt_Opake_vorh <= VB_Zonen(Zone).U_Durchschnitt_BEG_100_Opake_zul Then
                            .Items.Add(ListViewItem_U_Durchschnitt_Gruen(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_100_Opake_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_100_Opake_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_100_Opake_zul, Gruppe))
                        Else
                            .Items.Add(ListViewItem_U_Durchschnitt_Rot(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_100_Opake_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_100_Opake_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_100_Opake_zul, Gruppe))
                        End If

                    End If

                End If

                ' Same pattern as the opaque block, using the transparent mean and its limits.
                If VB_Zonen(Zone).U_Durchschnitt_Transparent_vorh > 0 Then

                    .Items.Add(ListViewItem_U_Durchschnitt(MySprache(My.Settings.Beschriftung_U_Durchschnitt_Transparent) & " vorh.", VB_Zonen(Zone).U_Durchschnitt_Transparent_vorh, Gruppe))

                    If VB_Zonen(Zone).U_Durchschnitt_Transparent_vorh <= VB_Zonen(Zone).U_Durchschnitt_BEG_40_Transparent_zul Then
                        .Items.Add(ListViewItem_U_Durchschnitt_Gruen(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_40_Transparent_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_40_Transparent_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_40_Transparent_zul, Gruppe))
                    Else
                        .Items.Add(ListViewItem_U_Durchschnitt_Rot(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_40_Transparent_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_40_Transparent_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_40_Transparent_zul, Gruppe))
                    End If

                    If VB_Zonen(Zone).U_Durchschnitt_Transparent_vorh <= VB_Zonen(Zone).U_Durchschnitt_BEG_55_Transparent_zul Then
                        .Items.Add(ListViewItem_U_Durchschnitt_Gruen(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_55_Transparent_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_55_Transparent_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_55_Transparent_zul, Gruppe))
                    Else
                        .Items.Add(ListViewItem_U_Durchschnitt_Rot(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_55_Transparent_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_55_Transparent_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_55_Transparent_zul, Gruppe))
                    End If

                    If VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung = 1 Then

                        If VB_Zonen(Zone).U_Durchschnitt_Transparent_vorh <= VB_Zonen(Zone).U_Durchschnitt_BEG_70_Transparent_zul Then
                            .Items.Add(ListViewItem_U_Durchschnitt_Gruen(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_70_Transparent_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_70_Transparent_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_70_Transparent_zul, Gruppe))
                        Else
                            .Items.Add(ListViewItem_U_Durchschnitt_Rot(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_70_Transparent_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_70_Transparent_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_70_Transparent_zul, Gruppe))
                        End If

                        If VB_Zonen(Zone).U_Durchschnitt_Transparent_vorh <= VB_Zonen(Zone).U_Durchschnitt_BEG_100_Transparent_zul Then
                            .Items.Add(ListViewItem_U_Durchschnitt_Gruen(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_100_Transparent_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_100_Transparent_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_100_Transparent_zul, Gruppe))
                        Else
                            .Items.Add(ListViewItem_U_Durchschnitt_Rot(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_100_Transparent_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_100_Transparent_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_100_Transparent_zul, Gruppe))
                        End If

                    End If

                End If

                ' Same pattern again, using the Lichtband mean and its limits.
                If VB_Zonen(Zone).U_Durchschnitt_Lichtband_vorh > 0 Then

                    .Items.Add(ListViewItem_U_Durchschnitt(MySprache(My.Settings.Beschriftung_U_Durchschnitt_Lichtband) & " vorh.", VB_Zonen(Zone).U_Durchschnitt_Lichtband_vorh, Gruppe))

                    If VB_Zonen(Zone).U_Durchschnitt_Lichtband_vorh <= VB_Zonen(Zone).U_Durchschnitt_BEG_40_Lichtband_zul Then
                        .Items.Add(ListViewItem_U_Durchschnitt_Gruen(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_40_Lichtband_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_40_Lichtband_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_40_Lichtband_zul, Gruppe))
                    Else
                        .Items.Add(ListViewItem_U_Durchschnitt_Rot(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_40_Lichtband_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_40_Lichtband_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_40_Lichtband_zul, Gruppe))
                    End If

                    If VB_Zonen(Zone).U_Durchschnitt_Lichtband_vorh <= VB_Zonen(Zone).U_Durchschnitt_BEG_55_Lichtband_zul Then
                        .Items.Add(ListViewItem_U_Durchschnitt_Gruen(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_55_Lichtband_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_55_Lichtband_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_55_Lichtband_zul, Gruppe))
                    Else
                        .Items.Add(ListViewItem_U_Durchschnitt_Rot(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_55_Lichtband_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_55_Lichtband_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_55_Lichtband_zul, Gruppe))
                    End If

                    If VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung = 1 Then

                        If VB_Zonen(Zone).U_Durchschnitt_Lichtband_vorh <= VB_Zonen(Zone).U_Durchschnitt_BEG_70_Lichtband_zul Then
                            .Items.Add(ListViewItem_U_Durchschnitt_Gruen(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_70_Lichtband_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_70_Lichtband_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_70_Lichtband_zul, Gruppe))
                        Else
                            .Items.Add(ListViewItem_U_Durchschnitt_Rot(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_70_Lichtband_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_70_Lichtband_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_70_Lichtband_zul, Gruppe))
                        End If

                        If VB_Zonen(Zone).U_Durchschnitt_Lichtband_vorh <= VB_Zonen(Zone).U_Durchschnitt_BEG_100_Lichtband_zul Then
                            .Items.Add(ListViewItem_U_Durchschnitt_Gruen(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_100_Lichtband_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_100_Lichtband_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_100_Lichtband_zul, Gruppe))
                        Else
                            .Items.Add(ListViewItem_U_Durchschnitt_Rot(MySprache(My.Settings.Beschriftung_U_Durchschnitt_KfW_100_Lichtband_zul) & " - " & VB_Zonen(Zone).U_Durchschnitt_BEG_100_Lichtband_Text, VB_Zonen(Zone).U_Durchschnitt_BEG_100_Lichtband_zul, Gruppe))
                        End If

                    End If

                End If

                ' Component groups start here. Entries with an empty Bezeichnung are skipped, and
                ' p is the component's own index, which is shown in the Nr. column.
                Gruppe = 2

                For p = 1 To VB_Anzahl_BT_Raum
                    With VB_BT_Raum(p)
                        If Not .Bezeichnung = "" Then
                            ' Rooms are matched only on Zone1. They carry no U-value, g-value or
                            ' Fx, so zeros are passed, and ListViewItem_Bauteile shows those
                            ' columns blank.
                            If .Zone1 = Zone Then ListView_Bauteile.Items.Add(ListViewItem_Bauteile(p, .Bezeichnung, "", .Bruttoflaeche, .Bruttovolumen, .Lueftungsvolumen, 0, 0, 0, Gruppe))
                        End If
                    End With
                Next

                Gruppe = 3

                For p = 1 To VB_Anzahl_BT_Wand
                    With VB_BT_Wand(p)
                        If Not .Bezeichnung = "" Then
                            ' A wall matches when either of its two zone fields equals the zone,
                            ' so a wall between two zones is listed in both. The area shown is the
                            ' net area, Flaeche minus Abzugsflaeche.
                            If .Zone1 = Zone Or .Zone2 = Zone Then ListView_Bauteile.Items.Add(ListViewItem_Bauteile(p, .Bezeichnung, .Himmelsrichtung_Lang, .Flaeche - .Abzugsflaeche, 0, 0, .UWert, 0, .FX, Gruppe))
                        End If
                    End With
                Next

                Gruppe = 4

                For p = 1 To VB_Anzahl_BT_Fenster
                    With VB_BT_Fenster(p)
                        If Not .Bezeichnung = "" Then
                            ' Windows show their Flaeche without a deduction and use the overall
                            ' U-value and g-value fields.
                            If .Zone1 = Zone Or .Zone2 = Zone Then ListView_Bauteile.Items.Add(ListViewItem_Bauteile(p, .Bezeichnung, .Himmelsrichtung_Lang, .Flaeche, 0, 0, .UWert_Gesamt, .GWert_Gesamt, .FX, Gruppe))
                        End If
                    End With
                Next

                Gruppe = 5

                For p = 1 To VB_Anzahl_BT_Sohle
                    With VB_BT_Sohle(p)
                        If Not .Bezeichnung = "" Then
                            ' Floor slabs have no orientation, so an empty string fills that
                            ' column.
                            If .Zone1 = Zone Or .Zone2 = Zone Then ListView_Bauteile.Items.Add(ListViewItem_Bauteile(p, .Bezeichnung, "", .Flaeche - .Abzugsflaeche, 0, 0, .UWert, 0, .FX, Gruppe))
                        End If
                    End With
                Next

                Gruppe = 6

                For p = 1 To VB_Anzahl_BT_Decke
                    With VB_BT_Decke(p)
                        If Not .Bezeichnung = "" Then
                            If .Zone1 = Zone Or .Zone2 = Zone Then ListView_Bauteile.Items.Add(ListViewItem_Bauteile(p, .Bezeichnung, "", .Flaeche - .Abzugsflaeche, 0, 0, .UWert, 0, .FX, Gruppe))
                        End If
                    End With
                Next

                Gruppe = 7

                For p = 1 To VB_Anzahl_BT_Dach
                    With VB_BT_Dach(p)
                        If Not .Bezeichnung = "" Then
                            If .Zone1 = Zone Or .Zone2 = Zone Then ListView_Bauteile.Items.Add(ListViewItem_Bauteile(p, .Bezeichnung, .Himmelsrichtung_Lang, .Flaeche - .Abzugsflaeche, 0, 0, .UWert, 0, .FX, Gruppe))
                        End If
                    End With
                Next

                Gruppe = 8

                For p = 1 To VB_Anzahl_BT_Dachfenster
                    With VB_BT_Dachfenster(p)
                        If Not .Bezeichnung = "" Then
                            ' Roof windows follow the window pattern: Flaeche without deduction,
                            ' plus the overall U-value and g-value.
                            If .Zone1 = Zone Or .Zone2 = Zone Then ListView_Bauteile.Items.Add(ListViewItem_Bauteile(p, .Bezeichnung, .Himmelsrichtung_Lang, .Flaeche, 0, 0, .UWert_Gesamt, .GWert_Gesamt, .FX, Gruppe))
                        End If
                    End With
                Next

                Gruppe = 9

                For p = 1 To VB_Anzahl_BT_Abseite
                    With VB_BT_Abseite(p)
                        If Not .Bezeichnung = "" Then
                            If .Zone1 = Zone Or .Zone2 = Zone Then ListView_Bauteile.Items.Add(ListViewItem_Bauteile(p, .Bezeichnung, .Himmelsrichtung_Lang, .Flaeche - .Abzugsflaeche, 0, 0, .UWert, 0, .FX, Gruppe))
                        End If
                    End With
                Next

                Gruppe = 10

                For p = 1 To VB_Anzahl_BT_Keller
                    With VB_BT_Keller(p)
                        If Not .Bezeichnung = "" Then
                            If .Zone1 = Zone Or .Zone2 = Zone Then ListView_Bauteile.Items.Add(ListViewItem_Bauteile(p, .Bezeichnung, .Himmelsrichtung_Lang, .Flaeche - .Abzugsflaeche, 0, 0, .UWert, 0, .FX, Gruppe))
                        End If
                    End With
                Next

                ' Reached only when no exception occurred. Otherwise the catch ends the update
                ' using the flag.
                .EndUpdate()

            End With

        Catch ex As Exception
            ' An exception inside the block, for example an index outside VB_Zonen, leaves the
            ' list partly filled. EndUpdate is still called so that the list keeps redrawing.
            If Bauteile_Update Then ListView_Bauteile.EndUpdate()

        End Try

    End Sub

    ''' <summary>
    ''' Builds one component row in the column order of ListView_Bauteile. The area is always shown
    ''' with three decimals. Volumes, g-value and Fx are shown with two decimals and the U-value
    ''' with three, but each of these is left blank when zero or negative.
    ''' </summary>
    Function ListViewItem_Bauteile(Nr As Integer, Bezeichnung As String, Himmelsrichtung As String, Flaeche As Single, Bruttovolumen As Single, Lueftungsvolumen As Single, U_Wert As Single, G_Wert As Single, Fx As Single, Gruppe As Integer) As ListViewItem

        Dim item01 As New ListViewItem()

        ' Nr fills the first column. The number is converted implicitly to text.
        item01.Text = Nr

        With item01.SubItems
            .Add(Bezeichnung)
            .Add(Himmelsrichtung)
            .Add(FormatNumber(Flaeche, 3))
            If Bruttovolumen > 0 Then .Add(FormatNumber(Bruttovolumen, 2)) Else .Add("")
            If Lueftungsvolumen > 0 Then .Add(FormatNumber(Lueftungsvolumen, 2)) Else .Add("")
            If U_Wert > 0 Then .Add(FormatNumber(U_Wert, 3)) Else .Add("")
            If G_Wert > 0 Then .Add(FormatNumber(G_Wert, 2)) Else .Add("")
            If Fx > 0 Then .Add(FormatNumber(Fx, 2)) Else .Add("")
        End With

        ' The item carries the form's own Tag.
        item01.Tag = Me.Tag

        ' Gruppe is an index into the groups created in ListView_Abmessung, so it must lie between
        ' 0 and 10.
        item01.Group = ListView_Bauteile.Groups(Gruppe)

        Return item01

    End Function

    ''' <summary>
    ''' Builds an uncoloured mean-value row. The first column stays empty, the label goes into the
    ''' label column, and the value with three decimals goes into the third column.
    ''' </summary>
    Function ListViewItem_U_Durchschnitt(Bezeichnung As String, Wert As Single, Gruppe As Integer) As ListViewItem

        Dim item01 As New ListViewItem()
        item01.Text = ""

        With item01.SubItems
            .Add(Bezeichnung)
            .Add(FormatNumber(Wert, 3))
        End With

        item01.Tag = Me.Tag
        item01.Group = ListView_Bauteile.Groups(Gruppe)

        Return item01

    End Function

    ''' <summary>
    ''' Identical to ListViewItem_U_Durchschnitt except that the text is green. It is used where the
    ''' value meets the limit.
    ''' </summary>
    Function ListViewItem_U_Durchschnitt_Gruen(Bezeichnung As String, Wert As Single, Gruppe As Integer) As ListViewItem

        Dim item01 As New ListViewItem()

        item01.ForeColor = Color.Green
        item01.Text = ""

        With item01.SubItems
            .Add(Bezeichnung)
            .Add(FormatNumber(Wert, 3))
        End With

        item01.Tag = Me.Tag
        item01.Group = ListView_Bauteile.Groups(Gruppe)

        Return item01

    End Function

    ''' <summary>
    ''' Identical to ListViewItem_U_Durchschnitt except that the text is red. It is used where the
    ''' value exceeds the limit.
    ''' </summary>
    Function ListViewItem_U_Durchschnitt_Rot(Bezeichnung As String, Wert As Single, Gruppe As Integer) As ListViewItem

        Dim item01 As New ListViewItem()

        item01.ForeColor = Color.Red
        item01.Text = ""

        With item01.SubItems
            .Add(Bezeichnung)
            .Add(FormatNumber(Wert, 3))
        End With

        item01.Tag = Me.Tag
        item01.Group = ListView_Bauteile.Groups(Gruppe)

        Return item01

    End Function

End Class
