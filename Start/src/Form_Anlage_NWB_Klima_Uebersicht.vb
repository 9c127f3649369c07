' Lists the climate-control systems in a grid and shows monthly energy results for the selected
' system in two grouped list views, one for the actual building and one for the reference
' building. The number in column 1 of the selected grid row is the key every handler uses: edit,
' delete, move, save and load act on that entry and then refill the grid. Load, Activated and
' Resize only start timers, and the tick handlers stop their timer and then resize or refresh, so
' each event leads to one deferred update. ListView_Abmessung builds the groups that
' ListView_Aktualisieren addresses by position, so the two must change together.
Imports DLL_Structure.Class_Structure

Public Class Form_Anlage_NWB_Klima_Uebersicht
    Dim Laden_Fertig As Single

    ''' <summary>
    ''' Builds the whole form before it is shown, in this order: styles, splitter, grid structure,
    ''' column widths, grid contents, and finally the list view layout. Tabellen_Vorbereiten must
    ''' run before Tabelle_Aktualisieren because it sets the row count that the refresh writes into.
    ''' ListView_Abmessung ends with a first list refresh.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        FormHintergrundFarbe(VB_Version.Optik, Me)
        TabStyle(VB_Version.Optik, UltraTabControl)
        TabStyle(VB_Version.Optik, UltraTabControl2)

        ' The upper pane gets 30 percent of the form height. A form 600 pixels high puts the
        ' splitter at 180. The Double result is converted implicitly to the integer distance.
        SplitContainer.SplitterDistance = Me.Height * 0.3
        Tabellen_Vorbereiten()
        Tabellen_Abmessung()
        Tabelle_Aktualisieren()
        ListView_Abmessung()
    End Sub

    ''' <summary>
    ''' Nothing is sized here. Timer1 reapplies the column widths once loading has finished, and
    ''' then hands on to Timer3 for a list refresh.
    ''' </summary>
    Private Sub Form_Anlage_NWB_Klima_Uebersicht_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Each time the form becomes active, Timer2 schedules a refill of the grid and both list views
    ''' from freshly calculated data.
    ''' </summary>
    Private Sub Form_Anlage_NWB_Klima_Uebersicht_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        Timer2.Start()
    End Sub

    ''' <summary>
    ''' Resize can fire many times in a row. Calling Start on a timer that is already running leaves
    ''' it running, so a burst of Resize events ends in a single list refresh when Timer3 ticks.
    ''' </summary>
    Private Sub Form_Anlage_NWB_Klima_Uebersicht_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        Timer3.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping the timer first makes it one-shot, so the tick runs once per Start. Chaining
        ' into Timer3 means the lists are refreshed only after the grid widths have been set.
        Timer1.Stop()
        Tabellen_Abmessung()
        Timer3.Start()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' The grid comes first because ListView_Aktualisieren reads the selected system number
        ' back from the grid's column 1.
        Timer2.Stop()

        Tabelle_Aktualisieren()
        ListView_Aktualisieren()
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Timer3.Stop()

        ListView_Aktualisieren()
    End Sub


    ''' <summary>
    ''' Recalculates all results and rewrites the name and area cells for rows 1 to
    ''' VB_Anzahl_Anlage_Klima. Row i always shows VB_Klima(i). The row count itself is not changed
    ''' here. It comes from Tabellen_Vorbereiten.
    ''' </summary>
    Private Sub Tabelle_Aktualisieren()
        Me.Cursor = Cursors.WaitCursor
        ' The calculation must run before the loop reads VB_Klima, otherwise the area column would
        ' show values from the previous calculation.
        Call Alles_Berechnen()

        Dim index As Single
        Dim old_row As Single
        ' The selected row is remembered before the cells are rewritten, so it can be put back
        ' afterwards.
        old_row = FlexGrid.Row

        For index = 1 To VB_Anzahl_Anlage_Klima
            FlexGrid.TextMatrix(index, 2) = VB_Klima(index).Bezeichnung
            ' FormatNumber with the digit count omitted uses the regional default number of
            ' decimals and grouping for the area.
            FlexGrid.TextMatrix(index, 3) = FormatNumber(VB_Klima(index).Flaeche,, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        Next

        ' The old row is restored only when a data row is selected and the old index is still
        ' below Rows. An index equal to or beyond the row count is not applied.
        If FlexGrid.Row > 0 Then
            If old_row < FlexGrid.Rows Then FlexGrid.Row = old_row
        End If


        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Creates the fixed grid structure and translates every caption through MySprache. The grid
    ''' has one header row plus one row per system, two fixed columns (a label and the system
    ''' number), then a name column and an area column.
    ''' </summary>
    Private Sub Tabellen_Vorbereiten()
        ' DataGrid einstellungen

        ' normales grid
        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None

        ' The extra row is the fixed header at index 0. With three systems the grid has four rows.
        FlexGrid.Rows = VB_Anzahl_Anlage_Klima + 1

        FlexGrid.Cols = 4
        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 1

        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)
        FlexGrid.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Flaeche)

        Dim index As Single
        For index = 1 To VB_Anzahl_Anlage_Klima
            ' Column 1 stores the system number as text. Every handler reads it back from there,
            ' for example row 2 holds "2".
            FlexGrid.TextMatrix(index, 0) = MySprache(My.Settings.Beschriftung_Tabelle_Anlage)
            FlexGrid.TextMatrix(index, 1) = index
        Next

        ' Moving down uses the Plus caption and moving up uses the Minus caption, because moving
        ' down raises the entry's number and moving up lowers it. The menu and the context menu
        ' get identical captions.
        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        MenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        MenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        MenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)

        CMenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        CMenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        CMenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        CMenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)

        UltraTabPageControl1.Text = MySprache(My.Settings.Beschriftung_Uebersicht_Klima)
    End Sub

    ''' <summary>
    ''' Sets the grid's column widths in pixels and only then shows the grid. Any exception is
    ''' caught and ignored, so the remaining widths and the Visible switch are skipped after a
    ''' failure.
    ''' </summary>
    Private Sub Tabellen_Abmessung()

        Try
            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25
            FlexGrid.ColWidth(3) = 100
            ' The name column takes what is left of MDI_Breite. For 1200 that gives 1200 - 20 - 25
            ' - 185 = 970 pixels. The 185 equals the three fixed widths above added together.
            FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 185
            FlexGrid.Visible = True
        Catch ex As Exception

        End Try


    End Sub


    ''' <summary>
    ''' Opens the detail window for the selected system. It is wired to both edit menu items and to
    ''' a double-click on the grid.
    ''' </summary>
    Private Sub Bearbeiten_Oeffnen(sender As Object, e As EventArgs) Handles CMenuBearbeiten.Click, MenuBearbeiten.Click, FlexGrid.DoubleClick
        ' Row 0 is the fixed header, so any row at or below it leaves nothing to open.
        If FlexGrid.Row <= 0 Then Exit Sub
        ' The detail form receives the number taken from column 1, converted with CSng.
        Dim form As New Form_Anlage_Klima_Detail(CSng(FlexGrid.TextMatrix(FlexGrid.Row, 1)))
        form.Name = MySprache(My.Settings.Beschriftung_Klimaanlage) + "-" + FlexGrid.TextMatrix(FlexGrid.Row, 1)
        ' The name, for example the translated label plus "-3" for system 3, is the key handed to
        ' formularoffen and formularoeffnen. Only when formularoffen returns False does the new
        ' form become an MDI child of VB_Version.Masterformular and take the name as its caption.
        If formularoffen(form.Name) = False Then
            form.MdiParent = VB_Version.Masterformular
            form.Text = form.Name
            form.Show()
            formularoeffnen(form.Name)
        Else
            MsgBox("          " & MySprache(My.Settings.Meldung_Anlage_ist_Geoeffnet) & "          ")
            ' The form was built before the check, so the instance that is not shown is disposed
            ' here. The spaces around the message only pad the text in the box.
            form.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected system and refills the grid. Column 1 text is converted implicitly to
    ''' the Single passed to Loeschen_Klima.
    ''' </summary>
    Private Sub Button_Loeschen_Click(sender As Object, e As EventArgs) Handles CMenuLoeschen.Click, MenuLoeschen.Click
        If FlexGrid.Row <= 0 Then Exit Sub
        Dim Nummer As Single
        Nummer = FlexGrid.TextMatrix(FlexGrid.Row, 1)

        Call Loeschen_Klima(Nummer)
        Call Tabelle_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Moves the selected entry one place up through Hochschieben_Klima and then refills the grid.
    ''' </summary>
    Private Sub Button_Hochschieben_Click(sender As Object, e As EventArgs) Handles CMenuHochschieben.Click, MenuHochschieben.Click
        If FlexGrid.Row > 0 Then
            Dim Nummer As Single
            Nummer = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Call Hochschieben_Klima(Nummer)
            Call Tabelle_Aktualisieren()

            ' The selection follows the moved entry: if entry 3 moves up, row 2 is selected. When
            ' row 1 is selected, this condition is false and the selection is left as it is.
            If FlexGrid.Row > 1 Then
                FlexGrid.Row = Nummer - 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected entry one place down and selects its new row, so entry 2 ends up selected
    ''' on row 3. For the last entry, Nummer + 1 equals Rows, which is outside the grid. The
    ''' surrounding Try catches and ignores any exception from the whole sequence.
    ''' </summary>
    Private Sub Button_Runterschieben_Click(sender As Object, e As EventArgs) Handles CMenuRunterschieben.Click, MenuRunterschieben.Click
        Try

            If FlexGrid.Row > 0 Then
                Dim Nummer As Single
                Nummer = FlexGrid.TextMatrix(FlexGrid.Row, 1)
                Call Runterschieben_Klima(Nummer)
                Call Tabelle_Aktualisieren()

                FlexGrid.Row = Nummer + 1
            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Any click or selection change rebuilds both list views for the newly selected system.
    ''' </summary>
    Private Sub FlexGrid_Click(sender As Object, e As EventArgs) Handles FlexGrid.SelChange, FlexGrid.Click
        Call ListView_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Saves the selected system through Anlage_Speichern_Klima. Nothing happens when the header
    ''' row or no row is selected.
    ''' </summary>
    Private Sub MenuSpeichern_Click(sender As Object, e As EventArgs) Handles MenuSpeichern.Click
        If FlexGrid.Row > 0 Then
            Dim Nummer As Single
            Nummer = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            Call Anlage_Speichern_Klima(Nummer)
        End If
    End Sub

    ''' <summary>
    ''' Loads data into the selected system's slot and then refills the grid. The list views are not
    ''' rebuilt in this handler.
    ''' </summary>
    Private Sub MenuLaden_Click(sender As Object, e As EventArgs) Handles MenuLaden.Click
        If FlexGrid.Row > 0 Then
            Dim Nummer As Single
            Nummer = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            Call Anlage_Laden_Klima(Nummer)
            Call Tabelle_Aktualisieren()
        End If
    End Sub

    ''' <summary>
    ''' Builds the same columns and groups in both list views, then fills them. The columns are
    ''' text, symbol, annual total and twelve months, in the same order the item builders add
    ''' subitems.
    ''' </summary>
    Private Sub ListView_Abmessung()

        With ListView
            .BeginUpdate()
            With .Columns
                .Clear()
                .Add("", 195, HorizontalAlignment.Left)
                .Add("", 100, HorizontalAlignment.Left)

                ' Each of the 13 value columns (the total plus twelve months) gets an equal share
                ' of MDI_Breite minus 370. For 1670 that is 1300 / 13 = 100 pixels. The Double
                ' quotient is converted to the integer width.
                .Add(MySprache(My.Settings.Beschriftung_View_Gesamt), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jan), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Feb), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mrz), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Apr), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mai), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jun), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jul), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Aug), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Sep), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Okt), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Nov), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Dez), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)

            End With

            ' Groups are later chosen by position, so the order of these Add calls fixes the
            ' indices. KeyA becomes index 0.
            With .Groups
                .Clear()
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Versorgungsbereich) + " - [kWh]")

                If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then
                    Dim index As Single
                    ' In calculation mode 0, each zone i adds two groups: usage times at index 2i
                    ' - 1 and weekend at 2i. With two zones the indices are KeyA 0, zone 1 at 1
                    ' and 2, zone 2 at 3 and 4.
                    For index = 1 To VB_Anzahl_Zonen
                        .Add("KeyNormal" + index.ToString, MySprache(My.Settings.Beschriftung_Zone) + " " + index.ToString + " (" + VB_Zonen(index).Bezeichnung + ") - " + MySprache(My.Settings.Beschriftung_Nutzungszeiten) + " - [kWh]")
                        .Add("KeyWE" + index.ToString, MySprache(My.Settings.Beschriftung_Zone) + " " + index.ToString + " (" + VB_Zonen(index).Bezeichnung + ") - " + MySprache(My.Settings.Beschriftung_Wochenende) + " - [kWh]")
                    Next index
                End If

                ' In mode 1 there are only two zone groups, at indices 1 and 2.
                ' ListView_Aktualisieren adds no items in this mode.
                If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then
                    .Add("KeyNormal", MySprache(My.Settings.Beschriftung_Zone) + " - " + MySprache(My.Settings.Beschriftung_Nutzungszeiten) + " - [kWh]")
                    .Add("KeyWE", MySprache(My.Settings.Beschriftung_Zone) + " - " + MySprache(My.Settings.Beschriftung_Wochenende) + " - [kWh]")
                End If
            End With

            .EndUpdate()

        End With


        ' The reference list gets exactly the same columns and groups, so that group indices mean
        ' the same thing in both lists.
        With ListView_Ref
            .BeginUpdate()
            With .Columns
                .Clear()
                .Add("", 195, HorizontalAlignment.Left)
                .Add("", 100, HorizontalAlignment.Left)

                .Add(MySprache(My.Settings.Beschriftung_View_Gesamt), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jan), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Feb), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mrz), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Apr), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mai), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jun), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jul), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Aug), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Sep), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Okt), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Nov), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Dez), (VB_Version.MDI_Breite - 370) / 13, HorizontalAlignment.Center)

            End With

            With .Groups
                .Clear()
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Versorgungsbereich) + " - [kWh]")

                If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then
                    Dim index As Single
                    For index = 1 To VB_Anzahl_Zonen
                        .Add("KeyNormal" + index.ToString, MySprache(My.Settings.Beschriftung_Zone) + " " + index.ToString + " (" + VB_Zonen(index).Bezeichnung + ") - " + MySprache(My.Settings.Beschriftung_Nutzungszeiten) + " - [kWh]")
                        .Add("KeyWE" + index.ToString, MySprache(My.Settings.Beschriftung_Zone) + " " + index.ToString + " (" + VB_Zonen(index).Bezeichnung + ") - " + MySprache(My.Settings.Beschriftung_Wochenende) + " - [kWh]")
                    Next index
                End If

                If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then
                    .Add("KeyNormal", MySprache(My.Settings.Beschriftung_Zone) + " - " + MySprache(My.Settings.Beschriftung_Nutzungszeiten) + " - [kWh]")
                    .Add("KeyWE", MySprache(My.Settings.Beschriftung_Zone) + " - " + MySprache(My.Settings.Beschriftung_Wochenende) + " - [kWh]")
                End If
            End With

            .EndUpdate()
        End With

        ' The layout is in place, so the items can now be filled into the new groups.
        Call ListView_Aktualisieren()
    End Sub

    ''' <summary>
    ''' Sets the list fonts, recalculates everything, and in calculation mode 0 rebuilds both lists
    ''' for the system selected in the grid. Each list gets a totals group followed by per-zone
    ''' groups.
    ''' </summary>
    Private Sub ListView_Aktualisieren()

        ' Offen holds the list that is currently between BeginUpdate and EndUpdate, so the Catch
        ' can end that update if filling fails partway through.
        Dim Offen As ListView = Nothing
        Try
            Dim index As Single
            ' Static locals are created once per form instance and reused on every refresh,
            ' instead of creating a new Font on each call.
            Static Font8 As Font = New System.Drawing.Font("Arial", 8)
            Static Font9 As Font = New System.Drawing.Font("Arial", 9)

            With ListView

                ' Windows whose MDI_Breite is 1000 or less use Arial 8 in both lists. Wider
                ' windows use Arial 9.
                Select Case VB_Version.MDI_Breite
                    Case Is <= 1000
                        .Font = Font8
                    Case Else
                        .Font = Font9
                End Select

            End With
            With ListView_Ref
                Select Case VB_Version.MDI_Breite
                    Case Is <= 1000
                        .Font = Font8
                    Case Else
                        .Font = Font9
                End Select

            End With

            Call Alles_Berechnen()

            Dim Nummer As Integer
            ' Column 1 of the header row is empty. With the header selected, the conversion to
            ' Integer fails and the Catch ends the refresh before either list is touched.
            Nummer = FlexGrid.TextMatrix(FlexGrid.Row, 1)


            ' Black marks useful-energy, final-energy and primary-energy rows. Green marks the
            ' intermediate step rows. SteelBlue marks the system totals in group 0.
            Dim farbig As Color = Color.Black
            Dim Farbig_2 As Color = Color.Green
            Dim Farbig_3 As Color = Color.SteelBlue
            ' KfW is False here, so the four KfW rows below are not added. Setting it to True
            ' would insert them after the primary-energy rows.
            Dim KfW As Boolean = False

            ' Items are rebuilt only in calculation mode 0. In mode 1 nothing below this If runs,
            ' so both lists keep whatever items they held.
            If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then

                ListView.BeginUpdate()
                Offen = ListView

                ' Removing items while enumerating the live collection would change it mid-loop.
                ' ToArray takes a snapshot first, so every item is removed.
                For Each lvItem As ListViewItem In ListView.Items.Cast(Of ListViewItem)().ToArray()
                    lvItem.Remove()
                Next

                ' System totals come from VB_Klima(Nummer) and are shown as whole numbers in group
                ' 0. Both final-energy rows share the symbol Q_c_f and differ only in their text.
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_c_f", "a", VB_Klima(Nummer).Q_c_f_BW, Farbig_3, 0))
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_c_f", "a", VB_Klima(Nummer).Q_c_f_HW, Farbig_3, 0))
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_c_p", "a", VB_Klima(Nummer).Q_c_p, Farbig_3, 0))

                If KfW = True Then
                    ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_c_p_KfW", "a", VB_Klima(Nummer).Q_c_p_KfW, Farbig_3, 0))
                End If
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Hilfsenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_c_f_aux", "a", VB_Klima(Nummer).Q_c_f_BW_aux, Farbig_3, 0))
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Hilfsenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_c_f_aux", "a", VB_Klima(Nummer).Q_c_f_HW_aux, Farbig_3, 0))
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_c_p_aux", "a", VB_Klima(Nummer).Q_c_p_aux, Farbig_3, 0))

                If KfW = True Then
                    ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_c_p_aux_KfW", "a", VB_Klima(Nummer).Q_c_p_aux_KfW, Farbig_3, 0))
                End If


                For index = 1 To VB_Anzahl_Zonen

                    With VB_Zonen_Ergebnisse_Klima(index)

                        ' Only zones served by the selected system get rows. A zone with Klima_Nr
                        ' 2 appears under system 2 and is skipped for every other system.
                        If VB_Zonen(index).Klima_Nr = Nummer Then

                            ' Group index 2i - 1 selects zone i's usage-time group. For example,
                            ' zone 3 lands in group 5, and with weekend use its weekend rows go to
                            ' group 6.
                            Dim Grp As Single = index * 2 - 1

                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Nutzenergie), "Q_c_b", "a", .Q_c_b_Normal, farbig, Grp))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Uebergabe), "Q_c_ce", "a", .Q_c_ce_Normal, Farbig_2, Grp))
                            ' Rows with empty text continue the step named on a row above them and
                            ' are told apart only by their symbol.
                            ListView.Items.Add(ListViewItem2("", "Q_c_ce_aux", "a", .Q_c_ce_aux_Normal, Farbig_2, Grp))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Verteilung), "Q_c_d", "a", .Q_c_d_Normal, Farbig_2, Grp))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Speicherung), "Q_c_s", "a", .Q_c_s_Normal, Farbig_2, Grp))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_c_outg", "a", .Q_c_outg_Normal, Farbig_2, Grp))
                            ListView.Items.Add(ListViewItem2("", "Q_c_f_R_elektr", "a", .Q_c_f_R_elektr_Normal, Farbig_2, Grp))
                            ListView.Items.Add(ListViewItem2("", "Q_c_f_therm", "a", .Q_c_f_therm_Normal, Farbig_2, Grp))
                            ListView.Items.Add(ListViewItem2("", "Q_c_f_elektr", "a", .Q_c_f_elektr_Normal, Farbig_2, Grp))
                            ListView.Items.Add(ListViewItem2("", "Q_Z_aux_d", "a", .Q_Z_aux_d_Normal, Farbig_2, Grp))
                            ListView.Items.Add(ListViewItem2("", "Q_l_ch", "a", .Q_l_ch_Normal, Farbig_2, Grp))
                            ListView.Items.Add(ListViewItem2("", "Q_l_C", "a", .Q_l_C_Normal, Farbig_2, Grp))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_c_f", "a", .Q_c_f_BW_Normal, farbig, Grp))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_c_f", "a", .Q_c_f_HW_Normal, farbig, Grp))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_c_p", "a", .Q_c_p_Normal, farbig, Grp))

                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_c_f_aux", "a", .Q_c_f_BW_aux_Normal, farbig, Grp))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_c_f_aux", "a", .Q_c_f_HW_aux_Normal, farbig, Grp))

                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_c_p_aux", "a", .Q_c_p_aux_Normal, farbig, Grp))


                            ' Weekend rows are added only for zones flagged for weekend use.
                            ' Without the flag, the zone's weekend group stays empty.
                            If VB_Zonen(index).Wochenendnutzung = True Then

                                Grp = index * 2

                                ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Nutzenergie), "Q_c_b", "a", .Q_c_b_WE, farbig, Grp))
                                ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Uebergabe), "Q_c_ce", "a", .Q_c_ce_WE, Farbig_2, Grp))
                                ListView.Items.Add(ListViewItem2("", "Q_c_ce_aux", "a", .Q_c_ce_aux_WE, Farbig_2, Grp))
                                ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Verteilung), "Q_c_d", "a", .Q_c_d_WE, Farbig_2, Grp))
                                ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Speicherung), "Q_c_s", "a", .Q_c_s_WE, Farbig_2, Grp))
                                ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_c_outg", "a", .Q_c_outg_WE, Farbig_2, Grp))
                                ListView.Items.Add(ListViewItem2("", "Q_c_f_R_elektr", "a", .Q_c_f_R_elektr_WE, Farbig_2, Grp))
                                ListView.Items.Add(ListViewItem2("", "Q_c_f_therm", "a", .Q_c_f_therm_WE, Farbig_2, Grp))
                                ListView.Items.Add(ListViewItem2("", "Q_c_f_elektr", "a", .Q_c_f_elektr_WE, Farbig_2, Grp))
                                ListView.Items.Add(ListViewItem2("", "Q_Z_aux_d", "a", .Q_Z_aux_d_WE, Farbig_2, Grp))
                                ListView.Items.Add(ListViewItem2("", "Q_l_ch", "a", .Q_l_ch_WE, Farbig_2, Grp))
                                ListView.Items.Add(ListViewItem2("", "Q_l_C", "a", .Q_l_C_WE, Farbig_2, Grp))
                                ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_c_f", "a", .Q_c_f_BW_WE, farbig, Grp))
                                ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_c_f", "a", .Q_c_f_HW_WE, farbig, Grp))
                                ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_c_p", "a", .Q_c_p_WE, farbig, Grp))

                                ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_c_f_aux", "a", .Q_c_f_BW_aux_WE, farbig, Grp))
                                ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_c_f_aux", "a", .Q_c_f_HW_aux_WE, farbig, Grp))

                                ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_c_p_aux", "a", .Q_c_p_aux_WE, farbig, Grp))

                            End If
                        End If
                    End With
                Next

                ListView.EndUpdate()

                ' The first list is finished, so Offen now points at the reference list for the
                ' Catch.
                ListView_Ref.BeginUpdate()
                Offen = ListView_Ref

                For Each lvItem As ListViewItem In ListView_Ref.Items.Cast(Of ListViewItem)().ToArray()
                    lvItem.Remove()
                Next

                ' The reference totals use the same row order and colours as the actual building,
                ' but read the Referenzgebaeude fields of the same VB_Klima entry.
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_c_f", "a", VB_Klima(Nummer).Q_c_f_BW_Referenzgebaeude, Farbig_3, 0))
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_c_f", "a", VB_Klima(Nummer).Q_c_f_HW_Referenzgebaeude, Farbig_3, 0))
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_c_p", "a", VB_Klima(Nummer).Q_c_p_Referenzgebaeude, Farbig_3, 0))
                If KfW = True Then
                    ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_c_p_KfW", "a", VB_Klima(Nummer).Q_c_p_Referenzgebaeude_KfW, Farbig_3, 0))
                End If
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Hilfsenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_c_f_aux", "a", VB_Klima(Nummer).Q_c_f_BW_aux_Referenzgebaeude, Farbig_3, 0))
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Hilfsenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_c_f_aux", "a", VB_Klima(Nummer).Q_c_f_HW_aux_Referenzgebaeude, Farbig_3, 0))
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_c_p_aux", "a", VB_Klima(Nummer).Q_c_p_aux_Referenzgebaeude, Farbig_3, 0))

                If KfW = True Then
                    ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_c_p_aux_KfW", "a", VB_Klima(Nummer).Q_c_p_aux_Referenzgebaeude_KfW, Farbig_3, 0))
                End If

                For index = 1 To VB_Anzahl_Zonen

                    With VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(index)

                        ' Zone assignment here is read from VB_Zonen_Referenzgebaeude. The weekend
                        ' check below reads VB_Zonen.
                        If VB_Zonen_Referenzgebaeude(index).Klima_Nr = Nummer Then

                            Dim Grp As Single = index * 2 - 1

                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Nutzenergie), "Q_c_b", "a", .Q_c_b_Normal, farbig, Grp))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Uebergabe), "Q_c_ce", "a", .Q_c_ce_Normal, Farbig_2, Grp))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_c_ce_aux", "a", .Q_c_ce_aux_Normal, Farbig_2, Grp))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Verteilung), "Q_c_d", "a", .Q_c_d_Normal, Farbig_2, Grp))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Speicherung), "Q_c_s", "a", .Q_c_s_Normal, Farbig_2, Grp))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_c_outg", "a", .Q_c_outg_Normal, Farbig_2, Grp))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_c_f_R_elektr", "a", .Q_c_f_R_elektr_Normal, Farbig_2, Grp))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_c_f_therm", "a", .Q_c_f_therm_Normal, Farbig_2, Grp))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_c_f_elektr", "a", .Q_c_f_elektr_Normal, Farbig_2, Grp))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_Z_aux_d", "a", .Q_Z_aux_d_Normal, Farbig_2, Grp))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_l_ch", "a", .Q_l_ch_Normal, Farbig_2, Grp))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_l_C", "a", .Q_l_C_Normal, Farbig_2, Grp))

                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_c_f", "a", .Q_c_f_BW_Normal, farbig, Grp))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_c_f", "a", .Q_c_f_HW_Normal, farbig, Grp))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_c_p", "a", .Q_c_p_Normal, farbig, Grp))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_c_f_aux", "a", .Q_c_f_BW_aux_Normal, farbig, Grp))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_c_f_aux", "a", .Q_c_f_HW_aux_Normal, farbig, Grp))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_c_p_aux", "a", .Q_c_p_aux_Normal, farbig, Grp))


                            If VB_Zonen(index).Wochenendnutzung = True Then

                                Grp = index * 2

                                ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Nutzenergie), "Q_c_b", "a", .Q_c_b_WE, farbig, Grp))
                                ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Uebergabe), "Q_c_ce", "a", .Q_c_ce_WE, Farbig_2, Grp))
                                ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_c_ce_aux", "a", .Q_c_ce_aux_WE, Farbig_2, Grp))
                                ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Verteilung), "Q_c_d", "a", .Q_c_d_WE, Farbig_2, Grp))
                                ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Speicherung), "Q_c_s", "a", .Q_c_s_WE, Farbig_2, Grp))
                                ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_c_outg", "a", .Q_c_outg_WE, Farbig_2, Grp))
                                ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_c_f_R_elektr", "a", .Q_c_f_R_elektr_WE, Farbig_2, Grp))
                                ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_c_f_therm", "a", .Q_c_f_therm_WE, Farbig_2, Grp))
                                ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_c_f_elektr", "a", .Q_c_f_elektr_WE, Farbig_2, Grp))
                                ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_Z_aux_d", "a", .Q_Z_aux_d_WE, Farbig_2, Grp))
                                ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_l_ch", "a", .Q_l_ch_WE, Farbig_2, Grp))
                                ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_l_C", "a", .Q_l_C_WE, Farbig_2, Grp))

                                ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_c_f", "a", .Q_c_f_BW_WE, farbig, Grp))
                                ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_c_f", "a", .Q_c_f_HW_WE, farbig, Grp))
                                ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_c_p", "a", .Q_c_p_WE, farbig, Grp))
                                ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) + " (" + MySprache(My.Settings.Beschriftung_Brennwert) + ")", "Q_c_f_aux", "a", .Q_c_f_BW_aux_WE, farbig, Grp))
                                ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) + " (" + MySprache(My.Settings.Beschriftung_Heizwert) + ")", "Q_c_f_aux", "a", .Q_c_f_HW_aux_WE, farbig, Grp))
                                ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_c_p_aux", "a", .Q_c_p_aux_WE, farbig, Grp))

                            End If
                        End If
                    End With
                Next

                ListView_Ref.EndUpdate()
                ' Both updates ended normally, so clearing Offen keeps the Catch from calling
                ' EndUpdate a second time.
                Offen = Nothing

            End If

        Catch ex As Exception
            ' The list that was mid-update is released so it can redraw. The exception is
            ' otherwise discarded, and that list may keep only the items added before the failure.
            If Offen IsNot Nothing Then Offen.EndUpdate()

        End Try

    End Sub


    ''' <summary>
    ''' Builds one list row with whole-number values. The row holds text, symbol, the annual value
    ''' from Jahressumme, then January to December.
    ''' </summary>
    Function ListViewItem(Text As String, Formelzeichen As String, Tag As String, Werte As VarErgebnisse, Farbe As System.Drawing.Color, Gruppe As Integer) As ListViewItem
        Dim Item As New ListViewItem
        Item.Text = Text

        With Item.SubItems
            .Add(Formelzeichen)
            ' The subitem order must match the columns set up in ListView_Abmessung. Zero decimals
            ' with regional grouping shows 12345.6 as 12,346 under an English culture or 12.346
            ' under a German one.
            .Add(FormatNumber(Jahressumme(Werte), 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))

            .Add(FormatNumber(Werte.Januar, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Februar, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Maerz, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.April, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Mai, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Juni, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))


            .Add(FormatNumber(Werte.Juli, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.August, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.September, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Oktober, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.November, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Dezember, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
        End With
        Item.ForeColor = Farbe
        Item.Tag = Tag
        ' Groups.Item takes a position, not a key. Index 0 is the totals group, and the zone
        ' groups follow the 2i - 1 / 2i scheme. An index with no matching group raises an
        ' exception, which the caller's Catch receives.
        Item.Group = ListView.Groups.Item(Gruppe)
        ListViewItem = Item
    End Function
    ''' <summary>
    ''' Same as ListViewItem but with one decimal place, so 12345.67 becomes 12,345.7 under an
    ''' English culture. Used for the per-zone rows.
    ''' </summary>
    Function ListViewItem2(Text As String, Formelzeichen As String, Tag As String, Werte As VarErgebnisse, Farbe As System.Drawing.Color, Gruppe As Integer) As ListViewItem
        Dim Item As New ListViewItem
        Item.Text = Text

        With Item.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))

            .Add(FormatNumber(Werte.Januar, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Februar, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Maerz, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.April, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Mai, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Juni, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))


            .Add(FormatNumber(Werte.Juli, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.August, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.September, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Oktober, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.November, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Dezember, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
        End With
        Item.ForeColor = Farbe
        Item.Tag = Tag
        Item.Group = ListView.Groups.Item(Gruppe)
        ListViewItem2 = Item
    End Function
    ''' <summary>
    ''' Same layout with two decimal places, for example 0.456 becomes 0.46.
    ''' </summary>
    Function ListViewItem3(Text As String, Formelzeichen As String, Tag As String, Werte As VarErgebnisse, Farbe As System.Drawing.Color, Gruppe As Integer) As ListViewItem
        Dim Item As New ListViewItem
        Item.Text = Text

        With Item.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))

            .Add(FormatNumber(Werte.Januar, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Februar, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Maerz, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.April, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Mai, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Juni, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))


            .Add(FormatNumber(Werte.Juli, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.August, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.September, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Oktober, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.November, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Dezember, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
        End With
        Item.ForeColor = Farbe
        Item.Tag = Tag
        Item.Group = ListView.Groups.Item(Gruppe)
        ListViewItem3 = Item
    End Function

    ''' <summary>
    ''' Same as ListViewItem, but the group comes from ListView_Ref. An item has to carry a group
    ''' from the list it is added to, so the reference list needs its own builders.
    ''' </summary>
    Function ListViewItem_Ref(Text As String, Formelzeichen As String, Tag As String, Werte As VarErgebnisse, Farbe As System.Drawing.Color, Gruppe As Integer) As ListViewItem
        Dim Item As New ListViewItem
        Item.Text = Text

        With Item.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))

            .Add(FormatNumber(Werte.Januar, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Februar, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Maerz, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.April, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Mai, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Juni, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))


            .Add(FormatNumber(Werte.Juli, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.August, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.September, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Oktober, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.November, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Dezember, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
        End With
        Item.ForeColor = Farbe
        Item.Tag = Tag
        Item.Group = ListView_Ref.Groups.Item(Gruppe)
        ListViewItem_Ref = Item
    End Function
    ''' <summary>
    ''' Reference-list builder with one decimal place, used for the per-zone reference rows.
    ''' </summary>
    Function ListViewItem_Ref2(Text As String, Formelzeichen As String, Tag As String, Werte As VarErgebnisse, Farbe As System.Drawing.Color, Gruppe As Integer) As ListViewItem
        Dim Item As New ListViewItem
        Item.Text = Text

        With Item.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))

            .Add(FormatNumber(Werte.Januar, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Februar, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Maerz, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.April, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Mai, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Juni, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))


            .Add(FormatNumber(Werte.Juli, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.August, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.September, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Oktober, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.November, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Dezember, 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
        End With
        Item.ForeColor = Farbe
        Item.Tag = Tag
        Item.Group = ListView_Ref.Groups.Item(Gruppe)
        ListViewItem_Ref2 = Item
    End Function
    ''' <summary>
    ''' Reference-list builder with two decimal places, grouped in ListView_Ref.
    ''' </summary>
    Function ListViewItem_Ref3(Text As String, Formelzeichen As String, Tag As String, Werte As VarErgebnisse, Farbe As System.Drawing.Color, Gruppe As Integer) As ListViewItem
        Dim Item As New ListViewItem
        Item.Text = Text

        With Item.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))

            .Add(FormatNumber(Werte.Januar, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Februar, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Maerz, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.April, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Mai, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Juni, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))


            .Add(FormatNumber(Werte.Juli, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.August, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.September, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Oktober, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.November, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            .Add(FormatNumber(Werte.Dezember, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
        End With
        Item.ForeColor = Farbe
        Item.Tag = Tag
        Item.Group = ListView_Ref.Groups.Item(Gruppe)
        ListViewItem_Ref3 = Item
    End Function

End Class
