' Shows the heating systems of a non-residential building in a grid. For the system selected
' there, two grouped list views show its monthly energy results, one for the project and one for
' the reference building. The constructor sizes and labels the grid, fills it, and then builds the
' list columns and groups. The list refresh depends on the index order of those groups when it
' places items. Grid commands (edit, delete, move up or down, save, load) read the system number
' from grid column 1, act on the shared global data, and then rewrite the grid. One-shot timers,
' started on load, activation and resize, run the column sizing and the refreshes after the
' triggering event has returned, and each refresh first recalculates everything through
' Alles_Berechnen.
Imports System.Math
Imports Infragistics.Win.UltraWinTabControl


Public Class Form_Anlage_NWB_Heizung_Uebersicht
    Inherits System.Windows.Forms.Form

    Private Laden_Fertig As Single
    ''' <summary>
    ''' The order of calls matters. InitializeComponent creates the controls. Tabellen_Vorbereiten
    ''' sets the row count that Tabelle_Aktualisieren then writes into. ListView_Abmessung runs
    ''' last: it builds the list groups before it fills the lists, because items are placed into
    ''' groups by index.
    ''' </summary>
    Sub New()
        MyBase.New()
        InitializeComponent()
        ' Background and tab styling both take VB_Version.Optik and are applied before any content
        ' is filled in.
        Call FormHintergrundFarbe(VB_Version.Optik, Me)
        Call TabStyle(VB_Version.Optik, UltraTabControl)
        Call TabStyle(VB_Version.Optik, UltraTabControl2)
        ' The upper pane gets 30 percent of the form height. For example, a form 600 pixels high
        ' gives a splitter distance of 180; the Double product is converted implicitly on
        ' assignment.
        SplitContainer.SplitterDistance = Height * 0.3
        ' Row count, fixed columns and all captions must exist before the data rows are written.
        Call Tabellen_Vorbereiten()
        Call Tabellen_Abmessung()
        Call Tabelle_Aktualisieren()
        ' Builds the list columns and groups and ends by filling both lists, so the form opens
        ' with results for the current grid row.
        Call ListView_Abmessung()
    End Sub


    Private Sub Form_Anlage_NWB_Heizung_Uebersicht_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Column widths are not set here but on Timer1's first tick, after the load event has
        ' returned.
        Timer1.Start()

    End Sub

    Private Sub Form_Anlage_NWB_Heizung_Uebersicht_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        ' Each activation, for example returning from a detail form, schedules a recalculation and
        ' a refresh of grid and lists through Timer2.
        Timer2.Start()

    End Sub

    Private Sub Form_Anlage_NWB_Heizung_Uebersicht_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' Resizing only schedules a list refresh; the grid column widths are not recalculated on
        ' resize.
        Timer3.Start()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Every tick handler stops its own timer first, so each timer acts as a one-shot delay
        ' rather than a repeating refresh.
        Timer1.Stop()
        Call Tabellen_Abmessung()
        ' Chains into Timer3, so the lists are refreshed once the grid has its final widths.
        Timer3.Start()

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        Timer2.Stop()
        ' The grid is refreshed first, then the lists. Both recalculate, and the list refresh
        ' reads the system number from the grid's current row.
        Call Tabelle_Aktualisieren()
        Call ListView_Aktualisieren()

    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick

        Timer3.Stop()
        ' Only the lists are rebuilt here; the grid is left unchanged.
        Call ListView_Aktualisieren()

    End Sub

    Private Sub Tabelle_Aktualisieren()

        ' Recalculates all results, then rewrites the name (column 2) and the formatted area
        ' (column 3) of every system row. Rows 1 to VB_Anzahl_Anlage_Heizung must already exist,
        ' as sized by Tabellen_Vorbereiten. The label and number columns are not touched.
        Cursor = Cursors.WaitCursor
        Call Alles_Berechnen()
        ' The selected row is remembered so the selection bar can be put back after the rewrite,
        ' but only if that row still lies inside the grid.
        Dim VB_Zeile As Single = FlexGrid.Row
        Dim VB_Bereich As Single
        ' Row i is filled from VB_Heizung(i), so grid row and system number stay equal.
        For VB_Bereich = 1 To VB_Anzahl_Anlage_Heizung
            FlexGrid.TextMatrix(VB_Bereich, 2) = VB_Heizung(VB_Bereich).Bezeichnung
            FlexGrid.TextMatrix(VB_Bereich, 3) = FormatNumber(VB_Heizung(VB_Bereich).Flaeche)
        Next
        'Auswahlbalken
        If FlexGrid.Row > 0 Then If VB_Zeile < FlexGrid.Rows Then FlexGrid.Row = VB_Zeile
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Sets up the grid once: one header row plus one row per system, two fixed columns holding a
    ''' label and the running number, and two data columns. It also puts localized captions on the
    ''' menus, context menus and tabs.
    ''' </summary>
    Private Sub Tabellen_Vorbereiten()

        '*************************************************************************************************************
        'FlexGrid----------------------------------------------------------------------------------------------------
        '*************************************************************************************************************
        FlexGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        ' Rows includes the header, so 4 systems give 5 rows with indices 0 to 4.
        FlexGrid.Rows = VB_Anzahl_Anlage_Heizung + 1
        FlexGrid.Cols = 4
        ' The two fixed columns stay visible when scrolling horizontally and cannot be edited like
        ' data cells.
        FlexGrid.FixedCols = 2
        FlexGrid.FixedRows = 1
        ' The two fixed header cells stay empty; only the name and area columns get captions.
        FlexGrid.TextMatrix(0, 0) = ""
        FlexGrid.TextMatrix(0, 1) = ""
        FlexGrid.TextMatrix(0, 2) = MySprache(My.Settings.Beschriftung_Bezeichnung)
        FlexGrid.TextMatrix(0, 3) = MySprache(My.Settings.Beschriftung_Flaeche)
        Dim VB_Bereich As Single
        For VB_Bereich = 1 To VB_Anzahl_Anlage_Heizung
            FlexGrid.TextMatrix(VB_Bereich, 0) = MySprache(My.Settings.Beschriftung_Tabelle_Anlage)
            ' Column 1 holds the system number. Edit, delete, move, save, load and the list
            ' refresh all read it back. With sorting off, row i holds system i, which the move
            ' handlers depend on when they set Row from a number.
            FlexGrid.TextMatrix(VB_Bereich, 1) = VB_Bereich
        Next
        ' The menu bar and the context menu get the same captions, because their items share the
        ' same click handlers.
        MenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        MenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        MenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        MenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        MenuSpeichern.Text = MySprache(My.Settings.Beschriftung_Speichern)
        CMenuBearbeiten.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Bearbeiten)
        CMenuLoeschen.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Loeschen)
        CMenuHochschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Minus)
        CMenuRunterschieben.Text = MySprache(My.Settings.Beschriftung_Tabelle_Schalter_Schieben_Plus)
        UltraTabControl.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Heizung)
        UltraTabControl2.Tabs(0).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Projekt)
        UltraTabControl2.Tabs(1).Text = MySprache(My.Settings.Beschriftung_Uebersicht_Referenz)

    End Sub
    ''' <summary>
    ''' Fits the grid column widths to VB_Version.MDI_Breite; column 2, the name, takes the space
    ''' the other columns leave. Any exception is swallowed, and the widths set up to that point
    ''' remain.
    ''' </summary>
    Private Sub Tabellen_Abmessung()

        Try

            '**********************************************************************************
            'FlexGrid Spaltenbreiten
            '**********************************************************************************
            FlexGrid.ColWidth(0) = 60
            FlexGrid.ColWidth(1) = 25

            ' Mode 0 shows the area column at 100. MDI_Breite 1200 gives column 2 a width of 1200
            ' - 20 - 25 - 185 = 970, where 185 is the sum of columns 0, 1 and 3.
            If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then
                FlexGrid.ColWidth(3) = 100
                FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 185
            End If

            ' Mode 1 hides the area column at width 0. Column 2 then gets 1200 - 130 = 1070, where
            ' 85 covers columns 0 and 1. Any other mode leaves columns 2 and 3 as they were.
            If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then
                FlexGrid.ColWidth(3) = 0
                FlexGrid.ColWidth(2) = VB_Version.MDI_Breite - 20 - 25 - 85
            End If

            ' Reached only when none of the width settings threw.
            FlexGrid.Visible = True


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens the detail form for the selected system as an MDI child, at most once per name,
    ''' whether started from the menu, the context menu or a double-click on the grid.
    ''' </summary>
    Private Sub Bearbeiten_Oeffnen(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    MenuBearbeiten.Click, _
    FlexGrid.DoubleClick, _
    CMenuBearbeiten.Click

        ' The system number is passed as the text of column 1 in the current row. The instance
        ' exists before the open check and is thrown away if that check fails.
        Dim VB_Heizung_Detail As New Form_Anlage_Heizung_Detail(FlexGrid.TextMatrix(FlexGrid.Row, 1))
        ' The name joins the localized caption and the system number, for example caption-3. It is
        ' the key both Formularoffen and Formularoeffnen work with.
        VB_Heizung_Detail.Name = MySprache(My.Settings.Beschriftung_Heizungsanlage) & "-" & FlexGrid.TextMatrix(FlexGrid.Row, 1)

        If Formularoffen(VB_Heizung_Detail.Name) = False Then 'Wenn Formular nicht schon geöffnet ist
            ' Shown inside the main window given by VB_Version.Masterformular, with its title
            ' equal to its name.
            VB_Heizung_Detail.MdiParent = VB_Version.Masterformular
            VB_Heizung_Detail.Text = VB_Heizung_Detail.Name
            VB_Heizung_Detail.Show()
            ' Registering the name sends a second open of the same system into the Else branch.
            Call Formularoeffnen(VB_Heizung_Detail.Name)
        Else 'Wenn Formular bereits geöffnet ist
            MsgBox("          " & MySprache(My.Settings.Meldung_Anlage_ist_Geoeffnet) & "          ")
            ' The unshown duplicate instance is disposed so no hidden form stays alive.
            VB_Heizung_Detail.Dispose()
        End If

    End Sub

    Private Sub Button_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuLoeschen.Click, _
        CMenuLoeschen.Click

        ' Header row 0 and any lower row index are rejected before a number is read from column 1.
        ' The same guard protects the move, save and load handlers.
        If FlexGrid.Row <= 0 Then Exit Sub
        Dim VB_Nummer As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
        ' Deletes the system with that number from the global data, and the grid is then rewritten
        ' from the recalculated results. The lists are not refreshed by this handler.
        Call Loeschen_Heizung(VB_Nummer)
        Call Tabelle_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Moves the selected system one place up, refreshes, and moves the selection with it.
    ''' </summary>
    Private Sub Button_Hochschieben_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        MenuHochschieben.Click, _
        CMenuHochschieben.Click

        If FlexGrid.Row <= 0 Then Exit Sub
        Dim VB_Nummer As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
        Call Hochschieben_Heizung(VB_Nummer)
        Call Tabelle_Aktualisieren()
        ' For example, system 3 in row 3 ends up selected in row 2. The reselect is skipped when
        ' the current row after the refresh is 1.
        If FlexGrid.Row > 1 Then FlexGrid.Row = VB_Nummer - 1

    End Sub

    ''' <summary>
    ''' Moves the selected system one place down, refreshes, and selects the row after it.
    ''' </summary>
    Private Sub Button_Runterschieben_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        MenuRunterschieben.Click, _
        CMenuRunterschieben.Click

        Try
            If FlexGrid.Row <= 0 Then Exit Sub
            Dim VB_Nummer As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            Call Runterschieben_Heizung(VB_Nummer)
            Call Tabelle_Aktualisieren()
            ' For example, system 3 moves to row 4 and that row is selected. An exception from the
            ' move, the refresh or this reselect is swallowed by the empty Catch, and the grid
            ' keeps whatever state it reached.
            FlexGrid.Row = VB_Nummer + 1

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Both clicks and selection changes, including keyboard moves, rebuild the lists for the newly
    ''' selected system.
    ''' </summary>
    Private Sub FlexGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlexGrid.Click, FlexGrid.SelChange

        Call ListView_Aktualisieren()

    End Sub

    ''' <summary>
    ''' Saves the selected system. Saving does not change the shown data, so unlike loading, no grid
    ''' refresh follows.
    ''' </summary>
    Private Sub MenuSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSpeichern.Click


        If FlexGrid.Row <= 0 Then Exit Sub
        Dim VB_Nummer As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
        Call Anlage_Speichern_Heizung(VB_Nummer)

    End Sub

    ''' <summary>
    ''' Loads data into the selected system. Because that replaces the system's values, the grid is
    ''' rewritten; the lists are not refreshed by this handler.
    ''' </summary>
    Private Sub MenuLaden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuLaden.Click

        If FlexGrid.Row <= 0 Then Exit Sub
        Dim VB_Nummer As Single = FlexGrid.TextMatrix(FlexGrid.Row, 1)
        Call Anlage_Laden_Heizung(VB_Nummer)
        Call Tabelle_Aktualisieren()

    End Sub

#Region "Projekt"

    '*************************************************************************************************************************************
    'Projekt *****************************************************************************************************************************
    '*************************************************************************************************************************************
    Private Sub ListView_Abmessung()

        '****************************************************************************************
        'Projekt ListView
        '****************************************************************************************
        With ListView
            ' Rebuilds the columns and groups of both lists, clearing them first so a repeated
            ' call does not double them. BeginUpdate and EndUpdate hold back repainting while each
            ' list is rebuilt.
            .BeginUpdate()

            With .Columns
                .Clear()
                ' The columns are: label 195, formula symbol 100, then 13 equal value columns for
                ' the annual total and January to December. Each value column is (MDI_Breite -
                ' 370) / 13 wide, so MDI_Breite 1670 gives 1300 / 13 = 100. The ListViewItem
                ' functions fill exactly these 15 columns.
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
                ' Group 0 receives the six system totals, which ListView_Aktualisieren adds with
                ' index 0.
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Versorgungsbereich) & " - " & "[kWh]")

                If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then
                    Dim VB_Teil As Single
                    Dim VB_bereich As Single
                    ' For each zone, mode 0 adds five supply areas, each as a usage-time group
                    ' followed by a weekend group. Zone z, area b therefore sits at index 1 + ((z
                    ' - 1) * 5 + b) * 2, with its weekend group one higher; 3 zones give 1 + 30 =
                    ' 31 groups. ListView_Aktualisieren computes the same indices, so this order
                    ' must stay the same.
                    For VB_Teil = 1 To VB_Anzahl_Zonen
                        For VB_bereich = 0 To 4
                            ' The group title shows the zone number, the zone name from VB_Zonen,
                            ' and the supply area counted from 1. Items are assigned to groups by
                            ' index, not by key, anywhere in this file.
                            .Add("KeyNormal" & VB_Teil, MySprache(My.Settings.Beschriftung_Zone) & " " & VB_Teil & " (" & VB_Zonen(VB_Teil).Bezeichnung & ")" & " - " & MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " " & VB_bereich + 1 & " - " & MySprache(My.Settings.Beschriftung_Nutzungszeiten) & " - " & "[kWh]")
                            .Add("KeyWE" & VB_Teil, MySprache(My.Settings.Beschriftung_Zone) & " " & VB_Teil & " (" & VB_Zonen(VB_Teil).Bezeichnung & ")" & " - " & MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " " & VB_bereich + 1 & " - " & MySprache(My.Settings.Beschriftung_Wochenende) & " - " & "[kWh]")
                        Next
                    Next
                End If

                ' Mode 1 has only two groups after the totals, at indices 1 and 2, with no split
                ' by zone or area.
                If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then
                    .Add("KeyNormal", MySprache(My.Settings.Beschriftung_Zone) & " - " & MySprache(My.Settings.Beschriftung_Nutzungszeiten) & " - " & "[kWh]")
                    .Add("KeyWE", MySprache(My.Settings.Beschriftung_Zone) & " - " & MySprache(My.Settings.Beschriftung_Wochenende) & " - " & "[kWh]")
                End If

            End With

            .EndUpdate()

        End With

        '**************************************************************************************************************************************
        'Referenzgebäude**********************************************************************************************************************
        '**************************************************************************************************************************************
        '****************************************************************************************
        'Projekt ListView
        '****************************************************************************************
        With ListView_Ref
            ' The reference list gets the same columns and the same group order, so the same group
            ' indices apply to it. Its keys also carry the area number after a dash.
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
                .Add("KeyA", MySprache(My.Settings.Beschriftung_Gesamtergebnisse_Versorgungsbereich) & " - " & "[kWh]")

                If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0 Then
                    Dim VB_Teil As Single
                    Dim VB_bereich As Single
                    For VB_Teil = 1 To VB_Anzahl_Zonen
                        For VB_bereich = 0 To 4
                            ' Zone z, area b again takes index 1 + ((z - 1) * 5 + b) * 2 for usage
                            ' times and one more for the weekend.
                            .Add("KeyNormal" & VB_Teil & "-" & VB_bereich, MySprache(My.Settings.Beschriftung_Zone) & " " & VB_Teil & " (" & VB_Zonen(VB_Teil).Bezeichnung & ")" & " - " & MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " " & VB_bereich + 1 & " - " & MySprache(My.Settings.Beschriftung_Nutzungszeiten) & " - " & "[kWh]")
                            .Add("KeyWE" & VB_Teil & "-" & VB_bereich, MySprache(My.Settings.Beschriftung_Zone) & " " & VB_Teil & " (" & VB_Zonen(VB_Teil).Bezeichnung & ")" & " - " & MySprache(My.Settings.Beschriftung_Versorgungsbereich) & " " & VB_bereich + 1 & " - " & MySprache(My.Settings.Beschriftung_Wochenende) & " - " & "[kWh]")
                        Next
                    Next
                End If

                If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1 Then
                    .Add("KeyNormal", MySprache(My.Settings.Beschriftung_Zone) & " - " & MySprache(My.Settings.Beschriftung_Nutzungszeiten) & " - " & "[kWh]")
                    .Add("KeyWE", MySprache(My.Settings.Beschriftung_Zone) & " - " & MySprache(My.Settings.Beschriftung_Wochenende) & " - " & "[kWh]")
                End If
            End With
            .EndUpdate()
        End With

        ' Both lists now have their groups, so they can be filled.
        Call ListView_Aktualisieren()

    End Sub

    Public Function ListViewItem(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        ' Builds one result row for ListView: the caption, then the formula symbol, the annual
        ' total from Jahressumme and the twelve monthly values as subitems. All values are rounded
        ' to whole numbers, so 1234.56 shows as 1235 before digit grouping by the current culture.
        ListViewItem = New ListViewItem

        With ListViewItem
            .Text = Text

            With .SubItems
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

            .ForeColor = Farbe
            .Tag = Tag
            ' The group is looked up by index in ListView.Groups, so Gruppe must be an index built
            ' by ListView_Abmessung for this list.
            .Group = ListView.Groups(Gruppe)

        End With

        Return ListViewItem

    End Function

    Public Function ListViewItem2(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        ' Same row layout as ListViewItem but with one decimal, so 1234.56 shows as 1234.6.
        ' ListView_Aktualisieren uses it for the zone rows of the project list.
        ListViewItem2 = New ListViewItem

        With ListViewItem2
            .Text = Text

            With .SubItems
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

            .ForeColor = Farbe
            .Tag = Tag
            .Group = ListView.Groups(Gruppe)

        End With

        Return ListViewItem2

    End Function

    Public Function ListViewItem3(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        ' Same layout with two decimals, so 1234.567 shows as 1234.57, and with the group taken
        ' from ListView.
        ListViewItem3 = New ListViewItem

        With ListViewItem3
            .Text = Text

            With .SubItems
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

            .ForeColor = Farbe
            .Tag = Tag
            .Group = ListView.Groups(Gruppe)

        End With

        Return ListViewItem3

    End Function

    Public Function ListViewItem4(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        ' Shows only the annual value Werte.Jahr with two decimals, not a total from Jahressumme.
        ' It still adds twelve empty month cells so the row spans all 15 columns.
        ListViewItem4 = New ListViewItem

        With ListViewItem4
            .Text = Text

            With .SubItems
                .Add(Formelzeichen)
                ' Takes the stored annual field directly instead of summing the months.
                .Add(FormatNumber(Werte.Jahr, 2))
                .Add("")
                .Add("")
                .Add("")
                .Add("")
                .Add("")
                .Add("")
                .Add("")
                .Add("")
                .Add("")
                .Add("")
                .Add("")
                .Add("")
            End With

            .ForeColor = Farbe
            .Tag = Tag
            .Group = ListView.Groups(Gruppe)

        End With

        Return ListViewItem4

    End Function

#End Region

#Region "Referenzgebäude"

    '*************************************************************************************************************************************
    'Referenzgebäude *********************************************************************************************************************
    '*************************************************************************************************************************************
    Public Function ListViewItem_Ref(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        ' Counterpart of ListViewItem for the reference list: whole numbers, with the group taken
        ' from ListView_Ref.Groups, so Gruppe refers to the reference list's groups.
        ListViewItem_Ref = New ListViewItem

        With ListViewItem_Ref
            .Text = Text

            With .SubItems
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

            .ForeColor = Farbe
            .Tag = Tag
            ' An item built here belongs in ListView_Ref, because its group comes from that list.
            .Group = ListView_Ref.Groups(Gruppe)

        End With

        Return ListViewItem_Ref

    End Function

    Public Function ListViewItem_Ref2(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        ' One decimal, used for the zone rows of the reference list.
        ListViewItem_Ref2 = New ListViewItem

        With ListViewItem_Ref2
            .Text = Text

            With .SubItems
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

            .ForeColor = Farbe
            .Tag = Tag
            .Group = ListView_Ref.Groups(Gruppe)

        End With

        Return ListViewItem_Ref2

    End Function

    Public Function ListViewItem_Ref3(ByVal Text As String, ByVal Formelzeichen As String, ByVal Tag As String, ByVal Werte As DLL_Structure.Class_Structure.VarErgebnisse, ByVal Farbe As Color, ByVal Gruppe As Integer) As ListViewItem

        ' Two decimals, with the group taken from ListView_Ref.
        ListViewItem_Ref3 = New ListViewItem

        With ListViewItem_Ref3
            .Text = Text

            With .SubItems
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

            .ForeColor = Farbe
            .Tag = Tag
            .Group = ListView_Ref.Groups(Gruppe)

        End With

        Return ListViewItem_Ref3

    End Function

#End Region

    ''' <summary>
    ''' Shows the results of the system selected in the grid, as the other system overviews do:
    ''' its totals in group 0, then for every zone and supply area that uses it the values of the
    ''' usage times and, with weekend use, of the weekend, in the groups built by ListView_Abmessung.
    ''' The reference list shows the same for the reference building. Errors end the refresh
    ''' silently, as in the sibling overviews.
    ''' </summary>
    Private Sub ListView_Aktualisieren()
        ' Holds the list whose BeginUpdate has no matching EndUpdate yet, so the Catch can end
        ' exactly that update.
        Dim Offen As ListView = Nothing
        Try
            ' Uses 8 point for MDI widths up to 1000 and 9 point above that. Both lists share one
            ' font object, created anew on each refresh.
            Dim Schrift As Font = New System.Drawing.Font("Arial", If(VB_Version.MDI_Breite <= 1000, 8, 9))
            ListView.Font = Schrift
            ListView_Ref.Font = Schrift
            ' Results are recalculated before they are read, so the lists match the current input.
            Call Alles_Berechnen()
            ' The system number comes from column 1 of the selected row. On the header row, the
            ' empty cell cannot convert to Integer, and the Catch ends the refresh.
            Dim Nummer As Integer = FlexGrid.TextMatrix(FlexGrid.Row, 1)
            ' Only calculation mode 0 fills the lists. In any other mode the method returns here,
            ' before anything is cleared, so existing items stay.
            If VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart <> 0 Then Exit Sub

            ListView.BeginUpdate()
            Offen = ListView
            ListView.Items.Clear()
            ' Six system totals go into group 0 in SteelBlue: the final energy (Brennwert and
            ' Heizwert), the primary energy, and the matching auxiliary energy values.
            With VB_Heizung(Nummer)
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_h_f", "a", .Q_h_f_BW, Color.SteelBlue, 0))
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_h_f", "a", .Q_h_f_HW, Color.SteelBlue, 0))
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_h_p", "a", .Q_h_p, Color.SteelBlue, 0))
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_h_f_aux", "a", .Q_h_f_BW_aux, Color.SteelBlue, 0))
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_h_f_aux", "a", .Q_h_f_HW_aux, Color.SteelBlue, 0))
                ListView.Items.Add(ListViewItem(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_h_p_aux", "a", .Q_h_p_aux, Color.SteelBlue, 0))
            End With
            ' Every zone is checked for each of its five supply areas. Only areas whose Heizung_Nr
            ' equals the selected system get rows, so a system used nowhere shows only its totals.
            For Zone As Integer = 1 To CInt(VB_Anzahl_Zonen)
                For Bereich As Integer = 0 To 4
                    If VB_Zonen(Zone).Heizung_Nr(Bereich) <> Nummer Then Continue For
                    ' This matches the group order built by ListView_Abmessung. Zone 1, area 0
                    ' gives 1 (weekend 2); zone 2, area 3 gives 1 + (5 + 3) * 2 = 17 (weekend 18).
                    Dim Grp As Integer = 1 + ((Zone - 1) * 5 + Bereich) * 2
                    With VB_Zonen_Ergebnisse_Heizung(Zone, Bereich)
                        ' Eight usage-time values in black with one decimal: useful energy,
                        ' generation after the solar deduction, final energy for both bases,
                        ' primary energy, and the three auxiliary values.
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Nutzenergie), "Q_h_b", "a", .Q_h_b_Anteil_Normal, Color.Black, Grp))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_h_outg", "a", .Q_h_outg_mit_Solarabzug_Normal, Color.Black, Grp))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_h_f", "a", .Q_h_f_BW_Normal, Color.Black, Grp))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_h_f", "a", .Q_h_f_HW_Normal, Color.Black, Grp))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_h_p", "a", .Q_h_p_Normal, Color.Black, Grp))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_h_f_aux", "a", .Q_h_f_BW_aux_Normal, Color.Black, Grp))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_h_f_aux", "a", .Q_h_f_HW_aux_Normal, Color.Black, Grp))
                        ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_h_p_aux", "a", .Q_h_p_aux_Normal, Color.Black, Grp))
                        ' Zones with weekend use add the same eight values for the weekend into
                        ' the next group, Grp + 1. Without weekend use, that group stays empty.
                        If VB_Zonen(Zone).Wochenendnutzung Then
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Nutzenergie), "Q_h_b", "a", .Q_h_b_Anteil_WE, Color.Black, Grp + 1))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_h_outg", "a", .Q_h_outg_mit_Solarabzug_WE, Color.Black, Grp + 1))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_h_f", "a", .Q_h_f_BW_WE, Color.Black, Grp + 1))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_h_f", "a", .Q_h_f_HW_WE, Color.Black, Grp + 1))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_h_p", "a", .Q_h_p_WE, Color.Black, Grp + 1))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_h_f_aux", "a", .Q_h_f_BW_aux_WE, Color.Black, Grp + 1))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_h_f_aux", "a", .Q_h_f_HW_aux_WE, Color.Black, Grp + 1))
                            ListView.Items.Add(ListViewItem2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_h_p_aux", "a", .Q_h_p_aux_WE, Color.Black, Grp + 1))
                        End If
                    End With
                Next
            Next
            ListView.EndUpdate()

            ' The reference list repeats the fill. The totals come from the Referenzgebaeude
            ' fields of the same system, and the zone rows from
            ' VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung, using the same areas and group
            ' indices.
            ListView_Ref.BeginUpdate()
            Offen = ListView_Ref
            ListView_Ref.Items.Clear()
            With VB_Heizung(Nummer)
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_h_f", "a", .Q_h_f_BW_Referenzgebaeude, Color.SteelBlue, 0))
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_h_f", "a", .Q_h_f_HW_Referenzgebaeude, Color.SteelBlue, 0))
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_h_p", "a", .Q_h_p_Referenzgebaeude, Color.SteelBlue, 0))
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_h_f_aux", "a", .Q_h_f_BW_aux_Referenzgebaeude, Color.SteelBlue, 0))
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_h_f_aux", "a", .Q_h_f_HW_aux_Referenzgebaeude, Color.SteelBlue, 0))
                ListView_Ref.Items.Add(ListViewItem_Ref(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_h_p_aux", "a", .Q_h_p_aux_Referenzgebaeude, Color.SteelBlue, 0))
            End With
            For Zone As Integer = 1 To CInt(VB_Anzahl_Zonen)
                For Bereich As Integer = 0 To 4
                    ' Area assignment is taken from VB_Zonen for the reference list as well, so
                    ' both lists show the same zones and areas.
                    If VB_Zonen(Zone).Heizung_Nr(Bereich) <> Nummer Then Continue For
                    Dim Grp As Integer = 1 + ((Zone - 1) * 5 + Bereich) * 2
                    With VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(Zone, Bereich)
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Nutzenergie), "Q_h_b", "a", .Q_h_b_Anteil_Normal, Color.Black, Grp))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_h_outg", "a", .Q_h_outg_mit_Solarabzug_Normal, Color.Black, Grp))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_h_f", "a", .Q_h_f_BW_Normal, Color.Black, Grp))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_h_f", "a", .Q_h_f_HW_Normal, Color.Black, Grp))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_h_p", "a", .Q_h_p_Normal, Color.Black, Grp))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_h_f_aux", "a", .Q_h_f_BW_aux_Normal, Color.Black, Grp))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_h_f_aux", "a", .Q_h_f_HW_aux_Normal, Color.Black, Grp))
                        ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_h_p_aux", "a", .Q_h_p_aux_Normal, Color.Black, Grp))
                        If VB_Zonen(Zone).Wochenendnutzung Then
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Nutzenergie), "Q_h_b", "a", .Q_h_b_Anteil_WE, Color.Black, Grp + 1))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Erzeugung), "Q_h_outg", "a", .Q_h_outg_mit_Solarabzug_WE, Color.Black, Grp + 1))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_h_f", "a", .Q_h_f_BW_WE, Color.Black, Grp + 1))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Endenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_h_f", "a", .Q_h_f_HW_WE, Color.Black, Grp + 1))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Primaerenergie), "Q_h_p", "a", .Q_h_p_WE, Color.Black, Grp + 1))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Brennwert) & ")", "Q_h_f_aux", "a", .Q_h_f_BW_aux_WE, Color.Black, Grp + 1))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie) & " (" & MySprache(My.Settings.Beschriftung_Heizwert) & ")", "Q_h_f_aux", "a", .Q_h_f_HW_aux_WE, Color.Black, Grp + 1))
                            ListView_Ref.Items.Add(ListViewItem_Ref2(MySprache(My.Settings.Beschriftung_Hilfsenergie), "Q_h_p_aux", "a", .Q_h_p_aux_WE, Color.Black, Grp + 1))
                        End If
                    End With
                Next
            Next
            ListView_Ref.EndUpdate()
            ' Both updates are closed, so the Catch has nothing left to end.
            Offen = Nothing

        Catch ex As Exception
            ' Ends an update still in progress so the list does not stay unpainted. The items
            ' added before the error remain in the list.
            If Offen IsNot Nothing Then Offen.EndUpdate()
        End Try
    End Sub

End Class
