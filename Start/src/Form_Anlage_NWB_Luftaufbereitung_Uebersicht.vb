' Shows an overview of air-handling units: a grid lists each unit's designation and area, and two
' grouped list views show the selected unit's monthly and annual results, one for the project and
' one for the reference building. The constructor builds the grid, captions and view layout. Load,
' Activated and Resize only start timers, and the timer ticks do the sizing and refreshing after
' the event has returned. Each refresh calls Alles_Berechnen before it reads the shared VB_
' arrays. The number in column 1 of the selected grid row is the unit index used by editing,
' deleting, moving, saving, loading and both list views.
Imports DLL_Structure

''' <summary>
''' Values are read from the shared VB_ arrays on every refresh rather than kept in the form, so
''' changes made elsewhere appear after the next activation or grid selection.
''' </summary>
Public Class Form_Anlage_NWB_Luftaufbereitung_Uebersicht

    Private Laden_Fertig As Single

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        FormHintergrundFarbe(VB_Version.Optik, Me)

        ' Applies the style for the current VB_Version.Optik setting to the overview tab control
        ' and to the two-tab project/reference control.
        TabStyle(VB_Version.Optik, UltraTabControl)
        TabStyle(VB_Version.Optik, UltraTabControl2)

        ' Gives the upper panel 30 percent of the form height, e.g. 180 pixels for a 600-pixel
        ' form; the product is rounded implicitly to the integer property.
        SplitContainer.SplitterDistance = Me.Height * 0.3

        ' The order matters: Tabellen_Vorbereiten sets the row count and fixed columns that
        ' Tabelle_Aktualisieren writes into. ListView_Abmessung must create the groups before its
        ' closing call to ListView_Aktualisieren adds items to them by index.
        Tabellen_Vorbereiten()

        Tabellen_Abmessung()
        Tabelle_Aktualisieren()

        ListView_Abmessung()

    End Sub

    Private Sub Form_Anlage_NWB_Luftaufbereitung_Uebersicht_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Sizing is postponed to Timer1's tick so it runs after loading has finished; that tick
        ' then chains Timer3 for the list view refresh.
        Timer1.Start()

    End Sub

    Private Sub Form_Anlage_NWB_Luftaufbereitung_Uebersicht_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

        ' Every activation, e.g. returning from a detail window, schedules a full recalculation of
        ' grid and views through Timer2 instead of doing it inside the event.
        Timer2.Start()

    End Sub

    Private Sub Form_Anlage_NWB_Luftaufbereitung_Uebersicht_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize

        ' Resize only starts Timer3, so several Resize events before the tick lead to one refresh.
        Timer3.Start()

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' Stopping first makes each timer fire once per start; without it the handler would repeat
        ' at the timer interval.
        Timer1.Stop()

        Tabellen_Abmessung()
        ' Column widths are set before the list views are refilled on Timer3's tick.
        Timer3.Start()

    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick

        Timer2.Stop()

        ' Table first, then views. Both recalculate, and the views read the row that is selected
        ' after the table refresh has restored it.
        Tabelle_Aktualisieren()
        ListView_Aktualisieren()

    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick

        Timer3.Stop()

        ' Only the list views are refilled; grid column widths stay as set after loading.
        ListView_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Recalculates everything and rewrites each unit's designation and formatted area into grid
    ''' columns 2 and 3. Row i shows VB_Luftaufbereitung(i), so grid row and unit index coincide. No
    ''' rows are added or removed here; the row count comes from Tabellen_Vorbereiten.
    ''' </summary>
    Private Sub Tabelle_Aktualisieren()

        Dim i As Single
        Dim Zeile As Single

        ' The wait cursor covers Alles_Berechnen and the grid rewrite, and it is reset at the end.
        Me.Cursor = Cursors.WaitCursor

        Alles_Berechnen()

        ' The current selection is remembered so it can be put back after the cells are rewritten.
        Zeile = FlexGrid.Row
        For i = 1 To VB_Anzahl_Anlage_Luftaufbereitung

            FlexGrid.TextMatrix(i, 2) = VB_Luftaufbereitung(i).Bezeichnung
            ' FormatNumber without a digit count uses the default number of decimals from the
            ' regional settings.
            FlexGrid.TextMatrix(i, 3) = FormatNumber(VB_Luftaufbereitung(i).Flaeche)

        Next i

        ' Restores the row only while a data row is selected and the saved row still exists; e.g.
        ' a saved row 5 with Rows = 4 is not reapplied.
        If FlexGrid.Row > 0 Then
            If Zeile < FlexGrid.Rows Then FlexGrid.Row = Zeile
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' One-time grid and caption setup: one header row, two fixed columns for a label and the
    ''' running unit number, and two data columns. Every caption goes through MySprache with a
    ''' settings key, so the text follows the chosen language.
    ''' </summary>
    Private Sub Tabellen_Vorbereiten()

        ' Sorting is off because row order must match the unit indices; every handler reads column
        ' 1 as the index into VB_Luftaufbereitung.
        FlexGrid.AllowSorting = False

        ' One row per unit plus the header, e.g. 3 units give Rows = 4, with data in rows 1 to 3.
        FlexGrid.Rows = VB_Anzahl_Anlage_Luftaufbereitung + 1
        FlexGrid.Cols = 4
        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 1

        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)
        FlexGrid.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Flaeche)

        Dim i As Single
        For i = 1 To VB_Anzahl_Anlage_Luftaufbereitung
            FlexGrid.TextMatrix(i, 0) = MySprache(My.Settings.Beschriftung_Tabelle_Anlage)
            ' Column 1 holds the unit number that the menu handlers and ListView_Aktualisieren
            ' convert back to an index; e.g. row 2 shows 2.
            FlexGrid.TextMatrix(i, 1) = i
        Next i

        ' Main menu and context menu entries get the same captions; the Plus key is used for
        ' moving down and Minus for moving up.
        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        MenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        MenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        MenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)

        MenuSpeichern.Text = MySprache(My.Settings.Beschriftung_Speichern)

        CMenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        CMenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        CMenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        CMenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)

        ' Captions for the overview tab and for the project and reference tabs.
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Luftaufbereitung)

        UltraTabControl2.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Projekt)
        UltraTabControl2.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Referenz)

    End Sub

    ''' <summary>
    ''' Sets fixed widths of 60 for the label, 25 for the number and 100 for the area. The
    ''' designation column gets MDI_Breite minus 230, e.g. 970 for 1200, so the four columns total
    ''' MDI_Breite minus 45. Any exception is swallowed, and in that case the grid is not made
    ''' visible here.
    ''' </summary>
    Private Sub Tabellen_Abmessung()

        Try

            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25
            FlexGrid.ColWidth(3) = 100
            FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 185

            FlexGrid.Visible = True

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens the detail form for the selected unit from the menu, the context menu or a
    ''' double-click on the grid. The form's Name, built as caption plus "-" plus unit number, is
    ''' the key checked by formularoffen and recorded by formularoeffnen. A second request for the
    ''' same unit therefore shows a message instead of opening a duplicate.
    ''' </summary>
    Private Sub Bearbeiten_Oeffnen(sender As Object, e As EventArgs) Handles MenuBearbeiten.Click, FlexGrid.DoubleClick, CMenuBearbeiten.Click

        Dim ID As Single
        Dim _Form_Anlage_Luftaufbereitung_detail As Form_Anlage_Luftaufbereitung_Detail

        ' Row 0 is the header, so nothing opens unless a data row is selected.
        If FlexGrid.Row < 1 Then Exit Sub
        ' The text in column 1 is converted implicitly to the unit index passed to the detail
        ' form.
        ID = FlexGrid.TextMatrix(FlexGrid.Row, 1)
        _Form_Anlage_Luftaufbereitung_detail = New Form_Anlage_Luftaufbereitung_Detail(ID)

        _Form_Anlage_Luftaufbereitung_detail.Name = MySprache(My.Settings.Beschriftung_Tabelle_Luftaufbereitung) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)

        ' The instance is built before the check because its Name is the lookup key; if the unit
        ' is already open, it is disposed without being shown.
        If Not formularoffen(_Form_Anlage_Luftaufbereitung_detail.Name) Then
            ' Opened as a child of the main MDI window. It is registered as open only after Show,
            ' under the same name used for the check.
            _Form_Anlage_Luftaufbereitung_detail.MdiParent = VB_Version.Masterformular
            _Form_Anlage_Luftaufbereitung_detail.Text = _Form_Anlage_Luftaufbereitung_detail.Name
            _Form_Anlage_Luftaufbereitung_detail.Show()
            formularoeffnen(_Form_Anlage_Luftaufbereitung_detail.Name)
        Else
            MsgBox("          " & MySprache(My.Settings.Meldung_Anlage_ist_Geoeffnet) & "          ")
            _Form_Anlage_Luftaufbereitung_detail.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected unit by index and rewrites the grid text; the grid's row count is not
    ''' changed by Tabelle_Aktualisieren.
    ''' </summary>
    Private Sub Button_Loeschen_Click(sender As Object, e As EventArgs) Handles MenuLoeschen.Click, CMenuLoeschen.Click

        Dim ID As Single

        If FlexGrid.Row > 0 Then
            ID = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Loeschen_Luftaufbereitung(ID)
            Tabelle_Aktualisieren()
        End If

    End Sub

    ''' <summary>
    ''' Moves the selected unit one place up and rewrites the grid, then lets the selection follow
    ''' the unit.
    ''' </summary>
    Private Sub Button_Hochschieben_Click(sender As Object, e As EventArgs) Handles MenuHochschieben.Click, CMenuHochschieben.Click

        Dim ID As Single

        If FlexGrid.Row > 0 Then

            ID = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Hochschieben_Luftaufbereitung(ID)
            Tabelle_Aktualisieren()
            ' After the refresh the row is still ID, so for ID > 1 the selection moves to ID - 1,
            ' e.g. row 4 to row 3; for the first unit it stays put.
            If FlexGrid.Row > 1 Then FlexGrid.Row = ID - 1

        End If

    End Sub

    ''' <summary>
    ''' Moves the selected unit one place down and moves the selection with it, e.g. row 2 to row 3.
    ''' </summary>
    Private Sub Button_Runterschieben_Click(sender As Object, e As EventArgs) Handles MenuRunterschieben.Click, CMenuRunterschieben.Click

        Dim ID As Single

        Try

            If FlexGrid.Row > 0 Then

                ID = FlexGrid.TextMatrix(FlexGrid.Row, 1)
                Runterschieben_Luftaufbereitung(ID)
                Tabelle_Aktualisieren()
                ' For the last unit, ID + 1 equals Rows, one past the last valid row index; the
                ' surrounding Try covers this step.
                FlexGrid.Row = ID + 1

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Click and SelChange both refresh the views, so selection changes by keyboard as well as by
    ''' mouse update the results.
    ''' </summary>
    Private Sub FlexGrid_Click(sender As Object, e As EventArgs) Handles FlexGrid.Click, FlexGrid.SelChange

        ListView_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Saves only the selected unit; unlike loading, the grid is not refreshed afterwards.
    ''' </summary>
    Private Sub MenuSpeichern_Click(sender As Object, e As EventArgs) Handles MenuSpeichern.Click

        Dim ID As Single

        If FlexGrid.Row > 0 Then

            ID = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Anlage_Speichern_Luftaufbereitung(ID)

        End If

    End Sub

    ''' <summary>
    ''' Loads into the selected unit's index, then recalculates and rewrites the grid so the loaded
    ''' values appear; the views follow on the next selection or activation.
    ''' </summary>
    Private Sub MenuLaden_Click(sender As Object, e As EventArgs) Handles MenuLaden.Click

        Dim ID As Single

        If FlexGrid.Row > 0 Then

            ID = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Anlage_Laden_Luftaufbereitung(ID)
            Tabelle_Aktualisieren()

        End If

    End Sub


    'ListView

    Private Sub ListView_Abmessung()

        ' Rebuilds the columns and groups of both list views from scratch, then fills them. Zone
        ' also forms the group keys, e.g. "KeyNormal2".
        Dim Zone As Single

        With ListView

            ' BeginUpdate and EndUpdate suppress repainting while columns and groups are replaced.
            .BeginUpdate()

            With .Columns
                .Clear()
                ' Two unlabelled columns hold the text and the formula symbol. They are followed
                ' by 13 equal columns, annual total plus twelve months, that share MDI_Breite
                ' minus 370; e.g. 1670 gives 1300 / 13 = 100 pixels each. These 15 columns match
                ' the text plus 14 subitems that the ListViewItem helpers create.
                .Add("", 175, HorizontalAlignment.Left)
                .Add("", 120, HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_View_Gesamt), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jan), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Feb), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mrz), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Apr), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mai), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jun), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jul), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Aug), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Sep), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Okt), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Nov), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Dez), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
            End With

            ' Group order is what ListView_Aktualisieren relies on. Index 0 holds the unit totals;
            ' for zone z, the normal-hours group is at 2z - 1 and the weekend group at 2z, e.g. 5
            ' and 6 for zone 3. Both groups are created for every zone, whether or not it is used
            ' at weekends.
            With .Groups
                .Clear()
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Versorgungsbereich) & " - [kWh]")
                For Zone = 1 To VB_Anzahl_Zonen
                    ' The header combines zone number, the designation from VB_Zonen and the
                    ' period, with kWh as unit.
                    .Add("KeyNormal" & Zone, MySprache(My.Settings.Beschriftung_Zone) & " " & Zone & " (" & VB_Zonen(Zone).Bezeichnung & ")" & " - " & MySprache(My.Settings.Beschriftung_Nutzungszeiten) & " - [kWh]")
                    .Add("KeyWE" & Zone, MySprache(My.Settings.Beschriftung_Zone) & " " & Zone & " (" & VB_Zonen(Zone).Bezeichnung & ")" & " - " & MySprache(My.Settings.Beschriftung_Wochenende) & " - [kWh]")
                Next Zone
            End With

            .EndUpdate()

        End With

        ' Same columns and group numbering for the reference view; its group headers also take the
        ' designations from VB_Zonen.
        With ListView_Ref

            .BeginUpdate()

            With .Columns
                .Clear()
                .Add("", 175, HorizontalAlignment.Left)
                .Add("", 120, HorizontalAlignment.Left)
                .Add(MySprache(My.Settings.Beschriftung_View_Gesamt), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jan), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Feb), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mrz), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Apr), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Mai), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jun), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Jul), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Aug), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Sep), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Okt), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Nov), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
                .Add(MySprache(My.Settings.Beschriftung_Dez), (VB_Version.MDI_Breite - 300 - 70) / 13, HorizontalAlignment.Center)
            End With

            With .Groups
                .Clear()
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Versorgungsbereich) & " - [kWh]")
                For Zone = 1 To VB_Anzahl_Zonen
                    .Add("KeyNormal" & Zone, MySprache(My.Settings.Beschriftung_Zone) & " " & Zone & " (" & VB_Zonen(Zone).Bezeichnung & ")" & " - " & MySprache(My.Settings.Beschriftung_Nutzungszeiten) & " - [kWh]")
                    .Add("KeyWE" & Zone, MySprache(My.Settings.Beschriftung_Zone) & " " & Zone & " (" & VB_Zonen(Zone).Bezeichnung & ")" & " - " & MySprache(My.Settings.Beschriftung_Wochenende) & " - [kWh]")
                Next Zone
            End With

            .EndUpdate()

        End With

        ' Filled only now, once both group collections exist, because items are assigned to groups
        ' by index.
        ListView_Aktualisieren()

    End Sub

    Private Sub ListView_Aktualisieren()

        ' Refills both list views for the unit selected in the grid. First come the unit's own
        ' totals; then, for each zone it serves, a normal-hours block and, if the zone has weekend
        ' use, a weekend block. The project view reads VB_Luftaufbereitung and the zone results;
        ' the reference view reads their _Referenzgebaeude counterparts. The Catch discards any
        ' error, so the views stay as far as they had been filled.
        Dim Zone As Single

        Try

            ' MDI widths up to 1000 pixels get 8-point Arial and wider ones 9-point, in both
            ' views.
            Dim Font8 As New Font("Arial", 8)
            Dim Font9 As New Font("Arial", 9)
            With ListView
                If VB_Version.MDI_Breite <= 1000 Then .Font = Font8 Else .Font = Font9
            End With
            With ListView_Ref
                If VB_Version.MDI_Breite <= 1000 Then .Font = Font8 Else .Font = Font9
            End With

            ' Recalculated here too, since this method also runs on grid clicks without a
            ' preceding Tabelle_Aktualisieren.
            Alles_Berechnen()

            Dim Anlage As Single
            ' The unit index is the number in column 1 of the selected row. If that text is not
            ' numeric, e.g. the empty header cell, the conversion throws before anything is
            ' cleared, and both views keep their previous content.
            Anlage = FlexGrid.TextMatrix(FlexGrid.Row, 1)

            Dim Farbe_Hintergrund As Color
            Dim Farbe_Zeile1 As Color
            Dim Farbe_Zeile2 As Color

            ' Black is used for zone header and energy rows, green for zone parameter rows and
            ' steel blue for the unit totals.
            Farbe_Hintergrund = System.Drawing.Color.Black
            Farbe_Zeile1 = System.Drawing.Color.Green
            Farbe_Zeile2 = System.Drawing.Color.SteelBlue
            Dim Temp_Projekt_18599 As Boolean

            ListView.BeginUpdate()
            ' Items are removed via an array copy so the collection is not changed while it is
            ' being enumerated.
            For Each Item As ListViewItem In ListView.Items.Cast(Of ListViewItem)().ToArray()
                Item.Remove()
            Next

            Temp_Projekt_18599 = False

            ' Unit totals go to group 0 without decimals. The blocks are end energy on Brennwert
            ' basis, end energy on Heizwert basis and primary energy, with four rows each (Q_h*,
            ' Q_c*, Q_m*, Q_v_aux). Only the first row of a block carries the label.
            ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_h*_f", "a", VB_Luftaufbereitung(Anlage).Q_vh_f_BW, Farbe_Zeile2, 0))
            ListView.Items.Add(ListViewItem("", "Q_c*_f", "a", VB_Luftaufbereitung(Anlage).Q_vc_f_BW, Farbe_Zeile2, 0))
            ListView.Items.Add(ListViewItem("", "Q_m*_f", "a", VB_Luftaufbereitung(Anlage).Q_vm_f_BW, Farbe_Zeile2, 0))
            ListView.Items.Add(ListViewItem("", "Q_v_aux_f", "a", VB_Luftaufbereitung(Anlage).Q_v_f_BW_aux, Farbe_Zeile2, 0))
            ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_h*_f", "a", VB_Luftaufbereitung(Anlage).Q_vh_f_HW, Farbe_Zeile2, 0))
            ListView.Items.Add(ListViewItem("", "Q_c*_f", "a", VB_Luftaufbereitung(Anlage).Q_vc_f_HW, Farbe_Zeile2, 0))
            ListView.Items.Add(ListViewItem("", "Q_m*_f", "a", VB_Luftaufbereitung(Anlage).Q_vm_f_HW, Farbe_Zeile2, 0))
            ListView.Items.Add(ListViewItem("", "Q_v_aux_f", "a", VB_Luftaufbereitung(Anlage).Q_v_f_HW_aux, Farbe_Zeile2, 0))
            ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_h*_p", "a", VB_Luftaufbereitung(Anlage).Q_vh_p, Farbe_Zeile2, 0))
            ListView.Items.Add(ListViewItem("", "Q_c*_p", "a", VB_Luftaufbereitung(Anlage).Q_vc_p, Farbe_Zeile2, 0))
            ListView.Items.Add(ListViewItem("", "Q_m*_p", "a", VB_Luftaufbereitung(Anlage).Q_vm_p, Farbe_Zeile2, 0))
            ListView.Items.Add(ListViewItem("", "Q_v_aux_p", "a", VB_Luftaufbereitung(Anlage).Q_v_p_aux, Farbe_Zeile2, 0))
            If Temp_Projekt_18599 Then ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_h*_p_KfW", "a", VB_Luftaufbereitung(Anlage).Q_vh_p_KfW, Farbe_Zeile2, 0))
            If Temp_Projekt_18599 Then ListView.Items.Add(ListViewItem("", "Q_c*_p_KfW", "a", VB_Luftaufbereitung(Anlage).Q_vc_p_KfW, Farbe_Zeile2, 0))
            If Temp_Projekt_18599 Then ListView.Items.Add(ListViewItem("", "Q_m*_p_KfW", "a", VB_Luftaufbereitung(Anlage).Q_vm_p_KfW, Farbe_Zeile2, 0))
            If Temp_Projekt_18599 Then ListView.Items.Add(ListViewItem("", "Q_v_aux_p_KfW", "a", VB_Luftaufbereitung(Anlage).Q_v_p_aux_KfW, Farbe_Zeile2, 0))

            ' Every zone is checked, but only zones whose Luftaufbereitung_Nr equals the selected
            ' unit add rows, so a unit serving no zone shows just its totals.
            For Zone = 1 To VB_Anzahl_Zonen

                With VB_Zonen_Ergebnisse_Luftaufbereitung(Zone)

                    If VB_Zonen(Zone).Luftaufbereitung_Nr = Anlage Then

                        Dim Zeile As Single
                        ' Normal-hours group index, matching the order built in
                        ' ListView_Abmessung; e.g. zone 2 gives 3.
                        Zeile = Zone * 2 - 1

                        ' Block header showing the unit number stored on the zone; it has no value
                        ' columns.
                        ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Anlagennummer) & ": " & VB_Zonen(Zone).Luftaufbereitung.Anlagennummer, Farbe_Hintergrund, Zeile))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_h*_f", "a", .Q_vh_f_BW_Normal, Farbe_Hintergrund, Zeile))
                        ListView.Items.Add(ListViewItem2("", "Q_c*_f", "a", .Q_vc_f_BW_Normal, Farbe_Hintergrund, Zeile))
                        ListView.Items.Add(ListViewItem2("", "Q_m*_f", "a", .Q_vm_f_BW_Normal, Farbe_Hintergrund, Zeile))
                        ListView.Items.Add(ListViewItem2("", "Q_v_aux_f", "a", .Q_v_f_BW_aux_Normal, Farbe_Hintergrund, Zeile))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_h*_f", "a", .Q_vh_f_HW_Normal, Farbe_Hintergrund, Zeile))
                        ListView.Items.Add(ListViewItem2("", "Q_c*_f", "a", .Q_vc_f_HW_Normal, Farbe_Hintergrund, Zeile))
                        ListView.Items.Add(ListViewItem2("", "Q_m*_f", "a", .Q_vm_f_HW_Normal, Farbe_Hintergrund, Zeile))
                        ListView.Items.Add(ListViewItem2("", "Q_v_aux_f", "a", .Q_v_f_HW_aux_Normal, Farbe_Hintergrund, Zeile))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_h*_p", "a", .Q_vh_p_Normal, Farbe_Hintergrund, Zeile))
                        ListView.Items.Add(ListViewItem2("", "Q_c*_p", "a", .Q_vc_p_Normal, Farbe_Hintergrund, Zeile))
                        ListView.Items.Add(ListViewItem2("", "Q_m*_p", "a", .Q_vm_p_Normal, Farbe_Hintergrund, Zeile))
                        ListView.Items.Add(ListViewItem2("", "Q_v_aux_p", "a", .Q_v_p_aux_Normal, Farbe_Hintergrund, Zeile))
                        ' Zone parameters follow in green. H_V_mech_v and V_mech_b use one
                        ' decimal, and the rates and Tabelle_A values use two.
                        ListView.Items.Add(ListViewItem2("", "H_V_mech_v", "a", VB_Zonen(Zone).Luftaufbereitung_Normal_Werte.H_V_mech_v, Farbe_Zeile1, Zeile))
                        ListView.Items.Add(ListViewItem3("", "v_V_mech", "a", VB_Zonen(Zone).Luftaufbereitung_Normal_Werte.v_V_mech, Farbe_Zeile1, Zeile))
                        ListView.Items.Add(ListViewItem2("", "V_mech_b", "a", VB_Zonen(Zone).Luftaufbereitung_Normal_Werte.V_mech_b, Farbe_Zeile1, Zeile))
                        ListView.Items.Add(ListViewItem3("", "n_mech_ZUL", "a", VB_Zonen(Zone).Luftaufbereitung_Normal_Werte.n_mech_ZUL, Farbe_Zeile1, Zeile))
                        ListView.Items.Add(ListViewItem3("", "n_mech", "a", VB_Zonen(Zone).Luftaufbereitung_Normal_Werte.n_mech, Farbe_Zeile1, Zeile))
                        ListView.Items.Add(ListViewItem3("", "n_nutz", "a", VB_Zonen(Zone).Luftaufbereitung_Normal_Werte.n_nutz, Farbe_Zeile1, Zeile))
                        ListView.Items.Add(ListViewItem3("Energiekennwerte", "q_H,18", "a", VB_Zonen(Zone).Luftaufbereitung_Normal_Werte.Tabelle_A.Waerme_qH, Farbe_Zeile1, Zeile))
                        ListView.Items.Add(ListViewItem3("Energiekennwerte", "g_H,u,m", "a", VB_Zonen(Zone).Luftaufbereitung_Normal_Werte.Tabelle_A.Waerme_gH_u, Farbe_Zeile1, Zeile))
                        ListView.Items.Add(ListViewItem3("Energiekennwerte", "g_H,o,m", "a", VB_Zonen(Zone).Luftaufbereitung_Normal_Werte.Tabelle_A.Waerme_gH_o, Farbe_Zeile1, Zeile))
                        ListView.Items.Add(ListViewItem3("Energiekennwerte", "q_C,18", "a", VB_Zonen(Zone).Luftaufbereitung_Normal_Werte.Tabelle_A.Kaelte_qc, Farbe_Zeile1, Zeile))
                        ListView.Items.Add(ListViewItem3("Energiekennwerte", "g_C,u,m", "a", VB_Zonen(Zone).Luftaufbereitung_Normal_Werte.Tabelle_A.Kaelte_gc_u, Farbe_Zeile1, Zeile))
                        ListView.Items.Add(ListViewItem3("Energiekennwerte", "g_C,o,m", "a", VB_Zonen(Zone).Luftaufbereitung_Normal_Werte.Tabelle_A.Kaelte_gc_o, Farbe_Zeile1, Zeile))
                        ListView.Items.Add(ListViewItem3("Energiekennwerte", "q_St", "a", VB_Zonen(Zone).Luftaufbereitung_Normal_Werte.Tabelle_A.Dampf_q_St, Farbe_Zeile1, Zeile))
                        ListView.Items.Add(ListViewItem3("Energiekennwerte", "q_h", "a", .q_h_Normal, Farbe_Zeile1, Zeile))
                        ListView.Items.Add(ListViewItem3("Energiekennwerte", "Q_vh_ce", "a", .Q_vh_ce_Normal, Farbe_Zeile1, Zeile))
                        ListView.Items.Add(ListViewItem3("Energiekennwerte", "Q_vh_d", "a", .Q_vh_d_Normal, Farbe_Zeile1, Zeile))
                        ListView.Items.Add(ListViewItem3("Energiekennwerte", "q_c", "a", .q_c_Normal, Farbe_Zeile1, Zeile))
                        ListView.Items.Add(ListViewItem3("Energiekennwerte", "Q_vc_ce", "a", .Q_vc_ce_Normal, Farbe_Zeile1, Zeile))
                        ListView.Items.Add(ListViewItem3("Energiekennwerte", "Q_vc_d", "a", .Q_vc_d_Normal, Farbe_Zeile1, Zeile))
                        ListView.Items.Add(ListViewItem3("Energiekennwerte", "q_m", "a", .q_m_Normal, Farbe_Zeile1, Zeile))

                        ' The weekend block is added only for zones with weekend use. It goes to
                        ' group Zone * 2, e.g. 4 for zone 2, and leaves out the n_ and Tabelle_A
                        ' rows of the normal block.
                        If VB_Zonen(Zone).Wochenendnutzung Then

                            Zeile = Zone * 2
                            ListView.Items.Add(ListViewItem4(MySprache(My.Settings.Beschriftung_Anlagennummer) & ": " & VB_Zonen(Zone).Luftaufbereitung.Anlagennummer, Farbe_Hintergrund, Zeile))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_h*_f", "a", .Q_vh_f_BW_WE, Farbe_Hintergrund, Zeile))
                            ListView.Items.Add(ListViewItem2("", "Q_c*_f", "a", .Q_vc_f_BW_WE, Farbe_Hintergrund, Zeile))
                            ListView.Items.Add(ListViewItem2("", "Q_m*_f", "a", .Q_vm_f_BW_WE, Farbe_Hintergrund, Zeile))
                            ListView.Items.Add(ListViewItem2("", "Q_v_aux_f", "a", .Q_v_f_BW_aux_WE, Farbe_Hintergrund, Zeile))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_h*_f", "a", .Q_vh_f_HW_WE, Farbe_Hintergrund, Zeile))
                            ListView.Items.Add(ListViewItem2("", "Q_c*_f", "a", .Q_vc_f_HW_WE, Farbe_Hintergrund, Zeile))
                            ListView.Items.Add(ListViewItem2("", "Q_m*_f", "a", .Q_vm_f_HW_WE, Farbe_Hintergrund, Zeile))
                            ListView.Items.Add(ListViewItem2("", "Q_v_aux_f", "a", .Q_v_f_HW_aux_WE, Farbe_Hintergrund, Zeile))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_h*_p", "a", .Q_vh_p_WE, Farbe_Hintergrund, Zeile))
                            ListView.Items.Add(ListViewItem2("", "Q_c*_p", "a", .Q_vc_p_WE, Farbe_Hintergrund, Zeile))
                            ListView.Items.Add(ListViewItem2("", "Q_m*_p", "a", .Q_vm_p_WE, Farbe_Hintergrund, Zeile))
                            ListView.Items.Add(ListViewItem2("", "Q_v_aux_p", "a", .Q_v_p_aux_WE, Farbe_Hintergrund, Zeile))
                            ListView.Items.Add(ListViewItem2("", "H_V_mech_v", "a", VB_Zonen(Zone).Luftaufbereitung_WE_Werte.H_V_mech_v, Farbe_Zeile1, Zeile))
                            ListView.Items.Add(ListViewItem3("", "v_V_mech", "a", VB_Zonen(Zone).Luftaufbereitung_WE_Werte.v_V_mech, Farbe_Zeile1, Zeile))
                            ListView.Items.Add(ListViewItem2("", "V_mech_b", "a", VB_Zonen(Zone).Luftaufbereitung_WE_Werte.V_mech_b, Farbe_Zeile1, Zeile))
                            ListView.Items.Add(ListViewItem3("Energiekennwerte", "q_h", "a", .q_h_WE, Farbe_Zeile1, Zeile))
                            ListView.Items.Add(ListViewItem3("Energiekennwerte", "Q_vh_ce", "a", .Q_vh_ce_WE, Farbe_Zeile1, Zeile))
                            ListView.Items.Add(ListViewItem3("Energiekennwerte", "Q_vh_d", "a", .Q_vh_d_WE, Farbe_Zeile1, Zeile))
                            ListView.Items.Add(ListViewItem3("Energiekennwerte", "q_c", "a", .q_c_WE, Farbe_Zeile1, Zeile))
                            ListView.Items.Add(ListViewItem3("Energiekennwerte", "Q_vc_ce", "a", .Q_vc_ce_WE, Farbe_Zeile1, Zeile))
                            ListView.Items.Add(ListViewItem3("Energiekennwerte", "Q_vc_d", "a", .Q_vc_d_WE, Farbe_Zeile1, Zeile))
                            ListView.Items.Add(ListViewItem3("Energiekennwerte", "q_m", "a", .q_m_WE, Farbe_Zeile1, Zeile))

                        End If

                    End If

                End With

            Next Zone

            ' Ending the update lets the project view repaint before the reference view is rebuilt
            ' the same way.
            ListView.EndUpdate()

            ListView_Ref.BeginUpdate()

            For Each Item As ListViewItem In ListView_Ref.Items.Cast(Of ListViewItem)().ToArray()
                Item.Remove()
            Next

            ' Reference totals use the _Referenzgebaeude fields of the same unit index, also
            ' without decimals in group 0.
            ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_h*_f", "a", VB_Luftaufbereitung(Anlage).Q_vh_f_BW_Referenzgebaeude, Farbe_Zeile2, 0))
            ListView_Ref.Items.Add(ListViewItem_Ref("", "Q_c*_f", "a", VB_Luftaufbereitung(Anlage).Q_vc_f_BW_Referenzgebaeude, Farbe_Zeile2, 0))
            ListView_Ref.Items.Add(ListViewItem_Ref("", "Q_m*_f", "a", VB_Luftaufbereitung(Anlage).Q_vm_f_BW_Referenzgebaeude, Farbe_Zeile2, 0))
            ListView_Ref.Items.Add(ListViewItem_Ref("", "Q_v_aux_f", "a", VB_Luftaufbereitung(Anlage).Q_v_f_BW_aux_Referenzgebaeude, Farbe_Zeile2, 0))
            ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_h*_f", "a", VB_Luftaufbereitung(Anlage).Q_vh_f_HW_Referenzgebaeude, Farbe_Zeile2, 0))
            ListView_Ref.Items.Add(ListViewItem_Ref("", "Q_c*_f", "a", VB_Luftaufbereitung(Anlage).Q_vc_f_HW_Referenzgebaeude, Farbe_Zeile2, 0))
            ListView_Ref.Items.Add(ListViewItem_Ref("", "Q_m*_f", "a", VB_Luftaufbereitung(Anlage).Q_vm_f_HW_Referenzgebaeude, Farbe_Zeile2, 0))
            ListView_Ref.Items.Add(ListViewItem_Ref("", "Q_v_aux_f", "a", VB_Luftaufbereitung(Anlage).Q_v_f_HW_aux_Referenzgebaeude, Farbe_Zeile2, 0))
            ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_h*_p", "a", VB_Luftaufbereitung(Anlage).Q_vh_p_Referenzgebaeude, Farbe_Zeile2, 0))
            ListView_Ref.Items.Add(ListViewItem_Ref("", "Q_c*_p", "a", VB_Luftaufbereitung(Anlage).Q_vc_p_Referenzgebaeude, Farbe_Zeile2, 0))
            ListView_Ref.Items.Add(ListViewItem_Ref("", "Q_m*_p", "a", VB_Luftaufbereitung(Anlage).Q_vm_p_Referenzgebaeude, Farbe_Zeile2, 0))
            ListView_Ref.Items.Add(ListViewItem_Ref("", "Q_v_aux_p", "a", VB_Luftaufbereitung(Anlage).Q_v_p_aux_Referenzgebaeude, Farbe_Zeile2, 0))
            If Temp_Projekt_18599 Then ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_h*_p_KfW", "a", VB_Luftaufbereitung(Anlage).Q_vh_p_Referenzgebaeude_KfW, Farbe_Zeile2, 0))
            If Temp_Projekt_18599 Then ListView_Ref.Items.Add(ListViewItem_Ref("", "Q_c*_p_KfW", "a", VB_Luftaufbereitung(Anlage).Q_vc_p_Referenzgebaeude_KfW, Farbe_Zeile2, 0))
            If Temp_Projekt_18599 Then ListView_Ref.Items.Add(ListViewItem_Ref("", "Q_m*_p_KfW", "a", VB_Luftaufbereitung(Anlage).Q_vm_p_Referenzgebaeude_KfW, Farbe_Zeile2, 0))
            If Temp_Projekt_18599 Then ListView_Ref.Items.Add(ListViewItem_Ref("", "Q_v_aux_p_KfW", "a", VB_Luftaufbereitung(Anlage).Q_v_p_aux_Referenzgebaeude_KfW, Farbe_Zeile2, 0))

            For Zone = 1 To VB_Anzahl_Zonen

                With VB_Zonen_Referenzgebaeude_Ergebnisse_Luftaufbereitung(Zone)

                    ' Zone membership comes from the reference zones, so a zone can belong to the
                    ' unit in one view and not in the other.
                    If VB_Zonen_Referenzgebaeude(Zone).Luftaufbereitung_Nr = Anlage Then

                        Dim Zeile As Single
                        ' Same group numbering as the project view, e.g. zone 1 fills groups 1 and
                        ' 2.
                        Zeile = Zone * 2 - 1

                        ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Anlagennummer) & ": " & VB_Zonen_Referenzgebaeude(Zone).Luftaufbereitung.Anlagennummer, Farbe_Hintergrund, Zeile))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_h*_f", "a", .Q_vh_f_BW_Normal, Farbe_Hintergrund, Zeile))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_c*_f", "a", .Q_vc_f_BW_Normal, Farbe_Hintergrund, Zeile))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_m*_f", "a", .Q_vm_f_BW_Normal, Farbe_Hintergrund, Zeile))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_v_aux_f", "a", .Q_v_f_BW_aux_Normal, Farbe_Hintergrund, Zeile))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_h*_f", "a", .Q_vh_f_HW_Normal, Farbe_Hintergrund, Zeile))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_c*_f", "a", .Q_vc_f_HW_Normal, Farbe_Hintergrund, Zeile))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_m*_f", "a", .Q_vm_f_HW_Normal, Farbe_Hintergrund, Zeile))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_v_aux_f", "a", .Q_v_f_HW_aux_Normal, Farbe_Hintergrund, Zeile))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_h*_p", "a", .Q_vh_p_Normal, Farbe_Hintergrund, Zeile))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_c*_p", "a", .Q_vc_p_Normal, Farbe_Hintergrund, Zeile))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_m*_p", "a", .Q_vm_p_Normal, Farbe_Hintergrund, Zeile))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_v_aux_p", "a", .Q_v_p_aux_Normal, Farbe_Hintergrund, Zeile))
                        ' Reference zones show only the three air-volume rows and the energy
                        ' characteristics, without the n_ and Tabelle_A rows of the project view.
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "H_V_mech_v", "a", VB_Zonen_Referenzgebaeude(Zone).Luftaufbereitung_Normal_Werte.H_V_mech_v, Farbe_Zeile1, Zeile))
                        ListView_Ref.Items.Add(ListViewItem_Ref3("", "v_V_mech", "a", VB_Zonen_Referenzgebaeude(Zone).Luftaufbereitung_Normal_Werte.v_V_mech, Farbe_Zeile1, Zeile))
                        ListView_Ref.Items.Add(ListViewItem_Ref2("", "V_mech_b", "a", VB_Zonen_Referenzgebaeude(Zone).Luftaufbereitung_Normal_Werte.V_mech_b, Farbe_Zeile1, Zeile))
                        ListView_Ref.Items.Add(ListViewItem_Ref3("Energiekennwerte", "q_h", "a", .q_h_Normal, Farbe_Zeile1, Zeile))
                        ListView_Ref.Items.Add(ListViewItem_Ref3("Energiekennwerte", "Q_vh_ce", "a", .Q_vh_ce_Normal, Farbe_Zeile1, Zeile))
                        ListView_Ref.Items.Add(ListViewItem_Ref3("Energiekennwerte", "Q_vh_d", "a", .Q_vh_d_Normal, Farbe_Zeile1, Zeile))
                        ListView_Ref.Items.Add(ListViewItem_Ref3("Energiekennwerte", "q_c", "a", .q_c_Normal, Farbe_Zeile1, Zeile))
                        ListView_Ref.Items.Add(ListViewItem_Ref3("Energiekennwerte", "Q_vc_ce", "a", .Q_vc_ce_Normal, Farbe_Zeile1, Zeile))
                        ListView_Ref.Items.Add(ListViewItem_Ref3("Energiekennwerte", "Q_vc_d", "a", .Q_vc_d_Normal, Farbe_Zeile1, Zeile))
                        ListView_Ref.Items.Add(ListViewItem_Ref3("Energiekennwerte", "q_m", "a", .q_m_Normal, Farbe_Zeile1, Zeile))

                        ' As in the project view, the weekend block goes to group Zone * 2 and
                        ' only if the reference zone has weekend use.
                        If VB_Zonen_Referenzgebaeude(Zone).Wochenendnutzung Then

                            Zeile = Zone * 2
                            ListView_Ref.Items.Add(ListViewItem_Ref4(MySprache(My.Settings.Beschriftung_Anlagennummer) & ": " & VB_Zonen_Referenzgebaeude(Zone).Luftaufbereitung.Anlagennummer, Farbe_Hintergrund, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_h*_f", "a", .Q_vh_f_BW_WE, Farbe_Hintergrund, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_c*_f", "a", .Q_vc_f_BW_WE, Farbe_Hintergrund, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_m*_f", "a", .Q_vm_f_BW_WE, Farbe_Hintergrund, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_v_aux_f", "a", .Q_v_f_BW_aux_WE, Farbe_Hintergrund, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_h*_f", "a", .Q_vh_f_HW_WE, Farbe_Hintergrund, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_c*_f", "a", .Q_vc_f_HW_WE, Farbe_Hintergrund, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_m*_f", "a", .Q_vm_f_HW_WE, Farbe_Hintergrund, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_v_aux_f", "a", .Q_v_f_HW_aux_WE, Farbe_Hintergrund, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_h*_p", "a", .Q_vh_p_WE, Farbe_Hintergrund, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_c*_p", "a", .Q_vc_p_WE, Farbe_Hintergrund, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_m*_p", "a", .Q_vm_p_WE, Farbe_Hintergrund, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "Q_v_aux_p", "a", .Q_v_p_aux_WE, Farbe_Hintergrund, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "H_V_mech_v", "a", VB_Zonen_Referenzgebaeude(Zone).Luftaufbereitung_WE_Werte.H_V_mech_v, Farbe_Zeile1, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref3("", "v_V_mech", "a", VB_Zonen_Referenzgebaeude(Zone).Luftaufbereitung_WE_Werte.v_V_mech, Farbe_Zeile1, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref2("", "V_mech_b", "a", VB_Zonen_Referenzgebaeude(Zone).Luftaufbereitung_WE_Werte.V_mech_b, Farbe_Zeile1, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref3("Energiekennwerte", "q_h", "a", .q_h_WE, Farbe_Zeile1, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref3("Energiekennwerte", "Q_vh_ce", "a", .Q_vh_ce_WE, Farbe_Zeile1, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref3("Energiekennwerte", "Q_vh_d", "a", .Q_vh_d_WE, Farbe_Zeile1, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref3("Energiekennwerte", "q_c", "a", .q_c_WE, Farbe_Zeile1, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref3("Energiekennwerte", "Q_vc_ce", "a", .Q_vc_ce_WE, Farbe_Zeile1, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref3("Energiekennwerte", "Q_vc_d", "a", .Q_vc_d_WE, Farbe_Zeile1, Zeile))
                            ListView_Ref.Items.Add(ListViewItem_Ref3("Energiekennwerte", "q_m", "a", .q_m_WE, Farbe_Zeile1, Zeile))

                        End If

                    End If

                End With

            Next Zone

            ListView_Ref.EndUpdate()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds a project-view row with whole numbers: text, formula symbol, the annual total from
    ''' Jahressumme and the twelve monthly values. Gruppe indexes ListView.Groups, so the groups
    ''' must already exist; an index beyond them throws.
    ''' </summary>
    Function ListViewItem(Text As String, Formelzeichen As String, Tag As String, Werte As Class_Structure.VarErgebnisse, Farbe As Color, Gruppe As Integer) As ListViewItem

        Dim listitem As New ListViewItem
        listitem.Text = Text
        With listitem.SubItems
            .Add(Formelzeichen)
            ' Zero digits rounds to whole numbers, e.g. 1234.6 is shown as 1,235, with grouping
            ' per regional settings.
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
        listitem.ForeColor = Farbe
        ' Tag keeps the passed marker; every caller in this form passes "a".
        listitem.Tag = Tag
        ' The group is taken from the project view, so this helper suits only items added to
        ' ListView.
        listitem.Group = ListView.Groups(Gruppe)

        Return listitem

    End Function

    ''' <summary>
    ''' Same as ListViewItem but with one decimal, e.g. 12.34 is shown as 12.3; used for zone energy
    ''' rows and for H_V_mech_v and V_mech_b.
    ''' </summary>
    Function ListViewItem2(Text As String, Formelzeichen As String, Tag As String, Werte As Class_Structure.VarErgebnisse, Farbe As Color, Gruppe As Integer) As ListViewItem

        Dim listitem As New ListViewItem
        listitem.Text = Text
        With listitem.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), 1))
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
        listitem.ForeColor = Farbe
        listitem.Tag = Tag
        listitem.Group = ListView.Groups(Gruppe)

        Return listitem

    End Function

    ''' <summary>
    ''' Same layout with two decimals, e.g. 0.456 is shown as 0.46; used for rates and energy
    ''' characteristics.
    ''' </summary>
    Function ListViewItem3(Text As String, Formelzeichen As String, Tag As String, Werte As Class_Structure.VarErgebnisse, Farbe As Color, Gruppe As Integer) As ListViewItem

        Dim listitem As New ListViewItem
        listitem.Text = Text
        With listitem.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), 2))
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
        listitem.ForeColor = Farbe
        listitem.Tag = Tag
        listitem.Group = ListView.Groups(Gruppe)

        Return listitem

    End Function

    ''' <summary>
    ''' Header row without subitems, so only the first column shows text; placed in the given group,
    ''' it opens that zone's block.
    ''' </summary>
    Function ListViewItem4(Text As String, Farbe As Color, Gruppe As Integer) As ListViewItem

        Dim listitem As New ListViewItem
        listitem.Text = Text
        listitem.ForeColor = Farbe
        listitem.Tag = Tag
        listitem.Group = ListView.Groups(Gruppe)

        Return listitem

    End Function


    'ListView_Ref

    Function ListViewItem_Ref(Text As String, Formelzeichen As String, Tag As String, Werte As Class_Structure.VarErgebnisse, Farbe As Color, Gruppe As Integer) As ListViewItem

        ' Counterpart of ListViewItem for the reference view, with identical whole-number
        ' formatting.
        Dim listitem As New ListViewItem
        listitem.Text = Text
        With listitem.SubItems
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
        listitem.ForeColor = Farbe
        listitem.Tag = Tag
        ' The group comes from ListView_Ref.Groups so the item belongs to a group of the view it
        ' is added to.
        listitem.Group = ListView_Ref.Groups(Gruppe)

        Return listitem

    End Function

    ''' <summary>
    ''' One-decimal counterpart of ListViewItem2 for the reference view, grouped in ListView_Ref.
    ''' </summary>
    Function ListViewItem_Ref2(Text As String, Formelzeichen As String, Tag As String, Werte As Class_Structure.VarErgebnisse, Farbe As Color, Gruppe As Integer) As ListViewItem

        Dim listitem As New ListViewItem
        listitem.Text = Text
        With listitem.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), 1))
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
        listitem.ForeColor = Farbe
        listitem.Tag = Tag
        listitem.Group = ListView_Ref.Groups(Gruppe)

        Return listitem

    End Function

    ''' <summary>
    ''' Two-decimal counterpart of ListViewItem3 for the reference view, grouped in ListView_Ref.
    ''' </summary>
    Function ListViewItem_Ref3(Text As String, Formelzeichen As String, Tag As String, Werte As Class_Structure.VarErgebnisse, Farbe As Color, Gruppe As Integer) As ListViewItem

        Dim listitem As New ListViewItem
        listitem.Text = Text
        With listitem.SubItems
            .Add(Formelzeichen)
            .Add(FormatNumber(Jahressumme(Werte), 2))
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
        listitem.ForeColor = Farbe
        listitem.Tag = Tag
        listitem.Group = ListView_Ref.Groups(Gruppe)

        Return listitem

    End Function

    ''' <summary>
    ''' Counterpart of ListViewItem4 for the reference view: a text-only block header placed in a
    ''' ListView_Ref group.
    ''' </summary>
    Function ListViewItem_Ref4(Text As String, Farbe As Color, Gruppe As Integer) As ListViewItem

        Dim listitem As New ListViewItem
        listitem.Text = Text
        listitem.ForeColor = Farbe
        listitem.Tag = Tag
        listitem.Group = ListView_Ref.Groups(Gruppe)

        Return listitem

    End Function

End Class
